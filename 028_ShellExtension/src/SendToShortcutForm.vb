' Saves a shortcut to the current target into the user's SendTo folder, named from the name box.
Imports c

Partial Friend Class SendToShortcutForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub CreateShortcut()
        ' The name box text is used as-is as the shortcut's file name, with ".lnk" appended.
        Dim f As New ShellLink(Environment.GetFolderPath(Environment.SpecialFolder.SendTo) & "\" & NameTextBox.Text & ".lnk")
        f.TargetPath = TargetPath
        f.Create()
    End Sub

    Private Sub BBrowse_Click(sender As System.Object, e As System.EventArgs) Handles BBrowse.Click
        ' Opens the SendTo folder itself rather than picking a file.
        Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.SendTo))
    End Sub
End Class
