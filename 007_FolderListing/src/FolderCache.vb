''' <summary>
''' The folders the program fills for the web page.
''' </summary>
Friend NotInheritable Class FolderCache
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Deletes the folder with all it holds and makes it anew, empty (with its parents).
    ''' </summary>
    Public Shared Sub DeleteFolder(ByVal path As String)
        If IO.Directory.Exists(path) Then IO.Directory.Delete(path, True)
        IO.Directory.CreateDirectory(path)
    End Sub
End Class
