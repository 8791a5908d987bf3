Imports System.Runtime.InteropServices

Module Module1

    ''' <summary>
    ''' Clears the browser cache in two passes: every cache group first, then every cache entry.
    ''' </summary>
    Sub Main()
        Dim listSize As Long = 0
        Dim itemCount As Integer = 0
        Dim bufferSize As Integer = 0
        Dim bufferMem As IntPtr = IntPtr.Zero
        Dim ncePtr As IntPtr = IntPtr.Zero
        Dim cei As Class1.INTERNET_CACHE_ENTRY_INFOA
        Dim retVal As Boolean = False
        ncePtr = Class1.FindFirstUrlCacheGroup(0, 0, IntPtr.Zero, 0, listSize, IntPtr.Zero)
        If ncePtr.Equals(IntPtr.Zero) And ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Then GoTo Entries     ' no groups
        Do
            ' delete the selected file
            retVal = Class1.DeleteUrlCacheGroup(listSize, CACHEGROUP_FLAG_FLUSHURL_ONDELETE, IntPtr.Zero)
            If Not retVal And ERROR_FILE_NOT_FOUND.Equals(Marshal.GetLastWin32Error) Then
                retVal = Class1.FindNextUrlCacheGroup(ncePtr, listSize, IntPtr.Zero) ' get the next entry if not proccessed yet
            End If
        Loop Until Not retVal And _
        (ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Or ERROR_FILE_NOT_FOUND.Equals(Marshal.GetLastWin32Error))
        Class1.FindCloseUrlCache(ncePtr)
Entries:
        ' Called with no buffer only to learn the needed size, returned in itemCount.
        ncePtr = Class1.FindFirstUrlCacheEntry(vbNullString, IntPtr.Zero, itemCount)
        ' Error
        If ncePtr.Equals(IntPtr.Zero) And ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Then Exit Sub
        bufferSize = itemCount                                                                          ' Assign
        bufferMem = Marshal.AllocHGlobal(bufferSize)                                                    ' allocate the buffer size in memory
        ncePtr = Class1.FindFirstUrlCacheEntry(vbNullString, bufferMem, itemCount)                      ' assign the pointer
        Do
            cei = Marshal.PtrToStructure(bufferMem, GetType(Class1.INTERNET_CACHE_ENTRY_INFOA))         ' Set class properties
            ' itemCount is in and out: reset it to the buffer size before each call, which
            ' overwrites it.
            itemCount = bufferSize
            retVal = Class1.DeleteUrlCacheEntry(cei.lpszSourceUrlName)                                      ' Delete the cache entry
            retVal = Class1.FindNextUrlCacheEntry(ncePtr, bufferMem, itemCount)                             ' Set the next entry
            If Not retVal And ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Then Exit Do
            ' A larger itemCount means the next entry did not fit; grow the buffer and fetch it
            ' again.
            If Not retVal And itemCount > bufferSize Then                                                    ' if the returned size
                bufferSize = itemCount                                                                          ' is greater than the buffer
                bufferMem = Marshal.ReAllocHGlobal(bufferMem, New IntPtr(bufferSize))                           ' resize buffer
                retVal = Class1.FindNextUrlCacheEntry(ncePtr, bufferMem, itemCount)                               ' get next entry
            End If
        Loop
        Class1.FindCloseUrlCache(ncePtr)
        ' ReAllocHGlobal can move the block, so only the latest bufferMem is freed.
        Marshal.FreeHGlobal(bufferMem)
    End Sub

End Module
