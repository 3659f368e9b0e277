Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContainerPanel
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ContainerPanel))
        Me.CBndao = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnfa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBarp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butsl1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBdcmd = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBafwu = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnfo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LbDrt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBndp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnadc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnpmc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnrch = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdpdc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Lbadw = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButDrt = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBfccp = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GBrr = New System.Windows.Forms.GroupBox
        Me.ButCPall = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NUDssgp = New System.Windows.Forms.NumericUpDown
        Me.LbCPStyle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBfcaclwf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBmsi = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Butfccp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBautorun = New System.Windows.Forms.GroupBox
        Me.CBuwl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBafd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GBaddremove = New System.Windows.Forms.GroupBox
        Me.CBSElua = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnca = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdtm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBncc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBni = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnst = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBwp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBefs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnwu = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdlmr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GBss = New System.Windows.Forms.GroupBox
        Me.CBarpa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBndcpl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBncb = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBForceGuest = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBfado = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdcuro = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBadnec = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnsd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBadnhw = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.FirstButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ModeCombo = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.StatusLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.FirstCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBadnc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBanp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBspad = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnrf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LLbdeltrack = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.CBnckni = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBndap = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnsi = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnwk = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnncd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnsc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBncp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBarwc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBndsp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnap = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butadw = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBssa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBndssp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdcur = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnsct = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnad = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Lbmsi = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBadncc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnvsc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GBdr = New System.Windows.Forms.GroupBox
        Me.Butshellex = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButOK1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButDmsi = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButHideDrive = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butiv1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LV1 = New Global.c.c.SettingsListView
        Me.CHLVrr = New System.Windows.Forms.ColumnHeader
        Me.CHLVcp1 = New System.Windows.Forms.ColumnHeader
        Me.LVb = New System.Windows.Forms.ImageList(Me.components)
        Me.CbBDrt = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GBprinter = New System.Windows.Forms.GroupBox
        Me.LVrr = New Global.c.c.SettingsListView
        Me.ButDelete2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButOpen1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butssgp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButAdd1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBdisplay = New System.Windows.Forms.GroupBox
        Me.LV2 = New Global.c.c.SettingsListView
        Me.ButAdd2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButDcmd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butiv2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butdsl1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBndr = New System.Windows.Forms.GroupBox
        Me.RefreshButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NameLabel = New System.Windows.Forms.Label
        Me.ButCPdel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBdcp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butdsl2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LVdr = New Global.c.c.SettingsListView
        Me.CHLVcp2 = New System.Windows.Forms.ColumnHeader
        Me.ButRename2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butsl2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBnvodr = New System.Windows.Forms.GroupBox
        Me.ApplyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CountLabel = New System.Windows.Forms.Label
        Me.Butssis = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBeses = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ButCPrun = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LVcp = New Global.c.c.SettingsListView
        Me.CHLVdr = New System.Windows.Forms.ColumnHeader
        Me.ButCPnone = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButOK2 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBssis = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.ButRename1 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butadwsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBadw = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbcmd = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBafn = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBcrdoe = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBntt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBadnac = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBsm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBrr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBndbp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.MainTabs = New Global.c.c.PolicyTabControl
        Me.LogTab = New System.Windows.Forms.TabPage
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.OptionsGroup = New System.Windows.Forms.GroupBox
        Me.ProtectCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.HideCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SilentCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.AutoRunCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ServicesTab = New System.Windows.Forms.TabPage
        Me.ScanButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.StartupTab = New System.Windows.Forms.TabPage
        Me.DriversTab = New System.Windows.Forms.TabPage
        Me.ToolsTab = New System.Windows.Forms.TabPage
        Me.AdvancedTab = New System.Windows.Forms.TabPage
        Me.ItemSource = New Global.c.c.ContainerPanel
        Me.FolderBrowser = New Global.c.c.ActionPanel
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog
        Me.GBss.SuspendLayout()
        CType(Me.NUDssgp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBprinter.SuspendLayout()
        Me.GBdisplay.SuspendLayout()
        Me.GBaddremove.SuspendLayout()
        Me.OptionsGroup.SuspendLayout()
        Me.GBnvodr.SuspendLayout()
        Me.GBndr.SuspendLayout()
        Me.GBrr.SuspendLayout()
        Me.GBdr.SuspendLayout()
        Me.MainTabs.SuspendLayout()
        Me.ServicesTab.SuspendLayout()
        Me.ToolsTab.SuspendLayout()
        Me.GBautorun.SuspendLayout()
        Me.StartupTab.SuspendLayout()
        Me.DriversTab.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.LogTab.SuspendLayout()
        Me.AdvancedTab.SuspendLayout()
        CType(Me.FolderBrowser, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBForceGuest
        '
        Me.CBForceGuest.Checked = False
        Me.CBForceGuest.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBForceGuest.Location = New System.Drawing.Point(6, 156)
        Me.CBForceGuest.Name = "CBForceGuest"
        Me.CBForceGuest.Size = New System.Drawing.Size(444, 20)
        Me.CBForceGuest.TabIndex = 87
        Me.CBForceGuest.Text = "Bảo mật chuyên sâu cho hệ thống tập tin và chia sẻ ( có thêm Tab 'Bảo mật' )"
        Me.CBForceGuest.Values.ExtraText = ""
        Me.CBForceGuest.Values.Image = Nothing
        Me.CBForceGuest.Values.Text = "Bảo mật chuyên sâu cho hệ thống tập tin và chia sẻ ( có thêm Tab 'Bảo mật' )"
        '
        'CBdc
        '
        Me.CBdc.Checked = False
        Me.CBdc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdc.Location = New System.Drawing.Point(6, 106)
        Me.CBdc.Name = "CBdc"
        Me.CBdc.Size = New System.Drawing.Size(217, 20)
        Me.CBdc.TabIndex = 81
        Me.CBdc.Text = "Không cho thay đổi System Restore"
        Me.CBdc.Values.ExtraText = ""
        Me.CBdc.Values.Image = Nothing
        Me.CBdc.Values.Text = "Không cho thay đổi System Restore"
        '
        'CBndsp
        '
        Me.CBndsp.Checked = False
        Me.CBndsp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndsp.Location = New System.Drawing.Point(10, 42)
        Me.CBndsp.Name = "CBndsp"
        Me.CBndsp.Size = New System.Drawing.Size(162, 20)
        Me.CBndsp.TabIndex = 85
        Me.CBndsp.Text = "Trang Thiết đặt hiển thị #"
        Me.CBndsp.Values.ExtraText = ""
        Me.CBndsp.Values.Image = Nothing
        Me.CBndsp.Values.Text = "Trang Thiết đặt hiển thị #"
        '
        'ButDcmd
        '
        Me.ItemSource.SetGroup(Me.ButDcmd, 1)
        Me.ItemSource.SetRole(Me.ButDcmd, 2)
        Me.FolderBrowser.SetTextId(Me.ButDcmd, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ButDcmd, False)
        Me.ButDcmd.Location = New System.Drawing.Point(441, 383)
        Me.ButDcmd.Name = "ButDcmd"
        Me.ButDcmd.Size = New System.Drawing.Size(24, 24)
        Me.ButDcmd.TabIndex = 80
        Me.ButDcmd.Values.ExtraText = ""
        Me.ButDcmd.Values.Image = Nothing
        Me.ButDcmd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDcmd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDcmd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDcmd.Values.Text = ""
        '
        'CbBdcmd
        '
        Me.ItemSource.SetGroup(Me.CbBdcmd, 1)
        Me.ItemSource.SetRole(Me.CbBdcmd, 1)
        Me.CbBdcmd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBdcmd.DropDownWidth = 300
        Me.CbBdcmd.FormattingEnabled = False
        Me.CbBdcmd.ItemHeight = 15
        Me.CbBdcmd.Items.AddRange(New Object() {"Cho dùng CMD và tập tin BAT", "Không cho dùng CMD và tập tin BAT", "Không cho dùng CMD"})
        Me.CbBdcmd.Location = New System.Drawing.Point(135, 385)
        Me.CbBdcmd.Name = "CbBdcmd"
        Me.CbBdcmd.Size = New System.Drawing.Size(300, 23)
        Me.CbBdcmd.TabIndex = 79
        '
        'CBncp
        '
        Me.CBncp.Checked = False
        Me.CBncp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBncp.Location = New System.Drawing.Point(6, 6)
        Me.CBncp.Name = "CBncp"
        Me.CBncp.Size = New System.Drawing.Size(196, 20)
        Me.CBncp.TabIndex = 84
        Me.CBncp.Text = "Không cho vào  Control Panel #"
        Me.CBncp.Values.ExtraText = ""
        Me.CBncp.Values.Image = Nothing
        Me.CBncp.Values.Text = "Không cho vào  Control Panel #"
        '
        'CBnfo
        '
        Me.CBnfo.Checked = False
        Me.CBnfo.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnfo.Location = New System.Drawing.Point(6, 81)
        Me.CBnfo.Name = "CBnfo"
        Me.CBnfo.Size = New System.Drawing.Size(199, 20)
        Me.CBnfo.TabIndex = 83
        Me.CBnfo.Text = "Không cho vào  Folder Option #"
        Me.CBnfo.Values.ExtraText = ""
        Me.CBnfo.Values.Image = Nothing
        Me.CBnfo.Values.Text = "Không cho vào  Folder Option #"
        '
        'Lbcmd
        '
        Me.ItemSource.SetGroup(Me.Lbcmd, 1)
        Me.Lbcmd.Location = New System.Drawing.Point(13, 388)
        Me.Lbcmd.Name = "Lbcmd"
        Me.Lbcmd.Size = New System.Drawing.Size(117, 20)
        Me.Lbcmd.TabIndex = 78
        Me.Lbcmd.Text = "CMD và tập tin BAT"
        Me.Lbcmd.Values.ExtraText = ""
        Me.Lbcmd.Values.Image = Nothing
        Me.Lbcmd.Values.Text = "CMD và tập tin BAT"
        '
        'CBdtm
        '
        Me.CBdtm.Checked = False
        Me.CBdtm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdtm.Location = New System.Drawing.Point(6, 56)
        Me.CBdtm.Name = "CBdtm"
        Me.CBdtm.Size = New System.Drawing.Size(194, 20)
        Me.CBdtm.TabIndex = 74
        Me.CBdtm.Text = "Không cho dùng Task Manager"
        Me.CBdtm.Values.ExtraText = ""
        Me.CBdtm.Values.Image = Nothing
        Me.CBdtm.Values.Text = "Không cho dùng Task Manager"
        '
        'AutoRunCheck
        '
        Me.AutoRunCheck.Checked = False
        Me.AutoRunCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.AutoRunCheck.Location = New System.Drawing.Point(6, 81)
        Me.AutoRunCheck.Name = "CBdsr"
        Me.AutoRunCheck.Size = New System.Drawing.Size(442, 20)
        Me.AutoRunCheck.TabIndex = 77
        Me.AutoRunCheck.Text = "Không cho vào System Restore ( nhưng nó vẫn chạy nếu chưa dừng Service )"
        Me.AutoRunCheck.Values.ExtraText = ""
        Me.AutoRunCheck.Values.Image = Nothing
        Me.AutoRunCheck.Values.Text = "Không cho vào System Restore ( nhưng nó vẫn chạy nếu chưa dừng Service )"
        '
        'CBnpmc
        '
        Me.CBnpmc.Checked = False
        Me.CBnpmc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnpmc.Location = New System.Drawing.Point(6, 59)
        Me.CBnpmc.Name = "CBnpmc"
        Me.CBnpmc.Size = New System.Drawing.Size(209, 20)
        Me.CBnpmc.TabIndex = 82
        Me.CBnpmc.Text = "Không cho vào System Property #"
        Me.CBnpmc.Values.ExtraText = ""
        Me.CBnpmc.Values.Image = Nothing
        Me.CBnpmc.Values.Text = "Không cho vào System Property #"
        '
        'CBni
        '
        Me.CBni.Checked = False
        Me.CBni.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBni.Location = New System.Drawing.Point(6, 131)
        Me.CBni.Name = "CBni"
        Me.CBni.Size = New System.Drawing.Size(187, 20)
        Me.CBni.TabIndex = 76
        Me.CBni.Text = "Không cho "" User Tracking "" #"
        Me.CBni.Values.ExtraText = ""
        Me.CBni.Values.Image = Nothing
        Me.CBni.Values.Text = "Không cho "" User Tracking "" #"
        '
        'CBdcp
        '
        Me.CBdcp.Checked = False
        Me.CBdcp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdcp.Location = New System.Drawing.Point(6, 254)
        Me.CBdcp.Name = "CBdcp"
        Me.CBdcp.Size = New System.Drawing.Size(243, 20)
        Me.CBdcp.TabIndex = 91
        Me.CBdcp.Text = "Không cho thay đổi Connection Settings"
        Me.CBdcp.Values.ExtraText = ""
        Me.CBdcp.Values.Image = Nothing
        Me.CBdcp.Values.Text = "Không cho thay đổi Connection Settings"
        '
        'Lbmsi
        '
        Me.Lbmsi.Location = New System.Drawing.Point(13, 417)
        Me.Lbmsi.Name = "Lbmsi"
        Me.Lbmsi.Size = New System.Drawing.Size(107, 20)
        Me.Lbmsi.TabIndex = 94
        Me.Lbmsi.Text = "Windows Installer"
        Me.Lbmsi.Values.ExtraText = ""
        Me.Lbmsi.Values.Image = Nothing
        Me.Lbmsi.Values.Text = "Windows Installer"
        '
        'ButDmsi
        '
        Me.FolderBrowser.SetTextId(Me.ButDmsi, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ButDmsi, False)
        Me.ButDmsi.Location = New System.Drawing.Point(432, 413)
        Me.ButDmsi.Name = "ButDmsi"
        Me.ButDmsi.Size = New System.Drawing.Size(24, 24)
        Me.ButDmsi.TabIndex = 80
        Me.ButDmsi.Values.ExtraText = ""
        Me.ButDmsi.Values.Image = Nothing
        Me.ButDmsi.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDmsi.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDmsi.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDmsi.Values.Text = ""
        '
        'CbBmsi
        '
        Me.CbBmsi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBmsi.DropDownWidth = 300
        Me.CbBmsi.FormattingEnabled = False
        Me.CbBmsi.ItemHeight = 15
        Me.CbBmsi.Items.AddRange(New Object() {"Cho dùng Windows Installer ( mặc định )", "Chỉ Admin mới được dùng", "Không cho dùng Windows Installer"})
        Me.CbBmsi.Location = New System.Drawing.Point(126, 415)
        Me.CbBmsi.Name = "CbBmsi"
        Me.CbBmsi.Size = New System.Drawing.Size(300, 23)
        Me.CbBmsi.TabIndex = 79
        '
        'GBss
        '
        Me.GBss.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemSource.SetRole(Me.GBss, 2)
        Me.GBss.Controls.Add(Me.Butssgp)
        Me.GBss.Controls.Add(Me.NUDssgp)
        Me.GBss.Controls.Add(Me.StatusLabel)
        Me.GBss.Controls.Add(Me.CBssa)
        Me.GBss.Controls.Add(Me.CbBssis)
        Me.GBss.Controls.Add(Me.Butssis)
        Me.GBss.Location = New System.Drawing.Point(6, 172)
        Me.GBss.Name = "GBss"
        Me.GBss.Size = New System.Drawing.Size(552, 100)
        Me.GBss.TabIndex = 108
        Me.GBss.TabStop = False
        Me.GBss.Text = "Screen Saver"
        '
        'Butssgp
        '
        Me.ItemSource.SetGroup(Me.Butssgp, 4)
        Me.ItemSource.SetRole(Me.Butssgp, 2)
        Me.FolderBrowser.SetTextId(Me.Butssgp, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.Butssgp, False)
        Me.Butssgp.Location = New System.Drawing.Point(484, 70)
        Me.Butssgp.Name = "Butssgp"
        Me.Butssgp.Size = New System.Drawing.Size(24, 24)
        Me.Butssgp.TabIndex = 90
        Me.Butssgp.Values.ExtraText = ""
        Me.Butssgp.Values.Image = Nothing
        Me.Butssgp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butssgp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butssgp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butssgp.Values.Text = ""
        '
        'NUDssgp
        '
        Me.ItemSource.SetGroup(Me.NUDssgp, 4)
        Me.ItemSource.SetRole(Me.NUDssgp, 1)
        Me.NUDssgp.Location = New System.Drawing.Point(418, 72)
        Me.NUDssgp.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.NUDssgp.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDssgp.Name = "NUDssgp"
        Me.NUDssgp.Size = New System.Drawing.Size(60, 20)
        Me.NUDssgp.TabIndex = 89
        Me.NUDssgp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDssgp.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'StatusLabel
        '
        Me.ItemSource.SetGroup(Me.StatusLabel, 4)
        Me.StatusLabel.Location = New System.Drawing.Point(6, 72)
        Me.StatusLabel.Name = "Lbssgp"
        Me.StatusLabel.Size = New System.Drawing.Size(406, 20)
        Me.StatusLabel.TabIndex = 88
        Me.StatusLabel.Text = "Screen Saver cần chạy bao lâu trước khi password bảo vệ được kích hoạt"
        Me.StatusLabel.Values.ExtraText = ""
        Me.StatusLabel.Values.Image = Nothing
        Me.StatusLabel.Values.Text = "Screen Saver cần chạy bao lâu trước khi password bảo vệ được kích hoạt"
        '
        'CBssa
        '
        Me.CBssa.Checked = False
        Me.CBssa.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBssa.Location = New System.Drawing.Point(8, 19)
        Me.CBssa.Name = "CBssa"
        Me.CBssa.Size = New System.Drawing.Size(186, 20)
        Me.CBssa.TabIndex = 87
        Me.CBssa.Text = "Không dùng Bảo vệ màn hình"
        Me.CBssa.Values.ExtraText = ""
        Me.CBssa.Values.Image = Nothing
        Me.CBssa.Values.Text = "Không dùng Bảo vệ màn hình"
        '
        'CbBssis
        '
        Me.CbBssis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBssis.DropDownWidth = 300
        Me.CbBssis.FormattingEnabled = False
        Me.CbBssis.ItemHeight = 15
        Me.CbBssis.Items.AddRange(New Object() {"'Bảo vệ màn hình' Không có password", "Tất cả 'Bảo vệ màn hình' đều có password", "Người dùng có thể chọn Bật / Tắt password"})
        Me.CbBssis.Location = New System.Drawing.Point(8, 42)
        Me.CbBssis.Name = "CbBssis"
        Me.CbBssis.Size = New System.Drawing.Size(300, 23)
        Me.CbBssis.TabIndex = 2
        '
        'Butssis
        '
        Me.FolderBrowser.SetTextId(Me.Butssis, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.Butssis, False)
        Me.Butssis.Location = New System.Drawing.Point(313, 40)
        Me.Butssis.Name = "Butssis"
        Me.Butssis.Size = New System.Drawing.Size(24, 24)
        Me.Butssis.TabIndex = 3
        Me.Butssis.Values.ExtraText = ""
        Me.Butssis.Values.Image = Nothing
        Me.Butssis.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butssis.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butssis.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butssis.Values.Text = ""
        '
        'GBprinter
        '
        Me.GBprinter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBprinter.Controls.Add(Me.CBndp)
        Me.GBprinter.Controls.Add(Me.CBnap)
        Me.GBprinter.Location = New System.Drawing.Point(6, 416)
        Me.GBprinter.Name = "GBprinter"
        Me.GBprinter.Size = New System.Drawing.Size(552, 45)
        Me.GBprinter.TabIndex = 107
        Me.GBprinter.TabStop = False
        Me.GBprinter.Text = "Máy in"
        '
        'CBndp
        '
        Me.CBndp.Checked = False
        Me.CBndp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndp.Location = New System.Drawing.Point(266, 19)
        Me.CBndp.Name = "CBndp"
        Me.CBndp.Size = New System.Drawing.Size(155, 20)
        Me.CBndp.TabIndex = 1
        Me.CBndp.Text = "Không cho xóa máy in #"
        Me.CBndp.Values.ExtraText = ""
        Me.CBndp.Values.Image = Nothing
        Me.CBndp.Values.Text = "Không cho xóa máy in #"
        '
        'CBnap
        '
        Me.CBnap.Checked = False
        Me.CBnap.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnap.Location = New System.Drawing.Point(11, 19)
        Me.CBnap.Name = "CBnap"
        Me.CBnap.Size = New System.Drawing.Size(165, 20)
        Me.CBnap.TabIndex = 0
        Me.CBnap.Text = "Không cho thêm máy in #"
        Me.CBnap.Values.ExtraText = ""
        Me.CBnap.Values.Image = Nothing
        Me.CBnap.Values.Text = "Không cho thêm máy in #"
        '
        'GBdisplay
        '
        Me.GBdisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBdisplay.Controls.Add(Me.CBnckni)
        Me.GBdisplay.Controls.Add(Me.CBnca)
        Me.GBdisplay.Controls.Add(Me.CBnsc)
        Me.GBdisplay.Controls.Add(Me.CBncc)
        Me.GBdisplay.Controls.Add(Me.CBnvsc)
        Me.GBdisplay.Controls.Add(Me.CBndap)
        Me.GBdisplay.Controls.Add(Me.CBndbp)
        Me.GBdisplay.Controls.Add(Me.CBntt)
        Me.GBdisplay.Controls.Add(Me.CBndcpl)
        Me.GBdisplay.Controls.Add(Me.CBndssp)
        Me.GBdisplay.Controls.Add(Me.CBndsp)
        Me.GBdisplay.Location = New System.Drawing.Point(6, 6)
        Me.GBdisplay.Name = "GBdisplay"
        Me.GBdisplay.Size = New System.Drawing.Size(552, 160)
        Me.GBdisplay.TabIndex = 106
        Me.GBdisplay.TabStop = False
        Me.GBdisplay.Text = "Thuộc tính Hiển thị , không cho hiện / thay đổi những mục được chọn"
        '
        'CBnckni
        '
        Me.CBnckni.Checked = False
        Me.CBnckni.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnckni.Location = New System.Drawing.Point(253, 111)
        Me.CBnckni.Name = "CBnckni"
        Me.CBnckni.Size = New System.Drawing.Size(248, 20)
        Me.CBnckni.TabIndex = 88
        Me.CBnckni.Text = "Hướng dẫn bằng bàn phím ( bấm ALT ) #"
        Me.CBnckni.Values.ExtraText = ""
        Me.CBnckni.Values.Image = Nothing
        Me.CBnckni.Values.Text = "Hướng dẫn bằng bàn phím ( bấm ALT ) #"
        '
        'CBnca
        '
        Me.CBnca.Checked = False
        Me.CBnca.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnca.Location = New System.Drawing.Point(253, 88)
        Me.CBnca.Name = "CBnca"
        Me.CBnca.Size = New System.Drawing.Size(141, 20)
        Me.CBnca.TabIndex = 88
        Me.CBnca.Text = "Thay đổi Animation #"
        Me.CBnca.Values.ExtraText = ""
        Me.CBnca.Values.Image = Nothing
        Me.CBnca.Values.Text = "Thay đổi Animation #"
        '
        'CBnsc
        '
        Me.CBnsc.Checked = False
        Me.CBnsc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsc.Location = New System.Drawing.Point(253, 65)
        Me.CBnsc.Name = "CBnsc"
        Me.CBnsc.Size = New System.Drawing.Size(154, 20)
        Me.CBnsc.TabIndex = 88
        Me.CBnsc.Text = "Kích thước Phông chữ #"
        Me.CBnsc.Values.ExtraText = ""
        Me.CBnsc.Values.Image = Nothing
        Me.CBnsc.Values.Text = "Kích thước Phông chữ #"
        '
        'CBncc
        '
        Me.CBncc.Checked = False
        Me.CBncc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBncc.Location = New System.Drawing.Point(253, 42)
        Me.CBncc.Name = "CBncc"
        Me.CBncc.Size = New System.Drawing.Size(59, 20)
        Me.CBncc.TabIndex = 88
        Me.CBncc.Text = "Màu #"
        Me.CBncc.Values.ExtraText = ""
        Me.CBncc.Values.Image = Nothing
        Me.CBncc.Values.Text = "Màu #"
        '
        'CBnvsc
        '
        Me.CBnvsc.Checked = False
        Me.CBnvsc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnvsc.Location = New System.Drawing.Point(253, 19)
        Me.CBnvsc.Name = "CBnvsc"
        Me.CBnvsc.Size = New System.Drawing.Size(96, 20)
        Me.CBnvsc.TabIndex = 88
        Me.CBnvsc.Text = "Visual Style #"
        Me.CBnvsc.Values.ExtraText = ""
        Me.CBnvsc.Values.Image = Nothing
        Me.CBnvsc.Values.Text = "Visual Style #"
        '
        'CBndap
        '
        Me.CBndap.Checked = False
        Me.CBndap.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndap.Location = New System.Drawing.Point(9, 134)
        Me.CBndap.Name = "CBndap"
        Me.CBndap.Size = New System.Drawing.Size(122, 20)
        Me.CBndap.TabIndex = 86
        Me.CBndap.Text = "Trang Diện mạo #"
        Me.CBndap.Values.ExtraText = ""
        Me.CBndap.Values.Image = Nothing
        Me.CBndap.Values.Text = "Trang Diện mạo #"
        '
        'CBndbp
        '
        Me.CBndbp.Checked = False
        Me.CBndbp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndbp.Location = New System.Drawing.Point(10, 88)
        Me.CBndbp.Name = "CBndbp"
        Me.CBndbp.Size = New System.Drawing.Size(137, 20)
        Me.CBndbp.TabIndex = 86
        Me.CBndbp.Text = "Trang Bàn làm việc #"
        Me.CBndbp.Values.ExtraText = ""
        Me.CBndbp.Values.Image = Nothing
        Me.CBndbp.Values.Text = "Trang Bàn làm việc #"
        '
        'CBntt
        '
        Me.CBntt.Checked = False
        Me.CBntt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBntt.Location = New System.Drawing.Point(10, 65)
        Me.CBntt.Name = "CBntt"
        Me.CBntt.Size = New System.Drawing.Size(108, 20)
        Me.CBntt.TabIndex = 86
        Me.CBntt.Text = "Trang Chủ đề #"
        Me.CBntt.Values.ExtraText = ""
        Me.CBntt.Values.Image = Nothing
        Me.CBntt.Values.Text = "Trang Chủ đề #"
        '
        'CBndcpl
        '
        Me.CBndcpl.Checked = False
        Me.CBndcpl.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndcpl.Location = New System.Drawing.Point(11, 19)
        Me.CBndcpl.Name = "CBndcpl"
        Me.CBndcpl.Size = New System.Drawing.Size(137, 20)
        Me.CBndcpl.TabIndex = 4
        Me.CBndcpl.Text = "Thuộc tính hiển thị #"
        Me.CBndcpl.Values.ExtraText = ""
        Me.CBndcpl.Values.Image = Nothing
        Me.CBndcpl.Values.Text = "Thuộc tính hiển thị #"
        '
        'CBndssp
        '
        Me.CBndssp.Checked = False
        Me.CBndssp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndssp.Location = New System.Drawing.Point(10, 111)
        Me.CBndssp.Name = "CBndssp"
        Me.CBndssp.Size = New System.Drawing.Size(160, 20)
        Me.CBndssp.TabIndex = 0
        Me.CBndssp.Text = "Trang Bảo vệ màn hình #"
        Me.CBndssp.Values.ExtraText = ""
        Me.CBndssp.Values.Image = Nothing
        Me.CBndssp.Values.Text = "Trang Bảo vệ màn hình #"
        '
        'GBaddremove
        '
        Me.GBaddremove.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBaddremove.Controls.Add(Me.CBnsi)
        Me.GBaddremove.Controls.Add(Me.CBarpa)
        Me.GBaddremove.Controls.Add(Me.CBspad)
        Me.GBaddremove.Controls.Add(Me.CBafwu)
        Me.GBaddremove.Controls.Add(Me.CBarwc)
        Me.GBaddremove.Controls.Add(Me.CBafn)
        Me.GBaddremove.Controls.Add(Me.CBanp)
        Me.GBaddremove.Controls.Add(Me.CBarp)
        Me.GBaddremove.Controls.Add(Me.CBafd)
        Me.GBaddremove.Location = New System.Drawing.Point(6, 278)
        Me.GBaddremove.Name = "GBaddremove"
        Me.GBaddremove.Size = New System.Drawing.Size(552, 132)
        Me.GBaddremove.TabIndex = 105
        Me.GBaddremove.TabStop = False
        Me.GBaddremove.Text = "Thêm / gỡ bỏ chương trình , không hiện / cho vào những mục được chọn"
        '
        'CBnsi
        '
        Me.CBnsi.Checked = False
        Me.CBnsi.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsi.Location = New System.Drawing.Point(266, 84)
        Me.CBnsi.Name = "CBnsi"
        Me.CBnsi.Size = New System.Drawing.Size(145, 20)
        Me.CBnsi.TabIndex = 106
        Me.CBnsi.Text = "Support Information #"
        Me.CBnsi.Values.ExtraText = ""
        Me.CBnsi.Values.Image = Nothing
        Me.CBnsi.Values.Text = "Support Information #"
        '
        'CBarpa
        '
        Me.CBarpa.Checked = False
        Me.CBarpa.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBarpa.Location = New System.Drawing.Point(11, 19)
        Me.CBarpa.Name = "CBarpa"
        Me.CBarpa.Size = New System.Drawing.Size(185, 20)
        Me.CBarpa.TabIndex = 97
        Me.CBarpa.Text = "* Add / Remove Programs * #"
        Me.CBarpa.Values.ExtraText = ""
        Me.CBarpa.Values.Image = Nothing
        Me.CBarpa.Values.Text = "* Add / Remove Programs * #"
        '
        'CBspad
        '
        Me.CBspad.Checked = False
        Me.CBspad.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBspad.Location = New System.Drawing.Point(11, 108)
        Me.CBspad.Name = "CBspad"
        Me.CBspad.Size = New System.Drawing.Size(214, 20)
        Me.CBspad.TabIndex = 104
        Me.CBspad.Text = "Set Program Access and Defaults #"
        Me.CBspad.Values.ExtraText = ""
        Me.CBspad.Values.Image = Nothing
        Me.CBspad.Values.Text = "Set Program Access and Defaults #"
        '
        'CBafwu
        '
        Me.CBafwu.Checked = False
        Me.CBafwu.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBafwu.Location = New System.Drawing.Point(266, 61)
        Me.CBafwu.Name = "CBafwu"
        Me.CBafwu.Size = New System.Drawing.Size(239, 20)
        Me.CBafwu.TabIndex = 100
        Me.CBafwu.Text = "Add programs from Windows Update #"
        Me.CBafwu.Values.ExtraText = ""
        Me.CBafwu.Values.Image = Nothing
        Me.CBafwu.Values.Text = "Add programs from Windows Update #"
        '
        'CBarwc
        '
        Me.CBarwc.Checked = False
        Me.CBarwc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBarwc.Location = New System.Drawing.Point(11, 86)
        Me.CBarwc.Name = "CBarwc"
        Me.CBarwc.Size = New System.Drawing.Size(244, 20)
        Me.CBarwc.TabIndex = 103
        Me.CBarwc.Text = "Add or Remove Windows components #"
        Me.CBarwc.Values.ExtraText = ""
        Me.CBarwc.Values.Image = Nothing
        Me.CBarwc.Values.Text = "Add or Remove Windows components #"
        '
        'CBafn
        '
        Me.CBafn.Checked = False
        Me.CBafn.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBafn.Location = New System.Drawing.Point(266, 39)
        Me.CBafn.Name = "CBafn"
        Me.CBafn.Size = New System.Drawing.Size(211, 20)
        Me.CBafn.TabIndex = 99
        Me.CBafn.Text = "Add programs from the network #"
        Me.CBafn.Values.ExtraText = ""
        Me.CBafn.Values.Image = Nothing
        Me.CBafn.Values.Text = "Add programs from the network #"
        '
        'CBanp
        '
        Me.CBanp.Checked = False
        Me.CBanp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBanp.Location = New System.Drawing.Point(11, 42)
        Me.CBanp.Name = "CBanp"
        Me.CBanp.Size = New System.Drawing.Size(140, 20)
        Me.CBanp.TabIndex = 101
        Me.CBanp.Text = "Add New Programs #"
        Me.CBanp.Values.ExtraText = ""
        Me.CBanp.Values.Image = Nothing
        Me.CBanp.Values.Text = "Add New Programs #"
        '
        'CBarp
        '
        Me.CBarp.Checked = False
        Me.CBarp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBarp.Location = New System.Drawing.Point(11, 64)
        Me.CBarp.Name = "CBarp"
        Me.CBarp.Size = New System.Drawing.Size(172, 20)
        Me.CBarp.TabIndex = 102
        Me.CBarp.Text = "Add or remove programs #"
        Me.CBarp.Values.ExtraText = ""
        Me.CBarp.Values.Image = Nothing
        Me.CBarp.Values.Text = "Add or remove programs #"
        '
        'CBafd
        '
        Me.CBafd.Checked = False
        Me.CBafd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBafd.Location = New System.Drawing.Point(266, 17)
        Me.CBafd.Name = "CBafd"
        Me.CBafd.Size = New System.Drawing.Size(217, 20)
        Me.CBafd.TabIndex = 98
        Me.CBafd.Text = "Add programs from CD or Floppy #"
        Me.CBafd.Values.ExtraText = ""
        Me.CBafd.Values.Image = Nothing
        Me.CBafd.Values.Text = "Add programs from CD or Floppy #"
        '
        'ButDrt
        '
        Me.FolderBrowser.SetTextId(Me.ButDrt, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ButDrt, False)
        Me.ButDrt.Location = New System.Drawing.Point(515, 353)
        Me.ButDrt.Name = "ButDrt"
        Me.ButDrt.Size = New System.Drawing.Size(24, 24)
        Me.ButDrt.TabIndex = 114
        Me.ButDrt.Values.ExtraText = ""
        Me.ButDrt.Values.Image = Nothing
        Me.ButDrt.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDrt.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDrt.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDrt.Values.Text = ""
        '
        'CbBDrt
        '
        Me.CbBDrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBDrt.DropDownWidth = 400
        Me.CbBDrt.FormattingEnabled = False
        Me.CbBDrt.ItemHeight = 15
        Me.CbBDrt.Items.AddRange(New Object() {"Cho dùng Registry Editor", "Không cho dùng Registry Editor , nhưng cho nó chạy 'silently' ( 0 hiện giao diện )", "Không cho dùng Registry Editor , 0 cho chạy 'silently' ( 0 hiện giao diện )"})
        Me.CbBDrt.Location = New System.Drawing.Point(109, 355)
        Me.CbBDrt.Name = "CbBDrt"
        Me.CbBDrt.Size = New System.Drawing.Size(400, 23)
        Me.CbBDrt.TabIndex = 113
        '
        'LbDrt
        '
        Me.LbDrt.Location = New System.Drawing.Point(13, 358)
        Me.LbDrt.Name = "LbDrt"
        Me.LbDrt.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.LbDrt.Size = New System.Drawing.Size(90, 20)
        Me.LbDrt.TabIndex = 112
        Me.LbDrt.Text = "Registry Editor"
        Me.LbDrt.Values.ExtraText = ""
        Me.LbDrt.Values.Image = Nothing
        Me.LbDrt.Values.Text = "Registry Editor"
        '
        'CBSElua
        '
        Me.CBSElua.Checked = False
        Me.CBSElua.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBSElua.Location = New System.Drawing.Point(6, 6)
        Me.CBSElua.Name = "CBSElua"
        Me.CBSElua.Size = New System.Drawing.Size(208, 20)
        Me.CBSElua.TabIndex = 111
        Me.CBSElua.Text = "Dùng User Account Control (UAC)"
        Me.CBSElua.Values.ExtraText = ""
        Me.CBSElua.Values.Image = Nothing
        Me.CBSElua.Values.Text = "Dùng User Account Control (UAC)"
        '
        'CBfcaclwf
        '
        Me.CBfcaclwf.Checked = False
        Me.CBfcaclwf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBfcaclwf.Location = New System.Drawing.Point(6, 206)
        Me.CBfcaclwf.Name = "CBfcaclwf"
        Me.CBfcaclwf.Size = New System.Drawing.Size(465, 20)
        Me.CBfcaclwf.TabIndex = 110
        Me.CBfcaclwf.Text = "Luôn copy Access Control List (ACL) của tập tin khi copy tập tin trên ổ đĩa NTFS " & _
            "#"
        Me.CBfcaclwf.Values.ExtraText = ""
        Me.CBfcaclwf.Values.Image = Nothing
        Me.CBfcaclwf.Values.Text = "Luôn copy Access Control List (ACL) của tập tin khi copy tập tin trên ổ đĩa NTFS " & _
            "#"
        '
        'CBncb
        '
        Me.CBncb.Checked = False
        Me.CBncb.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBncb.Location = New System.Drawing.Point(6, 331)
        Me.CBncb.Name = "CBncb"
        Me.CBncb.Size = New System.Drawing.Size(143, 20)
        Me.CBncb.TabIndex = 108
        Me.CBncb.Text = "Không cho chép CD #"
        Me.CBncb.Values.ExtraText = ""
        Me.CBncb.Values.Image = Nothing
        Me.CBncb.Values.Text = "Không cho chép CD #"
        '
        'CBwp
        '
        Me.CBwp.Checked = False
        Me.CBwp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBwp.Location = New System.Drawing.Point(6, 306)
        Me.CBwp.Name = "CBwp"
        Me.CBwp.Size = New System.Drawing.Size(274, 20)
        Me.CBwp.TabIndex = 107
        Me.CBwp.Text = "Không cho ghi dữ liệu vào thiết bị lưu trữ USB"
        Me.CBwp.Values.ExtraText = ""
        Me.CBwp.Values.Image = Nothing
        Me.CBwp.Values.Text = "Không cho ghi dữ liệu vào thiết bị lưu trữ USB"
        '
        'CBefs
        '
        Me.CBefs.Checked = False
        Me.CBefs.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBefs.Location = New System.Drawing.Point(6, 31)
        Me.CBefs.Name = "CBefs"
        Me.CBefs.Size = New System.Drawing.Size(503, 20)
        Me.CBefs.TabIndex = 106
        Me.CBefs.Text = "Không cho dùng Encrypting File System - hệ thống mã hóa tập tin trên phân vùng NTFS"
        Me.CBefs.Values.ExtraText = ""
        Me.CBefs.Values.Image = Nothing
        Me.CBefs.Values.Text = "Không cho dùng Encrypting File System - hệ thống mã hóa tập tin trên phân vùng NTFS"
        '
        'LLbdeltrack
        '
        Me.FolderBrowser.SetTextId(Me.LLbdeltrack, Localization.CommonText.Delete)
        Me.FolderBrowser.SetShowText(Me.LLbdeltrack, False)
        Me.LLbdeltrack.Location = New System.Drawing.Point(11, 451)
        Me.LLbdeltrack.Name = "LLbdeltrack"
        Me.LLbdeltrack.Size = New System.Drawing.Size(501, 20)
        Me.LLbdeltrack.TabIndex = 105
        Me.LLbdeltrack.Text = "Xóa Track List ( danh sách những thứ bạn đã gõ trong RUN , SAVE , OPEN , IE address , ... )"
        Me.LLbdeltrack.Values.ExtraText = ""
        Me.LLbdeltrack.Values.Image = Nothing
        Me.LLbdeltrack.Values.Text = "Xóa Track List ( danh sách những thứ bạn đã gõ trong RUN , SAVE , OPEN , IE address , ... )"
        '
        'ProtectCheck
        '
        Me.ProtectCheck.Checked = False
        Me.ProtectCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.ProtectCheck.Location = New System.Drawing.Point(6, 231)
        Me.ProtectCheck.Name = "CBnht"
        Me.ProtectCheck.Size = New System.Drawing.Size(334, 20)
        Me.ProtectCheck.TabIndex = 104
        Me.ProtectCheck.Text = "Không hiện TAB 'Phần cứng' trong Properties của ổ đĩa #"
        Me.ProtectCheck.Values.ExtraText = ""
        Me.ProtectCheck.Values.Image = Nothing
        Me.ProtectCheck.Values.Text = "Không hiện TAB 'Phần cứng' trong Properties của ổ đĩa #"
        '
        'CBnsct
        '
        Me.CBnsct.Checked = False
        Me.CBnsct.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsct.Location = New System.Drawing.Point(6, 181)
        Me.CBnsct.Name = "CBnsct"
        Me.CBnsct.Size = New System.Drawing.Size(393, 20)
        Me.CBnsct.TabIndex = 103
        Me.CBnsct.Text = "Không hiện TAB 'Bảo mật' trong Properties của thư mục và tập tin #"
        Me.CBnsct.Values.ExtraText = ""
        Me.CBnsct.Values.Image = Nothing
        Me.CBnsct.Values.Text = "Không hiện TAB 'Bảo mật' trong Properties của thư mục và tập tin #"
        '
        'CBcrdoe
        '
        Me.CBcrdoe.Checked = False
        Me.CBcrdoe.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcrdoe.Location = New System.Drawing.Point(6, 281)
        Me.CBcrdoe.Name = "CBcrdoe"
        Me.CBcrdoe.Size = New System.Drawing.Size(331, 20)
        Me.CBcrdoe.TabIndex = 98
        Me.CBcrdoe.Text = "Xóa danh sách những tài liệu thường dùng khi tắt máy #"
        Me.CBcrdoe.Values.ExtraText = ""
        Me.CBcrdoe.Values.Image = Nothing
        Me.CBcrdoe.Values.Text = "Xóa danh sách những tài liệu thường dùng khi tắt máy #"
        '
        'CBnrch
        '
        Me.CBnrch.Checked = False
        Me.CBnrch.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnrch.Location = New System.Drawing.Point(6, 256)
        Me.CBnrch.Name = "CBnrch"
        Me.CBnrch.Size = New System.Drawing.Size(319, 20)
        Me.CBnrch.TabIndex = 98
        Me.CBnrch.Text = "Không lưu lại danh sách những tài liệu thường dùng #"
        Me.CBnrch.Values.ExtraText = ""
        Me.CBnrch.Values.Image = Nothing
        Me.CBnrch.Values.Text = "Không lưu lại danh sách những tài liệu thường dùng #"
        '
        'CBnsd
        '
        Me.CBnsd.Checked = False
        Me.CBnsd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsd.Location = New System.Drawing.Point(6, 31)
        Me.CBnsd.Name = "CBnsd"
        Me.CBnsd.Size = New System.Drawing.Size(303, 20)
        Me.CBnsd.TabIndex = 106
        Me.CBnsd.Text = "Không hiện 'Tài liệu chia sẻ' trong 'My Computer' #"
        Me.CBnsd.Values.ExtraText = ""
        Me.CBnsd.Values.Image = Nothing
        Me.CBnsd.Values.Text = "Không hiện 'Tài liệu chia sẻ' trong 'My Computer' #"
        '
        'CBndao
        '
        Me.CBndao.Checked = False
        Me.CBndao.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBndao.Location = New System.Drawing.Point(6, 206)
        Me.CBndao.Name = "CBndao"
        Me.CBndao.Size = New System.Drawing.Size(545, 20)
        Me.CBndao.TabIndex = 102
        Me.CBndao.Text = "Không ưu tiên quyền sở hữu của 1 vài tập tin hệ thống cho Administrator , mà cho t" & _
            "ất cả Admin"
        Me.CBndao.Values.ExtraText = ""
        Me.CBndao.Values.Image = Nothing
        Me.CBndao.Values.Text = "Không ưu tiên quyền sở hữu của 1 vài tập tin hệ thống cho Administrator , mà cho t" & _
            "ất cả Admin"
        '
        'CBdpdc
        '
        Me.CBdpdc.Checked = False
        Me.CBdpdc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdpdc.Location = New System.Drawing.Point(6, 81)
        Me.CBdpdc.Name = "CBdpdc"
        Me.CBdpdc.Size = New System.Drawing.Size(340, 20)
        Me.CBdpdc.TabIndex = 101
        Me.CBdpdc.Text = "Không cho đổi đường dẫn của thư mục 'My Documents' #"
        Me.CBdpdc.Values.ExtraText = ""
        Me.CBdpdc.Values.Image = Nothing
        Me.CBdpdc.Values.Text = "Không cho đổi đường dẫn của thư mục 'My Documents' #"
        '
        'CBnwu
        '
        Me.CBnwu.Checked = False
        Me.CBnwu.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnwu.Location = New System.Drawing.Point(6, 231)
        Me.CBnwu.Name = "CBnwu"
        Me.CBnwu.Size = New System.Drawing.Size(222, 20)
        Me.CBnwu.TabIndex = 100
        Me.CBnwu.Text = "Không cho dùng Windows Update #"
        Me.CBnwu.Values.ExtraText = ""
        Me.CBnwu.Values.Image = Nothing
        Me.CBnwu.Values.Text = "Không cho dùng Windows Update #"
        '
        'CBnwk
        '
        Me.CBnwk.Checked = False
        Me.CBnwk.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnwk.Location = New System.Drawing.Point(6, 131)
        Me.CBnwk.Name = "CBnwk"
        Me.CBnwk.Size = New System.Drawing.Size(221, 20)
        Me.CBnwk.TabIndex = 99
        Me.CBnwk.Text = "Không cho dùng Window Hotkeys #"
        Me.CBnwk.Values.ExtraText = ""
        Me.CBnwk.Values.Image = Nothing
        Me.CBnwk.Values.Text = "Không cho dùng Window Hotkeys #"
        '
        'CBuwl
        '
        Me.CBuwl.Checked = False
        Me.CBuwl.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBuwl.Location = New System.Drawing.Point(6, 6)
        Me.CBuwl.Name = "CBuwl"
        Me.CBuwl.Size = New System.Drawing.Size(370, 20)
        Me.CBuwl.TabIndex = 116
        Me.CBuwl.Text = "Cho phép 'Undock mà không đăng nhập' ( máy tính di động ) #"
        Me.CBuwl.Values.ExtraText = ""
        Me.CBuwl.Values.Image = Nothing
        Me.CBuwl.Values.Text = "Cho phép 'Undock mà không đăng nhập' ( máy tính di động ) #"
        '
        'Butshellex
        '
        Me.ItemSource.SetGroup(Me.Butshellex, 2)
        Me.ItemSource.SetRole(Me.Butshellex, 1)
        Me.FolderBrowser.SetTextId(Me.Butshellex, Localization.CommonText.Edit)
        Me.FolderBrowser.SetShowText(Me.Butshellex, False)
        Me.Butshellex.Location = New System.Drawing.Point(312, 178)
        Me.Butshellex.Name = "Butshellex"
        Me.Butshellex.Size = New System.Drawing.Size(24, 24)
        Me.Butshellex.TabIndex = 112
        Me.Butshellex.Values.ExtraText = ""
        Me.Butshellex.Values.Image = Nothing
        Me.Butshellex.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butshellex.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butshellex.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butshellex.Values.Text = ""
        '
        'CBeses
        '
        Me.ItemSource.SetGroup(Me.CBeses, 2)
        Me.CBeses.Checked = False
        Me.CBeses.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBeses.Location = New System.Drawing.Point(6, 181)
        Me.CBeses.Name = "CBeses"
        Me.CBeses.Size = New System.Drawing.Size(300, 20)
        Me.CBeses.TabIndex = 111
        Me.CBeses.Text = "Chỉ cho dùng 'Shell Extension' đã được cho phép #"
        Me.CBeses.Values.ExtraText = ""
        Me.CBeses.Values.Image = Nothing
        Me.CBeses.Values.Text = "Chỉ cho dùng 'Shell Extension' đã được cho phép #"
        '
        'CBnncd
        '
        Me.CBnncd.Checked = False
        Me.CBnncd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnncd.Location = New System.Drawing.Point(6, 106)
        Me.CBnncd.Name = "CBnncd"
        Me.CBnncd.Size = New System.Drawing.Size(328, 20)
        Me.CBnncd.TabIndex = 110
        Me.CBnncd.Text = "Không cho dùng 'Map and Disconnect Network Drive' #"
        Me.CBnncd.Values.ExtraText = ""
        Me.CBnncd.Values.Image = Nothing
        Me.CBnncd.Values.Text = "Không cho dùng 'Map and Disconnect Network Drive' #"
        '
        'CBnrf
        '
        Me.CBnrf.Checked = False
        Me.CBnrf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnrf.Location = New System.Drawing.Point(6, 56)
        Me.CBnrf.Name = "CBnrf"
        Me.CBnrf.Size = New System.Drawing.Size(189, 20)
        Me.CBnrf.TabIndex = 108
        Me.CBnrf.Text = "Không cho dùng 'Thùng rác' #"
        Me.CBnrf.Values.ExtraText = ""
        Me.CBnrf.Values.Image = Nothing
        Me.CBnrf.Values.Text = "Không cho dùng 'Thùng rác' #"
        '
        'CBsm
        '
        Me.CBsm.Checked = False
        Me.CBsm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBsm.Location = New System.Drawing.Point(6, 156)
        Me.CBsm.Name = "CBsm"
        Me.CBsm.Size = New System.Drawing.Size(313, 20)
        Me.CBsm.TabIndex = 107
        Me.CBsm.Text = "Không cho dùng Window key ( phím có hình cửa sổ )"
        Me.CBsm.Values.ExtraText = ""
        Me.CBsm.Values.Image = Nothing
        Me.CBsm.Values.Text = "Không cho dùng Window key ( phím có hình cửa sổ )"
        '
        'CBnad
        '
        Me.CBnad.Checked = False
        Me.CBnad.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnad.Location = New System.Drawing.Point(6, 28)
        Me.CBnad.Name = "CBnad"
        Me.CBnad.Size = New System.Drawing.Size(210, 20)
        Me.CBnad.TabIndex = 103
        Me.CBnad.Text = "Không cho dùng Active Desktop #"
        Me.CBnad.Values.ExtraText = ""
        Me.CBnad.Values.Image = Nothing
        Me.CBnad.Values.Text = "Không cho dùng Active Desktop #"
        '
        'LbCPStyle
        '
        Me.ItemSource.SetGroup(Me.LbCPStyle, 3)
        Me.LbCPStyle.Location = New System.Drawing.Point(13, 33)
        Me.LbCPStyle.Name = "LbCPStyle"
        Me.LbCPStyle.Size = New System.Drawing.Size(122, 20)
        Me.LbCPStyle.TabIndex = 94
        Me.LbCPStyle.Text = "Kiểu Control Panel #"
        Me.LbCPStyle.Values.ExtraText = ""
        Me.LbCPStyle.Values.Image = Nothing
        Me.LbCPStyle.Values.Text = "Kiểu Control Panel #"
        '
        'CBnfa
        '
        Me.CBnfa.Checked = False
        Me.CBnfa.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnfa.Location = New System.Drawing.Point(6, 105)
        Me.CBnfa.Name = "CBnfa"
        Me.CBnfa.Size = New System.Drawing.Size(324, 20)
        Me.CBnfa.TabIndex = 93
        Me.CBnfa.Text = "Không cho thay đổi Kiểu tập tin trong Folder Options #"
        Me.CBnfa.Values.ExtraText = ""
        Me.CBnfa.Values.Image = Nothing
        Me.CBnfa.Values.Text = "Không cho thay đổi Kiểu tập tin trong Folder Options #"
        '
        'CBnst
        '
        Me.CBnst.Checked = False
        Me.CBnst.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnst.Location = New System.Drawing.Point(6, 128)
        Me.CBnst.Name = "CBnst"
        Me.CBnst.Size = New System.Drawing.Size(220, 20)
        Me.CBnst.TabIndex = 92
        Me.CBnst.Text = "Không cho vào Taskbar Properties #"
        Me.CBnst.Values.ExtraText = ""
        Me.CBnst.Values.Image = Nothing
        Me.CBnst.Values.Text = "Không cho vào Taskbar Properties #"
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.ButCPdel)
        Me.OptionsGroup.Controls.Add(Me.ButCPnone)
        Me.OptionsGroup.Controls.Add(Me.ButCPall)
        Me.OptionsGroup.Controls.Add(Me.ScanButton)
        Me.OptionsGroup.Controls.Add(Me.ButCPrun)
        Me.OptionsGroup.Controls.Add(Me.LVcp)
        Me.OptionsGroup.Location = New System.Drawing.Point(3, 161)
        Me.OptionsGroup.Name = "GBCPa"
        Me.OptionsGroup.Size = New System.Drawing.Size(555, 303)
        Me.OptionsGroup.TabIndex = 87
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = "Những tập tin .CPL trong Control Panel , bỏ dấu check để ẩn đi   #"
        '
        'ButCPdel
        '
        Me.FolderBrowser.SetTextId(Me.ButCPdel, Localization.CommonText.Delete)
        Me.FolderBrowser.SetShowText(Me.ButCPdel, False)
        Me.ButCPdel.Location = New System.Drawing.Point(298, 273)
        Me.ButCPdel.Name = "ButCPdel"
        Me.ButCPdel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPdel.Size = New System.Drawing.Size(24, 24)
        Me.ButCPdel.TabIndex = 13
        Me.ButCPdel.Values.ExtraText = ""
        Me.ButCPdel.Values.Image = Nothing
        Me.ButCPdel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCPdel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCPdel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCPdel.Values.Text = ""
        '
        'ButCPnone
        '
        Me.FolderBrowser.SetTextId(Me.ButCPnone, Localization.CommonText.SelectNone)
        Me.FolderBrowser.SetShowText(Me.ButCPnone, False)
        Me.ButCPnone.Location = New System.Drawing.Point(208, 273)
        Me.ButCPnone.Name = "ButCPnone"
        Me.ButCPnone.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPnone.Size = New System.Drawing.Size(24, 24)
        Me.ButCPnone.TabIndex = 12
        Me.ButCPnone.Values.ExtraText = ""
        Me.ButCPnone.Values.Image = Nothing
        Me.ButCPnone.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCPnone.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCPnone.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCPnone.Values.Text = ""
        '
        'ButCPall
        '
        Me.FolderBrowser.SetTextId(Me.ButCPall, Localization.CommonText.SelectAll)
        Me.FolderBrowser.SetShowText(Me.ButCPall, False)
        Me.ButCPall.Location = New System.Drawing.Point(178, 273)
        Me.ButCPall.Name = "ButCPall"
        Me.ButCPall.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPall.Size = New System.Drawing.Size(24, 24)
        Me.ButCPall.TabIndex = 11
        Me.ButCPall.Values.ExtraText = ""
        Me.ButCPall.Values.Image = Nothing
        Me.ButCPall.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCPall.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCPall.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCPall.Values.Text = ""
        '
        'ScanButton
        '
        Me.FolderBrowser.SetTextId(Me.ScanButton, Localization.CommonText.Locate)
        Me.FolderBrowser.SetShowText(Me.ScanButton, False)
        Me.ScanButton.Location = New System.Drawing.Point(268, 273)
        Me.ScanButton.Name = "ButCPbrowse"
        Me.ScanButton.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ScanButton.Size = New System.Drawing.Size(24, 24)
        Me.ScanButton.TabIndex = 10
        Me.ScanButton.Values.ExtraText = ""
        Me.ScanButton.Values.Image = Nothing
        Me.ScanButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ScanButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ScanButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ScanButton.Values.Text = ""
        '
        'ButCPrun
        '
        Me.FolderBrowser.SetTextId(Me.ButCPrun, Localization.CommonText.Run)
        Me.FolderBrowser.SetShowText(Me.ButCPrun, False)
        Me.ButCPrun.Location = New System.Drawing.Point(238, 273)
        Me.ButCPrun.Name = "ButCPrun"
        Me.ButCPrun.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPrun.Size = New System.Drawing.Size(24, 24)
        Me.ButCPrun.TabIndex = 9
        Me.ButCPrun.Values.ExtraText = ""
        Me.ButCPrun.Values.Image = Nothing
        Me.ButCPrun.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCPrun.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCPrun.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCPrun.Values.Text = ""
        '
        'LVcp
        '
        Me.LVcp.CheckBoxes = True
        Me.LVcp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHLVcp1, Me.CHLVcp2})
        Me.LVcp.Dock = System.Windows.Forms.DockStyle.Top
        Me.LVcp.FullRowSelect = True
        Me.LVcp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVcp.HideSelection = False
        Me.LVcp.Location = New System.Drawing.Point(3, 16)
        Me.LVcp.MultiSelect = False
        Me.LVcp.Name = "LVcp"
        Me.LVcp.Size = New System.Drawing.Size(549, 252)
        Me.LVcp.SmallImageList = Me.LVb
        Me.LVcp.TabIndex = 0
        Me.LVcp.UseCompatibleStateImageBehavior = False
        Me.LVcp.View = System.Windows.Forms.View.Details
        '
        'CHLVcp1
        '
        Me.CHLVcp1.Text = "Tên"
        Me.CHLVcp1.Width = 100
        '
        'CHLVcp2
        '
        Me.CHLVcp2.Text = "Mô tả"
        Me.CHLVcp2.Width = 370
        '
        'LVb
        '
        Me.LVb.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LVb.ImageSize = New System.Drawing.Size(16, 16)
        Me.LVb.TransparentColor = System.Drawing.Color.Transparent
        '
        'CbBfccp
        '
        Me.ItemSource.SetGroup(Me.CbBfccp, 3)
        Me.ItemSource.SetRole(Me.CbBfccp, 1)
        Me.CbBfccp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBfccp.DropDownWidth = 350
        Me.CbBfccp.FormattingEnabled = False
        Me.CbBfccp.ItemHeight = 15
        Me.CbBfccp.Items.AddRange(New Object() {"Bắt buộc dùng giao diện kiểu XP ( mới )", "Bắt buộc dùng giao diện kiểu truyền thống ( cũ )", "Cho phép chọn kiểu giao diện"})
        Me.CbBfccp.Location = New System.Drawing.Point(141, 30)
        Me.CbBfccp.Name = "CbBfccp"
        Me.CbBfccp.Size = New System.Drawing.Size(350, 23)
        Me.CbBfccp.TabIndex = 89
        '
        'GBnvodr
        '
        Me.GBnvodr.Controls.Add(Me.LV2)
        Me.GBnvodr.Controls.Add(Me.Butiv2)
        Me.GBnvodr.Controls.Add(Me.Butdsl2)
        Me.GBnvodr.Controls.Add(Me.ApplyButton)
        Me.GBnvodr.Controls.Add(Me.Butsl2)
        Me.GBnvodr.Location = New System.Drawing.Point(6, 123)
        Me.GBnvodr.Name = "GBnvodr"
        Me.GBnvodr.Size = New System.Drawing.Size(552, 110)
        Me.GBnvodr.TabIndex = 10
        Me.GBnvodr.TabStop = False
        Me.GBnvodr.Text = "Không cho mở Drive . Đánh dấu : Cho mở . Bỏ dấu : không cho mở . #"
        '
        'LV2
        '
        Me.LV2.CheckBoxes = True
        Me.LV2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LV2.FullRowSelect = True
        Me.LV2.HideSelection = False
        Me.LV2.Location = New System.Drawing.Point(3, 16)
        Me.LV2.Name = "LV2"
        Me.LV2.Size = New System.Drawing.Size(546, 60)
        Me.LV2.TabIndex = 73
        Me.LV2.UseCompatibleStateImageBehavior = False
        Me.LV2.View = System.Windows.Forms.View.SmallIcon
        '
        'Butiv2
        '
        Me.FolderBrowser.SetTextId(Me.Butiv2, Localization.CommonText.InvertSelection)
        Me.FolderBrowser.SetShowText(Me.Butiv2, False)
        Me.Butiv2.Location = New System.Drawing.Point(283, 82)
        Me.Butiv2.Name = "Butiv2"
        Me.Butiv2.Size = New System.Drawing.Size(24, 24)
        Me.Butiv2.TabIndex = 71
        Me.Butiv2.Values.ExtraText = ""
        Me.Butiv2.Values.Image = Nothing
        Me.Butiv2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butiv2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butiv2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butiv2.Values.Text = ""
        '
        'Butdsl2
        '
        Me.FolderBrowser.SetTextId(Me.Butdsl2, Localization.CommonText.SelectNone)
        Me.FolderBrowser.SetShowText(Me.Butdsl2, False)
        Me.Butdsl2.Location = New System.Drawing.Point(253, 82)
        Me.Butdsl2.Name = "Butdsl2"
        Me.Butdsl2.Size = New System.Drawing.Size(24, 24)
        Me.Butdsl2.TabIndex = 70
        Me.Butdsl2.Values.ExtraText = ""
        Me.Butdsl2.Values.Image = Nothing
        Me.Butdsl2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdsl2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdsl2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdsl2.Values.Text = ""
        '
        'ApplyButton
        '
        Me.FolderBrowser.SetTextId(Me.ApplyButton, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ApplyButton, False)
        Me.ApplyButton.Location = New System.Drawing.Point(193, 82)
        Me.ApplyButton.Name = "ButRetrictDrive"
        Me.ApplyButton.Size = New System.Drawing.Size(24, 24)
        Me.ApplyButton.TabIndex = 68
        Me.ApplyButton.Values.ExtraText = ""
        Me.ApplyButton.Values.Image = Nothing
        Me.ApplyButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ApplyButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ApplyButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ApplyButton.Values.Text = ""
        '
        'Butsl2
        '
        Me.FolderBrowser.SetTextId(Me.Butsl2, Localization.CommonText.SelectAll)
        Me.FolderBrowser.SetShowText(Me.Butsl2, False)
        Me.Butsl2.Location = New System.Drawing.Point(223, 82)
        Me.Butsl2.Name = "Butsl2"
        Me.Butsl2.Size = New System.Drawing.Size(24, 24)
        Me.Butsl2.TabIndex = 69
        Me.Butsl2.Values.ExtraText = ""
        Me.Butsl2.Values.Image = Nothing
        Me.Butsl2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsl2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsl2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsl2.Values.Text = ""
        '
        'GBndr
        '
        Me.GBndr.Controls.Add(Me.LV1)
        Me.GBndr.Controls.Add(Me.Butiv1)
        Me.GBndr.Controls.Add(Me.Butdsl1)
        Me.GBndr.Controls.Add(Me.ButHideDrive)
        Me.GBndr.Controls.Add(Me.Butsl1)
        Me.GBndr.Location = New System.Drawing.Point(6, 6)
        Me.GBndr.Name = "GBndr"
        Me.GBndr.Size = New System.Drawing.Size(552, 110)
        Me.GBndr.TabIndex = 9
        Me.GBndr.TabStop = False
        Me.GBndr.Text = "Ẩn/hiện Drive ( nếu bị ẩn Drive vẫn có thể mở được ) . Đánh dấu : hiện . Bỏ dấu : ẩn . #"
        '
        'LV1
        '
        Me.LV1.CheckBoxes = True
        Me.LV1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LV1.Location = New System.Drawing.Point(3, 16)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(546, 60)
        Me.LV1.TabIndex = 72
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.SmallIcon
        '
        'Butiv1
        '
        Me.FolderBrowser.SetTextId(Me.Butiv1, Localization.CommonText.InvertSelection)
        Me.FolderBrowser.SetShowText(Me.Butiv1, False)
        Me.Butiv1.Location = New System.Drawing.Point(283, 82)
        Me.Butiv1.Name = "Butiv1"
        Me.Butiv1.Size = New System.Drawing.Size(24, 24)
        Me.Butiv1.TabIndex = 71
        Me.Butiv1.Values.ExtraText = ""
        Me.Butiv1.Values.Image = Nothing
        Me.Butiv1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butiv1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butiv1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butiv1.Values.Text = ""
        '
        'Butdsl1
        '
        Me.FolderBrowser.SetTextId(Me.Butdsl1, Localization.CommonText.SelectNone)
        Me.FolderBrowser.SetShowText(Me.Butdsl1, False)
        Me.Butdsl1.Location = New System.Drawing.Point(253, 82)
        Me.Butdsl1.Name = "Butdsl1"
        Me.Butdsl1.Size = New System.Drawing.Size(24, 24)
        Me.Butdsl1.TabIndex = 70
        Me.Butdsl1.Values.ExtraText = ""
        Me.Butdsl1.Values.Image = Nothing
        Me.Butdsl1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdsl1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdsl1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdsl1.Values.Text = ""
        '
        'ButHideDrive
        '
        Me.FolderBrowser.SetTextId(Me.ButHideDrive, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ButHideDrive, False)
        Me.ButHideDrive.Location = New System.Drawing.Point(193, 82)
        Me.ButHideDrive.Name = "ButHideDrive"
        Me.ButHideDrive.Size = New System.Drawing.Size(24, 24)
        Me.ButHideDrive.TabIndex = 68
        Me.ButHideDrive.Values.ExtraText = ""
        Me.ButHideDrive.Values.Image = Nothing
        Me.ButHideDrive.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButHideDrive.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButHideDrive.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButHideDrive.Values.Text = ""
        '
        'Butsl1
        '
        Me.FolderBrowser.SetTextId(Me.Butsl1, Localization.CommonText.SelectAll)
        Me.FolderBrowser.SetShowText(Me.Butsl1, False)
        Me.Butsl1.Location = New System.Drawing.Point(223, 82)
        Me.Butsl1.Name = "Butsl1"
        Me.Butsl1.Size = New System.Drawing.Size(24, 24)
        Me.Butsl1.TabIndex = 69
        Me.Butsl1.Values.ExtraText = ""
        Me.Butsl1.Values.Image = Nothing
        Me.Butsl1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsl1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsl1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsl1.Values.Text = ""
        '
        'GBrr
        '
        Me.GBrr.Controls.Add(Me.FirstButton)
        Me.GBrr.Controls.Add(Me.NameLabel)
        Me.GBrr.Controls.Add(Me.ButOK2)
        Me.GBrr.Controls.Add(Me.CBrr)
        Me.GBrr.Controls.Add(Me.ButRename2)
        Me.GBrr.Controls.Add(Me.LVrr)
        Me.GBrr.Controls.Add(Me.ButDelete2)
        Me.GBrr.Controls.Add(Me.ButAdd2)
        Me.GBrr.Location = New System.Drawing.Point(6, 220)
        Me.GBrr.Name = "GBrr"
        Me.GBrr.Size = New System.Drawing.Size(550, 200)
        Me.GBrr.TabIndex = 7
        Me.GBrr.TabStop = False
        Me.GBrr.Text = "Chỉ cho phép chạy những chương trình đã chọn #"
        '
        'FirstButton
        '
        Me.FolderBrowser.SetTextId(Me.FirstButton, Localization.CommonText.Browse)
        Me.FolderBrowser.SetShowText(Me.FirstButton, False)
        Me.FirstButton.Location = New System.Drawing.Point(508, 72)
        Me.FirstButton.Name = "ButOpen2"
        Me.FirstButton.Size = New System.Drawing.Size(24, 24)
        Me.FirstButton.TabIndex = 9
        Me.FirstButton.Values.ExtraText = ""
        Me.FirstButton.Values.Image = Nothing
        Me.FirstButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.FirstButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.FirstButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.FirstButton.Values.Text = ""
        '
        'NameLabel
        '
        Me.NameLabel.Location = New System.Drawing.Point(6, 19)
        Me.NameLabel.Name = "Lbrr"
        Me.NameLabel.Size = New System.Drawing.Size(253, 166)
        Me.NameLabel.TabIndex = 8
        Me.NameLabel.Text = resources.GetString("Lbrr.Text")
        '
        'ButOK2
        '
        Me.FolderBrowser.SetTextId(Me.ButOK2, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ButOK2, False)
        Me.ButOK2.Location = New System.Drawing.Point(508, 169)
        Me.ButOK2.Name = "ButOK2"
        Me.ButOK2.Size = New System.Drawing.Size(24, 24)
        Me.ButOK2.TabIndex = 6
        Me.ButOK2.Values.ExtraText = ""
        Me.ButOK2.Values.Image = Nothing
        Me.ButOK2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK2.Values.Text = ""
        '
        'CBrr
        '
        Me.CBrr.Checked = False
        Me.CBrr.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBrr.Location = New System.Drawing.Point(265, 19)
        Me.CBrr.Name = "CBrr"
        Me.CBrr.Size = New System.Drawing.Size(228, 20)
        Me.CBrr.TabIndex = 0
        Me.CBrr.Text = "Chỉ cho chạy những chương trình này"
        Me.CBrr.Values.ExtraText = ""
        Me.CBrr.Values.Image = Nothing
        Me.CBrr.Values.Text = "Chỉ cho chạy những chương trình này"
        '
        'ButRename2
        '
        Me.FolderBrowser.SetTextId(Me.ButRename2, Localization.CommonText.Rename)
        Me.FolderBrowser.SetShowText(Me.ButRename2, False)
        Me.ButRename2.Location = New System.Drawing.Point(508, 102)
        Me.ButRename2.Name = "ButRename2"
        Me.ButRename2.Size = New System.Drawing.Size(24, 24)
        Me.ButRename2.TabIndex = 4
        Me.ButRename2.Values.ExtraText = ""
        Me.ButRename2.Values.Image = Nothing
        Me.ButRename2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRename2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRename2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRename2.Values.Text = ""
        '
        'LVrr
        '
        Me.LVrr.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHLVrr})
        Me.LVrr.FullRowSelect = True
        Me.LVrr.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVrr.HideSelection = False
        Me.LVrr.LabelEdit = True
        Me.LVrr.Location = New System.Drawing.Point(265, 43)
        Me.LVrr.Name = "LVrr"
        Me.LVrr.Size = New System.Drawing.Size(225, 150)
        Me.LVrr.TabIndex = 1
        Me.LVrr.UseCompatibleStateImageBehavior = False
        Me.LVrr.View = System.Windows.Forms.View.Details
        '
        'CHLVrr
        '
        Me.CHLVrr.Text = ""
        Me.CHLVrr.Width = 200
        '
        'ButDelete2
        '
        Me.FolderBrowser.SetTextId(Me.ButDelete2, Localization.CommonText.Delete)
        Me.FolderBrowser.SetShowText(Me.ButDelete2, False)
        Me.ButDelete2.Location = New System.Drawing.Point(508, 130)
        Me.ButDelete2.Name = "ButDelete2"
        Me.ButDelete2.Size = New System.Drawing.Size(24, 24)
        Me.ButDelete2.TabIndex = 3
        Me.ButDelete2.Values.ExtraText = ""
        Me.ButDelete2.Values.Image = Nothing
        Me.ButDelete2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDelete2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDelete2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDelete2.Values.Text = ""
        '
        'ButAdd2
        '
        Me.FolderBrowser.SetTextId(Me.ButAdd2, Localization.CommonText.Add)
        Me.FolderBrowser.SetShowText(Me.ButAdd2, False)
        Me.ButAdd2.Location = New System.Drawing.Point(508, 42)
        Me.ButAdd2.Name = "ButAdd2"
        Me.ButAdd2.Size = New System.Drawing.Size(24, 24)
        Me.ButAdd2.TabIndex = 2
        Me.ButAdd2.Values.ExtraText = ""
        Me.ButAdd2.Values.Image = Nothing
        Me.ButAdd2.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAdd2.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAdd2.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAdd2.Values.Text = ""
        '
        'GBdr
        '
        Me.GBdr.Controls.Add(Me.ButOpen1)
        Me.GBdr.Controls.Add(Me.CountLabel)
        Me.GBdr.Controls.Add(Me.ButOK1)
        Me.GBdr.Controls.Add(Me.FirstCheck)
        Me.GBdr.Controls.Add(Me.ButRename1)
        Me.GBdr.Controls.Add(Me.LVdr)
        Me.GBdr.Controls.Add(Me.RefreshButton)
        Me.GBdr.Controls.Add(Me.ButAdd1)
        Me.GBdr.Location = New System.Drawing.Point(6, 6)
        Me.GBdr.Name = "GBdr"
        Me.GBdr.Size = New System.Drawing.Size(550, 200)
        Me.GBdr.TabIndex = 6
        Me.GBdr.TabStop = False
        Me.GBdr.Text = "Không cho chạy những chương trình đã chọn #"
        '
        'ButOpen1
        '
        Me.FolderBrowser.SetTextId(Me.ButOpen1, Localization.CommonText.Browse)
        Me.FolderBrowser.SetShowText(Me.ButOpen1, False)
        Me.ButOpen1.Location = New System.Drawing.Point(508, 71)
        Me.ButOpen1.Name = "ButOpen1"
        Me.ButOpen1.Size = New System.Drawing.Size(24, 24)
        Me.ButOpen1.TabIndex = 8
        Me.ButOpen1.Values.ExtraText = ""
        Me.ButOpen1.Values.Image = Nothing
        Me.ButOpen1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOpen1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOpen1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOpen1.Values.Text = ""
        '
        'CountLabel
        '
        Me.CountLabel.Location = New System.Drawing.Point(6, 19)
        Me.CountLabel.Name = "Lbdr"
        Me.CountLabel.Size = New System.Drawing.Size(253, 153)
        Me.CountLabel.TabIndex = 7
        Me.CountLabel.Text = "Bất kỳ tập tin nào có tên nằm trong danh sách này đều sẽ không được phép chạy , không cần biết tập tin đó nằm ở chỗ nào , mấy kilô" & vbCrLf & vbCrLf & "Bạn bấm nút để chấp nhận các thay đổi"
        '
        'ButOK1
        '
        Me.FolderBrowser.SetTextId(Me.ButOK1, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.ButOK1, False)
        Me.ButOK1.Location = New System.Drawing.Point(508, 168)
        Me.ButOK1.Name = "ButOK1"
        Me.ButOK1.Size = New System.Drawing.Size(24, 24)
        Me.ButOK1.TabIndex = 5
        Me.ButOK1.Values.ExtraText = ""
        Me.ButOK1.Values.Image = Nothing
        Me.ButOK1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK1.Values.Text = ""
        '
        'FirstCheck
        '
        Me.FirstCheck.Checked = False
        Me.FirstCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.FirstCheck.Location = New System.Drawing.Point(265, 19)
        Me.FirstCheck.Name = "CBdr"
        Me.FirstCheck.Size = New System.Drawing.Size(246, 20)
        Me.FirstCheck.TabIndex = 0
        Me.FirstCheck.Text = "Không cho chạy những chương trình này"
        Me.FirstCheck.Values.ExtraText = ""
        Me.FirstCheck.Values.Image = Nothing
        Me.FirstCheck.Values.Text = "Không cho chạy những chương trình này"
        '
        'ButRename1
        '
        Me.FolderBrowser.SetTextId(Me.ButRename1, Localization.CommonText.Rename)
        Me.FolderBrowser.SetShowText(Me.ButRename1, False)
        Me.ButRename1.Location = New System.Drawing.Point(508, 101)
        Me.ButRename1.Name = "ButRename1"
        Me.ButRename1.Size = New System.Drawing.Size(24, 24)
        Me.ButRename1.TabIndex = 4
        Me.ButRename1.Values.ExtraText = ""
        Me.ButRename1.Values.Image = Nothing
        Me.ButRename1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRename1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRename1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRename1.Values.Text = ""
        '
        'LVdr
        '
        Me.LVdr.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHLVdr})
        Me.LVdr.FullRowSelect = True
        Me.LVdr.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVdr.HideSelection = False
        Me.LVdr.LabelEdit = True
        Me.LVdr.Location = New System.Drawing.Point(265, 42)
        Me.LVdr.Name = "LVdr"
        Me.LVdr.Size = New System.Drawing.Size(225, 150)
        Me.LVdr.TabIndex = 1
        Me.LVdr.UseCompatibleStateImageBehavior = False
        Me.LVdr.View = System.Windows.Forms.View.Details
        '
        'CHLVdr
        '
        Me.CHLVdr.Text = ""
        Me.CHLVdr.Width = 200
        '
        'RefreshButton
        '
        Me.FolderBrowser.SetTextId(Me.RefreshButton, Localization.CommonText.Delete)
        Me.FolderBrowser.SetShowText(Me.RefreshButton, False)
        Me.RefreshButton.Location = New System.Drawing.Point(508, 129)
        Me.RefreshButton.Name = "ButDelete1"
        Me.RefreshButton.Size = New System.Drawing.Size(24, 24)
        Me.RefreshButton.TabIndex = 3
        Me.RefreshButton.Values.ExtraText = ""
        Me.RefreshButton.Values.Image = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.RefreshButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.RefreshButton.Values.Text = ""
        '
        'ButAdd1
        '
        Me.FolderBrowser.SetTextId(Me.ButAdd1, Localization.CommonText.Add)
        Me.FolderBrowser.SetShowText(Me.ButAdd1, False)
        Me.ButAdd1.Location = New System.Drawing.Point(508, 41)
        Me.ButAdd1.Name = "ButAdd1"
        Me.ButAdd1.Size = New System.Drawing.Size(24, 24)
        Me.ButAdd1.TabIndex = 2
        Me.ButAdd1.Values.ExtraText = ""
        Me.ButAdd1.Values.Image = Nothing
        Me.ButAdd1.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAdd1.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAdd1.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAdd1.Values.Text = ""
        '
        'ModeCombo
        '
        Me.ModeCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ModeCombo.DropDownWidth = 150
        Me.ModeCombo.FormattingEnabled = False
        Me.ModeCombo.ItemHeight = 15
        Me.ModeCombo.Items.AddRange(New Object() {"Chính giữa", "Lát ( tile )", "Kéo giãn"})
        Me.ModeCombo.Location = New System.Drawing.Point(23, 270)
        Me.ModeCombo.Name = "CbBadws"
        Me.ModeCombo.Size = New System.Drawing.Size(150, 23)
        Me.ModeCombo.TabIndex = 107
        '
        'Butadw
        '
        Me.FolderBrowser.SetTextId(Me.Butadw, Localization.CommonText.Apply)
        Me.Butadw.Location = New System.Drawing.Point(359, 262)
        Me.Butadw.Name = "Butadw"
        Me.Butadw.Size = New System.Drawing.Size(100, 24)
        Me.Butadw.TabIndex = 106
        Me.Butadw.Text = "Chấp nhận"
        Me.Butadw.Values.ExtraText = ""
        Me.Butadw.Values.Image = Nothing
        Me.Butadw.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butadw.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butadw.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butadw.Values.Text = "Chấp nhận"
        '
        'Butadwsl
        '
        Me.FolderBrowser.SetTextId(Me.Butadwsl, Localization.CommonText.Browse)
        Me.FolderBrowser.SetShowText(Me.Butadwsl, False)
        Me.Butadwsl.Location = New System.Drawing.Point(329, 244)
        Me.Butadwsl.Name = "Butadwsl"
        Me.Butadwsl.Size = New System.Drawing.Size(24, 24)
        Me.Butadwsl.TabIndex = 106
        Me.Butadwsl.Values.ExtraText = ""
        Me.Butadwsl.Values.Image = Nothing
        Me.Butadwsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butadwsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butadwsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butadwsl.Values.Text = ""
        '
        'TBadw
        '
        Me.TBadw.Location = New System.Drawing.Point(23, 246)
        Me.TBadw.Name = "TBadw"
        Me.TBadw.Size = New System.Drawing.Size(300, 22)
        Me.TBadw.TabIndex = 105
        '
        'Lbadw
        '
        Me.Lbadw.Location = New System.Drawing.Point(8, 220)
        Me.Lbadw.Name = "Lbadw"
        Me.Lbadw.Size = New System.Drawing.Size(398, 20)
        Me.Lbadw.TabIndex = 104
        Me.Lbadw.Text = "Ảnh nền của Active Desktop ( không cho đổi lại , để trống = mặc định )"
        Me.Lbadw.Values.ExtraText = ""
        Me.Lbadw.Values.Image = Nothing
        Me.Lbadw.Values.Text = "Ảnh nền của Active Desktop ( không cho đổi lại , để trống = mặc định )"
        '
        'CBadnhw
        '
        Me.CBadnhw.Checked = False
        Me.CBadnhw.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBadnhw.Location = New System.Drawing.Point(6, 182)
        Me.CBadnhw.Name = "CBadnhw"
        Me.CBadnhw.Size = New System.Drawing.Size(424, 20)
        Me.CBadnhw.TabIndex = 1
        Me.CBadnhw.Text = "Không cho dùng trang web HTML như ảnh nền , chỉ cho dùng ảnh BMP #"
        Me.CBadnhw.Values.ExtraText = ""
        Me.CBadnhw.Values.Image = Nothing
        Me.CBadnhw.Values.Text = "Không cho dùng trang web HTML như ảnh nền , chỉ cho dùng ảnh BMP #"
        '
        'CBadncc
        '
        Me.CBadncc.Checked = False
        Me.CBadncc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBadncc.Location = New System.Drawing.Point(6, 160)
        Me.CBadncc.Name = "CBadncc"
        Me.CBadncc.Size = New System.Drawing.Size(231, 20)
        Me.CBadncc.TabIndex = 1
        Me.CBadncc.Text = "Không cho đóng ( ẩn ) các cấu phần #"
        Me.CBadncc.Values.ExtraText = ""
        Me.CBadncc.Values.Image = Nothing
        Me.CBadncc.Values.Text = "Không cho đóng ( ẩn ) các cấu phần #"
        '
        'CBadnec
        '
        Me.CBadnec.Checked = False
        Me.CBadnec.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBadnec.Location = New System.Drawing.Point(6, 138)
        Me.CBadnec.Name = "CBadnec"
        Me.CBadnec.Size = New System.Drawing.Size(194, 20)
        Me.CBadnec.TabIndex = 1
        Me.CBadnec.Text = "Không cho thay đổi cấu phần #"
        Me.CBadnec.Values.ExtraText = ""
        Me.CBadnec.Values.Image = Nothing
        Me.CBadnec.Values.Text = "Không cho thay đổi cấu phần #"
        '
        'SilentCheck
        '
        Me.SilentCheck.Checked = False
        Me.SilentCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.SilentCheck.Location = New System.Drawing.Point(6, 116)
        Me.SilentCheck.Name = "CBadndc"
        Me.SilentCheck.Size = New System.Drawing.Size(190, 20)
        Me.SilentCheck.TabIndex = 1
        Me.SilentCheck.Text = "Không cho xóa các cấu phần #"
        Me.SilentCheck.Values.ExtraText = ""
        Me.SilentCheck.Values.Image = Nothing
        Me.SilentCheck.Values.Text = "Không cho xóa các cấu phần #"
        '
        'CBadnac
        '
        Me.CBadnac.Checked = False
        Me.CBadnac.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBadnac.Location = New System.Drawing.Point(6, 94)
        Me.CBadnac.Name = "CBadnac"
        Me.CBadnac.Size = New System.Drawing.Size(178, 20)
        Me.CBadnac.TabIndex = 1
        Me.CBadnac.Text = "Không cho thêm cấu phần #"
        Me.CBadnac.Values.ExtraText = ""
        Me.CBadnac.Values.Image = Nothing
        Me.CBadnac.Values.Text = "Không cho thêm cấu phần #"
        '
        'CBadnc
        '
        Me.CBadnc.Checked = False
        Me.CBadnc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBadnc.Location = New System.Drawing.Point(6, 72)
        Me.CBadnc.Name = "CBadnc"
        Me.CBadnc.Size = New System.Drawing.Size(150, 20)
        Me.CBadnc.TabIndex = 1
        Me.CBadnc.Text = "Vô hiệu các cấu phần #"
        Me.CBadnc.Values.ExtraText = ""
        Me.CBadnc.Values.Image = Nothing
        Me.CBadnc.Values.Text = "Vô hiệu các cấu phần #"
        '
        'CBnadc
        '
        Me.CBnadc.Checked = False
        Me.CBnadc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnadc.Location = New System.Drawing.Point(6, 50)
        Me.CBnadc.Name = "CBnadc"
        Me.CBnadc.Size = New System.Drawing.Size(226, 20)
        Me.CBnadc.TabIndex = 1
        Me.CBnadc.Text = "Không cho thay đổi Active Desktop #"
        Me.CBnadc.Values.ExtraText = ""
        Me.CBnadc.Values.Image = Nothing
        Me.CBnadc.Values.Text = "Không cho thay đổi Active Desktop #"
        '
        'CBfado
        '
        Me.CBfado.Checked = False
        Me.CBfado.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBfado.Location = New System.Drawing.Point(6, 6)
        Me.CBfado.Name = "CBfado"
        Me.CBfado.Size = New System.Drawing.Size(200, 20)
        Me.CBfado.TabIndex = 0
        Me.CBfado.Text = "Bắt buộc dùng Active Desktop #"
        Me.CBfado.Values.ExtraText = ""
        Me.CBfado.Values.Image = Nothing
        Me.CBfado.Values.Text = "Bắt buộc dùng Active Desktop #"
        '
        'IconList
        '
        Me.IconList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IconList.ImageSize = New System.Drawing.Size(16, 16)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainTabs
        '
        Me.MainTabs.Controls.Add(Me.ServicesTab)
        Me.MainTabs.Controls.Add(Me.ToolsTab)
        Me.MainTabs.Controls.Add(Me.StartupTab)
        Me.MainTabs.Controls.Add(Me.DriversTab)
        Me.MainTabs.Controls.Add(Me.GeneralTab)
        Me.MainTabs.Controls.Add(Me.LogTab)
        Me.MainTabs.Controls.Add(Me.AdvancedTab)
        Me.MainTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainTabs.Location = New System.Drawing.Point(0, 0)
        Me.MainTabs.Name = "TC"
        Me.MainTabs.SelectedIndex = 0
        Me.MainTabs.Size = New System.Drawing.Size(575, 530)
        Me.MainTabs.TabIndex = 104
        '
        'ServicesTab
        '
        Me.ServicesTab.Controls.Add(Me.ButDrt)
        Me.ServicesTab.Controls.Add(Me.CBSElua)
        Me.ServicesTab.Controls.Add(Me.CbBDrt)
        Me.ServicesTab.Controls.Add(Me.ButDcmd)
        Me.ServicesTab.Controls.Add(Me.LbDrt)
        Me.ServicesTab.Controls.Add(Me.ButDmsi)
        Me.ServicesTab.Controls.Add(Me.Lbmsi)
        Me.ServicesTab.Controls.Add(Me.CBfcaclwf)
        Me.ServicesTab.Controls.Add(Me.CBdtm)
        Me.ServicesTab.Controls.Add(Me.CbBmsi)
        Me.ServicesTab.Controls.Add(Me.CbBdcmd)
        Me.ServicesTab.Controls.Add(Me.CBForceGuest)
        Me.ServicesTab.Controls.Add(Me.CBni)
        Me.ServicesTab.Controls.Add(Me.CBdc)
        Me.ServicesTab.Controls.Add(Me.CBnrch)
        Me.ServicesTab.Controls.Add(Me.CBncb)
        Me.ServicesTab.Controls.Add(Me.CBcrdoe)
        Me.ServicesTab.Controls.Add(Me.AutoRunCheck)
        Me.ServicesTab.Controls.Add(Me.CBnsct)
        Me.ServicesTab.Controls.Add(Me.CBwp)
        Me.ServicesTab.Controls.Add(Me.Lbcmd)
        Me.ServicesTab.Controls.Add(Me.CBefs)
        Me.ServicesTab.Controls.Add(Me.ProtectCheck)
        Me.ServicesTab.Controls.Add(Me.LLbdeltrack)
        Me.ServicesTab.Location = New System.Drawing.Point(4, 28)
        Me.ServicesTab.Name = "ButScrt1"
        Me.ServicesTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ServicesTab.Size = New System.Drawing.Size(567, 498)
        Me.ServicesTab.TabIndex = 0
        Me.ServicesTab.Text = "1"
        '
        'ToolsTab
        '
        Me.ToolsTab.Controls.Add(Me.GBautorun)
        Me.ToolsTab.Controls.Add(Me.CBuwl)
        Me.ToolsTab.Controls.Add(Me.CBdcp)
        Me.ToolsTab.Controls.Add(Me.Butshellex)
        Me.ToolsTab.Controls.Add(Me.CBnwk)
        Me.ToolsTab.Controls.Add(Me.CBeses)
        Me.ToolsTab.Controls.Add(Me.CBnwu)
        Me.ToolsTab.Controls.Add(Me.CBnncd)
        Me.ToolsTab.Controls.Add(Me.CBdpdc)
        Me.ToolsTab.Controls.Add(Me.CBnrf)
        Me.ToolsTab.Controls.Add(Me.CBndao)
        Me.ToolsTab.Controls.Add(Me.CBsm)
        Me.ToolsTab.Controls.Add(Me.CBnsd)
        Me.ToolsTab.Location = New System.Drawing.Point(4, 28)
        Me.ToolsTab.Name = "ButScrt2"
        Me.ToolsTab.Padding = New System.Windows.Forms.Padding(3)
        Me.ToolsTab.Size = New System.Drawing.Size(567, 498)
        Me.ToolsTab.TabIndex = 1
        Me.ToolsTab.Text = "2"
        '
        'GBautorun
        '
        Me.GBautorun.Controls.Add(Me.CBdcur)
        Me.GBautorun.Controls.Add(Me.CBdcuro)
        Me.GBautorun.Controls.Add(Me.HideCheck)
        Me.GBautorun.Controls.Add(Me.CBdlmr)
        Me.GBautorun.Location = New System.Drawing.Point(6, 290)
        Me.GBautorun.Name = "GBautorun"
        Me.GBautorun.Size = New System.Drawing.Size(549, 120)
        Me.GBautorun.TabIndex = 117
        Me.GBautorun.TabStop = False
        Me.GBautorun.Text = "Vô hiệu những chương trình 'tự chạy lúc khởi động' được đặt trong Registry #"
        '
        'CBdcur
        '
        Me.CBdcur.Checked = False
        Me.CBdcur.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdcur.Location = New System.Drawing.Point(8, 67)
        Me.CBdcur.Name = "CBdcur"
        Me.CBdcur.Size = New System.Drawing.Size(421, 20)
        Me.CBdcur.TabIndex = 119
        Me.CBdcur.Text = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
        Me.CBdcur.Values.ExtraText = ""
        Me.CBdcur.Values.Image = Nothing
        Me.CBdcur.Values.Text = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"
        '
        'CBdcuro
        '
        Me.CBdcuro.Checked = False
        Me.CBdcuro.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdcuro.Location = New System.Drawing.Point(8, 90)
        Me.CBdcuro.Name = "CBdcuro"
        Me.CBdcuro.Size = New System.Drawing.Size(449, 20)
        Me.CBdcuro.TabIndex = 120
        Me.CBdcuro.Text = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\RunOnce"
        Me.CBdcuro.Values.ExtraText = ""
        Me.CBdcuro.Values.Image = Nothing
        Me.CBdcuro.Values.Text = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\RunOnce"
        '
        'HideCheck
        '
        Me.HideCheck.Checked = False
        Me.HideCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.HideCheck.Location = New System.Drawing.Point(8, 44)
        Me.HideCheck.Name = "CBdlmro"
        Me.HideCheck.Size = New System.Drawing.Size(472, 20)
        Me.HideCheck.TabIndex = 118
        Me.HideCheck.Text = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce"
        Me.HideCheck.Values.ExtraText = ""
        Me.HideCheck.Values.Image = Nothing
        Me.HideCheck.Values.Text = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\RunOnce"
        '
        'CBdlmr
        '
        Me.CBdlmr.Checked = False
        Me.CBdlmr.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdlmr.Location = New System.Drawing.Point(8, 21)
        Me.CBdlmr.Name = "CBdlmr"
        Me.CBdlmr.Size = New System.Drawing.Size(444, 20)
        Me.CBdlmr.TabIndex = 117
        Me.CBdlmr.Text = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        Me.CBdlmr.Values.ExtraText = ""
        Me.CBdlmr.Values.Image = Nothing
        Me.CBdlmr.Values.Text = "HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Run"
        '
        'StartupTab
        '
        Me.ItemSource.SetRole(Me.StartupTab, 2)
        Me.StartupTab.Controls.Add(Me.Butfccp)
        Me.StartupTab.Controls.Add(Me.LbCPStyle)
        Me.StartupTab.Controls.Add(Me.CBncp)
        Me.StartupTab.Controls.Add(Me.CbBfccp)
        Me.StartupTab.Controls.Add(Me.CBnfa)
        Me.StartupTab.Controls.Add(Me.CBnpmc)
        Me.StartupTab.Controls.Add(Me.CBnst)
        Me.StartupTab.Controls.Add(Me.CBnfo)
        Me.StartupTab.Controls.Add(Me.OptionsGroup)
        Me.StartupTab.Location = New System.Drawing.Point(4, 28)
        Me.StartupTab.Name = "ButCP1"
        Me.StartupTab.Padding = New System.Windows.Forms.Padding(3)
        Me.StartupTab.Size = New System.Drawing.Size(567, 498)
        Me.StartupTab.TabIndex = 2
        Me.StartupTab.Text = "Panel Điều khiển 1"
        '
        'Butfccp
        '
        Me.ItemSource.SetGroup(Me.Butfccp, 3)
        Me.ItemSource.SetRole(Me.Butfccp, 2)
        Me.FolderBrowser.SetTextId(Me.Butfccp, Localization.CommonText.Apply)
        Me.FolderBrowser.SetShowText(Me.Butfccp, False)
        Me.Butfccp.Location = New System.Drawing.Point(497, 30)
        Me.Butfccp.Name = "Butfccp"
        Me.Butfccp.Size = New System.Drawing.Size(24, 24)
        Me.Butfccp.TabIndex = 95
        Me.Butfccp.Values.ExtraText = ""
        Me.Butfccp.Values.Image = Nothing
        Me.Butfccp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butfccp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butfccp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butfccp.Values.Text = ""
        '
        'DriversTab
        '
        Me.DriversTab.Controls.Add(Me.GBss)
        Me.DriversTab.Controls.Add(Me.GBdisplay)
        Me.DriversTab.Controls.Add(Me.GBprinter)
        Me.DriversTab.Controls.Add(Me.GBaddremove)
        Me.DriversTab.Location = New System.Drawing.Point(4, 28)
        Me.DriversTab.Name = "ButCP2"
        Me.DriversTab.Padding = New System.Windows.Forms.Padding(3)
        Me.DriversTab.Size = New System.Drawing.Size(567, 498)
        Me.DriversTab.TabIndex = 3
        Me.DriversTab.Text = "Panel Điều khiển 2"
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.GBrr)
        Me.GeneralTab.Controls.Add(Me.GBdr)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 28)
        Me.GeneralTab.Name = "ButApp"
        Me.GeneralTab.Padding = New System.Windows.Forms.Padding(3)
        Me.GeneralTab.Size = New System.Drawing.Size(567, 498)
        Me.GeneralTab.TabIndex = 4
        Me.GeneralTab.Text = "Các chương trình"
        '
        'LogTab
        '
        Me.LogTab.Controls.Add(Me.GBnvodr)
        Me.LogTab.Controls.Add(Me.GBndr)
        Me.LogTab.Location = New System.Drawing.Point(4, 28)
        Me.LogTab.Name = "ButDrive"
        Me.LogTab.Padding = New System.Windows.Forms.Padding(3)
        Me.LogTab.Size = New System.Drawing.Size(567, 498)
        Me.LogTab.TabIndex = 5
        Me.LogTab.Text = "Drive"
        '
        'AdvancedTab
        '
        Me.AdvancedTab.Controls.Add(Me.ModeCombo)
        Me.AdvancedTab.Controls.Add(Me.CBfado)
        Me.AdvancedTab.Controls.Add(Me.Butadw)
        Me.AdvancedTab.Controls.Add(Me.CBnadc)
        Me.AdvancedTab.Controls.Add(Me.Butadwsl)
        Me.AdvancedTab.Controls.Add(Me.CBadnc)
        Me.AdvancedTab.Controls.Add(Me.TBadw)
        Me.AdvancedTab.Controls.Add(Me.CBadnac)
        Me.AdvancedTab.Controls.Add(Me.Lbadw)
        Me.AdvancedTab.Controls.Add(Me.SilentCheck)
        Me.AdvancedTab.Controls.Add(Me.CBadnhw)
        Me.AdvancedTab.Controls.Add(Me.CBnad)
        Me.AdvancedTab.Controls.Add(Me.CBadncc)
        Me.AdvancedTab.Controls.Add(Me.CBadnec)
        Me.AdvancedTab.Location = New System.Drawing.Point(4, 28)
        Me.AdvancedTab.Name = "ButAD"
        Me.AdvancedTab.Padding = New System.Windows.Forms.Padding(3)
        Me.AdvancedTab.Size = New System.Drawing.Size(567, 498)
        Me.AdvancedTab.TabIndex = 6
        Me.AdvancedTab.Text = "Active Desktop"
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "*.exe|*.exe"
        '
        'ContainerPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.MainTabs)
        Me.Name = "PanelSecurity"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.GBss.ResumeLayout(False)
        Me.GBss.PerformLayout()
        CType(Me.NUDssgp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBprinter.ResumeLayout(False)
        Me.GBprinter.PerformLayout()
        Me.GBdisplay.ResumeLayout(False)
        Me.GBdisplay.PerformLayout()
        Me.GBaddremove.ResumeLayout(False)
        Me.GBaddremove.PerformLayout()
        Me.OptionsGroup.ResumeLayout(False)
        Me.GBnvodr.ResumeLayout(False)
        Me.GBndr.ResumeLayout(False)
        Me.GBrr.ResumeLayout(False)
        Me.GBrr.PerformLayout()
        Me.GBdr.ResumeLayout(False)
        Me.GBdr.PerformLayout()
        Me.MainTabs.ResumeLayout(False)
        Me.ServicesTab.ResumeLayout(False)
        Me.ServicesTab.PerformLayout()
        Me.ToolsTab.ResumeLayout(False)
        Me.ToolsTab.PerformLayout()
        Me.GBautorun.ResumeLayout(False)
        Me.GBautorun.PerformLayout()
        Me.StartupTab.ResumeLayout(False)
        Me.StartupTab.PerformLayout()
        Me.DriversTab.ResumeLayout(False)
        Me.GeneralTab.ResumeLayout(False)
        Me.LogTab.ResumeLayout(False)
        Me.AdvancedTab.ResumeLayout(False)
        Me.AdvancedTab.PerformLayout()
        CType(Me.FolderBrowser, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CBndao As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnfa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBarp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butsl1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CbBdcmd As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents CBafwu As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnfo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents LbDrt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBndp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnadc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnpmc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnrch As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdpdc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Lbadw As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButDrt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CbBfccp As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents GBrr As System.Windows.Forms.GroupBox
    Friend WithEvents ButCPall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NUDssgp As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbCPStyle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBfcaclwf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CbBmsi As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Butfccp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBautorun As System.Windows.Forms.GroupBox
    Friend WithEvents CBuwl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBafd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GBaddremove As System.Windows.Forms.GroupBox
    Friend WithEvents CBSElua As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnca As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdtm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBncc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBni As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnst As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBwp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBefs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnwu As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdlmr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GBss As System.Windows.Forms.GroupBox
    Friend WithEvents CBarpa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBndcpl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBncb As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBForceGuest As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBfado As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdcuro As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBadnec As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBadnhw As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FirstButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ModeCombo As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents StatusLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents FirstCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBadnc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBanp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBspad As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnrf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents LLbdeltrack As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents CBnckni As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBndap As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsi As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnwk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnncd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBncp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBarwc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBndsp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnap As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butadw As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBssa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBndssp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdcur As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsct As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnad As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Lbmsi As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBadncc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnvsc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GBdr As System.Windows.Forms.GroupBox
    Friend WithEvents Butshellex As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButOK1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButDmsi As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButHideDrive As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butiv1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LV1 As Global.c.c.SettingsListView
    Friend WithEvents CHLVrr As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHLVcp1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LVb As System.Windows.Forms.ImageList
    Friend WithEvents CbBDrt As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents GBprinter As System.Windows.Forms.GroupBox
    Friend WithEvents LVrr As Global.c.c.SettingsListView
    Friend WithEvents ButDelete2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButOpen1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butssgp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButAdd1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBdisplay As System.Windows.Forms.GroupBox
    Friend WithEvents LV2 As Global.c.c.SettingsListView
    Friend WithEvents ButAdd2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButDcmd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butiv2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butdsl1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBndr As System.Windows.Forms.GroupBox
    Friend WithEvents RefreshButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents ButCPdel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBdcp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butdsl2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LVdr As Global.c.c.SettingsListView
    Friend WithEvents CHLVcp2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButRename2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butsl2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBnvodr As System.Windows.Forms.GroupBox
    Friend WithEvents ApplyButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CountLabel As System.Windows.Forms.Label
    Friend WithEvents Butssis As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBeses As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ButCPrun As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LVcp As Global.c.c.SettingsListView
    Friend WithEvents CHLVdr As System.Windows.Forms.ColumnHeader
    Friend WithEvents ButCPnone As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButOK2 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CbBssis As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents ButRename1 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butadwsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBadw As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbcmd As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBafn As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBcrdoe As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBntt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBadnac As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBsm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBrr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBndbp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents MainTabs As Global.c.c.PolicyTabControl
    Friend WithEvents LogTab As System.Windows.Forms.TabPage
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ProtectCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HideCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SilentCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents AutoRunCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ServicesTab As System.Windows.Forms.TabPage
    Friend WithEvents ScanButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents StartupTab As System.Windows.Forms.TabPage
    Friend WithEvents DriversTab As System.Windows.Forms.TabPage
    Friend WithEvents ToolsTab As System.Windows.Forms.TabPage
    Friend WithEvents AdvancedTab As System.Windows.Forms.TabPage
    Friend WithEvents ItemSource As Global.c.c.ContainerPanel
    Friend WithEvents FolderBrowser As Global.c.c.ActionPanel
    Friend WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog

End Class
End Namespace
