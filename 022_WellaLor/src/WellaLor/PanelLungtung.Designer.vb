Namespace WellaLor
Partial Class PanelLungtung
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelLungtung))
        Me.TBietitle = New System.Windows.Forms.TextBox
        Me.TBwmptitle = New System.Windows.Forms.TextBox
        Me.Lbnozipfolder = New System.Windows.Forms.Label
        Me.Lbietitle = New System.Windows.Forms.Label
        Me.Lbwmptitle = New System.Windows.Forms.Label
        Me.Lbnopictureviewer = New System.Windows.Forms.Label
        Me.TBbbs = New System.Windows.Forms.TextBox
        Me.Lbnoviewvideo = New System.Windows.Forms.Label
        Me.Lbbbs = New System.Windows.Forms.Label
        Me.TBwpd = New System.Windows.Forms.TextBox
        Me.Lbwpd = New System.Windows.Forms.Label
        Me.CBnpb = New System.Windows.Forms.CheckBox
        Me.CBawr = New System.Windows.Forms.CheckBox
        Me.CbBsdlf = New System.Windows.Forms.ComboBox
        Me.Lbsdlf = New System.Windows.Forms.Label
        Me.CBcmdfs = New System.Windows.Forms.CheckBox
        Me.CBsfcd = New System.Windows.Forms.CheckBox
        Me.CBdtc = New System.Windows.Forms.CheckBox
        Me.Lbbmrus = New System.Windows.Forms.Label
        Me.NUDtq = New System.Windows.Forms.NumericUpDown
        Me.NUDts = New System.Windows.Forms.NumericUpDown
        Me.Lbtb = New System.Windows.Forms.Label
        Me.Pn1 = New System.Windows.Forms.Panel
        Me.Buttb = New System.Windows.Forms.Button
        Me.Pn2 = New System.Windows.Forms.Panel
        Me.Butbmrus = New System.Windows.Forms.Button
        Me.Pn3 = New System.Windows.Forms.Panel
        Me.Butsdlf = New System.Windows.Forms.Button
        Me.Pn4 = New System.Windows.Forms.Panel
        Me.Butviewvideo = New System.Windows.Forms.Button
        Me.Butnoviewvideo = New System.Windows.Forms.Button
        Me.Pn5 = New System.Windows.Forms.Panel
        Me.Butnopictureviewer = New System.Windows.Forms.Button
        Me.Butpictureviewer = New System.Windows.Forms.Button
        Me.Pn6 = New System.Windows.Forms.Panel
        Me.Butnozipfolder = New System.Windows.Forms.Button
        Me.Butzipfolder = New System.Windows.Forms.Button
        Me.Pnlt1 = New System.Windows.Forms.Panel
        Me.CBnldsc = New System.Windows.Forms.CheckBox
        Me.CBnfmru = New System.Windows.Forms.CheckBox
        Me.CBnrs = New System.Windows.Forms.CheckBox
        Me.CBsgb = New System.Windows.Forms.CheckBox
        Me.CBac = New System.Windows.Forms.CheckBox
        Me.CBbeep = New System.Windows.Forms.CheckBox
        Me.Butwpdsl = New System.Windows.Forms.Button
        Me.Butbbssl = New System.Windows.Forms.Button
        Me.Butpb = New System.Windows.Forms.Button
        Me.Butwpd = New System.Windows.Forms.Button
        Me.Butbbs = New System.Windows.Forms.Button
        Me.Butietitle = New System.Windows.Forms.Button
        Me.Butwmptitle = New System.Windows.Forms.Button
        Me.GBtemp = New System.Windows.Forms.GroupBox
        Me.Buttemprt = New System.Windows.Forms.Button
        Me.TBtmpuser = New System.Windows.Forms.TextBox
        Me.Buttempuser = New System.Windows.Forms.Button
        Me.Buttmpuser = New System.Windows.Forms.Button
        Me.TBtempuser = New System.Windows.Forms.TextBox
        Me.TBtmp = New System.Windows.Forms.TextBox
        Me.Buttempsl = New System.Windows.Forms.Button
        Me.Buttmpsl = New System.Windows.Forms.Button
        Me.TBtemp = New System.Windows.Forms.TextBox
        Me.Buttempok = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.Pnlt2 = New System.Windows.Forms.Panel
        Me.Pn10 = New System.Windows.Forms.Panel
        Me.Butdwc = New System.Windows.Forms.Button
        Me.Buthwc = New System.Windows.Forms.Button
        Me.Butwcs = New System.Windows.Forms.Button
        Me.CBallpath = New System.Windows.Forms.CheckBox
        Me.Buti386 = New System.Windows.Forms.Button
        Me.TBi386 = New System.Windows.Forms.TextBox
        Me.Butrecoveryconsole = New System.Windows.Forms.Button
        Me.Lbwrc = New System.Windows.Forms.Label
        Me.Lbwc = New System.Windows.Forms.Label
        Me.LLbvirtualdrive = New System.Windows.Forms.LinkLabel
        Me.LLbautorun = New System.Windows.Forms.LinkLabel
        Me.LLbshellfolder = New System.Windows.Forms.LinkLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lbshell = New System.Windows.Forms.Label
        Me.Butlsassok = New System.Windows.Forms.Button
        Me.TBshell = New System.Windows.Forms.TextBox
        Me.Butlsasssl = New System.Windows.Forms.Button
        Me.TBuihost = New System.Windows.Forms.TextBox
        Me.TBlsass = New System.Windows.Forms.TextBox
        Me.Butshellsl = New System.Windows.Forms.Button
        Me.Lblsass = New System.Windows.Forms.Label
        Me.Butuihostsl = New System.Windows.Forms.Button
        Me.Butshellok = New System.Windows.Forms.Button
        Me.Butexaok = New System.Windows.Forms.Button
        Me.Butuihostok = New System.Windows.Forms.Button
        Me.Butexsl = New System.Windows.Forms.Button
        Me.Lbuihost = New System.Windows.Forms.Label
        Me.TBginadll = New System.Windows.Forms.TextBox
        Me.Lbginadll = New System.Windows.Forms.Label
        Me.GBwfp = New System.Windows.Forms.GroupBox
        Me.LLbsfcscannow = New System.Windows.Forms.LinkLabel
        Me.Pn8 = New System.Windows.Forms.Panel
        Me.RBsfcq1 = New System.Windows.Forms.RadioButton
        Me.RBsfcq2 = New System.Windows.Forms.RadioButton
        Me.ButSFCScan = New System.Windows.Forms.Button
        Me.Butsfcq = New System.Windows.Forms.Button
        Me.Pn7 = New System.Windows.Forms.Panel
        Me.RBSFCScan1 = New System.Windows.Forms.RadioButton
        Me.RBSFCScan2 = New System.Windows.Forms.RadioButton
        Me.Butsfcrestore = New System.Windows.Forms.Button
        Me.Butsfcpatch = New System.Windows.Forms.Button
        Me.Lbpatch = New System.Windows.Forms.Label
        Me.Butdllcdopen = New System.Windows.Forms.Button
        Me.TBhelp = New System.Windows.Forms.TextBox
        Me.Butdllcd = New System.Windows.Forms.Button
        Me.LbSFCq = New System.Windows.Forms.Label
        Me.TBdllcd = New System.Windows.Forms.TextBox
        Me.Butdllcdsl = New System.Windows.Forms.Button
        Me.Lbdllcd = New System.Windows.Forms.Label
        Me.CBsfcsp = New System.Windows.Forms.CheckBox
        Me.CBSFCScan = New System.Windows.Forms.CheckBox
        Me.Pnsfc = New System.Windows.Forms.Panel
        Me.Butspok = New System.Windows.Forms.Button
        Me.Butspsl = New System.Windows.Forms.Button
        Me.TBsp = New System.Windows.Forms.TextBox
        Me.Lbsp = New System.Windows.Forms.Label
        Me.Pnlt3 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TBcmd = New System.Windows.Forms.TextBox
        Me.Butpfd = New System.Windows.Forms.Button
        Me.Butcmd = New System.Windows.Forms.Button
        Me.TBpfd = New System.Windows.Forms.TextBox
        Me.Butpgfok = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.NUDbmrus = New WellaLor.NumberBox
        Me.NUDSFCq = New WellaLor.NumberBox
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        CType(Me.NUDtq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pn1.SuspendLayout()
        Me.Pn2.SuspendLayout()
        Me.Pn3.SuspendLayout()
        Me.Pn4.SuspendLayout()
        Me.Pn5.SuspendLayout()
        Me.Pn6.SuspendLayout()
        Me.Pnlt1.SuspendLayout()
        Me.GBtemp.SuspendLayout()
        Me.Pnlt2.SuspendLayout()
        Me.Pn10.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GBwfp.SuspendLayout()
        Me.Pn8.SuspendLayout()
        Me.Pn7.SuspendLayout()
        Me.Pnsfc.SuspendLayout()
        Me.Pnlt3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TBietitle
        '
        Me.TBietitle.Location = New System.Drawing.Point(176, 110)
        Me.TBietitle.Name = "TBietitle"
        Me.TBietitle.Size = New System.Drawing.Size(250, 20)
        Me.TBietitle.TabIndex = 71
        '
        'TBwmptitle
        '
        Me.TBwmptitle.Location = New System.Drawing.Point(176, 84)
        Me.TBwmptitle.Name = "TBwmptitle"
        Me.TBwmptitle.Size = New System.Drawing.Size(250, 20)
        Me.TBwmptitle.TabIndex = 70
        '
        'Lbnozipfolder
        '
        Me.Lbnozipfolder.AutoSize = True
        Me.Lbnozipfolder.Location = New System.Drawing.Point(15, 67)
        Me.Lbnozipfolder.Name = "Lbnozipfolder"
        Me.Lbnozipfolder.Size = New System.Drawing.Size(178, 13)
        Me.Lbnozipfolder.TabIndex = 80
        Me.Lbnozipfolder.Text = "Không dùng Compressed ZIP Folder"
        '
        'Lbietitle
        '
        Me.Lbietitle.AutoSize = True
        Me.Lbietitle.Location = New System.Drawing.Point(12, 116)
        Me.Lbietitle.Name = "Lbietitle"
        Me.Lbietitle.Size = New System.Drawing.Size(78, 13)
        Me.Lbietitle.TabIndex = 69
        Me.Lbietitle.Text = "Tiêu đề của IE"
        '
        'Lbwmptitle
        '
        Me.Lbwmptitle.AutoSize = True
        Me.Lbwmptitle.Location = New System.Drawing.Point(12, 89)
        Me.Lbwmptitle.Name = "Lbwmptitle"
        Me.Lbwmptitle.Size = New System.Drawing.Size(95, 13)
        Me.Lbwmptitle.TabIndex = 68
        Me.Lbwmptitle.Text = "Tiêu đề của WMP"
        '
        'Lbnopictureviewer
        '
        Me.Lbnopictureviewer.AutoSize = True
        Me.Lbnopictureviewer.Location = New System.Drawing.Point(15, 39)
        Me.Lbnopictureviewer.Name = "Lbnopictureviewer"
        Me.Lbnopictureviewer.Size = New System.Drawing.Size(224, 13)
        Me.Lbnopictureviewer.TabIndex = 77
        Me.Lbnopictureviewer.Text = "Không dùng Windows Picture and Fax Viewer"
        '
        'TBbbs
        '
        Me.TBbbs.Location = New System.Drawing.Point(176, 58)
        Me.TBbbs.Name = "TBbbs"
        Me.TBbbs.Size = New System.Drawing.Size(250, 20)
        Me.TBbbs.TabIndex = 38
        '
        'Lbnoviewvideo
        '
        Me.Lbnoviewvideo.AutoSize = True
        Me.Lbnoviewvideo.Location = New System.Drawing.Point(15, 8)
        Me.Lbnoviewvideo.Name = "Lbnoviewvideo"
        Me.Lbnoviewvideo.Size = New System.Drawing.Size(232, 13)
        Me.Lbnoviewvideo.TabIndex = 74
        Me.Lbnoviewvideo.Text = "Không xem trước Video trong Windows Explorer"
        '
        'Lbbbs
        '
        Me.Lbbbs.AutoSize = True
        Me.Lbbbs.Location = New System.Drawing.Point(12, 62)
        Me.Lbbbs.Name = "Lbbbs"
        Me.Lbbbs.Size = New System.Drawing.Size(119, 13)
        Me.Lbbbs.TabIndex = 37
        Me.Lbbbs.Text = "Ảnh nền thanh công cụ"
        '
        'TBwpd
        '
        Me.TBwpd.Location = New System.Drawing.Point(176, 32)
        Me.TBwpd.Name = "TBwpd"
        Me.TBwpd.Size = New System.Drawing.Size(250, 20)
        Me.TBwpd.TabIndex = 35
        '
        'Lbwpd
        '
        Me.Lbwpd.AutoSize = True
        Me.Lbwpd.Location = New System.Drawing.Point(12, 35)
        Me.Lbwpd.Name = "Lbwpd"
        Me.Lbwpd.Size = New System.Drawing.Size(119, 13)
        Me.Lbwpd.TabIndex = 34
        Me.Lbwpd.Text = "Thư mục chứa Ảnh nền"
        '
        'CBnpb
        '
        Me.CBnpb.AutoSize = True
        Me.CBnpb.Location = New System.Drawing.Point(15, 258)
        Me.CBnpb.Name = "CBnpb"
        Me.CBnpb.Size = New System.Drawing.Size(342, 17)
        Me.CBnpb.TabIndex = 32
        Me.CBnpb.Text = "Không hiện Places Bar bên trái Common Diaglog ( Save / Open ) #"
        '
        'CBawr
        '
        Me.CBawr.AutoSize = True
        Me.CBawr.Location = New System.Drawing.Point(15, 235)
        Me.CBawr.Name = "CBawr"
        Me.CBawr.Size = New System.Drawing.Size(275, 17)
        Me.CBawr.TabIndex = 30
        Me.CBawr.Text = "Tự động làm tươi nhanh hơn ( thường thì phải ấn F5 )"
        '
        'CbBsdlf
        '
        Me.CbBsdlf.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBsdlf.FormattingEnabled = True
        Me.CbBsdlf.Items.AddRange(New Object() {"Drive letter sau Tên ổ đĩa ( Mặc định )", "Drive letter trước Tên ổ đĩa", "Chỉ Network Drive mới hiện Drive Letter trước", "Không có Drive letter"})
        Me.CbBsdlf.Location = New System.Drawing.Point(1, 2)
        Me.CbBsdlf.Name = "CbBsdlf"
        Me.CbBsdlf.Size = New System.Drawing.Size(300, 21)
        Me.CbBsdlf.TabIndex = 20
        '
        'Lbsdlf
        '
        Me.Lbsdlf.AutoSize = True
        Me.Lbsdlf.Location = New System.Drawing.Point(7, 334)
        Me.Lbsdlf.Name = "Lbsdlf"
        Me.Lbsdlf.Size = New System.Drawing.Size(62, 13)
        Me.Lbsdlf.TabIndex = 19
        Me.Lbsdlf.Text = "Drive Letter"
        '
        'CBcmdfs
        '
        Me.CBcmdfs.AutoSize = True
        Me.CBcmdfs.Location = New System.Drawing.Point(15, 212)
        Me.CBcmdfs.Name = "CBcmdfs"
        Me.CBcmdfs.Size = New System.Drawing.Size(419, 17)
        Me.CBcmdfs.TabIndex = 18
        Me.CBcmdfs.Text = "Chạy CMD đầy màn hình ( sẽ gây khó chịu khi có ứng dụng nào đó dùng tới CMD )"
        '
        'CBsfcd
        '
        Me.CBsfcd.AutoSize = True
        Me.CBsfcd.Location = New System.Drawing.Point(11, 19)
        Me.CBsfcd.Name = "CBsfcd"
        Me.CBsfcd.Size = New System.Drawing.Size(362, 17)
        Me.CBsfcd.TabIndex = 17
        Me.CBsfcd.Text = "Bỏ WFP , bạn cần 'Patch' tập tin 'sfc_os.dll' để setting này có tác dụng"
        '
        'CBdtc
        '
        Me.CBdtc.AutoSize = True
        Me.CBdtc.Location = New System.Drawing.Point(15, 189)
        Me.CBdtc.Name = "CBdtc"
        Me.CBdtc.Size = New System.Drawing.Size(217, 17)
        Me.CBdtc.TabIndex = 15
        Me.CBdtc.Text = "Không lưu ảnh thu nhỏ trong Thumbs.db"
        '
        'Lbbmrus
        '
        Me.Lbbmrus.AutoSize = True
        Me.Lbbmrus.Location = New System.Drawing.Point(13, 10)
        Me.Lbbmrus.Name = "Lbbmrus"
        Me.Lbbmrus.Size = New System.Drawing.Size(219, 13)
        Me.Lbbmrus.TabIndex = 6
        Me.Lbbmrus.Text = "Số lượng thư mục được lưu lại View + Setting"
        '
        'NUDtq
        '
        Me.NUDtq.Location = New System.Drawing.Point(0, 26)
        Me.NUDtq.Minimum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.NUDtq.Name = "NUDtq"
        Me.NUDtq.Size = New System.Drawing.Size(40, 20)
        Me.NUDtq.TabIndex = 5
        Me.NUDtq.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDtq.Value = New Decimal(New Integer() {90, 0, 0, 0})
        '
        'NUDts
        '
        Me.NUDts.Location = New System.Drawing.Point(0, 0)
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
        Me.Lbtb.AutoSize = True
        Me.Lbtb.Location = New System.Drawing.Point(14, 138)
        Me.Lbtb.Name = "Lbtb"
        Me.Lbtb.Size = New System.Drawing.Size(158, 39)
        Me.Lbtb.TabIndex = 2
        Me.Lbtb.Text = "Kích thước ảnh thu nhỏ ( điểm )" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chất lượng ảnh thu nhỏ ( % )"
        '
        'Pn1
        '
        Me.Pn1.Controls.Add(Me.NUDts)
        Me.Pn1.Controls.Add(Me.Buttb)
        Me.Pn1.Controls.Add(Me.NUDtq)
        Me.Pn1.Location = New System.Drawing.Point(178, 136)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(72, 47)
        Me.Pn1.TabIndex = 88
        '
        'Buttb
        '
        Me.Buttb.Image = CType(resources.GetObject("Buttb.Image"), System.Drawing.Image)
        Me.Buttb.Location = New System.Drawing.Point(47, 10)
        Me.Buttb.Name = "Buttb"
        Me.Buttb.Size = New System.Drawing.Size(24, 24)
        Me.Buttb.TabIndex = 29
        '
        'Pn2
        '
        Me.Pn2.AutoSize = True
        Me.Pn2.Controls.Add(Me.NUDbmrus)
        Me.Pn2.Controls.Add(Me.Butbmrus)
        Me.Pn2.Location = New System.Drawing.Point(238, 3)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(133, 27)
        Me.Pn2.TabIndex = 89
        '
        'Butbmrus
        '
        Me.Butbmrus.Image = CType(resources.GetObject("Butbmrus.Image"), System.Drawing.Image)
        Me.Butbmrus.Location = New System.Drawing.Point(106, 0)
        Me.Butbmrus.Name = "Butbmrus"
        Me.Butbmrus.Size = New System.Drawing.Size(24, 24)
        Me.Butbmrus.TabIndex = 28
        '
        'Pn3
        '
        Me.Pn3.AutoSize = True
        Me.Pn3.Controls.Add(Me.Butsdlf)
        Me.Pn3.Controls.Add(Me.CbBsdlf)
        Me.Pn3.Location = New System.Drawing.Point(75, 327)
        Me.Pn3.Name = "Pn3"
        Me.Pn3.Size = New System.Drawing.Size(334, 27)
        Me.Pn3.TabIndex = 90
        '
        'Butsdlf
        '
        Me.Butsdlf.Image = CType(resources.GetObject("Butsdlf.Image"), System.Drawing.Image)
        Me.Butsdlf.Location = New System.Drawing.Point(307, 0)
        Me.Butsdlf.Name = "Butsdlf"
        Me.Butsdlf.Size = New System.Drawing.Size(24, 24)
        Me.Butsdlf.TabIndex = 26
        '
        'Pn4
        '
        Me.Pn4.Controls.Add(Me.Butviewvideo)
        Me.Pn4.Controls.Add(Me.Butnoviewvideo)
        Me.Pn4.Location = New System.Drawing.Point(253, 2)
        Me.Pn4.Name = "Pn4"
        Me.Pn4.Size = New System.Drawing.Size(54, 24)
        Me.Pn4.TabIndex = 91
        '
        'Butviewvideo
        '
        Me.Butviewvideo.Image = CType(resources.GetObject("Butviewvideo.Image"), System.Drawing.Image)
        Me.Butviewvideo.Location = New System.Drawing.Point(30, 0)
        Me.Butviewvideo.Name = "Butviewvideo"
        Me.Butviewvideo.Size = New System.Drawing.Size(24, 24)
        Me.Butviewvideo.TabIndex = 76
        '
        'Butnoviewvideo
        '
        Me.Butnoviewvideo.Image = CType(resources.GetObject("Butnoviewvideo.Image"), System.Drawing.Image)
        Me.Butnoviewvideo.Location = New System.Drawing.Point(0, 0)
        Me.Butnoviewvideo.Name = "Butnoviewvideo"
        Me.Butnoviewvideo.Size = New System.Drawing.Size(24, 24)
        Me.Butnoviewvideo.TabIndex = 75
        '
        'Pn5
        '
        Me.Pn5.Controls.Add(Me.Butnopictureviewer)
        Me.Pn5.Controls.Add(Me.Butpictureviewer)
        Me.Pn5.Location = New System.Drawing.Point(245, 33)
        Me.Pn5.Name = "Pn5"
        Me.Pn5.Size = New System.Drawing.Size(54, 24)
        Me.Pn5.TabIndex = 92
        '
        'Butnopictureviewer
        '
        Me.Butnopictureviewer.Image = CType(resources.GetObject("Butnopictureviewer.Image"), System.Drawing.Image)
        Me.Butnopictureviewer.Location = New System.Drawing.Point(0, 0)
        Me.Butnopictureviewer.Name = "Butnopictureviewer"
        Me.Butnopictureviewer.Size = New System.Drawing.Size(24, 24)
        Me.Butnopictureviewer.TabIndex = 78
        '
        'Butpictureviewer
        '
        Me.Butpictureviewer.Image = CType(resources.GetObject("Butpictureviewer.Image"), System.Drawing.Image)
        Me.Butpictureviewer.Location = New System.Drawing.Point(30, 0)
        Me.Butpictureviewer.Name = "Butpictureviewer"
        Me.Butpictureviewer.Size = New System.Drawing.Size(24, 24)
        Me.Butpictureviewer.TabIndex = 79
        '
        'Pn6
        '
        Me.Pn6.Controls.Add(Me.Butnozipfolder)
        Me.Pn6.Controls.Add(Me.Butzipfolder)
        Me.Pn6.Location = New System.Drawing.Point(199, 62)
        Me.Pn6.Name = "Pn6"
        Me.Pn6.Size = New System.Drawing.Size(54, 24)
        Me.Pn6.TabIndex = 93
        '
        'Butnozipfolder
        '
        Me.Butnozipfolder.Image = CType(resources.GetObject("Butnozipfolder.Image"), System.Drawing.Image)
        Me.Butnozipfolder.Location = New System.Drawing.Point(0, 0)
        Me.Butnozipfolder.Name = "Butnozipfolder"
        Me.Butnozipfolder.Size = New System.Drawing.Size(24, 24)
        Me.Butnozipfolder.TabIndex = 81
        '
        'Butzipfolder
        '
        Me.Butzipfolder.Image = CType(resources.GetObject("Butzipfolder.Image"), System.Drawing.Image)
        Me.Butzipfolder.Location = New System.Drawing.Point(30, 0)
        Me.Butzipfolder.Name = "Butzipfolder"
        Me.Butzipfolder.Size = New System.Drawing.Size(24, 24)
        Me.Butzipfolder.TabIndex = 82
        '
        'Pnlt1
        '
        Me.Pnlt1.Controls.Add(Me.CBnldsc)
        Me.Pnlt1.Controls.Add(Me.CBnfmru)
        Me.Pnlt1.Controls.Add(Me.CBnrs)
        Me.Pnlt1.Controls.Add(Me.CBsgb)
        Me.Pnlt1.Controls.Add(Me.CBac)
        Me.Pnlt1.Controls.Add(Me.CBbeep)
        Me.Pnlt1.Controls.Add(Me.Lbwpd)
        Me.Pnlt1.Controls.Add(Me.Lbbbs)
        Me.Pnlt1.Controls.Add(Me.TBbbs)
        Me.Pnlt1.Controls.Add(Me.Butwpdsl)
        Me.Pnlt1.Controls.Add(Me.Pn3)
        Me.Pnlt1.Controls.Add(Me.Butbbssl)
        Me.Pnlt1.Controls.Add(Me.Pn2)
        Me.Pnlt1.Controls.Add(Me.TBwpd)
        Me.Pnlt1.Controls.Add(Me.Pn1)
        Me.Pnlt1.Controls.Add(Me.Butpb)
        Me.Pnlt1.Controls.Add(Me.Butwpd)
        Me.Pnlt1.Controls.Add(Me.CBnpb)
        Me.Pnlt1.Controls.Add(Me.Butbbs)
        Me.Pnlt1.Controls.Add(Me.Lbtb)
        Me.Pnlt1.Controls.Add(Me.CBawr)
        Me.Pnlt1.Controls.Add(Me.Butietitle)
        Me.Pnlt1.Controls.Add(Me.Lbsdlf)
        Me.Pnlt1.Controls.Add(Me.Butwmptitle)
        Me.Pnlt1.Controls.Add(Me.CBcmdfs)
        Me.Pnlt1.Controls.Add(Me.TBietitle)
        Me.Pnlt1.Controls.Add(Me.Lbwmptitle)
        Me.Pnlt1.Controls.Add(Me.Lbbmrus)
        Me.Pnlt1.Controls.Add(Me.TBwmptitle)
        Me.Pnlt1.Controls.Add(Me.Lbietitle)
        Me.Pnlt1.Controls.Add(Me.CBdtc)
        Me.Pnlt1.Location = New System.Drawing.Point(0, 35)
        Me.Pnlt1.Name = "Pnlt1"
        Me.Pnlt1.Size = New System.Drawing.Size(510, 465)
        Me.Pnlt1.TabIndex = 94
        '
        'CBnldsc
        '
        Me.CBnldsc.AutoSize = True
        Me.CBnldsc.Location = New System.Drawing.Point(15, 425)
        Me.CBnldsc.Name = "CBnldsc"
        Me.CBnldsc.Size = New System.Drawing.Size(383, 17)
        Me.CBnldsc.TabIndex = 1
        Me.CBnldsc.Text = "Không hiện thông báo 'Low Disk Space' khi đĩa cứng còn ít hơn 200 MB #"
        Me.CBnldsc.UseVisualStyleBackColor = True
        '
        'CBnfmru
        '
        Me.CBnfmru.AutoSize = True
        Me.CBnfmru.Location = New System.Drawing.Point(15, 281)
        Me.CBnfmru.Name = "CBnfmru"
        Me.CBnfmru.Size = New System.Drawing.Size(340, 17)
        Me.CBnfmru.TabIndex = 94
        Me.CBnfmru.Text = "Không hiện most-recently-used (MRU) list trong Common Diaglog #"
        '
        'CBnrs
        '
        Me.CBnrs.AutoSize = True
        Me.CBnrs.Location = New System.Drawing.Point(15, 402)
        Me.CBnrs.Name = "CBnrs"
        Me.CBnrs.Size = New System.Drawing.Size(230, 17)
        Me.CBnrs.TabIndex = 0
        Me.CBnrs.Text = "Không tự tìm đích cho những lối tắt bị sai #"
        Me.CBnrs.UseVisualStyleBackColor = True
        '
        'CBsgb
        '
        Me.CBsgb.AutoSize = True
        Me.CBsgb.Location = New System.Drawing.Point(15, 379)
        Me.CBsgb.Name = "CBsgb"
        Me.CBsgb.Size = New System.Drawing.Size(296, 17)
        Me.CBsgb.TabIndex = 93
        Me.CBsgb.Text = "Hiện nút 'Go' trên thanh công cụ Windows Explorer và IE"
        Me.CBsgb.UseVisualStyleBackColor = True
        '
        'CBac
        '
        Me.CBac.AutoSize = True
        Me.CBac.Location = New System.Drawing.Point(15, 304)
        Me.CBac.Name = "CBac"
        Me.CBac.Size = New System.Drawing.Size(295, 17)
        Me.CBac.TabIndex = 92
        Me.CBac.Text = "Không dùng Auto Complete ( hiện khi gõ trong Text Box )"
        Me.CBac.UseVisualStyleBackColor = True
        '
        'CBbeep
        '
        Me.CBbeep.AutoSize = True
        Me.CBbeep.Location = New System.Drawing.Point(14, 356)
        Me.CBbeep.Name = "CBbeep"
        Me.CBbeep.Size = New System.Drawing.Size(331, 17)
        Me.CBbeep.TabIndex = 91
        Me.CBbeep.Text = "Tắt System Sound ( VD : logon , logoff , boot , shutdown , beep )"
        '
        'Butwpdsl
        '
        Me.Butwpdsl.Image = CType(resources.GetObject("Butwpdsl.Image"), System.Drawing.Image)
        Me.Butwpdsl.Location = New System.Drawing.Point(432, 30)
        Me.Butwpdsl.Name = "Butwpdsl"
        Me.Butwpdsl.Size = New System.Drawing.Size(24, 24)
        Me.Butwpdsl.TabIndex = 36
        '
        'Butbbssl
        '
        Me.Butbbssl.Image = CType(resources.GetObject("Butbbssl.Image"), System.Drawing.Image)
        Me.Butbbssl.Location = New System.Drawing.Point(433, 56)
        Me.Butbbssl.Name = "Butbbssl"
        Me.Butbbssl.Size = New System.Drawing.Size(24, 24)
        Me.Butbbssl.TabIndex = 39
        '
        'Butpb
        '
        Me.Butpb.Image = Global.My.Resources.Resources.setting
        Me.Butpb.Location = New System.Drawing.Point(362, 253)
        Me.Butpb.Name = "Butpb"
        Me.Butpb.Size = New System.Drawing.Size(24, 24)
        Me.Butpb.TabIndex = 33
        '
        'Butwpd
        '
        Me.Butwpd.Image = Global.My.Resources.Resources.OK
        Me.Butwpd.Location = New System.Drawing.Point(463, 30)
        Me.Butwpd.Name = "Butwpd"
        Me.Butwpd.Size = New System.Drawing.Size(24, 24)
        Me.Butwpd.TabIndex = 60
        '
        'Butbbs
        '
        Me.Butbbs.Image = CType(resources.GetObject("Butbbs.Image"), System.Drawing.Image)
        Me.Butbbs.Location = New System.Drawing.Point(463, 56)
        Me.Butbbs.Name = "Butbbs"
        Me.Butbbs.Size = New System.Drawing.Size(24, 24)
        Me.Butbbs.TabIndex = 61
        '
        'Butietitle
        '
        Me.Butietitle.Image = CType(resources.GetObject("Butietitle.Image"), System.Drawing.Image)
        Me.Butietitle.Location = New System.Drawing.Point(433, 108)
        Me.Butietitle.Name = "Butietitle"
        Me.Butietitle.Size = New System.Drawing.Size(24, 24)
        Me.Butietitle.TabIndex = 73
        '
        'Butwmptitle
        '
        Me.Butwmptitle.Image = CType(resources.GetObject("Butwmptitle.Image"), System.Drawing.Image)
        Me.Butwmptitle.Location = New System.Drawing.Point(433, 82)
        Me.Butwmptitle.Name = "Butwmptitle"
        Me.Butwmptitle.Size = New System.Drawing.Size(24, 24)
        Me.Butwmptitle.TabIndex = 72
        '
        'GBtemp
        '
        Me.GBtemp.Controls.Add(Me.Buttemprt)
        Me.GBtemp.Controls.Add(Me.TBtmpuser)
        Me.GBtemp.Controls.Add(Me.Buttempuser)
        Me.GBtemp.Controls.Add(Me.Buttmpuser)
        Me.GBtemp.Controls.Add(Me.TBtempuser)
        Me.GBtemp.Controls.Add(Me.TBtmp)
        Me.GBtemp.Controls.Add(Me.Buttempsl)
        Me.GBtemp.Controls.Add(Me.Buttmpsl)
        Me.GBtemp.Controls.Add(Me.TBtemp)
        Me.GBtemp.Controls.Add(Me.Buttempok)
        Me.GBtemp.Controls.Add(Me.Label2)
        Me.GBtemp.Location = New System.Drawing.Point(3, 193)
        Me.GBtemp.Name = "GBtemp"
        Me.GBtemp.Size = New System.Drawing.Size(501, 128)
        Me.GBtemp.TabIndex = 92
        Me.GBtemp.TabStop = False
        Me.GBtemp.Text = "Thư mục tạm"
        '
        'Buttemprt
        '
        Me.Buttemprt.Image = Global.My.Resources.Resources.Refresh
        Me.Buttemprt.Location = New System.Drawing.Point(464, 67)
        Me.Buttemprt.Name = "Buttemprt"
        Me.Buttemprt.Size = New System.Drawing.Size(24, 24)
        Me.Buttemprt.TabIndex = 71
        '
        'TBtmpuser
        '
        Me.TBtmpuser.Location = New System.Drawing.Point(87, 96)
        Me.TBtmpuser.Name = "TBtmpuser"
        Me.TBtmpuser.Size = New System.Drawing.Size(340, 20)
        Me.TBtmpuser.TabIndex = 69
        '
        'Buttempuser
        '
        Me.Buttempuser.Image = CType(resources.GetObject("Buttempuser.Image"), System.Drawing.Image)
        Me.Buttempuser.Location = New System.Drawing.Point(433, 68)
        Me.Buttempuser.Name = "Buttempuser"
        Me.Buttempuser.Size = New System.Drawing.Size(24, 24)
        Me.Buttempuser.TabIndex = 68
        '
        'Buttmpuser
        '
        Me.Buttmpuser.Image = CType(resources.GetObject("Buttmpuser.Image"), System.Drawing.Image)
        Me.Buttmpuser.Location = New System.Drawing.Point(434, 94)
        Me.Buttmpuser.Name = "Buttmpuser"
        Me.Buttmpuser.Size = New System.Drawing.Size(24, 24)
        Me.Buttmpuser.TabIndex = 70
        '
        'TBtempuser
        '
        Me.TBtempuser.Location = New System.Drawing.Point(87, 70)
        Me.TBtempuser.Name = "TBtempuser"
        Me.TBtempuser.Size = New System.Drawing.Size(340, 20)
        Me.TBtempuser.TabIndex = 67
        '
        'TBtmp
        '
        Me.TBtmp.Location = New System.Drawing.Point(87, 42)
        Me.TBtmp.Name = "TBtmp"
        Me.TBtmp.Size = New System.Drawing.Size(340, 20)
        Me.TBtmp.TabIndex = 64
        '
        'Buttempsl
        '
        Me.Buttempsl.Image = CType(resources.GetObject("Buttempsl.Image"), System.Drawing.Image)
        Me.Buttempsl.Location = New System.Drawing.Point(433, 14)
        Me.Buttempsl.Name = "Buttempsl"
        Me.Buttempsl.Size = New System.Drawing.Size(24, 24)
        Me.Buttempsl.TabIndex = 63
        '
        'Buttmpsl
        '
        Me.Buttmpsl.Image = CType(resources.GetObject("Buttmpsl.Image"), System.Drawing.Image)
        Me.Buttmpsl.Location = New System.Drawing.Point(434, 40)
        Me.Buttmpsl.Name = "Buttmpsl"
        Me.Buttmpsl.Size = New System.Drawing.Size(24, 24)
        Me.Buttmpsl.TabIndex = 65
        '
        'TBtemp
        '
        Me.TBtemp.Location = New System.Drawing.Point(87, 16)
        Me.TBtemp.Name = "TBtemp"
        Me.TBtemp.Size = New System.Drawing.Size(340, 20)
        Me.TBtemp.TabIndex = 62
        '
        'Buttempok
        '
        Me.Buttempok.Image = Global.My.Resources.Resources.OK
        Me.Buttempok.Location = New System.Drawing.Point(464, 37)
        Me.Buttempok.Name = "Buttempok"
        Me.Buttempok.Size = New System.Drawing.Size(24, 24)
        Me.Buttempok.TabIndex = 66
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 91)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "             TEMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "System" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             TMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             TEMP" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "User" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "             TMP"
        '
        'Pnlt2
        '
        Me.Pnlt2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Pnlt2.Controls.Add(Me.Pn10)
        Me.Pnlt2.Controls.Add(Me.CBallpath)
        Me.Pnlt2.Controls.Add(Me.Buti386)
        Me.Pnlt2.Controls.Add(Me.TBi386)
        Me.Pnlt2.Controls.Add(Me.Butrecoveryconsole)
        Me.Pnlt2.Controls.Add(Me.Lbwrc)
        Me.Pnlt2.Controls.Add(Me.Lbwc)
        Me.Pnlt2.Controls.Add(Me.LLbvirtualdrive)
        Me.Pnlt2.Controls.Add(Me.Lbnoviewvideo)
        Me.Pnlt2.Controls.Add(Me.Lbnopictureviewer)
        Me.Pnlt2.Controls.Add(Me.Pn6)
        Me.Pnlt2.Controls.Add(Me.Lbnozipfolder)
        Me.Pnlt2.Controls.Add(Me.Pn5)
        Me.Pnlt2.Controls.Add(Me.Pn4)
        Me.Pnlt2.Controls.Add(Me.LLbautorun)
        Me.Pnlt2.Controls.Add(Me.LLbshellfolder)
        Me.Pnlt2.Location = New System.Drawing.Point(0, 35)
        Me.Pnlt2.Name = "Pnlt2"
        Me.Pnlt2.Size = New System.Drawing.Size(510, 465)
        Me.Pnlt2.TabIndex = 95
        '
        'Pn10
        '
        Me.Pn10.Controls.Add(Me.Butdwc)
        Me.Pn10.Controls.Add(Me.Buthwc)
        Me.Pn10.Controls.Add(Me.Butwcs)
        Me.Pn10.Location = New System.Drawing.Point(318, 177)
        Me.Pn10.Name = "Pn10"
        Me.Pn10.Size = New System.Drawing.Size(110, 24)
        Me.Pn10.TabIndex = 113
        '
        'Butdwc
        '
        Me.Butdwc.Image = CType(resources.GetObject("Butdwc.Image"), System.Drawing.Image)
        Me.Butdwc.Location = New System.Drawing.Point(0, 0)
        Me.Butdwc.Name = "Butdwc"
        Me.Butdwc.Size = New System.Drawing.Size(24, 24)
        Me.Butdwc.TabIndex = 74
        '
        'Buthwc
        '
        Me.Buthwc.Image = Global.My.Resources.Resources.undo
        Me.Buthwc.Location = New System.Drawing.Point(30, 0)
        Me.Buthwc.Name = "Buthwc"
        Me.Buthwc.Size = New System.Drawing.Size(24, 24)
        Me.Buthwc.TabIndex = 76
        '
        'Butwcs
        '
        Me.Butwcs.Location = New System.Drawing.Point(60, 0)
        Me.Butwcs.Name = "Butwcs"
        Me.Butwcs.Size = New System.Drawing.Size(50, 23)
        Me.Butwcs.TabIndex = 77
        Me.Butwcs.Text = "Setup"
        Me.Butwcs.UseVisualStyleBackColor = True
        '
        'CBallpath
        '
        Me.CBallpath.AutoSize = True
        Me.CBallpath.Location = New System.Drawing.Point(88, 275)
        Me.CBallpath.Name = "CBallpath"
        Me.CBallpath.Size = New System.Drawing.Size(223, 17)
        Me.CBallpath.TabIndex = 112
        Me.CBallpath.Text = "Cho dùng tất cả các đường dẫn và ổ đĩa"
        Me.CBallpath.UseVisualStyleBackColor = True
        '
        'Buti386
        '
        Me.Buti386.Image = Global.My.Resources.Resources.openfile
        Me.Buti386.Location = New System.Drawing.Point(380, 247)
        Me.Buti386.Name = "Buti386"
        Me.Buti386.Size = New System.Drawing.Size(24, 24)
        Me.Buti386.TabIndex = 111
        Me.Buti386.UseVisualStyleBackColor = True
        '
        'TBi386
        '
        Me.TBi386.Location = New System.Drawing.Point(24, 249)
        Me.TBi386.Name = "TBi386"
        Me.TBi386.Size = New System.Drawing.Size(350, 20)
        Me.TBi386.TabIndex = 110
        '
        'Butrecoveryconsole
        '
        Me.Butrecoveryconsole.Image = Global.My.Resources.Resources.OK
        Me.Butrecoveryconsole.Location = New System.Drawing.Point(410, 247)
        Me.Butrecoveryconsole.Name = "Butrecoveryconsole"
        Me.Butrecoveryconsole.Size = New System.Drawing.Size(24, 24)
        Me.Butrecoveryconsole.TabIndex = 109
        Me.Butrecoveryconsole.UseVisualStyleBackColor = True
        '
        'Lbwrc
        '
        Me.Lbwrc.Location = New System.Drawing.Point(15, 216)
        Me.Lbwrc.Name = "Lbwrc"
        Me.Lbwrc.Size = New System.Drawing.Size(372, 30)
        Me.Lbwrc.TabIndex = 107
        Me.Lbwrc.Text = "Cài Windows Recovery Console lên đĩa cứng và khởi động vào đó dễ dàng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn cần chọn đường d" & _
            "ẫn đến thư mục I386 của CD WinXP"
        '
        'Lbwc
        '
        Me.Lbwc.AutoSize = True
        Me.Lbwc.Location = New System.Drawing.Point(15, 183)
        Me.Lbwc.Name = "Lbwc"
        Me.Lbwc.Size = New System.Drawing.Size(300, 13)
        Me.Lbwc.TabIndex = 108
        Me.Lbwc.Text = "Hiện Components bị dấu trong ""Windows Components Setup"""
        '
        'LLbvirtualdrive
        '
        Me.LLbvirtualdrive.AutoSize = True
        Me.LLbvirtualdrive.Image = Global.My.Resources.Resources.OK
        Me.LLbvirtualdrive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbvirtualdrive.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbvirtualdrive.LinkColor = System.Drawing.Color.Black
        Me.LLbvirtualdrive.Location = New System.Drawing.Point(12, 151)
        Me.LLbvirtualdrive.Name = "LLbvirtualdrive"
        Me.LLbvirtualdrive.Size = New System.Drawing.Size(145, 13)
        Me.LLbvirtualdrive.TabIndex = 106
        Me.LLbvirtualdrive.TabStop = True
        Me.LLbvirtualdrive.Text = "       Tạo ổ đĩa ảo từ thư mục"
        '
        'LLbautorun
        '
        Me.LLbautorun.AutoSize = True
        Me.LLbautorun.Image = CType(resources.GetObject("LLbautorun.Image"), System.Drawing.Image)
        Me.LLbautorun.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbautorun.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbautorun.LinkColor = System.Drawing.Color.Black
        Me.LLbautorun.Location = New System.Drawing.Point(12, 101)
        Me.LLbautorun.Name = "LLbautorun"
        Me.LLbautorun.Size = New System.Drawing.Size(167, 13)
        Me.LLbautorun.TabIndex = 85
        Me.LLbautorun.TabStop = True
        Me.LLbautorun.Text = "       Thay đổi các Drive tự chạy #"
        Me.LLbautorun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLbshellfolder
        '
        Me.LLbshellfolder.AutoSize = True
        Me.LLbshellfolder.Image = CType(resources.GetObject("LLbshellfolder.Image"), System.Drawing.Image)
        Me.LLbshellfolder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbshellfolder.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbshellfolder.LinkColor = System.Drawing.Color.Black
        Me.LLbshellfolder.Location = New System.Drawing.Point(12, 126)
        Me.LLbshellfolder.Name = "LLbshellfolder"
        Me.LLbshellfolder.Size = New System.Drawing.Size(260, 13)
        Me.LLbshellfolder.TabIndex = 86
        Me.LLbshellfolder.TabStop = True
        Me.LLbshellfolder.Text = "       Thay đổi đường dẫn của các thư mục đặc biệt #"
        Me.LLbshellfolder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lbshell)
        Me.GroupBox1.Controls.Add(Me.Butlsassok)
        Me.GroupBox1.Controls.Add(Me.TBshell)
        Me.GroupBox1.Controls.Add(Me.Butlsasssl)
        Me.GroupBox1.Controls.Add(Me.TBuihost)
        Me.GroupBox1.Controls.Add(Me.TBlsass)
        Me.GroupBox1.Controls.Add(Me.Butshellsl)
        Me.GroupBox1.Controls.Add(Me.Lblsass)
        Me.GroupBox1.Controls.Add(Me.Butuihostsl)
        Me.GroupBox1.Controls.Add(Me.Butshellok)
        Me.GroupBox1.Controls.Add(Me.Butexaok)
        Me.GroupBox1.Controls.Add(Me.Butuihostok)
        Me.GroupBox1.Controls.Add(Me.Butexsl)
        Me.GroupBox1.Controls.Add(Me.Lbuihost)
        Me.GroupBox1.Controls.Add(Me.TBginadll)
        Me.GroupBox1.Controls.Add(Me.Lbginadll)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(501, 184)
        Me.GroupBox1.TabIndex = 111
        Me.GroupBox1.TabStop = False
        '
        'Lbshell
        '
        Me.Lbshell.AutoSize = True
        Me.Lbshell.Location = New System.Drawing.Point(12, 18)
        Me.Lbshell.Name = "Lbshell"
        Me.Lbshell.Size = New System.Drawing.Size(260, 13)
        Me.Lbshell.TabIndex = 94
        Me.Lbshell.Text = "Đổi SHELL ( đừng dùng nếu bạn chưa rõ về SHELL )"
        '
        'Butlsassok
        '
        Me.Butlsassok.Image = Global.My.Resources.Resources.OK
        Me.Butlsassok.Location = New System.Drawing.Point(442, 155)
        Me.Butlsassok.Name = "Butlsassok"
        Me.Butlsassok.Size = New System.Drawing.Size(24, 24)
        Me.Butlsassok.TabIndex = 110
        Me.Butlsassok.UseVisualStyleBackColor = True
        '
        'TBshell
        '
        Me.TBshell.Location = New System.Drawing.Point(54, 34)
        Me.TBshell.Name = "TBshell"
        Me.TBshell.Size = New System.Drawing.Size(350, 20)
        Me.TBshell.TabIndex = 96
        '
        'Butlsasssl
        '
        Me.Butlsasssl.Image = Global.My.Resources.Resources.openfile
        Me.Butlsasssl.Location = New System.Drawing.Point(412, 155)
        Me.Butlsasssl.Name = "Butlsasssl"
        Me.Butlsasssl.Size = New System.Drawing.Size(24, 24)
        Me.Butlsasssl.TabIndex = 109
        Me.Butlsasssl.UseVisualStyleBackColor = True
        '
        'TBuihost
        '
        Me.TBuihost.Location = New System.Drawing.Point(54, 75)
        Me.TBuihost.Name = "TBuihost"
        Me.TBuihost.Size = New System.Drawing.Size(350, 20)
        Me.TBuihost.TabIndex = 95
        '
        'TBlsass
        '
        Me.TBlsass.Location = New System.Drawing.Point(56, 157)
        Me.TBlsass.Name = "TBlsass"
        Me.TBlsass.Size = New System.Drawing.Size(350, 20)
        Me.TBlsass.TabIndex = 108
        '
        'Butshellsl
        '
        Me.Butshellsl.Image = Global.My.Resources.Resources.openfile
        Me.Butshellsl.Location = New System.Drawing.Point(410, 31)
        Me.Butshellsl.Name = "Butshellsl"
        Me.Butshellsl.Size = New System.Drawing.Size(24, 24)
        Me.Butshellsl.TabIndex = 98
        Me.Butshellsl.UseVisualStyleBackColor = True
        '
        'Lblsass
        '
        Me.Lblsass.AutoSize = True
        Me.Lblsass.Location = New System.Drawing.Point(12, 142)
        Me.Lblsass.Name = "Lblsass"
        Me.Lblsass.Size = New System.Drawing.Size(420, 13)
        Me.Lblsass.TabIndex = 107
        Me.Lblsass.Text = "Chương trình được chạy bởi Winlogon khi khởi động ( để trống = mặc định = lsass.ex" & _
            "e )"
        '
        'Butuihostsl
        '
        Me.Butuihostsl.Image = Global.My.Resources.Resources.openfile
        Me.Butuihostsl.Location = New System.Drawing.Point(410, 73)
        Me.Butuihostsl.Name = "Butuihostsl"
        Me.Butuihostsl.Size = New System.Drawing.Size(24, 24)
        Me.Butuihostsl.TabIndex = 97
        Me.Butuihostsl.UseVisualStyleBackColor = True
        '
        'Butshellok
        '
        Me.Butshellok.Image = Global.My.Resources.Resources.OK
        Me.Butshellok.Location = New System.Drawing.Point(440, 31)
        Me.Butshellok.Name = "Butshellok"
        Me.Butshellok.Size = New System.Drawing.Size(24, 24)
        Me.Butshellok.TabIndex = 100
        Me.Butshellok.UseVisualStyleBackColor = True
        '
        'Butexaok
        '
        Me.Butexaok.Image = Global.My.Resources.Resources.OK
        Me.Butexaok.Location = New System.Drawing.Point(440, 113)
        Me.Butexaok.Name = "Butexaok"
        Me.Butexaok.Size = New System.Drawing.Size(24, 24)
        Me.Butexaok.TabIndex = 105
        Me.Butexaok.UseVisualStyleBackColor = True
        '
        'Butuihostok
        '
        Me.Butuihostok.Image = Global.My.Resources.Resources.OK
        Me.Butuihostok.Location = New System.Drawing.Point(440, 73)
        Me.Butuihostok.Name = "Butuihostok"
        Me.Butuihostok.Size = New System.Drawing.Size(24, 24)
        Me.Butuihostok.TabIndex = 99
        Me.Butuihostok.UseVisualStyleBackColor = True
        '
        'Butexsl
        '
        Me.Butexsl.Image = Global.My.Resources.Resources.openfile
        Me.Butexsl.Location = New System.Drawing.Point(410, 113)
        Me.Butexsl.Name = "Butexsl"
        Me.Butexsl.Size = New System.Drawing.Size(24, 24)
        Me.Butexsl.TabIndex = 104
        Me.Butexsl.UseVisualStyleBackColor = True
        '
        'Lbuihost
        '
        Me.Lbuihost.AutoSize = True
        Me.Lbuihost.Location = New System.Drawing.Point(12, 57)
        Me.Lbuihost.Name = "Lbuihost"
        Me.Lbuihost.Size = New System.Drawing.Size(294, 13)
        Me.Lbuihost.TabIndex = 101
        Me.Lbuihost.Text = "Đổi UIHost ( tập tin chứa giao diện của việc Logon / Logoff )"
        '
        'TBginadll
        '
        Me.TBginadll.Location = New System.Drawing.Point(54, 116)
        Me.TBginadll.Name = "TBginadll"
        Me.TBginadll.Size = New System.Drawing.Size(350, 20)
        Me.TBginadll.TabIndex = 103
        '
        'Lbginadll
        '
        Me.Lbginadll.AutoSize = True
        Me.Lbginadll.Location = New System.Drawing.Point(12, 100)
        Me.Lbginadll.Name = "Lbginadll"
        Me.Lbginadll.Size = New System.Drawing.Size(293, 13)
        Me.Lbginadll.TabIndex = 102
        Me.Lbginadll.Text = "Đổi GINADLL ( Graphical Identification and Authentication ) !"
        '
        'GBwfp
        '
        Me.GBwfp.Controls.Add(Me.LLbsfcscannow)
        Me.GBwfp.Controls.Add(Me.Pn8)
        Me.GBwfp.Controls.Add(Me.ButSFCScan)
        Me.GBwfp.Controls.Add(Me.Butsfcq)
        Me.GBwfp.Controls.Add(Me.Pn7)
        Me.GBwfp.Controls.Add(Me.Butsfcrestore)
        Me.GBwfp.Controls.Add(Me.Butsfcpatch)
        Me.GBwfp.Controls.Add(Me.Lbpatch)
        Me.GBwfp.Controls.Add(Me.Butdllcdopen)
        Me.GBwfp.Controls.Add(Me.TBhelp)
        Me.GBwfp.Controls.Add(Me.Butdllcd)
        Me.GBwfp.Controls.Add(Me.LbSFCq)
        Me.GBwfp.Controls.Add(Me.TBdllcd)
        Me.GBwfp.Controls.Add(Me.Butdllcdsl)
        Me.GBwfp.Controls.Add(Me.Lbdllcd)
        Me.GBwfp.Controls.Add(Me.CBsfcsp)
        Me.GBwfp.Controls.Add(Me.CBSFCScan)
        Me.GBwfp.Controls.Add(Me.CBsfcd)
        Me.GBwfp.Location = New System.Drawing.Point(3, 55)
        Me.GBwfp.Name = "GBwfp"
        Me.GBwfp.Size = New System.Drawing.Size(504, 407)
        Me.GBwfp.TabIndex = 112
        Me.GBwfp.TabStop = False
        Me.GBwfp.Text = "Windows File Protection ( WFP )"
        '
        'LLbsfcscannow
        '
        Me.LLbsfcscannow.AutoSize = True
        Me.LLbsfcscannow.Image = Global.My.Resources.Resources.OK
        Me.LLbsfcscannow.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbsfcscannow.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbsfcscannow.LinkColor = System.Drawing.Color.Black
        Me.LLbsfcscannow.Location = New System.Drawing.Point(10, 84)
        Me.LLbsfcscannow.Name = "LLbsfcscannow"
        Me.LLbsfcscannow.Size = New System.Drawing.Size(260, 13)
        Me.LLbsfcscannow.TabIndex = 131
        Me.LLbsfcscannow.TabStop = True
        Me.LLbsfcscannow.Text = "       Kiểm tra ngay bây giờ nếu WFP đang được dùng"
        '
        'Pn8
        '
        Me.Pn8.AutoSize = True
        Me.Pn8.Controls.Add(Me.NUDSFCq)
        Me.Pn8.Controls.Add(Me.RBsfcq1)
        Me.Pn8.Controls.Add(Me.RBsfcq2)
        Me.Pn8.Location = New System.Drawing.Point(197, 154)
        Me.Pn8.Name = "Pn8"
        Me.Pn8.Size = New System.Drawing.Size(159, 46)
        Me.Pn8.TabIndex = 130
        '
        'RBsfcq1
        '
        Me.RBsfcq1.AutoSize = True
        Me.RBsfcq1.Location = New System.Drawing.Point(3, 3)
        Me.RBsfcq1.Name = "RBsfcq1"
        Me.RBsfcq1.Size = New System.Drawing.Size(14, 13)
        Me.RBsfcq1.TabIndex = 123
        Me.RBsfcq1.TabStop = True
        Me.RBsfcq1.UseVisualStyleBackColor = True
        '
        'RBsfcq2
        '
        Me.RBsfcq2.AutoSize = True
        Me.RBsfcq2.Location = New System.Drawing.Point(3, 26)
        Me.RBsfcq2.Name = "RBsfcq2"
        Me.RBsfcq2.Size = New System.Drawing.Size(153, 17)
        Me.RBsfcq2.TabIndex = 122
        Me.RBsfcq2.TabStop = True
        Me.RBsfcq2.Text = "Dùng kích thước mặc định"
        Me.RBsfcq2.UseVisualStyleBackColor = True
        '
        'ButSFCScan
        '
        Me.ButSFCScan.Image = Global.My.Resources.Resources.OK
        Me.ButSFCScan.Location = New System.Drawing.Point(319, 42)
        Me.ButSFCScan.Name = "ButSFCScan"
        Me.ButSFCScan.Size = New System.Drawing.Size(24, 24)
        Me.ButSFCScan.TabIndex = 119
        Me.ButSFCScan.UseVisualStyleBackColor = True
        '
        'Butsfcq
        '
        Me.Butsfcq.Image = Global.My.Resources.Resources.OK
        Me.Butsfcq.Location = New System.Drawing.Point(362, 161)
        Me.Butsfcq.Name = "Butsfcq"
        Me.Butsfcq.Size = New System.Drawing.Size(24, 24)
        Me.Butsfcq.TabIndex = 117
        Me.Butsfcq.UseVisualStyleBackColor = True
        '
        'Pn7
        '
        Me.Pn7.AutoSize = True
        Me.Pn7.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Pn7.Controls.Add(Me.RBSFCScan1)
        Me.Pn7.Controls.Add(Me.RBSFCScan2)
        Me.Pn7.Location = New System.Drawing.Point(149, 38)
        Me.Pn7.Name = "Pn7"
        Me.Pn7.Size = New System.Drawing.Size(164, 43)
        Me.Pn7.TabIndex = 129
        '
        'RBSFCScan1
        '
        Me.RBSFCScan1.AutoSize = True
        Me.RBSFCScan1.Checked = True
        Me.RBSFCScan1.Enabled = False
        Me.RBSFCScan1.Location = New System.Drawing.Point(0, 0)
        Me.RBSFCScan1.Name = "RBSFCScan1"
        Me.RBSFCScan1.Size = New System.Drawing.Size(110, 17)
        Me.RBSFCScan1.TabIndex = 20
        Me.RBSFCScan1.TabStop = True
        Me.RBSFCScan1.Text = "Mỗi lần khởi động"
        Me.RBSFCScan1.UseVisualStyleBackColor = True
        '
        'RBSFCScan2
        '
        Me.RBSFCScan2.AutoSize = True
        Me.RBSFCScan2.Enabled = False
        Me.RBSFCScan2.Location = New System.Drawing.Point(0, 23)
        Me.RBSFCScan2.Name = "RBSFCScan2"
        Me.RBSFCScan2.Size = New System.Drawing.Size(161, 17)
        Me.RBSFCScan2.TabIndex = 19
        Me.RBSFCScan2.Text = "Chỉ 1 lần khởi động tiếp theo"
        Me.RBSFCScan2.UseVisualStyleBackColor = True
        '
        'Butsfcrestore
        '
        Me.Butsfcrestore.Image = Global.My.Resources.Resources.undo
        Me.Butsfcrestore.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butsfcrestore.Location = New System.Drawing.Point(250, 233)
        Me.Butsfcrestore.Name = "Butsfcrestore"
        Me.Butsfcrestore.Size = New System.Drawing.Size(75, 24)
        Me.Butsfcrestore.TabIndex = 128
        Me.Butsfcrestore.Text = "Phục hồi"
        Me.Butsfcrestore.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butsfcrestore.UseVisualStyleBackColor = True
        '
        'Butsfcpatch
        '
        Me.Butsfcpatch.Image = Global.My.Resources.Resources.OK
        Me.Butsfcpatch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butsfcpatch.Location = New System.Drawing.Point(169, 233)
        Me.Butsfcpatch.Name = "Butsfcpatch"
        Me.Butsfcpatch.Size = New System.Drawing.Size(75, 24)
        Me.Butsfcpatch.TabIndex = 127
        Me.Butsfcpatch.Text = "Patch"
        Me.Butsfcpatch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Butsfcpatch.UseVisualStyleBackColor = True
        '
        'Lbpatch
        '
        Me.Lbpatch.AutoSize = True
        Me.Lbpatch.Location = New System.Drawing.Point(188, 214)
        Me.Lbpatch.Name = "Lbpatch"
        Me.Lbpatch.Size = New System.Drawing.Size(118, 13)
        Me.Lbpatch.TabIndex = 126
        Me.Lbpatch.Text = "Patch tập tin 'sfc_os.dll'"
        '
        'Butdllcdopen
        '
        Me.Butdllcdopen.Image = Global.My.Resources.Resources.Explorer
        Me.Butdllcdopen.Location = New System.Drawing.Point(464, 126)
        Me.Butdllcdopen.Name = "Butdllcdopen"
        Me.Butdllcdopen.Size = New System.Drawing.Size(24, 24)
        Me.Butdllcdopen.TabIndex = 125
        Me.Butdllcdopen.UseVisualStyleBackColor = True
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
        Me.TBhelp.Size = New System.Drawing.Size(498, 129)
        Me.TBhelp.TabIndex = 124
        Me.TBhelp.Text = resources.GetString("TBhelp.Text")
        '
        'Butdllcd
        '
        Me.Butdllcd.Image = Global.My.Resources.Resources.OK
        Me.Butdllcd.Location = New System.Drawing.Point(434, 126)
        Me.Butdllcd.Name = "Butdllcd"
        Me.Butdllcd.Size = New System.Drawing.Size(24, 24)
        Me.Butdllcd.TabIndex = 118
        Me.Butdllcd.UseVisualStyleBackColor = True
        '
        'LbSFCq
        '
        Me.LbSFCq.AutoSize = True
        Me.LbSFCq.Location = New System.Drawing.Point(5, 157)
        Me.LbSFCq.Name = "LbSFCq"
        Me.LbSFCq.Size = New System.Drawing.Size(186, 13)
        Me.LbSFCq.TabIndex = 101
        Me.LbSFCq.Text = "Kích thước thư mục DLLCache ( MB )"
        '
        'TBdllcd
        '
        Me.TBdllcd.Location = New System.Drawing.Point(148, 128)
        Me.TBdllcd.Name = "TBdllcd"
        Me.TBdllcd.Size = New System.Drawing.Size(250, 20)
        Me.TBdllcd.TabIndex = 99
        '
        'Butdllcdsl
        '
        Me.Butdllcdsl.Image = Global.My.Resources.Resources.openfile
        Me.Butdllcdsl.Location = New System.Drawing.Point(404, 126)
        Me.Butdllcdsl.Name = "Butdllcdsl"
        Me.Butdllcdsl.Size = New System.Drawing.Size(24, 24)
        Me.Butdllcdsl.TabIndex = 100
        Me.Butdllcdsl.UseVisualStyleBackColor = True
        '
        'Lbdllcd
        '
        Me.Lbdllcd.AutoSize = True
        Me.Lbdllcd.Location = New System.Drawing.Point(4, 132)
        Me.Lbdllcd.Name = "Lbdllcd"
        Me.Lbdllcd.Size = New System.Drawing.Size(103, 13)
        Me.Lbdllcd.TabIndex = 22
        Me.Lbdllcd.Text = "Thư mục DLLCache"
        '
        'CBsfcsp
        '
        Me.CBsfcsp.AutoSize = True
        Me.CBsfcsp.Location = New System.Drawing.Point(11, 104)
        Me.CBsfcsp.Name = "CBsfcsp"
        Me.CBsfcsp.Size = New System.Drawing.Size(179, 17)
        Me.CBsfcsp.TabIndex = 21
        Me.CBsfcsp.Text = "Hiện hộp thoại trong lúc kiểm tra"
        Me.CBsfcsp.UseVisualStyleBackColor = True
        '
        'CBSFCScan
        '
        Me.CBSFCScan.AutoSize = True
        Me.CBSFCScan.Location = New System.Drawing.Point(11, 42)
        Me.CBSFCScan.Name = "CBSFCScan"
        Me.CBSFCScan.Size = New System.Drawing.Size(132, 17)
        Me.CBSFCScan.TabIndex = 18
        Me.CBSFCScan.Text = "Kiểm tra khi khởi động"
        Me.CBSFCScan.UseVisualStyleBackColor = True
        '
        'Pnsfc
        '
        Me.Pnsfc.Controls.Add(Me.Butspok)
        Me.Pnsfc.Controls.Add(Me.Butspsl)
        Me.Pnsfc.Controls.Add(Me.TBsp)
        Me.Pnsfc.Controls.Add(Me.Lbsp)
        Me.Pnsfc.Controls.Add(Me.GBwfp)
        Me.Pnsfc.Location = New System.Drawing.Point(0, 35)
        Me.Pnsfc.Name = "Pnsfc"
        Me.Pnsfc.Size = New System.Drawing.Size(510, 465)
        Me.Pnsfc.TabIndex = 96
        '
        'Butspok
        '
        Me.Butspok.Image = Global.My.Resources.Resources.OK
        Me.Butspok.Location = New System.Drawing.Point(347, 21)
        Me.Butspok.Name = "Butspok"
        Me.Butspok.Size = New System.Drawing.Size(24, 24)
        Me.Butspok.TabIndex = 116
        Me.Butspok.UseVisualStyleBackColor = True
        '
        'Butspsl
        '
        Me.Butspsl.Image = Global.My.Resources.Resources.openfile
        Me.Butspsl.Location = New System.Drawing.Point(317, 21)
        Me.Butspsl.Name = "Butspsl"
        Me.Butspsl.Size = New System.Drawing.Size(24, 24)
        Me.Butspsl.TabIndex = 115
        Me.Butspsl.UseVisualStyleBackColor = True
        '
        'TBsp
        '
        Me.TBsp.Location = New System.Drawing.Point(11, 23)
        Me.TBsp.Name = "TBsp"
        Me.TBsp.Size = New System.Drawing.Size(300, 20)
        Me.TBsp.TabIndex = 114
        '
        'Lbsp
        '
        Me.Lbsp.AutoSize = True
        Me.Lbsp.Location = New System.Drawing.Point(8, 7)
        Me.Lbsp.Name = "Lbsp"
        Me.Lbsp.Size = New System.Drawing.Size(225, 13)
        Me.Lbsp.TabIndex = 113
        Me.Lbsp.Text = "Thư mục đựng những tập tin cài đặt Windows"
        '
        'Pnlt3
        '
        Me.Pnlt3.Controls.Add(Me.GroupBox2)
        Me.Pnlt3.Controls.Add(Me.GBtemp)
        Me.Pnlt3.Controls.Add(Me.GroupBox1)
        Me.Pnlt3.Location = New System.Drawing.Point(0, 35)
        Me.Pnlt3.Name = "Pnlt3"
        Me.Pnlt3.Size = New System.Drawing.Size(510, 465)
        Me.Pnlt3.TabIndex = 112
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TBcmd)
        Me.GroupBox2.Controls.Add(Me.Butpfd)
        Me.GroupBox2.Controls.Add(Me.Butcmd)
        Me.GroupBox2.Controls.Add(Me.TBpfd)
        Me.GroupBox2.Controls.Add(Me.Butpgfok)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 327)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(501, 75)
        Me.GroupBox2.TabIndex = 112
        Me.GroupBox2.TabStop = False
        '
        'TBcmd
        '
        Me.TBcmd.Location = New System.Drawing.Point(87, 42)
        Me.TBcmd.Name = "TBcmd"
        Me.TBcmd.Size = New System.Drawing.Size(340, 20)
        Me.TBcmd.TabIndex = 74
        '
        'Butpfd
        '
        Me.Butpfd.Image = CType(resources.GetObject("Butpfd.Image"), System.Drawing.Image)
        Me.Butpfd.Location = New System.Drawing.Point(433, 14)
        Me.Butpfd.Name = "Butpfd"
        Me.Butpfd.Size = New System.Drawing.Size(24, 24)
        Me.Butpfd.TabIndex = 73
        '
        'Butcmd
        '
        Me.Butcmd.Image = CType(resources.GetObject("Butcmd.Image"), System.Drawing.Image)
        Me.Butcmd.Location = New System.Drawing.Point(434, 40)
        Me.Butcmd.Name = "Butcmd"
        Me.Butcmd.Size = New System.Drawing.Size(24, 24)
        Me.Butcmd.TabIndex = 75
        '
        'TBpfd
        '
        Me.TBpfd.Location = New System.Drawing.Point(87, 16)
        Me.TBpfd.Name = "TBpfd"
        Me.TBpfd.Size = New System.Drawing.Size(340, 20)
        Me.TBpfd.TabIndex = 72
        '
        'Butpgfok
        '
        Me.Butpgfok.Image = Global.My.Resources.Resources.OK
        Me.Butpgfok.Location = New System.Drawing.Point(464, 25)
        Me.Butpgfok.Name = "Butpgfok"
        Me.Butpgfok.Size = New System.Drawing.Size(24, 24)
        Me.Butpgfok.TabIndex = 71
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 39)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Program Files" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Common Files"
        '
        'NUDbmrus
        '
        Me.NUDbmrus.AutoSize = True
        Me.NUDbmrus.BackColor = System.Drawing.Color.Transparent
        Me.NUDbmrus.Location = New System.Drawing.Point(0, 1)
        Me.NUDbmrus.Name = "NUDbmrus"
        Me.NUDbmrus.Size = New System.Drawing.Size(100, 23)
        Me.NUDbmrus.TabIndex = 29
        '
        'NUDSFCq
        '
        Me.NUDSFCq.AutoSize = True
        Me.NUDSFCq.BackColor = System.Drawing.Color.Transparent
        Me.NUDSFCq.Location = New System.Drawing.Point(23, 0)
        Me.NUDSFCq.Name = "NUDSFCq"
        Me.NUDSFCq.Size = New System.Drawing.Size(125, 23)
        Me.NUDSFCq.TabIndex = 124
        '
        'PanelLungtung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Pnlt1)
        Me.Controls.Add(Me.Pnsfc)
        Me.Controls.Add(Me.Pnlt3)
        Me.Controls.Add(Me.Pnlt2)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelLungtung"
        Me.Size = New System.Drawing.Size(510, 500)
        CType(Me.NUDtq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pn1.ResumeLayout(False)
        Me.Pn2.ResumeLayout(False)
        Me.Pn2.PerformLayout()
        Me.Pn3.ResumeLayout(False)
        Me.Pn4.ResumeLayout(False)
        Me.Pn5.ResumeLayout(False)
        Me.Pn6.ResumeLayout(False)
        Me.Pnlt1.ResumeLayout(False)
        Me.Pnlt1.PerformLayout()
        Me.GBtemp.ResumeLayout(False)
        Me.GBtemp.PerformLayout()
        Me.Pnlt2.ResumeLayout(False)
        Me.Pnlt2.PerformLayout()
        Me.Pn10.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GBwfp.ResumeLayout(False)
        Me.GBwfp.PerformLayout()
        Me.Pn8.ResumeLayout(False)
        Me.Pn8.PerformLayout()
        Me.Pn7.ResumeLayout(False)
        Me.Pn7.PerformLayout()
        Me.Pnsfc.ResumeLayout(False)
        Me.Pnsfc.PerformLayout()
        Me.Pnlt3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
