''' <summary>
''' The new names of the selected rows, typed by hand, one a line.
''' </summary>
Friend NotInheritable Class RenameDialog
    Inherits App.Controls.BaseForm

    Private ReadOnly TBNames As New TextBox With {.Multiline = True, .AcceptsReturn = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill}
    Private ReadOnly ButOk As New Button With {.Text = "Chấp nhận", .DialogResult = DialogResult.OK, .AutoSize = True}
    Private ReadOnly ButCancel As New Button With {.Text = "Hủy bỏ", .DialogResult = DialogResult.Cancel, .AutoSize = True}
    Private _Names As String() = {}

    Public Sub New()
        Dim buttons As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .AutoSize = True}
        buttons.Controls.AddRange(New Control() {ButCancel, ButOk})
        Controls.Add(TBNames)
        Controls.Add(buttons)
        CancelButton = ButCancel
        ClientSize = New Size(400, 300)
        StartPosition = FormStartPosition.CenterParent
        ShowInTaskbar = False
        Text = "Đổi tên bằng tay"
    End Sub

    Public Function ShowNames(ByVal names As String()) As DialogResult
        _Names = names
        TBNames.Lines = names
        Return ShowDialog()
    End Function

    ''' <summary>
    ''' One name for each name shown, in order: line i, or the name itself when the lines end
    ''' before it. Lines past the last name are left out.
    ''' </summary>
    Public Function GetNewNames() As String()
        Dim lines As String() = TBNames.Lines
        Return _Names.Select(Function(name, i) If(i < lines.Length, lines(i), name)).ToArray()
    End Function
End Class
