Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ComponentPanel
    Inherits System.Windows.Forms.UserControl
    Implements IPolicy, Global.c.IPanelHost

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Không biết")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Không phải thư mục gốc")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Ổ đĩa di động")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Đĩa cứng")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Đĩa mạng")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("CD/DVD ROM")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("RAM drive")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Reserved")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ComponentPanel))
        Me.TBbbs = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBietitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbietitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbwpd = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbsdlf = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbvideo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBsf = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbwmptitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBlfn = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbvd3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBnrs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBsdlf = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lbtb = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBnss = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NUDts = New System.Windows.Forms.NumericUpDown
        Me.NUDbmrus = New System.Windows.Forms.NumericUpDown
        Me.Lbzip = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButAr2Sliv = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButClRs = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBar1 = New System.Windows.Forms.GroupBox
        Me.Butnopictureviewer = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butvdsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButCl2 = New System.Windows.Forms.Button
        Me.ButCl1 = New System.Windows.Forms.Button
        Me.ButCl3 = New System.Windows.Forms.Button
        Me.Lbbbs = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GBColor = New System.Windows.Forms.GroupBox
        Me.LbCl = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Butpbreset = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBvd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butlfn = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butviewvideo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RBpb1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBpb2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBsfcopy = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.CbBvd1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.LVar1 = New Global.c.c.SettingsListView
        Me.ColumnHeaderSfName = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderPb2 = New System.Windows.Forms.ColumnHeader
        Me.CBENpp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GBcd = New System.Windows.Forms.GroupBox
        Me.Pawtzo = New System.Windows.Forms.Panel
        Me.Butvdok = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBnfmru = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NUDtq = New System.Windows.Forms.NumericUpDown
        Me.Lbpb = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBbeep = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdtc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBcs = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog
        Me.CBvd2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBawtzo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBENhtoc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBawt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butlfnsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButFO = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butbbs = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NUDawtto = New System.Windows.Forms.NumericUpDown
        Me.TBpb = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBusa = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBntc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBmenuband = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBENrp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnpb = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnbc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ButAr2Slall = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butbmrus = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butnozipfolder = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBwmptitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butsfok = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBvd1 = New System.Windows.Forms.GroupBox
        Me.RBsfmove = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBpb3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBsfnone = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.Lbvd2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbawtto = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LVpb = New Global.c.c.SettingsListView
        Me.ColumnHeaderSfPath = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeaderPb1 = New System.Windows.Forms.ColumnHeader
        Me.GBsfoption = New System.Windows.Forms.GroupBox
        Me.CBnfmn = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butpictureviewer = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBvd2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lblfn = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GBvd2 = New System.Windows.Forms.GroupBox
        Me.Butvddel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBvd1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Buttb = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBwpd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbvd1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbsfsl = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CbBpb = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GBxmouse = New System.Windows.Forms.GroupBox
        Me.LVsf = New Global.c.c.SettingsListView
        Me.Butwpd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butsdlf = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butietitle = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butzipfolder = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBar2 = New System.Windows.Forms.GroupBox
        Me.ButAr2Slno = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LVar2 = New Global.c.c.SettingsListView
        Me.Butwpdsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButTbQ = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butwmptitle = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butdtar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butbbssl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butpbsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butawtto = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butdar = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButPbOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butsfsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog
        Me.Butnoviewvideo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ActionPanel1 = New Global.c.c.ActionPanel
        Me.Lbpicture = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbsfpath = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbbmrus = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ContainerPanel1 = New Global.c.c.ContainerPanel
        Me.ButDrive = New System.Windows.Forms.TabPage
        Me.Lbsfname = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TC = New Global.c.c.PolicyTabControl
        Me.ButSF = New System.Windows.Forms.TabPage
        Me.ButExp1 = New System.Windows.Forms.TabPage
        Me.ButExp3 = New System.Windows.Forms.TabPage
        Me.ButExp2 = New System.Windows.Forms.TabPage
        Me.ButExp4 = New System.Windows.Forms.TabPage
        CType(Me.NUDtq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBColor.SuspendLayout()
        Me.GBcd.SuspendLayout()
        Me.GBxmouse.SuspendLayout()
        Me.Pawtzo.SuspendLayout()
        CType(Me.NUDawtto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDbmrus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBsfoption.SuspendLayout()
        Me.GBvd2.SuspendLayout()
        Me.GBvd1.SuspendLayout()
        Me.GBar2.SuspendLayout()
        Me.GBar1.SuspendLayout()
        CType(Me.ActionPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ButExp1.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.ButExp2.SuspendLayout()
        Me.ButExp3.SuspendLayout()
        Me.ButExp4.SuspendLayout()
        Me.ButDrive.SuspendLayout()
        Me.ButSF.SuspendLayout()
        Me.SuspendLayout()
        '
        'TBietitle
        '
        Me.TBietitle.Location = New System.Drawing.Point(172, 274)
        Me.TBietitle.Name = "TBietitle"
        Me.TBietitle.Size = New System.Drawing.Size(250, 22)
        Me.TBietitle.TabIndex = 71
        '
        'TBwmptitle
        '
        Me.TBwmptitle.Location = New System.Drawing.Point(172, 248)
        Me.TBwmptitle.Name = "TBwmptitle"
        Me.TBwmptitle.Size = New System.Drawing.Size(250, 22)
        Me.TBwmptitle.TabIndex = 70
        '
        'Lbzip
        '
        Me.ActionPanel1.a(Me.Lbzip, 6)
        Me.Lbzip.Location = New System.Drawing.Point(10, 71)
        Me.Lbzip.Name = "Lbzip"
        Me.Lbzip.Size = New System.Drawing.Size(208, 20)
        Me.Lbzip.TabIndex = 80
        Me.Lbzip.Text = "Không dùng Compressed ZIP Folder"
        Me.Lbzip.Values.ExtraText = ""
        Me.Lbzip.Values.Image = Nothing
        Me.Lbzip.Values.Text = "Không dùng Compressed ZIP Folder"
        '
        'Lbietitle
        '
        Me.Lbietitle.Location = New System.Drawing.Point(8, 280)
        Me.Lbietitle.Name = "Lbietitle"
        Me.Lbietitle.Size = New System.Drawing.Size(86, 20)
        Me.Lbietitle.TabIndex = 69
        Me.Lbietitle.Text = "Tiêu đề của IE"
        Me.Lbietitle.Values.ExtraText = ""
        Me.Lbietitle.Values.Image = Nothing
        Me.Lbietitle.Values.Text = "Tiêu đề của IE"
        '
        'Lbwmptitle
        '
        Me.Lbwmptitle.Location = New System.Drawing.Point(8, 253)
        Me.Lbwmptitle.Name = "Lbwmptitle"
        Me.Lbwmptitle.Size = New System.Drawing.Size(106, 20)
        Me.Lbwmptitle.TabIndex = 68
        Me.Lbwmptitle.Text = "Tiêu đề của WMP"
        Me.Lbwmptitle.Values.ExtraText = ""
        Me.Lbwmptitle.Values.Image = Nothing
        Me.Lbwmptitle.Values.Text = "Tiêu đề của WMP"
        '
        'Lbpicture
        '
        Me.ActionPanel1.a(Me.Lbpicture, 5)
        Me.Lbpicture.Location = New System.Drawing.Point(10, 43)
        Me.Lbpicture.Name = "Lbpicture"
        Me.Lbpicture.Size = New System.Drawing.Size(258, 20)
        Me.Lbpicture.TabIndex = 77
        Me.Lbpicture.Text = "Không dùng Windows Picture and Fax Viewer"
        Me.Lbpicture.Values.ExtraText = ""
        Me.Lbpicture.Values.Image = Nothing
        Me.Lbpicture.Values.Text = "Không dùng Windows Picture and Fax Viewer"
        '
        'TBbbs
        '
        Me.ActionPanel1.a(Me.TBbbs, 1)
        Me.ActionPanel1.b(Me.TBbbs, 1)
        Me.TBbbs.Location = New System.Drawing.Point(155, 6)
        Me.TBbbs.Name = "TBbbs"
        Me.TBbbs.Size = New System.Drawing.Size(250, 22)
        Me.TBbbs.TabIndex = 38
        '
        'Lbvideo
        '
        Me.ActionPanel1.a(Me.Lbvideo, 4)
        Me.Lbvideo.Location = New System.Drawing.Point(10, 12)
        Me.Lbvideo.Name = "Lbvideo"
        Me.Lbvideo.Size = New System.Drawing.Size(274, 20)
        Me.Lbvideo.TabIndex = 74
        Me.Lbvideo.Text = "Không xem trước Video trong Windows Explorer"
        Me.Lbvideo.Values.ExtraText = ""
        Me.Lbvideo.Values.Image = Nothing
        Me.Lbvideo.Values.Text = "Không xem trước Video trong Windows Explorer"
        '
        'TBwpd
        '
        Me.TBwpd.Location = New System.Drawing.Point(172, 222)
        Me.TBwpd.Name = "TBwpd"
        Me.TBwpd.Size = New System.Drawing.Size(250, 22)
        Me.TBwpd.TabIndex = 35
        '
        'Lbwpd
        '
        Me.Lbwpd.Location = New System.Drawing.Point(8, 225)
        Me.Lbwpd.Name = "Lbwpd"
        Me.Lbwpd.Size = New System.Drawing.Size(137, 20)
        Me.Lbwpd.TabIndex = 34
        Me.Lbwpd.Text = "Thư mục chứa Ảnh nền"
        Me.Lbwpd.Values.ExtraText = ""
        Me.Lbwpd.Values.Image = Nothing
        Me.Lbwpd.Values.Text = "Thư mục chứa Ảnh nền"
        '
        'CBnpb
        '
        Me.CBnpb.Checked = False
        Me.CBnpb.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnpb.Location = New System.Drawing.Point(6, 42)
        Me.CBnpb.Name = "CBnpb"
        Me.CBnpb.Size = New System.Drawing.Size(384, 20)
        Me.CBnpb.TabIndex = 32
        Me.CBnpb.Text = "Không hiện Places Bar bên trái Common Diaglog ( Save / Open ) #"
        Me.CBnpb.Values.ExtraText = ""
        Me.CBnpb.Values.Image = Nothing
        Me.CBnpb.Values.Text = "Không hiện Places Bar bên trái Common Diaglog ( Save / Open ) #"
        '
        'CbBsdlf
        '
        Me.ActionPanel1.a(Me.CbBsdlf, 8)
        Me.ActionPanel1.b(Me.CbBsdlf, 1)
        Me.CbBsdlf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBsdlf.DropDownWidth = 300
        Me.CbBsdlf.FormattingEnabled = False
        Me.CbBsdlf.ItemHeight = 15
        Me.CbBsdlf.Items.AddRange(New Object() {"Drive letter sau Tên ổ đĩa ( Mặc định )", "Drive letter trước Tên ổ đĩa", "Chỉ Network Drive mới hiện Drive Letter trước", "Không có Drive letter"})
        Me.CbBsdlf.Location = New System.Drawing.Point(84, 58)
        Me.CbBsdlf.Name = "CbBsdlf"
        Me.CbBsdlf.Size = New System.Drawing.Size(300, 23)
        Me.CbBsdlf.TabIndex = 20
        '
        'Lbsdlf
        '
        Me.ActionPanel1.a(Me.Lbsdlf, 8)
        Me.Lbsdlf.Location = New System.Drawing.Point(4, 59)
        Me.Lbsdlf.Name = "Lbsdlf"
        Me.Lbsdlf.Size = New System.Drawing.Size(74, 20)
        Me.Lbsdlf.TabIndex = 19
        Me.Lbsdlf.Text = "Drive Letter"
        Me.Lbsdlf.Values.ExtraText = ""
        Me.Lbsdlf.Values.Image = Nothing
        Me.Lbsdlf.Values.Text = "Drive Letter"
        '
        'CBdtc
        '
        Me.CBdtc.Checked = False
        Me.CBdtc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdtc.Location = New System.Drawing.Point(6, 148)
        Me.CBdtc.Name = "CBdtc"
        Me.CBdtc.Size = New System.Drawing.Size(247, 20)
        Me.CBdtc.TabIndex = 15
        Me.CBdtc.Text = "Không lưu ảnh thu nhỏ trong Thumbs.db"
        Me.CBdtc.Values.ExtraText = ""
        Me.CBdtc.Values.Image = Nothing
        Me.CBdtc.Values.Text = "Không lưu ảnh thu nhỏ trong Thumbs.db"
        '
        'NUDtq
        '
        Me.ActionPanel1.a(Me.NUDtq, 9)
        Me.ActionPanel1.b(Me.NUDtq, 1)
        Me.NUDtq.Location = New System.Drawing.Point(195, 122)
        Me.NUDtq.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUDtq.Name = "NUDtq"
        Me.NUDtq.Size = New System.Drawing.Size(40, 20)
        Me.NUDtq.TabIndex = 5
        Me.NUDtq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDtq.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'NUDts
        '
        Me.ActionPanel1.a(Me.NUDts, 9)
        Me.ActionPanel1.b(Me.NUDts, 1)
        Me.NUDts.Location = New System.Drawing.Point(195, 88)
        Me.NUDts.Maximum = New Decimal(New Integer() {256, 0, 0, 0})
        Me.NUDts.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.NUDts.Name = "NUDts"
        Me.NUDts.Size = New System.Drawing.Size(40, 20)
        Me.NUDts.TabIndex = 4
        Me.NUDts.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDts.Value = New Decimal(New Integer() {96, 0, 0, 0})
        '
        'Lbtb
        '
        Me.ActionPanel1.a(Me.Lbtb, 9)
        Me.Lbtb.Location = New System.Drawing.Point(6, 90)
        Me.Lbtb.Name = "Lbtb"
        Me.Lbtb.Size = New System.Drawing.Size(183, 52)
        Me.Lbtb.TabIndex = 2
        Me.Lbtb.Text = "Kích thước ảnh thu nhỏ ( điểm )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chất lượng ảnh thu nhỏ ( % )"
        Me.Lbtb.Values.ExtraText = ""
        Me.Lbtb.Values.Image = Nothing
        Me.Lbtb.Values.Text = "Kích thước ảnh thu nhỏ ( điểm )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chất lượ" & _
            "ng ảnh thu nhỏ ( % )"
        '
        'ButTbQ
        '
        Me.ActionPanel1.a(Me.ButTbQ, 9)
        Me.ActionPanel1.b(Me.ButTbQ, 2)
        Me.ActionPanel1.a(CObj(Me.ButTbQ), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.ButTbQ), False)
        Me.ButTbQ.Location = New System.Drawing.Point(241, 120)
        Me.ButTbQ.Name = "ButTbQ"
        Me.ButTbQ.Size = New System.Drawing.Size(24, 24)
        Me.ButTbQ.TabIndex = 30
        Me.ButTbQ.Values.ExtraText = ""
        Me.ButTbQ.Values.Image = Nothing
        Me.ButTbQ.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButTbQ.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButTbQ.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButTbQ.Values.Text = ""
        '
        'Buttb
        '
        Me.ActionPanel1.a(Me.Buttb, 9)
        Me.ActionPanel1.b(Me.Buttb, 2)
        Me.ActionPanel1.a(CObj(Me.Buttb), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Buttb), False)
        Me.Buttb.Location = New System.Drawing.Point(241, 87)
        Me.Buttb.Name = "Buttb"
        Me.Buttb.Size = New System.Drawing.Size(24, 24)
        Me.Buttb.TabIndex = 29
        Me.Buttb.Values.ExtraText = ""
        Me.Buttb.Values.Image = Nothing
        Me.Buttb.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttb.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttb.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttb.Values.Text = ""
        '
        'GBColor
        '
        Me.GBColor.Controls.Add(Me.ButFO)
        Me.GBColor.Controls.Add(Me.ButClRs)
        Me.GBColor.Controls.Add(Me.ButCl3)
        Me.GBColor.Controls.Add(Me.ButCl2)
        Me.GBColor.Controls.Add(Me.ButCl1)
        Me.GBColor.Controls.Add(Me.LbCl)
        Me.GBColor.Location = New System.Drawing.Point(6, 242)
        Me.GBColor.Name = "GBColor"
        Me.GBColor.Size = New System.Drawing.Size(547, 190)
        Me.GBColor.TabIndex = 0
        Me.GBColor.TabStop = False
        Me.GBColor.Text = "Màu"
        '
        'ButFO
        '
        Me.ActionPanel1.a(CObj(Me.ButFO), CType(58, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.ButFO), False)
        Me.ButFO.Location = New System.Drawing.Point(9, 159)
        Me.ButFO.Name = "ButFO"
        Me.ButFO.Size = New System.Drawing.Size(150, 25)
        Me.ButFO.TabIndex = 5
        Me.ButFO.Text = "Folder Options"
        Me.ButFO.Values.ExtraText = ""
        Me.ButFO.Values.Image = Nothing
        Me.ButFO.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButFO.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButFO.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButFO.Values.Text = "Folder Options"
        '
        'ButClRs
        '
        Me.ActionPanel1.a(Me.ButClRs, 3)
        Me.ActionPanel1.b(Me.ButClRs, 2)
        Me.ActionPanel1.a(CObj(Me.ButClRs), CType(15, Global.Localization.CommonText))
        Me.ButClRs.Location = New System.Drawing.Point(448, 60)
        Me.ButClRs.Name = "ButClRs"
        Me.ButClRs.Size = New System.Drawing.Size(75, 50)
        Me.ButClRs.TabIndex = 4
        Me.ButClRs.Text = "Mặc định"
        Me.ButClRs.Values.ExtraText = ""
        Me.ButClRs.Values.Image = Nothing
        Me.ButClRs.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButClRs.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButClRs.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButClRs.Values.Text = "Mặc định"
        '
        'ButCl3
        '
        Me.ActionPanel1.a(Me.ButCl3, 3)
        Me.ActionPanel1.b(Me.ButCl3, 1)
        Me.ButCl3.Location = New System.Drawing.Point(342, 124)
        Me.ButCl3.Name = "ButCl3"
        Me.ButCl3.Size = New System.Drawing.Size(100, 25)
        Me.ButCl3.TabIndex = 3
        '
        'ButCl2
        '
        Me.ActionPanel1.a(Me.ButCl2, 3)
        Me.ActionPanel1.b(Me.ButCl2, 1)
        Me.ButCl2.Location = New System.Drawing.Point(342, 70)
        Me.ButCl2.Name = "ButCl2"
        Me.ButCl2.Size = New System.Drawing.Size(100, 25)
        Me.ButCl2.TabIndex = 2
        '
        'ButCl1
        '
        Me.ActionPanel1.a(Me.ButCl1, 3)
        Me.ActionPanel1.b(Me.ButCl1, 1)
        Me.ButCl1.Location = New System.Drawing.Point(342, 19)
        Me.ButCl1.Name = "ButCl1"
        Me.ButCl1.Size = New System.Drawing.Size(100, 25)
        Me.ButCl1.TabIndex = 1
        '
        'LbCl
        '
        Me.ActionPanel1.a(Me.LbCl, 3)
        Me.LbCl.Location = New System.Drawing.Point(6, 17)
        Me.LbCl.Name = "LbCl"
        Me.LbCl.Size = New System.Drawing.Size(330, 132)
        Me.LbCl.TabIndex = 0
        Me.LbCl.Text = resources.GetString("LbCl.Text")
        Me.LbCl.Values.ExtraText = ""
        Me.LbCl.Values.Image = Nothing
        Me.LbCl.Values.Text = resources.GetString("LbCl.Values.Text")
        '
        'GBcd
        '
        Me.GBcd.Controls.Add(Me.Lbpb)
        Me.GBcd.Controls.Add(Me.Butpbsl)
        Me.GBcd.Controls.Add(Me.TBpb)
        Me.GBcd.Controls.Add(Me.Butpbreset)
        Me.GBcd.Controls.Add(Me.ButPbOK)
        Me.GBcd.Controls.Add(Me.RBpb3)
        Me.GBcd.Controls.Add(Me.RBpb2)
        Me.GBcd.Controls.Add(Me.RBpb1)
        Me.GBcd.Controls.Add(Me.CbBpb)
        Me.GBcd.Controls.Add(Me.LVpb)
        Me.GBcd.Controls.Add(Me.CBnpb)
        Me.GBcd.Controls.Add(Me.CBnfmru)
        Me.GBcd.Location = New System.Drawing.Point(6, 6)
        Me.GBcd.Name = "GBcd"
        Me.GBcd.Size = New System.Drawing.Size(547, 230)
        Me.GBcd.TabIndex = 95
        Me.GBcd.TabStop = False
        Me.GBcd.Text = "Common Diaglog"
        '
        'Lbpb
        '
        Me.Lbpb.Location = New System.Drawing.Point(9, 67)
        Me.Lbpb.Name = "Lbpb"
        Me.Lbpb.Size = New System.Drawing.Size(225, 20)
        Me.Lbpb.TabIndex = 105
        Me.Lbpb.Text = "Những biểu tượng hiện trong Place Bar"
        Me.Lbpb.Values.ExtraText = ""
        Me.Lbpb.Values.Image = Nothing
        Me.Lbpb.Values.Text = "Những biểu tượng hiện trong Place Bar"
        '
        'Butpbsl
        '
        Me.ActionPanel1.a(CObj(Me.Butpbsl), CType(42, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butpbsl), False)
        Me.Butpbsl.Location = New System.Drawing.Point(468, 134)
        Me.Butpbsl.Name = "Butpbsl"
        Me.Butpbsl.Size = New System.Drawing.Size(24, 24)
        Me.Butpbsl.TabIndex = 104
        Me.Butpbsl.Values.ExtraText = ""
        Me.Butpbsl.Values.Image = Nothing
        Me.Butpbsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butpbsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butpbsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butpbsl.Values.Text = ""
        '
        'TBpb
        '
        Me.TBpb.Location = New System.Drawing.Point(287, 159)
        Me.TBpb.Name = "TBpb"
        Me.TBpb.Size = New System.Drawing.Size(250, 22)
        Me.TBpb.TabIndex = 103
        '
        'Butpbreset
        '
        Me.ActionPanel1.a(CObj(Me.Butpbreset), CType(15, Global.Localization.CommonText))
        Me.Butpbreset.Location = New System.Drawing.Point(420, 199)
        Me.Butpbreset.Name = "Butpbreset"
        Me.Butpbreset.Size = New System.Drawing.Size(100, 24)
        Me.Butpbreset.TabIndex = 102
        Me.Butpbreset.Text = "Mặc định"
        Me.Butpbreset.Values.ExtraText = ""
        Me.Butpbreset.Values.Image = Nothing
        Me.Butpbreset.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butpbreset.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butpbreset.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butpbreset.Values.Text = "Mặc định"
        '
        'ButPbOK
        '
        Me.ActionPanel1.a(CObj(Me.ButPbOK), CType(4, Global.Localization.CommonText))
        Me.ButPbOK.Location = New System.Drawing.Point(314, 199)
        Me.ButPbOK.Name = "ButPbOK"
        Me.ButPbOK.Size = New System.Drawing.Size(100, 24)
        Me.ButPbOK.TabIndex = 101
        Me.ButPbOK.Text = "Chấp nhận"
        Me.ButPbOK.Values.ExtraText = ""
        Me.ButPbOK.Values.Image = Nothing
        Me.ButPbOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButPbOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButPbOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButPbOK.Values.Text = "Chấp nhận"
        '
        'RBpb3
        '
        Me.ActionPanel1.a(CObj(Me.RBpb3), CType(24, Global.Localization.CommonText))
        Me.RBpb3.Location = New System.Drawing.Point(386, 136)
        Me.RBpb3.Name = "RBpb3"
        Me.RBpb3.Size = New System.Drawing.Size(60, 20)
        Me.RBpb3.TabIndex = 100
        Me.RBpb3.Text = "Tập tin"
        Me.RBpb3.Values.ExtraText = ""
        Me.RBpb3.Values.Image = Nothing
        Me.RBpb3.Values.Text = "Tập tin"
        '
        'RBpb2
        '
        Me.ActionPanel1.a(CObj(Me.RBpb2), CType(26, Global.Localization.CommonText))
        Me.RBpb2.Location = New System.Drawing.Point(290, 136)
        Me.RBpb2.Name = "RBpb2"
        Me.RBpb2.Size = New System.Drawing.Size(70, 20)
        Me.RBpb2.TabIndex = 99
        Me.RBpb2.Text = "Thư mục"
        Me.RBpb2.Values.ExtraText = ""
        Me.RBpb2.Values.Image = Nothing
        Me.RBpb2.Values.Text = "Thư mục"
        '
        'RBpb1
        '
        Me.RBpb1.Checked = True
        Me.RBpb1.Location = New System.Drawing.Point(289, 112)
        Me.RBpb1.Name = "RBpb1"
        Me.RBpb1.Size = New System.Drawing.Size(18, 12)
        Me.RBpb1.TabIndex = 98
        Me.RBpb1.Values.ExtraText = ""
        Me.RBpb1.Values.Image = Nothing
        Me.RBpb1.Values.Text = ""
        '
        'CbBpb
        '
        Me.CbBpb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBpb.DropDownWidth = 220
        Me.CbBpb.FormattingEnabled = False
        Me.CbBpb.ItemHeight = 15
        Me.CbBpb.Items.AddRange(New Object() {"Desktop", "Favorites", "My Documents", "My Music", "My Video", "My Computer", "Network Neighborhood", "History", "My Pictures", "Recent Documents", "Shared Documents", "Shared Music", "Shared Video", "Nothing"})
        Me.CbBpb.Location = New System.Drawing.Point(309, 109)
        Me.CbBpb.Name = "CbBpb"
        Me.CbBpb.Size = New System.Drawing.Size(220, 23)
        Me.CbBpb.TabIndex = 97
        '
        'LVpb
        '
        Me.LVpb.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderPb1, Me.ColumnHeaderPb2})
        Me.LVpb.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVpb.HideSelection = False
        Me.LVpb.Location = New System.Drawing.Point(6, 93)
        Me.LVpb.MultiSelect = False
        Me.LVpb.Name = "LVpb"
        Me.LVpb.Size = New System.Drawing.Size(275, 131)
        Me.LVpb.TabIndex = 96
        Me.LVpb.UseCompatibleStateImageBehavior = False
        Me.LVpb.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderPb1
        '
        Me.ColumnHeaderPb1.Text = ""
        Me.ColumnHeaderPb1.Width = 150
        '
        'ColumnHeaderPb2
        '
        Me.ColumnHeaderPb2.Text = ""
        Me.ColumnHeaderPb2.Width = 150
        '
        'CBnfmru
        '
        Me.CBnfmru.Checked = False
        Me.CBnfmru.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnfmru.Location = New System.Drawing.Point(6, 19)
        Me.CBnfmru.Name = "CBnfmru"
        Me.CBnfmru.Size = New System.Drawing.Size(396, 20)
        Me.CBnfmru.TabIndex = 94
        Me.CBnfmru.Text = "Không hiện most-recently-used (MRU) list trong Common Diaglog #"
        Me.CBnfmru.Values.ExtraText = ""
        Me.CBnfmru.Values.Image = Nothing
        Me.CBnfmru.Values.Text = "Không hiện most-recently-used (MRU) list trong Common Diaglog #"
        '
        'GBxmouse
        '
        Me.GBxmouse.Controls.Add(Me.Pawtzo)
        Me.GBxmouse.Controls.Add(Me.CBawt)
        Me.GBxmouse.Location = New System.Drawing.Point(8, 108)
        Me.GBxmouse.Name = "GBxmouse"
        Me.GBxmouse.Size = New System.Drawing.Size(542, 100)
        Me.GBxmouse.TabIndex = 96
        Me.GBxmouse.TabStop = False
        Me.GBxmouse.Text = "X-Mouse"
        '
        'Pawtzo
        '
        Me.Pawtzo.AutoSize = True
        Me.Pawtzo.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Pawtzo.Controls.Add(Me.Butawtto)
        Me.Pawtzo.Controls.Add(Me.CBawtzo)
        Me.Pawtzo.Controls.Add(Me.NUDawtto)
        Me.Pawtzo.Controls.Add(Me.Lbawtto)
        Me.Pawtzo.Location = New System.Drawing.Point(6, 36)
        Me.Pawtzo.Name = "Pawtzo"
        Me.Pawtzo.Size = New System.Drawing.Size(354, 55)
        Me.Pawtzo.TabIndex = 4
        '
        'Butawtto
        '
        Me.ActionPanel1.a(Me.Butawtto, 7)
        Me.ActionPanel1.b(Me.Butawtto, 2)
        Me.ActionPanel1.a(CObj(Me.Butawtto), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butawtto), False)
        Me.Butawtto.Location = New System.Drawing.Point(327, 4)
        Me.Butawtto.Name = "Butawtto"
        Me.Butawtto.Size = New System.Drawing.Size(24, 24)
        Me.Butawtto.TabIndex = 61
        Me.Butawtto.Values.ExtraText = ""
        Me.Butawtto.Values.Image = Nothing
        Me.Butawtto.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butawtto.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butawtto.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butawtto.Values.Text = ""
        '
        'CBawtzo
        '
        Me.CBawtzo.Checked = False
        Me.CBawtzo.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBawtzo.Location = New System.Drawing.Point(0, 32)
        Me.CBawtzo.Name = "CBawtzo"
        Me.CBawtzo.Size = New System.Drawing.Size(302, 20)
        Me.CBawtzo.TabIndex = 1
        Me.CBawtzo.Text = "Tự động mang cửa sổ được kích hoạt lên trên cùng"
        Me.CBawtzo.Values.ExtraText = ""
        Me.CBawtzo.Values.Image = Nothing
        Me.CBawtzo.Values.Text = "Tự động mang cửa sổ được kích hoạt lên trên cùng"
        '
        'NUDawtto
        '
        Me.ActionPanel1.a(Me.NUDawtto, 7)
        Me.ActionPanel1.b(Me.NUDawtto, 1)
        Me.NUDawtto.Location = New System.Drawing.Point(246, 6)
        Me.NUDawtto.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NUDawtto.Name = "NUDawtto"
        Me.NUDawtto.Size = New System.Drawing.Size(75, 20)
        Me.NUDawtto.TabIndex = 3
        Me.NUDawtto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbawtto
        '
        Me.ActionPanel1.a(Me.Lbawtto, 7)
        Me.Lbawtto.Location = New System.Drawing.Point(17, 6)
        Me.Lbawtto.Name = "Lbawtto"
        Me.Lbawtto.Size = New System.Drawing.Size(223, 20)
        Me.Lbawtto.TabIndex = 2
        Me.Lbawtto.Text = "Thời gian chờ trước khi kích hoạt ( ms )"
        Me.Lbawtto.Values.ExtraText = ""
        Me.Lbawtto.Values.Image = Nothing
        Me.Lbawtto.Values.Text = "Thời gian chờ trước khi kích hoạt ( ms )"
        '
        'CBawt
        '
        Me.CBawt.Checked = False
        Me.CBawt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBawt.Location = New System.Drawing.Point(6, 19)
        Me.CBawt.Name = "CBawt"
        Me.CBawt.Size = New System.Drawing.Size(424, 20)
        Me.CBawt.TabIndex = 0
        Me.CBawt.Text = "Dùng X-Mouse , chỉ cần di chuyển chuột lên cửa sổ là có thể kích hoạt nó"
        Me.CBawt.Values.ExtraText = ""
        Me.CBawt.Values.Image = Nothing
        Me.CBawt.Values.Text = "Dùng X-Mouse , chỉ cần di chuyển chuột lên cửa sổ là có thể kích hoạt nó"
        '
        'CBnrs
        '
        Me.CBnrs.Checked = False
        Me.CBnrs.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnrs.Location = New System.Drawing.Point(6, 31)
        Me.CBnrs.Name = "CBnrs"
        Me.CBnrs.Size = New System.Drawing.Size(261, 20)
        Me.CBnrs.TabIndex = 0
        Me.CBnrs.Text = "Không tự tìm đích cho những lối tắt bị sai #"
        Me.CBnrs.Values.ExtraText = ""
        Me.CBnrs.Values.Image = Nothing
        Me.CBnrs.Values.Text = "Không tự tìm đích cho những lối tắt bị sai #"
        '
        'CBbeep
        '
        Me.CBbeep.Checked = False
        Me.CBbeep.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBbeep.Location = New System.Drawing.Point(6, 6)
        Me.CBbeep.Name = "CBbeep"
        Me.CBbeep.Size = New System.Drawing.Size(374, 20)
        Me.CBbeep.TabIndex = 91
        Me.CBbeep.Text = "Tắt System Sound ( VD : logon , logoff , boot , shutdown , beep )"
        Me.CBbeep.Values.ExtraText = ""
        Me.CBbeep.Values.Image = Nothing
        Me.CBbeep.Values.Text = "Tắt System Sound ( VD : logon , logoff , boot , shutdown , beep )"
        '
        'CBnss
        '
        Me.CBnss.Checked = False
        Me.CBnss.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnss.Location = New System.Drawing.Point(11, 405)
        Me.CBnss.Name = "CBnss"
        Me.CBnss.Size = New System.Drawing.Size(313, 20)
        Me.CBnss.TabIndex = 125
        Me.CBnss.Text = "Không lưu lại các thay đổi trong lúc dùng Windows #"
        Me.CBnss.Values.ExtraText = ""
        Me.CBnss.Values.Image = Nothing
        Me.CBnss.Values.Text = "Không lưu lại các thay đổi trong lúc dùng Windows #"
        '
        'CBENhtoc
        '
        Me.CBENhtoc.Checked = False
        Me.CBENhtoc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBENhtoc.Location = New System.Drawing.Point(11, 363)
        Me.CBENhtoc.Name = "CBENhtoc"
        Me.CBENhtoc.Size = New System.Drawing.Size(535, 36)
        Me.CBENhtoc.TabIndex = 124
        Me.CBENhtoc.Text = "Không đóng vùng nhớ Heap của Explorer khi bị sai" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( cho phép các chương trình Plug-in cũ h" & _
            "oạt động mà không làm đóng Explorer ngay lập tức )"
        Me.CBENhtoc.Values.ExtraText = ""
        Me.CBENhtoc.Values.Image = Nothing
        Me.CBENhtoc.Values.Text = "Không đóng vùng nhớ Heap của Explorer khi bị sai" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( cho phép các chương trình Plug-in cũ" & _
            " hoạt động mà không làm đóng Explorer ngay lập tức )"
        '
        'CBENrp
        '
        Me.CBENrp.Checked = False
        Me.CBENrp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBENrp.Location = New System.Drawing.Point(11, 337)
        Me.CBENrp.Name = "CBENrp"
        Me.CBENrp.Size = New System.Drawing.Size(161, 20)
        Me.CBENrp.TabIndex = 123
        Me.CBENrp.Text = "Không hiện Preview Pane"
        Me.CBENrp.Values.ExtraText = ""
        Me.CBENrp.Values.Image = Nothing
        Me.CBENrp.Values.Text = "Không hiện Preview Pane"
        '
        'CBENpp
        '
        Me.CBENpp.Checked = False
        Me.CBENpp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBENpp.Location = New System.Drawing.Point(11, 311)
        Me.CBENpp.Name = "CBENpp"
        Me.CBENpp.Size = New System.Drawing.Size(156, 20)
        Me.CBENpp.TabIndex = 122
        Me.CBENpp.Text = "Không hiện Details Pane"
        Me.CBENpp.Values.ExtraText = ""
        Me.CBENpp.Values.Image = Nothing
        Me.CBENpp.Values.Text = "Không hiện Details Pane"
        '
        'Butlfnsl
        '
        Me.ActionPanel1.a(CObj(Me.Butlfnsl), CType(42, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butlfnsl), False)
        Me.Butlfnsl.Location = New System.Drawing.Point(335, 136)
        Me.Butlfnsl.Name = "Butlfnsl"
        Me.Butlfnsl.Size = New System.Drawing.Size(24, 24)
        Me.Butlfnsl.TabIndex = 121
        Me.Butlfnsl.Values.ExtraText = ""
        Me.Butlfnsl.Values.Image = Nothing
        Me.Butlfnsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butlfnsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butlfnsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butlfnsl.Values.Text = ""
        '
        'Butbmrus
        '
        Me.ActionPanel1.a(Me.Butbmrus, 2)
        Me.ActionPanel1.b(Me.Butbmrus, 2)
        Me.ActionPanel1.a(CObj(Me.Butbmrus), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butbmrus), False)
        Me.Butbmrus.Location = New System.Drawing.Point(357, 266)
        Me.Butbmrus.Name = "Butbmrus"
        Me.Butbmrus.Size = New System.Drawing.Size(24, 24)
        Me.Butbmrus.TabIndex = 28
        Me.Butbmrus.Values.ExtraText = ""
        Me.Butbmrus.Values.Image = Nothing
        Me.Butbmrus.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butbmrus.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butbmrus.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butbmrus.Values.Text = ""
        '
        'Butlfn
        '
        Me.ActionPanel1.a(CObj(Me.Butlfn), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butlfn), False)
        Me.Butlfn.Location = New System.Drawing.Point(365, 136)
        Me.Butlfn.Name = "Butlfn"
        Me.Butlfn.Size = New System.Drawing.Size(24, 24)
        Me.Butlfn.TabIndex = 120
        Me.Butlfn.Values.ExtraText = ""
        Me.Butlfn.Values.Image = Nothing
        Me.Butlfn.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butlfn.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butlfn.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butlfn.Values.Text = ""
        '
        'NUDbmrus
        '
        Me.ActionPanel1.a(Me.NUDbmrus, 2)
        Me.ActionPanel1.b(Me.NUDbmrus, 1)
        Me.NUDbmrus.Location = New System.Drawing.Point(276, 268)
        Me.NUDbmrus.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NUDbmrus.Name = "NUDbmrus"
        Me.NUDbmrus.Size = New System.Drawing.Size(75, 20)
        Me.NUDbmrus.TabIndex = 117
        Me.NUDbmrus.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBlfn
        '
        Me.TBlfn.Location = New System.Drawing.Point(29, 138)
        Me.TBlfn.Name = "TBlfn"
        Me.TBlfn.Size = New System.Drawing.Size(300, 22)
        Me.TBlfn.TabIndex = 119
        '
        'CBusa
        '
        Me.CBusa.Checked = False
        Me.CBusa.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBusa.Location = New System.Drawing.Point(11, 242)
        Me.CBusa.Name = "CBusa"
        Me.CBusa.Size = New System.Drawing.Size(268, 20)
        Me.CBusa.TabIndex = 116
        Me.CBusa.Text = "Dùng Classic Search trong Windows Explorer"
        Me.CBusa.Values.ExtraText = ""
        Me.CBusa.Values.Image = Nothing
        Me.CBusa.Values.Text = "Dùng Classic Search trong Windows Explorer"
        '
        'CBcs
        '
        Me.CBcs.Checked = False
        Me.CBcs.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcs.Location = New System.Drawing.Point(11, 216)
        Me.CBcs.Name = "CBcs"
        Me.CBcs.Size = New System.Drawing.Size(292, 20)
        Me.CBcs.TabIndex = 114
        Me.CBcs.Text = "Bắt buộc dùng kiểu giao diện cũ ( Classic shell ) #"
        Me.CBcs.Values.ExtraText = ""
        Me.CBcs.Values.Image = Nothing
        Me.CBcs.Values.Text = "Bắt buộc dùng kiểu giao diện cũ ( Classic shell ) #"
        '
        'CBnbc
        '
        Me.CBnbc.Checked = False
        Me.CBnbc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnbc.Location = New System.Drawing.Point(11, 191)
        Me.CBnbc.Name = "CBnbc"
        Me.CBnbc.Size = New System.Drawing.Size(270, 20)
        Me.CBnbc.TabIndex = 113
        Me.CBnbc.Text = "Khóa Thanh công cụ của Windows Explorer #"
        Me.CBnbc.Values.ExtraText = ""
        Me.CBnbc.Values.Image = Nothing
        Me.CBnbc.Values.Text = "Khóa Thanh công cụ của Windows Explorer #"
        '
        'CBntc
        '
        Me.CBntc.Checked = False
        Me.CBntc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBntc.Location = New System.Drawing.Point(11, 166)
        Me.CBntc.Name = "CBntc"
        Me.CBntc.Size = New System.Drawing.Size(355, 20)
        Me.CBntc.TabIndex = 112
        Me.CBntc.Text = "Không cho tùy chỉnh Thanh công cụ của Windows Explorer #"
        Me.CBntc.Values.ExtraText = ""
        Me.CBntc.Values.Image = Nothing
        Me.CBntc.Values.Text = "Không cho tùy chỉnh Thanh công cụ của Windows Explorer #"
        '
        'CBmenuband
        '
        Me.CBmenuband.Checked = False
        Me.CBmenuband.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBmenuband.Location = New System.Drawing.Point(11, 32)
        Me.CBmenuband.Name = "CBmenuband"
        Me.CBmenuband.Size = New System.Drawing.Size(289, 36)
        Me.CBmenuband.TabIndex = 110
        Me.CBmenuband.Text = "Không hiện thanh Menu trên các cửa sổ Explorer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "StartMenu cũng mất các menu luôn"
        Me.CBmenuband.Values.ExtraText = ""
        Me.CBmenuband.Values.Image = Nothing
        Me.CBmenuband.Values.Text = "Không hiện thanh Menu trên các cửa sổ Explorer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "StartMenu" & _
            " cũng mất các menu luôn"
        '
        'CBnfmn
        '
        Me.CBnfmn.Checked = False
        Me.CBnfmn.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnfmn.Location = New System.Drawing.Point(11, 70)
        Me.CBnfmn.Name = "CBnfmn"
        Me.CBnfmn.Size = New System.Drawing.Size(379, 20)
        Me.CBnfmn.TabIndex = 111
        Me.CBnfmn.Text = "Không hiện menu File trên thanh công cụ của Window Explorer #"
        Me.CBnfmn.Values.ExtraText = ""
        Me.CBnfmn.Values.Image = Nothing
        Me.CBnfmn.Values.Text = "Không hiện menu File trên thanh công cụ của Window Explorer #"
        '
        'Butbbs
        '
        Me.ActionPanel1.a(Me.Butbbs, 1)
        Me.ActionPanel1.b(Me.Butbbs, 3)
        Me.ActionPanel1.a(CObj(Me.Butbbs), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butbbs), False)
        Me.Butbbs.Location = New System.Drawing.Point(441, 4)
        Me.Butbbs.Name = "Butbbs"
        Me.Butbbs.Size = New System.Drawing.Size(24, 24)
        Me.Butbbs.TabIndex = 61
        Me.Butbbs.Values.ExtraText = ""
        Me.Butbbs.Values.Image = Nothing
        Me.Butbbs.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butbbs.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butbbs.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butbbs.Values.Text = ""
        '
        'Butbbssl
        '
        Me.ActionPanel1.a(Me.Butbbssl, 1)
        Me.ActionPanel1.b(Me.Butbbssl, 2)
        Me.ActionPanel1.a(CObj(Me.Butbbssl), CType(42, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butbbssl), False)
        Me.Butbbssl.Location = New System.Drawing.Point(411, 4)
        Me.Butbbssl.Name = "Butbbssl"
        Me.Butbbssl.Size = New System.Drawing.Size(24, 24)
        Me.Butbbssl.TabIndex = 39
        Me.Butbbssl.Values.ExtraText = ""
        Me.Butbbssl.Values.Image = Nothing
        Me.Butbbssl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butbbssl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butbbssl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butbbssl.Values.Text = ""
        '
        'Butsfok
        '
        Me.ActionPanel1.a(Me.Butsfok, 13)
        Me.ActionPanel1.b(Me.Butsfok, 3)
        Me.ActionPanel1.a(CObj(Me.Butsfok), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butsfok), False)
        Me.Butsfok.Location = New System.Drawing.Point(453, 383)
        Me.Butsfok.Name = "Butsfok"
        Me.Butsfok.Size = New System.Drawing.Size(24, 24)
        Me.Butsfok.TabIndex = 6
        Me.Butsfok.Values.ExtraText = ""
        Me.Butsfok.Values.Image = Nothing
        Me.Butsfok.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsfok.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsfok.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsfok.Values.Text = ""
        '
        'TBsf
        '
        Me.ActionPanel1.a(Me.TBsf, 13)
        Me.ActionPanel1.b(Me.TBsf, 1)
        Me.TBsf.BackColor = System.Drawing.SystemColors.Window
        Me.TBsf.Location = New System.Drawing.Point(117, 385)
        Me.TBsf.Name = "TBsf"
        Me.TBsf.Size = New System.Drawing.Size(300, 22)
        Me.TBsf.TabIndex = 3
        '
        'Butsfsl
        '
        Me.ActionPanel1.a(Me.Butsfsl, 13)
        Me.ActionPanel1.b(Me.Butsfsl, 2)
        Me.ActionPanel1.a(CObj(Me.Butsfsl), CType(42, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butsfsl), False)
        Me.Butsfsl.Location = New System.Drawing.Point(423, 383)
        Me.Butsfsl.Name = "Butsfsl"
        Me.Butsfsl.Size = New System.Drawing.Size(24, 24)
        Me.Butsfsl.TabIndex = 4
        Me.Butsfsl.Values.ExtraText = ""
        Me.Butsfsl.Values.Image = Nothing
        Me.Butsfsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsfsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsfsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsfsl.Values.Text = ""
        '
        'GBsfoption
        '
        Me.GBsfoption.Controls.Add(Me.RBsfmove)
        Me.GBsfoption.Controls.Add(Me.RBsfcopy)
        Me.GBsfoption.Controls.Add(Me.RBsfnone)
        Me.GBsfoption.Location = New System.Drawing.Point(18, 413)
        Me.GBsfoption.Name = "GBsfoption"
        Me.GBsfoption.Size = New System.Drawing.Size(467, 48)
        Me.GBsfoption.TabIndex = 17
        Me.GBsfoption.TabStop = False
        Me.GBsfoption.Text = "Lựa chọn việc di chuyển tập tin"
        '
        'RBsfmove
        '
        Me.RBsfmove.Location = New System.Drawing.Point(306, 19)
        Me.RBsfmove.Name = "RBsfmove"
        Me.RBsfmove.Size = New System.Drawing.Size(136, 20)
        Me.RBsfmove.TabIndex = 2
        Me.RBsfmove.Text = "Di chuyển các tập tin"
        Me.RBsfmove.Values.ExtraText = ""
        Me.RBsfmove.Values.Image = Nothing
        Me.RBsfmove.Values.Text = "Di chuyển các tập tin"
        '
        'RBsfcopy
        '
        Me.RBsfcopy.Location = New System.Drawing.Point(152, 19)
        Me.RBsfcopy.Name = "RBsfcopy"
        Me.RBsfcopy.Size = New System.Drawing.Size(110, 20)
        Me.RBsfcopy.TabIndex = 1
        Me.RBsfcopy.Text = "Copy các tập tin"
        Me.RBsfcopy.Values.ExtraText = ""
        Me.RBsfcopy.Values.Image = Nothing
        Me.RBsfcopy.Values.Text = "Copy các tập tin"
        '
        'RBsfnone
        '
        Me.RBsfnone.Checked = True
        Me.RBsfnone.Location = New System.Drawing.Point(6, 19)
        Me.RBsfnone.Name = "RBsfnone"
        Me.RBsfnone.Size = New System.Drawing.Size(116, 20)
        Me.RBsfnone.TabIndex = 0
        Me.RBsfnone.Text = "Không làm gì hết"
        Me.RBsfnone.Values.ExtraText = ""
        Me.RBsfnone.Values.Image = Nothing
        Me.RBsfnone.Values.Text = "Không làm gì hết"
        '
        'Lbsfpath
        '
        Me.Lbsfpath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbsfpath.Location = New System.Drawing.Point(15, 357)
        Me.Lbsfpath.Name = "Lbsfpath"
        Me.Lbsfpath.Size = New System.Drawing.Size(78, 20)
        Me.Lbsfpath.TabIndex = 15
        Me.Lbsfpath.Text = "Đường dẫn : "
        Me.Lbsfpath.Values.ExtraText = ""
        Me.Lbsfpath.Values.Image = Nothing
        Me.Lbsfpath.Values.Text = "Đường dẫn : "
        '
        'Lbsfname
        '
        Me.Lbsfname.Location = New System.Drawing.Point(15, 334)
        Me.Lbsfname.Name = "Lbsfname"
        Me.Lbsfname.Size = New System.Drawing.Size(36, 20)
        Me.Lbsfname.TabIndex = 14
        Me.Lbsfname.Text = "Tên : "
        Me.Lbsfname.Values.ExtraText = ""
        Me.Lbsfname.Values.Image = Nothing
        Me.Lbsfname.Values.Text = "Tên : "
        '
        'LVsf
        '
        Me.LVsf.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderSfName, Me.ColumnHeaderSfPath})
        Me.LVsf.FullRowSelect = True
        Me.LVsf.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVsf.HideSelection = False
        Me.LVsf.Location = New System.Drawing.Point(6, 6)
        Me.LVsf.MultiSelect = False
        Me.LVsf.Name = "LVsf"
        Me.LVsf.Size = New System.Drawing.Size(544, 310)
        Me.LVsf.TabIndex = 13
        Me.LVsf.UseCompatibleStateImageBehavior = False
        Me.LVsf.View = System.Windows.Forms.View.Details
        '
        'ColumnHeaderSfName
        '
        Me.ActionPanel1.a(CObj(Me.ColumnHeaderSfName), CType(38, Global.Localization.CommonText))
        Me.ColumnHeaderSfName.Text = "Tên thư mục"
        Me.ColumnHeaderSfName.Width = 150
        '
        'ColumnHeaderSfPath
        '
        Me.ActionPanel1.a(CObj(Me.ColumnHeaderSfPath), CType(46, Global.Localization.CommonText))
        Me.ColumnHeaderSfPath.Text = "Đường dẫn hiện giờ"
        Me.ColumnHeaderSfPath.Width = 329
        '
        'GBvd2
        '
        Me.GBvd2.Controls.Add(Me.CBvd2)
        Me.GBvd2.Controls.Add(Me.Butvddel)
        Me.GBvd2.Controls.Add(Me.CbBvd2)
        Me.GBvd2.Controls.Add(Me.Lbvd3)
        Me.GBvd2.Location = New System.Drawing.Point(8, 373)
        Me.GBvd2.Name = "GBvd2"
        Me.GBvd2.Size = New System.Drawing.Size(542, 110)
        Me.GBvd2.TabIndex = 9
        Me.GBvd2.TabStop = False
        Me.GBvd2.Text = "Xóa ổ đĩa ảo đã tạo"
        '
        'CBvd2
        '
        Me.CBvd2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBvd2.Enabled = False
        Me.CBvd2.Location = New System.Drawing.Point(6, 50)
        Me.CBvd2.Name = "CBvd2"
        Me.CBvd2.Size = New System.Drawing.Size(292, 20)
        Me.CBvd2.TabIndex = 6
        Me.CBvd2.Text = "Không tạo lại ổ đĩa này khi Windows khởi động #"
        Me.CBvd2.Values.ExtraText = ""
        Me.CBvd2.Values.Image = Nothing
        Me.CBvd2.Values.Text = "Không tạo lại ổ đĩa này khi Windows khởi động #"
        '
        'Butvddel
        '
        Me.ActionPanel1.a(CObj(Me.Butvddel), CType(53, Global.Localization.CommonText))
        Me.Butvddel.Location = New System.Drawing.Point(217, 76)
        Me.Butvddel.Name = "Butvddel"
        Me.Butvddel.Size = New System.Drawing.Size(100, 24)
        Me.Butvddel.TabIndex = 2
        Me.Butvddel.Text = "Xóa"
        Me.Butvddel.Values.ExtraText = ""
        Me.Butvddel.Values.Image = Nothing
        Me.Butvddel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butvddel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butvddel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butvddel.Values.Text = "Xóa"
        '
        'CbBvd2
        '
        Me.ActionPanel1.a(Me.CbBvd2, 12)
        Me.ActionPanel1.b(Me.CbBvd2, 1)
        Me.CbBvd2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBvd2.DropDownWidth = 50
        Me.CbBvd2.FormattingEnabled = False
        Me.CbBvd2.ItemHeight = 15
        Me.CbBvd2.Location = New System.Drawing.Point(108, 20)
        Me.CbBvd2.MaxDropDownItems = 10
        Me.CbBvd2.Name = "CbBvd2"
        Me.CbBvd2.Size = New System.Drawing.Size(50, 23)
        Me.CbBvd2.Sorted = True
        Me.CbBvd2.TabIndex = 1
        '
        'Lbvd3
        '
        Me.ActionPanel1.a(Me.Lbvd3, 12)
        Me.Lbvd3.Location = New System.Drawing.Point(6, 24)
        Me.Lbvd3.Name = "Lbvd3"
        Me.Lbvd3.Size = New System.Drawing.Size(108, 20)
        Me.Lbvd3.TabIndex = 0
        Me.Lbvd3.Text = "Chọn ổ đĩa đã tạo"
        Me.Lbvd3.Values.ExtraText = ""
        Me.Lbvd3.Values.Image = Nothing
        Me.Lbvd3.Values.Text = "Chọn ổ đĩa đã tạo"
        '
        'GBvd1
        '
        Me.GBvd1.Controls.Add(Me.Butvdok)
        Me.GBvd1.Controls.Add(Me.CBvd1)
        Me.GBvd1.Controls.Add(Me.Butvdsl)
        Me.GBvd1.Controls.Add(Me.TBvd)
        Me.GBvd1.Controls.Add(Me.Lbvd2)
        Me.GBvd1.Controls.Add(Me.Lbvd1)
        Me.GBvd1.Controls.Add(Me.CbBvd1)
        Me.GBvd1.Location = New System.Drawing.Point(8, 232)
        Me.GBvd1.Name = "GBvd1"
        Me.GBvd1.Size = New System.Drawing.Size(542, 135)
        Me.GBvd1.TabIndex = 8
        Me.GBvd1.TabStop = False
        Me.GBvd1.Text = "Tạo ổ đĩa ảo mới"
        '
        'Butvdok
        '
        Me.ActionPanel1.a(CObj(Me.Butvdok), CType(4, Global.Localization.CommonText))
        Me.Butvdok.Location = New System.Drawing.Point(217, 101)
        Me.Butvdok.Name = "Butvdok"
        Me.Butvdok.Size = New System.Drawing.Size(100, 24)
        Me.Butvdok.TabIndex = 6
        Me.Butvdok.Text = "Đồng ý"
        Me.Butvdok.Values.ExtraText = ""
        Me.Butvdok.Values.Image = Nothing
        Me.Butvdok.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butvdok.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butvdok.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butvdok.Values.Text = "Đồng ý"
        '
        'CBvd1
        '
        Me.CBvd1.Checked = False
        Me.CBvd1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBvd1.Location = New System.Drawing.Point(6, 75)
        Me.CBvd1.Name = "CBvd1"
        Me.CBvd1.Size = New System.Drawing.Size(268, 20)
        Me.CBvd1.TabIndex = 5
        Me.CBvd1.Text = "Luôn tạo ổ đĩa này khi Windows khởi động #"
        Me.CBvd1.Values.ExtraText = ""
        Me.CBvd1.Values.Image = Nothing
        Me.CBvd1.Values.Text = "Luôn tạo ổ đĩa này khi Windows khởi động #"
        '
        'Butvdsl
        '
        Me.ActionPanel1.a(Me.Butvdsl, 11)
        Me.ActionPanel1.b(Me.Butvdsl, 2)
        Me.ActionPanel1.a(CObj(Me.Butvdsl), CType(42, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butvdsl), False)
        Me.Butvdsl.Location = New System.Drawing.Point(498, 45)
        Me.Butvdsl.Name = "Butvdsl"
        Me.Butvdsl.Size = New System.Drawing.Size(24, 24)
        Me.Butvdsl.TabIndex = 4
        Me.Butvdsl.Values.ExtraText = ""
        Me.Butvdsl.Values.Image = Nothing
        Me.Butvdsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butvdsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butvdsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butvdsl.Values.Text = ""
        '
        'TBvd
        '
        Me.ActionPanel1.a(Me.TBvd, 11)
        Me.ActionPanel1.b(Me.TBvd, 1)
        Me.TBvd.BackColor = System.Drawing.SystemColors.Window
        Me.TBvd.Location = New System.Drawing.Point(192, 47)
        Me.TBvd.Name = "TBvd"
        Me.TBvd.Size = New System.Drawing.Size(300, 22)
        Me.TBvd.TabIndex = 3
        '
        'Lbvd2
        '
        Me.ActionPanel1.a(Me.Lbvd2, 11)
        Me.Lbvd2.Location = New System.Drawing.Point(6, 49)
        Me.Lbvd2.Name = "Lbvd2"
        Me.Lbvd2.Size = New System.Drawing.Size(180, 20)
        Me.Lbvd2.TabIndex = 2
        Me.Lbvd2.Text = "Đường dẫn đến 1 thư mục thật"
        Me.Lbvd2.Values.ExtraText = ""
        Me.Lbvd2.Values.Image = Nothing
        Me.Lbvd2.Values.Text = "Đường dẫn đến 1 thư mục thật"
        '
        'Lbvd1
        '
        Me.ActionPanel1.a(Me.Lbvd1, 10)
        Me.Lbvd1.Location = New System.Drawing.Point(6, 23)
        Me.Lbvd1.Name = "Lbvd1"
        Me.Lbvd1.Size = New System.Drawing.Size(115, 20)
        Me.Lbvd1.TabIndex = 1
        Me.Lbvd1.Text = "Drive Letter còn dư"
        Me.Lbvd1.Values.ExtraText = ""
        Me.Lbvd1.Values.Image = Nothing
        Me.Lbvd1.Values.Text = "Drive Letter còn dư"
        '
        'CbBvd1
        '
        Me.ActionPanel1.a(Me.CbBvd1, 10)
        Me.ActionPanel1.b(Me.CbBvd1, 1)
        Me.CbBvd1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBvd1.DropDownWidth = 50
        Me.CbBvd1.FormattingEnabled = False
        Me.CbBvd1.ItemHeight = 15
        Me.CbBvd1.Location = New System.Drawing.Point(127, 19)
        Me.CbBvd1.MaxDropDownItems = 10
        Me.CbBvd1.Name = "CbBvd1"
        Me.CbBvd1.Size = New System.Drawing.Size(50, 23)
        Me.CbBvd1.Sorted = True
        Me.CbBvd1.TabIndex = 0
        '
        'GBar2
        '
        Me.GBar2.Controls.Add(Me.LVar2)
        Me.GBar2.Controls.Add(Me.ButAr2Sliv)
        Me.GBar2.Controls.Add(Me.ButAr2Slno)
        Me.GBar2.Controls.Add(Me.Butdar)
        Me.GBar2.Controls.Add(Me.ButAr2Slall)
        Me.GBar2.Location = New System.Drawing.Point(5, 107)
        Me.GBar2.Name = "GBar2"
        Me.GBar2.Size = New System.Drawing.Size(546, 110)
        Me.GBar2.TabIndex = 7
        Me.GBar2.TabStop = False
        Me.GBar2.Text = "Chọn Drive tự chạy #"
        '
        'LVar2
        '
        Me.LVar2.CheckBoxes = True
        Me.LVar2.Dock = System.Windows.Forms.DockStyle.Top
        Me.LVar2.FullRowSelect = True
        Me.LVar2.HideSelection = False
        Me.LVar2.Location = New System.Drawing.Point(3, 16)
        Me.LVar2.Name = "LVar2"
        Me.LVar2.Size = New System.Drawing.Size(540, 60)
        Me.LVar2.TabIndex = 77
        Me.LVar2.UseCompatibleStateImageBehavior = False
        Me.LVar2.View = System.Windows.Forms.View.SmallIcon
        '
        'ButAr2Sliv
        '
        Me.ActionPanel1.a(CObj(Me.ButAr2Sliv), CType(52, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.ButAr2Sliv), False)
        Me.ButAr2Sliv.Location = New System.Drawing.Point(285, 80)
        Me.ButAr2Sliv.Name = "ButAr2Sliv"
        Me.ButAr2Sliv.Size = New System.Drawing.Size(24, 24)
        Me.ButAr2Sliv.TabIndex = 76
        Me.ButAr2Sliv.Values.ExtraText = ""
        Me.ButAr2Sliv.Values.Image = Nothing
        Me.ButAr2Sliv.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAr2Sliv.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAr2Sliv.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAr2Sliv.Values.Text = ""
        '
        'ButAr2Slno
        '
        Me.ActionPanel1.a(CObj(Me.ButAr2Slno), CType(19, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.ButAr2Slno), False)
        Me.ButAr2Slno.Location = New System.Drawing.Point(255, 80)
        Me.ButAr2Slno.Name = "ButAr2Slno"
        Me.ButAr2Slno.Size = New System.Drawing.Size(24, 24)
        Me.ButAr2Slno.TabIndex = 75
        Me.ButAr2Slno.Values.ExtraText = ""
        Me.ButAr2Slno.Values.Image = Nothing
        Me.ButAr2Slno.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAr2Slno.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAr2Slno.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAr2Slno.Values.Text = ""
        '
        'Butdar
        '
        Me.ActionPanel1.a(CObj(Me.Butdar), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butdar), False)
        Me.Butdar.Location = New System.Drawing.Point(195, 80)
        Me.Butdar.Name = "Butdar"
        Me.Butdar.Size = New System.Drawing.Size(24, 24)
        Me.Butdar.TabIndex = 73
        Me.Butdar.Values.ExtraText = ""
        Me.Butdar.Values.Image = Nothing
        Me.Butdar.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdar.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdar.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdar.Values.Text = ""
        '
        'ButAr2Slall
        '
        Me.ActionPanel1.a(CObj(Me.ButAr2Slall), CType(63, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.ButAr2Slall), False)
        Me.ButAr2Slall.Location = New System.Drawing.Point(225, 80)
        Me.ButAr2Slall.Name = "ButAr2Slall"
        Me.ButAr2Slall.Size = New System.Drawing.Size(24, 24)
        Me.ButAr2Slall.TabIndex = 74
        Me.ButAr2Slall.Values.ExtraText = ""
        Me.ButAr2Slall.Values.Image = Nothing
        Me.ButAr2Slall.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAr2Slall.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAr2Slall.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAr2Slall.Values.Text = ""
        '
        'GBar1
        '
        Me.GBar1.Controls.Add(Me.Butdtar)
        Me.GBar1.Controls.Add(Me.LVar1)
        Me.GBar1.Location = New System.Drawing.Point(6, 6)
        Me.GBar1.Name = "GBar1"
        Me.GBar1.Size = New System.Drawing.Size(545, 95)
        Me.GBar1.TabIndex = 6
        Me.GBar1.TabStop = False
        Me.GBar1.Text = "Chọn loại Drive tự chạy #"
        '
        'Butdtar
        '
        Me.ActionPanel1.a(CObj(Me.Butdtar), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butdtar), False)
        Me.Butdtar.Location = New System.Drawing.Point(500, 37)
        Me.Butdtar.Name = "Butdtar"
        Me.Butdtar.Size = New System.Drawing.Size(24, 24)
        Me.Butdtar.TabIndex = 68
        Me.Butdtar.Values.ExtraText = ""
        Me.Butdtar.Values.Image = Nothing
        Me.Butdtar.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdtar.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdtar.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdtar.Values.Text = ""
        '
        'LVar1
        '
        Me.LVar1.CheckBoxes = True
        Me.LVar1.Dock = System.Windows.Forms.DockStyle.Left
        Me.LVar1.FullRowSelect = True
        Me.LVar1.HideSelection = False
        ListViewItem1.StateImageIndex = 0
        ListViewItem2.StateImageIndex = 0
        ListViewItem3.StateImageIndex = 0
        ListViewItem4.StateImageIndex = 0
        ListViewItem5.StateImageIndex = 0
        ListViewItem6.StateImageIndex = 0
        ListViewItem7.StateImageIndex = 0
        ListViewItem8.StateImageIndex = 0
        Me.LVar1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.LVar1.Location = New System.Drawing.Point(3, 16)
        Me.LVar1.Name = "LVar1"
        Me.LVar1.Size = New System.Drawing.Size(485, 76)
        Me.LVar1.TabIndex = 78
        Me.LVar1.UseCompatibleStateImageBehavior = False
        Me.LVar1.View = System.Windows.Forms.View.List
        '
        'Butnozipfolder
        '
        Me.ActionPanel1.a(Me.Butnozipfolder, 6)
        Me.ActionPanel1.b(Me.Butnozipfolder, 1)
        Me.ActionPanel1.a(CObj(Me.Butnozipfolder), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butnozipfolder), False)
        Me.Butnozipfolder.Location = New System.Drawing.Point(224, 65)
        Me.Butnozipfolder.Name = "Butnozipfolder"
        Me.Butnozipfolder.Size = New System.Drawing.Size(24, 24)
        Me.Butnozipfolder.TabIndex = 81
        Me.Butnozipfolder.Values.ExtraText = ""
        Me.Butnozipfolder.Values.Image = Nothing
        Me.Butnozipfolder.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butnozipfolder.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butnozipfolder.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butnozipfolder.Values.Text = ""
        '
        'Butwpdsl
        '
        Me.ActionPanel1.a(CObj(Me.Butwpdsl), CType(42, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butwpdsl), False)
        Me.Butwpdsl.Location = New System.Drawing.Point(428, 220)
        Me.Butwpdsl.Name = "Butwpdsl"
        Me.Butwpdsl.Size = New System.Drawing.Size(24, 24)
        Me.Butwpdsl.TabIndex = 36
        Me.Butwpdsl.Values.ExtraText = ""
        Me.Butwpdsl.Values.Image = Nothing
        Me.Butwpdsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butwpdsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butwpdsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butwpdsl.Values.Text = ""
        '
        'Butzipfolder
        '
        Me.ActionPanel1.a(Me.Butzipfolder, 6)
        Me.ActionPanel1.b(Me.Butzipfolder, 2)
        Me.ActionPanel1.a(CObj(Me.Butzipfolder), CType(56, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butzipfolder), False)
        Me.Butzipfolder.Location = New System.Drawing.Point(254, 65)
        Me.Butzipfolder.Name = "Butzipfolder"
        Me.Butzipfolder.Size = New System.Drawing.Size(24, 24)
        Me.Butzipfolder.TabIndex = 82
        Me.Butzipfolder.Values.ExtraText = ""
        Me.Butzipfolder.Values.Image = Nothing
        Me.Butzipfolder.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butzipfolder.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butzipfolder.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butzipfolder.Values.Text = ""
        '
        'Butnoviewvideo
        '
        Me.ActionPanel1.a(Me.Butnoviewvideo, 4)
        Me.ActionPanel1.b(Me.Butnoviewvideo, 1)
        Me.ActionPanel1.a(CObj(Me.Butnoviewvideo), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butnoviewvideo), False)
        Me.Butnoviewvideo.Location = New System.Drawing.Point(290, 6)
        Me.Butnoviewvideo.Name = "Butnoviewvideo"
        Me.Butnoviewvideo.Size = New System.Drawing.Size(24, 24)
        Me.Butnoviewvideo.TabIndex = 75
        Me.Butnoviewvideo.Values.ExtraText = ""
        Me.Butnoviewvideo.Values.Image = Nothing
        Me.Butnoviewvideo.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butnoviewvideo.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butnoviewvideo.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butnoviewvideo.Values.Text = ""
        '
        'Butwpd
        '
        Me.ActionPanel1.a(CObj(Me.Butwpd), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butwpd), False)
        Me.Butwpd.Location = New System.Drawing.Point(459, 220)
        Me.Butwpd.Name = "Butwpd"
        Me.Butwpd.Size = New System.Drawing.Size(24, 24)
        Me.Butwpd.TabIndex = 60
        Me.Butwpd.Values.ExtraText = ""
        Me.Butwpd.Values.Image = Nothing
        Me.Butwpd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butwpd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butwpd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butwpd.Values.Text = ""
        '
        'Butnopictureviewer
        '
        Me.ActionPanel1.a(Me.Butnopictureviewer, 5)
        Me.ActionPanel1.b(Me.Butnopictureviewer, 1)
        Me.ActionPanel1.a(CObj(Me.Butnopictureviewer), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butnopictureviewer), False)
        Me.Butnopictureviewer.Location = New System.Drawing.Point(274, 37)
        Me.Butnopictureviewer.Name = "Butnopictureviewer"
        Me.Butnopictureviewer.Size = New System.Drawing.Size(24, 24)
        Me.Butnopictureviewer.TabIndex = 78
        Me.Butnopictureviewer.Values.ExtraText = ""
        Me.Butnopictureviewer.Values.Image = Nothing
        Me.Butnopictureviewer.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butnopictureviewer.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butnopictureviewer.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butnopictureviewer.Values.Text = ""
        '
        'Butwmptitle
        '
        Me.ActionPanel1.a(CObj(Me.Butwmptitle), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butwmptitle), False)
        Me.Butwmptitle.Location = New System.Drawing.Point(429, 246)
        Me.Butwmptitle.Name = "Butwmptitle"
        Me.Butwmptitle.Size = New System.Drawing.Size(24, 24)
        Me.Butwmptitle.TabIndex = 72
        Me.Butwmptitle.Values.ExtraText = ""
        Me.Butwmptitle.Values.Image = Nothing
        Me.Butwmptitle.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butwmptitle.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butwmptitle.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butwmptitle.Values.Text = ""
        '
        'Butviewvideo
        '
        Me.ActionPanel1.a(Me.Butviewvideo, 4)
        Me.ActionPanel1.b(Me.Butviewvideo, 2)
        Me.ActionPanel1.a(CObj(Me.Butviewvideo), CType(56, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butviewvideo), False)
        Me.Butviewvideo.Location = New System.Drawing.Point(320, 6)
        Me.Butviewvideo.Name = "Butviewvideo"
        Me.Butviewvideo.Size = New System.Drawing.Size(24, 24)
        Me.Butviewvideo.TabIndex = 76
        Me.Butviewvideo.Values.ExtraText = ""
        Me.Butviewvideo.Values.Image = Nothing
        Me.Butviewvideo.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butviewvideo.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butviewvideo.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butviewvideo.Values.Text = ""
        '
        'Butietitle
        '
        Me.ActionPanel1.a(CObj(Me.Butietitle), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butietitle), False)
        Me.Butietitle.Location = New System.Drawing.Point(429, 272)
        Me.Butietitle.Name = "Butietitle"
        Me.Butietitle.Size = New System.Drawing.Size(24, 24)
        Me.Butietitle.TabIndex = 73
        Me.Butietitle.Values.ExtraText = ""
        Me.Butietitle.Values.Image = Nothing
        Me.Butietitle.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butietitle.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butietitle.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butietitle.Values.Text = ""
        '
        'Butpictureviewer
        '
        Me.ActionPanel1.a(Me.Butpictureviewer, 5)
        Me.ActionPanel1.b(Me.Butpictureviewer, 2)
        Me.ActionPanel1.a(CObj(Me.Butpictureviewer), CType(56, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butpictureviewer), False)
        Me.Butpictureviewer.Location = New System.Drawing.Point(304, 37)
        Me.Butpictureviewer.Name = "Butpictureviewer"
        Me.Butpictureviewer.Size = New System.Drawing.Size(24, 24)
        Me.Butpictureviewer.TabIndex = 79
        Me.Butpictureviewer.Values.ExtraText = ""
        Me.Butpictureviewer.Values.Image = Nothing
        Me.Butpictureviewer.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butpictureviewer.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butpictureviewer.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butpictureviewer.Values.Text = ""
        '
        'Butsdlf
        '
        Me.ActionPanel1.a(Me.Butsdlf, 8)
        Me.ActionPanel1.b(Me.Butsdlf, 2)
        Me.ActionPanel1.a(CObj(Me.Butsdlf), CType(4, Global.Localization.CommonText))
        Me.ActionPanel1.b(CObj(Me.Butsdlf), False)
        Me.Butsdlf.Location = New System.Drawing.Point(390, 57)
        Me.Butsdlf.Name = "Butsdlf"
        Me.Butsdlf.Size = New System.Drawing.Size(24, 24)
        Me.Butsdlf.TabIndex = 26
        Me.Butsdlf.Values.ExtraText = ""
        Me.Butsdlf.Values.Image = Nothing
        Me.Butsdlf.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsdlf.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsdlf.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsdlf.Values.Text = ""
        '
        'Lbbbs
        '
        Me.ActionPanel1.a(Me.Lbbbs, 1)
        Me.Lbbbs.Location = New System.Drawing.Point(11, 6)
        Me.Lbbbs.Name = "Lbbbs"
        Me.Lbbbs.Size = New System.Drawing.Size(138, 20)
        Me.Lbbbs.TabIndex = 126
        Me.Lbbbs.Text = "Ảnh nền thanh công cụ"
        Me.Lbbbs.Values.ExtraText = ""
        Me.Lbbbs.Values.Image = Nothing
        Me.Lbbbs.Values.Text = "Ảnh nền thanh công cụ"
        '
        'Lbbmrus
        '
        Me.ActionPanel1.a(Me.Lbbmrus, 2)
        Me.Lbbmrus.Location = New System.Drawing.Point(11, 269)
        Me.Lbbmrus.Name = "Lbbmrus"
        Me.Lbbmrus.Size = New System.Drawing.Size(259, 20)
        Me.Lbbmrus.TabIndex = 128
        Me.Lbbmrus.Text = "Số lượng thư mục được lưu lại View + Setting"
        Me.Lbbmrus.Values.ExtraText = ""
        Me.Lbbmrus.Values.Image = Nothing
        Me.Lbbmrus.Values.Text = "Số lượng thư mục được lưu lại View + Setting"
        '
        'Lbsfsl
        '
        Me.ActionPanel1.a(Me.Lbsfsl, 13)
        Me.Lbsfsl.Location = New System.Drawing.Point(18, 387)
        Me.Lbsfsl.Name = "Lbsfsl"
        Me.Lbsfsl.Size = New System.Drawing.Size(93, 20)
        Me.Lbsfsl.TabIndex = 18
        Me.Lbsfsl.Text = "Đổi đường dẫn"
        Me.Lbsfsl.Values.ExtraText = ""
        Me.Lbsfsl.Values.Image = Nothing
        Me.Lbsfsl.Values.Text = "Đổi đường dẫn"
        '
        'ButExp1
        '
        Me.ActionPanel1.a(CObj(Me.ButExp1), CType(27, Global.Localization.CommonText))
        Me.ButExp1.Controls.Add(Me.Lbbmrus)
        Me.ButExp1.Controls.Add(Me.Lblfn)
        Me.ButExp1.Controls.Add(Me.Lbbbs)
        Me.ButExp1.Controls.Add(Me.CBnss)
        Me.ButExp1.Controls.Add(Me.CBENhtoc)
        Me.ButExp1.Controls.Add(Me.Butlfnsl)
        Me.ButExp1.Controls.Add(Me.CBENrp)
        Me.ButExp1.Controls.Add(Me.Butbbssl)
        Me.ButExp1.Controls.Add(Me.CBENpp)
        Me.ButExp1.Controls.Add(Me.Butbbs)
        Me.ButExp1.Controls.Add(Me.CBusa)
        Me.ButExp1.Controls.Add(Me.CBnfmn)
        Me.ButExp1.Controls.Add(Me.CBmenuband)
        Me.ButExp1.Controls.Add(Me.Butbmrus)
        Me.ButExp1.Controls.Add(Me.CBntc)
        Me.ButExp1.Controls.Add(Me.Butlfn)
        Me.ButExp1.Controls.Add(Me.CBnbc)
        Me.ButExp1.Controls.Add(Me.NUDbmrus)
        Me.ButExp1.Controls.Add(Me.CBcs)
        Me.ButExp1.Controls.Add(Me.TBlfn)
        Me.ButExp1.Controls.Add(Me.TBbbs)
        Me.ButExp1.Location = New System.Drawing.Point(4, 28)
        Me.ButExp1.Name = "ButExp1"
        Me.ButExp1.Padding = New System.Windows.Forms.Padding(3)
        Me.ButExp1.Size = New System.Drawing.Size(567, 498)
        Me.ButExp1.TabIndex = 0
        Me.ButExp1.Text = "1"
        '
        'Lblfn
        '
        Me.Lblfn.Location = New System.Drawing.Point(11, 96)
        Me.Lblfn.Name = "Lblfn"
        Me.Lblfn.Size = New System.Drawing.Size(459, 36)
        Me.Lblfn.TabIndex = 127
        Me.Lblfn.Text = "Đường dẫn của thư mục Links trên thanh công cụ của WE và IE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu chọn 1 cái tên chưa có , 1 th" & _
            "ư mục mới với tên đó sẽ được tạo trong Favorites"
        Me.Lblfn.Values.ExtraText = ""
        Me.Lblfn.Values.Image = Nothing
        Me.Lblfn.Values.Text = "Đường dẫn của thư mục Links trên thanh công cụ của WE và IE" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu chọn 1 cái tên chưa có , 1 thư " & _
            "mục mới với tên đó sẽ được tạo trong Favorites"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButExp1)
        Me.TC.Controls.Add(Me.ButExp2)
        Me.TC.Controls.Add(Me.ButExp3)
        Me.TC.Controls.Add(Me.ButExp4)
        Me.TC.Controls.Add(Me.ButDrive)
        Me.TC.Controls.Add(Me.ButSF)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 118
        '
        'ButExp2
        '
        Me.ButExp2.Controls.Add(Me.GBColor)
        Me.ButExp2.Controls.Add(Me.GBcd)
        Me.ButExp2.Location = New System.Drawing.Point(4, 28)
        Me.ButExp2.Name = "ButExp2"
        Me.ButExp2.Padding = New System.Windows.Forms.Padding(3)
        Me.ButExp2.Size = New System.Drawing.Size(567, 498)
        Me.ButExp2.TabIndex = 4
        Me.ButExp2.Text = "2"
        '
        'ButExp3
        '
        Me.ButExp3.Controls.Add(Me.GBxmouse)
        Me.ButExp3.Controls.Add(Me.Butwmptitle)
        Me.ButExp3.Controls.Add(Me.TBwpd)
        Me.ButExp3.Controls.Add(Me.Butpictureviewer)
        Me.ButExp3.Controls.Add(Me.Lbietitle)
        Me.ButExp3.Controls.Add(Me.Butietitle)
        Me.ButExp3.Controls.Add(Me.Butnozipfolder)
        Me.ButExp3.Controls.Add(Me.Butviewvideo)
        Me.ButExp3.Controls.Add(Me.TBwmptitle)
        Me.ButExp3.Controls.Add(Me.Lbvideo)
        Me.ButExp3.Controls.Add(Me.Butnopictureviewer)
        Me.ButExp3.Controls.Add(Me.Butwpdsl)
        Me.ButExp3.Controls.Add(Me.Butwpd)
        Me.ButExp3.Controls.Add(Me.Lbpicture)
        Me.ButExp3.Controls.Add(Me.Butnoviewvideo)
        Me.ButExp3.Controls.Add(Me.Lbwmptitle)
        Me.ButExp3.Controls.Add(Me.TBietitle)
        Me.ButExp3.Controls.Add(Me.Butzipfolder)
        Me.ButExp3.Controls.Add(Me.Lbzip)
        Me.ButExp3.Controls.Add(Me.Lbwpd)
        Me.ButExp3.Location = New System.Drawing.Point(4, 28)
        Me.ButExp3.Name = "ButExp3"
        Me.ButExp3.Padding = New System.Windows.Forms.Padding(3)
        Me.ButExp3.Size = New System.Drawing.Size(567, 498)
        Me.ButExp3.TabIndex = 5
        Me.ButExp3.Text = "3"
        '
        'ButExp4
        '
        Me.ButExp4.Controls.Add(Me.ButTbQ)
        Me.ButExp4.Controls.Add(Me.NUDts)
        Me.ButExp4.Controls.Add(Me.NUDtq)
        Me.ButExp4.Controls.Add(Me.Buttb)
        Me.ButExp4.Controls.Add(Me.CBbeep)
        Me.ButExp4.Controls.Add(Me.Butsdlf)
        Me.ButExp4.Controls.Add(Me.Lbtb)
        Me.ButExp4.Controls.Add(Me.CBnrs)
        Me.ButExp4.Controls.Add(Me.CBdtc)
        Me.ButExp4.Controls.Add(Me.CbBsdlf)
        Me.ButExp4.Controls.Add(Me.Lbsdlf)
        Me.ButExp4.Location = New System.Drawing.Point(4, 28)
        Me.ButExp4.Name = "ButExp4"
        Me.ButExp4.Padding = New System.Windows.Forms.Padding(3)
        Me.ButExp4.Size = New System.Drawing.Size(567, 498)
        Me.ButExp4.TabIndex = 3
        Me.ButExp4.Text = "4"
        '
        'ButDrive
        '
        Me.ButDrive.Controls.Add(Me.GBvd2)
        Me.ButDrive.Controls.Add(Me.GBar1)
        Me.ButDrive.Controls.Add(Me.GBvd1)
        Me.ButDrive.Controls.Add(Me.GBar2)
        Me.ButDrive.Location = New System.Drawing.Point(4, 28)
        Me.ButDrive.Name = "ButDrive"
        Me.ButDrive.Padding = New System.Windows.Forms.Padding(3)
        Me.ButDrive.Size = New System.Drawing.Size(567, 498)
        Me.ButDrive.TabIndex = 2
        Me.ButDrive.Text = "Ổ đĩa"
        '
        'ButSF
        '
        Me.ButSF.Controls.Add(Me.Lbsfsl)
        Me.ButSF.Controls.Add(Me.Butsfok)
        Me.ButSF.Controls.Add(Me.LVsf)
        Me.ButSF.Controls.Add(Me.TBsf)
        Me.ButSF.Controls.Add(Me.Lbsfname)
        Me.ButSF.Controls.Add(Me.Butsfsl)
        Me.ButSF.Controls.Add(Me.Lbsfpath)
        Me.ButSF.Controls.Add(Me.GBsfoption)
        Me.ButSF.Location = New System.Drawing.Point(4, 28)
        Me.ButSF.Name = "ButSF"
        Me.ButSF.Padding = New System.Windows.Forms.Padding(3)
        Me.ButSF.Size = New System.Drawing.Size(567, 498)
        Me.ButSF.TabIndex = 1
        Me.ButSF.Text = "Shell Folder #"
        '
        'ComponentPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.DoubleBuffered = True
        Me.Name = "PanelExplorer"
        Me.Size = New System.Drawing.Size(575, 530)
        CType(Me.NUDtq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBColor.ResumeLayout(False)
        Me.GBColor.PerformLayout()
        Me.GBcd.ResumeLayout(False)
        Me.GBcd.PerformLayout()
        Me.GBxmouse.ResumeLayout(False)
        Me.GBxmouse.PerformLayout()
        Me.Pawtzo.ResumeLayout(False)
        Me.Pawtzo.PerformLayout()
        CType(Me.NUDawtto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDbmrus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBsfoption.ResumeLayout(False)
        Me.GBsfoption.PerformLayout()
        Me.GBvd2.ResumeLayout(False)
        Me.GBvd2.PerformLayout()
        Me.GBvd1.ResumeLayout(False)
        Me.GBvd1.PerformLayout()
        Me.GBar2.ResumeLayout(False)
        Me.GBar1.ResumeLayout(False)
        CType(Me.ActionPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ButExp1.ResumeLayout(False)
        Me.ButExp1.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.ButExp2.ResumeLayout(False)
        Me.ButExp3.ResumeLayout(False)
        Me.ButExp3.PerformLayout()
        Me.ButExp4.ResumeLayout(False)
        Me.ButExp4.PerformLayout()
        Me.ButDrive.ResumeLayout(False)
        Me.ButSF.ResumeLayout(False)
        Me.ButSF.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TBbbs As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TBietitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbietitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbwpd As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbsdlf As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbvideo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBsf As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbwmptitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TBlfn As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbvd3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBnrs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CbBsdlf As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Lbtb As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBnss As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents NUDts As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDbmrus As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbzip As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ButAr2Sliv As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButClRs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBar1 As System.Windows.Forms.GroupBox
    Friend WithEvents Butnopictureviewer As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butvdsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButCl2 As System.Windows.Forms.Button
    Friend WithEvents ButCl1 As System.Windows.Forms.Button
    Friend WithEvents ButCl3 As System.Windows.Forms.Button
    Friend WithEvents Lbbbs As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GBColor As System.Windows.Forms.GroupBox
    Friend WithEvents LbCl As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Butpbreset As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBvd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butlfn As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butviewvideo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents RBpb1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RBpb2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RBsfcopy As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents CbBvd1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents LVar1 As Global.c.c.SettingsListView
    Friend WithEvents ColumnHeaderSfName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPb2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CBENpp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GBcd As System.Windows.Forms.GroupBox
    Friend WithEvents Pawtzo As System.Windows.Forms.Panel
    Friend WithEvents Butvdok As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBnfmru As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents NUDtq As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbpb As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CBbeep As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBdtc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBcs As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CBvd2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBawtzo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBENhtoc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBawt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butlfnsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButFO As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butbbs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents NUDawtto As System.Windows.Forms.NumericUpDown
    Friend WithEvents TBpb As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents CBusa As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBntc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBmenuband As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBENrp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnpb As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBnbc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ButAr2Slall As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butbmrus As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butnozipfolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBwmptitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Butsfok As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBvd1 As System.Windows.Forms.GroupBox
    Friend WithEvents RBsfmove As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RBpb3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents RBsfnone As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents Lbvd2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbawtto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents LVpb As Global.c.c.SettingsListView
    Friend WithEvents ColumnHeaderSfPath As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderPb1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents GBsfoption As System.Windows.Forms.GroupBox
    Friend WithEvents CBnfmn As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Butpictureviewer As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CbBvd2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents Lblfn As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents GBvd2 As System.Windows.Forms.GroupBox
    Friend WithEvents Butvddel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents CBvd1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents Buttb As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents TBwpd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents Lbvd1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbsfsl As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents CbBpb As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents GBxmouse As System.Windows.Forms.GroupBox
    Friend WithEvents LVsf As Global.c.c.SettingsListView
    Friend WithEvents Butwpd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butsdlf As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butietitle As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butzipfolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents GBar2 As System.Windows.Forms.GroupBox
    Friend WithEvents ButAr2Slno As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LVar2 As Global.c.c.SettingsListView
    Friend WithEvents Butwpdsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButTbQ As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butwmptitle As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butdtar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butbbssl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butpbsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butawtto As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butdar As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ButPbOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents Butsfsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents Butnoviewvideo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ActionPanel1 As Global.c.c.ActionPanel
    Friend WithEvents Lbpicture As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbsfpath As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents Lbbmrus As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ContainerPanel1 As Global.c.c.ContainerPanel
    Friend WithEvents ButDrive As System.Windows.Forms.TabPage
    Friend WithEvents Lbsfname As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents TC As Global.c.c.PolicyTabControl
    Friend WithEvents ButSF As System.Windows.Forms.TabPage
    Friend WithEvents ButExp1 As System.Windows.Forms.TabPage
    Friend WithEvents ButExp3 As System.Windows.Forms.TabPage
    Friend WithEvents ButExp2 As System.Windows.Forms.TabPage
    Friend WithEvents ButExp4 As System.Windows.Forms.TabPage
End Class
End Namespace
