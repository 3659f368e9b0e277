<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.CheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.LPhysical = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LPageFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButClearNow = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButTrimWS = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBTrimWS = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.NUDCheckInterval = New System.Windows.Forms.NumericUpDown()
        Me.NUDIncreaseTo = New System.Windows.Forms.NumericUpDown()
        Me.LCheckInterval = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NUDAutoClearAt = New System.Windows.Forms.NumericUpDown()
        Me.NUDAutoClearWhenCpuIs = New System.Windows.Forms.NumericUpDown()
        Me.LIncreaseTo = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButDefaulSettings = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBAutoClearAt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBAutoClearWhenCpuIs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.AppNotifyIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MIOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIClear = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIClrCache = New System.Windows.Forms.ToolStripMenuItem()
        Me.MITrimWS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.TSpb = New System.Windows.Forms.ToolStripProgressBar()
        Me.TSL = New System.Windows.Forms.ToolStripLabel()
        Me.CheckRAM = New System.Windows.Forms.Timer(Me.components)
        Me.NUDpass = New System.Windows.Forms.NumericUpDown()
        Me.LPassNumber = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CBClearCache = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBClearNomally = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TC = New RibbonTabControl()
        Me.TPGeneral = New System.Windows.Forms.TabPage()
        Me.GBPageFile = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.LPageFile2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GBRam = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.LPhysical2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ButClearCache = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TrackingControl = New GraphControl()
        Me.P1 = New System.Windows.Forms.Control()
        Me.TPOptions = New System.Windows.Forms.TabPage()
        Me.TCOption = New RibbonTabControl()
        Me.TPAutoClear = New System.Windows.Forms.TabPage()
        Me.GBAutoClearMode = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TPOther = New System.Windows.Forms.TabPage()
        Me.TBHotKey = New HotKeySelector()
        Me.CBHotKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBStartup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GBIcon = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.KBResetColor = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.KClB3 = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.KClB2 = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.KClB1 = New ComponentFactory.Krypton.Toolkit.KryptonColorButton()
        Me.CbBIcon = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.LbColor = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LRefreshInterval = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.NUDRefreshInterval = New System.Windows.Forms.NumericUpDown()
        Me.AuxiliaryPanel1 = New GroupArranger()
        Me.SettingsPanel1 = New MineLor.CommonTextProvider()
        CType(Me.NUDCheckInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDIncreaseTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDAutoClearAt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDAutoClearWhenCpuIs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMS.SuspendLayout()
        Me.TS.SuspendLayout()
        CType(Me.NUDpass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        CType(Me.GBPageFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBPageFile.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBPageFile.Panel.SuspendLayout()
        Me.GBPageFile.SuspendLayout()
        CType(Me.GBRam, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBRam.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBRam.Panel.SuspendLayout()
        Me.GBRam.SuspendLayout()
        Me.TPOptions.SuspendLayout()
        Me.TCOption.SuspendLayout()
        Me.TPAutoClear.SuspendLayout()
        CType(Me.GBAutoClearMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBAutoClearMode.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBAutoClearMode.Panel.SuspendLayout()
        Me.GBAutoClearMode.SuspendLayout()
        Me.TPOther.SuspendLayout()
        CType(Me.GBIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBIcon.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBIcon.Panel.SuspendLayout()
        Me.GBIcon.SuspendLayout()
        CType(Me.NUDRefreshInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CbBIcon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CheckTimer
        '
        Me.CheckTimer.Interval = 500
        '
        'LPhysical
        '
        Me.LPhysical.Location = New System.Drawing.Point(3, 3)
        Me.LPhysical.Name = "LPhysical"
        Me.LPhysical.Size = New System.Drawing.Size(55, 84)
        Me.LPhysical.TabIndex = 0
        Me.LPhysical.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cache"
        Me.LPhysical.Values.ExtraText = ""
        Me.LPhysical.Values.Image = Nothing
        Me.LPhysical.Values.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cache"
        '
        'LPageFile
        '
        Me.LPageFile.Location = New System.Drawing.Point(3, 3)
        Me.LPageFile.Name = "LPageFile"
        Me.LPageFile.Size = New System.Drawing.Size(55, 52)
        Me.LPageFile.TabIndex = 1
        Me.LPageFile.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại"
        Me.LPageFile.Values.ExtraText = ""
        Me.LPageFile.Values.Image = Nothing
        Me.LPageFile.Values.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại"
        '
        'ButClearNow
        '
        Me.ButClearNow.Location = New System.Drawing.Point(93, 290)
        Me.ButClearNow.Name = "ButClearNow"
        Me.ButClearNow.Size = New System.Drawing.Size(300, 24)
        Me.ButClearNow.TabIndex = 4
        Me.ButClearNow.Text = "Xóa bây giờ"
        Me.ButClearNow.Values.ExtraText = ""
        Me.ButClearNow.Values.Image = Nothing
        Me.ButClearNow.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButClearNow.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButClearNow.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButClearNow.Values.Text = "Xóa bây giờ"
        '
        'ButTrimWS
        '
        Me.ButTrimWS.Location = New System.Drawing.Point(93, 348)
        Me.ButTrimWS.Name = "ButTrimWS"
        Me.ButTrimWS.Size = New System.Drawing.Size(300, 24)
        Me.ButTrimWS.TabIndex = 5
        Me.ButTrimWS.Text = "Giảm WorkingSet của các chương trình"
        Me.ButTrimWS.Values.ExtraText = ""
        Me.ButTrimWS.Values.Image = Nothing
        Me.ButTrimWS.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButTrimWS.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButTrimWS.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButTrimWS.Values.Text = "Giảm WorkingSet của các chương trình"
        '
        'CBTrimWS
        '
        Me.CBTrimWS.Location = New System.Drawing.Point(12, 49)
        Me.CBTrimWS.Name = "CBTrimWS"
        Me.CBTrimWS.Size = New System.Drawing.Size(229, 20)
        Me.CBTrimWS.TabIndex = 26
        Me.CBTrimWS.Text = "Xóa WorkingSet của các chương trình"
        Me.CBTrimWS.Values.ExtraText = ""
        Me.CBTrimWS.Values.Image = Nothing
        Me.CBTrimWS.Values.Text = "Xóa WorkingSet của các chương trình"
        '
        'NUDCheckInterval
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.NUDCheckInterval, 3)
        Me.AuxiliaryPanel1.SetArrangeGroupIndex(Me.NUDCheckInterval, 1)
        Me.NUDCheckInterval.Location = New System.Drawing.Point(180, 58)
        Me.NUDCheckInterval.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUDCheckInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDCheckInterval.Name = "NUDCheckInterval"
        Me.NUDCheckInterval.Size = New System.Drawing.Size(50, 20)
        Me.NUDCheckInterval.TabIndex = 18
        Me.NUDCheckInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDCheckInterval.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'NUDIncreaseTo
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.NUDIncreaseTo, 4)
        Me.AuxiliaryPanel1.SetArrangeGroupIndex(Me.NUDIncreaseTo, 1)
        Me.NUDIncreaseTo.Location = New System.Drawing.Point(238, 84)
        Me.NUDIncreaseTo.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDIncreaseTo.Name = "NUDIncreaseTo"
        Me.NUDIncreaseTo.Size = New System.Drawing.Size(50, 20)
        Me.NUDIncreaseTo.TabIndex = 5
        Me.NUDIncreaseTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDIncreaseTo.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'LCheckInterval
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.LCheckInterval, 3)
        Me.LCheckInterval.Location = New System.Drawing.Point(6, 58)
        Me.LCheckInterval.Name = "LCheckInterval"
        Me.LCheckInterval.Size = New System.Drawing.Size(168, 20)
        Me.LCheckInterval.TabIndex = 17
        Me.LCheckInterval.Text = "Kiểm tra RAM sau mỗi (phút)"
        Me.LCheckInterval.Values.ExtraText = ""
        Me.LCheckInterval.Values.Image = Nothing
        Me.LCheckInterval.Values.Text = "Kiểm tra RAM sau mỗi (phút)"
        '
        'NUDAutoClearAt
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.NUDAutoClearAt, 2)
        Me.AuxiliaryPanel1.SetArrangeGroupIndex(Me.NUDAutoClearAt, 1)
        Me.NUDAutoClearAt.Location = New System.Drawing.Point(318, 32)
        Me.NUDAutoClearAt.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDAutoClearAt.Name = "NUDAutoClearAt"
        Me.NUDAutoClearAt.Size = New System.Drawing.Size(50, 20)
        Me.NUDAutoClearAt.TabIndex = 5
        Me.NUDAutoClearAt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDAutoClearAt.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'NUDAutoClearWhenCpuIs
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.NUDAutoClearWhenCpuIs, 1)
        Me.AuxiliaryPanel1.SetArrangeGroupIndex(Me.NUDAutoClearWhenCpuIs, 1)
        Me.NUDAutoClearWhenCpuIs.Location = New System.Drawing.Point(322, 6)
        Me.NUDAutoClearWhenCpuIs.Maximum = New Decimal(New Integer() {90, 0, 0, 0})
        Me.NUDAutoClearWhenCpuIs.Name = "NUDAutoClearWhenCpuIs"
        Me.NUDAutoClearWhenCpuIs.Size = New System.Drawing.Size(50, 20)
        Me.NUDAutoClearWhenCpuIs.TabIndex = 1
        Me.NUDAutoClearWhenCpuIs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LIncreaseTo
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.LIncreaseTo, 4)
        Me.LIncreaseTo.Location = New System.Drawing.Point(6, 84)
        Me.LIncreaseTo.Name = "LIncreaseTo"
        Me.LIncreaseTo.Size = New System.Drawing.Size(226, 20)
        Me.LIncreaseTo.TabIndex = 14
        Me.LIncreaseTo.Text = "Ráng tăng lượng RAM còn dư đến (MB)"
        Me.LIncreaseTo.Values.ExtraText = ""
        Me.LIncreaseTo.Values.Image = Nothing
        Me.LIncreaseTo.Values.Text = "Ráng tăng lượng RAM còn dư đến (MB)"
        '
        'ButCancel
        '
        Me.SettingsPanel1.SetCommonText(Me.ButCancel, MineLor.CommonText.Cancel)
        Me.ButCancel.Location = New System.Drawing.Point(262, 354)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(120, 25)
        Me.ButCancel.TabIndex = 9
        Me.ButCancel.Text = "Hủy bỏ"
        Me.ButCancel.Values.ExtraText = ""
        Me.ButCancel.Values.Image = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCancel.Values.Text = "Hủy bỏ"
        '
        'ButOK
        '
        Me.SettingsPanel1.SetCommonText(Me.ButOK, MineLor.CommonText.OK)
        Me.ButOK.Location = New System.Drawing.Point(136, 354)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(120, 25)
        Me.ButOK.TabIndex = 8
        Me.ButOK.Text = "Đồng ý"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "Đồng ý"
        '
        'ButDefaulSettings
        '
        Me.SettingsPanel1.SetCommonText(Me.ButDefaulSettings, MineLor.CommonText.Recommended)
        Me.ButDefaulSettings.Location = New System.Drawing.Point(10, 354)
        Me.ButDefaulSettings.Name = "ButDefaulSettings"
        Me.ButDefaulSettings.Size = New System.Drawing.Size(120, 25)
        Me.ButDefaulSettings.TabIndex = 7
        Me.ButDefaulSettings.Text = "Khuyên"
        Me.ButDefaulSettings.Values.ExtraText = ""
        Me.ButDefaulSettings.Values.Image = Nothing
        Me.ButDefaulSettings.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDefaulSettings.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDefaulSettings.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDefaulSettings.Values.Text = "Khuyên"
        '
        'CBAutoClearAt
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.CBAutoClearAt, 2)
        Me.CBAutoClearAt.Location = New System.Drawing.Point(6, 32)
        Me.CBAutoClearAt.Name = "CBAutoClearAt"
        Me.CBAutoClearAt.Size = New System.Drawing.Size(306, 20)
        Me.CBAutoClearAt.TabIndex = 4
        Me.CBAutoClearAt.Text = "Tự động xóa RAM khi bộ nhớ xuống dưới mức (MB)"
        Me.CBAutoClearAt.Values.ExtraText = ""
        Me.CBAutoClearAt.Values.Image = Nothing
        Me.CBAutoClearAt.Values.Text = "Tự động xóa RAM khi bộ nhớ xuống dưới mức (MB)"
        '
        'CBAutoClearWhenCpuIs
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.CBAutoClearWhenCpuIs, 1)
        Me.CBAutoClearWhenCpuIs.Location = New System.Drawing.Point(6, 6)
        Me.CBAutoClearWhenCpuIs.Name = "CBAutoClearWhenCpuIs"
        Me.CBAutoClearWhenCpuIs.Size = New System.Drawing.Size(310, 20)
        Me.CBAutoClearWhenCpuIs.TabIndex = 0
        Me.CBAutoClearWhenCpuIs.Text = "Chỉ xóa RAM khi CPU đang được dùng dưới mức (%)"
        Me.CBAutoClearWhenCpuIs.Values.ExtraText = ""
        Me.CBAutoClearWhenCpuIs.Values.Image = Nothing
        Me.CBAutoClearWhenCpuIs.Values.Text = "Chỉ xóa RAM khi CPU đang được dùng dưới mức (%)"
        '
        'AppNotifyIcon
        '
        Me.AppNotifyIcon.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.AppNotifyIcon.ContextMenuStrip = Me.CMS
        Me.AppNotifyIcon.Visible = True
        '
        'CMS
        '
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MIOpen, Me.MIClear, Me.MIClrCache, Me.MITrimWS, Me.MIExit})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(259, 114)
        '
        'MIOpen
        '
        Me.MIOpen.Name = "MIOpen"
        Me.MIOpen.Size = New System.Drawing.Size(258, 22)
        Me.MIOpen.Text = "WellaLor - Clear Memory"
        '
        'MIClear
        '
        Me.MIClear.Name = "MIClear"
        Me.MIClear.Size = New System.Drawing.Size(258, 22)
        Me.MIClear.Text = "Xóa bộ nhớ"
        '
        'MIClrCache
        '
        Me.MIClrCache.Name = "MIClrCache"
        Me.MIClrCache.Size = New System.Drawing.Size(258, 22)
        Me.MIClrCache.Text = "Xóa Cache"
        '
        'MITrimWS
        '
        Me.MITrimWS.Name = "MITrimWS"
        Me.MITrimWS.Size = New System.Drawing.Size(258, 22)
        Me.MITrimWS.Text = "Giảm bộ nhớ của các chương trình"
        '
        'MIExit
        '
        Me.SettingsPanel1.SetCommonText(Me.MIExit, MineLor.CommonText.[Exit])
        Me.MIExit.Name = "MIExit"
        Me.MIExit.Size = New System.Drawing.Size(258, 22)
        Me.MIExit.Text = "Nghỉ"
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSpb, Me.TSL})
        Me.TS.Location = New System.Drawing.Point(3, 387)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(480, 25)
        Me.TS.TabIndex = 7
        Me.TS.Visible = False
        '
        'TSpb
        '
        Me.TSpb.AutoSize = False
        Me.TSpb.Name = "TSpb"
        Me.TSpb.Size = New System.Drawing.Size(200, 15)
        Me.TSpb.Step = 1
        '
        'TSL
        '
        Me.TSL.Name = "TSL"
        Me.TSL.Size = New System.Drawing.Size(0, 22)
        '
        'CheckRAM
        '
        Me.CheckRAM.Interval = 10000
        '
        'NUDpass
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.NUDpass, 5)
        Me.AuxiliaryPanel1.SetArrangeGroupIndex(Me.NUDpass, 1)
        Me.NUDpass.Location = New System.Drawing.Point(87, 110)
        Me.NUDpass.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.NUDpass.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDpass.Name = "NUDpass"
        Me.NUDpass.Size = New System.Drawing.Size(50, 20)
        Me.NUDpass.TabIndex = 28
        Me.NUDpass.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDpass.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LPassNumber
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.LPassNumber, 5)
        Me.LPassNumber.Location = New System.Drawing.Point(9, 110)
        Me.LPassNumber.Name = "LPassNumber"
        Me.LPassNumber.Size = New System.Drawing.Size(72, 20)
        Me.LPassNumber.TabIndex = 29
        Me.LPassNumber.Text = "Số lượt xóa"
        Me.LPassNumber.Values.ExtraText = ""
        Me.LPassNumber.Values.Image = Nothing
        Me.LPassNumber.Values.Text = "Số lượt xóa"
        '
        'CBClearCache
        '
        Me.CBClearCache.Location = New System.Drawing.Point(12, 26)
        Me.CBClearCache.Name = "CBClearCache"
        Me.CBClearCache.Size = New System.Drawing.Size(81, 20)
        Me.CBClearCache.TabIndex = 31
        Me.CBClearCache.Text = "Xóa Cache"
        Me.CBClearCache.Values.ExtraText = ""
        Me.CBClearCache.Values.Image = Nothing
        Me.CBClearCache.Values.Text = "Xóa Cache"
        '
        'CBClearNomally
        '
        Me.CBClearNomally.Location = New System.Drawing.Point(12, 3)
        Me.CBClearNomally.Name = "CBClearNomally"
        Me.CBClearNomally.Size = New System.Drawing.Size(141, 20)
        Me.CBClearNomally.TabIndex = 27
        Me.CBClearNomally.Text = "Xóa kiểu bình thường"
        Me.CBClearNomally.Values.ExtraText = ""
        Me.CBClearNomally.Values.Image = Nothing
        Me.CBClearNomally.Values.Text = "Xóa kiểu bình thường"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPGeneral)
        Me.TC.Controls.Add(Me.TPOptions)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(494, 414)
        Me.TC.TabIndex = 31
        '
        'TPGeneral
        '
        Me.SettingsPanel1.SetCommonText(Me.TPGeneral, MineLor.CommonText.General)
        Me.TPGeneral.Controls.Add(Me.GBPageFile)
        Me.TPGeneral.Controls.Add(Me.ButClearNow)
        Me.TPGeneral.Controls.Add(Me.ButClearCache)
        Me.TPGeneral.Controls.Add(Me.ButTrimWS)
        Me.TPGeneral.Controls.Add(Me.GBRam)
        Me.TPGeneral.Controls.Add(Me.TrackingControl)
        Me.TPGeneral.Controls.Add(Me.TS)
        Me.TPGeneral.Controls.Add(Me.P1)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGeneral.Size = New System.Drawing.Size(486, 385)
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "Chung"
        Me.TPGeneral.UseVisualStyleBackColor = True
        '
        'GBPageFile
        '
        Me.GBPageFile.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GBPageFile.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBPageFile.HeaderVisibleSecondary = False
        Me.GBPageFile.Location = New System.Drawing.Point(246, 162)
        Me.GBPageFile.Name = "GBPageFile"
        '
        'GBPageFile.Panel
        '
        Me.GBPageFile.Panel.Controls.Add(Me.LPageFile2)
        Me.GBPageFile.Panel.Controls.Add(Me.LPageFile)
        Me.GBPageFile.Size = New System.Drawing.Size(220, 115)
        Me.GBPageFile.TabIndex = 33
        Me.GBPageFile.Text = "Bộ nhớ ảo"
        Me.GBPageFile.ValuesPrimary.Description = ""
        Me.GBPageFile.ValuesPrimary.Heading = "Bộ nhớ ảo"
        Me.GBPageFile.ValuesPrimary.Image = Nothing
        Me.GBPageFile.ValuesSecondary.Description = ""
        Me.GBPageFile.ValuesSecondary.Heading = "Description"
        Me.GBPageFile.ValuesSecondary.Image = Nothing
        '
        'LPageFile2
        '
        Me.LPageFile2.Location = New System.Drawing.Point(80, 3)
        Me.LPageFile2.Name = "LPageFile2"
        Me.LPageFile2.Size = New System.Drawing.Size(55, 52)
        Me.LPageFile2.TabIndex = 2
        Me.LPageFile2.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại"
        Me.LPageFile2.Values.ExtraText = ""
        Me.LPageFile2.Values.Image = Nothing
        Me.LPageFile2.Values.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại"
        '
        'GBRam
        '
        Me.GBRam.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GBRam.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBRam.HeaderVisibleSecondary = False
        Me.GBRam.Location = New System.Drawing.Point(20, 162)
        Me.GBRam.Name = "GBRam"
        '
        'GBRam.Panel
        '
        Me.GBRam.Panel.Controls.Add(Me.LPhysical2)
        Me.GBRam.Panel.Controls.Add(Me.LPhysical)
        Me.GBRam.Size = New System.Drawing.Size(220, 115)
        Me.GBRam.TabIndex = 32
        Me.GBRam.Text = "Bộ nhớ vật lý"
        Me.GBRam.ValuesPrimary.Description = ""
        Me.GBRam.ValuesPrimary.Heading = "Bộ nhớ vật lý"
        Me.GBRam.ValuesPrimary.Image = Nothing
        Me.GBRam.ValuesSecondary.Description = ""
        Me.GBRam.ValuesSecondary.Heading = "Description"
        Me.GBRam.ValuesSecondary.Image = Nothing
        '
        'LPhysical2
        '
        Me.LPhysical2.Location = New System.Drawing.Point(80, 3)
        Me.LPhysical2.Name = "LPhysical2"
        Me.LPhysical2.Size = New System.Drawing.Size(55, 84)
        Me.LPhysical2.TabIndex = 4
        Me.LPhysical2.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cache"
        Me.LPhysical2.Values.ExtraText = ""
        Me.LPhysical2.Values.Image = Nothing
        Me.LPhysical2.Values.Text = "Toàn bộ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Còn lại" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Cache"
        '
        'ButClearCache
        '
        Me.ButClearCache.Location = New System.Drawing.Point(93, 319)
        Me.ButClearCache.Name = "ButClearCache"
        Me.ButClearCache.Size = New System.Drawing.Size(300, 24)
        Me.ButClearCache.TabIndex = 9
        Me.ButClearCache.Text = "Xóa Cache"
        Me.ButClearCache.Values.ExtraText = ""
        Me.ButClearCache.Values.Image = Nothing
        Me.ButClearCache.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButClearCache.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButClearCache.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButClearCache.Values.Text = "Xóa Cache"
        '
        'TrackingControl
        '
        Me.TrackingControl.Capacity = 380
        Me.TrackingControl.Location = New System.Drawing.Point(79, 12)
        Me.TrackingControl.Name = "TrackingControl"
        Me.TrackingControl.Size = New System.Drawing.Size(380, 137)
        Me.TrackingControl.TabIndex = 34
        '
        'P1
        '
        Me.P1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.P1.Location = New System.Drawing.Point(20, 6)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(446, 150)
        Me.P1.TabIndex = 10
        '
        'TPOptions
        '
        Me.SettingsPanel1.SetCommonText(Me.TPOptions, MineLor.CommonText.Options)
        Me.TPOptions.Controls.Add(Me.TCOption)
        Me.TPOptions.Controls.Add(Me.ButDefaulSettings)
        Me.TPOptions.Controls.Add(Me.ButCancel)
        Me.TPOptions.Controls.Add(Me.ButOK)
        Me.TPOptions.Location = New System.Drawing.Point(4, 25)
        Me.TPOptions.Name = "TPOptions"
        Me.TPOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.TPOptions.Size = New System.Drawing.Size(486, 385)
        Me.TPOptions.TabIndex = 1
        Me.TPOptions.Text = "Lựa chọn"
        Me.TPOptions.UseVisualStyleBackColor = True
        '
        'TCOption
        '
        Me.TCOption.Controls.Add(Me.TPAutoClear)
        Me.TCOption.Controls.Add(Me.TPOther)
        Me.TCOption.Location = New System.Drawing.Point(6, 6)
        Me.TCOption.Name = "TCOption"
        Me.TCOption.SelectedIndex = 0
        Me.TCOption.Size = New System.Drawing.Size(474, 341)
        Me.TCOption.TabIndex = 38
        '
        'TPAutoClear
        '
        Me.SettingsPanel1.SetCommonText(Me.TPAutoClear, MineLor.CommonText.General)
        Me.TPAutoClear.Controls.Add(Me.NUDpass)
        Me.TPAutoClear.Controls.Add(Me.LPassNumber)
        Me.TPAutoClear.Controls.Add(Me.GBAutoClearMode)
        Me.TPAutoClear.Controls.Add(Me.CBAutoClearWhenCpuIs)
        Me.TPAutoClear.Controls.Add(Me.NUDAutoClearWhenCpuIs)
        Me.TPAutoClear.Controls.Add(Me.LIncreaseTo)
        Me.TPAutoClear.Controls.Add(Me.LCheckInterval)
        Me.TPAutoClear.Controls.Add(Me.NUDIncreaseTo)
        Me.TPAutoClear.Controls.Add(Me.NUDCheckInterval)
        Me.TPAutoClear.Controls.Add(Me.NUDAutoClearAt)
        Me.TPAutoClear.Controls.Add(Me.CBAutoClearAt)
        Me.TPAutoClear.Location = New System.Drawing.Point(4, 25)
        Me.TPAutoClear.Name = "TPAutoClear"
        Me.TPAutoClear.Padding = New System.Windows.Forms.Padding(3)
        Me.TPAutoClear.Size = New System.Drawing.Size(466, 312)
        Me.TPAutoClear.TabIndex = 0
        Me.TPAutoClear.Text = "Chung"
        Me.TPAutoClear.UseVisualStyleBackColor = True
        '
        'GBAutoClearMode
        '
        Me.GBAutoClearMode.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GBAutoClearMode.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBAutoClearMode.HeaderVisibleSecondary = False
        Me.GBAutoClearMode.Location = New System.Drawing.Point(9, 144)
        Me.GBAutoClearMode.Name = "GBAutoClearMode"
        '
        'GBAutoClearMode.Panel
        '
        Me.GBAutoClearMode.Panel.Controls.Add(Me.CBClearCache)
        Me.GBAutoClearMode.Panel.Controls.Add(Me.CBClearNomally)
        Me.GBAutoClearMode.Panel.Controls.Add(Me.CBTrimWS)
        Me.GBAutoClearMode.Size = New System.Drawing.Size(410, 100)
        Me.GBAutoClearMode.TabIndex = 31
        Me.GBAutoClearMode.Text = "Khi tự động xóa , dùng cách xóa sau :"
        Me.GBAutoClearMode.ValuesPrimary.Description = ""
        Me.GBAutoClearMode.ValuesPrimary.Heading = "Khi tự động xóa , dùng cách xóa sau :"
        Me.GBAutoClearMode.ValuesPrimary.Image = Nothing
        Me.GBAutoClearMode.ValuesSecondary.Description = ""
        Me.GBAutoClearMode.ValuesSecondary.Heading = "Description"
        Me.GBAutoClearMode.ValuesSecondary.Image = Nothing
        '
        'TPOther
        '
        Me.SettingsPanel1.SetCommonText(Me.TPOther, MineLor.CommonText.Others)
        Me.TPOther.Controls.Add(Me.TBHotKey)
        Me.TPOther.Controls.Add(Me.CBHotKey)
        Me.TPOther.Controls.Add(Me.NUDRefreshInterval)
        Me.TPOther.Controls.Add(Me.GBIcon)
        Me.TPOther.Controls.Add(Me.LRefreshInterval)
        Me.TPOther.Controls.Add(Me.CBStartup)
        Me.TPOther.Location = New System.Drawing.Point(4, 25)
        Me.TPOther.Name = "TPOther"
        Me.TPOther.Padding = New System.Windows.Forms.Padding(3)
        Me.TPOther.Size = New System.Drawing.Size(466, 312)
        Me.TPOther.TabIndex = 1
        Me.TPOther.Text = "Khác"
        Me.TPOther.UseVisualStyleBackColor = True
        '
        'TBHotKey
        '
        Me.TBHotKey.Location = New System.Drawing.Point(29, 286)
        Me.TBHotKey.Name = "TBHotKey"
        Me.TBHotKey.Size = New System.Drawing.Size(285, 20)
        Me.TBHotKey.TabIndex = 37
        '
        'CBHotKey
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.CBHotKey, 7)
        Me.CBHotKey.Location = New System.Drawing.Point(6, 260)
        Me.CBHotKey.Name = "CBHotKey"
        Me.CBHotKey.Size = New System.Drawing.Size(229, 20)
        Me.CBHotKey.TabIndex = 36
        Me.CBHotKey.Text = "Xóa bộ nhớ khi bạn bấm tổ hợp phím"
        Me.CBHotKey.Values.ExtraText = ""
        Me.CBHotKey.Values.Image = Nothing
        Me.CBHotKey.Values.Text = "Xóa bộ nhớ khi bạn bấm tổ hợp phím"
        '
        'CBStartup
        '
        Me.CBStartup.Location = New System.Drawing.Point(6, 6)
        Me.CBStartup.Name = "CBStartup"
        Me.CBStartup.Size = New System.Drawing.Size(182, 20)
        Me.CBStartup.TabIndex = 7
        Me.CBStartup.Text = "Chạy lúc Windows khởi động"
        Me.CBStartup.Values.ExtraText = ""
        Me.CBStartup.Values.Image = Nothing
        Me.CBStartup.Values.Text = "Chạy lúc Windows khởi động"
        '
        'GBIcon
        '
        Me.GBIcon.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.GBIcon.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBIcon.HeaderVisibleSecondary = False
        Me.GBIcon.Location = New System.Drawing.Point(6, 74)
        Me.GBIcon.Name = "GBIcon"
        '
        'GBIcon.Panel
        '
        Me.GBIcon.Panel.Controls.Add(Me.KBResetColor)
        Me.GBIcon.Panel.Controls.Add(Me.KClB3)
        Me.GBIcon.Panel.Controls.Add(Me.KClB2)
        Me.GBIcon.Panel.Controls.Add(Me.KClB1)
        Me.GBIcon.Panel.Controls.Add(Me.CbBIcon)
        Me.GBIcon.Panel.Controls.Add(Me.LbColor)
        Me.GBIcon.Size = New System.Drawing.Size(410, 180)
        Me.GBIcon.TabIndex = 32
        Me.GBIcon.Text = "Biểu tượng"
        Me.GBIcon.ValuesPrimary.Description = ""
        Me.GBIcon.ValuesPrimary.Heading = "Biểu tượng"
        Me.GBIcon.ValuesPrimary.Image = Nothing
        Me.GBIcon.ValuesSecondary.Description = ""
        Me.GBIcon.ValuesSecondary.Heading = "Description"
        Me.GBIcon.ValuesSecondary.Image = Nothing
        '
        'KBResetColor
        '
        Me.SettingsPanel1.SetCommonText(Me.KBResetColor, MineLor.CommonText.[Default])
        Me.KBResetColor.Location = New System.Drawing.Point(118, 93)
        Me.KBResetColor.Name = "KBResetColor"
        Me.KBResetColor.Size = New System.Drawing.Size(90, 25)
        Me.KBResetColor.TabIndex = 14
        Me.KBResetColor.Text = "Mặc định"
        Me.KBResetColor.Values.ExtraText = ""
        Me.KBResetColor.Values.Image = Nothing
        Me.KBResetColor.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.KBResetColor.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.KBResetColor.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.KBResetColor.Values.Text = "Mặc định"
        '
        'KClB3
        '
        Me.KClB3.Location = New System.Drawing.Point(12, 124)
        Me.KClB3.Name = "KClB3"
        Me.KClB3.Size = New System.Drawing.Size(100, 25)
        Me.KClB3.Splitter = False
        Me.KClB3.TabIndex = 13
        Me.KClB3.Text = "< 13%"
        Me.KClB3.Values.ExtraText = ""
        Me.KClB3.Values.Image = CType(resources.GetObject("KClB3.Values.Image"), System.Drawing.Image)
        Me.KClB3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.KClB3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.KClB3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.KClB3.Values.Text = "< 13%"
        '
        'KClB2
        '
        Me.KClB2.Location = New System.Drawing.Point(12, 93)
        Me.KClB2.Name = "KClB2"
        Me.KClB2.Size = New System.Drawing.Size(100, 25)
        Me.KClB2.Splitter = False
        Me.KClB2.TabIndex = 12
        Me.KClB2.Text = "13% - 25%"
        Me.KClB2.Values.ExtraText = ""
        Me.KClB2.Values.Image = CType(resources.GetObject("KClB2.Values.Image"), System.Drawing.Image)
        Me.KClB2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.KClB2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.KClB2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.KClB2.Values.Text = "13% - 25%"
        '
        'KClB1
        '
        Me.KClB1.Location = New System.Drawing.Point(12, 62)
        Me.KClB1.Name = "KClB1"
        Me.KClB1.Size = New System.Drawing.Size(100, 25)
        Me.KClB1.Splitter = False
        Me.KClB1.TabIndex = 11
        Me.KClB1.Text = "> 25%"
        Me.KClB1.Values.ExtraText = ""
        Me.KClB1.Values.Image = CType(resources.GetObject("KClB1.Values.Image"), System.Drawing.Image)
        Me.KClB1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.KClB1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.KClB1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.KClB1.Values.Text = "> 25%"
        '
        'CbBIcon
        '
        Me.CbBIcon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBIcon.DropDownWidth = 200
        Me.CbBIcon.FormattingEnabled = False
        Me.CbBIcon.Items.AddRange(New Object() {"Không hiện gì", "Hiện % RAM còn dư", "Hiện % RAM đã dùng"})
        Me.CbBIcon.Location = New System.Drawing.Point(3, 3)
        Me.CbBIcon.Name = "CbBIcon"
        Me.CbBIcon.Size = New System.Drawing.Size(200, 21)
        Me.CbBIcon.TabIndex = 6
        '
        'LbColor
        '
        Me.LbColor.Location = New System.Drawing.Point(3, 36)
        Me.LbColor.Name = "LbColor"
        Me.LbColor.Size = New System.Drawing.Size(249, 20)
        Me.LbColor.TabIndex = 5
        Me.LbColor.Text = "Màu của biểu tượng lúc RAM còn dư ở mức"
        Me.LbColor.Values.ExtraText = ""
        Me.LbColor.Values.Image = Nothing
        Me.LbColor.Values.Text = "Màu của biểu tượng lúc RAM còn dư ở mức"
        '
        'LRefreshInterval
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.LRefreshInterval, 6)
        Me.LRefreshInterval.Location = New System.Drawing.Point(4, 32)
        Me.LRefreshInterval.Name = "LRefreshInterval"
        Me.LRefreshInterval.Size = New System.Drawing.Size(269, 36)
        Me.LRefreshInterval.TabIndex = 8
        Me.LRefreshInterval.Text = "Khoảng thời gian giữa 2 lần update ( * 100 ms )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Càng nhỏ sẽ mất nhiều CPU" & _
    " hơn"
        Me.LRefreshInterval.Values.ExtraText = ""
        Me.LRefreshInterval.Values.Image = Nothing
        Me.LRefreshInterval.Values.Text = "Khoảng thời gian giữa 2 lần update ( * 100 ms )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Càng nhỏ sẽ mất nhiều CPU" & _
    " hơn"
        '
        'NUDRefreshInterval
        '
        Me.AuxiliaryPanel1.SetArrangeGroup(Me.NUDRefreshInterval, 6)
        Me.AuxiliaryPanel1.SetArrangeGroupIndex(Me.NUDRefreshInterval, 1)
        Me.NUDRefreshInterval.Location = New System.Drawing.Point(279, 32)
        Me.NUDRefreshInterval.Maximum = New Decimal(New Integer() {600, 0, 0, 0})
        Me.NUDRefreshInterval.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDRefreshInterval.Name = "NUDRefreshInterval"
        Me.NUDRefreshInterval.Size = New System.Drawing.Size(50, 20)
        Me.NUDRefreshInterval.TabIndex = 9
        Me.NUDRefreshInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDRefreshInterval.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(494, 414)
        Me.Controls.Add(Me.TC)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "WellaLor - Memory Cleaner"
        CType(Me.NUDCheckInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDIncreaseTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDAutoClearAt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDAutoClearWhenCpuIs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMS.ResumeLayout(False)
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        CType(Me.NUDpass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.TPGeneral.PerformLayout()
        CType(Me.GBPageFile.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPageFile.Panel.ResumeLayout(False)
        Me.GBPageFile.Panel.PerformLayout()
        CType(Me.GBPageFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBPageFile.ResumeLayout(False)
        CType(Me.GBRam.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBRam.Panel.ResumeLayout(False)
        Me.GBRam.Panel.PerformLayout()
        CType(Me.GBRam, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBRam.ResumeLayout(False)
        Me.TPOptions.ResumeLayout(False)
        Me.TCOption.ResumeLayout(False)
        Me.TPAutoClear.ResumeLayout(False)
        Me.TPAutoClear.PerformLayout()
        CType(Me.GBAutoClearMode.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAutoClearMode.Panel.ResumeLayout(False)
        Me.GBAutoClearMode.Panel.PerformLayout()
        CType(Me.GBAutoClearMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBAutoClearMode.ResumeLayout(False)
        Me.TPOther.ResumeLayout(False)
        Me.TPOther.PerformLayout()
        CType(Me.GBIcon.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBIcon.Panel.ResumeLayout(False)
        Me.GBIcon.Panel.PerformLayout()
        CType(Me.GBIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBIcon.ResumeLayout(False)
        CType(Me.NUDRefreshInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CbBIcon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ButClearNow As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButTrimWS As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDAutoClearAt As System.Windows.Forms.NumericUpDown
    Private WithEvents CBAutoClearAt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents NUDAutoClearWhenCpuIs As System.Windows.Forms.NumericUpDown
    Private WithEvents ButCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButDefaulSettings As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBAutoClearWhenCpuIs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LIncreaseTo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents TSL As System.Windows.Forms.ToolStripLabel
    Private WithEvents TSpb As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents NUDCheckInterval As System.Windows.Forms.NumericUpDown
    Private WithEvents LCheckInterval As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDIncreaseTo As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDpass As System.Windows.Forms.NumericUpDown
    Private WithEvents LPassNumber As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TC As RibbonTabControl
    Private WithEvents TPGeneral As System.Windows.Forms.TabPage
    Private WithEvents TPOptions As System.Windows.Forms.TabPage
    Private WithEvents ButClearCache As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents P1 As System.Windows.Forms.Control
    Private WithEvents CheckTimer As System.Windows.Forms.Timer
    Private WithEvents LPhysical As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LPageFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents AppNotifyIcon As System.Windows.Forms.NotifyIcon
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MITrimWS As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIClear As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIOpen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CheckRAM As System.Windows.Forms.Timer
    Private WithEvents CBTrimWS As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBClearNomally As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBClearCache As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents MIClrCache As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents GBAutoClearMode As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents GBPageFile As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents GBRam As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents AuxiliaryPanel1 As GroupArranger
    Private WithEvents SettingsPanel1 As MineLor.CommonTextProvider
    Private WithEvents LPhysical2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LPageFile2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TrackingControl As GraphControl
    Private WithEvents TCOption As RibbonTabControl
    Private WithEvents CBStartup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents GBIcon As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KBResetColor As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents KClB3 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Private WithEvents KClB2 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Private WithEvents KClB1 As ComponentFactory.Krypton.Toolkit.KryptonColorButton
    Private WithEvents CbBIcon As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents LbColor As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LRefreshInterval As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDRefreshInterval As System.Windows.Forms.NumericUpDown
    Private WithEvents TBHotKey As HotKeySelector
    Private WithEvents CBHotKey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TPAutoClear As System.Windows.Forms.TabPage
    Private WithEvents TPOther As System.Windows.Forms.TabPage
End Class
