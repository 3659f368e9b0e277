<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WizardPanel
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WizardPanel))
        Me.GBs = New DwmColorPanel
        Me.GBu = New DwmColorPanel
        Me.RBu3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBu1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.ButTimeout = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RBu2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.GBm1 = New DwmColorPanel
        Me.ButMemory = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RBm1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBm2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.ButSystemAuto = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBa = New DwmColorPanel
        Me.ButAppearanceSl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButAppearanceDf = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButAppearanceOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RBa1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBa2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBa3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.LLbsvmgr = New CommandLabel
        Me.LLbsumgr = New CommandLabel
        Me.NBIResetGP = New CommandLabel
        Me.NBIResetShell = New CommandLabel
        Me.Actions = New ActionBar
        Me.TC = New MainTabControl
        Me.ButWizard = New System.Windows.Forms.TabPage
        Me.Lb1 = New System.Windows.Forms.Label
        Me.ButCorrect = New System.Windows.Forms.TabPage
        Me.Banner = New BannerControl
        Me.GBs.SuspendLayout()
        Me.GBu.SuspendLayout()
        Me.GBm1.SuspendLayout()
        Me.GBa.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.ButWizard.SuspendLayout()
        Me.ButCorrect.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBs
        '
        Me.GBs.BackColor = System.Drawing.Color.Empty
        Me.GBs.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GBs.Controls.Add(Me.GBu)
        Me.GBs.Controls.Add(Me.GBm1)
        Me.GBs.Controls.Add(Me.ButSystemAuto)
        Me.GBs.Location = New System.Drawing.Point(9, 152)
        Me.GBs.Name = "GBs"
        Me.GBs.Padding = New System.Windows.Forms.Padding(3)
        Me.GBs.Size = New System.Drawing.Size(550, 260)
        Me.GBs.TabIndex = 9
        Me.GBs.Text = "Hệ thống , cần khởi động lại"
        '
        'GBu
        '
        Me.GBu.BackColor = System.Drawing.Color.Empty
        Me.GBu.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GBu.Controls.Add(Me.RBu3)
        Me.GBu.Controls.Add(Me.RBu1)
        Me.GBu.Controls.Add(Me.ButTimeout)
        Me.GBu.Controls.Add(Me.RBu2)
        Me.GBu.Location = New System.Drawing.Point(6, 139)
        Me.GBu.Name = "GBu"
        Me.GBu.Padding = New System.Windows.Forms.Padding(3)
        Me.GBu.Size = New System.Drawing.Size(538, 110)
        Me.GBu.TabIndex = 3
        '
        'RBu3
        '
        Me.RBu3.Location = New System.Drawing.Point(6, 46)
        Me.RBu3.Name = "RBu3"
        Me.RBu3.Size = New System.Drawing.Size(132, 20)
        Me.RBu3.TabIndex = 6
        Me.RBu3.Text = "Cân bằng ( khuyên )"
        Me.RBu3.Values.ExtraText = ""
        Me.RBu3.Values.Image = Nothing
        Me.RBu3.Values.Text = "Cân bằng ( khuyên )"
        '
        'RBu1
        '
        Me.RBu1.Location = New System.Drawing.Point(6, 10)
        Me.RBu1.Name = "RBu1"
        Me.RBu1.Size = New System.Drawing.Size(352, 36)
        Me.RBu1.TabIndex = 0
        Me.RBu1.Text = "Bạn không muốn phải chờ để tắt một cái gì cả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nhưng bạn sẽ có nhiều khả năng bị mất" & _
            " ~ dữ liệu chưa Save"
        Me.RBu1.Values.ExtraText = ""
        Me.RBu1.Values.Image = Nothing
        Me.RBu1.Values.Text = "Bạn không muốn phải chờ để tắt một cái gì cả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nhưng bạn sẽ có nhiều khả năng bị mất" & _
            " ~ dữ liệu chưa Save"
        '
        'ButTimeout
        '
        Me.Banner.SetCommonText(Me.ButTimeout, ResourceKeys.CommonText.Accept)
        Me.ButTimeout.Location = New System.Drawing.Point(420, 40)
        Me.ButTimeout.Name = "ButTimeout"
        Me.ButTimeout.Size = New System.Drawing.Size(100, 24)
        Me.ButTimeout.TabIndex = 5
        Me.ButTimeout.Text = "Chấp nhận"
        Me.ButTimeout.Values.ExtraText = ""
        Me.ButTimeout.Values.Image = Nothing
        Me.ButTimeout.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButTimeout.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButTimeout.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButTimeout.Values.Text = "Chấp nhận"
        '
        'RBu2
        '
        Me.RBu2.Location = New System.Drawing.Point(6, 69)
        Me.RBu2.Name = "RBu2"
        Me.RBu2.Size = New System.Drawing.Size(407, 36)
        Me.RBu2.TabIndex = 1
        Me.RBu2.Text = "Bạn không muốn có nguy cơ bị mất dữ liệu chưa Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn chịu chờ 1 lúc để tắt nh" & _
            "ững chương trình cần tắt , kể cả 0 tắt được"
        Me.RBu2.Values.ExtraText = ""
        Me.RBu2.Values.Image = Nothing
        Me.RBu2.Values.Text = "Bạn không muốn có nguy cơ bị mất dữ liệu chưa Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn chịu chờ 1 lúc để tắt nh" & _
            "ững chương trình cần tắt , kể cả 0 tắt được"
        '
        'GBm1
        '
        Me.GBm1.BackColor = System.Drawing.Color.Empty
        Me.GBm1.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GBm1.Controls.Add(Me.ButMemory)
        Me.GBm1.Controls.Add(Me.RBm1)
        Me.GBm1.Controls.Add(Me.RBm2)
        Me.GBm1.Location = New System.Drawing.Point(6, 48)
        Me.GBm1.Name = "GBm1"
        Me.GBm1.Padding = New System.Windows.Forms.Padding(3)
        Me.GBm1.Size = New System.Drawing.Size(538, 85)
        Me.GBm1.TabIndex = 10
        Me.GBm1.Text = "RAM"
        '
        'ButMemory
        '
        Me.Banner.SetCommonText(Me.ButMemory, ResourceKeys.CommonText.Accept)
        Me.ButMemory.Location = New System.Drawing.Point(420, 26)
        Me.ButMemory.Name = "ButMemory"
        Me.ButMemory.Size = New System.Drawing.Size(100, 24)
        Me.ButMemory.TabIndex = 5
        Me.ButMemory.Text = "Chấp nhận"
        Me.ButMemory.Values.ExtraText = ""
        Me.ButMemory.Values.Image = Nothing
        Me.ButMemory.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMemory.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMemory.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMemory.Values.Text = "Chấp nhận"
        '
        'RBm1
        '
        Me.RBm1.Location = New System.Drawing.Point(6, 19)
        Me.RBm1.Name = "RBm1"
        Me.RBm1.Size = New System.Drawing.Size(301, 36)
        Me.RBm1.TabIndex = 0
        Me.RBm1.Text = "Bạn có ít bộ nhớ vật lý RAM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hoặc muốn dành RAM để chạy các ứn" & _
            "g dụng nặng"
        Me.RBm1.Values.ExtraText = ""
        Me.RBm1.Values.Image = Nothing
        Me.RBm1.Values.Text = "Bạn có ít bộ nhớ vật lý RAM" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hoặc muốn dành RAM để chạy các ứn" & _
            "g dụng nặng"
        '
        'RBm2
        '
        Me.RBm2.Location = New System.Drawing.Point(6, 55)
        Me.RBm2.Name = "RBm2"
        Me.RBm2.Size = New System.Drawing.Size(373, 20)
        Me.RBm2.TabIndex = 2
        Me.RBm2.Text = "RAM >=512 MB , và muốn Windows chạy nhanh hết mức có thể"
        Me.RBm2.Values.ExtraText = ""
        Me.RBm2.Values.Image = Nothing
        Me.RBm2.Values.Text = "RAM >=512 MB , và muốn Windows chạy nhanh hết mức có thể"
        '
        'ButSystemAuto
        '
        Me.Banner.SetCommonText(Me.ButSystemAuto, ResourceKeys.CommonText.BestSettings)
        Me.Banner.SetTranslate(Me.ButSystemAuto, False)
        Me.ButSystemAuto.Location = New System.Drawing.Point(6, 19)
        Me.ButSystemAuto.Name = "ButSystemAuto"
        Me.ButSystemAuto.Size = New System.Drawing.Size(538, 24)
        Me.ButSystemAuto.TabIndex = 1
        Me.ButSystemAuto.Text = "Chọn những setting tốt nhất , không phụ thuộc vào cấu hình PC và nhu cầu người d" & _
            "ùng"
        Me.ButSystemAuto.Values.ExtraText = ""
        Me.ButSystemAuto.Values.Image = Nothing
        Me.ButSystemAuto.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSystemAuto.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSystemAuto.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSystemAuto.Values.Text = "Chọn những setting tốt nhất , không phụ thuộc vào cấu hình PC và nhu cầu người d" & _
            "ùng"
        '
        'GBa
        '
        Me.GBa.BackColor = System.Drawing.Color.Empty
        Me.GBa.ForeColor = System.Drawing.Color.DodgerBlue
        Me.GBa.Controls.Add(Me.ButAppearanceSl)
        Me.GBa.Controls.Add(Me.ButAppearanceDf)
        Me.GBa.Controls.Add(Me.ButAppearanceOk)
        Me.GBa.Controls.Add(Me.RBa1)
        Me.GBa.Controls.Add(Me.RBa2)
        Me.GBa.Controls.Add(Me.RBa3)
        Me.GBa.Location = New System.Drawing.Point(9, 46)
        Me.GBa.Name = "GBa"
        Me.GBa.Padding = New System.Windows.Forms.Padding(3)
        Me.GBa.Size = New System.Drawing.Size(550, 100)
        Me.GBa.TabIndex = 8
        Me.GBa.Text = "Diện mạo , đăng xuất để thấy kết quả"
        '
        'ButAppearanceSl
        '
        Me.Banner.SetCommonText(Me.ButAppearanceSl, ResourceKeys.CommonText.Choose)
        Me.ButAppearanceSl.Location = New System.Drawing.Point(426, 71)
        Me.ButAppearanceSl.Name = "ButAppearanceSl"
        Me.ButAppearanceSl.Size = New System.Drawing.Size(100, 24)
        Me.ButAppearanceSl.TabIndex = 8
        Me.ButAppearanceSl.Text = "Lựa chọn"
        Me.ButAppearanceSl.Values.ExtraText = ""
        Me.ButAppearanceSl.Values.Image = Nothing
        Me.ButAppearanceSl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAppearanceSl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAppearanceSl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAppearanceSl.Values.Text = "Lựa chọn"
        '
        'ButAppearanceDf
        '
        Me.Banner.SetCommonText(Me.ButAppearanceDf, ResourceKeys.CommonText.Default)
        Me.ButAppearanceDf.Location = New System.Drawing.Point(426, 42)
        Me.ButAppearanceDf.Name = "ButAppearanceDf"
        Me.ButAppearanceDf.Size = New System.Drawing.Size(100, 24)
        Me.ButAppearanceDf.TabIndex = 7
        Me.ButAppearanceDf.Text = "Mặc định"
        Me.ButAppearanceDf.Values.ExtraText = ""
        Me.ButAppearanceDf.Values.Image = Nothing
        Me.ButAppearanceDf.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAppearanceDf.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAppearanceDf.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAppearanceDf.Values.Text = "Mặc định"
        '
        'ButAppearanceOk
        '
        Me.Banner.SetCommonText(Me.ButAppearanceOk, ResourceKeys.CommonText.Accept)
        Me.ButAppearanceOk.Location = New System.Drawing.Point(426, 13)
        Me.ButAppearanceOk.Name = "ButAppearanceOk"
        Me.ButAppearanceOk.Size = New System.Drawing.Size(100, 24)
        Me.ButAppearanceOk.TabIndex = 6
        Me.ButAppearanceOk.Text = "Chấp nhận"
        Me.ButAppearanceOk.Values.ExtraText = ""
        Me.ButAppearanceOk.Values.Image = Nothing
        Me.ButAppearanceOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAppearanceOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAppearanceOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAppearanceOk.Values.Text = "Chấp nhận"
        '
        'RBa1
        '
        Me.RBa1.Location = New System.Drawing.Point(6, 24)
        Me.RBa1.Name = "RBa1"
        Me.RBa1.Size = New System.Drawing.Size(202, 20)
        Me.RBa1.TabIndex = 1
        Me.RBa1.Text = "Bỏ những hiệu ứng ảo ( khuyên )"
        Me.RBa1.Values.ExtraText = ""
        Me.RBa1.Values.Image = Nothing
        Me.RBa1.Values.Text = "Bỏ những hiệu ứng ảo ( khuyên )"
        '
        'RBa2
        '
        Me.RBa2.Location = New System.Drawing.Point(6, 47)
        Me.RBa2.Name = "RBa2"
        Me.RBa2.Size = New System.Drawing.Size(184, 20)
        Me.RBa2.TabIndex = 2
        Me.RBa2.Text = "Bỏ hết những hiệu ứng vô ích"
        Me.RBa2.Values.ExtraText = ""
        Me.RBa2.Values.Image = Nothing
        Me.RBa2.Values.Text = "Bỏ hết những hiệu ứng vô ích"
        '
        'RBa3
        '
        Me.RBa3.Location = New System.Drawing.Point(6, 70)
        Me.RBa3.Name = "RBa3"
        Me.RBa3.Size = New System.Drawing.Size(295, 20)
        Me.RBa3.TabIndex = 3
        Me.RBa3.Text = "Bỏ tất cả những gì 'coi cho đẹp' ( tốc độ tốt nhất )"
        Me.RBa3.Values.ExtraText = ""
        Me.RBa3.Values.Image = Nothing
        Me.RBa3.Values.Text = "Bỏ tất cả những gì 'coi cho đẹp' ( tốc độ tốt nhất )"
        '
        'LLbsvmgr
        '
        Me.LLbsvmgr.BackColor = System.Drawing.Color.Transparent
        Me.Banner.SetCommonText(Me.LLbsvmgr, ResourceKeys.CommonText.RunTool)
        Me.Banner.SetTranslate(Me.LLbsvmgr, False)
        Me.LLbsvmgr.Location = New System.Drawing.Point(20, 466)
        Me.LLbsvmgr.Name = "LLbsvmgr"
        Me.LLbsvmgr.Para = False
        Me.LLbsvmgr.Size = New System.Drawing.Size(290, 14)
        Me.LLbsvmgr.TabIndex = 7
        Me.LLbsvmgr.Text = "Chạy Services Manager để bỏ những services không cần"
        '
        'LLbsumgr
        '
        Me.LLbsumgr.BackColor = System.Drawing.Color.Transparent
        Me.Banner.SetCommonText(Me.LLbsumgr, ResourceKeys.CommonText.RunTool)
        Me.Banner.SetTranslate(Me.LLbsumgr, False)
        Me.LLbsumgr.Location = New System.Drawing.Point(20, 439)
        Me.LLbsumgr.Name = "LLbsumgr"
        Me.LLbsumgr.Para = False
        Me.LLbsumgr.Size = New System.Drawing.Size(358, 14)
        Me.LLbsumgr.TabIndex = 6
        Me.LLbsumgr.Text = "Chạy Startup Manager để bỏ những chương trình tự chạy lúc khởi động"
        '
        'NBIResetGP
        '
        Me.Banner.SetCommonText(Me.NBIResetGP, ResourceKeys.CommonText.Accept)
        Me.Banner.SetTranslate(Me.NBIResetGP, False)
        Me.NBIResetGP.Location = New System.Drawing.Point(6, 51)
        Me.NBIResetGP.Name = "NBIResetGP"
        Me.Actions.SetAction(Me.NBIResetGP, ActionKind.ResetPolicy)
        Me.NBIResetGP.Para = False
        Me.NBIResetGP.Size = New System.Drawing.Size(539, 52)
        Me.NBIResetGP.TabIndex = 1
        Me.NBIResetGP.Text = resources.GetString("NBIResetGP.Text")
        '
        'NBIResetShell
        '
        Me.Banner.SetCommonText(Me.NBIResetShell, ResourceKeys.CommonText.Accept)
        Me.Banner.SetTranslate(Me.NBIResetShell, False)
        Me.NBIResetShell.Location = New System.Drawing.Point(6, 6)
        Me.NBIResetShell.Name = "NBIResetShell"
        Me.Actions.SetAction(Me.NBIResetShell, ActionKind.ResetShell)
        Me.NBIResetShell.Para = False
        Me.NBIResetShell.Size = New System.Drawing.Size(544, 39)
        Me.NBIResetShell.TabIndex = 0
        Me.NBIResetShell.Text = "Windows Vista Explorer :  0 thể chọn nhiều thứ 1 lúc , 0 nhìn thấy tên tập tin tr" & _
            "ong cửa sổ Explorer , Explorer chạy chậm , những lỗi tương tự của Explorer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "->" & _
            " Thử xóa tùy chọn của tất cả các thư mục"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButWizard)
        Me.TC.Controls.Add(Me.ButCorrect)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 10
        '
        'ButWizard
        '
        Me.ButWizard.Controls.Add(Me.Lb1)
        Me.ButWizard.Controls.Add(Me.GBs)
        Me.ButWizard.Controls.Add(Me.GBa)
        Me.ButWizard.Controls.Add(Me.LLbsumgr)
        Me.ButWizard.Controls.Add(Me.LLbsvmgr)
        Me.ButWizard.Location = New System.Drawing.Point(4, 28)
        Me.ButWizard.Name = "ButWizard"
        Me.ButWizard.Padding = New System.Windows.Forms.Padding(3)
        Me.ButWizard.Size = New System.Drawing.Size(567, 498)
        Me.ButWizard.TabIndex = 0
        Me.ButWizard.Text = "Wizard"
        Me.ButWizard.UseVisualStyleBackColor = True
        '
        'Lb1
        '
        Me.Lb1.Location = New System.Drawing.Point(6, 3)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(555, 40)
        Me.Lb1.TabIndex = 10
        Me.Lb1.Text = resources.GetString("Lb1.Text")
        '
        'ButCorrect
        '
        Me.ButCorrect.Controls.Add(Me.NBIResetGP)
        Me.ButCorrect.Controls.Add(Me.NBIResetShell)
        Me.ButCorrect.Location = New System.Drawing.Point(4, 28)
        Me.ButCorrect.Name = "ButCorrect"
        Me.ButCorrect.Padding = New System.Windows.Forms.Padding(3)
        Me.ButCorrect.Size = New System.Drawing.Size(567, 498)
        Me.ButCorrect.TabIndex = 1
        Me.ButCorrect.Text = "Sửa lỗi"
        Me.ButCorrect.UseVisualStyleBackColor = True
        '
        'PanelWizard
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelWizard"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.GBs.ResumeLayout(False)
        Me.GBu.ResumeLayout(False)
        Me.GBu.PerformLayout()
        Me.GBm1.ResumeLayout(False)
        Me.GBm1.PerformLayout()
        Me.GBa.ResumeLayout(False)
        Me.GBa.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.ButWizard.ResumeLayout(False)
        Me.ButWizard.PerformLayout()
        Me.ButCorrect.ResumeLayout(False)
        Me.ButCorrect.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents RBu3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBu2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBm2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBm1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents ButTimeout As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents RBa3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBu1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBa2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBa1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents ButAppearanceSl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButAppearanceDf As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButAppearanceOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButSystemAuto As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMemory As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LLbsumgr As CommandLabel
    Private WithEvents LLbsvmgr As CommandLabel
    Private WithEvents NBIResetGP As CommandLabel
    Private WithEvents NBIResetShell As CommandLabel
    Private WithEvents GBs As DwmColorPanel
    Private WithEvents GBu As DwmColorPanel
    Private WithEvents GBm1 As DwmColorPanel
    Private WithEvents GBa As DwmColorPanel
    Private WithEvents Banner As BannerControl
    Private WithEvents Actions As ActionBar
    Private WithEvents TC As MainTabControl
    Private WithEvents ButWizard As System.Windows.Forms.TabPage
    Private WithEvents ButCorrect As System.Windows.Forms.TabPage
    Private WithEvents Lb1 As System.Windows.Forms.Label

End Class
