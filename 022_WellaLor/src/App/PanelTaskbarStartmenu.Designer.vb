Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelTaskbarStartmenu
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(PanelTaskbarStartmenu))
        Me.CBnssm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GBsm = New System.Windows.Forms.GroupBox()
        Me.CBNsmmg = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBNufism = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmsf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBncg = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmcp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnnc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmnp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmpl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmmd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnrdm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmmpt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmmm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnfm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBsmmc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmh = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmmsupl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnunism = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnsmmp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBsml = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Butmsd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NUDmsd = New System.Windows.Forms.NumericUpDown()
        Me.GBem = New System.Windows.Forms.GroupBox()
        Me.SFT = New ShellItemEditor()
        Me.Butemdel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Butem = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Lbmsd = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CBncsm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnldsc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBntcm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBHideClock = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBntid = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Butmw = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NUDmw = New System.Windows.Forms.NumericUpDown()
        Me.CBebt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBltb = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Lbmw = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GBtime = New System.Windows.Forms.GroupBox()
        Me.TBsd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButTimeReset = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBld = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Lbnote = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBtf = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Lbtimeformat = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Buttimeok = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBntot = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.CBmcbird = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TBRunName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBRunPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButRunSl = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButRunApply = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButRunAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButRunDel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LVRun = New c.c.SettingsListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.LbRun = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TC = New c.c.PolicyTabControl()
        Me.ButSM = New System.Windows.Forms.TabPage()
        Me.ButTB = New System.Windows.Forms.TabPage()
        Me.ButRun = New System.Windows.Forms.TabPage()
        Me.GB_TranslateControl = New c.c.ActionPanel()
        Me.GB_MSGroup = New c.c.ContainerPanel()
        Me.GBsm.SuspendLayout()
        CType(Me.NUDmsd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBem.SuspendLayout()
        CType(Me.NUDmw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBtime.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.ButSM.SuspendLayout()
        Me.ButTB.SuspendLayout()
        Me.ButRun.SuspendLayout()
        CType(Me.GB_MSGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBnssm
        '
        Me.CBnssm.Checked = False
        Me.CBnssm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnssm.Location = New System.Drawing.Point(25, 36)
        Me.CBnssm.Name = "CBnssm"
        Me.CBnssm.Size = New System.Drawing.Size(220, 20)
        Me.CBnssm.TabIndex = 33
        Me.CBnssm.Tag = "0121"
        Me.CBnssm.Text = "Bắt buộc dùng Start Menu kiểu cũ #"
        Me.CBnssm.Values.ExtraText = ""
        Me.CBnssm.Values.Image = Nothing
        Me.CBnssm.Values.Text = "Bắt buộc dùng Start Menu kiểu cũ #"
        '
        'GBsm
        '
        Me.GBsm.Controls.Add(Me.CBNsmmg)
        Me.GBsm.Controls.Add(Me.CBNufism)
        Me.GBsm.Controls.Add(Me.CBnsmsf)
        Me.GBsm.Controls.Add(Me.CBncg)
        Me.GBsm.Controls.Add(Me.CBnsmcp)
        Me.GBsm.Controls.Add(Me.CBnnc)
        Me.GBsm.Controls.Add(Me.CBnsf)
        Me.GBsm.Controls.Add(Me.CBnsmnp)
        Me.GBsm.Controls.Add(Me.CBnsmpl)
        Me.GBsm.Controls.Add(Me.CBnsmmd)
        Me.GBsm.Controls.Add(Me.CBnrdm)
        Me.GBsm.Controls.Add(Me.CBnsmmpt)
        Me.GBsm.Controls.Add(Me.CBnsmmm)
        Me.GBsm.Controls.Add(Me.CBnfm)
        Me.GBsm.Controls.Add(Me.CBsmmc)
        Me.GBsm.Controls.Add(Me.CBnsmh)
        Me.GBsm.Controls.Add(Me.CBnf)
        Me.GBsm.Controls.Add(Me.CBnr)
        Me.GBsm.Controls.Add(Me.CBnsmmsupl)
        Me.GBsm.Controls.Add(Me.CBnunism)
        Me.GBsm.Controls.Add(Me.CBnsmmp)
        Me.GBsm.Controls.Add(Me.CBsml)
        Me.GBsm.Controls.Add(Me.CBnc)
        Me.GBsm.Location = New System.Drawing.Point(6, 85)
        Me.GBsm.Name = "GBsm"
        Me.GBsm.Size = New System.Drawing.Size(552, 270)
        Me.GBsm.TabIndex = 32
        Me.GBsm.TabStop = False
        Me.GBsm.Tag = "0121"
        Me.GBsm.Text = "Không hiện những mục được chọn"
        '
        'CBNsmmg
        '
        Me.CBNsmmg.Checked = False
        Me.CBNsmmg.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBNsmmg.Location = New System.Drawing.Point(229, 246)
        Me.CBNsmmg.Name = "CBNsmmg"
        Me.CBNsmmg.Size = New System.Drawing.Size(71, 20)
        Me.CBNsmmg.TabIndex = 47
        Me.CBNsmmg.Text = "Games #"
        Me.CBNsmmg.Values.ExtraText = ""
        Me.CBNsmmg.Values.Image = Nothing
        Me.CBNsmmg.Values.Text = "Games #"
        '
        'CBNufism
        '
        Me.CBNufism.Checked = False
        Me.CBNufism.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBNufism.Location = New System.Drawing.Point(10, 247)
        Me.CBNufism.Name = "CBNufism"
        Me.CBNufism.Size = New System.Drawing.Size(149, 20)
        Me.CBNufism.TabIndex = 46
        Me.CBNufism.Text = "Thư mục người dùng #"
        Me.CBNufism.Values.ExtraText = ""
        Me.CBNufism.Values.Image = Nothing
        Me.CBNufism.Values.Text = "Thư mục người dùng #"
        '
        'CBnsmsf
        '
        Me.CBnsmsf.Checked = False
        Me.CBnsmsf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmsf.Location = New System.Drawing.Point(10, 205)
        Me.CBnsmsf.Name = "CBnsmsf"
        Me.CBnsmsf.Size = New System.Drawing.Size(186, 20)
        Me.CBnsmsf.TabIndex = 45
        Me.CBnsmsf.Text = "Thư mục con ( ở trên cùng ) #"
        Me.CBnsmsf.Values.ExtraText = ""
        Me.CBnsmsf.Values.Image = Nothing
        Me.CBnsmsf.Values.Text = "Thư mục con ( ở trên cùng ) #"
        '
        'CBncg
        '
        Me.CBncg.Checked = False
        Me.CBncg.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBncg.Location = New System.Drawing.Point(10, 226)
        Me.CBncg.Name = "CBncg"
        Me.CBncg.Size = New System.Drawing.Size(183, 20)
        Me.CBncg.TabIndex = 44
        Me.CBncg.Text = "Những chương trình chung #"
        Me.CBncg.Values.ExtraText = ""
        Me.CBncg.Values.Image = Nothing
        Me.CBncg.Values.Text = "Những chương trình chung #"
        '
        'CBnsmcp
        '
        Me.CBnsmcp.Checked = False
        Me.CBnsmcp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmcp.Location = New System.Drawing.Point(229, 177)
        Me.CBnsmcp.Name = "CBnsmcp"
        Me.CBnsmcp.Size = New System.Drawing.Size(271, 20)
        Me.CBnsmcp.TabIndex = 43
        Me.CBnsmcp.Text = "Chọn những chương trình mặc định cho PC #"
        Me.CBnsmcp.Values.ExtraText = ""
        Me.CBnsmcp.Values.Image = Nothing
        Me.CBnsmcp.Values.Text = "Chọn những chương trình mặc định cho PC #"
        '
        'CBnnc
        '
        Me.CBnnc.Checked = False
        Me.CBnnc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnnc.Location = New System.Drawing.Point(229, 200)
        Me.CBnnc.Name = "CBnnc"
        Me.CBnnc.Size = New System.Drawing.Size(107, 20)
        Me.CBnnc.TabIndex = 42
        Me.CBnnc.Text = "Kết nối mạng #"
        Me.CBnnc.Values.ExtraText = ""
        Me.CBnnc.Values.Image = Nothing
        Me.CBnnc.Values.Text = "Kết nối mạng #"
        '
        'CBnsf
        '
        Me.CBnsf.Checked = False
        Me.CBnsf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsf.Location = New System.Drawing.Point(229, 223)
        Me.CBnsf.Name = "CBnsf"
        Me.CBnsf.Size = New System.Drawing.Size(106, 20)
        Me.CBnsf.TabIndex = 41
        Me.CBnsf.Text = "Máy in và fax #"
        Me.CBnsf.Values.ExtraText = ""
        Me.CBnsf.Values.Image = Nothing
        Me.CBnsf.Values.Text = "Máy in và fax #"
        '
        'CBnsmnp
        '
        Me.CBnsmnp.Checked = False
        Me.CBnsmnp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmnp.Location = New System.Drawing.Point(229, 154)
        Me.CBnsmnp.Name = "CBnsmnp"
        Me.CBnsmnp.Size = New System.Drawing.Size(138, 20)
        Me.CBnsmnp.TabIndex = 40
        Me.CBnsmnp.Text = "My Network Places #"
        Me.CBnsmnp.Values.ExtraText = ""
        Me.CBnsmnp.Values.Image = Nothing
        Me.CBnsmnp.Values.Text = "My Network Places #"
        '
        'CBnsmpl
        '
        Me.CBnsmpl.Checked = False
        Me.CBnsmpl.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmpl.Location = New System.Drawing.Point(10, 163)
        Me.CBnsmpl.Name = "CBnsmpl"
        Me.CBnsmpl.Size = New System.Drawing.Size(162, 20)
        Me.CBnsmpl.TabIndex = 39
        Me.CBnsmpl.Text = "Chương trình được gắn #"
        Me.CBnsmpl.Values.ExtraText = ""
        Me.CBnsmpl.Values.Image = Nothing
        Me.CBnsmpl.Values.Text = "Chương trình được gắn #"
        '
        'CBnsmmd
        '
        Me.CBnsmmd.Checked = False
        Me.CBnsmmd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmmd.Location = New System.Drawing.Point(229, 16)
        Me.CBnsmmd.Name = "CBnsmmd"
        Me.CBnsmmd.Size = New System.Drawing.Size(117, 20)
        Me.CBnsmmd.TabIndex = 38
        Me.CBnsmmd.Text = "My Documents #"
        Me.CBnsmmd.Values.ExtraText = ""
        Me.CBnsmmd.Values.Image = Nothing
        Me.CBnsmmd.Values.Text = "My Documents #"
        '
        'CBnrdm
        '
        Me.CBnrdm.Checked = False
        Me.CBnrdm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnrdm.Location = New System.Drawing.Point(229, 85)
        Me.CBnrdm.Name = "CBnrdm"
        Me.CBnrdm.Size = New System.Drawing.Size(148, 20)
        Me.CBnrdm.TabIndex = 37
        Me.CBnrdm.Text = "Tài liệu thường dùng #"
        Me.CBnrdm.Values.ExtraText = ""
        Me.CBnrdm.Values.Image = Nothing
        Me.CBnrdm.Values.Text = "Tài liệu thường dùng #"
        '
        'CBnsmmpt
        '
        Me.CBnsmmpt.Checked = False
        Me.CBnsmmpt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmmpt.Location = New System.Drawing.Point(229, 39)
        Me.CBnsmmpt.Name = "CBnsmmpt"
        Me.CBnsmmpt.Size = New System.Drawing.Size(97, 20)
        Me.CBnsmmpt.TabIndex = 36
        Me.CBnsmmpt.Text = "My Pictures #"
        Me.CBnsmmpt.Values.ExtraText = ""
        Me.CBnsmmpt.Values.Image = Nothing
        Me.CBnsmmpt.Values.Text = "My Pictures #"
        '
        'CBnsmmm
        '
        Me.CBnsmmm.Checked = False
        Me.CBnsmmm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmmm.Location = New System.Drawing.Point(229, 62)
        Me.CBnsmmm.Name = "CBnsmmm"
        Me.CBnsmmm.Size = New System.Drawing.Size(87, 20)
        Me.CBnsmmm.TabIndex = 35
        Me.CBnsmmm.Text = "My Music #"
        Me.CBnsmmm.Values.ExtraText = ""
        Me.CBnsmmm.Values.Image = Nothing
        Me.CBnsmmm.Values.Text = "My Music #"
        '
        'CBnfm
        '
        Me.CBnfm.Checked = False
        Me.CBnfm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnfm.Location = New System.Drawing.Point(229, 108)
        Me.CBnfm.Name = "CBnfm"
        Me.CBnfm.Size = New System.Drawing.Size(79, 20)
        Me.CBnfm.TabIndex = 34
        Me.CBnfm.Text = "Ưa thích #"
        Me.CBnfm.Values.ExtraText = ""
        Me.CBnfm.Values.Image = Nothing
        Me.CBnfm.Values.Text = "Ưa thích #"
        '
        'CBsmmc
        '
        Me.CBsmmc.Checked = False
        Me.CBsmmc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBsmmc.Location = New System.Drawing.Point(229, 131)
        Me.CBsmmc.Name = "CBsmmc"
        Me.CBsmmc.Size = New System.Drawing.Size(109, 20)
        Me.CBsmmc.TabIndex = 33
        Me.CBsmmc.Text = "My Computer #"
        Me.CBsmmc.Values.ExtraText = ""
        Me.CBsmmc.Values.Image = Nothing
        Me.CBsmmc.Values.Text = "My Computer #"
        '
        'CBnsmh
        '
        Me.CBnsmh.Checked = False
        Me.CBnsmh.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmh.Location = New System.Drawing.Point(10, 100)
        Me.CBnsmh.Name = "CBnsmh"
        Me.CBnsmh.Size = New System.Drawing.Size(78, 20)
        Me.CBnsmh.TabIndex = 32
        Me.CBnsmh.Text = "Giúp đỡ #"
        Me.CBnsmh.Values.ExtraText = ""
        Me.CBnsmh.Values.Image = Nothing
        Me.CBnsmh.Values.Text = "Giúp đỡ #"
        '
        'CBnf
        '
        Me.CBnf.Checked = False
        Me.CBnf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnf.Location = New System.Drawing.Point(10, 121)
        Me.CBnf.Name = "CBnf"
        Me.CBnf.Size = New System.Drawing.Size(54, 20)
        Me.CBnf.TabIndex = 31
        Me.CBnf.TabStop = False
        Me.CBnf.Text = "Tìm #"
        Me.CBnf.Values.ExtraText = ""
        Me.CBnf.Values.Image = Nothing
        Me.CBnf.Values.Text = "Tìm #"
        '
        'CBnr
        '
        Me.CBnr.Checked = False
        Me.CBnr.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnr.Location = New System.Drawing.Point(10, 142)
        Me.CBnr.Name = "CBnr"
        Me.CBnr.Size = New System.Drawing.Size(69, 20)
        Me.CBnr.TabIndex = 30
        Me.CBnr.Text = "Chạy... #"
        Me.CBnr.Values.ExtraText = ""
        Me.CBnr.Values.Image = Nothing
        Me.CBnr.Values.Text = "Chạy... #"
        '
        'CBnsmmsupl
        '
        Me.CBnsmmsupl.Checked = False
        Me.CBnsmmsupl.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmmsupl.Location = New System.Drawing.Point(10, 184)
        Me.CBnsmmsupl.Name = "CBnsmmsupl"
        Me.CBnsmmsupl.Size = New System.Drawing.Size(182, 20)
        Me.CBnsmmsupl.TabIndex = 29
        Me.CBnsmmsupl.Text = "Chương trình thường dùng #"
        Me.CBnsmmsupl.Values.ExtraText = ""
        Me.CBnsmmsupl.Values.Image = Nothing
        Me.CBnsmmsupl.Values.Text = "Chương trình thường dùng #"
        '
        'CBnunism
        '
        Me.CBnunism.Checked = False
        Me.CBnunism.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnunism.Location = New System.Drawing.Point(10, 16)
        Me.CBnunism.Name = "CBnunism"
        Me.CBnunism.Size = New System.Drawing.Size(121, 20)
        Me.CBnunism.TabIndex = 0
        Me.CBnunism.Text = "Tên người dùng #"
        Me.CBnunism.Values.ExtraText = ""
        Me.CBnunism.Values.Image = Nothing
        Me.CBnunism.Values.Text = "Tên người dùng #"
        '
        'CBnsmmp
        '
        Me.CBnsmmp.Checked = False
        Me.CBnsmmp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnsmmp.Location = New System.Drawing.Point(10, 37)
        Me.CBnsmmp.Name = "CBnsmmp"
        Me.CBnsmmp.Size = New System.Drawing.Size(98, 20)
        Me.CBnsmmp.TabIndex = 1
        Me.CBnsmmp.Text = "All Program #"
        Me.CBnsmmp.Values.ExtraText = ""
        Me.CBnsmmp.Values.Image = Nothing
        Me.CBnsmmp.Values.Text = "All Program #"
        '
        'CBsml
        '
        Me.CBsml.Checked = False
        Me.CBsml.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBsml.Location = New System.Drawing.Point(10, 58)
        Me.CBsml.Name = "CBsml"
        Me.CBsml.Size = New System.Drawing.Size(90, 20)
        Me.CBsml.TabIndex = 27
        Me.CBsml.Text = "Đăng xuất #"
        Me.CBsml.Values.ExtraText = ""
        Me.CBsml.Values.Image = Nothing
        Me.CBsml.Values.Text = "Đăng xuất #"
        '
        'CBnc
        '
        Me.CBnc.Checked = False
        Me.CBnc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnc.Location = New System.Drawing.Point(10, 79)
        Me.CBnc.Name = "CBnc"
        Me.CBnc.Size = New System.Drawing.Size(77, 20)
        Me.CBnc.TabIndex = 28
        Me.CBnc.Text = "Tắt máy #"
        Me.CBnc.Values.ExtraText = ""
        Me.CBnc.Values.Image = Nothing
        Me.CBnc.Values.Text = "Tắt máy #"
        '
        'Butmsd
        '
        Me.GB_MSGroup.SetGroup(Me.Butmsd, 1)
        Me.GB_MSGroup.SetType(Me.Butmsd, 2)
        Me.GB_TranslateControl.SetCommonText(Me.Butmsd, Localization.CommonText.Apply)
        Me.GB_TranslateControl.SetTranslate(Me.Butmsd, False)
        Me.Butmsd.Location = New System.Drawing.Point(303, 8)
        Me.Butmsd.Name = "Butmsd"
        Me.Butmsd.Size = New System.Drawing.Size(24, 24)
        Me.Butmsd.TabIndex = 26
        Me.Butmsd.Values.ExtraText = ""
        Me.Butmsd.Values.Image = Nothing
        Me.Butmsd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butmsd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butmsd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butmsd.Values.Text = ""
        '
        'NUDmsd
        '
        Me.GB_MSGroup.SetGroup(Me.NUDmsd, 1)
        Me.GB_MSGroup.SetType(Me.NUDmsd, 1)
        Me.NUDmsd.Location = New System.Drawing.Point(222, 10)
        Me.NUDmsd.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NUDmsd.Name = "NUDmsd"
        Me.NUDmsd.Size = New System.Drawing.Size(75, 20)
        Me.NUDmsd.TabIndex = 3
        Me.NUDmsd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBem
        '
        Me.GBem.Controls.Add(Me.SFT)
        Me.GBem.Controls.Add(Me.Butemdel)
        Me.GBem.Controls.Add(Me.Butem)
        Me.GBem.Location = New System.Drawing.Point(9, 361)
        Me.GBem.Name = "GBem"
        Me.GBem.Size = New System.Drawing.Size(552, 130)
        Me.GBem.TabIndex = 29
        Me.GBem.TabStop = False
        Me.GBem.Tag = "0111"
        Me.GBem.Text = "Thêm Menu ở bên phải Start Menu"
        '
        'SFT
        '
        Me.SFT.BackColor = System.Drawing.Color.Transparent
        Me.SFT.CommandText = ""
        Me.SFT.DescriptionText = ""
        Me.SFT.NameText = ""
        Me.SFT.IconText = ""
        Me.SFT.Location = New System.Drawing.Point(7, 19)
        Me.SFT.Name = "SFT"
        Me.SFT.Size = New System.Drawing.Size(425, 104)
        Me.SFT.TabIndex = 35
        '
        'Butemdel
        '
        Me.GB_TranslateControl.SetCommonText(Me.Butemdel, Localization.CommonText.Delete)
        Me.Butemdel.Location = New System.Drawing.Point(446, 76)
        Me.Butemdel.Name = "Butemdel"
        Me.Butemdel.Size = New System.Drawing.Size(100, 24)
        Me.Butemdel.TabIndex = 29
        Me.Butemdel.Text = "Xóa"
        Me.Butemdel.Values.ExtraText = ""
        Me.Butemdel.Values.Image = Nothing
        Me.Butemdel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butemdel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butemdel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butemdel.Values.Text = "Xóa"
        '
        'Butem
        '
        Me.GB_TranslateControl.SetCommonText(Me.Butem, Localization.CommonText.Apply)
        Me.Butem.Location = New System.Drawing.Point(446, 46)
        Me.Butem.Name = "Butem"
        Me.Butem.Size = New System.Drawing.Size(100, 24)
        Me.Butem.TabIndex = 27
        Me.Butem.Text = "Chấp nhận"
        Me.Butem.Values.ExtraText = ""
        Me.Butem.Values.Image = Nothing
        Me.Butem.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butem.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butem.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butem.Values.Text = "Chấp nhận"
        '
        'Lbmsd
        '
        Me.GB_MSGroup.SetGroup(Me.Lbmsd, 1)
        Me.Lbmsd.Location = New System.Drawing.Point(22, 12)
        Me.Lbmsd.Name = "Lbmsd"
        Me.Lbmsd.Size = New System.Drawing.Size(194, 20)
        Me.Lbmsd.TabIndex = 2
        Me.Lbmsd.Tag = "1001"
        Me.Lbmsd.Text = "Thời gian trễ khi hiện Menu ( ms )"
        Me.Lbmsd.Values.ExtraText = ""
        Me.Lbmsd.Values.Image = Nothing
        Me.Lbmsd.Values.Text = "Thời gian trễ khi hiện Menu ( ms )"
        '
        'CBncsm
        '
        Me.CBncsm.Checked = False
        Me.CBncsm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBncsm.Location = New System.Drawing.Point(25, 59)
        Me.CBncsm.Name = "CBncsm"
        Me.CBncsm.Size = New System.Drawing.Size(205, 20)
        Me.CBncsm.TabIndex = 34
        Me.CBncsm.Tag = "0121"
        Me.CBncsm.Text = "Không cho thay đổi Start Menu #"
        Me.CBncsm.Values.ExtraText = ""
        Me.CBncsm.Values.Image = Nothing
        Me.CBncsm.Values.Text = "Không cho thay đổi Start Menu #"
        '
        'CBnldsc
        '
        Me.CBnldsc.Checked = False
        Me.CBnldsc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnldsc.Location = New System.Drawing.Point(15, 150)
        Me.CBnldsc.Name = "CBnldsc"
        Me.CBnldsc.Size = New System.Drawing.Size(424, 20)
        Me.CBnldsc.TabIndex = 46
        Me.CBnldsc.Tag = "0121"
        Me.CBnldsc.Text = "Không hiện thông báo 'Low Disk Space' khi đĩa cứng còn ít hơn 200 MB #"
        Me.CBnldsc.Values.ExtraText = ""
        Me.CBnldsc.Values.Image = Nothing
        Me.CBnldsc.Values.Text = "Không hiện thông báo 'Low Disk Space' khi đĩa cứng còn ít hơn 200 MB #"
        '
        'CBntcm
        '
        Me.CBntcm.Checked = False
        Me.CBntcm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBntcm.Location = New System.Drawing.Point(15, 6)
        Me.CBntcm.Name = "CBntcm"
        Me.CBntcm.Size = New System.Drawing.Size(320, 20)
        Me.CBntcm.TabIndex = 16
        Me.CBntcm.Tag = "1121"
        Me.CBntcm.Text = "Không hiện Context Menu khi nhấp phải lên TaskBar #"
        Me.CBntcm.Values.ExtraText = ""
        Me.CBntcm.Values.Image = Nothing
        Me.CBntcm.Values.Text = "Không hiện Context Menu khi nhấp phải lên TaskBar #"
        '
        'CBHideClock
        '
        Me.CBHideClock.Checked = False
        Me.CBHideClock.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBHideClock.Location = New System.Drawing.Point(15, 126)
        Me.CBHideClock.Name = "CBHideClock"
        Me.CBHideClock.Size = New System.Drawing.Size(147, 20)
        Me.CBHideClock.TabIndex = 45
        Me.CBHideClock.Tag = "0121"
        Me.CBHideClock.Text = "Không hiện đồng hồ #"
        Me.CBHideClock.Values.ExtraText = ""
        Me.CBHideClock.Values.Image = Nothing
        Me.CBHideClock.Values.Text = "Không hiện đồng hồ #"
        '
        'CBntid
        '
        Me.CBntid.Checked = False
        Me.CBntid.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBntid.Location = New System.Drawing.Point(15, 30)
        Me.CBntid.Name = "CBntid"
        Me.CBntid.Size = New System.Drawing.Size(254, 20)
        Me.CBntid.TabIndex = 17
        Me.CBntid.Tag = "0121"
        Me.CBntid.Text = "Dấu tất cả các biểu tượng ở System Tray #"
        Me.CBntid.Values.ExtraText = ""
        Me.CBntid.Values.Image = Nothing
        Me.CBntid.Values.Text = "Dấu tất cả các biểu tượng ở System Tray #"
        '
        'Butmw
        '
        Me.GB_MSGroup.SetGroup(Me.Butmw, 2)
        Me.GB_MSGroup.SetType(Me.Butmw, 2)
        Me.GB_TranslateControl.SetCommonText(Me.Butmw, Localization.CommonText.Apply)
        Me.GB_TranslateControl.SetTranslate(Me.Butmw, False)
        Me.Butmw.Location = New System.Drawing.Point(322, 186)
        Me.Butmw.Name = "Butmw"
        Me.Butmw.Size = New System.Drawing.Size(24, 24)
        Me.Butmw.TabIndex = 43
        Me.Butmw.Values.ExtraText = ""
        Me.Butmw.Values.Image = Nothing
        Me.Butmw.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butmw.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butmw.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butmw.Values.Text = ""
        '
        'NUDmw
        '
        Me.GB_MSGroup.SetGroup(Me.NUDmw, 2)
        Me.GB_MSGroup.SetType(Me.NUDmw, 1)
        Me.NUDmw.Location = New System.Drawing.Point(241, 188)
        Me.NUDmw.Maximum = New Decimal(New Integer() {12000, 0, 0, 0})
        Me.NUDmw.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDmw.Name = "NUDmw"
        Me.NUDmw.Size = New System.Drawing.Size(75, 20)
        Me.NUDmw.TabIndex = 42
        Me.NUDmw.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDmw.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CBebt
        '
        Me.CBebt.Checked = False
        Me.CBebt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBebt.Location = New System.Drawing.Point(15, 54)
        Me.CBebt.Name = "CBebt"
        Me.CBebt.Size = New System.Drawing.Size(180, 20)
        Me.CBebt.TabIndex = 18
        Me.CBebt.Tag = "0001"
        Me.CBebt.Text = "Hiện BalloonTip trên TaskBar"
        Me.CBebt.Values.ExtraText = ""
        Me.CBebt.Values.Image = Nothing
        Me.CBebt.Values.Text = "Hiện BalloonTip trên TaskBar"
        '
        'CBltb
        '
        Me.CBltb.Checked = False
        Me.CBltb.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBltb.Location = New System.Drawing.Point(15, 78)
        Me.CBltb.Name = "CBltb"
        Me.CBltb.Size = New System.Drawing.Size(251, 20)
        Me.CBltb.TabIndex = 29
        Me.CBltb.Tag = "0121"
        Me.CBltb.Text = "Mất menu ""Lock TaskBar"" khi nhấp phải #"
        Me.CBltb.Values.ExtraText = ""
        Me.CBltb.Values.Image = Nothing
        Me.CBltb.Values.Text = "Mất menu ""Lock TaskBar"" khi nhấp phải #"
        '
        'Lbmw
        '
        Me.GB_MSGroup.SetGroup(Me.Lbmw, 2)
        Me.Lbmw.Location = New System.Drawing.Point(10, 188)
        Me.Lbmw.Name = "Lbmw"
        Me.Lbmw.Size = New System.Drawing.Size(225, 20)
        Me.Lbmw.TabIndex = 41
        Me.Lbmw.Tag = "0001"
        Me.Lbmw.Text = "Đổi kích thước của các nút trên TaskBar"
        Me.Lbmw.Values.ExtraText = ""
        Me.Lbmw.Values.Image = Nothing
        Me.Lbmw.Values.Text = "Đổi kích thước của các nút trên TaskBar"
        '
        'GBtime
        '
        Me.GBtime.Controls.Add(Me.TBsd)
        Me.GBtime.Controls.Add(Me.ButTimeReset)
        Me.GBtime.Controls.Add(Me.TBld)
        Me.GBtime.Controls.Add(Me.Lbnote)
        Me.GBtime.Controls.Add(Me.TBtf)
        Me.GBtime.Controls.Add(Me.Lbtimeformat)
        Me.GBtime.Controls.Add(Me.Buttimeok)
        Me.GBtime.Location = New System.Drawing.Point(11, 217)
        Me.GBtime.Name = "GBtime"
        Me.GBtime.Size = New System.Drawing.Size(549, 165)
        Me.GBtime.TabIndex = 39
        Me.GBtime.TabStop = False
        Me.GBtime.Tag = "1001"
        Me.GBtime.Text = "Thay đổi chỗ đồng hồ trên thanh tác vụ ( cả dạng ngày giờ của hệ thống )"
        '
        'TBsd
        '
        Me.GB_MSGroup.SetGroup(Me.TBsd, 3)
        Me.GB_MSGroup.SetType(Me.TBsd, 1)
        Me.TBsd.Location = New System.Drawing.Point(77, 79)
        Me.TBsd.Name = "TBsd"
        Me.TBsd.Size = New System.Drawing.Size(250, 22)
        Me.TBsd.TabIndex = 35
        '
        'ButTimeReset
        '
        Me.GB_MSGroup.SetGroup(Me.ButTimeReset, 3)
        Me.GB_MSGroup.SetType(Me.ButTimeReset, 3)
        Me.GB_TranslateControl.SetCommonText(Me.ButTimeReset, Localization.CommonText.Restore)
        Me.ButTimeReset.Location = New System.Drawing.Point(429, 103)
        Me.ButTimeReset.Name = "ButTimeReset"
        Me.ButTimeReset.Size = New System.Drawing.Size(90, 24)
        Me.ButTimeReset.TabIndex = 42
        Me.ButTimeReset.Text = "Phục hồi"
        Me.ButTimeReset.Values.ExtraText = ""
        Me.ButTimeReset.Values.Image = Nothing
        Me.ButTimeReset.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButTimeReset.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButTimeReset.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButTimeReset.Values.Text = "Phục hồi"
        '
        'TBld
        '
        Me.GB_MSGroup.SetGroup(Me.TBld, 3)
        Me.GB_MSGroup.SetType(Me.TBld, 1)
        Me.TBld.Location = New System.Drawing.Point(77, 105)
        Me.TBld.Name = "TBld"
        Me.TBld.Size = New System.Drawing.Size(250, 22)
        Me.TBld.TabIndex = 36
        '
        'Lbnote
        '
        Me.Lbnote.Location = New System.Drawing.Point(6, 20)
        Me.Lbnote.Name = "Lbnote"
        Me.Lbnote.Size = New System.Drawing.Size(436, 52)
        Me.Lbnote.TabIndex = 19
        Me.Lbnote.Text = resources.GetString("Lbnote.Text")
        Me.Lbnote.Values.ExtraText = ""
        Me.Lbnote.Values.Image = Nothing
        Me.Lbnote.Values.Text = resources.GetString("Lbnote.Values.Text")
        '
        'TBtf
        '
        Me.GB_MSGroup.SetGroup(Me.TBtf, 3)
        Me.GB_MSGroup.SetType(Me.TBtf, 1)
        Me.TBtf.Location = New System.Drawing.Point(77, 131)
        Me.TBtf.Name = "TBtf"
        Me.TBtf.Size = New System.Drawing.Size(250, 22)
        Me.TBtf.TabIndex = 40
        '
        'Lbtimeformat
        '
        Me.GB_MSGroup.SetGroup(Me.Lbtimeformat, 3)
        Me.Lbtimeformat.Location = New System.Drawing.Point(6, 79)
        Me.Lbtimeformat.Name = "Lbtimeformat"
        Me.Lbtimeformat.Size = New System.Drawing.Size(78, 84)
        Me.Lbtimeformat.TabIndex = 34
        Me.Lbtimeformat.Text = "Ngày (ngắn)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ngày (dài)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Giờ"
        Me.Lbtimeformat.Values.ExtraText = ""
        Me.Lbtimeformat.Values.Image = Nothing
        Me.Lbtimeformat.Values.Text = "Ngày (ngắn)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ngày (dài)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Giờ"
        '
        'Buttimeok
        '
        Me.GB_MSGroup.SetGroup(Me.Buttimeok, 3)
        Me.GB_MSGroup.SetType(Me.Buttimeok, 2)
        Me.GB_TranslateControl.SetCommonText(Me.Buttimeok, Localization.CommonText.Apply)
        Me.Buttimeok.Location = New System.Drawing.Point(333, 103)
        Me.Buttimeok.Name = "Buttimeok"
        Me.Buttimeok.Size = New System.Drawing.Size(90, 24)
        Me.Buttimeok.TabIndex = 37
        Me.Buttimeok.Text = "Chấp nhận"
        Me.Buttimeok.Values.ExtraText = ""
        Me.Buttimeok.Values.Image = Nothing
        Me.Buttimeok.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttimeok.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttimeok.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttimeok.Values.Text = "Chấp nhận"
        '
        'CBntot
        '
        Me.CBntot.Checked = False
        Me.CBntot.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBntot.Location = New System.Drawing.Point(15, 102)
        Me.CBntot.Name = "CBntot"
        Me.CBntot.Size = New System.Drawing.Size(218, 20)
        Me.CBntot.TabIndex = 40
        Me.CBntot.Tag = "0121"
        Me.CBntot.Text = "Không dùng Toolbar trên TaskBar #"
        Me.CBntot.Values.ExtraText = ""
        Me.CBntot.Values.Image = Nothing
        Me.CBntot.Values.Text = "Không dùng Toolbar trên TaskBar #"
        '
        'OFD
        '
        Me.OFD.Filter = "*.exe|*.exe|*.*|*.*"
        '
        'CBmcbird
        '
        Me.CBmcbird.Checked = False
        Me.CBmcbird.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBmcbird.Location = New System.Drawing.Point(6, 6)
        Me.CBmcbird.Name = "CBmcbird"
        Me.CBmcbird.Size = New System.Drawing.Size(437, 20)
        Me.CBmcbird.TabIndex = 9
        Me.CBmcbird.Tag = "0121"
        Me.CBmcbird.Text = "Hiện lựa chọn 'Chạy trong vùng bộ nhớ riêng' khi chạy chương trình 16bit #"
        Me.CBmcbird.Values.ExtraText = ""
        Me.CBmcbird.Values.Image = Nothing
        Me.CBmcbird.Values.Text = "Hiện lựa chọn 'Chạy trong vùng bộ nhớ riêng' khi chạy chương trình 16bit #"
        '
        'TBRunName
        '
        Me.TBRunName.Location = New System.Drawing.Point(221, 408)
        Me.TBRunName.Name = "TBRunName"
        Me.TBRunName.Size = New System.Drawing.Size(150, 22)
        Me.TBRunName.TabIndex = 8
        '
        'TBRunPath
        '
        Me.TBRunPath.Location = New System.Drawing.Point(221, 437)
        Me.TBRunPath.Name = "TBRunPath"
        Me.TBRunPath.Size = New System.Drawing.Size(300, 22)
        Me.TBRunPath.TabIndex = 7
        '
        'ButRunSl
        '
        Me.GB_TranslateControl.SetCommonText(Me.ButRunSl, Localization.CommonText.Browse)
        Me.GB_TranslateControl.SetTranslate(Me.ButRunSl, False)
        Me.ButRunSl.Location = New System.Drawing.Point(527, 435)
        Me.ButRunSl.Name = "ButRunSl"
        Me.ButRunSl.Size = New System.Drawing.Size(24, 24)
        Me.ButRunSl.TabIndex = 6
        Me.ButRunSl.Values.ExtraText = ""
        Me.ButRunSl.Values.Image = Nothing
        Me.ButRunSl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRunSl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRunSl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRunSl.Values.Text = ""
        '
        'ButRunApply
        '
        Me.GB_TranslateControl.SetCommonText(Me.ButRunApply, Localization.CommonText.Change)
        Me.ButRunApply.Location = New System.Drawing.Point(115, 435)
        Me.ButRunApply.Name = "ButRunApply"
        Me.ButRunApply.Size = New System.Drawing.Size(100, 24)
        Me.ButRunApply.TabIndex = 5
        Me.ButRunApply.Text = "Thay đổi"
        Me.ButRunApply.Values.ExtraText = ""
        Me.ButRunApply.Values.Image = Nothing
        Me.ButRunApply.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRunApply.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRunApply.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRunApply.Values.Text = "Thay đổi"
        '
        'ButRunAdd
        '
        Me.GB_TranslateControl.SetCommonText(Me.ButRunAdd, Localization.CommonText.Add)
        Me.ButRunAdd.Location = New System.Drawing.Point(115, 406)
        Me.ButRunAdd.Name = "ButRunAdd"
        Me.ButRunAdd.Size = New System.Drawing.Size(100, 24)
        Me.ButRunAdd.TabIndex = 4
        Me.ButRunAdd.Text = "Thêm"
        Me.ButRunAdd.Values.ExtraText = ""
        Me.ButRunAdd.Values.Image = Nothing
        Me.ButRunAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRunAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRunAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRunAdd.Values.Text = "Thêm"
        '
        'ButRunDel
        '
        Me.GB_TranslateControl.SetCommonText(Me.ButRunDel, Localization.CommonText.Delete)
        Me.ButRunDel.Location = New System.Drawing.Point(9, 406)
        Me.ButRunDel.Name = "ButRunDel"
        Me.ButRunDel.Size = New System.Drawing.Size(100, 24)
        Me.ButRunDel.TabIndex = 3
        Me.ButRunDel.Text = "Xóa"
        Me.ButRunDel.Values.ExtraText = ""
        Me.ButRunDel.Values.Image = Nothing
        Me.ButRunDel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRunDel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRunDel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRunDel.Values.Text = "Xóa"
        '
        'LVRun
        '
        Me.LVRun.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LVRun.FullRowSelect = True
        Me.LVRun.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVRun.Location = New System.Drawing.Point(9, 60)
        Me.LVRun.Name = "LVRun"
        Me.LVRun.Size = New System.Drawing.Size(555, 340)
        Me.LVRun.SmallImageList = Me.ImageList1
        Me.LVRun.TabIndex = 1
        Me.LVRun.Tag = "0110"
        Me.LVRun.UseCompatibleStateImageBehavior = False
        Me.LVRun.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.GB_TranslateControl.SetCommonText(Me.ColumnHeader1, Localization.CommonText.Name)
        Me.ColumnHeader1.Text = "Tên"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.GB_TranslateControl.SetCommonText(Me.ColumnHeader2, Localization.CommonText.Path)
        Me.ColumnHeader2.Text = "Đường dẫn"
        Me.ColumnHeader2.Width = 400
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'LbRun
        '
        Me.LbRun.Location = New System.Drawing.Point(6, 36)
        Me.LbRun.Name = "LbRun"
        Me.LbRun.Size = New System.Drawing.Size(524, 20)
        Me.LbRun.TabIndex = 0
        Me.LbRun.Tag = "0110"
        Me.LbRun.Text = "Đây là những chương trình mà bạn có thể chạy được bằng cách gõ tên trong hộp thoạ" & _
            "i 'Run...'"
        Me.LbRun.Values.ExtraText = ""
        Me.LbRun.Values.Image = Nothing
        Me.LbRun.Values.Text = "Đây là những chương trình mà bạn có thể chạy được bằng cách gõ tên trong hộp thoạ" & _
            "i 'Run...'"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButSM)
        Me.TC.Controls.Add(Me.ButTB)
        Me.TC.Controls.Add(Me.ButRun)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 48
        '
        'ButSM
        '
        Me.ButSM.Controls.Add(Me.Butmsd)
        Me.ButSM.Controls.Add(Me.Lbmsd)
        Me.ButSM.Controls.Add(Me.NUDmsd)
        Me.ButSM.Controls.Add(Me.CBnssm)
        Me.ButSM.Controls.Add(Me.CBncsm)
        Me.ButSM.Controls.Add(Me.GBem)
        Me.ButSM.Controls.Add(Me.GBsm)
        Me.ButSM.Location = New System.Drawing.Point(4, 28)
        Me.ButSM.Name = "ButSM"
        Me.ButSM.Padding = New System.Windows.Forms.Padding(3)
        Me.ButSM.Size = New System.Drawing.Size(567, 498)
        Me.ButSM.TabIndex = 0
        Me.ButSM.Text = "Start Menu"
        '
        'ButTB
        '
        Me.ButTB.Controls.Add(Me.Butmw)
        Me.ButTB.Controls.Add(Me.NUDmw)
        Me.ButTB.Controls.Add(Me.GBtime)
        Me.ButTB.Controls.Add(Me.CBntcm)
        Me.ButTB.Controls.Add(Me.CBntot)
        Me.ButTB.Controls.Add(Me.CBHideClock)
        Me.ButTB.Controls.Add(Me.CBnldsc)
        Me.ButTB.Controls.Add(Me.CBntid)
        Me.ButTB.Controls.Add(Me.Lbmw)
        Me.ButTB.Controls.Add(Me.CBltb)
        Me.ButTB.Controls.Add(Me.CBebt)
        Me.ButTB.Location = New System.Drawing.Point(4, 28)
        Me.ButTB.Name = "ButTB"
        Me.ButTB.Padding = New System.Windows.Forms.Padding(3)
        Me.ButTB.Size = New System.Drawing.Size(567, 498)
        Me.ButTB.TabIndex = 1
        Me.ButTB.Text = "Taskbar"
        '
        'ButRun
        '
        Me.ButRun.Controls.Add(Me.CBmcbird)
        Me.ButRun.Controls.Add(Me.TBRunName)
        Me.ButRun.Controls.Add(Me.TBRunPath)
        Me.ButRun.Controls.Add(Me.LbRun)
        Me.ButRun.Controls.Add(Me.LVRun)
        Me.ButRun.Controls.Add(Me.ButRunSl)
        Me.ButRun.Controls.Add(Me.ButRunDel)
        Me.ButRun.Controls.Add(Me.ButRunApply)
        Me.ButRun.Controls.Add(Me.ButRunAdd)
        Me.ButRun.Location = New System.Drawing.Point(4, 28)
        Me.ButRun.Name = "ButRun"
        Me.ButRun.Padding = New System.Windows.Forms.Padding(3)
        Me.ButRun.Size = New System.Drawing.Size(567, 498)
        Me.ButRun.TabIndex = 2
        Me.ButRun.Text = "Run ..."
        '
        'PanelTaskbarStartmenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelTaskbarStartmenu"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.GBsm.ResumeLayout(False)
        Me.GBsm.PerformLayout()
        CType(Me.NUDmsd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBem.ResumeLayout(False)
        CType(Me.NUDmw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBtime.ResumeLayout(False)
        Me.GBtime.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.ButSM.ResumeLayout(False)
        Me.ButSM.PerformLayout()
        Me.ButTB.ResumeLayout(False)
        Me.ButTB.PerformLayout()
        Me.ButRun.ResumeLayout(False)
        Me.ButRun.PerformLayout()
        CType(Me.GB_MSGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents CBnssm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GBsm As System.Windows.Forms.GroupBox
    Friend WithEvents CBNsmmg As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBNufism As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmsf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBncg As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmcp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnnc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmnp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmpl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmmd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnrdm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmmpt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmmm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnfm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBsmmc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmh As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmmsupl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnunism As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnsmmp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBsml As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butmsd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NUDmsd As System.Windows.Forms.NumericUpDown
    Friend WithEvents GBem As System.Windows.Forms.GroupBox
    Friend WithEvents SFT As ShellItemEditor
    Friend WithEvents Butemdel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butem As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Lbmsd As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBncsm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnldsc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBntcm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBHideClock As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBntid As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butmw As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NUDmw As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBebt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBltb As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Lbmw As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GBtime As System.Windows.Forms.GroupBox
    Friend WithEvents TBsd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButTimeReset As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBld As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbnote As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBtf As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbtimeformat As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Buttimeok As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBntot As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CBmcbird As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TBRunName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBRunPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents ButRunSl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButRunApply As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButRunAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButRunDel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LVRun As c.c.SettingsListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents LbRun As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TC As c.c.PolicyTabControl
    Friend WithEvents ButSM As System.Windows.Forms.TabPage
    Friend WithEvents ButTB As System.Windows.Forms.TabPage
    Friend WithEvents ButRun As System.Windows.Forms.TabPage
    Friend WithEvents GB_TranslateControl As c.c.ActionPanel
    Friend WithEvents GB_MSGroup As c.c.ContainerPanel
End Class
End Namespace
