''' <summary>
''' Options panel whose UseMenuToRemoveCheck is enabled only while PermanentCheck is checked.
''' </summary>
Friend NotInheritable Class MinimizeToScreenOptionPanel

    Public Sub New()
        InitializeComponent()
    End Sub


    Private Sub PermanentCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PermanentCheck.CheckedChanged
        ' Disabling keeps the box's Checked value unchanged.
        UseMenuToRemoveCheck.Enabled = PermanentCheck.Checked
    End Sub
End Class
