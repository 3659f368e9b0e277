''' <summary>
''' Groups a text, an integer index and its ShellItemInfo source.
''' </summary>
Friend NotInheritable Class RenameEntry

    Public Text As String
    Public Index As Integer
    Public Source As ShellItemInfo

End Class
