<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskInformationControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CbBType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.LbSdType = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CbBSdType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.CBSdMsg = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GBSdMsg = New System.Windows.Forms.GroupBox()
        Me.TBpw2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LbPassword = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBSdTitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LbMsg1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBSdContent = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBpw = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.NUDSd = New System.Windows.Forms.NumericUpDown()
        Me.LbSdTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PnSd = New System.Windows.Forms.Panel()
        Me.CBForce = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ButSound = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBSound = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBsound = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MessagePanel = New System.Windows.Forms.Panel()
        Me.TBMsgTitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LbMsg = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBMsgContent = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.NUDMsg = New System.Windows.Forms.NumericUpDown()
        Me.LbMsgTime = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.ErrorProvider = New GroupArranger()
        Me.HelpProvider = New MineLor.CommonTextProvider()
        Me.GBSdMsg.SuspendLayout()
        CType(Me.NUDSd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PnSd.SuspendLayout()
        Me.MessagePanel.SuspendLayout()
        CType(Me.NUDMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CbBType
        '
        Me.CbBType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBType.DropDownWidth = 200
        Me.CbBType.FormattingEnabled = False
        Me.CbBType.Items.AddRange(New Object() {"Tắt máy", "Hiện thông báo"})
        Me.CbBType.Location = New System.Drawing.Point(12, 3)
        Me.CbBType.Name = "CbBType"
        Me.CbBType.Size = New System.Drawing.Size(200, 21)
        Me.CbBType.TabIndex = 0
        '
        'LbSdType
        '
        Me.ErrorProvider.SetArrangeGroup(Me.LbSdType, 1)
        Me.LbSdType.Location = New System.Drawing.Point(10, 6)
        Me.LbSdType.Name = "LbSdType"
        Me.LbSdType.Size = New System.Drawing.Size(83, 20)
        Me.LbSdType.TabIndex = 0
        Me.LbSdType.Text = "Chọn kiểu tắt"
        Me.LbSdType.Values.ExtraText = ""
        Me.LbSdType.Values.Image = Nothing
        Me.LbSdType.Values.Text = "Chọn kiểu tắt"
        '
        'CbBSdType
        '
        Me.ErrorProvider.SetArrangeGroup(Me.CbBSdType, 1)
        Me.ErrorProvider.SetArrangeGroupIndex(Me.CbBSdType, 1)
        Me.CbBSdType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBSdType.DropDownWidth = 200
        Me.CbBSdType.FormattingEnabled = False
        Me.CbBSdType.Items.AddRange(New Object() {"Đăng xuất ( Log off )", "Tắt máy ( Turn off  )", "Tắt nguồn năng lượng ( power off  )", "Khởi động lại ( restart  )", "Trạng thái chờ ( standby )", "Ngủ đông ( hibernate )"})
        Me.CbBSdType.Location = New System.Drawing.Point(99, 5)
        Me.CbBSdType.Name = "CbBSdType"
        Me.CbBSdType.Size = New System.Drawing.Size(200, 21)
        Me.CbBSdType.TabIndex = 1
        '
        'CBSdMsg
        '
        Me.CBSdMsg.Checked = True
        Me.CBSdMsg.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBSdMsg.Location = New System.Drawing.Point(9, 55)
        Me.CBSdMsg.Name = "CBSdMsg"
        Me.CBSdMsg.Size = New System.Drawing.Size(179, 20)
        Me.CBSdMsg.TabIndex = 3
        Me.CBSdMsg.Text = "Hiện thông báo trước khi tắt"
        Me.CBSdMsg.Values.ExtraText = ""
        Me.CBSdMsg.Values.Image = Nothing
        Me.CBSdMsg.Values.Text = "Hiện thông báo trước khi tắt"
        '
        'GBSdMsg
        '
        Me.GBSdMsg.Controls.Add(Me.TBpw2)
        Me.GBSdMsg.Controls.Add(Me.LbPassword)
        Me.GBSdMsg.Controls.Add(Me.TBSdTitle)
        Me.GBSdMsg.Controls.Add(Me.NUDSd)
        Me.GBSdMsg.Controls.Add(Me.LbMsg1)
        Me.GBSdMsg.Controls.Add(Me.TBpw)
        Me.GBSdMsg.Controls.Add(Me.TBSdContent)
        Me.GBSdMsg.Controls.Add(Me.LbSdTime)
        Me.GBSdMsg.Location = New System.Drawing.Point(3, 57)
        Me.GBSdMsg.Name = "GBSdMsg"
        Me.GBSdMsg.Size = New System.Drawing.Size(388, 215)
        Me.GBSdMsg.TabIndex = 4
        Me.GBSdMsg.TabStop = False
        '
        'TBpw2
        '
        Me.ErrorProvider.SetArrangeGroup(Me.TBpw2, 3)
        Me.ErrorProvider.SetArrangeGroupIndex(Me.TBpw2, 1)
        Me.TBpw2.Location = New System.Drawing.Point(209, 192)
        Me.TBpw2.Name = "TBpw2"
        Me.TBpw2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TBpw2.Size = New System.Drawing.Size(150, 20)
        Me.TBpw2.TabIndex = 7
        Me.TBpw2.UseSystemPasswordChar = True
        '
        'LbPassword
        '
        Me.ErrorProvider.SetArrangeGroup(Me.LbPassword, 3)
        Me.LbPassword.Location = New System.Drawing.Point(7, 160)
        Me.LbPassword.Name = "LbPassword"
        Me.LbPassword.Size = New System.Drawing.Size(186, 52)
        Me.LbPassword.TabIndex = 5
        Me.LbPassword.Text = "Mật khẩu để dừng việc tắt máy :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gõ lại :"
        Me.LbPassword.Values.ExtraText = ""
        Me.LbPassword.Values.Image = Nothing
        Me.LbPassword.Values.Text = "Mật khẩu để dừng việc tắt máy :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gõ lại :"
        '
        'TBSdTitle
        '
        Me.TBSdTitle.Location = New System.Drawing.Point(82, 21)
        Me.TBSdTitle.Name = "TBSdTitle"
        Me.TBSdTitle.Size = New System.Drawing.Size(300, 20)
        Me.TBSdTitle.TabIndex = 1
        '
        'LbMsg1
        '
        Me.LbMsg1.Location = New System.Drawing.Point(7, 24)
        Me.LbMsg1.Name = "LbMsg1"
        Me.LbMsg1.Size = New System.Drawing.Size(62, 52)
        Me.LbMsg1.TabIndex = 0
        Me.LbMsg1.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        Me.LbMsg1.Values.ExtraText = ""
        Me.LbMsg1.Values.Image = Nothing
        Me.LbMsg1.Values.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        '
        'TBSdContent
        '
        Me.TBSdContent.Location = New System.Drawing.Point(82, 48)
        Me.TBSdContent.Multiline = True
        Me.TBSdContent.Name = "TBSdContent"
        Me.TBSdContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBSdContent.Size = New System.Drawing.Size(300, 75)
        Me.TBSdContent.TabIndex = 2
        '
        'TBpw
        '
        Me.ErrorProvider.SetArrangeGroup(Me.TBpw, 3)
        Me.ErrorProvider.SetArrangeGroupIndex(Me.TBpw, 1)
        Me.TBpw.Location = New System.Drawing.Point(209, 164)
        Me.TBpw.Name = "TBpw"
        Me.TBpw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TBpw.Size = New System.Drawing.Size(150, 20)
        Me.TBpw.TabIndex = 6
        Me.TBpw.UseSystemPasswordChar = True
        '
        'NUDSd
        '
        Me.ErrorProvider.SetArrangeGroup(Me.NUDSd, 2)
        Me.ErrorProvider.SetArrangeGroupIndex(Me.NUDSd, 1)
        Me.NUDSd.Location = New System.Drawing.Point(252, 129)
        Me.NUDSd.Maximum = New Decimal(New Integer() {3600, 0, 0, 0})
        Me.NUDSd.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.NUDSd.Name = "NUDSd"
        Me.NUDSd.Size = New System.Drawing.Size(50, 20)
        Me.NUDSd.TabIndex = 4
        Me.NUDSd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDSd.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'LbSdTime
        '
        Me.ErrorProvider.SetArrangeGroup(Me.LbSdTime, 2)
        Me.LbSdTime.Location = New System.Drawing.Point(7, 129)
        Me.LbSdTime.Name = "LbSdTime"
        Me.LbSdTime.Size = New System.Drawing.Size(239, 20)
        Me.LbSdTime.TabIndex = 3
        Me.LbSdTime.Text = "Thời gian để đếm ngược tới lúc tắt ( giây )"
        Me.LbSdTime.Values.ExtraText = ""
        Me.LbSdTime.Values.Image = Nothing
        Me.LbSdTime.Values.Text = "Thời gian để đếm ngược tới lúc tắt ( giây )"
        '
        'PnSd
        '
        Me.PnSd.Controls.Add(Me.GBSdMsg)
        Me.PnSd.Controls.Add(Me.CBSdMsg)
        Me.PnSd.Controls.Add(Me.LbSdType)
        Me.PnSd.Controls.Add(Me.CbBSdType)
        Me.PnSd.Controls.Add(Me.CBForce)
        Me.PnSd.Location = New System.Drawing.Point(3, 40)
        Me.PnSd.Name = "PnSd"
        Me.PnSd.Size = New System.Drawing.Size(394, 275)
        Me.PnSd.TabIndex = 2
        '
        'CBForce
        '
        Me.CBForce.Checked = True
        Me.CBForce.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBForce.Location = New System.Drawing.Point(9, 30)
        Me.CBForce.Name = "CBForce"
        Me.CBForce.Size = New System.Drawing.Size(311, 20)
        Me.CBForce.TabIndex = 2
        Me.CBForce.Text = "Bắt buộc tắt ( có thể làm mất dữ liệu chưa được lưu )"
        Me.CBForce.Values.ExtraText = ""
        Me.CBForce.Values.Image = Nothing
        Me.CBForce.Values.Text = "Bắt buộc tắt ( có thể làm mất dữ liệu chưa được lưu )"
        '
        'ButSound
        '
        Me.HelpProvider.SetCommonText(Me.ButSound, CType(42, MineLor.CommonText))
        Me.HelpProvider.SetShowText(Me.ButSound, False)
        Me.ButSound.Location = New System.Drawing.Point(337, 348)
        Me.ButSound.Name = "ButSound"
        Me.ButSound.Size = New System.Drawing.Size(25, 24)
        Me.ButSound.TabIndex = 5
        Me.ButSound.Values.ExtraText = ""
        Me.ButSound.Values.Image = Nothing
        Me.ButSound.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSound.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSound.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSound.Values.Text = ""
        '
        'TBSound
        '
        Me.TBSound.Location = New System.Drawing.Point(31, 350)
        Me.TBSound.Name = "TBSound"
        Me.TBSound.Size = New System.Drawing.Size(300, 20)
        Me.TBSound.TabIndex = 4
        '
        'CBsound
        '
        Me.CBsound.Checked = True
        Me.CBsound.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBsound.Location = New System.Drawing.Point(9, 327)
        Me.CBsound.Name = "CBsound"
        Me.CBsound.Size = New System.Drawing.Size(344, 20)
        Me.CBsound.TabIndex = 3
        Me.CBsound.Text = "Phát tiếng . Chọn 1 tập tin âm thanh , để trống = mặc định"
        Me.CBsound.Values.ExtraText = ""
        Me.CBsound.Values.Image = Nothing
        Me.CBsound.Values.Text = "Phát tiếng . Chọn 1 tập tin âm thanh , để trống = mặc định"
        '
        'MessagePanel
        '
        Me.MessagePanel.Controls.Add(Me.TBMsgTitle)
        Me.MessagePanel.Controls.Add(Me.LbMsg)
        Me.MessagePanel.Controls.Add(Me.TBMsgContent)
        Me.MessagePanel.Controls.Add(Me.NUDMsg)
        Me.MessagePanel.Controls.Add(Me.LbMsgTime)
        Me.MessagePanel.Location = New System.Drawing.Point(3, 40)
        Me.MessagePanel.Name = "PnMsg"
        Me.MessagePanel.Size = New System.Drawing.Size(394, 275)
        Me.MessagePanel.TabIndex = 9
        '
        'TBMsgTitle
        '
        Me.TBMsgTitle.Location = New System.Drawing.Point(85, 6)
        Me.TBMsgTitle.Name = "TBMsgTitle"
        Me.TBMsgTitle.Size = New System.Drawing.Size(300, 20)
        Me.TBMsgTitle.TabIndex = 1
        '
        'LbMsg
        '
        Me.LbMsg.Location = New System.Drawing.Point(10, 9)
        Me.LbMsg.Name = "LbMsg"
        Me.LbMsg.Size = New System.Drawing.Size(62, 52)
        Me.LbMsg.TabIndex = 0
        Me.LbMsg.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        Me.LbMsg.Values.ExtraText = ""
        Me.LbMsg.Values.Image = Nothing
        Me.LbMsg.Values.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        '
        'TBMsgContent
        '
        Me.TBMsgContent.Location = New System.Drawing.Point(85, 33)
        Me.TBMsgContent.Multiline = True
        Me.TBMsgContent.Name = "TBMsgContent"
        Me.TBMsgContent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBMsgContent.Size = New System.Drawing.Size(300, 100)
        Me.TBMsgContent.TabIndex = 2
        '
        'NUDMsg
        '
        Me.ErrorProvider.SetArrangeGroup(Me.NUDMsg, 4)
        Me.ErrorProvider.SetArrangeGroupIndex(Me.NUDMsg, 1)
        Me.NUDMsg.Location = New System.Drawing.Point(314, 155)
        Me.NUDMsg.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.NUDMsg.Name = "NUDMsg"
        Me.NUDMsg.Size = New System.Drawing.Size(50, 20)
        Me.NUDMsg.TabIndex = 4
        Me.NUDMsg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDMsg.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'LbMsgTime
        '
        Me.ErrorProvider.SetArrangeGroup(Me.LbMsgTime, 4)
        Me.LbMsgTime.Location = New System.Drawing.Point(6, 155)
        Me.LbMsgTime.Name = "LbMsgTime"
        Me.LbMsgTime.Size = New System.Drawing.Size(302, 20)
        Me.LbMsgTime.TabIndex = 3
        Me.LbMsgTime.Text = "Thời gian hiện thông báo ( giây , 0 = không giới hạn )"
        Me.LbMsgTime.Values.ExtraText = ""
        Me.LbMsgTime.Values.Image = Nothing
        Me.LbMsgTime.Values.Text = "Thời gian hiện thông báo ( giây , 0 = không giới hạn )"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "*.wav|*.wav|*|*"
        '
        'TaskInformationControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.PnSd)
        Me.Controls.Add(Me.ButSound)
        Me.Controls.Add(Me.TBSound)
        Me.Controls.Add(Me.MessagePanel)
        Me.Controls.Add(Me.CbBType)
        Me.Controls.Add(Me.CBsound)
        Me.Name = "TaskInformationControl"
        Me.Size = New System.Drawing.Size(400, 375)
        Me.GBSdMsg.ResumeLayout(False)
        Me.GBSdMsg.PerformLayout()
        CType(Me.NUDSd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PnSd.ResumeLayout(False)
        Me.PnSd.PerformLayout()
        Me.MessagePanel.ResumeLayout(False)
        Me.MessagePanel.PerformLayout()
        CType(Me.NUDMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CbBType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents LbSdType As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBSdType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBSdMsg As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents NUDSd As System.Windows.Forms.NumericUpDown
    Private WithEvents GBSdMsg As System.Windows.Forms.GroupBox
    Private WithEvents LbSdTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBSdTitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LbMsg1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBSdContent As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBpw As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LbPassword As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents PnSd As System.Windows.Forms.Panel
    Private WithEvents ButSound As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBSound As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBForce As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents CBsound As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LbMsg As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBMsgTitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBMsgContent As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents NUDMsg As System.Windows.Forms.NumericUpDown
    Private WithEvents LbMsgTime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBpw2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents MessagePanel As System.Windows.Forms.Panel
    Private WithEvents ErrorProvider As GroupArranger
    Private WithEvents HelpProvider As MineLor.CommonTextProvider

End Class
