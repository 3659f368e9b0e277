Friend NotInheritable Class MinimizeToTrayPanel

  Public Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub

  Private Sub PermanentCheckBox_CheckedChanged(sender As Object, e As System.EventArgs) Handles PermanentCheckBox.CheckedChanged
    ' Menu-removal option is usable only while the icon is permanent; designer starts it disabled.
    Me.UseMenuToRemoveCheckBox.Enabled = Me.PermanentCheckBox.Checked
  End Sub
End Class
