Namespace BrokenShortcuts
    ''' <summary>
    ''' A file the duplicate search found, with what its criteria compare.
    ''' </summary>
    Friend NotInheritable Class FileInfoEntry
        Public Path As String
        ''' <summary>
        ''' The file name in lower case, as the other name checks of the cleaner compare names.
        ''' </summary>
        Public Name As String
        Public Size As Long
        Public Modified As Date

        Public Sub New(ByVal filePath As String)
            Dim info As New IO.FileInfo(filePath)
            Me.Path = filePath
            Me.Name = info.Name.ToLower
            Me.Size = info.Length
            Me.Modified = info.LastWriteTime
        End Sub
    End Class
End Namespace
