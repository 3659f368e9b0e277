Imports System.Runtime.InteropServices

''' <summary>
''' shlwapi: path tests.
''' </summary>
Public NotInheritable Class PathNative
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Whether the path names an existing folder.
    ''' </summary>
    <DllImport("shlwapi", CharSet:=CharSet.Unicode, EntryPoint:="PathIsDirectoryW")> _
    Public Shared Function PathIsDirectory(ByVal path As String) As Boolean
    End Function

    ''' <summary>
    ''' Whether the path is a root: a drive ("C:\"), a share ("\\server\share") or "\" alone.
    ''' </summary>
    <DllImport("shlwapi", CharSet:=CharSet.Unicode, EntryPoint:="PathIsRootW")> _
    Public Shared Function PathIsRoot(ByVal path As String) As Boolean
    End Function

    ''' <summary>
    ''' Whether a file or folder is at the path; the file system answers.
    ''' </summary>
    Public Shared Function PathFileExists(ByVal path As String) As Boolean
        Return IO.File.Exists(path) OrElse IO.Directory.Exists(path)
    End Function

    ''' <summary>
    ''' The text of a shell detail (a column name or value); one the shell left empty gives "".
    ''' </summary>
    Public Shared Sub StrRetToStr(ByVal str As String, ByVal pidl As IntPtr, ByRef text As String)
        text = If(str, String.Empty)
    End Sub
End Class
