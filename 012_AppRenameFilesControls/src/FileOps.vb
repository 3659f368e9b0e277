''' <summary>
''' Renames on disk: newName is the new name alone, in the same folder.
''' </summary>
Friend NotInheritable Class FileOps
    Private Sub New()
    End Sub

    Public Shared Sub RenameFile(ByVal path As String, ByVal newName As String)
        IO.File.Move(path, IO.Path.Combine(IO.Path.GetDirectoryName(path), newName))
    End Sub

    Public Shared Sub RenameFolder(ByVal path As String, ByVal newName As String)
        IO.Directory.Move(path, IO.Path.Combine(IO.Path.GetDirectoryName(path), newName))
    End Sub
End Class
