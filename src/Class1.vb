Imports System.Runtime.InteropServices

''' <summary>
''' WinINet's URL cache calls and values that Module1 uses to clear the browser cache.
''' </summary>
Module Class1

    ''' <summary>
    ''' Win32 codes that the find calls leave as the last error when nothing matches or the
    ''' enumeration has run out.
    ''' </summary>
    Public Const ERROR_FILE_NOT_FOUND As Integer = 2
    Public Const ERROR_NO_MORE_ITEMS As Integer = 259
    ''' <summary>
    ''' Passed to DeleteUrlCacheGroup so that the entries in the group are deleted along with it.
    ''' </summary>
    Public Const CACHEGROUP_FLAG_FLUSHURL_ONDELETE As Integer = 2

    ''' <summary>
    ''' Sequential layout with the default ANSI charset, so the field order must match the native A
    ''' structure and the String fields marshal as ANSI string pointers.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Public Structure INTERNET_CACHE_ENTRY_INFOA
        Public dwStructSize As Integer
        Public lpszSourceUrlName As String
        Public lpszLocalFileName As String
        Public CacheEntryType As Integer
        Public dwUseCount As Integer
        Public dwHitRate As Integer
        ''' <summary>
        ''' The entry size is split into two 32-bit halves: size = dwSizeHigh * 2^32 + unsigned
        ''' dwSizeLow, so high 1 and low 0 mean 4294967296 bytes.
        ''' </summary>
        Public dwSizeLow As Integer
        Public dwSizeHigh As Integer
        Public LastModifiedTime As ComTypes.FILETIME
        Public ExpireTime As ComTypes.FILETIME
        Public LastAccessTime As ComTypes.FILETIME
        Public LastSyncTime As ComTypes.FILETIME
        Public lpHeaderInfo As IntPtr
        Public dwHeaderInfoSize As Integer
        Public lpszFileExtension As String
        Public dwExemptDelta As Integer
    End Structure

    ''' <summary>
    ''' Group IDs are 64-bit, hence Long; the returned handle, like the entry one, is closed with
    ''' FindCloseUrlCache.
    ''' </summary>
    Public Declare Function FindFirstUrlCacheGroup Lib "wininet.dll" (ByVal dwFlags As Integer, ByVal dwFilter As Integer, ByVal lpSearchCondition As IntPtr, ByVal dwSearchCondition As Integer, ByRef lpGroupId As Long, ByVal lpReserved As IntPtr) As IntPtr
    Public Declare Function FindNextUrlCacheGroup Lib "wininet.dll" (ByVal hFind As IntPtr, ByRef lpGroupId As Long, ByVal lpReserved As IntPtr) As Boolean
    Public Declare Function DeleteUrlCacheGroup Lib "wininet.dll" (ByVal GroupId As Long, ByVal dwFlags As Integer, ByVal lpReserved As IntPtr) As Boolean
    ''' <summary>
    ''' lpcbCacheEntryInfo goes both ways: the caller passes its buffer size, and if that is too
    ''' small the call fails and writes back the size it needs.
    ''' </summary>
    Public Declare Function FindFirstUrlCacheEntry Lib "wininet.dll" Alias "FindFirstUrlCacheEntryA" (<MarshalAs(UnmanagedType.LPStr)> ByVal lpszUrlSearchPattern As String, ByVal lpFirstCacheEntryInfo As IntPtr, ByRef lpcbCacheEntryInfo As Integer) As IntPtr
    Public Declare Function FindNextUrlCacheEntry Lib "wininet.dll" Alias "FindNextUrlCacheEntryA" (ByVal hEnumHandle As IntPtr, ByVal lpNextCacheEntryInfo As IntPtr, ByRef lpcbCacheEntryInfo As Integer) As Boolean
    Public Declare Function DeleteUrlCacheEntry Lib "wininet.dll" Alias "DeleteUrlCacheEntryA" (ByVal lpszUrlName As String) As Boolean
    Public Declare Function FindCloseUrlCache Lib "wininet.dll" (ByVal hEnumHandle As IntPtr) As Boolean

End Module
