Namespace c.f
    ''' <summary>
    ''' The dialog ApplicationSettings.VerifyPassword asks for the program's password in.
    ''' </summary>
    Public Class PasswordForm
        Inherits Form

        Public ReadOnly PasswordBox As New TextBox With {.UseSystemPasswordChar = True, .Location = New Point(12, 12), .Width = 220}

        Public Sub New()
            Dim ok As New Button With {.Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.OK), .DialogResult = DialogResult.OK, .Location = New Point(76, 42)}
            Dim cancel As New Button With {.Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.Cancel), .DialogResult = DialogResult.Cancel, .Location = New Point(157, 42)}
            Text = "Password"
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ShowInTaskbar = False
            StartPosition = FormStartPosition.CenterScreen
            ClientSize = New Size(244, 77)
            Controls.AddRange(New Control() {PasswordBox, ok, cancel})
            AcceptButton = ok
            CancelButton = cancel
        End Sub
    End Class
End Namespace
