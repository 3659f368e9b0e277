Partial Friend NotInheritable Class RegeditJumpForm : Inherits BaseForm
	Public Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
        ContextHelper1.LoadTexts()
		ContextHelper1.ApplyTexts()
	End Sub
    Private Sub ButOK_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles ButOK.Click
        ' A failing key turns the text red and regedit is not opened; a later success restores the
        ' normal color.
        Dim Key As String = RegistryHelper.ExpandHiveName(TB1.Text)
        If RegistryHelper.KeyExists(Key) Then
            RegistryHelper.JumpRegedit(Key, TB2.Text)
            TB1.ForeColor = SystemColors.WindowText
        Else
            TB1.ForeColor = Color.Red
        End If
    End Sub
    Private Sub ButCancel_Click(ByVal Sender As Object, ByVal E As EventArgs) Handles ButCancel.Click
        Me.Close()
    End Sub
End Class
