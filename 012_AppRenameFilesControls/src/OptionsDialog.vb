''' <summary>
''' The auto-correct options: whether an empty new name goes back to the old one, whether invalid
''' characters are replaced, and by what, for each of \ / : ? " &lt; &gt; | and for any other.
''' </summary>
Friend NotInheritable Class OptionsDialog
    Inherits App.Controls.BaseForm
    Implements IMenuVisitor

    Private ReadOnly CBAutoRevert As New CheckBox With {.Text = "Lấy lại tên cũ khi tên mới rỗng", .AutoSize = True}
    Private ReadOnly CBAutoReplace As New CheckBox With {.Text = "Thay ký tự không hợp lệ bằng", .AutoSize = True}
    Private ReadOnly TBReplacements As TextBox() = New TextBox(FileRenamerSettings.ReplaceableChars.Length - 1) {}
    Private ReadOnly TBOther As New TextBox
    Private ReadOnly ButOk As New Button With {.Text = "Chấp nhận", .DialogResult = DialogResult.OK, .AutoSize = True}
    Private ReadOnly ButCancel As New Button With {.Text = "Hủy bỏ", .DialogResult = DialogResult.Cancel, .AutoSize = True}

    Public Sub New()
        Dim table As New TableLayoutPanel With {.ColumnCount = 2, .Dock = DockStyle.Fill, .AutoSize = True}
        table.Controls.Add(CBAutoRevert)
        table.SetColumnSpan(CBAutoRevert, 2)
        table.Controls.Add(CBAutoReplace)
        table.SetColumnSpan(CBAutoReplace, 2)
        For i As Integer = 0 To TBReplacements.Length - 1
            TBReplacements(i) = New TextBox
            table.Controls.Add(New Label With {.Text = FileRenamerSettings.ReplaceableChars(i), .AutoSize = True})
            table.Controls.Add(TBReplacements(i))
        Next
        table.Controls.Add(New Label With {.Text = "Ký tự khác", .AutoSize = True})
        table.Controls.Add(TBOther)
        Dim buttons As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Bottom, .AutoSize = True}
        buttons.Controls.AddRange(New Control() {ButCancel, ButOk})
        Controls.Add(table)
        Controls.Add(buttons)
        AcceptButton = ButOk
        CancelButton = ButCancel
        AutoSize = True
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Tự động sửa tên"
    End Sub

    ''' <summary>
    ''' Gives the window its texts from the language file again, after the language has changed.
    ''' </summary>
    Public Sub ReLoadChangedLanguageDependentResource()
        FormRegistry.FormProcessing(Me)
    End Sub

    ''' <summary>
    ''' Shows the current options; OK stores the edited ones in FileRenamerSettings.
    ''' </summary>
    Public Shadows Function ShowDialog() As DialogResult
        CBAutoRevert.Checked = FileRenamerSettings.AutoRevert
        CBAutoReplace.Checked = FileRenamerSettings.AutoReplace
        For i As Integer = 0 To TBReplacements.Length - 1
            TBReplacements(i).Text = FileRenamerSettings.InvalidCharReplacements(i)
        Next
        TBOther.Text = FileRenamerSettings.OtherInvalidCharReplacement
        Dim result As DialogResult = MyBase.ShowDialog()
        If result = DialogResult.OK Then
            FileRenamerSettings.AutoRevert = CBAutoRevert.Checked
            FileRenamerSettings.AutoReplace = CBAutoReplace.Checked
            For i As Integer = 0 To TBReplacements.Length - 1
                FileRenamerSettings.InvalidCharReplacements(i) = TBReplacements(i).Text
            Next
            FileRenamerSettings.OtherInvalidCharReplacement = TBOther.Text
        End If
        Return result
    End Function

    Private Sub VisitTexts(ByVal node As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub LeaveTexts(ByVal node As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetName() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.OptionsDialog"
    End Function
End Class
