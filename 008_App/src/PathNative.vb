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
End Class
