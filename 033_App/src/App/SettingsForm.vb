Namespace App
''' <summary>
''' The options: the password that protects the window and the tray, and the hot key that shows
''' the window. OK writes them to the settings the main window keeps.
''' </summary>
Friend Class SettingsForm
    Inherits BaseForm

    Private ReadOnly m_Setting As MenuState
    Private ReadOnly CBProtect As New CheckBox With {.Text = "Protect with a password", .Location = New Point(12, 12), .AutoSize = True}
    Private ReadOnly TBPassword As New TextBox With {.UseSystemPasswordChar = True, .Location = New Point(30, 36), .Width = 200}
    Private ReadOnly CBHotKey As New CheckBox With {.Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.Hotkey), .Location = New Point(12, 70), .AutoSize = True}
    Private ReadOnly HKS As New HotKeySelector With {.Location = New Point(30, 94)}
    Private WithEvents ButOK As New Button With {.Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.OK), .Location = New Point(156, 130)}
    Private ReadOnly ButCancel As New Button With {.Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.Cancel), .DialogResult = DialogResult.Cancel, .Location = New Point(237, 130)}

    Public Sub New(ByVal model As ItemStore, ByVal setting As MenuState)
        m_Setting = setting
        Text = MineLor.CommonTextProvider.GetText(MineLor.CommonText.Options)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(324, 165)
        Controls.AddRange(New Control() {CBProtect, TBPassword, CBHotKey, HKS, ButOK, ButCancel})
        AcceptButton = ButOK
        CancelButton = ButCancel
        CBProtect.Checked = setting.IsVisible
        CBHotKey.Checked = setting.IsActive
        HKS.Accept(setting.OwnerCallback)
    End Sub

    ''' <summary>
    ''' A typed password replaces the program's; left empty, the one it has stays. A hot key
    ''' without a key or a modifier stays off.
    ''' </summary>
    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click
        m_Setting.IsVisible = CBProtect.Checked
        If TBPassword.Text <> "" Then Program.GetApplication().Settings.Password = TBPassword.Text
        m_Setting.IsActive = CBHotKey.Checked AndAlso HKS.HotKey.IsValid()
        m_Setting.OwnerCallback = HKS.HotKey
        DialogResult = DialogResult.OK
    End Sub
End Class
End Namespace
