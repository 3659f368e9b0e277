Imports Localization
Imports App.ExplorerPolicies

Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelInformation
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
        Me.Butview = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GBoem = New System.Windows.Forms.GroupBox()
        Me.TCOem = New Global.c.c.PolicyTabControl()
        Me.TPWinXp = New System.Windows.Forms.TabPage()
        Me.TBXPSupportInfo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LbOemXp = New System.Windows.Forms.Label()
        Me.TBXPManufacturer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBXPLocalFile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBXPLogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PBXPLogo = New System.Windows.Forms.PictureBox()
        Me.ButOEMXPLogoSl = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBXPSupportUrl = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBXPModel = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TPWinVi = New System.Windows.Forms.TabPage()
        Me.LbOemVi = New System.Windows.Forms.Label()
        Me.TBVISupportPhone = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBVIManufacturer = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBVISupportHour = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBVILogo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.PBVILogo = New System.Windows.Forms.PictureBox()
        Me.ButOEMVIPLogoSl = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBVISupportUrl = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBVIModel = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Butoemidel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Butoemi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.GBreg = New System.Windows.Forms.GroupBox()
        Me.TBproductkey = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Butsi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBpid = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBrorg = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Lborg = New System.Windows.Forms.Label()
        Me.Lbkey = New System.Windows.Forms.Label()
        Me.TBro = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Lbowner = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.rDCS = New MineLor.CommonTextProvider()
        Me.plugin = New Global.c.c.ContainerPanel()
        Me.GBoem.SuspendLayout()
        Me.TCOem.SuspendLayout()
        Me.TPWinXp.SuspendLayout()
        CType(Me.PBXPLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TPWinVi.SuspendLayout()
        CType(Me.PBVILogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBreg.SuspendLayout()
        Me.SuspendLayout()
        '
        'Butview
        '
        Me.rDCS.SetCommonText(Me.Butview, MineLor.CommonText.ButCheckMark)
        Me.Butview.Location = New System.Drawing.Point(13, 504)
        Me.Butview.Name = "Butview"
        Me.Butview.Size = New System.Drawing.Size(100, 24)
        Me.Butview.TabIndex = 42
        Me.Butview.Text = "Coi thử"
        Me.Butview.Values.ExtraText = ""
        Me.Butview.Values.Image = Nothing
        Me.Butview.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butview.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butview.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butview.Values.Text = "Coi thử"
        '
        'GBoem
        '
        Me.GBoem.Controls.Add(Me.TCOem)
        Me.GBoem.Controls.Add(Me.Butoemidel)
        Me.GBoem.Controls.Add(Me.Butoemi)
        Me.GBoem.Location = New System.Drawing.Point(13, 143)
        Me.GBoem.Name = "GBoem"
        Me.GBoem.Size = New System.Drawing.Size(544, 355)
        Me.GBoem.TabIndex = 40
        Me.GBoem.TabStop = False
        Me.GBoem.Text = "OEM Information"
        '
        'TCOem
        '
        Me.TCOem.Controls.Add(Me.TPWinXp)
        Me.TCOem.Controls.Add(Me.TPWinVi)
        Me.TCOem.Location = New System.Drawing.Point(8, 19)
        Me.TCOem.Name = "TCOem"
        Me.TCOem.SelectedIndex = 0
        Me.TCOem.Size = New System.Drawing.Size(530, 300)
        Me.TCOem.TabIndex = 41
        '
        'TPWinXp
        '
        Me.TPWinXp.Controls.Add(Me.TBXPSupportInfo)
        Me.TPWinXp.Controls.Add(Me.LbOemXp)
        Me.TPWinXp.Controls.Add(Me.TBXPManufacturer)
        Me.TPWinXp.Controls.Add(Me.TBXPLocalFile)
        Me.TPWinXp.Controls.Add(Me.TBXPLogo)
        Me.TPWinXp.Controls.Add(Me.PBXPLogo)
        Me.TPWinXp.Controls.Add(Me.ButOEMXPLogoSl)
        Me.TPWinXp.Controls.Add(Me.TBXPSupportUrl)
        Me.TPWinXp.Controls.Add(Me.TBXPModel)
        Me.TPWinXp.Location = New System.Drawing.Point(4, 28)
        Me.TPWinXp.Name = "TPWinXp"
        Me.TPWinXp.Padding = New System.Windows.Forms.Padding(3)
        Me.TPWinXp.Size = New System.Drawing.Size(522, 268)
        Me.TPWinXp.TabIndex = 0
        Me.TPWinXp.Text = "Windows XP"
        '
        'TBXPSupportInfo
        '
        Me.TBXPSupportInfo.Location = New System.Drawing.Point(123, 141)
        Me.TBXPSupportInfo.Multiline = True
        Me.TBXPSupportInfo.Name = "TBXPSupportInfo"
        Me.TBXPSupportInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBXPSupportInfo.Size = New System.Drawing.Size(257, 121)
        Me.TBXPSupportInfo.TabIndex = 50
        Me.TBXPSupportInfo.WordWrap = False
        '
        'LbOemXp
        '
        Me.LbOemXp.Location = New System.Drawing.Point(6, 13)
        Me.LbOemXp.Name = "LbOemXp"
        Me.LbOemXp.Size = New System.Drawing.Size(100, 180)
        Me.LbOemXp.TabIndex = 41
        Me.LbOemXp.Text = "Nhà sản xuất" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Model" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Support URL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Local file" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Logo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Thông tin hỗ trợ"
        '
        'TBXPManufacturer
        '
        Me.TBXPManufacturer.Location = New System.Drawing.Point(123, 10)
        Me.TBXPManufacturer.Name = "TBXPManufacturer"
        Me.TBXPManufacturer.Size = New System.Drawing.Size(175, 22)
        Me.TBXPManufacturer.TabIndex = 42
        '
        'TBXPLocalFile
        '
        Me.TBXPLocalFile.Location = New System.Drawing.Point(123, 89)
        Me.TBXPLocalFile.Name = "TBXPLocalFile"
        Me.TBXPLocalFile.Size = New System.Drawing.Size(175, 22)
        Me.TBXPLocalFile.TabIndex = 48
        '
        'TBXPLogo
        '
        Me.TBXPLogo.Location = New System.Drawing.Point(123, 115)
        Me.TBXPLogo.Name = "TBXPLogo"
        Me.TBXPLogo.Size = New System.Drawing.Size(225, 22)
        Me.TBXPLogo.TabIndex = 44
        '
        'PBXPLogo
        '
        Me.PBXPLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBXPLogo.Location = New System.Drawing.Point(396, 5)
        Me.PBXPLogo.Name = "PBXPLogo"
        Me.PBXPLogo.Size = New System.Drawing.Size(120, 120)
        Me.PBXPLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PBXPLogo.TabIndex = 47
        Me.PBXPLogo.TabStop = False
        '
        'ButOEMXPLogoSl
        '
        Me.rDCS.SetCommonText(Me.ButOEMXPLogoSl, MineLor.CommonText.ButFileDirectory)
        Me.rDCS.SetShowText(Me.ButOEMXPLogoSl, False)
        Me.ButOEMXPLogoSl.Location = New System.Drawing.Point(354, 113)
        Me.ButOEMXPLogoSl.Name = "ButOEMXPLogoSl"
        Me.ButOEMXPLogoSl.Size = New System.Drawing.Size(25, 24)
        Me.ButOEMXPLogoSl.TabIndex = 45
        Me.ButOEMXPLogoSl.Values.ExtraText = ""
        Me.ButOEMXPLogoSl.Values.Image = Nothing
        Me.ButOEMXPLogoSl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOEMXPLogoSl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOEMXPLogoSl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOEMXPLogoSl.Values.Text = ""
        '
        'TBXPSupportUrl
        '
        Me.TBXPSupportUrl.Location = New System.Drawing.Point(123, 63)
        Me.TBXPSupportUrl.Name = "TBXPSupportUrl"
        Me.TBXPSupportUrl.Size = New System.Drawing.Size(175, 22)
        Me.TBXPSupportUrl.TabIndex = 46
        '
        'TBXPModel
        '
        Me.TBXPModel.Location = New System.Drawing.Point(123, 36)
        Me.TBXPModel.Name = "TBXPModel"
        Me.TBXPModel.Size = New System.Drawing.Size(175, 22)
        Me.TBXPModel.TabIndex = 43
        '
        'TPWinVi
        '
        Me.TPWinVi.Controls.Add(Me.LbOemVi)
        Me.TPWinVi.Controls.Add(Me.TBVISupportPhone)
        Me.TPWinVi.Controls.Add(Me.TBVIManufacturer)
        Me.TPWinVi.Controls.Add(Me.TBVISupportHour)
        Me.TPWinVi.Controls.Add(Me.TBVILogo)
        Me.TPWinVi.Controls.Add(Me.PBVILogo)
        Me.TPWinVi.Controls.Add(Me.ButOEMVIPLogoSl)
        Me.TPWinVi.Controls.Add(Me.TBVISupportUrl)
        Me.TPWinVi.Controls.Add(Me.TBVIModel)
        Me.TPWinVi.Location = New System.Drawing.Point(4, 28)
        Me.TPWinVi.Name = "TPWinVi"
        Me.TPWinVi.Padding = New System.Windows.Forms.Padding(3)
        Me.TPWinVi.Size = New System.Drawing.Size(522, 268)
        Me.TPWinVi.TabIndex = 1
        Me.TPWinVi.Text = "Windows Vista"
        '
        'LbOemVi
        '
        Me.LbOemVi.Location = New System.Drawing.Point(6, 14)
        Me.LbOemVi.Name = "LbOemVi"
        Me.LbOemVi.Size = New System.Drawing.Size(93, 180)
        Me.LbOemVi.TabIndex = 21
        Me.LbOemVi.Text = "Nhà sản xuất" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Model" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Support URL" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Support hour" & Global.Microsoft.VisualBasic.ChrW(13) & _
            Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Support phone" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Logo"
        '
        'TBVISupportPhone
        '
        Me.TBVISupportPhone.Location = New System.Drawing.Point(122, 115)
        Me.TBVISupportPhone.Name = "TBVISupportPhone"
        Me.TBVISupportPhone.Size = New System.Drawing.Size(175, 22)
        Me.TBVISupportPhone.TabIndex = 40
        '
        'TBVIManufacturer
        '
        Me.TBVIManufacturer.Location = New System.Drawing.Point(122, 11)
        Me.TBVIManufacturer.Name = "TBVIManufacturer"
        Me.TBVIManufacturer.Size = New System.Drawing.Size(175, 22)
        Me.TBVIManufacturer.TabIndex = 24
        '
        'TBVISupportHour
        '
        Me.TBVISupportHour.Location = New System.Drawing.Point(122, 89)
        Me.TBVISupportHour.Name = "TBVISupportHour"
        Me.TBVISupportHour.Size = New System.Drawing.Size(175, 22)
        Me.TBVISupportHour.TabIndex = 39
        '
        'TBVILogo
        '
        Me.TBVILogo.Location = New System.Drawing.Point(122, 141)
        Me.TBVILogo.Name = "TBVILogo"
        Me.TBVILogo.Size = New System.Drawing.Size(225, 22)
        Me.TBVILogo.TabIndex = 27
        '
        'PBVILogo
        '
        Me.PBVILogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PBVILogo.Location = New System.Drawing.Point(396, 6)
        Me.PBVILogo.Name = "PBVILogo"
        Me.PBVILogo.Size = New System.Drawing.Size(120, 120)
        Me.PBVILogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PBVILogo.TabIndex = 38
        Me.PBVILogo.TabStop = False
        '
        'ButOEMVIPLogoSl
        '
        Me.rDCS.SetCommonText(Me.ButOEMVIPLogoSl, MineLor.CommonText.ButFileDirectory)
        Me.rDCS.SetShowText(Me.ButOEMVIPLogoSl, False)
        Me.ButOEMVIPLogoSl.Location = New System.Drawing.Point(352, 139)
        Me.ButOEMVIPLogoSl.Name = "ButOEMVIPLogoSl"
        Me.ButOEMVIPLogoSl.Size = New System.Drawing.Size(25, 24)
        Me.ButOEMVIPLogoSl.TabIndex = 28
        Me.ButOEMVIPLogoSl.Values.ExtraText = ""
        Me.ButOEMVIPLogoSl.Values.Image = Nothing
        Me.ButOEMVIPLogoSl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOEMVIPLogoSl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOEMVIPLogoSl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOEMVIPLogoSl.Values.Text = ""
        '
        'TBVISupportUrl
        '
        Me.TBVISupportUrl.Location = New System.Drawing.Point(122, 63)
        Me.TBVISupportUrl.Name = "TBVISupportUrl"
        Me.TBVISupportUrl.Size = New System.Drawing.Size(175, 22)
        Me.TBVISupportUrl.TabIndex = 35
        '
        'TBVIModel
        '
        Me.TBVIModel.Location = New System.Drawing.Point(122, 37)
        Me.TBVIModel.Name = "TBVIModel"
        Me.TBVIModel.Size = New System.Drawing.Size(175, 22)
        Me.TBVIModel.TabIndex = 25
        '
        'Butoemidel
        '
        Me.rDCS.SetCommonText(Me.Butoemidel, MineLor.CommonText.ButDelete)
        Me.Butoemidel.Location = New System.Drawing.Point(265, 325)
        Me.Butoemidel.Name = "Butoemidel"
        Me.Butoemidel.Size = New System.Drawing.Size(100, 24)
        Me.Butoemidel.TabIndex = 33
        Me.Butoemidel.Text = "Xóa"
        Me.Butoemidel.Values.ExtraText = ""
        Me.Butoemidel.Values.Image = Nothing
        Me.Butoemidel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butoemidel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butoemidel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butoemidel.Values.Text = "Xóa"
        '
        'Butoemi
        '
        Me.rDCS.SetCommonText(Me.Butoemi, MineLor.CommonText.ButSaveInformation)
        Me.Butoemi.Location = New System.Drawing.Point(159, 325)
        Me.Butoemi.Name = "Butoemi"
        Me.Butoemi.Size = New System.Drawing.Size(100, 24)
        Me.Butoemi.TabIndex = 32
        Me.Butoemi.Text = "Chấp nhận"
        Me.Butoemi.Values.ExtraText = ""
        Me.Butoemi.Values.Image = Nothing
        Me.Butoemi.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butoemi.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butoemi.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butoemi.Values.Text = "Chấp nhận"
        '
        'GBreg
        '
        Me.GBreg.Controls.Add(Me.TBproductkey)
        Me.GBreg.Controls.Add(Me.Butsi)
        Me.GBreg.Controls.Add(Me.TBpid)
        Me.GBreg.Controls.Add(Me.TBrorg)
        Me.GBreg.Controls.Add(Me.Lborg)
        Me.GBreg.Controls.Add(Me.Lbkey)
        Me.GBreg.Controls.Add(Me.TBro)
        Me.GBreg.Controls.Add(Me.Lbowner)
        Me.GBreg.Location = New System.Drawing.Point(13, 12)
        Me.GBreg.Name = "GBreg"
        Me.GBreg.Size = New System.Drawing.Size(544, 125)
        Me.GBreg.TabIndex = 39
        Me.GBreg.TabStop = False
        Me.GBreg.Text = "Thông tin đăng ký"
        '
        'TBproductkey
        '
        Me.TBproductkey.BackColor = System.Drawing.SystemColors.Window
        Me.TBproductkey.Location = New System.Drawing.Point(110, 97)
        Me.TBproductkey.Name = "TBproductkey"
        Me.TBproductkey.ReadOnly = True
        Me.TBproductkey.Size = New System.Drawing.Size(250, 22)
        Me.TBproductkey.TabIndex = 27
        '
        'Butsi
        '
        Me.rDCS.SetCommonText(Me.Butsi, MineLor.CommonText.ButSaveInformation)
        Me.Butsi.Location = New System.Drawing.Point(366, 55)
        Me.Butsi.Name = "Butsi"
        Me.Butsi.Size = New System.Drawing.Size(100, 24)
        Me.Butsi.TabIndex = 26
        Me.Butsi.Text = "Chấp nhận"
        Me.Butsi.Values.ExtraText = ""
        Me.Butsi.Values.Image = Nothing
        Me.Butsi.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsi.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsi.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsi.Values.Text = "Chấp nhận"
        '
        'TBpid
        '
        Me.TBpid.Location = New System.Drawing.Point(110, 71)
        Me.TBpid.Name = "TBpid"
        Me.TBpid.Size = New System.Drawing.Size(250, 22)
        Me.TBpid.TabIndex = 8
        '
        'TBrorg
        '
        Me.TBrorg.Location = New System.Drawing.Point(110, 45)
        Me.TBrorg.Name = "TBrorg"
        Me.TBrorg.Size = New System.Drawing.Size(250, 22)
        Me.TBrorg.TabIndex = 7
        '
        'Lborg
        '
        Me.Lborg.Location = New System.Drawing.Point(5, 45)
        Me.Lborg.Name = "Lborg"
        Me.Lborg.Size = New System.Drawing.Size(53, 20)
        Me.Lborg.TabIndex = 3
        Me.Lborg.Text = "Tổ chức"
        '
        'Lbkey
        '
        Me.Lbkey.Location = New System.Drawing.Point(5, 73)
        Me.Lbkey.Name = "Lbkey"
        Me.Lbkey.Size = New System.Drawing.Size(83, 52)
        Me.Lbkey.TabIndex = 2
        Me.Lbkey.Text = "Product ID (!)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Product key"
        '
        'TBro
        '
        Me.TBro.Location = New System.Drawing.Point(110, 19)
        Me.TBro.Name = "TBro"
        Me.TBro.Size = New System.Drawing.Size(250, 22)
        Me.TBro.TabIndex = 1
        '
        'Lbowner
        '
        Me.Lbowner.Location = New System.Drawing.Point(5, 21)
        Me.Lbowner.Name = "Lbowner"
        Me.Lbowner.Size = New System.Drawing.Size(85, 20)
        Me.Lbowner.TabIndex = 0
        Me.Lbowner.Text = "Người sở hữu"
        '
        'PanelInformation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Butview)
        Me.Controls.Add(Me.GBoem)
        Me.Controls.Add(Me.GBreg)
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelInformation"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBoem.ResumeLayout(False)
        Me.TCOem.ResumeLayout(False)
        Me.TPWinXp.ResumeLayout(False)
        Me.TPWinXp.PerformLayout()
        CType(Me.PBXPLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPWinVi.ResumeLayout(False)
        Me.TPWinVi.PerformLayout()
        CType(Me.PBVILogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBreg.ResumeLayout(False)
        Me.GBreg.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

#Region "DAYCHECK"
    Friend WithEvents rDCS As MineLor.CommonTextProvider
#End Region
    Friend WithEvents plugin As Global.c.c.ContainerPanel

    Friend WithEvents Butview As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBoem As System.Windows.Forms.GroupBox
    Friend WithEvents PBXPLogo As System.Windows.Forms.PictureBox
    Friend WithEvents TBVISupportPhone As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butoemidel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butoemi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButOEMXPLogoSl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButOEMVIPLogoSl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBVIManufacturer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBXPManufacturer As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents LbOemVi As System.Windows.Forms.Label
    Friend WithEvents GBreg As System.Windows.Forms.GroupBox
    Friend WithEvents TBVISupportHour As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBVILogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents PBVILogo As System.Windows.Forms.PictureBox
    Friend WithEvents TBproductkey As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butsi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBVISupportUrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBVIModel As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBpid As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBrorg As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lborg As System.Windows.Forms.Label
    Friend WithEvents Lbkey As System.Windows.Forms.Label
    Friend WithEvents TBro As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbowner As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TBXPSupportUrl As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBXPModel As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TCOem As Global.c.c.PolicyTabControl
    Friend WithEvents TPWinXp As System.Windows.Forms.TabPage
    Friend WithEvents LbOemXp As System.Windows.Forms.Label
    Friend WithEvents TBXPSupportInfo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBXPLocalFile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBXPLogo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TPWinVi As System.Windows.Forms.TabPage
End Class
End Namespace
