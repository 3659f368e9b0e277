<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ComponentHost
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer

    Friend WithEvents GBmmc As System.Windows.Forms.GroupBox
    Friend WithEvents Butmmcdsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butmmcsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LVmmc As CheckedListView
    Friend WithEvents CH_Name As System.Windows.Forms.ColumnHeader
    Friend WithEvents LVmmcImageList As System.Windows.Forms.ImageList
    Friend WithEvents ButSp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butspsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBsp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbsp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GBwfp As System.Windows.Forms.GroupBox
    Friend WithEvents NUDSfcQuota As System.Windows.Forms.NumericUpDown
    Friend WithEvents CbBSfcScan As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents LLbscannow As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents ButSfcScan As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butsfcq As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butrestore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butpatch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Lbpatch As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Butdllcdopen As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBhelp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butdllcd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Lbsfcq As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBdllcd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butdllcdsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Lbdllcd As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBsfcsp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBsfcd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents GBtemp As System.Windows.Forms.GroupBox
    Friend WithEvents GBtempsys As System.Windows.Forms.GroupBox
    Friend WithEvents TBtemp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Buttmpsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Buttempsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBtmp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbtemp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GBtempuser As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBtmpuser As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBtempuser As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Buttempuser As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Buttmpuser As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Buttemprt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Buttempok As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBpf As System.Windows.Forms.GroupBox
    Friend WithEvents ButCmf As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBcmd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butpfd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butcmd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBpfd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButPgf As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GBsysfile As System.Windows.Forms.GroupBox
    Friend WithEvents Lbshell As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBshell As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBuihost As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butshellsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butuihostsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButShell As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButGina As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButUihost As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butexsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Lbuihost As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBginadll As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbginadll As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Butdwc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBcmdfs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Buthwc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butwcs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBallpath As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Buti386 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBi386 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butrecoveryconsole As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Lbwrc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbwc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBFs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TBfs As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents GBct As System.Windows.Forms.GroupBox
    Friend WithEvents NUDfsc As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbfsc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBfso As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PB3 As System.Windows.Forms.PictureBox
    Friend WithEvents PB2 As System.Windows.Forms.PictureBox
    Friend WithEvents PB1 As System.Windows.Forms.PictureBox
    Friend WithEvents CbBfst As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents CB5 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CB4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TB5 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TB4 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CB3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CB2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CB1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TB3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TB2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TB1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbsb As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButStartButUndo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButStartButOk As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ActionBar1 As ActionBar
    Friend WithEvents TC As MainTabControl
    Friend WithEvents ButWFP As System.Windows.Forms.TabPage
    Friend WithEvents ButCT As System.Windows.Forms.TabPage
    Friend WithEvents Lbct As System.Windows.Forms.Label
    Friend WithEvents ButSB As System.Windows.Forms.TabPage
    Friend WithEvents ButMMC As System.Windows.Forms.TabPage
    Friend WithEvents ButPath As System.Windows.Forms.TabPage
    Friend WithEvents ButMisc As System.Windows.Forms.TabPage
    Friend WithEvents BannerControl1 As BannerControl
    Friend WithEvents ContentPanel1 As ContentPanel2

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComponentHost))
        Me.GBmmc = New System.Windows.Forms.GroupBox
        Me.Butmmcdsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butmmcsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LVmmc = New CheckedListView
        Me.CH_Name = New System.Windows.Forms.ColumnHeader
        Me.LVmmcImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButSp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butspsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBsp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbsp = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GBwfp = New System.Windows.Forms.GroupBox
        Me.NUDSfcQuota = New System.Windows.Forms.NumericUpDown
        Me.CbBSfcScan = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.LLbscannow = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.ButSfcScan = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butsfcq = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butrestore = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butpatch = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbpatch = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Butdllcdopen = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBhelp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butdllcd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbsfcq = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBdllcd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butdllcdsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbdllcd = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBsfcsp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBsfcd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.GBtemp = New System.Windows.Forms.GroupBox
        Me.GBtempsys = New System.Windows.Forms.GroupBox
        Me.TBtemp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Buttmpsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Buttempsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBtmp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbtemp = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GBtempuser = New System.Windows.Forms.GroupBox
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBtmpuser = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBtempuser = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Buttempuser = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Buttmpuser = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Buttemprt = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Buttempok = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBpf = New System.Windows.Forms.GroupBox
        Me.ButCmf = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBcmd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butpfd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butcmd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBpfd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButPgf = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GBsysfile = New System.Windows.Forms.GroupBox
        Me.Lbshell = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBshell = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBuihost = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butshellsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butuihostsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButShell = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButGina = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButUihost = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butexsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbuihost = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBginadll = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbginadll = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Butdwc = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBcmdfs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Buthwc = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butwcs = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBallpath = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Buti386 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBi386 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butrecoveryconsole = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbwrc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbwc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBFs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBfs = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GBct = New System.Windows.Forms.GroupBox
        Me.NUDfsc = New System.Windows.Forms.NumericUpDown
        Me.Lbfsc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBfso = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.PB3 = New System.Windows.Forms.PictureBox
        Me.PB2 = New System.Windows.Forms.PictureBox
        Me.PB1 = New System.Windows.Forms.PictureBox
        Me.CbBfst = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CB5 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CB4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TB5 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TB4 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CB3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CB2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CB1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TB3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TB2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TB1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbsb = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButStartButUndo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButStartButOk = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ActionBar1 = New ActionBar
        Me.TC = New MainTabControl
        Me.ButWFP = New System.Windows.Forms.TabPage
        Me.ButCT = New System.Windows.Forms.TabPage
        Me.Lbct = New System.Windows.Forms.Label
        Me.ButSB = New System.Windows.Forms.TabPage
        Me.ButMMC = New System.Windows.Forms.TabPage
        Me.ButPath = New System.Windows.Forms.TabPage
        Me.ButMisc = New System.Windows.Forms.TabPage
        Me.BannerControl1 = New BannerControl
        Me.ContentPanel1 = New ContentPanel2
        Me.GBmmc.SuspendLayout()
        Me.GBwfp.SuspendLayout()
        CType(Me.NUDSfcQuota, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBtemp.SuspendLayout()
        Me.GBtempsys.SuspendLayout()
        Me.GBtempuser.SuspendLayout()
        Me.GBpf.SuspendLayout()
        Me.GBsysfile.SuspendLayout()
        Me.GBct.SuspendLayout()
        CType(Me.NUDfsc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC.SuspendLayout()
        Me.ButWFP.SuspendLayout()
        Me.ButCT.SuspendLayout()
        Me.ButSB.SuspendLayout()
        Me.ButMMC.SuspendLayout()
        Me.ButPath.SuspendLayout()
        Me.ButMisc.SuspendLayout()
        CType(Me.BannerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBmmc
        '
        Me.GBmmc.Controls.Add(Me.Butmmcdsl)
        Me.GBmmc.Controls.Add(Me.Butmmcsl)
        Me.GBmmc.Controls.Add(Me.LVmmc)
        Me.GBmmc.Location = New System.Drawing.Point(6, 6)
        Me.GBmmc.Name = "GBmmc"
        Me.GBmmc.Size = New System.Drawing.Size(548, 459)
        Me.GBmmc.TabIndex = 12
        Me.GBmmc.TabStop = False
        Me.GBmmc.Text = "Microsoft Management Console (MMC) Snap-ins"
        '
        'Butmmcdsl
        '
        Me.BannerControl1.SetCommandText(Me.Butmmcdsl, ResourceKeys.CommonText.DeselectAll)
        Me.Butmmcdsl.Location = New System.Drawing.Point(279, 429)
        Me.Butmmcdsl.Name = "Butmmcdsl"
        Me.Butmmcdsl.Size = New System.Drawing.Size(100, 24)
        Me.Butmmcdsl.TabIndex = 72
        Me.Butmmcdsl.Text = "Bỏ hết"
        Me.Butmmcdsl.Values.ExtraText = ""
        Me.Butmmcdsl.Values.Image = Nothing
        Me.Butmmcdsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butmmcdsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butmmcdsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butmmcdsl.Values.Text = "Bỏ hết"
        '
        'Butmmcsl
        '
        Me.BannerControl1.SetCommandText(Me.Butmmcsl, ResourceKeys.CommonText.SelectAll)
        Me.Butmmcsl.Location = New System.Drawing.Point(173, 429)
        Me.Butmmcsl.Name = "Butmmcsl"
        Me.Butmmcsl.Size = New System.Drawing.Size(100, 24)
        Me.Butmmcsl.TabIndex = 71
        Me.Butmmcsl.Text = "Chọn hết"
        Me.Butmmcsl.Values.ExtraText = ""
        Me.Butmmcsl.Values.Image = Nothing
        Me.Butmmcsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butmmcsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butmmcsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butmmcsl.Values.Text = "Chọn hết"
        '
        'LVmmc
        '
        Me.LVmmc.CheckBoxes = True
        Me.LVmmc.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH_Name})
        Me.LVmmc.Dock = System.Windows.Forms.DockStyle.Top
        Me.LVmmc.FullRowSelect = True
        Me.LVmmc.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVmmc.HideSelection = False
        Me.LVmmc.Location = New System.Drawing.Point(3, 16)
        Me.LVmmc.Name = "LVmmc"
        Me.LVmmc.Size = New System.Drawing.Size(542, 407)
        Me.LVmmc.SmallImageList = Me.LVmmcImageList
        Me.LVmmc.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LVmmc.TabIndex = 0
        Me.LVmmc.UseCompatibleStateImageBehavior = False
        Me.LVmmc.View = System.Windows.Forms.View.Details
        '
        'CH_Name
        '
        Me.CH_Name.Width = 470
        '
        'LVmmcImageList
        '
        Me.LVmmcImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LVmmcImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.LVmmcImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ButSp
        '
        Me.BannerControl1.SetCommandText(Me.ButSp, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButSp, False)
        Me.ButSp.Location = New System.Drawing.Point(347, 32)
        Me.ButSp.Name = "ButSp"
        Me.ButSp.Size = New System.Drawing.Size(24, 24)
        Me.ButSp.TabIndex = 116
        Me.ButSp.Values.ExtraText = ""
        Me.ButSp.Values.Image = Nothing
        Me.ButSp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSp.Values.Text = ""
        '
        'Butspsl
        '
        Me.BannerControl1.SetCommandText(Me.Butspsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butspsl, False)
        Me.Butspsl.Location = New System.Drawing.Point(317, 32)
        Me.Butspsl.Name = "Butspsl"
        Me.Butspsl.Size = New System.Drawing.Size(24, 24)
        Me.Butspsl.TabIndex = 115
        Me.Butspsl.Values.ExtraText = ""
        Me.Butspsl.Values.Image = Nothing
        Me.Butspsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butspsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butspsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butspsl.Values.Text = ""
        '
        'TBsp
        '
        Me.TBsp.Location = New System.Drawing.Point(11, 34)
        Me.TBsp.Name = "TBsp"
        Me.TBsp.Size = New System.Drawing.Size(300, 22)
        Me.TBsp.TabIndex = 114
        '
        'Lbsp
        '
        Me.Lbsp.Location = New System.Drawing.Point(6, 8)
        Me.Lbsp.Name = "Lbsp"
        Me.Lbsp.Size = New System.Drawing.Size(261, 20)
        Me.Lbsp.TabIndex = 113
        Me.Lbsp.Text = "Thư mục đựng những tập tin cài đặt Windows"
        Me.Lbsp.Values.ExtraText = ""
        Me.Lbsp.Values.Image = Nothing
        Me.Lbsp.Values.Text = "Thư mục đựng những tập tin cài đặt Windows"
        '
        'GBwfp
        '
        Me.GBwfp.Controls.Add(Me.NUDSfcQuota)
        Me.GBwfp.Controls.Add(Me.CbBSfcScan)
        Me.GBwfp.Controls.Add(Me.LLbscannow)
        Me.GBwfp.Controls.Add(Me.ButSfcScan)
        Me.GBwfp.Controls.Add(Me.Butsfcq)
        Me.GBwfp.Controls.Add(Me.Butrestore)
        Me.GBwfp.Controls.Add(Me.Butpatch)
        Me.GBwfp.Controls.Add(Me.Lbpatch)
        Me.GBwfp.Controls.Add(Me.Butdllcdopen)
        Me.GBwfp.Controls.Add(Me.TBhelp)
        Me.GBwfp.Controls.Add(Me.Butdllcd)
        Me.GBwfp.Controls.Add(Me.Lbsfcq)
        Me.GBwfp.Controls.Add(Me.TBdllcd)
        Me.GBwfp.Controls.Add(Me.Butdllcdsl)
        Me.GBwfp.Controls.Add(Me.Lbdllcd)
        Me.GBwfp.Controls.Add(Me.CBsfcsp)
        Me.GBwfp.Controls.Add(Me.CBsfcd)
        Me.GBwfp.Location = New System.Drawing.Point(6, 62)
        Me.GBwfp.Name = "GBwfp"
        Me.GBwfp.Size = New System.Drawing.Size(549, 407)
        Me.GBwfp.TabIndex = 112
        Me.GBwfp.TabStop = False
        Me.GBwfp.Text = "Windows File Protection ( WFP )"
        '
        'NUDSfcQuota
        '
        Me.ContentPanel1.SetGroup(Me.NUDSfcQuota, 3)
        Me.ContentPanel1.SetGroupIndex(Me.NUDSfcQuota, 1)
        Me.NUDSfcQuota.Location = New System.Drawing.Point(405, 163)
        Me.NUDSfcQuota.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDSfcQuota.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NUDSfcQuota.Name = "NUDSfcQuota"
        Me.NUDSfcQuota.Size = New System.Drawing.Size(100, 20)
        Me.NUDSfcQuota.TabIndex = 133
        Me.NUDSfcQuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CbBSfcScan
        '
        Me.CbBSfcScan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBSfcScan.DropDownWidth = 200
        Me.CbBSfcScan.FormattingEnabled = False
        Me.CbBSfcScan.ItemHeight = 15
        Me.CbBSfcScan.Items.AddRange(New Object() {"Không kiểm tra lúc khởi đông", "Kiểm tra mỗi lần khởi động", "Kiểm tra chỉ 1 lần khởi động tới"})
        Me.CbBSfcScan.Location = New System.Drawing.Point(11, 45)
        Me.CbBSfcScan.Name = "CbBSfcScan"
        Me.CbBSfcScan.Size = New System.Drawing.Size(200, 23)
        Me.CbBSfcScan.TabIndex = 132
        '
        'LLbscannow
        '
        Me.BannerControl1.SetCommandText(Me.LLbscannow, ResourceKeys.CommonText.Run)
        Me.BannerControl1.SetShowText(Me.LLbscannow, False)
        Me.LLbscannow.Location = New System.Drawing.Point(10, 79)
        Me.LLbscannow.Name = "LLbscannow"
        Me.LLbscannow.Size = New System.Drawing.Size(276, 20)
        Me.LLbscannow.TabIndex = 131
        Me.LLbscannow.Text = "Kiểm tra ngay bây giờ nếu WFP đang được dùng"
        Me.LLbscannow.Values.ExtraText = ""
        Me.LLbscannow.Values.Image = Nothing
        Me.LLbscannow.Values.Text = "Kiểm tra ngay bây giờ nếu WFP đang được dùng"
        '
        'ButSfcScan
        '
        Me.BannerControl1.SetCommandText(Me.ButSfcScan, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButSfcScan, False)
        Me.ButSfcScan.Location = New System.Drawing.Point(217, 43)
        Me.ButSfcScan.Name = "ButSfcScan"
        Me.ButSfcScan.Size = New System.Drawing.Size(24, 24)
        Me.ButSfcScan.TabIndex = 119
        Me.ButSfcScan.Values.ExtraText = ""
        Me.ButSfcScan.Values.Image = Nothing
        Me.ButSfcScan.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSfcScan.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSfcScan.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSfcScan.Values.Text = ""
        '
        'Butsfcq
        '
        Me.ContentPanel1.SetGroup(Me.Butsfcq, 3)
        Me.ContentPanel1.SetGroupIndex(Me.Butsfcq, 2)
        Me.BannerControl1.SetCommandText(Me.Butsfcq, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.Butsfcq, False)
        Me.Butsfcq.Location = New System.Drawing.Point(511, 161)
        Me.Butsfcq.Name = "Butsfcq"
        Me.Butsfcq.Size = New System.Drawing.Size(24, 24)
        Me.Butsfcq.TabIndex = 117
        Me.Butsfcq.Values.ExtraText = ""
        Me.Butsfcq.Values.Image = Nothing
        Me.Butsfcq.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsfcq.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsfcq.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsfcq.Values.Text = ""
        '
        'Butrestore
        '
        Me.BannerControl1.SetCommandText(Me.Butrestore, ResourceKeys.CommonText.Restore)
        Me.Butrestore.Location = New System.Drawing.Point(275, 233)
        Me.Butrestore.Name = "Butrestore"
        Me.ActionBar1.SetRequirement(Me.Butrestore, ActionKind.RequiresAdmin)
        Me.Butrestore.Size = New System.Drawing.Size(100, 24)
        Me.Butrestore.TabIndex = 128
        Me.Butrestore.Tag = ActionKind.RequiresRestart
        Me.Butrestore.Text = "Phục hồi"
        Me.Butrestore.Values.ExtraText = ""
        Me.Butrestore.Values.Image = Nothing
        Me.Butrestore.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butrestore.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butrestore.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butrestore.Values.Text = "Phục hồi"
        '
        'Butpatch
        '
        Me.BannerControl1.SetCommandText(Me.Butpatch, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.Butpatch, False)
        Me.Butpatch.Location = New System.Drawing.Point(169, 233)
        Me.Butpatch.Name = "Butpatch"
        Me.ActionBar1.SetRequirement(Me.Butpatch, ActionKind.RequiresAdmin)
        Me.Butpatch.Size = New System.Drawing.Size(100, 24)
        Me.Butpatch.TabIndex = 127
        Me.Butpatch.Tag = ActionKind.RequiresRestart
        Me.Butpatch.Text = "Patch"
        Me.Butpatch.Values.ExtraText = ""
        Me.Butpatch.Values.Image = Nothing
        Me.Butpatch.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butpatch.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butpatch.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butpatch.Values.Text = "Patch"
        '
        'Lbpatch
        '
        Me.Lbpatch.Location = New System.Drawing.Point(194, 207)
        Me.Lbpatch.Name = "Lbpatch"
        Me.Lbpatch.Size = New System.Drawing.Size(137, 20)
        Me.Lbpatch.TabIndex = 126
        Me.Lbpatch.Text = "Patch tập tin 'sfc_os.dll'"
        Me.Lbpatch.Values.ExtraText = ""
        Me.Lbpatch.Values.Image = Nothing
        Me.Lbpatch.Values.Text = "Patch tập tin 'sfc_os.dll'"
        '
        'Butdllcdopen
        '
        Me.ContentPanel1.SetGroup(Me.Butdllcdopen, 2)
        Me.ContentPanel1.SetGroupIndex(Me.Butdllcdopen, 4)
        Me.BannerControl1.SetCommandText(Me.Butdllcdopen, ResourceKeys.CommonText.OpenFolder)
        Me.BannerControl1.SetShowText(Me.Butdllcdopen, False)
        Me.Butdllcdopen.Location = New System.Drawing.Point(441, 128)
        Me.Butdllcdopen.Name = "Butdllcdopen"
        Me.Butdllcdopen.Size = New System.Drawing.Size(24, 24)
        Me.Butdllcdopen.TabIndex = 125
        Me.Butdllcdopen.Values.ExtraText = ""
        Me.Butdllcdopen.Values.Image = Nothing
        Me.Butdllcdopen.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdllcdopen.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdllcdopen.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdllcdopen.Values.Text = ""
        '
        'TBhelp
        '
        Me.TBhelp.BackColor = System.Drawing.SystemColors.Window
        Me.TBhelp.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TBhelp.Location = New System.Drawing.Point(3, 275)
        Me.TBhelp.Multiline = True
        Me.TBhelp.Name = "TBhelp"
        Me.TBhelp.ReadOnly = True
        Me.TBhelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBhelp.Size = New System.Drawing.Size(543, 129)
        Me.TBhelp.TabIndex = 124
        Me.TBhelp.Text = resources.GetString("TBhelp.Text")
        '
        'Butdllcd
        '
        Me.ContentPanel1.SetGroup(Me.Butdllcd, 2)
        Me.ContentPanel1.SetGroupIndex(Me.Butdllcd, 3)
        Me.BannerControl1.SetCommandText(Me.Butdllcd, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.Butdllcd, False)
        Me.Butdllcd.Location = New System.Drawing.Point(411, 128)
        Me.Butdllcd.Name = "Butdllcd"
        Me.Butdllcd.Size = New System.Drawing.Size(24, 24)
        Me.Butdllcd.TabIndex = 118
        Me.Butdllcd.Values.ExtraText = ""
        Me.Butdllcd.Values.Image = Nothing
        Me.Butdllcd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdllcd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdllcd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdllcd.Values.Text = ""
        '
        'Lbsfcq
        '
        Me.ContentPanel1.SetGroup(Me.Lbsfcq, 3)
        Me.Lbsfcq.Location = New System.Drawing.Point(5, 163)
        Me.Lbsfcq.Name = "Lbsfcq"
        Me.Lbsfcq.Size = New System.Drawing.Size(394, 20)
        Me.Lbsfcq.TabIndex = 101
        Me.Lbsfcq.Text = "Kích thước thư mục DLLCache ( MB , -1 = không giới hạn = mặc định )"
        Me.Lbsfcq.Values.ExtraText = ""
        Me.Lbsfcq.Values.Image = Nothing
        Me.Lbsfcq.Values.Text = "Kích thước thư mục DLLCache ( MB , -1 = không giới hạn = mặc định )"
        '
        'TBdllcd
        '
        Me.ContentPanel1.SetGroup(Me.TBdllcd, 2)
        Me.ContentPanel1.SetGroupIndex(Me.TBdllcd, 1)
        Me.TBdllcd.Location = New System.Drawing.Point(125, 129)
        Me.TBdllcd.Name = "TBdllcd"
        Me.TBdllcd.Size = New System.Drawing.Size(250, 22)
        Me.TBdllcd.TabIndex = 99
        '
        'Butdllcdsl
        '
        Me.ContentPanel1.SetGroup(Me.Butdllcdsl, 2)
        Me.ContentPanel1.SetGroupIndex(Me.Butdllcdsl, 2)
        Me.BannerControl1.SetCommandText(Me.Butdllcdsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butdllcdsl, False)
        Me.Butdllcdsl.Location = New System.Drawing.Point(381, 128)
        Me.Butdllcdsl.Name = "Butdllcdsl"
        Me.Butdllcdsl.Size = New System.Drawing.Size(24, 24)
        Me.Butdllcdsl.TabIndex = 100
        Me.Butdllcdsl.Values.ExtraText = ""
        Me.Butdllcdsl.Values.Image = Nothing
        Me.Butdllcdsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdllcdsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdllcdsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdllcdsl.Values.Text = ""
        '
        'Lbdllcd
        '
        Me.ContentPanel1.SetGroup(Me.Lbdllcd, 2)
        Me.Lbdllcd.Location = New System.Drawing.Point(4, 131)
        Me.Lbdllcd.Name = "Lbdllcd"
        Me.Lbdllcd.Size = New System.Drawing.Size(115, 20)
        Me.Lbdllcd.TabIndex = 22
        Me.Lbdllcd.Text = "Thư mục DLLCache"
        Me.Lbdllcd.Values.ExtraText = ""
        Me.Lbdllcd.Values.Image = Nothing
        Me.Lbdllcd.Values.Text = "Thư mục DLLCache"
        '
        'CBsfcsp
        '
        Me.CBsfcsp.Checked = False
        Me.CBsfcsp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBsfcsp.Location = New System.Drawing.Point(11, 104)
        Me.CBsfcsp.Name = "CBsfcsp"
        Me.CBsfcsp.Size = New System.Drawing.Size(205, 20)
        Me.CBsfcsp.TabIndex = 21
        Me.CBsfcsp.Text = "Hiện hộp thoại trong lúc kiểm tra"
        Me.CBsfcsp.Values.ExtraText = ""
        Me.CBsfcsp.Values.Image = Nothing
        Me.CBsfcsp.Values.Text = "Hiện hộp thoại trong lúc kiểm tra"
        '
        'CBsfcd
        '
        Me.CBsfcd.Checked = False
        Me.CBsfcd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBsfcd.Location = New System.Drawing.Point(11, 19)
        Me.CBsfcd.Name = "CBsfcd"
        Me.CBsfcd.Size = New System.Drawing.Size(402, 20)
        Me.CBsfcd.TabIndex = 17
        Me.CBsfcd.Text = "Bỏ WFP , bạn cần 'Patch' tập tin 'sfc_os.dll' để setting này có tác dụng"
        Me.CBsfcd.Values.ExtraText = ""
        Me.CBsfcd.Values.Image = Nothing
        Me.CBsfcd.Values.Text = "Bỏ WFP , bạn cần 'Patch' tập tin 'sfc_os.dll' để setting này có tác dụng"
        '
        'GBtemp
        '
        Me.GBtemp.Controls.Add(Me.GBtempsys)
        Me.GBtemp.Controls.Add(Me.GBtempuser)
        Me.GBtemp.Controls.Add(Me.Buttemprt)
        Me.GBtemp.Controls.Add(Me.Buttempok)
        Me.GBtemp.Location = New System.Drawing.Point(6, 196)
        Me.GBtemp.Name = "GBtemp"
        Me.GBtemp.Size = New System.Drawing.Size(550, 180)
        Me.GBtemp.TabIndex = 92
        Me.GBtemp.TabStop = False
        Me.GBtemp.Text = "Thư mục tạm"
        '
        'GBtempsys
        '
        Me.GBtempsys.Controls.Add(Me.TBtemp)
        Me.GBtempsys.Controls.Add(Me.Buttmpsl)
        Me.GBtempsys.Controls.Add(Me.Buttempsl)
        Me.GBtempsys.Controls.Add(Me.TBtmp)
        Me.GBtempsys.Controls.Add(Me.Lbtemp)
        Me.GBtempsys.Location = New System.Drawing.Point(6, 18)
        Me.GBtempsys.Name = "GBtempsys"
        Me.GBtempsys.Size = New System.Drawing.Size(430, 75)
        Me.GBtempsys.TabIndex = 113
        Me.GBtempsys.TabStop = False
        Me.GBtempsys.Text = "System"
        '
        'TBtemp
        '
        Me.TBtemp.Location = New System.Drawing.Point(52, 19)
        Me.TBtemp.Name = "TBtemp"
        Me.TBtemp.Size = New System.Drawing.Size(340, 22)
        Me.TBtemp.TabIndex = 62
        '
        'Buttmpsl
        '
        Me.BannerControl1.SetCommandText(Me.Buttmpsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Buttmpsl, False)
        Me.Buttmpsl.Location = New System.Drawing.Point(399, 43)
        Me.Buttmpsl.Name = "Buttmpsl"
        Me.Buttmpsl.Size = New System.Drawing.Size(24, 24)
        Me.Buttmpsl.TabIndex = 65
        Me.Buttmpsl.Values.ExtraText = ""
        Me.Buttmpsl.Values.Image = Nothing
        Me.Buttmpsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttmpsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttmpsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttmpsl.Values.Text = ""
        '
        'Buttempsl
        '
        Me.BannerControl1.SetCommandText(Me.Buttempsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Buttempsl, False)
        Me.Buttempsl.Location = New System.Drawing.Point(398, 17)
        Me.Buttempsl.Name = "Buttempsl"
        Me.Buttempsl.Size = New System.Drawing.Size(24, 24)
        Me.Buttempsl.TabIndex = 63
        Me.Buttempsl.Values.ExtraText = ""
        Me.Buttempsl.Values.Image = Nothing
        Me.Buttempsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttempsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttempsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttempsl.Values.Text = ""
        '
        'TBtmp
        '
        Me.TBtmp.Location = New System.Drawing.Point(52, 45)
        Me.TBtmp.Name = "TBtmp"
        Me.TBtmp.Size = New System.Drawing.Size(340, 22)
        Me.TBtmp.TabIndex = 64
        '
        'Lbtemp
        '
        Me.Lbtemp.Location = New System.Drawing.Point(5, 15)
        Me.Lbtemp.Name = "Lbtemp"
        Me.Lbtemp.Size = New System.Drawing.Size(41, 52)
        Me.Lbtemp.TabIndex = 0
        Me.Lbtemp.Text = "TEMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TMP"
        Me.Lbtemp.Values.ExtraText = ""
        Me.Lbtemp.Values.Image = Nothing
        Me.Lbtemp.Values.Text = "TEMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TMP"
        '
        'GBtempuser
        '
        Me.GBtempuser.Controls.Add(Me.Label2)
        Me.GBtempuser.Controls.Add(Me.TBtmpuser)
        Me.GBtempuser.Controls.Add(Me.TBtempuser)
        Me.GBtempuser.Controls.Add(Me.Buttempuser)
        Me.GBtempuser.Controls.Add(Me.Buttmpuser)
        Me.GBtempuser.Location = New System.Drawing.Point(6, 99)
        Me.GBtempuser.Name = "GBtempuser"
        Me.GBtempuser.Size = New System.Drawing.Size(430, 75)
        Me.GBtempuser.TabIndex = 114
        Me.GBtempuser.TabStop = False
        Me.GBtempuser.Text = "User"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 52)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "TEMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TMP"
        Me.Label2.Values.ExtraText = ""
        Me.Label2.Values.Image = Nothing
        Me.Label2.Values.Text = "TEMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "TMP"
        '
        'TBtmpuser
        '
        Me.TBtmpuser.Location = New System.Drawing.Point(53, 45)
        Me.TBtmpuser.Name = "TBtmpuser"
        Me.TBtmpuser.Size = New System.Drawing.Size(340, 22)
        Me.TBtmpuser.TabIndex = 69
        '
        'TBtempuser
        '
        Me.TBtempuser.Location = New System.Drawing.Point(53, 19)
        Me.TBtempuser.Name = "TBtempuser"
        Me.TBtempuser.Size = New System.Drawing.Size(340, 22)
        Me.TBtempuser.TabIndex = 67
        '
        'Buttempuser
        '
        Me.BannerControl1.SetCommandText(Me.Buttempuser, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Buttempuser, False)
        Me.Buttempuser.Location = New System.Drawing.Point(399, 17)
        Me.Buttempuser.Name = "Buttempuser"
        Me.Buttempuser.Size = New System.Drawing.Size(24, 24)
        Me.Buttempuser.TabIndex = 68
        Me.Buttempuser.Values.ExtraText = ""
        Me.Buttempuser.Values.Image = Nothing
        Me.Buttempuser.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttempuser.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttempuser.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttempuser.Values.Text = ""
        '
        'Buttmpuser
        '
        Me.BannerControl1.SetCommandText(Me.Buttmpuser, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Buttmpuser, False)
        Me.Buttmpuser.Location = New System.Drawing.Point(400, 43)
        Me.Buttmpuser.Name = "Buttmpuser"
        Me.Buttmpuser.Size = New System.Drawing.Size(24, 24)
        Me.Buttmpuser.TabIndex = 70
        Me.Buttmpuser.Values.ExtraText = ""
        Me.Buttmpuser.Values.Image = Nothing
        Me.Buttmpuser.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttmpuser.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttmpuser.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttmpuser.Values.Text = ""
        '
        'Buttemprt
        '
        Me.BannerControl1.SetCommandText(Me.Buttemprt, ResourceKeys.CommonText.Restore)
        Me.BannerControl1.SetShowText(Me.Buttemprt, False)
        Me.Buttemprt.Location = New System.Drawing.Point(454, 93)
        Me.Buttemprt.Name = "Buttemprt"
        Me.Buttemprt.Size = New System.Drawing.Size(24, 24)
        Me.Buttemprt.TabIndex = 71
        Me.Buttemprt.Values.ExtraText = ""
        Me.Buttemprt.Values.Image = Nothing
        Me.Buttemprt.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttemprt.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttemprt.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttemprt.Values.Text = ""
        '
        'Buttempok
        '
        Me.BannerControl1.SetCommandText(Me.Buttempok, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.Buttempok, False)
        Me.Buttempok.Location = New System.Drawing.Point(454, 63)
        Me.Buttempok.Name = "Buttempok"
        Me.Buttempok.Size = New System.Drawing.Size(24, 24)
        Me.Buttempok.TabIndex = 66
        Me.Buttempok.Values.ExtraText = ""
        Me.Buttempok.Values.Image = Nothing
        Me.Buttempok.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttempok.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttempok.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttempok.Values.Text = ""
        '
        'GBpf
        '
        Me.GBpf.Controls.Add(Me.ButCmf)
        Me.GBpf.Controls.Add(Me.TBcmd)
        Me.GBpf.Controls.Add(Me.Butpfd)
        Me.GBpf.Controls.Add(Me.Butcmd)
        Me.GBpf.Controls.Add(Me.TBpfd)
        Me.GBpf.Controls.Add(Me.ButPgf)
        Me.GBpf.Controls.Add(Me.Label1)
        Me.GBpf.Location = New System.Drawing.Point(6, 382)
        Me.GBpf.Name = "GBpf"
        Me.GBpf.Size = New System.Drawing.Size(550, 75)
        Me.GBpf.TabIndex = 112
        Me.GBpf.TabStop = False
        '
        'ButCmf
        '
        Me.BannerControl1.SetCommandText(Me.ButCmf, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButCmf, False)
        Me.ButCmf.Location = New System.Drawing.Point(476, 43)
        Me.ButCmf.Name = "ButCmf"
        Me.ButCmf.Size = New System.Drawing.Size(24, 24)
        Me.ButCmf.TabIndex = 76
        Me.ButCmf.Values.ExtraText = ""
        Me.ButCmf.Values.Image = Nothing
        Me.ButCmf.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCmf.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCmf.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCmf.Values.Text = ""
        '
        'TBcmd
        '
        Me.TBcmd.Location = New System.Drawing.Point(100, 45)
        Me.TBcmd.Name = "TBcmd"
        Me.TBcmd.Size = New System.Drawing.Size(340, 22)
        Me.TBcmd.TabIndex = 74
        '
        'Butpfd
        '
        Me.BannerControl1.SetCommandText(Me.Butpfd, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butpfd, False)
        Me.Butpfd.Location = New System.Drawing.Point(446, 17)
        Me.Butpfd.Name = "Butpfd"
        Me.Butpfd.Size = New System.Drawing.Size(24, 24)
        Me.Butpfd.TabIndex = 73
        Me.Butpfd.Values.ExtraText = ""
        Me.Butpfd.Values.Image = Nothing
        Me.Butpfd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butpfd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butpfd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butpfd.Values.Text = ""
        '
        'Butcmd
        '
        Me.BannerControl1.SetCommandText(Me.Butcmd, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butcmd, False)
        Me.Butcmd.Location = New System.Drawing.Point(446, 43)
        Me.Butcmd.Name = "Butcmd"
        Me.Butcmd.Size = New System.Drawing.Size(24, 24)
        Me.Butcmd.TabIndex = 75
        Me.Butcmd.Values.ExtraText = ""
        Me.Butcmd.Values.Image = Nothing
        Me.Butcmd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcmd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcmd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcmd.Values.Text = ""
        '
        'TBpfd
        '
        Me.TBpfd.Location = New System.Drawing.Point(100, 19)
        Me.TBpfd.Name = "TBpfd"
        Me.TBpfd.Size = New System.Drawing.Size(340, 22)
        Me.TBpfd.TabIndex = 72
        '
        'ButPgf
        '
        Me.BannerControl1.SetCommandText(Me.ButPgf, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButPgf, False)
        Me.ButPgf.Location = New System.Drawing.Point(476, 17)
        Me.ButPgf.Name = "ButPgf"
        Me.ButPgf.Size = New System.Drawing.Size(24, 24)
        Me.ButPgf.TabIndex = 71
        Me.ButPgf.Values.ExtraText = ""
        Me.ButPgf.Values.Image = Nothing
        Me.ButPgf.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButPgf.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButPgf.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButPgf.Values.Text = ""
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 52)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Program Files" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Commo" & _
            "n Files"
        Me.Label1.Values.ExtraText = ""
        Me.Label1.Values.Image = Nothing
        Me.Label1.Values.Text = "Program Files" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Commo" & _
            "n Files"
        '
        'GBsysfile
        '
        Me.GBsysfile.Controls.Add(Me.Lbshell)
        Me.GBsysfile.Controls.Add(Me.TBshell)
        Me.GBsysfile.Controls.Add(Me.TBuihost)
        Me.GBsysfile.Controls.Add(Me.Butshellsl)
        Me.GBsysfile.Controls.Add(Me.Butuihostsl)
        Me.GBsysfile.Controls.Add(Me.ButShell)
        Me.GBsysfile.Controls.Add(Me.ButGina)
        Me.GBsysfile.Controls.Add(Me.ButUihost)
        Me.GBsysfile.Controls.Add(Me.Butexsl)
        Me.GBsysfile.Controls.Add(Me.Lbuihost)
        Me.GBsysfile.Controls.Add(Me.TBginadll)
        Me.GBsysfile.Controls.Add(Me.Lbginadll)
        Me.GBsysfile.Location = New System.Drawing.Point(6, 6)
        Me.GBsysfile.Name = "GBsysfile"
        Me.GBsysfile.Size = New System.Drawing.Size(550, 184)
        Me.GBsysfile.TabIndex = 111
        Me.GBsysfile.TabStop = False
        '
        'Lbshell
        '
        Me.Lbshell.Location = New System.Drawing.Point(12, 18)
        Me.Lbshell.Name = "Lbshell"
        Me.Lbshell.Size = New System.Drawing.Size(289, 20)
        Me.Lbshell.TabIndex = 94
        Me.Lbshell.Text = "Đổi SHELL ( đừng dùng nếu bạn chưa rõ về SHELL )"
        Me.Lbshell.Values.ExtraText = ""
        Me.Lbshell.Values.Image = Nothing
        Me.Lbshell.Values.Text = "Đổi SHELL ( đừng dùng nếu bạn chưa rõ về SHELL )"
        '
        'TBshell
        '
        Me.TBshell.Location = New System.Drawing.Point(54, 44)
        Me.TBshell.Name = "TBshell"
        Me.TBshell.Size = New System.Drawing.Size(350, 22)
        Me.TBshell.TabIndex = 96
        '
        'TBuihost
        '
        Me.TBuihost.Location = New System.Drawing.Point(54, 98)
        Me.TBuihost.Name = "TBuihost"
        Me.TBuihost.Size = New System.Drawing.Size(350, 22)
        Me.TBuihost.TabIndex = 95
        '
        'Butshellsl
        '
        Me.BannerControl1.SetCommandText(Me.Butshellsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butshellsl, False)
        Me.Butshellsl.Location = New System.Drawing.Point(410, 41)
        Me.Butshellsl.Name = "Butshellsl"
        Me.Butshellsl.Size = New System.Drawing.Size(24, 24)
        Me.Butshellsl.TabIndex = 98
        Me.Butshellsl.Values.ExtraText = ""
        Me.Butshellsl.Values.Image = Nothing
        Me.Butshellsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butshellsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butshellsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butshellsl.Values.Text = ""
        '
        'Butuihostsl
        '
        Me.BannerControl1.SetCommandText(Me.Butuihostsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butuihostsl, False)
        Me.Butuihostsl.Location = New System.Drawing.Point(410, 96)
        Me.Butuihostsl.Name = "Butuihostsl"
        Me.Butuihostsl.Size = New System.Drawing.Size(24, 24)
        Me.Butuihostsl.TabIndex = 97
        Me.Butuihostsl.Values.ExtraText = ""
        Me.Butuihostsl.Values.Image = Nothing
        Me.Butuihostsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butuihostsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butuihostsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butuihostsl.Values.Text = ""
        '
        'ButShell
        '
        Me.BannerControl1.SetCommandText(Me.ButShell, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButShell, False)
        Me.ButShell.Location = New System.Drawing.Point(440, 41)
        Me.ButShell.Name = "ButShell"
        Me.ButShell.Size = New System.Drawing.Size(24, 24)
        Me.ButShell.TabIndex = 100
        Me.ButShell.Values.ExtraText = ""
        Me.ButShell.Values.Image = Nothing
        Me.ButShell.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButShell.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButShell.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButShell.Values.Text = ""
        '
        'ButGina
        '
        Me.BannerControl1.SetCommandText(Me.ButGina, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButGina, False)
        Me.ButGina.Location = New System.Drawing.Point(440, 149)
        Me.ButGina.Name = "ButGina"
        Me.ButGina.Size = New System.Drawing.Size(24, 24)
        Me.ButGina.TabIndex = 105
        Me.ButGina.Values.ExtraText = ""
        Me.ButGina.Values.Image = Nothing
        Me.ButGina.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButGina.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButGina.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButGina.Values.Text = ""
        '
        'ButUihost
        '
        Me.BannerControl1.SetCommandText(Me.ButUihost, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.ButUihost, False)
        Me.ButUihost.Location = New System.Drawing.Point(440, 96)
        Me.ButUihost.Name = "ButUihost"
        Me.ButUihost.Size = New System.Drawing.Size(24, 24)
        Me.ButUihost.TabIndex = 99
        Me.ButUihost.Values.ExtraText = ""
        Me.ButUihost.Values.Image = Nothing
        Me.ButUihost.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButUihost.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButUihost.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButUihost.Values.Text = ""
        '
        'Butexsl
        '
        Me.BannerControl1.SetCommandText(Me.Butexsl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butexsl, False)
        Me.Butexsl.Location = New System.Drawing.Point(410, 149)
        Me.Butexsl.Name = "Butexsl"
        Me.Butexsl.Size = New System.Drawing.Size(24, 24)
        Me.Butexsl.TabIndex = 104
        Me.Butexsl.Values.ExtraText = ""
        Me.Butexsl.Values.Image = Nothing
        Me.Butexsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butexsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butexsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butexsl.Values.Text = ""
        '
        'Lbuihost
        '
        Me.Lbuihost.Location = New System.Drawing.Point(12, 72)
        Me.Lbuihost.Name = "Lbuihost"
        Me.Lbuihost.Size = New System.Drawing.Size(339, 20)
        Me.Lbuihost.TabIndex = 101
        Me.Lbuihost.Text = "Đổi UIHost ( tập tin chứa giao diện của việc Logon / Logoff )"
        Me.Lbuihost.Values.ExtraText = ""
        Me.Lbuihost.Values.Image = Nothing
        Me.Lbuihost.Values.Text = "Đổi UIHost ( tập tin chứa giao diện của việc Logon / Logoff )"
        '
        'TBginadll
        '
        Me.TBginadll.Location = New System.Drawing.Point(54, 152)
        Me.TBginadll.Name = "TBginadll"
        Me.TBginadll.Size = New System.Drawing.Size(350, 22)
        Me.TBginadll.TabIndex = 103
        '
        'Lbginadll
        '
        Me.Lbginadll.Location = New System.Drawing.Point(12, 126)
        Me.Lbginadll.Name = "Lbginadll"
        Me.Lbginadll.Size = New System.Drawing.Size(340, 20)
        Me.Lbginadll.TabIndex = 102
        Me.Lbginadll.Text = "Đổi GINADLL ( Graphical Identification and Authentication ) !"
        Me.Lbginadll.Values.ExtraText = ""
        Me.Lbginadll.Values.Image = Nothing
        Me.Lbginadll.Values.Text = "Đổi GINADLL ( Graphical Identification and Authentication ) !"
        '
        'Butdwc
        '
        Me.ContentPanel1.SetGroup(Me.Butdwc, 4)
        Me.ContentPanel1.SetGroupIndex(Me.Butdwc, 1)
        Me.BannerControl1.SetCommandText(Me.Butdwc, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Butdwc, False)
        Me.Butdwc.Location = New System.Drawing.Point(362, 31)
        Me.Butdwc.Name = "Butdwc"
        Me.ActionBar1.SetRequirement(Me.Butdwc, ActionKind.RequiresAdmin)
        Me.Butdwc.Size = New System.Drawing.Size(24, 24)
        Me.Butdwc.TabIndex = 74
        Me.Butdwc.Values.ExtraText = ""
        Me.Butdwc.Values.Image = Nothing
        Me.Butdwc.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdwc.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdwc.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdwc.Values.Text = ""
        '
        'CBcmdfs
        '
        Me.CBcmdfs.Checked = False
        Me.CBcmdfs.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcmdfs.Location = New System.Drawing.Point(6, 6)
        Me.CBcmdfs.Name = "CBcmdfs"
        Me.CBcmdfs.Size = New System.Drawing.Size(434, 20)
        Me.CBcmdfs.TabIndex = 121
        Me.CBcmdfs.Text = "Chạy CMD đầy màn hình ( sẽ gây khó chịu khi có ứng dụng dùng tới CMD )"
        Me.CBcmdfs.Values.ExtraText = ""
        Me.CBcmdfs.Values.Image = Nothing
        Me.CBcmdfs.Values.Text = "Chạy CMD đầy màn hình ( sẽ gây khó chịu khi có ứng dụng dùng tới CMD )"
        '
        'Buthwc
        '
        Me.ContentPanel1.SetGroup(Me.Buthwc, 4)
        Me.ContentPanel1.SetGroupIndex(Me.Buthwc, 2)
        Me.BannerControl1.SetCommandText(Me.Buthwc, ResourceKeys.CommonText.Restore)
        Me.BannerControl1.SetShowText(Me.Buthwc, False)
        Me.Buthwc.Location = New System.Drawing.Point(392, 31)
        Me.Buthwc.Name = "Buthwc"
        Me.ActionBar1.SetRequirement(Me.Buthwc, ActionKind.RequiresAdmin)
        Me.Buthwc.Size = New System.Drawing.Size(24, 24)
        Me.Buthwc.TabIndex = 76
        Me.Buthwc.Values.ExtraText = ""
        Me.Buthwc.Values.Image = Nothing
        Me.Buthwc.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buthwc.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buthwc.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buthwc.Values.Text = ""
        '
        'Butwcs
        '
        Me.ContentPanel1.SetGroup(Me.Butwcs, 4)
        Me.ContentPanel1.SetGroupIndex(Me.Butwcs, 3)
        Me.BannerControl1.SetCommandText(Me.Butwcs, ResourceKeys.CommonText.Run)
        Me.BannerControl1.SetShowText(Me.Butwcs, False)
        Me.Butwcs.Location = New System.Drawing.Point(422, 32)
        Me.Butwcs.Name = "Butwcs"
        Me.Butwcs.Size = New System.Drawing.Size(100, 24)
        Me.Butwcs.TabIndex = 77
        Me.Butwcs.Text = "Setup"
        Me.Butwcs.Values.ExtraText = ""
        Me.Butwcs.Values.Image = Nothing
        Me.Butwcs.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butwcs.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butwcs.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butwcs.Values.Text = "Setup"
        '
        'CBallpath
        '
        Me.CBallpath.Checked = False
        Me.CBallpath.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBallpath.Location = New System.Drawing.Point(70, 136)
        Me.CBallpath.Name = "CBallpath"
        Me.CBallpath.Size = New System.Drawing.Size(242, 20)
        Me.CBallpath.TabIndex = 119
        Me.CBallpath.Text = "Cho dùng tất cả các đường dẫn và ổ đĩa"
        Me.CBallpath.Values.ExtraText = ""
        Me.CBallpath.Values.Image = Nothing
        Me.CBallpath.Values.Text = "Cho dùng tất cả các đường dẫn và ổ đĩa"
        '
        'Buti386
        '
        Me.ContentPanel1.SetGroup(Me.Buti386, 5)
        Me.ContentPanel1.SetGroupIndex(Me.Buti386, 1)
        Me.BannerControl1.SetCommandText(Me.Buti386, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetShowText(Me.Buti386, False)
        Me.Buti386.Location = New System.Drawing.Point(362, 108)
        Me.Buti386.Name = "Buti386"
        Me.ActionBar1.SetRequirement(Me.Buti386, ActionKind.RequiresAdmin)
        Me.Buti386.Size = New System.Drawing.Size(24, 24)
        Me.Buti386.TabIndex = 118
        Me.Buti386.Values.ExtraText = ""
        Me.Buti386.Values.Image = Nothing
        Me.Buti386.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buti386.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buti386.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buti386.Values.Text = ""
        '
        'TBi386
        '
        Me.ContentPanel1.SetGroup(Me.TBi386, 5)
        Me.TBi386.Location = New System.Drawing.Point(6, 110)
        Me.TBi386.Name = "TBi386"
        Me.ActionBar1.SetRequirement(Me.TBi386, ActionKind.RequiresAdmin)
        Me.TBi386.Size = New System.Drawing.Size(350, 22)
        Me.TBi386.TabIndex = 117
        '
        'Butrecoveryconsole
        '
        Me.ContentPanel1.SetGroup(Me.Butrecoveryconsole, 5)
        Me.ContentPanel1.SetGroupIndex(Me.Butrecoveryconsole, 2)
        Me.BannerControl1.SetCommandText(Me.Butrecoveryconsole, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetShowText(Me.Butrecoveryconsole, False)
        Me.Butrecoveryconsole.Location = New System.Drawing.Point(392, 108)
        Me.Butrecoveryconsole.Name = "Butrecoveryconsole"
        Me.ActionBar1.SetRequirement(Me.Butrecoveryconsole, ActionKind.RequiresAdmin)
        Me.Butrecoveryconsole.Size = New System.Drawing.Size(24, 24)
        Me.Butrecoveryconsole.TabIndex = 116
        Me.Butrecoveryconsole.Values.ExtraText = ""
        Me.Butrecoveryconsole.Values.Image = Nothing
        Me.Butrecoveryconsole.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butrecoveryconsole.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butrecoveryconsole.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butrecoveryconsole.Values.Text = ""
        '
        'Lbwrc
        '
        Me.Lbwrc.Location = New System.Drawing.Point(4, 68)
        Me.Lbwrc.Name = "Lbwrc"
        Me.ActionBar1.SetRequirement(Me.Lbwrc, ActionKind.RequiresAdmin)
        Me.Lbwrc.Size = New System.Drawing.Size(415, 36)
        Me.Lbwrc.TabIndex = 114
        Me.Lbwrc.Text = "Cài Windows Recovery Console lên đĩa cứng và khởi động vào đó dễ dàng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn cần chọn đường dẫn đến thư mục I386 của CD WinXP"
        Me.Lbwrc.Values.ExtraText = ""
        Me.Lbwrc.Values.Image = Nothing
        Me.Lbwrc.Values.Text = "Cài Windows Recovery Console lên đĩa cứng và khởi động vào đó dễ dàng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn cần chọn đường dẫn đến thư mục I386 của CD WinXP"
        '
        'Lbwc
        '
        Me.ContentPanel1.SetGroup(Me.Lbwc, 4)
        Me.Lbwc.Location = New System.Drawing.Point(4, 35)
        Me.Lbwc.Name = "Lbwc"
        Me.ActionBar1.SetRequirement(Me.Lbwc, ActionKind.RequiresAdmin)
        Me.Lbwc.Size = New System.Drawing.Size(352, 20)
        Me.Lbwc.TabIndex = 115
        Me.Lbwc.Text = "Hiện Components bị dấu trong ""Windows Components Setup"""
        Me.Lbwc.Values.ExtraText = ""
        Me.Lbwc.Values.Image = Nothing
        Me.Lbwc.Values.Text = "Hiện Components bị dấu trong ""Windows Components Setup"""
        '
        'CBFs
        '
        Me.CBFs.Checked = False
        Me.CBFs.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBFs.Location = New System.Drawing.Point(20, 81)
        Me.CBFs.Name = "CBFs"
        Me.CBFs.Size = New System.Drawing.Size(365, 20)
        Me.CBFs.TabIndex = 9
        Me.CBFs.Text = "Dùng Font Smoothing ( lựa chọn này riêng biệt với cái ở dưới )"
        Me.CBFs.Values.ExtraText = ""
        Me.CBFs.Values.Image = Nothing
        Me.CBFs.Values.Text = "Dùng Font Smoothing ( lựa chọn này riêng biệt với cái ở dưới )"
        '
        'TBfs
        '
        Me.TBfs.Font = New System.Drawing.Font("Verdana", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBfs.Location = New System.Drawing.Point(16, 403)
        Me.TBfs.Name = "TBfs"
        Me.TBfs.Size = New System.Drawing.Size(535, 48)
        Me.TBfs.StateCommon.Content.Font = New System.Drawing.Font("Microsoft Sans Serif", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBfs.TabIndex = 8
        Me.TBfs.Text = "Select the type of smoothing you find the most comfortable to read"
        '
        'GBct
        '
        Me.GBct.Controls.Add(Me.NUDfsc)
        Me.GBct.Controls.Add(Me.Lbfsc)
        Me.GBct.Controls.Add(Me.CBfso)
        Me.GBct.Location = New System.Drawing.Point(15, 302)
        Me.GBct.Name = "GBct"
        Me.GBct.Size = New System.Drawing.Size(504, 70)
        Me.GBct.TabIndex = 6
        Me.GBct.TabStop = False
        Me.GBct.Text = "ClearType"
        '
        'NUDfsc
        '
        Me.NUDfsc.Location = New System.Drawing.Point(115, 42)
        Me.NUDfsc.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDfsc.Name = "NUDfsc"
        Me.NUDfsc.Size = New System.Drawing.Size(75, 20)
        Me.NUDfsc.TabIndex = 2
        Me.NUDfsc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbfsc
        '
        Me.Lbfsc.Location = New System.Drawing.Point(10, 46)
        Me.Lbfsc.Name = "Lbfsc"
        Me.Lbfsc.Size = New System.Drawing.Size(114, 20)
        Me.Lbfsc.TabIndex = 1
        Me.Lbfsc.Text = "ClearType Contrast"
        Me.Lbfsc.Values.ExtraText = ""
        Me.Lbfsc.Values.Image = Nothing
        Me.Lbfsc.Values.Text = "ClearType Contrast"
        '
        'CBfso
        '
        Me.CBfso.Checked = False
        Me.CBfso.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBfso.Location = New System.Drawing.Point(6, 19)
        Me.CBfso.Name = "CBfso"
        Me.CBfso.Size = New System.Drawing.Size(177, 20)
        Me.CBfso.TabIndex = 0
        Me.CBfso.Text = "Font Smoothing Orientation"
        Me.CBfso.Values.ExtraText = ""
        Me.CBfso.Values.Image = Nothing
        Me.CBfso.Values.Text = "Font Smoothing Orientation"
        '
        'PB3
        '
        Me.PB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB3.Image = ImageResources.Note3
        Me.PB3.ImageLocation = ""
        Me.PB3.Location = New System.Drawing.Point(16, 246)
        Me.PB3.Name = "PB3"
        Me.PB3.Size = New System.Drawing.Size(500, 50)
        Me.PB3.TabIndex = 5
        Me.PB3.TabStop = False
        '
        'PB2
        '
        Me.PB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB2.Image = ImageResources.Note2
        Me.PB2.ImageLocation = ""
        Me.PB2.Location = New System.Drawing.Point(16, 190)
        Me.PB2.Name = "PB2"
        Me.PB2.Size = New System.Drawing.Size(500, 50)
        Me.PB2.TabIndex = 4
        Me.PB2.TabStop = False
        '
        'PB1
        '
        Me.PB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PB1.Image = ImageResources.Note1
        Me.PB1.ImageLocation = ""
        Me.PB1.Location = New System.Drawing.Point(16, 135)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(500, 50)
        Me.PB1.TabIndex = 3
        Me.PB1.TabStop = False
        '
        'CbBfst
        '
        Me.CbBfst.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBfst.DropDownWidth = 150
        Me.CbBfst.FormattingEnabled = False
        Me.CbBfst.ItemHeight = 15
        Me.CbBfst.Items.AddRange(New Object() {"No Smoothing", "Standard Smoothing", "ClearType"})
        Me.CbBfst.Location = New System.Drawing.Point(20, 106)
        Me.CbBfst.Name = "CbBfst"
        Me.CbBfst.Size = New System.Drawing.Size(150, 23)
        Me.CbBfst.TabIndex = 1
        '
        'CB5
        '
        Me.CB5.Checked = False
        Me.CB5.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB5.Location = New System.Drawing.Point(9, 138)
        Me.CB5.Name = "CB5"
        Me.CB5.Size = New System.Drawing.Size(127, 20)
        Me.CB5.TabIndex = 27
        Me.CB5.Text = "T&urn Off Computer"
        Me.CB5.Values.ExtraText = ""
        Me.CB5.Values.Image = Nothing
        Me.CB5.Values.Text = "T&urn Off Computer"
        '
        'CB4
        '
        Me.CB4.Checked = False
        Me.CB4.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB4.Location = New System.Drawing.Point(9, 112)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(64, 20)
        Me.CB4.TabIndex = 26
        Me.CB4.Text = "&Log Off"
        Me.CB4.Values.ExtraText = ""
        Me.CB4.Values.Image = Nothing
        Me.CB4.Values.Text = "&Log Off"
        '
        'TB5
        '
        Me.TB5.Enabled = False
        Me.TB5.Location = New System.Drawing.Point(139, 136)
        Me.TB5.Name = "TB5"
        Me.TB5.Size = New System.Drawing.Size(127, 22)
        Me.TB5.TabIndex = 24
        '
        'TB4
        '
        Me.TB4.Enabled = False
        Me.TB4.Location = New System.Drawing.Point(139, 110)
        Me.TB4.Name = "TB4"
        Me.TB4.Size = New System.Drawing.Size(127, 22)
        Me.TB4.TabIndex = 25
        '
        'CB3
        '
        Me.CB3.Checked = False
        Me.CB3.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB3.Location = New System.Drawing.Point(9, 86)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(93, 20)
        Me.CB3.TabIndex = 23
        Me.CB3.Text = "All &Programs"
        Me.CB3.Values.ExtraText = ""
        Me.CB3.Values.Image = Nothing
        Me.CB3.Values.Text = "All &Programs"
        '
        'CB2
        '
        Me.CB2.Checked = False
        Me.CB2.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB2.Location = New System.Drawing.Point(9, 60)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(126, 20)
        Me.CB2.TabIndex = 22
        Me.CB2.Text = "Click here to begin"
        Me.CB2.Values.ExtraText = ""
        Me.CB2.Values.Image = Nothing
        Me.CB2.Values.Text = "Click here to begin"
        '
        'CB1
        '
        Me.CB1.Checked = False
        Me.CB1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB1.Location = New System.Drawing.Point(9, 34)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(48, 20)
        Me.CB1.TabIndex = 21
        Me.CB1.Text = "start"
        Me.CB1.Values.ExtraText = ""
        Me.CB1.Values.Image = Nothing
        Me.CB1.Values.Text = "start"
        '
        'TB3
        '
        Me.TB3.Enabled = False
        Me.TB3.Location = New System.Drawing.Point(139, 84)
        Me.TB3.Name = "TB3"
        Me.TB3.Size = New System.Drawing.Size(127, 22)
        Me.TB3.TabIndex = 19
        '
        'TB2
        '
        Me.TB2.Enabled = False
        Me.TB2.Location = New System.Drawing.Point(139, 58)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(127, 22)
        Me.TB2.TabIndex = 20
        '
        'TB1
        '
        Me.TB1.Enabled = False
        Me.TB1.Location = New System.Drawing.Point(139, 32)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(127, 22)
        Me.TB1.TabIndex = 16
        '
        'Lbsb
        '
        Me.Lbsb.Location = New System.Drawing.Point(6, 8)
        Me.Lbsb.Name = "Lbsb"
        Me.Lbsb.Size = New System.Drawing.Size(202, 20)
        Me.Lbsb.TabIndex = 18
        Me.Lbsb.Text = "Bạn đừng gõ hiều hơn số ký tự gốc"
        Me.Lbsb.Values.ExtraText = ""
        Me.Lbsb.Values.Image = Nothing
        Me.Lbsb.Values.Text = "Bạn đừng gõ hiều hơn số ký tự gốc"
        '
        'ButStartButUndo
        '
        Me.BannerControl1.SetCommandText(Me.ButStartButUndo, ResourceKeys.CommonText.Restore)
        Me.ButStartButUndo.Location = New System.Drawing.Point(139, 169)
        Me.ButStartButUndo.Name = "ButStartButUndo"
        Me.ButStartButUndo.Size = New System.Drawing.Size(100, 24)
        Me.ButStartButUndo.TabIndex = 17
        Me.ButStartButUndo.Text = "Phục hồi"
        Me.ButStartButUndo.Values.ExtraText = ""
        Me.ButStartButUndo.Values.Image = Nothing
        Me.ButStartButUndo.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButStartButUndo.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButStartButUndo.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButStartButUndo.Values.Text = "Phục hồi"
        '
        'ButStartButOk
        '
        Me.BannerControl1.SetCommandText(Me.ButStartButOk, ResourceKeys.CommonText.Apply)
        Me.ButStartButOk.Location = New System.Drawing.Point(33, 169)
        Me.ButStartButOk.Name = "ButStartButOk"
        Me.ButStartButOk.Size = New System.Drawing.Size(100, 24)
        Me.ButStartButOk.TabIndex = 15
        Me.ButStartButOk.Text = "Chấp nhận"
        Me.ButStartButOk.Values.ExtraText = ""
        Me.ButStartButOk.Values.Image = Nothing
        Me.ButStartButOk.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButStartButOk.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButStartButOk.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButStartButOk.Values.Text = "Chấp nhận"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButWFP)
        Me.TC.Controls.Add(Me.ButCT)
        Me.TC.Controls.Add(Me.ButSB)
        Me.TC.Controls.Add(Me.ButMMC)
        Me.TC.Controls.Add(Me.ButPath)
        Me.TC.Controls.Add(Me.ButMisc)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 117
        '
        'ButWFP
        '
        Me.ButWFP.Controls.Add(Me.ButSp)
        Me.ButWFP.Controls.Add(Me.TBsp)
        Me.ButWFP.Controls.Add(Me.Butspsl)
        Me.ButWFP.Controls.Add(Me.GBwfp)
        Me.ButWFP.Controls.Add(Me.Lbsp)
        Me.ButWFP.Location = New System.Drawing.Point(4, 28)
        Me.ButWFP.Name = "ButWFP"
        Me.ButWFP.Padding = New System.Windows.Forms.Padding(3)
        Me.ButWFP.Size = New System.Drawing.Size(567, 498)
        Me.ButWFP.TabIndex = 0
        Me.ButWFP.Text = "Windows file protection"
        Me.ButWFP.UseVisualStyleBackColor = True
        '
        'ButCT
        '
        Me.ButCT.Controls.Add(Me.Lbct)
        Me.ButCT.Controls.Add(Me.CBFs)
        Me.ButCT.Controls.Add(Me.GBct)
        Me.ButCT.Controls.Add(Me.CbBfst)
        Me.ButCT.Controls.Add(Me.TBfs)
        Me.ButCT.Controls.Add(Me.PB1)
        Me.ButCT.Controls.Add(Me.PB3)
        Me.ButCT.Controls.Add(Me.PB2)
        Me.ButCT.Location = New System.Drawing.Point(4, 28)
        Me.ButCT.Name = "ButCT"
        Me.ButCT.Padding = New System.Windows.Forms.Padding(3)
        Me.ButCT.Size = New System.Drawing.Size(567, 498)
        Me.ButCT.TabIndex = 5
        Me.ButCT.Text = "ClearType"
        Me.ButCT.UseVisualStyleBackColor = True
        '
        'Lbct
        '
        Me.Lbct.Location = New System.Drawing.Point(6, 3)
        Me.Lbct.Name = "Lbct"
        Me.Lbct.Size = New System.Drawing.Size(555, 70)
        Me.Lbct.TabIndex = 10
        Me.Lbct.Text = resources.GetString("Lbct.Text")
        '
        'ButSB
        '
        Me.ButSB.Controls.Add(Me.CB5)
        Me.ButSB.Controls.Add(Me.Lbsb)
        Me.ButSB.Controls.Add(Me.CB4)
        Me.ButSB.Controls.Add(Me.ButStartButOk)
        Me.ButSB.Controls.Add(Me.TB5)
        Me.ButSB.Controls.Add(Me.CB3)
        Me.ButSB.Controls.Add(Me.TB4)
        Me.ButSB.Controls.Add(Me.TB1)
        Me.ButSB.Controls.Add(Me.ButStartButUndo)
        Me.ButSB.Controls.Add(Me.TB2)
        Me.ButSB.Controls.Add(Me.CB2)
        Me.ButSB.Controls.Add(Me.TB3)
        Me.ButSB.Controls.Add(Me.CB1)
        Me.ButSB.Location = New System.Drawing.Point(4, 28)
        Me.ButSB.Name = "ButSB"
        Me.ButSB.Padding = New System.Windows.Forms.Padding(3)
        Me.ButSB.Size = New System.Drawing.Size(567, 498)
        Me.ButSB.TabIndex = 3
        Me.ButSB.Text = "Nút Start"
        Me.ButSB.UseVisualStyleBackColor = True
        '
        'ButMMC
        '
        Me.ButMMC.Controls.Add(Me.GBmmc)
        Me.ButMMC.Location = New System.Drawing.Point(4, 28)
        Me.ButMMC.Name = "ButMMC"
        Me.ButMMC.Padding = New System.Windows.Forms.Padding(3)
        Me.ButMMC.Size = New System.Drawing.Size(567, 498)
        Me.ButMMC.TabIndex = 4
        Me.ButMMC.Text = "Management console"
        Me.ButMMC.UseVisualStyleBackColor = True
        '
        'ButPath
        '
        Me.ButPath.Controls.Add(Me.GBtemp)
        Me.ButPath.Controls.Add(Me.GBsysfile)
        Me.ButPath.Controls.Add(Me.GBpf)
        Me.ButPath.Location = New System.Drawing.Point(4, 28)
        Me.ButPath.Name = "ButPath"
        Me.ButPath.Padding = New System.Windows.Forms.Padding(3)
        Me.ButPath.Size = New System.Drawing.Size(567, 498)
        Me.ButPath.TabIndex = 1
        Me.ButPath.Text = "Đường dẫn đặc biệt"
        Me.ButPath.UseVisualStyleBackColor = True
        '
        'ButMisc
        '
        Me.ButMisc.Controls.Add(Me.Butdwc)
        Me.ButMisc.Controls.Add(Me.CBcmdfs)
        Me.ButMisc.Controls.Add(Me.Lbwc)
        Me.ButMisc.Controls.Add(Me.Buthwc)
        Me.ButMisc.Controls.Add(Me.Lbwrc)
        Me.ButMisc.Controls.Add(Me.Butwcs)
        Me.ButMisc.Controls.Add(Me.Butrecoveryconsole)
        Me.ButMisc.Controls.Add(Me.CBallpath)
        Me.ButMisc.Controls.Add(Me.TBi386)
        Me.ButMisc.Controls.Add(Me.Buti386)
        Me.ButMisc.Location = New System.Drawing.Point(4, 28)
        Me.ButMisc.Name = "ButMisc"
        Me.ButMisc.Padding = New System.Windows.Forms.Padding(3)
        Me.ButMisc.Size = New System.Drawing.Size(567, 498)
        Me.ButMisc.TabIndex = 2
        Me.ButMisc.Text = "Lung tung"
        Me.ButMisc.UseVisualStyleBackColor = True
        '
        'ComponentHost
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelOthers"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.GBmmc.ResumeLayout(False)
        Me.GBwfp.ResumeLayout(False)
        Me.GBwfp.PerformLayout()
        CType(Me.NUDSfcQuota, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBtemp.ResumeLayout(False)
        Me.GBtempsys.ResumeLayout(False)
        Me.GBtempsys.PerformLayout()
        Me.GBtempuser.ResumeLayout(False)
        Me.GBtempuser.PerformLayout()
        Me.GBpf.ResumeLayout(False)
        Me.GBpf.PerformLayout()
        Me.GBsysfile.ResumeLayout(False)
        Me.GBsysfile.PerformLayout()
        Me.GBct.ResumeLayout(False)
        Me.GBct.PerformLayout()
        CType(Me.NUDfsc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.ButWFP.ResumeLayout(False)
        Me.ButWFP.PerformLayout()
        Me.ButCT.ResumeLayout(False)
        Me.ButCT.PerformLayout()
        Me.ButSB.ResumeLayout(False)
        Me.ButSB.PerformLayout()
        Me.ButMMC.ResumeLayout(False)
        Me.ButPath.ResumeLayout(False)
        Me.ButMisc.ResumeLayout(False)
        Me.ButMisc.PerformLayout()
        CType(Me.BannerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
