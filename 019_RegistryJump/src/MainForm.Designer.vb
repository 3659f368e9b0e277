Imports MineLor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    'UserForm' ghi đè lên phương thức Dispose để dọn dẹp danh sách thành phần.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Được yêu cầu bởi UserForm Designer
    Private components As System.ComponentModel.IContainer

    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents TB2 As System.Windows.Forms.TextBox
    Private WithEvents ButOK As System.Windows.Forms.Button
    Private WithEvents ButCancel As System.Windows.Forms.Button
    Private WithEvents GVMainFormTT As AppComponent
    Private WithEvents KCbB As System.Windows.Forms.ComboBox
    Private WithEvents NfIcon As System.Windows.Forms.NotifyIcon
    Private WithEvents BClipboard As System.Windows.Forms.Button
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents TSMIClipboard As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIShow As System.Windows.Forms.ToolStripMenuItem

    'Chú ý: Thủ tục sau được yêu cầu bởi UserForm Designer
    'Có thể được sửa đổi bằng cách sử dụng UserForm Designer. 
    'Không thay đổi bằng cách sử dụng trình soạn thảo mã.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB2 = New System.Windows.Forms.TextBox()
        Me.ButOK = New System.Windows.Forms.Button()
        Me.ButCancel = New System.Windows.Forms.Button()
        Me.GVMainFormTT = New AppComponent()
        Me.BClipboard = New System.Windows.Forms.Button()
        Me.TSMIClipboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.KCbB = New System.Windows.Forms.ComboBox()
        Me.NfIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIShow = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Value"
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(59, 38)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(300, 20)
        Me.TB2.TabIndex = 2
        '
        'ButOK
        '
        Me.GVMainFormTT.SetCommonText(Me.ButOK, CommonText.OK)
        Me.ButOK.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButOK.Location = New System.Drawing.Point(59, 63)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(100, 23)
        Me.ButOK.TabIndex = 3
        Me.ButOK.Text = "OK"
        Me.ButOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'ButCancel
        '
        Me.GVMainFormTT.SetCommonText(Me.ButCancel, CommonText.Cancel)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButCancel.Location = New System.Drawing.Point(165, 63)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(100, 24)
        Me.ButCancel.TabIndex = 4
        Me.ButCancel.Text = "Cancel"
        Me.ButCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'BClipboard
        '
        Me.GVMainFormTT.SetCommonText(Me.BClipboard, CommonText.Clipboard)
        Me.BClipboard.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.GVMainFormTT.SetShowText(Me.BClipboard, False)
        Me.BClipboard.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.BClipboard.Location = New System.Drawing.Point(352, 64)
        Me.BClipboard.Name = "BClipboard"
        Me.BClipboard.Size = New System.Drawing.Size(100, 24)
        Me.BClipboard.TabIndex = 5
        Me.BClipboard.Text = "Clipboard"
        Me.BClipboard.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'TSMIClipboard
        '
        Me.GVMainFormTT.SetCommonText(Me.TSMIClipboard, CommonText.Clipboard)
        Me.GVMainFormTT.SetShowText(Me.TSMIClipboard, False)
        Me.TSMIClipboard.Name = "TSMIClipboard"
        Me.TSMIClipboard.Size = New System.Drawing.Size(211, 22)
        Me.TSMIClipboard.Text = "Clipboard ( Middle-Click )"
        '
        'TSMIExit
        '
        Me.GVMainFormTT.SetCommonText(Me.TSMIExit, CommonText.Quit)
        Me.TSMIExit.Name = "TSMIExit"
        Me.TSMIExit.Size = New System.Drawing.Size(211, 22)
        Me.TSMIExit.Text = "Nghỉ"
        '
        'KCbB
        '
        Me.KCbB.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.KCbB.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.KCbB.DropDownWidth = 393
        Me.KCbB.Items.AddRange(New Object() {"HKCR", "HKCR\CLSID", "HKCU", "HKCU\Software", "HKLM", "HKLM\Software", "HKLM\System", "HKU", "HKCC"})
        Me.KCbB.Location = New System.Drawing.Point(59, 11)
        Me.KCbB.Name = "KCbB"
        Me.KCbB.Size = New System.Drawing.Size(393, 21)
        Me.KCbB.TabIndex = 1
        '
        'NfIcon
        '
        Me.NfIcon.ContextMenuStrip = Me.CMS
        Me.NfIcon.Visible = True
        '
        'CMS
        '
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIClipboard, Me.TSMIShow, Me.TSMIExit})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(212, 70)
        '
        'TSMIShow
        '
        Me.TSMIShow.Name = "TSMIShow"
        Me.TSMIShow.Size = New System.Drawing.Size(211, 22)
        Me.TSMIShow.Text = "Hiện"
        '
        'MainForm
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(474, 109)
        Me.Controls.Add(Me.BClipboard)
        Me.Controls.Add(Me.KCbB)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.TB2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormSettings.Enabled = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(480, 135)
        Me.MinimumSize = New System.Drawing.Size(480, 135)
        Me.Name = "MainForm"
        Me.Text = "RegEdit Jump"
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
