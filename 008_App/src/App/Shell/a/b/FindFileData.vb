Imports System.Runtime.InteropServices

Namespace App.Shell.a.b
    ''' <summary>
    ''' The native WIN32_FIND_DATA that FindFirstFile and FindNextFile fill.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode, Pack:=4)>
    Public Structure FindFileData
        Public Attributes As IO.FileAttributes
        Public CreationTime As Long
        Public LastAccessTime As Long
        Public LastWriteTime As Long
        Public FileSizeHigh As Integer
        Public FileSizeLow As Integer
        Public Reserved0 As Integer
        Public Reserved1 As Integer
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=260)> Public FileName As String
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=14)> Public AlternateFileName As String
    End Structure
End Namespace
