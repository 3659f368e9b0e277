''' <summary>
''' shlwapi: path tests.
''' </summary>
Public NotInheritable Class PathNative
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Whether the path names an existing folder.
    ''' </summary>
    Public Declare Unicode Function PathIsDirectory Lib "shlwapi" Alias "PathIsDirectoryW" (ByVal path As String) As Boolean
End Class
