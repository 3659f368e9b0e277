Namespace App
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial NotInheritable Class ComponentView
        Inherits System.Windows.Forms.UserControl

        'Required by the Windows Form Designer

        'NOTE: The following procedure is required by the Windows Form Designer
        'It can be modified using the Windows Form Designer.  
        'Do not modify it using the code editor.
        <DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.components = New System.ComponentModel.Container()
            Me.Lbmci = New System.Windows.Forms.Label()
            Me.CBIsFolder = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.RBalluser = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
            Me.RBuser = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
            Me.GBsfvt = New System.Windows.Forms.GroupBox()
            Me.CBsfmnp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBsfcp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBsfmc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBsfd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.ButSFCrt = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.Lbis = New System.Windows.Forms.Label()
            Me.CBlink = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBardrb = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBnd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBpdv = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.Cbrsa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.NUDsis = New System.Windows.Forms.NumericUpDown()
            Me.CbBsis = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
            Me.NUDmci = New System.Windows.Forms.NumericUpDown()
            Me.NUDorder = New System.Windows.Forms.NumericUpDown()
            Me.Butmci = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.Butsis = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.LLbrbic = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
            Me.Butorder = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.Lborder = New System.Windows.Forms.Label()
            Me.LLbrtrb = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
            Me.LLbappearance = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
            Me.LLbrlic = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
            Me.TS = New System.Windows.Forms.ToolStrip()
            Me.Butsfrefresh = New System.Windows.Forms.ToolStripButton()
            Me.Butdel = New System.Windows.Forms.ToolStripButton()
            Me.Butcopy = New System.Windows.Forms.ToolStripButton()
            Me.Butpaste = New System.Windows.Forms.ToolStripDropDownButton()
            Me.MIHelp = New System.Windows.Forms.ToolStripMenuItem()
            Me.MIalluser = New System.Windows.Forms.ToolStripMenuItem()
            Me.MIuser = New System.Windows.Forms.ToolStripMenuItem()
            Me.Butcsc = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
            Me.Butned = New System.Windows.Forms.ToolStripButton()
            Me.ButSFDelClsid = New System.Windows.Forms.ToolStripButton()
            Me.ButRegJump = New System.Windows.Forms.ToolStripButton()
            Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
            Me.ButRsCt = New System.Windows.Forms.ToolStripButton()
            Me.TCsf = New c.c.PolicyTabControl()
            Me.TPsfdt = New System.Windows.Forms.TabPage()
            Me.LV1 = New c.c.SettingsListView()
            Me.CLN = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
            Me.Flag = New System.Windows.Forms.ColumnHeader()
            Me.IL2 = New System.Windows.Forms.ImageList(Me.components)
            Me.TPsfmc = New System.Windows.Forms.TabPage()
            Me.LV2 = New c.c.SettingsListView()
            Me.CLN2 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
            Me.TPsfmn = New System.Windows.Forms.TabPage()
            Me.LV3 = New c.c.SettingsListView()
            Me.CLN3 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
            Me.TPsfcp = New System.Windows.Forms.TabPage()
            Me.LV4 = New c.c.SettingsListView()
            Me.CLN4 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
            Me.TPsfsm = New System.Windows.Forms.TabPage()
            Me.LVStMn = New c.c.SettingsListView()
            Me.CLN6 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
            Me.TPsfwd = New System.Windows.Forms.TabPage()
            Me.LVwd = New c.c.SettingsListView()
            Me.CLN8 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
            Me.TPne = New System.Windows.Forms.TabPage()
            Me.TBneadd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.Butneadd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.Butnedel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.LVne = New c.c.SettingsListView()
            Me.CLSID = New System.Windows.Forms.ColumnHeader()
            Me.CLN5 = New System.Windows.Forms.ColumnHeader()
            Me.IL3 = New System.Windows.Forms.ImageList(Me.components)
            Me.Lbclsid = New System.Windows.Forms.Label()
            Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
            Me.TCsfedit = New c.c.PolicyTabControl()
            Me.TBsfappear = New System.Windows.Forms.TabPage()
            Me.ButSFdf = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.Lbsfappear = New System.Windows.Forms.Label()
            Me.Butdficon = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.TBdesc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBdficon = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBcticon = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBctname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.Butcticon = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.TBlcname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBdfname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.Butsfedit = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.TPsfcm = New System.Windows.Forms.TabPage()
            Me.ECMsf = New ContextMenuEditor()
            Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
            Me.TBFtAdd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.ButFtAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.ButFtDel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.LVft2 = New c.c.SettingsListView()
            Me.CLN7 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
            Me.IL_shell = New System.Windows.Forms.ImageList(Me.components)
            Me.LbFt1 = New System.Windows.Forms.Label()
            Me.TCft = New c.c.PolicyTabControl()
            Me.TPFtGnr = New System.Windows.Forms.TabPage()
            Me.ButFtTi = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.ButFtQt = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.ButFtIt = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.CBShowExt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBHideExt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBIsSc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.ButFtOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.LbFtApp = New System.Windows.Forms.Label()
            Me.ButFtIcon = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.TBFtQt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBFtTi = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBFtIt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBFtIcon = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TBFtName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
            Me.TPFtCm = New System.Windows.Forms.TabPage()
            Me.ECM = New ContextMenuEditor()
            Me.LVft = New c.c.SettingsListView()
            Me.CLN9 = New System.Windows.Forms.ColumnHeader()
            Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
            Me.CPDwmDcc = New c.c.ColorPanel()
            Me.ButDwmDccDel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.ButDwmDccOk = New ComponentFactory.Krypton.Toolkit.KryptonButton()
            Me.NUDDwmDccb = New System.Windows.Forms.NumericUpDown()
            Me.NUDDwmDccg = New System.Windows.Forms.NumericUpDown()
            Me.NUDDwmDccr = New System.Windows.Forms.NumericUpDown()
            Me.NUDDwmDcca = New System.Windows.Forms.NumericUpDown()
            Me.LbDwmDcc = New System.Windows.Forms.Label()
            Me.CBDwmDccs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBDwmDccc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBDwmDf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBDwmDc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.CBDwmDa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
            Me.LayoutProvider = New c.c.ContainerPanel()
            Me.TextProvider = New c.c.ActionPanel()
            Me.TC = New c.c.PolicyTabControl()
            Me.ButGnr = New System.Windows.Forms.TabPage()
            Me.ButFT = New System.Windows.Forms.TabPage()
            Me.ButSF = New System.Windows.Forms.TabPage()
            Me.ButSFadd = New System.Windows.Forms.TabPage()
            Me.SFT = New ShellItemEditor()
            Me.ButDwm = New System.Windows.Forms.TabPage()
            Me.TS.SuspendLayout()
            CType(Me.NUDsis, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NUDmci, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NUDorder, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.GBsfvt.SuspendLayout()
            Me.TCsf.SuspendLayout()
            Me.TPsfdt.SuspendLayout()
            Me.TPsfmc.SuspendLayout()
            Me.TPsfmn.SuspendLayout()
            Me.TPsfcp.SuspendLayout()
            Me.TPsfsm.SuspendLayout()
            Me.TPsfwd.SuspendLayout()
            Me.TPne.SuspendLayout()
            Me.TCsfedit.SuspendLayout()
            Me.TBsfappear.SuspendLayout()
            Me.TPsfcm.SuspendLayout()
            Me.TCft.SuspendLayout()
            Me.TPFtGnr.SuspendLayout()
            Me.TPFtCm.SuspendLayout()
            Me.CPDwmDcc.SuspendLayout()
            CType(Me.NUDDwmDccb, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NUDDwmDccg, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NUDDwmDccr, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NUDDwmDcca, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.CbBsis, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.TC.SuspendLayout()
            Me.ButGnr.SuspendLayout()
            Me.ButFT.SuspendLayout()
            Me.ButSF.SuspendLayout()
            Me.ButSFadd.SuspendLayout()
            Me.ButDwm.SuspendLayout()
            Me.SuspendLayout()
            '
            'Lbmci
            '
            Me.LayoutProvider.SetRow(Me.Lbmci, 2)
            Me.Lbmci.AutoSize = True
            Me.Lbmci.Location = New System.Drawing.Point(10, 242)
            Me.Lbmci.Name = "Lbmci"
            Me.Lbmci.Size = New System.Drawing.Size(184, 13)
            Me.Lbmci.TabIndex = 80
            Me.Lbmci.Text = "Kích thước icon cache ( để lưu icon )"
            '
            'CBIsFolder
            '
            Me.CBIsFolder.Checked = False
            Me.CBIsFolder.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBIsFolder.Location = New System.Drawing.Point(6, 6)
            Me.CBIsFolder.Name = "CBIsFolder"
            Me.CBIsFolder.Size = New System.Drawing.Size(298, 36)
            Me.CBIsFolder.TabIndex = 31
            Me.CBIsFolder.Text = "Thư mục này sẽ giống như 1 thư mục bình thường" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sau này bạn không thể đổi menu OPEN của nó"
            Me.CBIsFolder.Values.ExtraText = ""
            Me.CBIsFolder.Values.Image = Nothing
            Me.CBIsFolder.Values.Text = "Thư mục này sẽ giống như 1 thư mục bình thường" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sau này bạn không thể đổi menu OPEN của nó"
            '
            'RBalluser
            '
            Me.RBalluser.Location = New System.Drawing.Point(13, 254)
            Me.RBalluser.Name = "RBalluser"
            Me.RBalluser.Size = New System.Drawing.Size(167, 20)
            Me.RBalluser.TabIndex = 30
            Me.RBalluser.Text = "Tạo cho tất cả người dùng"
            Me.RBalluser.Values.ExtraText = ""
            Me.RBalluser.Values.Image = Nothing
            Me.RBalluser.Values.Text = "Tạo cho tất cả người dùng"
            '
            'RBuser
            '
            Me.RBuser.Checked = True
            Me.RBuser.Location = New System.Drawing.Point(13, 231)
            Me.RBuser.Name = "RBuser"
            Me.RBuser.Size = New System.Drawing.Size(177, 20)
            Me.RBuser.TabIndex = 30
            Me.RBuser.Text = "Tạo cho người dùng hiện tại"
            Me.RBuser.Values.ExtraText = ""
            Me.RBuser.Values.Image = Nothing
            Me.RBuser.Values.Text = "Tạo cho người dùng hiện tại"
            '
            'GBsfvt
            '
            Me.GBsfvt.Controls.Add(Me.CBsfmnp)
            Me.GBsfvt.Controls.Add(Me.CBsfcp)
            Me.GBsfvt.Controls.Add(Me.CBsfmc)
            Me.GBsfvt.Controls.Add(Me.CBsfd)
            Me.GBsfvt.Location = New System.Drawing.Point(4, 164)
            Me.GBsfvt.Name = "GBsfvt"
            Me.GBsfvt.Size = New System.Drawing.Size(553, 50)
            Me.GBsfvt.TabIndex = 29
            Me.GBsfvt.TabStop = False
            Me.GBsfvt.Text = "Vị trí đặt thư mục"
            '
            'CBsfmnp
            '
            Me.CBsfmnp.Checked = False
            Me.CBsfmnp.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBsfmnp.Location = New System.Drawing.Point(240, 19)
            Me.CBsfmnp.Name = "CBsfmnp"
            Me.CBsfmnp.Size = New System.Drawing.Size(127, 20)
            Me.CBsfmnp.TabIndex = 13
            Me.CBsfmnp.Text = "My Network Places"
            Me.CBsfmnp.Values.ExtraText = ""
            Me.CBsfmnp.Values.Image = Nothing
            Me.CBsfmnp.Values.Text = "My Network Places"
            '
            'CBsfcp
            '
            Me.CBsfcp.Checked = False
            Me.CBsfcp.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBsfcp.Location = New System.Drawing.Point(398, 19)
            Me.CBsfcp.Name = "CBsfcp"
            Me.CBsfcp.Size = New System.Drawing.Size(97, 20)
            Me.CBsfcp.TabIndex = 12
            Me.CBsfcp.Text = "Control Panel"
            Me.CBsfcp.Values.ExtraText = ""
            Me.CBsfcp.Values.Image = Nothing
            Me.CBsfcp.Values.Text = "Control Panel"
            '
            'CBsfmc
            '
            Me.CBsfmc.Checked = False
            Me.CBsfmc.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBsfmc.Location = New System.Drawing.Point(112, 19)
            Me.CBsfmc.Name = "CBsfmc"
            Me.CBsfmc.Size = New System.Drawing.Size(99, 20)
            Me.CBsfmc.TabIndex = 10
            Me.CBsfmc.Text = "My Computer"
            Me.CBsfmc.Values.ExtraText = ""
            Me.CBsfmc.Values.Image = Nothing
            Me.CBsfmc.Values.Text = "My Computer"
            '
            'CBsfd
            '
            Me.CBsfd.Checked = False
            Me.CBsfd.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBsfd.Location = New System.Drawing.Point(6, 19)
            Me.CBsfd.Name = "CBsfd"
            Me.CBsfd.Size = New System.Drawing.Size(69, 20)
            Me.CBsfd.TabIndex = 11
            Me.CBsfd.Text = "Desktop"
            Me.CBsfd.Values.ExtraText = ""
            Me.CBsfd.Values.Image = Nothing
            Me.CBsfd.Values.Text = "Desktop"
            '
            'ButSFCrt
            '
            Me.TextProvider.SetText(Me.ButSFCrt, Localization.CommonText.Ok)
            Me.ButSFCrt.Location = New System.Drawing.Point(13, 300)
            Me.ButSFCrt.Name = "ButSFCrt"
            Me.ButSFCrt.Size = New System.Drawing.Size(100, 30)
            Me.ButSFCrt.TabIndex = 27
            Me.ButSFCrt.Text = "Chấp nhận"
            Me.ButSFCrt.Values.ExtraText = ""
            Me.ButSFCrt.Values.Image = Nothing
            Me.ButSFCrt.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButSFCrt.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButSFCrt.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButSFCrt.Values.Text = "Chấp nhận"
            '
            'Lbis
            '
            Me.LayoutProvider.SetRow(Me.Lbis, 1)
            Me.Lbis.AutoSize = True
            Me.Lbis.Location = New System.Drawing.Point(10, 212)
            Me.Lbis.Name = "Lbis"
            Me.Lbis.Size = New System.Drawing.Size(114, 13)
            Me.Lbis.TabIndex = 68
            Me.Lbis.Text = "Kích thước Biểu tượng"
            '
            'CBlink
            '
            Me.CBlink.Checked = False
            Me.CBlink.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBlink.Location = New System.Drawing.Point(6, 105)
            Me.CBlink.Name = "CBlink"
            Me.CBlink.Size = New System.Drawing.Size(307, 20)
            Me.CBlink.TabIndex = 67
            Me.CBlink.Text = "Không hiện ""Shortcut to"" trước các shortcut mới tạo"
            Me.CBlink.Values.ExtraText = ""
            Me.CBlink.Values.Image = Nothing
            Me.CBlink.Values.Text = "Không hiện ""Shortcut to"" trước các shortcut mới tạo"
            '
            'CBardrb
            '
            Me.CBardrb.Checked = False
            Me.CBardrb.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBardrb.Location = New System.Drawing.Point(6, 53)
            Me.CBardrb.Name = "CBardrb"
            Me.CBardrb.Size = New System.Drawing.Size(214, 20)
            Me.CBardrb.TabIndex = 77
            Me.CBardrb.Text = "Cho phép Xóa + Đổi tên Thùng rác"
            Me.CBardrb.Values.ExtraText = ""
            Me.CBardrb.Values.Image = Nothing
            Me.CBardrb.Values.Text = "Cho phép Xóa + Đổi tên Thùng rác"
            '
            'CBnd
            '
            Me.CBnd.Checked = False
            Me.CBnd.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBnd.Location = New System.Drawing.Point(6, 6)
            Me.CBnd.Name = "CBnd"
            Me.CBnd.Size = New System.Drawing.Size(173, 20)
            Me.CBnd.TabIndex = 90
            Me.CBnd.Text = "Không dùng Bàn làm việc #"
            Me.CBnd.Values.ExtraText = ""
            Me.CBnd.Values.Image = Nothing
            Me.CBnd.Values.Text = "Không dùng Bàn làm việc #"
            '
            'CBpdv
            '
            Me.CBpdv.Checked = False
            Me.CBpdv.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBpdv.Location = New System.Drawing.Point(6, 29)
            Me.CBpdv.Name = "CBpdv"
            Me.CBpdv.Size = New System.Drawing.Size(257, 20)
            Me.CBpdv.TabIndex = 88
            Me.CBpdv.Text = "Hiện phiên bản Windows trên Bàn làm việc"
            Me.CBpdv.Values.ExtraText = ""
            Me.CBpdv.Values.Image = Nothing
            Me.CBpdv.Values.Text = "Hiện phiên bản Windows trên Bàn làm việc"
            '
            'Cbrsa
            '
            Me.Cbrsa.Checked = False
            Me.Cbrsa.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.Cbrsa.Location = New System.Drawing.Point(6, 128)
            Me.Cbrsa.Name = "Cbrsa"
            Me.Cbrsa.Size = New System.Drawing.Size(370, 20)
            Me.Cbrsa.TabIndex = 94
            Me.Cbrsa.Text = "Bỏ biểu tượng mũi tên ở góc dưới bên trái của của các Shortcut"
            Me.Cbrsa.Values.ExtraText = ""
            Me.Cbrsa.Values.Image = Nothing
            Me.Cbrsa.Values.Text = "Bỏ biểu tượng mũi tên ở góc dưới bên trái của của các Shortcut"
            '
            'NUDsis
            '
            Me.LayoutProvider.SetRow(Me.NUDsis, 1)
            Me.LayoutProvider.SetColumn(Me.NUDsis, 2)
            Me.NUDsis.Location = New System.Drawing.Point(211, 208)
            Me.NUDsis.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
            Me.NUDsis.Name = "NUDsis"
            Me.NUDsis.Size = New System.Drawing.Size(75, 20)
            Me.NUDsis.TabIndex = 105
            Me.NUDsis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'CbBsis
            '
            Me.LayoutProvider.SetRow(Me.CbBsis, 1)
            Me.LayoutProvider.SetColumn(Me.CbBsis, 1)
            Me.CbBsis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.CbBsis.DropDownWidth = 75
            Me.CbBsis.FormattingEnabled = False
            Me.CbBsis.ItemHeight = 15
            Me.CbBsis.Items.AddRange(New Object() {"16", "24", "32", "48", "64", "72", "96", "128"})
            Me.CbBsis.Location = New System.Drawing.Point(130, 207)
            Me.CbBsis.Name = "CbBsis"
            Me.CbBsis.Size = New System.Drawing.Size(75, 23)
            Me.CbBsis.TabIndex = 104
            '
            'NUDmci
            '
            Me.LayoutProvider.SetRow(Me.NUDmci, 2)
            Me.LayoutProvider.SetColumn(Me.NUDmci, 1)
            Me.NUDmci.Location = New System.Drawing.Point(202, 238)
            Me.NUDmci.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
            Me.NUDmci.Name = "NUDmci"
            Me.NUDmci.Size = New System.Drawing.Size(75, 20)
            Me.NUDmci.TabIndex = 103
            Me.NUDmci.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'NUDorder
            '
            Me.NUDorder.Location = New System.Drawing.Point(421, 160)
            Me.NUDorder.Name = "NUDorder"
            Me.NUDorder.Size = New System.Drawing.Size(50, 20)
            Me.NUDorder.TabIndex = 102
            '
            'Butmci
            '
            Me.LayoutProvider.SetRow(Me.Butmci, 2)
            Me.LayoutProvider.SetColumn(Me.Butmci, 2)
            Me.TextProvider.SetText(Me.Butmci, Localization.CommonText.Ok)
            Me.TextProvider.SetShowText(Me.Butmci, False)
            Me.Butmci.Location = New System.Drawing.Point(283, 236)
            Me.Butmci.Name = "Butmci"
            Me.Butmci.Size = New System.Drawing.Size(24, 24)
            Me.Butmci.TabIndex = 82
            Me.Butmci.Values.ExtraText = ""
            Me.Butmci.Values.Image = Nothing
            Me.Butmci.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butmci.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butmci.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butmci.Values.Text = ""
            '
            'Butsis
            '
            Me.LayoutProvider.SetRow(Me.Butsis, 1)
            Me.LayoutProvider.SetColumn(Me.Butsis, 3)
            Me.TextProvider.SetText(Me.Butsis, Localization.CommonText.Ok)
            Me.TextProvider.SetShowText(Me.Butsis, False)
            Me.Butsis.Location = New System.Drawing.Point(292, 206)
            Me.Butsis.Name = "Butsis"
            Me.Butsis.Size = New System.Drawing.Size(24, 24)
            Me.Butsis.TabIndex = 75
            Me.Butsis.Values.ExtraText = ""
            Me.Butsis.Values.Image = Nothing
            Me.Butsis.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butsis.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butsis.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butsis.Values.Text = ""
            '
            'LLbrbic
            '
            Me.TextProvider.SetText(Me.LLbrbic, Localization.CommonText.Refresh)
            Me.TextProvider.SetShowText(Me.LLbrbic, False)
            Me.LLbrbic.Location = New System.Drawing.Point(11, 338)
            Me.LLbrbic.Name = "LLbrbic"
            Me.LLbrbic.Size = New System.Drawing.Size(182, 20)
            Me.LLbrbic.TabIndex = 101
            Me.LLbrbic.Text = "Rebuild Icon Cache , cần Logoff"
            Me.LLbrbic.Values.ExtraText = ""
            Me.LLbrbic.Values.Image = Nothing
            Me.LLbrbic.Values.Text = "Rebuild Icon Cache , cần Logoff"
            '
            'Butorder
            '
            Me.TextProvider.SetText(Me.Butorder, Localization.CommonText.Ok)
            Me.TextProvider.SetShowText(Me.Butorder, False)
            Me.Butorder.Location = New System.Drawing.Point(477, 158)
            Me.Butorder.Name = "Butorder"
            Me.Butorder.Size = New System.Drawing.Size(24, 24)
            Me.Butorder.TabIndex = 100
            Me.Butorder.Values.ExtraText = ""
            Me.Butorder.Values.Image = Nothing
            Me.Butorder.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butorder.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butorder.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butorder.Values.Text = ""
            '
            'Lborder
            '
            Me.Lborder.Location = New System.Drawing.Point(7, 160)
            Me.Lborder.Name = "Lborder"
            Me.Lborder.Size = New System.Drawing.Size(408, 30)
            Me.Lborder.TabIndex = 98
            Me.Lborder.Text = "Vị trí của biểu tượng 'My Documents' so với : My Computer , My Network Places , R" & _
                "ecycle Bin , Internet Explorer , các thư mục đặc biệt"
            '
            'LLbrtrb
            '
            Me.TextProvider.SetText(Me.LLbrtrb, Localization.CommonText.Restore)
            Me.TextProvider.SetShowText(Me.LLbrtrb, False)
            Me.LLbrtrb.Location = New System.Drawing.Point(11, 79)
            Me.LLbrtrb.Name = "LLbrtrb"
            Me.LLbrtrb.Size = New System.Drawing.Size(179, 20)
            Me.LLbrtrb.TabIndex = 93
            Me.LLbrtrb.Text = "Nếu lỡ xóa mất , bấm để lấy lại"
            Me.LLbrtrb.Values.ExtraText = ""
            Me.LLbrtrb.Values.Image = Nothing
            Me.LLbrtrb.Values.Text = "Nếu lỡ xóa mất , bấm để lấy lại"
            '
            'LLbappearance
            '
            Me.TextProvider.SetText(Me.LLbappearance, Localization.CommonText.Appearance)
            Me.TextProvider.SetShowText(Me.LLbappearance, False)
            Me.LLbappearance.Location = New System.Drawing.Point(10, 277)
            Me.LLbappearance.Name = "LLbappearance"
            Me.LLbappearance.Size = New System.Drawing.Size(194, 20)
            Me.LLbappearance.TabIndex = 91
            Me.LLbappearance.Text = "Display properties -> Appearance"
            Me.LLbappearance.Values.ExtraText = ""
            Me.LLbappearance.Values.Image = Nothing
            Me.LLbappearance.Values.Text = "Display properties -> Appearance"
            '
            'LLbrlic
            '
            Me.TextProvider.SetText(Me.LLbrlic, Localization.CommonText.Refresh)
            Me.TextProvider.SetShowText(Me.LLbrlic, False)
            Me.LLbrlic.Location = New System.Drawing.Point(10, 314)
            Me.LLbrlic.Name = "LLbrlic"
            Me.LLbrlic.Size = New System.Drawing.Size(111, 20)
            Me.LLbrlic.TabIndex = 91
            Me.LLbrlic.Text = "Reload Icon Cache"
            Me.LLbrlic.Values.ExtraText = ""
            Me.LLbrlic.Values.Image = Nothing
            Me.LLbrlic.Values.Text = "Reload Icon Cache"
            '
            'TS
            '
            Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
            Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
            Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Butsfrefresh, Me.Butdel, Me.Butcopy, Me.Butpaste, Me.Butcsc, Me.ToolStripSeparator2, Me.Butned, Me.ButSFDelClsid, Me.ButRegJump, Me.ToolStripSeparator6, Me.ButRsCt})
            Me.TS.Location = New System.Drawing.Point(3, 470)
            Me.TS.Name = "TS"
            Me.TS.Size = New System.Drawing.Size(561, 25)
            Me.TS.TabIndex = 1
            '
            'Butsfrefresh
            '
            Me.TextProvider.SetText(Me.Butsfrefresh, Localization.CommonText.Refresh)
            Me.Butsfrefresh.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Butsfrefresh.Name = "Butsfrefresh"
            Me.Butsfrefresh.Size = New System.Drawing.Size(58, 22)
            Me.Butsfrefresh.Text = "Làm tươi"
            '
            'Butdel
            '
            Me.TextProvider.SetText(Me.Butdel, Localization.CommonText.Delete)
            Me.Butdel.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Butdel.Margin = New System.Windows.Forms.Padding(0)
            Me.Butdel.Name = "Butdel"
            Me.Butdel.Size = New System.Drawing.Size(31, 25)
            Me.Butdel.Text = "Xóa"
            '
            'Butcopy
            '
            Me.Butcopy.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Butcopy.Margin = New System.Windows.Forms.Padding(0)
            Me.Butcopy.Name = "Butcopy"
            Me.Butcopy.Size = New System.Drawing.Size(59, 25)
            Me.Butcopy.Text = "Sao chép"
            '
            'Butpaste
            '
            Me.Butpaste.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MIHelp, Me.MIalluser, Me.MIuser})
            Me.Butpaste.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Butpaste.Name = "Butpaste"
            Me.Butpaste.Size = New System.Drawing.Size(41, 22)
            Me.Butpaste.Text = "Dán"
            '
            'MIHelp
            '
            Me.MIHelp.Name = "MIHelp"
            Me.MIHelp.Size = New System.Drawing.Size(206, 22)
            Me.MIHelp.Text = "!!!"
            '
            'MIalluser
            '
            Me.MIalluser.Name = "MIalluser"
            Me.MIalluser.Size = New System.Drawing.Size(206, 22)
            Me.MIalluser.Text = "Cho tất cả người dùng"
            '
            'MIuser
            '
            Me.MIuser.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
            Me.MIuser.Name = "MIuser"
            Me.MIuser.Size = New System.Drawing.Size(206, 22)
            Me.MIuser.Text = "Cho người dùng hiện tại"
            '
            'Butcsc
            '
            Me.Butcsc.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Butcsc.Margin = New System.Windows.Forms.Padding(0)
            Me.Butcsc.Name = "Butcsc"
            Me.Butcsc.Size = New System.Drawing.Size(64, 25)
            Me.Butcsc.Text = "Tạo lối tắt"
            '
            'ToolStripSeparator2
            '
            Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
            Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
            '
            'Butned
            '
            Me.Butned.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.Butned.Name = "Butned"
            Me.Butned.Size = New System.Drawing.Size(85, 22)
            Me.Butned.Text = "Vô hiệu CLSID"
            '
            'ButSFDelClsid
            '
            Me.TextProvider.SetText(Me.ButSFDelClsid, Localization.CommonText.Delete)
            Me.ButSFDelClsid.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ButSFDelClsid.Name = "ButSFDelClsid"
            Me.ButSFDelClsid.Size = New System.Drawing.Size(65, 22)
            Me.ButSFDelClsid.Text = "Xóa CLSID"
            '
            'ButRegJump
            '
            Me.TextProvider.SetText(Me.ButRegJump, Localization.CommonText.Registry)
            Me.TextProvider.SetShowText(Me.ButRegJump, False)
            Me.ButRegJump.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ButRegJump.Name = "ButRegJump"
            Me.ButRegJump.Size = New System.Drawing.Size(23, 22)
            '
            'ToolStripSeparator6
            '
            Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
            Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
            '
            'ButRsCt
            '
            Me.TextProvider.SetText(Me.ButRsCt, Localization.CommonText.Restore)
            Me.TextProvider.SetShowText(Me.ButRsCt, False)
            Me.ButRsCt.ImageTransparentColor = System.Drawing.Color.Magenta
            Me.ButRsCt.Name = "ButRsCt"
            Me.ButRsCt.Size = New System.Drawing.Size(225, 19)
            Me.ButRsCt.Text = "Xóa tên và biểu tượng tự chọn của tất cả"
            '
            'TCsf
            '
            Me.TCsf.Controls.Add(Me.TPsfdt)
            Me.TCsf.Controls.Add(Me.TPsfmc)
            Me.TCsf.Controls.Add(Me.TPsfmn)
            Me.TCsf.Controls.Add(Me.TPsfcp)
            Me.TCsf.Controls.Add(Me.TPsfsm)
            Me.TCsf.Controls.Add(Me.TPsfwd)
            Me.TCsf.Controls.Add(Me.TPne)
            Me.TCsf.Location = New System.Drawing.Point(6, 6)
            Me.TCsf.Multiline = True
            Me.TCsf.Name = "TCsf"
            Me.TCsf.Padding = New System.Drawing.Point(0, 0)
            Me.TCsf.SelectedIndex = 0
            Me.TCsf.Size = New System.Drawing.Size(565, 224)
            Me.TCsf.TabIndex = 0
            '
            'TPsfdt
            '
            Me.TPsfdt.Controls.Add(Me.LV1)
            Me.TPsfdt.Location = New System.Drawing.Point(4, 52)
            Me.TPsfdt.Name = "TPsfdt"
            Me.TPsfdt.Size = New System.Drawing.Size(557, 168)
            Me.TPsfdt.TabIndex = 0
            Me.TPsfdt.Text = "Desktop #"
            '
            'LV1
            '
            Me.LV1.CheckBoxes = True
            Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN, Me.ColumnHeader2, Me.Flag})
            Me.LV1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.LV1.FullRowSelect = True
            Me.LV1.HideSelection = False
            Me.LV1.LargeImageList = Me.IL2
            Me.LV1.Location = New System.Drawing.Point(0, 0)
            Me.LV1.Name = "LV1"
            Me.LV1.Size = New System.Drawing.Size(557, 168)
            Me.LV1.TabIndex = 0
            Me.LV1.TileSize = New System.Drawing.Size(200, 32)
            Me.LV1.UseCompatibleStateImageBehavior = False
            '
            'CLN
            '
            Me.CLN.Text = "Tên"
            Me.CLN.Width = 150
            '
            'ColumnHeader2
            '
            Me.ColumnHeader2.Text = "CLSID"
            Me.ColumnHeader2.Width = 200
            '
            'Flag
            '
            Me.Flag.Text = "Người dùng"
            Me.Flag.Width = 100
            '
            'IL2
            '
            Me.IL2.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            Me.IL2.ImageSize = New System.Drawing.Size(32, 32)
            Me.IL2.TransparentColor = System.Drawing.Color.Transparent
            '
            'TPsfmc
            '
            Me.TPsfmc.Controls.Add(Me.LV2)
            Me.TPsfmc.Location = New System.Drawing.Point(4, 52)
            Me.TPsfmc.Name = "TPsfmc"
            Me.TPsfmc.Size = New System.Drawing.Size(557, 168)
            Me.TPsfmc.TabIndex = 1
            Me.TPsfmc.Text = "My Computer #"
            '
            'LV2
            '
            Me.LV2.CheckBoxes = True
            Me.LV2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN2, Me.ColumnHeader4, Me.ColumnHeader3})
            Me.LV2.Dock = System.Windows.Forms.DockStyle.Fill
            Me.LV2.FullRowSelect = True
            Me.LV2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LV2.HideSelection = False
            Me.LV2.LargeImageList = Me.IL2
            Me.LV2.Location = New System.Drawing.Point(0, 0)
            Me.LV2.Name = "LV2"
            Me.LV2.Size = New System.Drawing.Size(557, 168)
            Me.LV2.TabIndex = 1
            Me.LV2.TileSize = New System.Drawing.Size(200, 32)
            Me.LV2.UseCompatibleStateImageBehavior = False
            '
            'CLN2
            '
            Me.CLN2.Text = "Tên"
            Me.CLN2.Width = 150
            '
            'ColumnHeader4
            '
            Me.ColumnHeader4.Text = "CLSID"
            Me.ColumnHeader4.Width = 200
            '
            'ColumnHeader3
            '
            Me.ColumnHeader3.Text = "Người dùng"
            Me.ColumnHeader3.Width = 100
            '
            'TPsfmn
            '
            Me.TPsfmn.Controls.Add(Me.LV3)
            Me.TPsfmn.Location = New System.Drawing.Point(4, 52)
            Me.TPsfmn.Name = "TPsfmn"
            Me.TPsfmn.Size = New System.Drawing.Size(557, 168)
            Me.TPsfmn.TabIndex = 2
            Me.TPsfmn.Text = "My Network Places #"
            '
            'LV3
            '
            Me.LV3.CheckBoxes = True
            Me.LV3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN3, Me.ColumnHeader6, Me.ColumnHeader5})
            Me.LV3.Dock = System.Windows.Forms.DockStyle.Fill
            Me.LV3.FullRowSelect = True
            Me.LV3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LV3.HideSelection = False
            Me.LV3.LargeImageList = Me.IL2
            Me.LV3.Location = New System.Drawing.Point(0, 0)
            Me.LV3.Name = "LV3"
            Me.LV3.Size = New System.Drawing.Size(557, 168)
            Me.LV3.TabIndex = 1
            Me.LV3.TileSize = New System.Drawing.Size(200, 32)
            Me.LV3.UseCompatibleStateImageBehavior = False
            '
            'CLN3
            '
            Me.CLN3.Text = "Tên"
            Me.CLN3.Width = 150
            '
            'ColumnHeader6
            '
            Me.ColumnHeader6.Text = "CLSID"
            Me.ColumnHeader6.Width = 200
            '
            'ColumnHeader5
            '
            Me.ColumnHeader5.Text = "Người dùng"
            Me.ColumnHeader5.Width = 100
            '
            'TPsfcp
            '
            Me.TPsfcp.Controls.Add(Me.LV4)
            Me.TPsfcp.Location = New System.Drawing.Point(4, 52)
            Me.TPsfcp.Name = "TPsfcp"
            Me.TPsfcp.Size = New System.Drawing.Size(557, 168)
            Me.TPsfcp.TabIndex = 4
            Me.TPsfcp.Text = "Control Panel #"
            '
            'LV4
            '
            Me.LV4.CheckBoxes = True
            Me.LV4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN4, Me.ColumnHeader8, Me.ColumnHeader7})
            Me.LV4.Dock = System.Windows.Forms.DockStyle.Fill
            Me.LV4.FullRowSelect = True
            Me.LV4.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LV4.HideSelection = False
            Me.LV4.LargeImageList = Me.IL2
            Me.LV4.Location = New System.Drawing.Point(0, 0)
            Me.LV4.Name = "LV4"
            Me.LV4.Size = New System.Drawing.Size(557, 168)
            Me.LV4.TabIndex = 1
            Me.LV4.TileSize = New System.Drawing.Size(200, 32)
            Me.LV4.UseCompatibleStateImageBehavior = False
            '
            'CLN4
            '
            Me.CLN4.Text = "Tên"
            Me.CLN4.Width = 150
            '
            'ColumnHeader8
            '
            Me.ColumnHeader8.Text = "CLSID"
            Me.ColumnHeader8.Width = 200
            '
            'ColumnHeader7
            '
            Me.ColumnHeader7.Text = "Người dùng"
            Me.ColumnHeader7.Width = 100
            '
            'TPsfsm
            '
            Me.TPsfsm.Controls.Add(Me.LVStMn)
            Me.TPsfsm.Location = New System.Drawing.Point(4, 52)
            Me.TPsfsm.Name = "TPsfsm"
            Me.TPsfsm.Size = New System.Drawing.Size(557, 168)
            Me.TPsfsm.TabIndex = 6
            Me.TPsfsm.Text = "Start Menu #"
            '
            'LVStMn
            '
            Me.LVStMn.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN6, Me.ColumnHeader10})
            Me.LVStMn.Dock = System.Windows.Forms.DockStyle.Fill
            Me.LVStMn.FullRowSelect = True
            Me.LVStMn.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LVStMn.HideSelection = False
            Me.LVStMn.LargeImageList = Me.IL2
            Me.LVStMn.Location = New System.Drawing.Point(0, 0)
            Me.LVStMn.Name = "LVStMn"
            Me.LVStMn.Size = New System.Drawing.Size(557, 168)
            Me.LVStMn.TabIndex = 1
            Me.LVStMn.TileSize = New System.Drawing.Size(200, 32)
            Me.LVStMn.UseCompatibleStateImageBehavior = False
            '
            'CLN6
            '
            Me.CLN6.Text = "Tên"
            Me.CLN6.Width = 150
            '
            'ColumnHeader10
            '
            Me.ColumnHeader10.Text = "CLSID"
            Me.ColumnHeader10.Width = 200
            '
            'TPsfwd
            '
            Me.TPsfwd.Controls.Add(Me.LVwd)
            Me.TPsfwd.Location = New System.Drawing.Point(4, 52)
            Me.TPsfwd.Name = "TPsfwd"
            Me.TPsfwd.Size = New System.Drawing.Size(557, 168)
            Me.TPsfwd.TabIndex = 3
            Me.TPsfwd.Text = "Windows"
            '
            'LVwd
            '
            Me.LVwd.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN8, Me.ColumnHeader15})
            Me.LVwd.Dock = System.Windows.Forms.DockStyle.Fill
            Me.LVwd.FullRowSelect = True
            Me.LVwd.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LVwd.HideSelection = False
            Me.LVwd.LargeImageList = Me.IL2
            Me.LVwd.Location = New System.Drawing.Point(0, 0)
            Me.LVwd.Name = "LVwd"
            Me.LVwd.Size = New System.Drawing.Size(557, 168)
            Me.LVwd.TabIndex = 1
            Me.LVwd.TileSize = New System.Drawing.Size(200, 32)
            Me.LVwd.UseCompatibleStateImageBehavior = False
            '
            'CLN8
            '
            Me.CLN8.Text = "Tên"
            Me.CLN8.Width = 150
            '
            'ColumnHeader15
            '
            Me.ColumnHeader15.Text = "CLSID"
            Me.ColumnHeader15.Width = 200
            '
            'TPne
            '
            Me.TPne.Controls.Add(Me.TBneadd)
            Me.TPne.Controls.Add(Me.Butneadd)
            Me.TPne.Controls.Add(Me.Butnedel)
            Me.TPne.Controls.Add(Me.LVne)
            Me.TPne.Controls.Add(Me.Lbclsid)
            Me.TPne.Location = New System.Drawing.Point(4, 52)
            Me.TPne.Name = "TPne"
            Me.TPne.Size = New System.Drawing.Size(557, 168)
            Me.TPne.TabIndex = 5
            Me.TPne.Text = "CLSID bị vô hiệu #"
            '
            'TBneadd
            '
            Me.TBneadd.Location = New System.Drawing.Point(156, 141)
            Me.TBneadd.Name = "TBneadd"
            Me.TBneadd.Size = New System.Drawing.Size(250, 22)
            Me.TBneadd.TabIndex = 4
            Me.TBneadd.Text = "{12345678-1234-1234-1234-123456789012}"
            '
            'Butneadd
            '
            Me.TextProvider.SetText(Me.Butneadd, Localization.CommonText.Add)
            Me.TextProvider.SetShowText(Me.Butneadd, False)
            Me.Butneadd.Location = New System.Drawing.Point(126, 138)
            Me.Butneadd.Name = "Butneadd"
            Me.Butneadd.Size = New System.Drawing.Size(24, 24)
            Me.Butneadd.TabIndex = 3
            Me.Butneadd.Values.ExtraText = ""
            Me.Butneadd.Values.Image = Nothing
            Me.Butneadd.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butneadd.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butneadd.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butneadd.Values.Text = ""
            '
            'Butnedel
            '
            Me.TextProvider.SetText(Me.Butnedel, Localization.CommonText.Delete)
            Me.TextProvider.SetShowText(Me.Butnedel, False)
            Me.Butnedel.Location = New System.Drawing.Point(96, 138)
            Me.Butnedel.Name = "Butnedel"
            Me.Butnedel.Size = New System.Drawing.Size(24, 24)
            Me.Butnedel.TabIndex = 2
            Me.Butnedel.Values.ExtraText = ""
            Me.Butnedel.Values.Image = Nothing
            Me.Butnedel.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butnedel.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butnedel.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butnedel.Values.Text = ""
            '
            'LVne
            '
            Me.LVne.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLSID, Me.CLN5})
            Me.LVne.FullRowSelect = True
            Me.LVne.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LVne.Location = New System.Drawing.Point(3, 16)
            Me.LVne.Name = "LVne"
            Me.LVne.Size = New System.Drawing.Size(545, 119)
            Me.LVne.SmallImageList = Me.IL3
            Me.LVne.Sorting = System.Windows.Forms.SortOrder.Ascending
            Me.LVne.TabIndex = 1
            Me.LVne.UseCompatibleStateImageBehavior = False
            Me.LVne.View = System.Windows.Forms.View.Details
            '
            'CLSID
            '
            Me.CLSID.Text = "CLSID"
            Me.CLSID.Width = 250
            '
            'CLN5
            '
            Me.CLN5.Text = ""
            Me.CLN5.Width = 200
            '
            'IL3
            '
            Me.IL3.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            Me.IL3.ImageSize = New System.Drawing.Size(16, 16)
            Me.IL3.TransparentColor = System.Drawing.Color.Transparent
            '
            'Lbclsid
            '
            Me.Lbclsid.AutoSize = True
            Me.Lbclsid.Dock = System.Windows.Forms.DockStyle.Top
            Me.Lbclsid.Location = New System.Drawing.Point(0, 0)
            Me.Lbclsid.Name = "Lbclsid"
            Me.Lbclsid.Size = New System.Drawing.Size(327, 13)
            Me.Lbclsid.TabIndex = 0
            Me.Lbclsid.Text = "Những CLSID trong danh sách sẽ không được liệt kê trong Explorer"
            '
            'ColumnHeader9
            '
            Me.ColumnHeader9.Text = "Tên"
            Me.ColumnHeader9.Width = 266
            '
            'TCsfedit
            '
            Me.TCsfedit.Controls.Add(Me.TBsfappear)
            Me.TCsfedit.Controls.Add(Me.TPsfcm)
            Me.TCsfedit.Location = New System.Drawing.Point(6, 236)
            Me.TCsfedit.Name = "TCsfedit"
            Me.TCsfedit.SelectedIndex = 0
            Me.TCsfedit.Size = New System.Drawing.Size(565, 231)
            Me.TCsfedit.TabIndex = 56
            '
            'TBsfappear
            '
            Me.TBsfappear.Controls.Add(Me.ButSFdf)
            Me.TBsfappear.Controls.Add(Me.Lbsfappear)
            Me.TBsfappear.Controls.Add(Me.Butdficon)
            Me.TBsfappear.Controls.Add(Me.TBdesc)
            Me.TBsfappear.Controls.Add(Me.TBdficon)
            Me.TBsfappear.Controls.Add(Me.TBcticon)
            Me.TBsfappear.Controls.Add(Me.TBctname)
            Me.TBsfappear.Controls.Add(Me.Butcticon)
            Me.TBsfappear.Controls.Add(Me.TBlcname)
            Me.TBsfappear.Controls.Add(Me.TBdfname)
            Me.TBsfappear.Controls.Add(Me.Butsfedit)
            Me.TBsfappear.Location = New System.Drawing.Point(4, 28)
            Me.TBsfappear.Name = "TBsfappear"
            Me.TBsfappear.Padding = New System.Windows.Forms.Padding(3)
            Me.TBsfappear.Size = New System.Drawing.Size(557, 199)
            Me.TBsfappear.TabIndex = 0
            Me.TBsfappear.Text = "Hình thức"
            '
            'ButSFdf
            '
            Me.TextProvider.SetText(Me.ButSFdf, Localization.CommonText.Defaults)
            Me.ButSFdf.Location = New System.Drawing.Point(269, 162)
            Me.ButSFdf.Name = "ButSFdf"
            Me.ButSFdf.Size = New System.Drawing.Size(100, 24)
            Me.ButSFdf.TabIndex = 57
            Me.ButSFdf.Text = "Mặc định"
            Me.ButSFdf.Values.ExtraText = ""
            Me.ButSFdf.Values.Image = Nothing
            Me.ButSFdf.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButSFdf.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButSFdf.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButSFdf.Values.Text = "Mặc định"
            '
            'Lbsfappear
            '
            Me.Lbsfappear.AutoSize = True
            Me.Lbsfappear.Location = New System.Drawing.Point(9, 9)
            Me.Lbsfappear.Name = "Lbsfappear"
            Me.Lbsfappear.Size = New System.Drawing.Size(105, 143)
            Me.Lbsfappear.TabIndex = 50
            Me.Lbsfappear.Text = "Tên mặc định" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tên riêng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tên tự chọn" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mô tả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biểu tượng mặc định" & _
                Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biểu tượng tự chọn"
            '
            'Butdficon
            '
            Me.TextProvider.SetText(Me.Butdficon, Localization.CommonText.Browse)
            Me.TextProvider.SetShowText(Me.Butdficon, False)
            Me.Butdficon.Location = New System.Drawing.Point(459, 108)
            Me.Butdficon.Name = "Butdficon"
            Me.Butdficon.Size = New System.Drawing.Size(24, 24)
            Me.Butdficon.TabIndex = 55
            Me.Butdficon.Values.ExtraText = ""
            Me.Butdficon.Values.Image = Nothing
            Me.Butdficon.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butdficon.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butdficon.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butdficon.Values.Text = ""
            '
            'TBdesc
            '
            Me.TBdesc.Location = New System.Drawing.Point(153, 84)
            Me.TBdesc.Name = "TBdesc"
            Me.TBdesc.Size = New System.Drawing.Size(300, 22)
            Me.TBdesc.TabIndex = 47
            '
            'TBdficon
            '
            Me.TBdficon.Location = New System.Drawing.Point(153, 110)
            Me.TBdficon.Name = "TBdficon"
            Me.TBdficon.Size = New System.Drawing.Size(300, 22)
            Me.TBdficon.TabIndex = 54
            '
            'TBcticon
            '
            Me.TBcticon.Location = New System.Drawing.Point(153, 136)
            Me.TBcticon.Name = "TBcticon"
            Me.TBcticon.Size = New System.Drawing.Size(300, 22)
            Me.TBcticon.TabIndex = 49
            '
            'TBctname
            '
            Me.TBctname.Location = New System.Drawing.Point(153, 58)
            Me.TBctname.Name = "TBctname"
            Me.TBctname.Size = New System.Drawing.Size(300, 22)
            Me.TBctname.TabIndex = 53
            '
            'Butcticon
            '
            Me.TextProvider.SetText(Me.Butcticon, Localization.CommonText.Browse)
            Me.TextProvider.SetShowText(Me.Butcticon, False)
            Me.Butcticon.Location = New System.Drawing.Point(459, 134)
            Me.Butcticon.Name = "Butcticon"
            Me.Butcticon.Size = New System.Drawing.Size(24, 24)
            Me.Butcticon.TabIndex = 48
            Me.Butcticon.Values.ExtraText = ""
            Me.Butcticon.Values.Image = Nothing
            Me.Butcticon.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butcticon.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butcticon.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butcticon.Values.Text = ""
            '
            'TBlcname
            '
            Me.TBlcname.Location = New System.Drawing.Point(153, 32)
            Me.TBlcname.Name = "TBlcname"
            Me.TBlcname.Size = New System.Drawing.Size(300, 22)
            Me.TBlcname.TabIndex = 52
            '
            'TBdfname
            '
            Me.TBdfname.Location = New System.Drawing.Point(153, 6)
            Me.TBdfname.Name = "TBdfname"
            Me.TBdfname.Size = New System.Drawing.Size(300, 22)
            Me.TBdfname.TabIndex = 51
            '
            'Butsfedit
            '
            Me.TextProvider.SetText(Me.Butsfedit, Localization.CommonText.Ok)
            Me.Butsfedit.Location = New System.Drawing.Point(163, 162)
            Me.Butsfedit.Name = "Butsfedit"
            Me.Butsfedit.Size = New System.Drawing.Size(100, 24)
            Me.Butsfedit.TabIndex = 56
            Me.Butsfedit.Text = "Chấp nhận"
            Me.Butsfedit.Values.ExtraText = ""
            Me.Butsfedit.Values.Image = Nothing
            Me.Butsfedit.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.Butsfedit.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.Butsfedit.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.Butsfedit.Values.Text = "Chấp nhận"
            '
            'TPsfcm
            '
            Me.TPsfcm.Controls.Add(Me.ECMsf)
            Me.TPsfcm.Location = New System.Drawing.Point(4, 28)
            Me.TPsfcm.Name = "TPsfcm"
            Me.TPsfcm.Padding = New System.Windows.Forms.Padding(3)
            Me.TPsfcm.Size = New System.Drawing.Size(557, 199)
            Me.TPsfcm.TabIndex = 1
            Me.TPsfcm.Text = "Context Menu"
            '
            'ECMsf
            '
            Me.ECMsf.BackColor = System.Drawing.Color.Transparent
            Me.ECMsf.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ECMsf.Location = New System.Drawing.Point(3, 3)
            Me.ECMsf.Name = "ECMsf"
            Me.ECMsf.Size = New System.Drawing.Size(551, 193)
            Me.ECMsf.TabIndex = 0
            '
            'ColumnHeader13
            '
            Me.ColumnHeader13.Text = "Tên"
            Me.ColumnHeader13.Width = 108
            '
            'ColumnHeader14
            '
            Me.ColumnHeader14.Text = "Command"
            Me.ColumnHeader14.Width = 243
            '
            'TBFtAdd
            '
            Me.TBFtAdd.Location = New System.Drawing.Point(194, 199)
            Me.TBFtAdd.Name = "TBFtAdd"
            Me.TBFtAdd.Size = New System.Drawing.Size(100, 22)
            Me.TBFtAdd.TabIndex = 62
            '
            'ButFtAdd
            '
            Me.TextProvider.SetText(Me.ButFtAdd, Localization.CommonText.Add)
            Me.ButFtAdd.Location = New System.Drawing.Point(113, 197)
            Me.ButFtAdd.Name = "ButFtAdd"
            Me.ButFtAdd.Size = New System.Drawing.Size(75, 25)
            Me.ButFtAdd.TabIndex = 61
            Me.ButFtAdd.Text = "Thêm"
            Me.ButFtAdd.Values.ExtraText = ""
            Me.ButFtAdd.Values.Image = Nothing
            Me.ButFtAdd.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtAdd.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtAdd.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtAdd.Values.Text = "Thêm"
            '
            'ButFtDel
            '
            Me.TextProvider.SetText(Me.ButFtDel, Localization.CommonText.Delete)
            Me.ButFtDel.Location = New System.Drawing.Point(32, 197)
            Me.ButFtDel.Name = "ButFtDel"
            Me.ButFtDel.Size = New System.Drawing.Size(75, 25)
            Me.ButFtDel.TabIndex = 60
            Me.ButFtDel.Text = "Xóa"
            Me.ButFtDel.Values.ExtraText = ""
            Me.ButFtDel.Values.Image = Nothing
            Me.ButFtDel.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtDel.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtDel.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtDel.Values.Text = "Xóa"
            '
            'LVft2
            '
            Me.LVft2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN7, Me.ColumnHeader11})
            Me.LVft2.FullRowSelect = True
            Me.LVft2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LVft2.HideSelection = False
            Me.LVft2.Location = New System.Drawing.Point(362, 6)
            Me.LVft2.Name = "LVft2"
            Me.LVft2.Size = New System.Drawing.Size(213, 190)
            Me.LVft2.SmallImageList = Me.IL_shell
            Me.LVft2.TabIndex = 59
            Me.LVft2.UseCompatibleStateImageBehavior = False
            Me.LVft2.View = System.Windows.Forms.View.Details
            '
            'CLN7
            '
            Me.CLN7.Text = "Phần mở rộng"
            Me.CLN7.Width = 84
            '
            'ColumnHeader11
            '
            Me.ColumnHeader11.Text = "Kiểu tập tin"
            Me.ColumnHeader11.Width = 240
            '
            'IL_shell
            '
            Me.IL_shell.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            Me.IL_shell.ImageSize = New System.Drawing.Size(16, 16)
            Me.IL_shell.TransparentColor = System.Drawing.Color.Transparent
            '
            'LbFt1
            '
            Me.LbFt1.Location = New System.Drawing.Point(362, 199)
            Me.LbFt1.Name = "LbFt1"
            Me.LbFt1.Size = New System.Drawing.Size(199, 30)
            Me.LbFt1.TabIndex = 58
            Me.LbFt1.Text = "Nhấp đôi ở danh sách bên trái để đưa vào đây"
            '
            'TCft
            '
            Me.TCft.Controls.Add(Me.TPFtGnr)
            Me.TCft.Controls.Add(Me.TPFtCm)
            Me.TCft.Location = New System.Drawing.Point(6, 227)
            Me.TCft.Name = "TCft"
            Me.TCft.SelectedIndex = 0
            Me.TCft.Size = New System.Drawing.Size(569, 248)
            Me.TCft.TabIndex = 57
            '
            'TPFtGnr
            '
            Me.TPFtGnr.Controls.Add(Me.ButFtTi)
            Me.TPFtGnr.Controls.Add(Me.ButFtQt)
            Me.TPFtGnr.Controls.Add(Me.ButFtIt)
            Me.TPFtGnr.Controls.Add(Me.CBShowExt)
            Me.TPFtGnr.Controls.Add(Me.CBHideExt)
            Me.TPFtGnr.Controls.Add(Me.CBIsSc)
            Me.TPFtGnr.Controls.Add(Me.ButFtOk)
            Me.TPFtGnr.Controls.Add(Me.LbFtApp)
            Me.TPFtGnr.Controls.Add(Me.ButFtIcon)
            Me.TPFtGnr.Controls.Add(Me.TBFtQt)
            Me.TPFtGnr.Controls.Add(Me.TBFtTi)
            Me.TPFtGnr.Controls.Add(Me.TBFtIt)
            Me.TPFtGnr.Controls.Add(Me.TBFtIcon)
            Me.TPFtGnr.Controls.Add(Me.TBFtName)
            Me.TPFtGnr.Location = New System.Drawing.Point(4, 28)
            Me.TPFtGnr.Name = "TPFtGnr"
            Me.TPFtGnr.Padding = New System.Windows.Forms.Padding(3)
            Me.TPFtGnr.Size = New System.Drawing.Size(561, 216)
            Me.TPFtGnr.TabIndex = 0
            Me.TPFtGnr.Text = "Chung"
            '
            'ButFtTi
            '
            Me.TextProvider.SetText(Me.ButFtTi, Localization.CommonText.Browse)
            Me.TextProvider.SetShowText(Me.ButFtTi, False)
            Me.ButFtTi.Location = New System.Drawing.Point(458, 108)
            Me.ButFtTi.Name = "ButFtTi"
            Me.ButFtTi.Size = New System.Drawing.Size(24, 24)
            Me.ButFtTi.TabIndex = 63
            Me.ButFtTi.Values.ExtraText = ""
            Me.ButFtTi.Values.Image = Nothing
            Me.ButFtTi.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtTi.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtTi.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtTi.Values.Text = ""
            '
            'ButFtQt
            '
            Me.TextProvider.SetText(Me.ButFtQt, Localization.CommonText.Browse)
            Me.TextProvider.SetShowText(Me.ButFtQt, False)
            Me.ButFtQt.Location = New System.Drawing.Point(458, 81)
            Me.ButFtQt.Name = "ButFtQt"
            Me.ButFtQt.Size = New System.Drawing.Size(24, 24)
            Me.ButFtQt.TabIndex = 62
            Me.ButFtQt.Values.ExtraText = ""
            Me.ButFtQt.Values.Image = Nothing
            Me.ButFtQt.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtQt.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtQt.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtQt.Values.Text = ""
            '
            'ButFtIt
            '
            Me.TextProvider.SetText(Me.ButFtIt, Localization.CommonText.Browse)
            Me.TextProvider.SetShowText(Me.ButFtIt, False)
            Me.ButFtIt.Location = New System.Drawing.Point(458, 55)
            Me.ButFtIt.Name = "ButFtIt"
            Me.ButFtIt.Size = New System.Drawing.Size(24, 24)
            Me.ButFtIt.TabIndex = 61
            Me.ButFtIt.Values.ExtraText = ""
            Me.ButFtIt.Values.Image = Nothing
            Me.ButFtIt.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtIt.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtIt.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtIt.Values.Text = ""
            '
            'CBShowExt
            '
            Me.CBShowExt.Checked = False
            Me.CBShowExt.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBShowExt.Location = New System.Drawing.Point(9, 193)
            Me.CBShowExt.Name = "CBShowExt"
            Me.CBShowExt.Size = New System.Drawing.Size(159, 20)
            Me.CBShowExt.TabIndex = 60
            Me.CBShowExt.Text = "Luôn hiện phần mở rộng"
            Me.CBShowExt.Values.ExtraText = ""
            Me.CBShowExt.Values.Image = Nothing
            Me.CBShowExt.Values.Text = "Luôn hiện phần mở rộng"
            '
            'CBHideExt
            '
            Me.CBHideExt.Checked = False
            Me.CBHideExt.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBHideExt.Location = New System.Drawing.Point(9, 170)
            Me.CBHideExt.Name = "CBHideExt"
            Me.CBHideExt.Size = New System.Drawing.Size(213, 20)
            Me.CBHideExt.TabIndex = 59
            Me.CBHideExt.Text = "Không bao giờ hiện phần mở rộng"
            Me.CBHideExt.Values.ExtraText = ""
            Me.CBHideExt.Values.Image = Nothing
            Me.CBHideExt.Values.Text = "Không bao giờ hiện phần mở rộng"
            '
            'CBIsSc
            '
            Me.CBIsSc.Checked = False
            Me.CBIsSc.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBIsSc.Location = New System.Drawing.Point(10, 147)
            Me.CBIsSc.Name = "CBIsSc"
            Me.CBIsSc.Size = New System.Drawing.Size(329, 20)
            Me.CBIsSc.TabIndex = 58
            Me.CBIsSc.Text = "Là Shortcut ( biểu tượng của tập tin sẽ có dấu Shortcut )"
            Me.CBIsSc.Values.ExtraText = ""
            Me.CBIsSc.Values.Image = Nothing
            Me.CBIsSc.Values.Text = "Là Shortcut ( biểu tượng của tập tin sẽ có dấu Shortcut )"
            '
            'ButFtOk
            '
            Me.TextProvider.SetText(Me.ButFtOk, Localization.CommonText.Ok)
            Me.ButFtOk.Location = New System.Drawing.Point(382, 170)
            Me.ButFtOk.Name = "ButFtOk"
            Me.ButFtOk.Size = New System.Drawing.Size(100, 40)
            Me.ButFtOk.TabIndex = 56
            Me.ButFtOk.Text = "Chấp nhận"
            Me.ButFtOk.Values.ExtraText = ""
            Me.ButFtOk.Values.Image = Nothing
            Me.ButFtOk.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtOk.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtOk.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtOk.Values.Text = "Chấp nhận"
            '
            'LbFtApp
            '
            Me.LbFtApp.AutoSize = True
            Me.LbFtApp.Location = New System.Drawing.Point(9, 9)
            Me.LbFtApp.Name = "LbFtApp"
            Me.LbFtApp.Size = New System.Drawing.Size(58, 117)
            Me.LbFtApp.TabIndex = 50
            Me.LbFtApp.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biểu tượng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Info Tip" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Quick Tip" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tile Info"
            '
            'ButFtIcon
            '
            Me.TextProvider.SetText(Me.ButFtIcon, Localization.CommonText.Browse)
            Me.TextProvider.SetShowText(Me.ButFtIcon, False)
            Me.ButFtIcon.Location = New System.Drawing.Point(458, 29)
            Me.ButFtIcon.Name = "ButFtIcon"
            Me.ButFtIcon.Size = New System.Drawing.Size(24, 24)
            Me.ButFtIcon.TabIndex = 55
            Me.ButFtIcon.Values.ExtraText = ""
            Me.ButFtIcon.Values.Image = Nothing
            Me.ButFtIcon.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButFtIcon.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButFtIcon.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButFtIcon.Values.Text = ""
            '
            'TBFtQt
            '
            Me.TBFtQt.Location = New System.Drawing.Point(102, 84)
            Me.TBFtQt.Name = "TBFtQt"
            Me.TBFtQt.Size = New System.Drawing.Size(350, 22)
            Me.TBFtQt.TabIndex = 47
            '
            'TBFtTi
            '
            Me.TBFtTi.Location = New System.Drawing.Point(102, 110)
            Me.TBFtTi.Name = "TBFtTi"
            Me.TBFtTi.Size = New System.Drawing.Size(350, 22)
            Me.TBFtTi.TabIndex = 54
            '
            'TBFtIt
            '
            Me.TBFtIt.Location = New System.Drawing.Point(102, 58)
            Me.TBFtIt.Name = "TBFtIt"
            Me.TBFtIt.Size = New System.Drawing.Size(350, 22)
            Me.TBFtIt.TabIndex = 53
            '
            'TBFtIcon
            '
            Me.TBFtIcon.Location = New System.Drawing.Point(102, 32)
            Me.TBFtIcon.Name = "TBFtIcon"
            Me.TBFtIcon.Size = New System.Drawing.Size(350, 22)
            Me.TBFtIcon.TabIndex = 52
            '
            'TBFtName
            '
            Me.TBFtName.Location = New System.Drawing.Point(102, 6)
            Me.TBFtName.Name = "TBFtName"
            Me.TBFtName.Size = New System.Drawing.Size(350, 22)
            Me.TBFtName.TabIndex = 51
            '
            'TPFtCm
            '
            Me.TPFtCm.Controls.Add(Me.ECM)
            Me.TPFtCm.Location = New System.Drawing.Point(4, 28)
            Me.TPFtCm.Name = "TPFtCm"
            Me.TPFtCm.Padding = New System.Windows.Forms.Padding(3)
            Me.TPFtCm.Size = New System.Drawing.Size(561, 216)
            Me.TPFtCm.TabIndex = 1
            Me.TPFtCm.Text = "Context Menu"
            '
            'ECM
            '
            Me.ECM.BackColor = System.Drawing.Color.Transparent
            Me.ECM.Dock = System.Windows.Forms.DockStyle.Fill
            Me.ECM.Location = New System.Drawing.Point(3, 3)
            Me.ECM.Name = "ECM"
            Me.ECM.Size = New System.Drawing.Size(555, 210)
            Me.ECM.TabIndex = 0
            '
            'LVft
            '
            Me.LVft.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CLN9, Me.ColumnHeader12})
            Me.LVft.FullRowSelect = True
            Me.LVft.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
            Me.LVft.HideSelection = False
            Me.LVft.Location = New System.Drawing.Point(6, 6)
            Me.LVft.Name = "LVft"
            Me.LVft.Size = New System.Drawing.Size(350, 190)
            Me.LVft.SmallImageList = Me.IL_shell
            Me.LVft.TabIndex = 0
            Me.LVft.UseCompatibleStateImageBehavior = False
            Me.LVft.View = System.Windows.Forms.View.Details
            '
            'CLN9
            '
            Me.CLN9.Text = "Phần mở rộng"
            Me.CLN9.Width = 85
            '
            'ColumnHeader12
            '
            Me.ColumnHeader12.Text = "Kiểu tập tin"
            Me.ColumnHeader12.Width = 240
            '
            'CPDwmDcc
            '
            Me.CPDwmDcc.FillColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(255, Byte), Integer))
            Me.CPDwmDcc.BorderColor = System.Drawing.Color.DodgerBlue
            Me.CPDwmDcc.Controls.Add(Me.ButDwmDccDel)
            Me.CPDwmDcc.Controls.Add(Me.ButDwmDccOk)
            Me.CPDwmDcc.Controls.Add(Me.NUDDwmDccb)
            Me.CPDwmDcc.Controls.Add(Me.NUDDwmDccg)
            Me.CPDwmDcc.Controls.Add(Me.NUDDwmDccr)
            Me.CPDwmDcc.Controls.Add(Me.NUDDwmDcca)
            Me.CPDwmDcc.Controls.Add(Me.LbDwmDcc)
            Me.CPDwmDcc.Location = New System.Drawing.Point(26, 121)
            Me.CPDwmDcc.Name = "CPDwmDcc"
            Me.CPDwmDcc.Padding = New System.Windows.Forms.Padding(3)
            Me.CPDwmDcc.Size = New System.Drawing.Size(270, 120)
            Me.CPDwmDcc.TabIndex = 5
            '
            'ButDwmDccDel
            '
            Me.TextProvider.SetText(Me.ButDwmDccDel, Localization.CommonText.Restore)
            Me.ButDwmDccDel.Location = New System.Drawing.Point(164, 63)
            Me.ButDwmDccDel.Name = "ButDwmDccDel"
            Me.ButDwmDccDel.Size = New System.Drawing.Size(100, 24)
            Me.ButDwmDccDel.TabIndex = 7
            Me.ButDwmDccDel.Text = "Phục hồi"
            Me.ButDwmDccDel.Values.ExtraText = ""
            Me.ButDwmDccDel.Values.Image = Nothing
            Me.ButDwmDccDel.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButDwmDccDel.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButDwmDccDel.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButDwmDccDel.Values.Text = "Phục hồi"
            '
            'ButDwmDccOk
            '
            Me.TextProvider.SetText(Me.ButDwmDccOk, Localization.CommonText.Ok)
            Me.ButDwmDccOk.Location = New System.Drawing.Point(164, 34)
            Me.ButDwmDccOk.Name = "ButDwmDccOk"
            Me.ButDwmDccOk.Size = New System.Drawing.Size(100, 24)
            Me.ButDwmDccOk.TabIndex = 6
            Me.ButDwmDccOk.Text = "Chấp nhận"
            Me.ButDwmDccOk.Values.ExtraText = ""
            Me.ButDwmDccOk.Values.Image = Nothing
            Me.ButDwmDccOk.Values.ImageStates.ImageCheckedNormal = Nothing
            Me.ButDwmDccOk.Values.ImageStates.ImageCheckedPressed = Nothing
            Me.ButDwmDccOk.Values.ImageStates.ImageCheckedTracking = Nothing
            Me.ButDwmDccOk.Values.Text = "Chấp nhận"
            '
            'NUDDwmDccb
            '
            Me.NUDDwmDccb.Location = New System.Drawing.Point(64, 86)
            Me.NUDDwmDccb.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
            Me.NUDDwmDccb.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
            Me.NUDDwmDccb.Name = "NUDDwmDccb"
            Me.NUDDwmDccb.Size = New System.Drawing.Size(75, 20)
            Me.NUDDwmDccb.TabIndex = 4
            '
            'NUDDwmDccg
            '
            Me.NUDDwmDccg.Location = New System.Drawing.Point(64, 60)
            Me.NUDDwmDccg.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
            Me.NUDDwmDccg.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
            Me.NUDDwmDccg.Name = "NUDDwmDccg"
            Me.NUDDwmDccg.Size = New System.Drawing.Size(75, 20)
            Me.NUDDwmDccg.TabIndex = 3
            '
            'NUDDwmDccr
            '
            Me.NUDDwmDccr.Location = New System.Drawing.Point(64, 34)
            Me.NUDDwmDccr.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
            Me.NUDDwmDccr.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
            Me.NUDDwmDccr.Name = "NUDDwmDccr"
            Me.NUDDwmDccr.Size = New System.Drawing.Size(75, 20)
            Me.NUDDwmDccr.TabIndex = 2
            '
            'NUDDwmDcca
            '
            Me.NUDDwmDcca.Location = New System.Drawing.Point(64, 8)
            Me.NUDDwmDcca.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
            Me.NUDDwmDcca.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
            Me.NUDDwmDcca.Name = "NUDDwmDcca"
            Me.NUDDwmDcca.Size = New System.Drawing.Size(75, 20)
            Me.NUDDwmDcca.TabIndex = 1
            '
            'LbDwmDcc
            '
            Me.LbDwmDcc.AutoSize = True
            Me.LbDwmDcc.Location = New System.Drawing.Point(12, 10)
            Me.LbDwmDcc.Name = "LbDwmDcc"
            Me.LbDwmDcc.Size = New System.Drawing.Size(36, 91)
            Me.LbDwmDcc.TabIndex = 0
            Me.LbDwmDcc.Text = "Alpha" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Red" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Green" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Blue"
            '
            'CBDwmDccs
            '
            Me.CBDwmDccs.Checked = False
            Me.CBDwmDccs.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBDwmDccs.Location = New System.Drawing.Point(7, 98)
            Me.CBDwmDccs.Name = "CBDwmDccs"
            Me.CBDwmDccs.Size = New System.Drawing.Size(443, 20)
            Me.CBDwmDccs.TabIndex = 4
            Me.CBDwmDccs.Text = "Chọn màu mặc định của Frame ( chọn ở dưới , -1 = không chọn = mặc định )"
            Me.CBDwmDccs.Values.ExtraText = ""
            Me.CBDwmDccs.Values.Image = Nothing
            Me.CBDwmDccs.Values.Text = "Chọn màu mặc định của Frame ( chọn ở dưới , -1 = không chọn = mặc định )"
            '
            'CBDwmDccc
            '
            Me.CBDwmDccc.Checked = False
            Me.CBDwmDccc.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBDwmDccc.Location = New System.Drawing.Point(7, 75)
            Me.CBDwmDccc.Name = "CBDwmDccc"
            Me.CBDwmDccc.Size = New System.Drawing.Size(217, 20)
            Me.CBDwmDccc.TabIndex = 3
            Me.CBDwmDccc.Text = "Không cho thay đổi màu của Frame"
            Me.CBDwmDccc.Values.ExtraText = ""
            Me.CBDwmDccc.Values.Image = Nothing
            Me.CBDwmDccc.Values.Text = "Không cho thay đổi màu của Frame"
            '
            'CBDwmDf
            '
            Me.CBDwmDf.Checked = False
            Me.CBDwmDf.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBDwmDf.Location = New System.Drawing.Point(7, 52)
            Me.CBDwmDf.Name = "CBDwmDf"
            Me.CBDwmDf.Size = New System.Drawing.Size(158, 20)
            Me.CBDwmDf.TabIndex = 2
            Me.CBDwmDf.Text = "Không cho dùng 'Flip3D'"
            Me.CBDwmDf.Values.ExtraText = ""
            Me.CBDwmDf.Values.Image = Nothing
            Me.CBDwmDf.Values.Text = "Không cho dùng 'Flip3D'"
            '
            'CBDwmDc
            '
            Me.CBDwmDc.Checked = False
            Me.CBDwmDc.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBDwmDc.Location = New System.Drawing.Point(7, 29)
            Me.CBDwmDc.Name = "CBDwmDc"
            Me.CBDwmDc.Size = New System.Drawing.Size(233, 20)
            Me.CBDwmDc.TabIndex = 1
            Me.CBDwmDc.Text = "Không cho dùng 'desktop compositor'"
            Me.CBDwmDc.Values.ExtraText = ""
            Me.CBDwmDc.Values.Image = Nothing
            Me.CBDwmDc.Values.Text = "Không cho dùng 'desktop compositor'"
            '
            'CBDwmDa
            '
            Me.CBDwmDa.Checked = False
            Me.CBDwmDa.CheckState = System.Windows.Forms.CheckState.Unchecked
            Me.CBDwmDa.Location = New System.Drawing.Point(6, 6)
            Me.CBDwmDa.Name = "CBDwmDa"
            Me.CBDwmDa.Size = New System.Drawing.Size(229, 20)
            Me.CBDwmDa.TabIndex = 0
            Me.CBDwmDa.Text = "Không cho dùng 'window animations'"
            Me.CBDwmDa.Values.ExtraText = ""
            Me.CBDwmDa.Values.Image = Nothing
            Me.CBDwmDa.Values.Text = "Không cho dùng 'window animations'"
            '
            'TC
            '
            Me.TC.Controls.Add(Me.ButGnr)
            Me.TC.Controls.Add(Me.ButFT)
            Me.TC.Controls.Add(Me.ButSF)
            Me.TC.Controls.Add(Me.ButSFadd)
            Me.TC.Controls.Add(Me.ButDwm)
            Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
            Me.TC.Location = New System.Drawing.Point(0, 0)
            Me.TC.Name = "TC"
            Me.TC.SelectedIndex = 0
            Me.TC.Size = New System.Drawing.Size(575, 530)
            Me.TC.TabIndex = 103
            '
            'ButGnr
            '
            Me.TextProvider.SetText(Me.ButGnr, Localization.CommonText.General)
            Me.ButGnr.Controls.Add(Me.LLbrbic)
            Me.ButGnr.Controls.Add(Me.LLbrtrb)
            Me.ButGnr.Controls.Add(Me.LLbrlic)
            Me.ButGnr.Controls.Add(Me.Lbmci)
            Me.ButGnr.Controls.Add(Me.NUDmci)
            Me.ButGnr.Controls.Add(Me.NUDorder)
            Me.ButGnr.Controls.Add(Me.CbBsis)
            Me.ButGnr.Controls.Add(Me.LLbappearance)
            Me.ButGnr.Controls.Add(Me.NUDsis)
            Me.ButGnr.Controls.Add(Me.CBpdv)
            Me.ButGnr.Controls.Add(Me.Butsis)
            Me.ButGnr.Controls.Add(Me.CBnd)
            Me.ButGnr.Controls.Add(Me.Butmci)
            Me.ButGnr.Controls.Add(Me.Lbis)
            Me.ButGnr.Controls.Add(Me.Butorder)
            Me.ButGnr.Controls.Add(Me.Cbrsa)
            Me.ButGnr.Controls.Add(Me.Lborder)
            Me.ButGnr.Controls.Add(Me.CBlink)
            Me.ButGnr.Controls.Add(Me.CBardrb)
            Me.ButGnr.Location = New System.Drawing.Point(4, 28)
            Me.ButGnr.Name = "ButGnr"
            Me.ButGnr.Padding = New System.Windows.Forms.Padding(3)
            Me.ButGnr.Size = New System.Drawing.Size(567, 498)
            Me.ButGnr.TabIndex = 0
            Me.ButGnr.Text = "Chung"
            '
            'ButFT
            '
            Me.ButFT.Controls.Add(Me.TCft)
            Me.ButFT.Controls.Add(Me.LVft)
            Me.ButFT.Controls.Add(Me.ButFtAdd)
            Me.ButFT.Controls.Add(Me.TBFtAdd)
            Me.ButFT.Controls.Add(Me.ButFtDel)
            Me.ButFT.Controls.Add(Me.LbFt1)
            Me.ButFT.Controls.Add(Me.LVft2)
            Me.ButFT.Location = New System.Drawing.Point(4, 28)
            Me.ButFT.Name = "ButFT"
            Me.ButFT.Padding = New System.Windows.Forms.Padding(3)
            Me.ButFT.Size = New System.Drawing.Size(567, 498)
            Me.ButFT.TabIndex = 1
            Me.ButFT.Text = "Kiểu tập tin"
            '
            'ButSF
            '
            Me.ButSF.Controls.Add(Me.TS)
            Me.ButSF.Controls.Add(Me.TCsfedit)
            Me.ButSF.Controls.Add(Me.TCsf)
            Me.ButSF.Location = New System.Drawing.Point(4, 28)
            Me.ButSF.Name = "ButSF"
            Me.ButSF.Padding = New System.Windows.Forms.Padding(3)
            Me.ButSF.Size = New System.Drawing.Size(567, 498)
            Me.ButSF.TabIndex = 2
            Me.ButSF.Text = "Thư mục đặc biệt"
            '
            'ButSFadd
            '
            Me.ButSFadd.Controls.Add(Me.RBuser)
            Me.ButSFadd.Controls.Add(Me.CBIsFolder)
            Me.ButSFadd.Controls.Add(Me.RBalluser)
            Me.ButSFadd.Controls.Add(Me.GBsfvt)
            Me.ButSFadd.Controls.Add(Me.SFT)
            Me.ButSFadd.Controls.Add(Me.ButSFCrt)
            Me.ButSFadd.Location = New System.Drawing.Point(4, 28)
            Me.ButSFadd.Name = "ButSFadd"
            Me.ButSFadd.Padding = New System.Windows.Forms.Padding(3)
            Me.ButSFadd.Size = New System.Drawing.Size(567, 498)
            Me.ButSFadd.TabIndex = 3
            Me.ButSFadd.Text = "Tạo thư mục đặc biệt"
            '
            'SFT
            '
            Me.SFT.BackColor = System.Drawing.Color.Transparent
            Me.SFT.CommandText = ""
            Me.SFT.DescriptionText = ""
            Me.SFT.NameText = ""
            Me.SFT.IconText = ""
            Me.SFT.Location = New System.Drawing.Point(6, 48)
            Me.SFT.Name = "SFT"
            Me.SFT.Size = New System.Drawing.Size(425, 104)
            Me.SFT.TabIndex = 32
            '
            'ButDwm
            '
            Me.ButDwm.Controls.Add(Me.CPDwmDcc)
            Me.ButDwm.Controls.Add(Me.CBDwmDa)
            Me.ButDwm.Controls.Add(Me.CBDwmDccs)
            Me.ButDwm.Controls.Add(Me.CBDwmDc)
            Me.ButDwm.Controls.Add(Me.CBDwmDccc)
            Me.ButDwm.Controls.Add(Me.CBDwmDf)
            Me.ButDwm.Location = New System.Drawing.Point(4, 28)
            Me.ButDwm.Name = "ButDwm"
            Me.ButDwm.Padding = New System.Windows.Forms.Padding(3)
            Me.ButDwm.Size = New System.Drawing.Size(567, 498)
            Me.ButDwm.TabIndex = 4
            Me.ButDwm.Text = "Desktop Window Manager"
            '
            'PanelDesktop
            '
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
            Me.Controls.Add(Me.TC)
            Me.DoubleBuffered = True
            Me.Name = "PanelDesktop"
            Me.Size = New System.Drawing.Size(575, 530)
            Me.TS.ResumeLayout(False)
            Me.TS.PerformLayout()
            CType(Me.NUDsis, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NUDmci, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NUDorder, System.ComponentModel.ISupportInitialize).EndInit()
            Me.GBsfvt.ResumeLayout(False)
            Me.GBsfvt.PerformLayout()
            Me.TCsf.ResumeLayout(False)
            Me.TPsfdt.ResumeLayout(False)
            Me.TPsfmc.ResumeLayout(False)
            Me.TPsfmn.ResumeLayout(False)
            Me.TPsfcp.ResumeLayout(False)
            Me.TPsfsm.ResumeLayout(False)
            Me.TPsfwd.ResumeLayout(False)
            Me.TPne.ResumeLayout(False)
            Me.TPne.PerformLayout()
            Me.TCsfedit.ResumeLayout(False)
            Me.TBsfappear.ResumeLayout(False)
            Me.TBsfappear.PerformLayout()
            Me.TPsfcm.ResumeLayout(False)
            Me.TCft.ResumeLayout(False)
            Me.TPFtGnr.ResumeLayout(False)
            Me.TPFtGnr.PerformLayout()
            Me.TPFtCm.ResumeLayout(False)
            Me.CPDwmDcc.ResumeLayout(False)
            Me.CPDwmDcc.PerformLayout()
            CType(Me.NUDDwmDccb, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NUDDwmDccg, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NUDDwmDccr, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NUDDwmDcca, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.CbBsis, System.ComponentModel.ISupportInitialize).EndInit()
            Me.TC.ResumeLayout(False)
            Me.ButGnr.ResumeLayout(False)
            Me.ButGnr.PerformLayout()
            Me.ButFT.ResumeLayout(False)
            Me.ButFT.PerformLayout()
            Me.ButSF.ResumeLayout(False)
            Me.ButSF.PerformLayout()
            Me.ButSFadd.ResumeLayout(False)
            Me.ButSFadd.PerformLayout()
            Me.ButDwm.ResumeLayout(False)
            Me.ButDwm.PerformLayout()
            Me.ResumeLayout(False)

        End Sub

        Friend WithEvents Lbmci As System.Windows.Forms.Label
        Friend WithEvents CBIsFolder As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents RBalluser As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents RBuser As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Friend WithEvents GBsfvt As System.Windows.Forms.GroupBox
        Friend WithEvents CBsfmnp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBsfcp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBsfmc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBsfd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents ButSFCrt As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents Lbis As System.Windows.Forms.Label
        Friend WithEvents CBlink As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBardrb As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBnd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBpdv As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents Cbrsa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents NUDsis As System.Windows.Forms.NumericUpDown
        Friend WithEvents CbBsis As ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Friend WithEvents NUDmci As System.Windows.Forms.NumericUpDown
        Friend WithEvents NUDorder As System.Windows.Forms.NumericUpDown
        Friend WithEvents Butmci As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents Butsis As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents LLbrbic As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Friend WithEvents Butorder As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents Lborder As System.Windows.Forms.Label
        Friend WithEvents LLbrtrb As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Friend WithEvents LLbappearance As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Friend WithEvents LLbrlic As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Friend WithEvents TS As System.Windows.Forms.ToolStrip
        Friend WithEvents Butsfrefresh As System.Windows.Forms.ToolStripButton
        Friend WithEvents Butdel As System.Windows.Forms.ToolStripButton
        Friend WithEvents Butcopy As System.Windows.Forms.ToolStripButton
        Friend WithEvents Butpaste As System.Windows.Forms.ToolStripDropDownButton
        Friend WithEvents MIHelp As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents MIalluser As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents MIuser As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents Butcsc As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents Butned As System.Windows.Forms.ToolStripButton
        Friend WithEvents ButSFDelClsid As System.Windows.Forms.ToolStripButton
        Friend WithEvents ButRegJump As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
        Friend WithEvents ButRsCt As System.Windows.Forms.ToolStripButton
        Friend WithEvents TCsf As c.c.PolicyTabControl
        Friend WithEvents TPsfdt As System.Windows.Forms.TabPage
        Friend WithEvents LV1 As c.c.SettingsListView
        Friend WithEvents CLN As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
        Friend WithEvents Flag As System.Windows.Forms.ColumnHeader
        Friend WithEvents IL2 As System.Windows.Forms.ImageList
        Friend WithEvents TPsfmc As System.Windows.Forms.TabPage
        Friend WithEvents LV2 As c.c.SettingsListView
        Friend WithEvents CLN2 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TPsfmn As System.Windows.Forms.TabPage
        Friend WithEvents LV3 As c.c.SettingsListView
        Friend WithEvents CLN3 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TPsfcp As System.Windows.Forms.TabPage
        Friend WithEvents LV4 As c.c.SettingsListView
        Friend WithEvents CLN4 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TPsfsm As System.Windows.Forms.TabPage
        Friend WithEvents LVStMn As c.c.SettingsListView
        Friend WithEvents CLN6 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TPsfwd As System.Windows.Forms.TabPage
        Friend WithEvents LVwd As c.c.SettingsListView
        Friend WithEvents CLN8 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TPne As System.Windows.Forms.TabPage
        Friend WithEvents TBneadd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents Butneadd As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents Butnedel As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents LVne As c.c.SettingsListView
        Friend WithEvents CLSID As System.Windows.Forms.ColumnHeader
        Friend WithEvents CLN5 As System.Windows.Forms.ColumnHeader
        Friend WithEvents IL3 As System.Windows.Forms.ImageList
        Friend WithEvents Lbclsid As System.Windows.Forms.Label
        Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TCsfedit As c.c.PolicyTabControl
        Friend WithEvents TBsfappear As System.Windows.Forms.TabPage
        Friend WithEvents ButSFdf As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents Lbsfappear As System.Windows.Forms.Label
        Friend WithEvents Butdficon As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents TBdesc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBdficon As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBcticon As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBctname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents Butcticon As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents TBlcname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBdfname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents Butsfedit As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents TPsfcm As System.Windows.Forms.TabPage
        Friend WithEvents ECMsf As ContextMenuEditor
        Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
        Friend WithEvents TBFtAdd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents ButFtAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents ButFtDel As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents LVft2 As c.c.SettingsListView
        Friend WithEvents CLN7 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
        Friend WithEvents IL_shell As System.Windows.Forms.ImageList
        Friend WithEvents LbFt1 As System.Windows.Forms.Label
        Friend WithEvents TCft As c.c.PolicyTabControl
        Friend WithEvents TPFtGnr As System.Windows.Forms.TabPage
        Friend WithEvents ButFtTi As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents ButFtQt As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents ButFtIt As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents CBShowExt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBHideExt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBIsSc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents ButFtOk As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents LbFtApp As System.Windows.Forms.Label
        Friend WithEvents ButFtIcon As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents TBFtQt As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBFtTi As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBFtIt As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBFtIcon As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TBFtName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Friend WithEvents TPFtCm As System.Windows.Forms.TabPage
        Friend WithEvents ECM As ContextMenuEditor
        Friend WithEvents LVft As c.c.SettingsListView
        Friend WithEvents CLN9 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
        Friend WithEvents CPDwmDcc As c.c.ColorPanel
        Friend WithEvents ButDwmDccDel As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents ButDwmDccOk As ComponentFactory.Krypton.Toolkit.KryptonButton
        Friend WithEvents NUDDwmDccb As System.Windows.Forms.NumericUpDown
        Friend WithEvents NUDDwmDccg As System.Windows.Forms.NumericUpDown
        Friend WithEvents NUDDwmDccr As System.Windows.Forms.NumericUpDown
        Friend WithEvents NUDDwmDcca As System.Windows.Forms.NumericUpDown
        Friend WithEvents LbDwmDcc As System.Windows.Forms.Label
        Friend WithEvents CBDwmDccs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBDwmDccc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBDwmDf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBDwmDc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents CBDwmDa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Friend WithEvents LayoutProvider As c.c.ContainerPanel
        Friend WithEvents TextProvider As c.c.ActionPanel
        Friend WithEvents TC As c.c.PolicyTabControl
        Friend WithEvents ButGnr As System.Windows.Forms.TabPage
        Friend WithEvents ButFT As System.Windows.Forms.TabPage
        Friend WithEvents ButSF As System.Windows.Forms.TabPage
        Friend WithEvents ButSFadd As System.Windows.Forms.TabPage
        Friend WithEvents SFT As ShellItemEditor
        Friend WithEvents ButDwm As System.Windows.Forms.TabPage

    End Class
End Namespace
