Friend NotInheritable Class MainForm
    Inherits BaseForm

    ''' <summary>
    ''' GetRunner returns Nothing until Main has stored the runner, so this form must only be built
    ''' after that.
    ''' </summary>
    Public Sub New()

        ' Cần khai báo Component Initialize.
        InitializeComponent()

        ' /Minimize starts in the tray: the first show request is swallowed.
        _createHandlePending = Program.GetRunner().CommandLine.Contains("/Minimize", StringComparer.OrdinalIgnoreCase)
        ' Mono's NotifyIcon leaves out the container it is given; in it, the icon goes with the form.
        components.Add(NfIcon)

        ' Sẽ set trước những việc cần đụng tới Component INTERFACEL.
        ' Thủ tục INTERFACE đơn giản hóa cơ bản chỉ để sử dụng Component cơ bản từ Base Form ( INTERFACEL/INIT ) để Base Form tự khởi tạo Objet.
        ' Lưu ý !!! 2 thủ tục INTERFACEL/INIT tự động tìm kiếm đối tượng Control để khởi tạo và Load trước cho Form.
        ' Nó sẽ BỎ QUA toàn bộ Objet nếu gán Handles cho Objet ở Sub khác hoặc khai báo Events cho Objet hoặc khởi tạo Objet trước mà tự ý tìm kiếm thuộc Controlloop.
        GVMainFormTT.LoadTexts()
        GVMainFormTT.ApplyTexts()

        '   Các thuộc tính Form.
        NfIcon.Text = Text
        ' NotifyIcon.Text longer than 63 characters throws, so the form title must stay short.
        NfIcon.Icon = Icon

        '   Các thuộc tính Object.
        '   Gán thuộc tính Image, .Text cho TSMIShow.
        With TSMIShow
            .Text = Text
            .Image = Icon.ToBitmap
        End With
        '   Cho phép show ContextMenuOfForm.
        ContextMenuEnabled = True
    End Sub
    ''' <summary>
    ''' The combo text is the key and the text box is the value, passed as typed.
    ''' </summary>
    Private Sub ButOK_Click(sender As Object, e As EventArgs) Handles ButOK.Click
        ' Call Second Instances.
        RegistryHelper.JumpRegedit(KCbB.Text, TB2.Text)
    End Sub
    ''' <summary>
    ''' This button is also the form's CancelButton, so Escape closes the form too.
    ''' </summary>
    Private Sub ButCancel_Click(sender As Object, e As EventArgs) Handles ButCancel.Click
        Close()
    End Sub
    Private Sub BClipboard_Click(sender As Object, e As EventArgs) Handles BClipboard.Click
        RegistryHelper.JumpRegedit(Clipboard.GetText)
    End Sub
    Private Sub TSMIClipboard_Click(sender As Object, e As EventArgs) Handles TSMIClipboard.Click
        RegistryHelper.JumpRegedit(Clipboard.GetText)
    End Sub
    Private Sub TSMIExit_Click(sender As Object, e As EventArgs) Handles TSMIExit.Click
        Close()
    End Sub
    ''' <summary>
    ''' Only the middle button jumps; the right button is left to show CMS.
    ''' </summary>
    Private Sub NfIcon_MouseClick(sender As Object, e As MouseEventArgs) Handles NfIcon.MouseClick
        If e.Button = MouseButtons.Middle Then RegistryHelper.JumpRegedit(Clipboard.GetText)
    End Sub
    Private Sub NfIcon_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles NfIcon.MouseDoubleClick
        Show()
    End Sub
    Private Sub TSMIShow_Click(sender As Object, e As EventArgs) Handles TSMIShow.Click
        Show()
    End Sub
End Class
