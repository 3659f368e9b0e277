''' <summary>
''' Asks for the password that cancels a shutdown, in the suite's password dialog.
''' </summary>
Friend NotInheritable Class PasswordDialog
    Inherits c.f.PasswordForm

    ''' <summary>
    ''' OK only when the password typed has the given hash (as Utilities.HashPassword makes it).
    ''' </summary>
    Public Function Prompt(ByVal hash As String) As DialogResult
        If ShowDialog() = DialogResult.OK AndAlso Utilities.HashPassword(PasswordBox.Text) = hash Then Return DialogResult.OK
        Return DialogResult.Cancel
    End Function
End Class
