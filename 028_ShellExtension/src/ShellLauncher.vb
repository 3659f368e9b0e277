''' <summary>
''' The files on the clipboard, as a Copy in Explorer puts them there.
''' </summary>
Friend NotInheritable Class ShellLauncher
    Private Sub New()
    End Sub

    ''' <summary>
    ''' The paths of the copied files; none when the clipboard holds no file list.
    ''' </summary>
    Public Shared Function ReadPath() As String()
        If Not Clipboard.ContainsFileDropList() Then Return New String() {}
        Return Clipboard.GetFileDropList().Cast(Of String)().ToArray()
    End Function
End Class
