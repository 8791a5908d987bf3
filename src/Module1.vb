Imports System.Runtime.InteropServices

Module Module1

    ''' <summary>
    ''' Clears the browser cache in two passes: every cache group first, then every cache entry.
    ''' </summary>
    Sub Main()
        Dim groupId As Long = 0
        Dim entryInfoSize As Integer = 0
        Dim bufferSize As Integer = 0
        Dim bufferMem As IntPtr = IntPtr.Zero
        Dim findHandle As IntPtr = IntPtr.Zero
        Dim cei As Class1.INTERNET_CACHE_ENTRY_INFOA
        Dim retVal As Boolean = False
        findHandle = Class1.FindFirstUrlCacheGroup(0, 0, IntPtr.Zero, 0, groupId, IntPtr.Zero)
        If findHandle.Equals(IntPtr.Zero) And ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Then GoTo Entries     ' no groups
        Do
            ' delete the selected file
            retVal = Class1.DeleteUrlCacheGroup(groupId, CACHEGROUP_FLAG_FLUSHURL_ONDELETE, IntPtr.Zero)
            If Not retVal And ERROR_FILE_NOT_FOUND.Equals(Marshal.GetLastWin32Error) Then
                retVal = Class1.FindNextUrlCacheGroup(findHandle, groupId, IntPtr.Zero) ' get the next entry if not proccessed yet
            End If
        Loop Until Not retVal And _
        (ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Or ERROR_FILE_NOT_FOUND.Equals(Marshal.GetLastWin32Error))
        Class1.FindCloseUrlCache(findHandle)
Entries:
        ' Called with no buffer only to learn the needed size, returned in entryInfoSize.
        findHandle = Class1.FindFirstUrlCacheEntry(vbNullString, IntPtr.Zero, entryInfoSize)
        ' Error
        If findHandle.Equals(IntPtr.Zero) And ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Then Exit Sub
        bufferSize = entryInfoSize                                                                      ' Assign
        bufferMem = Marshal.AllocHGlobal(bufferSize)                                                    ' allocate the buffer size in memory
        findHandle = Class1.FindFirstUrlCacheEntry(vbNullString, bufferMem, entryInfoSize)              ' assign the pointer
        Do
            cei = Marshal.PtrToStructure(bufferMem, GetType(Class1.INTERNET_CACHE_ENTRY_INFOA))         ' Set class properties
            ' entryInfoSize is in and out: reset it to the buffer size before each call, which
            ' overwrites it.
            entryInfoSize = bufferSize
            retVal = Class1.DeleteUrlCacheEntry(cei.lpszSourceUrlName)                                      ' Delete the cache entry
            retVal = Class1.FindNextUrlCacheEntry(findHandle, bufferMem, entryInfoSize)                     ' Set the next entry
            If Not retVal And ERROR_NO_MORE_ITEMS.Equals(Marshal.GetLastWin32Error) Then Exit Do
            ' A larger entryInfoSize means the next entry did not fit; grow the buffer and fetch it
            ' again.
            If Not retVal And entryInfoSize > bufferSize Then                                                ' if the returned size
                bufferSize = entryInfoSize                                                                      ' is greater than the buffer
                bufferMem = Marshal.ReAllocHGlobal(bufferMem, New IntPtr(bufferSize))                           ' resize buffer
                retVal = Class1.FindNextUrlCacheEntry(findHandle, bufferMem, entryInfoSize)                       ' get next entry
            End If
        Loop
        Class1.FindCloseUrlCache(findHandle)
        ' ReAllocHGlobal can move the block, so only the latest bufferMem is freed.
        Marshal.FreeHGlobal(bufferMem)
    End Sub

End Module
