Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelSecurity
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelSecurity))
        Me.LLbrunfilesecurity = New System.Windows.Forms.LinkLabel()
        Me.LLbhidedrive = New System.Windows.Forms.LinkLabel()
        Me.CBForceGuest = New System.Windows.Forms.CheckBox()
        Me.CBforcenotbeshow = New System.Windows.Forms.CheckBox()
        Me.CBdc = New System.Windows.Forms.CheckBox()
        Me.CBndsp = New System.Windows.Forms.CheckBox()
        Me.Butcmdbat = New System.Windows.Forms.Button()
        Me.CbBdcmd = New System.Windows.Forms.ComboBox()
        Me.CBncp = New System.Windows.Forms.CheckBox()
        Me.CBdgpo = New System.Windows.Forms.CheckBox()
        Me.CBnfo = New System.Windows.Forms.CheckBox()
        Me.Lbcmd = New System.Windows.Forms.Label()
        Me.CBdtm = New System.Windows.Forms.CheckBox()
        Me.CBdsr = New System.Windows.Forms.CheckBox()
        Me.CBnpmc = New System.Windows.Forms.CheckBox()
        Me.CBni = New System.Windows.Forms.CheckBox()
        Me.CBdrt = New System.Windows.Forms.CheckBox()
        Me.CBdia = New System.Windows.Forms.CheckBox()
        Me.CBdcp = New System.Windows.Forms.CheckBox()
        Me.CBdownload = New System.Windows.Forms.CheckBox()
        Me.Pn1 = New System.Windows.Forms.Panel()
        Me.Lbmsi = New System.Windows.Forms.Label()
        Me.Pn2 = New System.Windows.Forms.Panel()
        Me.Butmsi = New System.Windows.Forms.Button()
        Me.CbBmsi = New System.Windows.Forms.ComboBox()
        Me.PnCP2 = New System.Windows.Forms.Panel()
        Me.GBprinter = New System.Windows.Forms.GroupBox()
        Me.CBndp = New System.Windows.Forms.CheckBox()
        Me.CBnap = New System.Windows.Forms.CheckBox()
        Me.GBdisplay = New System.Windows.Forms.GroupBox()
        Me.CBnckni = New System.Windows.Forms.CheckBox()
        Me.CBnca = New System.Windows.Forms.CheckBox()
        Me.CBnsc = New System.Windows.Forms.CheckBox()
        Me.CBncc = New System.Windows.Forms.CheckBox()
        Me.CBnvsc = New System.Windows.Forms.CheckBox()
        Me.CBssa = New System.Windows.Forms.CheckBox()
        Me.CBndap = New System.Windows.Forms.CheckBox()
        Me.CBndbp = New System.Windows.Forms.CheckBox()
        Me.CBntt = New System.Windows.Forms.CheckBox()
        Me.CBndcpl = New System.Windows.Forms.CheckBox()
        Me.Butssis = New System.Windows.Forms.Button()
        Me.CbBssis = New System.Windows.Forms.ComboBox()
        Me.CBndssp = New System.Windows.Forms.CheckBox()
        Me.GBaddremove = New System.Windows.Forms.GroupBox()
        Me.CBnsi = New System.Windows.Forms.CheckBox()
        Me.CBarpa = New System.Windows.Forms.CheckBox()
        Me.CBspad = New System.Windows.Forms.CheckBox()
        Me.CBafwu = New System.Windows.Forms.CheckBox()
        Me.CBarwc = New System.Windows.Forms.CheckBox()
        Me.CBafn = New System.Windows.Forms.CheckBox()
        Me.CBanp = New System.Windows.Forms.CheckBox()
        Me.CBarp = New System.Windows.Forms.CheckBox()
        Me.CBafd = New System.Windows.Forms.CheckBox()
        Me.Pngeneral1 = New System.Windows.Forms.Panel()
        Me.CBefs = New System.Windows.Forms.CheckBox()
        Me.LLbdeltracklist = New System.Windows.Forms.LinkLabel()
        Me.CBnht = New System.Windows.Forms.CheckBox()
        Me.CBnsct = New System.Windows.Forms.CheckBox()
        Me.CBcrdoe = New System.Windows.Forms.CheckBox()
        Me.CBnrch = New System.Windows.Forms.CheckBox()
        Me.CBnsd = New System.Windows.Forms.CheckBox()
        Me.CBndao = New System.Windows.Forms.CheckBox()
        Me.CBnbc = New System.Windows.Forms.CheckBox()
        Me.CBntc = New System.Windows.Forms.CheckBox()
        Me.CBdpdc = New System.Windows.Forms.CheckBox()
        Me.CBnwu = New System.Windows.Forms.CheckBox()
        Me.CBnwk = New System.Windows.Forms.CheckBox()
        Me.CBnfmn = New System.Windows.Forms.CheckBox()
        Me.CBmenuband = New System.Windows.Forms.CheckBox()
        Me.Pngeneral2 = New System.Windows.Forms.Panel()
        Me.CBcs = New System.Windows.Forms.CheckBox()
        Me.CBnrf = New System.Windows.Forms.CheckBox()
        Me.CBsm = New System.Windows.Forms.CheckBox()
        Me.CBnad = New System.Windows.Forms.CheckBox()
        Me.PnCP1 = New System.Windows.Forms.Panel()
        Me.CBnfa = New System.Windows.Forms.CheckBox()
        Me.CBnst = New System.Windows.Forms.CheckBox()
        Me.Pnfccp = New System.Windows.Forms.Panel()
        Me.CbBfccp = New System.Windows.Forms.ComboBox()
        Me.Butfccp = New System.Windows.Forms.Button()
        Me.GBCPa = New System.Windows.Forms.GroupBox()
        Me.ButCPdel = New System.Windows.Forms.Button()
        Me.ButCPnone = New System.Windows.Forms.Button()
        Me.ButCPall = New System.Windows.Forms.Button()
        Me.ButCPbrowse = New System.Windows.Forms.Button()
        Me.ButCPrun = New System.Windows.Forms.Button()
        Me.LVcp = New System.Windows.Forms.ListView()
        Me.CH1 = New System.Windows.Forms.ColumnHeader()
        Me.CH2 = New System.Windows.Forms.ColumnHeader()
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.Pn1.SuspendLayout
        Me.Pn2.SuspendLayout
        Me.PnCP2.SuspendLayout
        Me.GBprinter.SuspendLayout
        Me.GBdisplay.SuspendLayout
        Me.GBaddremove.SuspendLayout
        Me.Pngeneral1.SuspendLayout
        Me.Pngeneral2.SuspendLayout
        Me.PnCP1.SuspendLayout
        Me.Pnfccp.SuspendLayout
        Me.GBCPa.SuspendLayout
        Me.SuspendLayout
        '
        'LLbrunfilesecurity
        '
        Me.LLbrunfilesecurity.AutoSize = true
        Me.LLbrunfilesecurity.Image = CType(resources.GetObject("LLbrunfilesecurity.Image"),System.Drawing.Image)
        Me.LLbrunfilesecurity.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbrunfilesecurity.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbrunfilesecurity.LinkColor = System.Drawing.Color.Black
        Me.LLbrunfilesecurity.Location = New System.Drawing.Point(4, 391)
        Me.LLbrunfilesecurity.Name = "LLbrunfilesecurity"
        Me.LLbrunfilesecurity.Size = New System.Drawing.Size(206, 13)
        Me.LLbrunfilesecurity.TabIndex = 89
        Me.LLbrunfilesecurity.TabStop = true
        Me.LLbrunfilesecurity.Text = "       Quản lý việc chạy các chương trình #"
        Me.LLbrunfilesecurity.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLbhidedrive
        '
        Me.LLbhidedrive.AutoSize = true
        Me.LLbhidedrive.Image = CType(resources.GetObject("LLbhidedrive.Image"),System.Drawing.Image)
        Me.LLbhidedrive.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbhidedrive.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbhidedrive.LinkColor = System.Drawing.Color.Black
        Me.LLbhidedrive.Location = New System.Drawing.Point(3, 363)
        Me.LLbhidedrive.Name = "LLbhidedrive"
        Me.LLbhidedrive.Size = New System.Drawing.Size(176, 13)
        Me.LLbhidedrive.TabIndex = 88
        Me.LLbhidedrive.TabStop = true
        Me.LLbhidedrive.Text = "       Ẩn và không cho mở các Drive"
        Me.LLbhidedrive.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBForceGuest
        '
        Me.CBForceGuest.AutoSize = true
        Me.CBForceGuest.Location = New System.Drawing.Point(11, 168)
        Me.CBForceGuest.Name = "CBForceGuest"
        Me.CBForceGuest.Size = New System.Drawing.Size(394, 17)
        Me.CBForceGuest.TabIndex = 87
        Me.CBForceGuest.Text = "Bảo mật chuyên sâu cho hệ thống tập tin và chia sẻ ( có thêm Tab 'Bảo mật' )"
        Me.CBForceGuest.UseVisualStyleBackColor = true
        '
        'CBforcenotbeshow
        '
        Me.CBforcenotbeshow.AutoSize = true
        Me.CBforcenotbeshow.Location = New System.Drawing.Point(12, 105)
        Me.CBforcenotbeshow.Name = "CBforcenotbeshow"
        Me.CBforcenotbeshow.Size = New System.Drawing.Size(335, 17)
        Me.CBforcenotbeshow.TabIndex = 86
        Me.CBforcenotbeshow.Text = "Không cho chọn 'Hiện thư mục và tập tin ẩn' trong Folder Options"
        Me.CBforcenotbeshow.UseVisualStyleBackColor = true
        '
        'CBdc
        '
        Me.CBdc.AutoSize = true
        Me.CBdc.Location = New System.Drawing.Point(11, 122)
        Me.CBdc.Name = "CBdc"
        Me.CBdc.Size = New System.Drawing.Size(196, 17)
        Me.CBdc.TabIndex = 81
        Me.CBdc.Text = "Không cho thay đổi System Restore"
        Me.CBdc.UseVisualStyleBackColor = true
        '
        'CBndsp
        '
        Me.CBndsp.AutoSize = true
        Me.CBndsp.Location = New System.Drawing.Point(10, 42)
        Me.CBndsp.Name = "CBndsp"
        Me.CBndsp.Size = New System.Drawing.Size(147, 17)
        Me.CBndsp.TabIndex = 85
        Me.CBndsp.Text = "Trang Thiết đặt hiển thị #"
        Me.CBndsp.UseVisualStyleBackColor = true
        '
        'Butcmdbat
        '
        Me.Butcmdbat.Image = My.Resources.Resources.OK
        Me.Butcmdbat.Location = New System.Drawing.Point(306, 0)
        Me.Butcmdbat.Name = "Butcmdbat"
        Me.Butcmdbat.Size = New System.Drawing.Size(24, 24)
        Me.Butcmdbat.TabIndex = 80
        Me.Butcmdbat.UseVisualStyleBackColor = true
        '
        'CbBdcmd
        '
        Me.CbBdcmd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBdcmd.FormattingEnabled = true
        Me.CbBdcmd.Items.AddRange(New Object() {"Cho dùng CMD và tập tin BAT", "Không cho dùng CMD và tập tin BAT", "Không cho dùng CMD"})
        Me.CbBdcmd.Location = New System.Drawing.Point(0, 2)
        Me.CbBdcmd.Name = "CbBdcmd"
        Me.CbBdcmd.Size = New System.Drawing.Size(300, 21)
        Me.CbBdcmd.TabIndex = 79
        '
        'CBncp
        '
        Me.CBncp.AutoSize = true
        Me.CBncp.Location = New System.Drawing.Point(12, 8)
        Me.CBncp.Name = "CBncp"
        Me.CBncp.Size = New System.Drawing.Size(178, 17)
        Me.CBncp.TabIndex = 84
        Me.CBncp.Text = "Không cho vào  Control Panel #"
        Me.CBncp.UseVisualStyleBackColor = true
        '
        'CBdgpo
        '
        Me.CBdgpo.AutoSize = true
        Me.CBdgpo.Location = New System.Drawing.Point(11, 30)
        Me.CBdgpo.Name = "CBdgpo"
        Me.CBdgpo.Size = New System.Drawing.Size(168, 17)
        Me.CBdgpo.TabIndex = 75
        Me.CBdgpo.Text = "Không cho dùng Group Policy"
        Me.CBdgpo.UseVisualStyleBackColor = true
        '
        'CBnfo
        '
        Me.CBnfo.AutoSize = true
        Me.CBnfo.Location = New System.Drawing.Point(12, 83)
        Me.CBnfo.Name = "CBnfo"
        Me.CBnfo.Size = New System.Drawing.Size(178, 17)
        Me.CBnfo.TabIndex = 83
        Me.CBnfo.Text = "Không cho vào  Folder Option #"
        Me.CBnfo.UseVisualStyleBackColor = true
        '
        'Lbcmd
        '
        Me.Lbcmd.AutoSize = true
        Me.Lbcmd.Location = New System.Drawing.Point(10, 294)
        Me.Lbcmd.Name = "Lbcmd"
        Me.Lbcmd.Size = New System.Drawing.Size(102, 13)
        Me.Lbcmd.TabIndex = 78
        Me.Lbcmd.Text = "CMD và tập tin BAT"
        '
        'CBdtm
        '
        Me.CBdtm.AutoSize = true
        Me.CBdtm.Location = New System.Drawing.Point(11, 76)
        Me.CBdtm.Name = "CBdtm"
        Me.CBdtm.Size = New System.Drawing.Size(177, 17)
        Me.CBdtm.TabIndex = 74
        Me.CBdtm.Text = "Không cho dùng Task Manager"
        Me.CBdtm.UseVisualStyleBackColor = true
        '
        'CBdsr
        '
        Me.CBdsr.AutoSize = true
        Me.CBdsr.Location = New System.Drawing.Point(11, 99)
        Me.CBdsr.Name = "CBdsr"
        Me.CBdsr.Size = New System.Drawing.Size(397, 17)
        Me.CBdsr.TabIndex = 77
        Me.CBdsr.Text = "Không cho vào System Restore ( nhưng nó vẫn chạy nếu chưa dừng Service )"
        Me.CBdsr.UseVisualStyleBackColor = true
        '
        'CBnpmc
        '
        Me.CBnpmc.AutoSize = true
        Me.CBnpmc.Location = New System.Drawing.Point(12, 61)
        Me.CBnpmc.Name = "CBnpmc"
        Me.CBnpmc.Size = New System.Drawing.Size(188, 17)
        Me.CBnpmc.TabIndex = 82
        Me.CBnpmc.Text = "Không cho vào System Property #"
        Me.CBnpmc.UseVisualStyleBackColor = true
        '
        'CBni
        '
        Me.CBni.AutoSize = true
        Me.CBni.Location = New System.Drawing.Point(11, 145)
        Me.CBni.Name = "CBni"
        Me.CBni.Size = New System.Drawing.Size(174, 17)
        Me.CBni.TabIndex = 76
        Me.CBni.Text = "Không cho "" User Tracking "" #"
        Me.CBni.UseVisualStyleBackColor = true
        '
        'CBdrt
        '
        Me.CBdrt.AutoSize = true
        Me.CBdrt.Location = New System.Drawing.Point(11, 53)
        Me.CBdrt.Name = "CBdrt"
        Me.CBdrt.Size = New System.Drawing.Size(176, 17)
        Me.CBdrt.TabIndex = 73
        Me.CBdrt.Text = "Không cho dùng Registry Editor"
        Me.CBdrt.UseVisualStyleBackColor = true
        '
        'CBdia
        '
        Me.CBdia.AutoSize = true
        Me.CBdia.Location = New System.Drawing.Point(11, 320)
        Me.CBdia.Name = "CBdia"
        Me.CBdia.Size = New System.Drawing.Size(350, 17)
        Me.CBdia.TabIndex = 90
        Me.CBdia.Text = "Không cho vào NET đối với các ứng dụng dựa trên Internet Explorer"
        Me.CBdia.UseVisualStyleBackColor = true
        '
        'CBdcp
        '
        Me.CBdcp.AutoSize = true
        Me.CBdcp.Location = New System.Drawing.Point(11, 343)
        Me.CBdcp.Name = "CBdcp"
        Me.CBdcp.Size = New System.Drawing.Size(217, 17)
        Me.CBdcp.TabIndex = 91
        Me.CBdcp.Text = "Không cho thay đổi Connection Settings"
        Me.CBdcp.UseVisualStyleBackColor = true
        '
        'CBdownload
        '
        Me.CBdownload.AutoSize = true
        Me.CBdownload.Location = New System.Drawing.Point(11, 366)
        Me.CBdownload.Name = "CBdownload"
        Me.CBdownload.Size = New System.Drawing.Size(246, 17)
        Me.CBdownload.TabIndex = 92
        Me.CBdownload.Text = "Không cho Download dùng Internet Explorer #"
        Me.CBdownload.UseVisualStyleBackColor = true
        '
        'Pn1
        '
        Me.Pn1.AutoSize = true
        Me.Pn1.Controls.Add(Me.Butcmdbat)
        Me.Pn1.Controls.Add(Me.CbBdcmd)
        Me.Pn1.Location = New System.Drawing.Point(118, 288)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(333, 27)
        Me.Pn1.TabIndex = 93
        '
        'Lbmsi
        '
        Me.Lbmsi.AutoSize = true
        Me.Lbmsi.Location = New System.Drawing.Point(10, 324)
        Me.Lbmsi.Name = "Lbmsi"
        Me.Lbmsi.Size = New System.Drawing.Size(90, 13)
        Me.Lbmsi.TabIndex = 94
        Me.Lbmsi.Text = "Windows Installer"
        '
        'Pn2
        '
        Me.Pn2.AutoSize = true
        Me.Pn2.Controls.Add(Me.Butmsi)
        Me.Pn2.Controls.Add(Me.CbBmsi)
        Me.Pn2.Location = New System.Drawing.Point(106, 318)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(333, 26)
        Me.Pn2.TabIndex = 95
        '
        'Butmsi
        '
        Me.Butmsi.Image = My.Resources.Resources.OK
        Me.Butmsi.Location = New System.Drawing.Point(306, -1)
        Me.Butmsi.Name = "Butmsi"
        Me.Butmsi.Size = New System.Drawing.Size(24, 24)
        Me.Butmsi.TabIndex = 80
        Me.Butmsi.UseVisualStyleBackColor = true
        '
        'CbBmsi
        '
        Me.CbBmsi.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBmsi.FormattingEnabled = true
        Me.CbBmsi.Items.AddRange(New Object() {"Cho dùng Windows Installer ( mặc định )", "Chỉ Admin mới được dùng", "Không cho dùng Windows Installer"})
        Me.CbBmsi.Location = New System.Drawing.Point(0, 2)
        Me.CbBmsi.Name = "CbBmsi"
        Me.CbBmsi.Size = New System.Drawing.Size(300, 21)
        Me.CbBmsi.TabIndex = 79
        '
        'PnCP2
        '
        Me.PnCP2.Controls.Add(Me.GBprinter)
        Me.PnCP2.Controls.Add(Me.GBdisplay)
        Me.PnCP2.Controls.Add(Me.GBaddremove)
        Me.PnCP2.Location = New System.Drawing.Point(0, 35)
        Me.PnCP2.Name = "PnCP2"
        Me.PnCP2.Size = New System.Drawing.Size(510, 465)
        Me.PnCP2.TabIndex = 97
        '
        'GBprinter
        '
        Me.GBprinter.Controls.Add(Me.CBndp)
        Me.GBprinter.Controls.Add(Me.CBnap)
        Me.GBprinter.Location = New System.Drawing.Point(3, 334)
        Me.GBprinter.Name = "GBprinter"
        Me.GBprinter.Size = New System.Drawing.Size(504, 45)
        Me.GBprinter.TabIndex = 107
        Me.GBprinter.TabStop = false
        Me.GBprinter.Text = "Máy in"
        '
        'CBndp
        '
        Me.CBndp.AutoSize = true
        Me.CBndp.Location = New System.Drawing.Point(244, 19)
        Me.CBndp.Name = "CBndp"
        Me.CBndp.Size = New System.Drawing.Size(141, 17)
        Me.CBndp.TabIndex = 1
        Me.CBndp.Text = "Không cho xóa máy in #"
        Me.CBndp.UseVisualStyleBackColor = true
        '
        'CBnap
        '
        Me.CBnap.AutoSize = true
        Me.CBnap.Location = New System.Drawing.Point(11, 19)
        Me.CBnap.Name = "CBnap"
        Me.CBnap.Size = New System.Drawing.Size(147, 17)
        Me.CBnap.TabIndex = 0
        Me.CBnap.Text = "Không cho thêm máy in #"
        Me.CBnap.UseVisualStyleBackColor = true
        '
        'GBdisplay
        '
        Me.GBdisplay.Controls.Add(Me.CBnckni)
        Me.GBdisplay.Controls.Add(Me.CBnca)
        Me.GBdisplay.Controls.Add(Me.CBnsc)
        Me.GBdisplay.Controls.Add(Me.CBncc)
        Me.GBdisplay.Controls.Add(Me.CBnvsc)
        Me.GBdisplay.Controls.Add(Me.CBssa)
        Me.GBdisplay.Controls.Add(Me.CBndap)
        Me.GBdisplay.Controls.Add(Me.CBndbp)
        Me.GBdisplay.Controls.Add(Me.CBntt)
        Me.GBdisplay.Controls.Add(Me.CBndcpl)
        Me.GBdisplay.Controls.Add(Me.Butssis)
        Me.GBdisplay.Controls.Add(Me.CbBssis)
        Me.GBdisplay.Controls.Add(Me.CBndssp)
        Me.GBdisplay.Controls.Add(Me.CBndsp)
        Me.GBdisplay.Location = New System.Drawing.Point(3, 3)
        Me.GBdisplay.Name = "GBdisplay"
        Me.GBdisplay.Size = New System.Drawing.Size(504, 185)
        Me.GBdisplay.TabIndex = 106
        Me.GBdisplay.TabStop = false
        Me.GBdisplay.Text = "Thuộc tính Hiển thị , không cho hiện / thay đổi những mục được chọn"
        '
        'CBnckni
        '
        Me.CBnckni.AutoSize = true
        Me.CBnckni.Location = New System.Drawing.Point(247, 134)
        Me.CBnckni.Name = "CBnckni"
        Me.CBnckni.Size = New System.Drawing.Size(222, 17)
        Me.CBnckni.TabIndex = 88
        Me.CBnckni.Text = "Hướng dẫn bằng bàn phím ( bấm ALT ) #"
        Me.CBnckni.UseVisualStyleBackColor = true
        '
        'CBnca
        '
        Me.CBnca.AutoSize = true
        Me.CBnca.Location = New System.Drawing.Point(247, 111)
        Me.CBnca.Name = "CBnca"
        Me.CBnca.Size = New System.Drawing.Size(127, 17)
        Me.CBnca.TabIndex = 88
        Me.CBnca.Text = "Thay đổi Animation #"
        Me.CBnca.UseVisualStyleBackColor = true
        '
        'CBnsc
        '
        Me.CBnsc.AutoSize = true
        Me.CBnsc.Location = New System.Drawing.Point(247, 88)
        Me.CBnsc.Name = "CBnsc"
        Me.CBnsc.Size = New System.Drawing.Size(134, 17)
        Me.CBnsc.TabIndex = 88
        Me.CBnsc.Text = "Kích thước Phông chữ"
        Me.CBnsc.UseVisualStyleBackColor = true
        '
        'CBncc
        '
        Me.CBncc.AutoSize = true
        Me.CBncc.Location = New System.Drawing.Point(247, 65)
        Me.CBncc.Name = "CBncc"
        Me.CBncc.Size = New System.Drawing.Size(47, 17)
        Me.CBncc.TabIndex = 88
        Me.CBncc.Text = "Màu"
        Me.CBncc.UseVisualStyleBackColor = true
        '
        'CBnvsc
        '
        Me.CBnvsc.AutoSize = true
        Me.CBnvsc.Location = New System.Drawing.Point(247, 42)
        Me.CBnvsc.Name = "CBnvsc"
        Me.CBnvsc.Size = New System.Drawing.Size(80, 17)
        Me.CBnvsc.TabIndex = 88
        Me.CBnvsc.Text = "Visual Style"
        Me.CBnvsc.UseVisualStyleBackColor = true
        '
        'CBssa
        '
        Me.CBssa.AutoSize = true
        Me.CBssa.Location = New System.Drawing.Point(10, 134)
        Me.CBssa.Name = "CBssa"
        Me.CBssa.Size = New System.Drawing.Size(167, 17)
        Me.CBssa.TabIndex = 87
        Me.CBssa.Text = "Không dùng Bảo vệ màn hình"
        Me.CBssa.UseVisualStyleBackColor = true
        '
        'CBndap
        '
        Me.CBndap.AutoSize = true
        Me.CBndap.Location = New System.Drawing.Point(247, 19)
        Me.CBndap.Name = "CBndap"
        Me.CBndap.Size = New System.Drawing.Size(112, 17)
        Me.CBndap.TabIndex = 86
        Me.CBndap.Text = "Trang Diện mạo #"
        Me.CBndap.UseVisualStyleBackColor = true
        '
        'CBndbp
        '
        Me.CBndbp.AutoSize = true
        Me.CBndbp.Location = New System.Drawing.Point(10, 88)
        Me.CBndbp.Name = "CBndbp"
        Me.CBndbp.Size = New System.Drawing.Size(128, 17)
        Me.CBndbp.TabIndex = 86
        Me.CBndbp.Text = "Trang Bàn làm việc #"
        Me.CBndbp.UseVisualStyleBackColor = true
        '
        'CBntt
        '
        Me.CBntt.AutoSize = true
        Me.CBntt.Location = New System.Drawing.Point(10, 65)
        Me.CBntt.Name = "CBntt"
        Me.CBntt.Size = New System.Drawing.Size(102, 17)
        Me.CBntt.TabIndex = 86
        Me.CBntt.Text = "Trang Chủ đề #"
        Me.CBntt.UseVisualStyleBackColor = true
        '
        'CBndcpl
        '
        Me.CBndcpl.AutoSize = true
        Me.CBndcpl.Location = New System.Drawing.Point(11, 19)
        Me.CBndcpl.Name = "CBndcpl"
        Me.CBndcpl.Size = New System.Drawing.Size(126, 17)
        Me.CBndcpl.TabIndex = 4
        Me.CBndcpl.Text = "Thuộc tính hiển thị #"
        Me.CBndcpl.UseVisualStyleBackColor = true
        '
        'Butssis
        '
        Me.Butssis.Image = My.Resources.Resources.OK
        Me.Butssis.Location = New System.Drawing.Point(315, 155)
        Me.Butssis.Name = "Butssis"
        Me.Butssis.Size = New System.Drawing.Size(24, 24)
        Me.Butssis.TabIndex = 3
        Me.Butssis.UseVisualStyleBackColor = true
        '
        'CbBssis
        '
        Me.CbBssis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBssis.FormattingEnabled = true
        Me.CbBssis.Items.AddRange(New Object() {"'Bảo vệ màn hình' Không có password", "Tất cả 'Bảo vệ màn hình' đều có password", "Người dùng có thể chọn Bật / Tắt password"})
        Me.CbBssis.Location = New System.Drawing.Point(10, 157)
        Me.CbBssis.Name = "CbBssis"
        Me.CbBssis.Size = New System.Drawing.Size(300, 21)
        Me.CbBssis.TabIndex = 2
        '
        'CBndssp
        '
        Me.CBndssp.AutoSize = true
        Me.CBndssp.Location = New System.Drawing.Point(10, 111)
        Me.CBndssp.Name = "CBndssp"
        Me.CBndssp.Size = New System.Drawing.Size(147, 17)
        Me.CBndssp.TabIndex = 0
        Me.CBndssp.Text = "Trang Bảo vệ màn hình #"
        Me.CBndssp.UseVisualStyleBackColor = true
        '
        'GBaddremove
        '
        Me.GBaddremove.Controls.Add(Me.CBnsi)
        Me.GBaddremove.Controls.Add(Me.CBarpa)
        Me.GBaddremove.Controls.Add(Me.CBspad)
        Me.GBaddremove.Controls.Add(Me.CBafwu)
        Me.GBaddremove.Controls.Add(Me.CBarwc)
        Me.GBaddremove.Controls.Add(Me.CBafn)
        Me.GBaddremove.Controls.Add(Me.CBanp)
        Me.GBaddremove.Controls.Add(Me.CBarp)
        Me.GBaddremove.Controls.Add(Me.CBafd)
        Me.GBaddremove.Location = New System.Drawing.Point(3, 196)
        Me.GBaddremove.Name = "GBaddremove"
        Me.GBaddremove.Size = New System.Drawing.Size(504, 132)
        Me.GBaddremove.TabIndex = 105
        Me.GBaddremove.TabStop = false
        Me.GBaddremove.Text = "Thêm / gỡ bỏ chương trình , không hiện / cho vào những mục được chọn"
        '
        'CBnsi
        '
        Me.CBnsi.AutoSize = true
        Me.CBnsi.Location = New System.Drawing.Point(258, 89)
        Me.CBnsi.Name = "CBnsi"
        Me.CBnsi.Size = New System.Drawing.Size(128, 17)
        Me.CBnsi.TabIndex = 106
        Me.CBnsi.Text = "Support Information #"
        Me.CBnsi.UseVisualStyleBackColor = true
        '
        'CBarpa
        '
        Me.CBarpa.AutoSize = true
        Me.CBarpa.Location = New System.Drawing.Point(11, 19)
        Me.CBarpa.Name = "CBarpa"
        Me.CBarpa.Size = New System.Drawing.Size(167, 17)
        Me.CBarpa.TabIndex = 97
        Me.CBarpa.Text = "* Add / Remove Programs * #"
        Me.CBarpa.UseVisualStyleBackColor = true
        '
        'CBspad
        '
        Me.CBspad.AutoSize = true
        Me.CBspad.Location = New System.Drawing.Point(11, 108)
        Me.CBspad.Name = "CBspad"
        Me.CBspad.Size = New System.Drawing.Size(195, 17)
        Me.CBspad.TabIndex = 104
        Me.CBspad.Text = "Set Program Access and Defaults #"
        Me.CBspad.UseVisualStyleBackColor = true
        '
        'CBafwu
        '
        Me.CBafwu.AutoSize = true
        Me.CBafwu.Location = New System.Drawing.Point(258, 66)
        Me.CBafwu.Name = "CBafwu"
        Me.CBafwu.Size = New System.Drawing.Size(209, 17)
        Me.CBafwu.TabIndex = 100
        Me.CBafwu.Text = "Add programs from Windows Update #"
        Me.CBafwu.UseVisualStyleBackColor = true
        '
        'CBarwc
        '
        Me.CBarwc.AutoSize = true
        Me.CBarwc.Location = New System.Drawing.Point(11, 86)
        Me.CBarwc.Name = "CBarwc"
        Me.CBarwc.Size = New System.Drawing.Size(218, 17)
        Me.CBarwc.TabIndex = 103
        Me.CBarwc.Text = "Add or Remove Windows components #"
        Me.CBarwc.UseVisualStyleBackColor = true
        '
        'CBafn
        '
        Me.CBafn.AutoSize = true
        Me.CBafn.Location = New System.Drawing.Point(258, 44)
        Me.CBafn.Name = "CBafn"
        Me.CBafn.Size = New System.Drawing.Size(183, 17)
        Me.CBafn.TabIndex = 99
        Me.CBafn.Text = "Add programs from the network #"
        Me.CBafn.UseVisualStyleBackColor = true
        '
        'CBanp
        '
        Me.CBanp.AutoSize = true
        Me.CBanp.Location = New System.Drawing.Point(11, 42)
        Me.CBanp.Name = "CBanp"
        Me.CBanp.Size = New System.Drawing.Size(127, 17)
        Me.CBanp.TabIndex = 101
        Me.CBanp.Text = "Add New Programs #"
        Me.CBanp.UseVisualStyleBackColor = true
        '
        'CBarp
        '
        Me.CBarp.AutoSize = true
        Me.CBarp.Location = New System.Drawing.Point(11, 64)
        Me.CBarp.Name = "CBarp"
        Me.CBarp.Size = New System.Drawing.Size(151, 17)
        Me.CBarp.TabIndex = 102
        Me.CBarp.Text = "Add or remove programs #"
        Me.CBarp.UseVisualStyleBackColor = true
        '
        'CBafd
        '
        Me.CBafd.AutoSize = true
        Me.CBafd.Location = New System.Drawing.Point(258, 22)
        Me.CBafd.Name = "CBafd"
        Me.CBafd.Size = New System.Drawing.Size(188, 17)
        Me.CBafd.TabIndex = 98
        Me.CBafd.Text = "Add programs from CD or Floppy #"
        Me.CBafd.UseVisualStyleBackColor = true
        '
        'Pngeneral1
        '
        Me.Pngeneral1.Controls.Add(Me.CBefs)
        Me.Pngeneral1.Controls.Add(Me.LLbdeltracklist)
        Me.Pngeneral1.Controls.Add(Me.CBnht)
        Me.Pngeneral1.Controls.Add(Me.Lbcmd)
        Me.Pngeneral1.Controls.Add(Me.CBnsct)
        Me.Pngeneral1.Controls.Add(Me.LLbrunfilesecurity)
        Me.Pngeneral1.Controls.Add(Me.CBdgpo)
        Me.Pngeneral1.Controls.Add(Me.CBcrdoe)
        Me.Pngeneral1.Controls.Add(Me.CBdrt)
        Me.Pngeneral1.Controls.Add(Me.CBnrch)
        Me.Pngeneral1.Controls.Add(Me.LLbhidedrive)
        Me.Pngeneral1.Controls.Add(Me.CBni)
        Me.Pngeneral1.Controls.Add(Me.CBdsr)
        Me.Pngeneral1.Controls.Add(Me.Pn1)
        Me.Pngeneral1.Controls.Add(Me.CBdtm)
        Me.Pngeneral1.Controls.Add(Me.Lbmsi)
        Me.Pngeneral1.Controls.Add(Me.CBdc)
        Me.Pngeneral1.Controls.Add(Me.Pn2)
        Me.Pngeneral1.Controls.Add(Me.CBForceGuest)
        Me.Pngeneral1.Location = New System.Drawing.Point(0, 35)
        Me.Pngeneral1.Name = "Pngeneral1"
        Me.Pngeneral1.Size = New System.Drawing.Size(510, 465)
        Me.Pngeneral1.TabIndex = 98
        '
        'CBefs
        '
        Me.CBefs.AutoSize = true
        Me.CBefs.Location = New System.Drawing.Point(11, 8)
        Me.CBefs.Name = "CBefs"
        Me.CBefs.Size = New System.Drawing.Size(441, 17)
        Me.CBefs.TabIndex = 106
        Me.CBefs.Text = "Không cho dùng Encrypting File System - hệ thống mã hóa tập tin trên phân vùng NTFS"
        Me.CBefs.UseVisualStyleBackColor = true
        '
        'LLbdeltracklist
        '
        Me.LLbdeltracklist.AutoSize = true
        Me.LLbdeltracklist.Image = My.Resources.Resources.del
        Me.LLbdeltracklist.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbdeltracklist.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbdeltracklist.LinkColor = System.Drawing.Color.Black
        Me.LLbdeltracklist.Location = New System.Drawing.Point(9, 419)
        Me.LLbdeltracklist.Name = "LLbdeltracklist"
        Me.LLbdeltracklist.Size = New System.Drawing.Size(472, 13)
        Me.LLbdeltracklist.TabIndex = 105
        Me.LLbdeltracklist.TabStop = true
        Me.LLbdeltracklist.Text = "       Xóa Track List ( danh sách những thứ bạn đã gõ trong RUN , SAVE , OPEN , IE ad"& _
    "dress , ... )"
        Me.LLbdeltracklist.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBnht
        '
        Me.CBnht.AutoSize = true
        Me.CBnht.Location = New System.Drawing.Point(11, 214)
        Me.CBnht.Name = "CBnht"
        Me.CBnht.Size = New System.Drawing.Size(301, 17)
        Me.CBnht.TabIndex = 104
        Me.CBnht.Text = "Không hiện TAB 'Phần cứng' trong Properties của ổ đĩa #"
        Me.CBnht.UseVisualStyleBackColor = true
        '
        'CBnsct
        '
        Me.CBnsct.AutoSize = true
        Me.CBnsct.Location = New System.Drawing.Point(11, 191)
        Me.CBnsct.Name = "CBnsct"
        Me.CBnsct.Size = New System.Drawing.Size(346, 17)
        Me.CBnsct.TabIndex = 103
        Me.CBnsct.Text = "Không hiện TAB 'Bảo mật' trong Properties của thư mục và tập tin #"
        Me.CBnsct.UseVisualStyleBackColor = true
        '
        'CBcrdoe
        '
        Me.CBcrdoe.AutoSize = true
        Me.CBcrdoe.Location = New System.Drawing.Point(11, 260)
        Me.CBcrdoe.Name = "CBcrdoe"
        Me.CBcrdoe.Size = New System.Drawing.Size(291, 17)
        Me.CBcrdoe.TabIndex = 98
        Me.CBcrdoe.Text = "Xóa danh sách những tài liệu thường dùng khi tắt máy #"
        Me.CBcrdoe.UseVisualStyleBackColor = true
        '
        'CBnrch
        '
        Me.CBnrch.AutoSize = true
        Me.CBnrch.Location = New System.Drawing.Point(11, 237)
        Me.CBnrch.Name = "CBnrch"
        Me.CBnrch.Size = New System.Drawing.Size(279, 17)
        Me.CBnrch.TabIndex = 98
        Me.CBnrch.Text = "Không lưu lại danh sách những tài liệu thường dùng #"
        Me.CBnrch.UseVisualStyleBackColor = true
        '
        'CBnsd
        '
        Me.CBnsd.AutoSize = true
        Me.CBnsd.Location = New System.Drawing.Point(11, 31)
        Me.CBnsd.Name = "CBnsd"
        Me.CBnsd.Size = New System.Drawing.Size(264, 17)
        Me.CBnsd.TabIndex = 106
        Me.CBnsd.Text = "Không hiện 'Tài liệu chia sẻ' trong 'My Computer' #"
        Me.CBnsd.UseVisualStyleBackColor = true
        '
        'CBndao
        '
        Me.CBndao.AutoSize = true
        Me.CBndao.Location = New System.Drawing.Point(11, 274)
        Me.CBndao.Name = "CBndao"
        Me.CBndao.Size = New System.Drawing.Size(473, 17)
        Me.CBndao.TabIndex = 102
        Me.CBndao.Text = "Không ưu tiên quyền sở hữu của 1 vài tập tin hệ thống cho Administrator , mà cho t"& _
    "ất cả Admin"
        Me.CBndao.UseVisualStyleBackColor = true
        '
        'CBnbc
        '
        Me.CBnbc.AutoSize = true
        Me.CBnbc.Location = New System.Drawing.Point(11, 192)
        Me.CBnbc.Name = "CBnbc"
        Me.CBnbc.Size = New System.Drawing.Size(246, 17)
        Me.CBnbc.TabIndex = 106
        Me.CBnbc.Text = "Khóa Thanh công cụ của Windows Explorer #"
        Me.CBnbc.UseVisualStyleBackColor = true
        '
        'CBntc
        '
        Me.CBntc.AutoSize = true
        Me.CBntc.Location = New System.Drawing.Point(11, 169)
        Me.CBntc.Name = "CBntc"
        Me.CBntc.Size = New System.Drawing.Size(319, 17)
        Me.CBntc.TabIndex = 105
        Me.CBntc.Text = "Không cho tùy chỉnh Thanh công cụ của Windows Explorer #"
        Me.CBntc.UseVisualStyleBackColor = true
        '
        'CBdpdc
        '
        Me.CBdpdc.AutoSize = true
        Me.CBdpdc.Location = New System.Drawing.Point(11, 123)
        Me.CBdpdc.Name = "CBdpdc"
        Me.CBdpdc.Size = New System.Drawing.Size(301, 17)
        Me.CBdpdc.TabIndex = 101
        Me.CBdpdc.Text = "Không cho đổi đường dẫn của thư mục 'My Documents' #"
        Me.CBdpdc.UseVisualStyleBackColor = true
        '
        'CBnwu
        '
        Me.CBnwu.AutoSize = true
        Me.CBnwu.Location = New System.Drawing.Point(11, 297)
        Me.CBnwu.Name = "CBnwu"
        Me.CBnwu.Size = New System.Drawing.Size(200, 17)
        Me.CBnwu.TabIndex = 100
        Me.CBnwu.Text = "Không cho dùng Windows Update #"
        Me.CBnwu.UseVisualStyleBackColor = true
        '
        'CBnwk
        '
        Me.CBnwk.AutoSize = true
        Me.CBnwk.Location = New System.Drawing.Point(11, 77)
        Me.CBnwk.Name = "CBnwk"
        Me.CBnwk.Size = New System.Drawing.Size(199, 17)
        Me.CBnwk.TabIndex = 99
        Me.CBnwk.Text = "Không cho dùng Window Hotkeys #"
        Me.CBnwk.UseVisualStyleBackColor = true
        '
        'CBnfmn
        '
        Me.CBnfmn.AutoSize = true
        Me.CBnfmn.Location = New System.Drawing.Point(11, 251)
        Me.CBnfmn.Name = "CBnfmn"
        Me.CBnfmn.Size = New System.Drawing.Size(325, 17)
        Me.CBnfmn.TabIndex = 97
        Me.CBnfmn.Text = "Không hiện menu File trên thanh công cụ của Window Explorer"
        Me.CBnfmn.UseVisualStyleBackColor = true
        '
        'CBmenuband
        '
        Me.CBmenuband.AutoSize = true
        Me.CBmenuband.Location = New System.Drawing.Point(11, 215)
        Me.CBmenuband.Name = "CBmenuband"
        Me.CBmenuband.Size = New System.Drawing.Size(331, 30)
        Me.CBmenuband.TabIndex = 96
        Me.CBmenuband.Text = "Không hiện thanh Menu trên các cửa sổ ứng dụng thông thường"&Global.Microsoft.VisualBasic.ChrW(13)&Global.Microsoft.VisualBasic.ChrW(10)&"StartMenu cũng "& _
    "mất các menu luôn"
        Me.CBmenuband.UseVisualStyleBackColor = true
        '
        'Pngeneral2
        '
        Me.Pngeneral2.Controls.Add(Me.CBcs)
        Me.Pngeneral2.Controls.Add(Me.CBnrf)
        Me.Pngeneral2.Controls.Add(Me.CBsm)
        Me.Pngeneral2.Controls.Add(Me.CBnsd)
        Me.Pngeneral2.Controls.Add(Me.CBnbc)
        Me.Pngeneral2.Controls.Add(Me.CBnad)
        Me.Pngeneral2.Controls.Add(Me.CBntc)
        Me.Pngeneral2.Controls.Add(Me.CBndao)
        Me.Pngeneral2.Controls.Add(Me.CBdpdc)
        Me.Pngeneral2.Controls.Add(Me.CBnwu)
        Me.Pngeneral2.Controls.Add(Me.CBnwk)
        Me.Pngeneral2.Controls.Add(Me.CBmenuband)
        Me.Pngeneral2.Controls.Add(Me.CBnfmn)
        Me.Pngeneral2.Controls.Add(Me.CBdia)
        Me.Pngeneral2.Controls.Add(Me.CBdcp)
        Me.Pngeneral2.Controls.Add(Me.CBdownload)
        Me.Pngeneral2.Location = New System.Drawing.Point(0, 35)
        Me.Pngeneral2.Name = "Pngeneral2"
        Me.Pngeneral2.Size = New System.Drawing.Size(510, 465)
        Me.Pngeneral2.TabIndex = 99
        '
        'CBcs
        '
        Me.CBcs.AutoSize = true
        Me.CBcs.Location = New System.Drawing.Point(11, 8)
        Me.CBcs.Name = "CBcs"
        Me.CBcs.Size = New System.Drawing.Size(327, 17)
        Me.CBcs.TabIndex = 109
        Me.CBcs.Text = "Không cho dùng 'Common task' ( menu bên trái của Explorer ) #"
        Me.CBcs.UseVisualStyleBackColor = true
        '
        'CBnrf
        '
        Me.CBnrf.AutoSize = true
        Me.CBnrf.Location = New System.Drawing.Point(11, 54)
        Me.CBnrf.Name = "CBnrf"
        Me.CBnrf.Size = New System.Drawing.Size(161, 17)
        Me.CBnrf.TabIndex = 108
        Me.CBnrf.Text = "Không cho dùng 'Thùng rác'"
        Me.CBnrf.UseVisualStyleBackColor = true
        '
        'CBsm
        '
        Me.CBsm.AutoSize = true
        Me.CBsm.Location = New System.Drawing.Point(11, 100)
        Me.CBsm.Name = "CBsm"
        Me.CBsm.Size = New System.Drawing.Size(289, 17)
        Me.CBsm.TabIndex = 107
        Me.CBsm.Text = "Không cho dùng Window key ( phím có hình cửa sổ ) #"
        Me.CBsm.UseVisualStyleBackColor = true
        '
        'CBnad
        '
        Me.CBnad.AutoSize = true
        Me.CBnad.Location = New System.Drawing.Point(11, 146)
        Me.CBnad.Name = "CBnad"
        Me.CBnad.Size = New System.Drawing.Size(191, 17)
        Me.CBnad.TabIndex = 103
        Me.CBnad.Text = "Không cho dùng Active Desktop #"
        Me.CBnad.UseVisualStyleBackColor = true
        '
        'PnCP1
        '
        Me.PnCP1.Controls.Add(Me.CBnfa)
        Me.PnCP1.Controls.Add(Me.CBnst)
        Me.PnCP1.Controls.Add(Me.Pnfccp)
        Me.PnCP1.Controls.Add(Me.GBCPa)
        Me.PnCP1.Controls.Add(Me.CBncp)
        Me.PnCP1.Controls.Add(Me.CBforcenotbeshow)
        Me.PnCP1.Controls.Add(Me.CBnfo)
        Me.PnCP1.Controls.Add(Me.CBnpmc)
        Me.PnCP1.Location = New System.Drawing.Point(0, 35)
        Me.PnCP1.Name = "PnCP1"
        Me.PnCP1.Size = New System.Drawing.Size(510, 465)
        Me.PnCP1.TabIndex = 100
        '
        'CBnfa
        '
        Me.CBnfa.AutoSize = true
        Me.CBnfa.Location = New System.Drawing.Point(12, 126)
        Me.CBnfa.Name = "CBnfa"
        Me.CBnfa.Size = New System.Drawing.Size(283, 17)
        Me.CBnfa.TabIndex = 93
        Me.CBnfa.Text = "Không cho thay đổi Kiểu tập tin trong Folder Options #"
        Me.CBnfa.UseVisualStyleBackColor = true
        '
        'CBnst
        '
        Me.CBnst.AutoSize = true
        Me.CBnst.Location = New System.Drawing.Point(12, 149)
        Me.CBnst.Name = "CBnst"
        Me.CBnst.Size = New System.Drawing.Size(201, 17)
        Me.CBnst.TabIndex = 92
        Me.CBnst.Text = "Không cho vào Taskbar Properties #"
        Me.CBnst.UseVisualStyleBackColor = true
        '
        'Pnfccp
        '
        Me.Pnfccp.AutoSize = true
        Me.Pnfccp.Controls.Add(Me.CbBfccp)
        Me.Pnfccp.Controls.Add(Me.Butfccp)
        Me.Pnfccp.Location = New System.Drawing.Point(12, 27)
        Me.Pnfccp.Name = "Pnfccp"
        Me.Pnfccp.Size = New System.Drawing.Size(333, 28)
        Me.Pnfccp.TabIndex = 91
        '
        'CbBfccp
        '
        Me.CbBfccp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBfccp.FormattingEnabled = true
        Me.CbBfccp.Items.AddRange(New Object() {"Bắt buộc dùng giao diện kiểu XP ( mới )", "Bắt buộc dùng giao diện kiểu truyền thống ( cũ )", "Cho phép chọn kiểu giao diện"})
        Me.CbBfccp.Location = New System.Drawing.Point(0, 3)
        Me.CbBfccp.Name = "CbBfccp"
        Me.CbBfccp.Size = New System.Drawing.Size(300, 21)
        Me.CbBfccp.TabIndex = 89
        '
        'Butfccp
        '
        Me.Butfccp.Image = My.Resources.Resources.OK
        Me.Butfccp.Location = New System.Drawing.Point(306, 1)
        Me.Butfccp.Name = "Butfccp"
        Me.Butfccp.Size = New System.Drawing.Size(24, 24)
        Me.Butfccp.TabIndex = 90
        Me.Butfccp.UseVisualStyleBackColor = true
        '
        'GBCPa
        '
        Me.GBCPa.Controls.Add(Me.ButCPdel)
        Me.GBCPa.Controls.Add(Me.ButCPnone)
        Me.GBCPa.Controls.Add(Me.ButCPall)
        Me.GBCPa.Controls.Add(Me.ButCPbrowse)
        Me.GBCPa.Controls.Add(Me.ButCPrun)
        Me.GBCPa.Controls.Add(Me.LVcp)
        Me.GBCPa.Location = New System.Drawing.Point(3, 179)
        Me.GBCPa.Name = "GBCPa"
        Me.GBCPa.Size = New System.Drawing.Size(501, 283)
        Me.GBCPa.TabIndex = 87
        Me.GBCPa.TabStop = false
        Me.GBCPa.Text = "Những tập tin .CPL trong Control Panel , bỏ dấu check để ẩn đi   #"
        '
        'ButCPdel
        '
        Me.ButCPdel.Image = My.Resources.Resources.del
        Me.ButCPdel.Location = New System.Drawing.Point(298, 253)
        Me.ButCPdel.Name = "ButCPdel"
        Me.ButCPdel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPdel.Size = New System.Drawing.Size(24, 24)
        Me.ButCPdel.TabIndex = 13
        Me.ButCPdel.UseVisualStyleBackColor = true
        '
        'ButCPnone
        '
        Me.ButCPnone.Image = My.Resources.Resources.uncheck
        Me.ButCPnone.Location = New System.Drawing.Point(208, 253)
        Me.ButCPnone.Name = "ButCPnone"
        Me.ButCPnone.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPnone.Size = New System.Drawing.Size(24, 24)
        Me.ButCPnone.TabIndex = 12
        Me.ButCPnone.UseVisualStyleBackColor = true
        '
        'ButCPall
        '
        Me.ButCPall.Image = My.Resources.Resources.check
        Me.ButCPall.Location = New System.Drawing.Point(178, 253)
        Me.ButCPall.Name = "ButCPall"
        Me.ButCPall.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPall.Size = New System.Drawing.Size(24, 24)
        Me.ButCPall.TabIndex = 11
        Me.ButCPall.UseVisualStyleBackColor = true
        '
        'ButCPbrowse
        '
        Me.ButCPbrowse.Image = My.Resources.Resources.Explorer
        Me.ButCPbrowse.Location = New System.Drawing.Point(268, 253)
        Me.ButCPbrowse.Name = "ButCPbrowse"
        Me.ButCPbrowse.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPbrowse.Size = New System.Drawing.Size(24, 24)
        Me.ButCPbrowse.TabIndex = 10
        Me.ButCPbrowse.UseVisualStyleBackColor = true
        '
        'ButCPrun
        '
        Me.ButCPrun.Image = My.Resources.Resources.OK
        Me.ButCPrun.Location = New System.Drawing.Point(238, 253)
        Me.ButCPrun.Name = "ButCPrun"
        Me.ButCPrun.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ButCPrun.Size = New System.Drawing.Size(24, 24)
        Me.ButCPrun.TabIndex = 9
        Me.ButCPrun.UseVisualStyleBackColor = true
        '
        'LVcp
        '
        Me.LVcp.CheckBoxes = true
        Me.LVcp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH1, Me.CH2})
        Me.LVcp.Dock = System.Windows.Forms.DockStyle.Top
        Me.LVcp.FullRowSelect = true
        Me.LVcp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVcp.HideSelection = false
        Me.LVcp.Location = New System.Drawing.Point(3, 16)
        Me.LVcp.MultiSelect = false
        Me.LVcp.Name = "LVcp"
        Me.LVcp.Size = New System.Drawing.Size(495, 231)
        Me.LVcp.SmallImageList = Me.IL
        Me.LVcp.TabIndex = 0
        Me.LVcp.UseCompatibleStateImageBehavior = false
        Me.LVcp.View = System.Windows.Forms.View.Details
        '
        'CH1
        '
        Me.CH1.Text = "Tên"
        Me.CH1.Width = 87
        '
        'CH2
        '
        Me.CH2.Text = "Mô tả"
        Me.CH2.Width = 378
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'PanelSecurity
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Pngeneral1)
        Me.Controls.Add(Me.Pngeneral2)
        Me.Controls.Add(Me.PnCP1)
        Me.Controls.Add(Me.PnCP2)
        Me.DoubleBuffered = true
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelSecurity"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.Pn1.ResumeLayout(false)
        Me.Pn2.ResumeLayout(false)
        Me.PnCP2.ResumeLayout(false)
        Me.GBprinter.ResumeLayout(false)
        Me.GBprinter.PerformLayout
        Me.GBdisplay.ResumeLayout(false)
        Me.GBdisplay.PerformLayout
        Me.GBaddremove.ResumeLayout(false)
        Me.GBaddremove.PerformLayout
        Me.Pngeneral1.ResumeLayout(false)
        Me.Pngeneral1.PerformLayout
        Me.Pngeneral2.ResumeLayout(false)
        Me.Pngeneral2.PerformLayout
        Me.PnCP1.ResumeLayout(false)
        Me.PnCP1.PerformLayout
        Me.Pnfccp.ResumeLayout(false)
        Me.GBCPa.ResumeLayout(false)
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents LLbrunfilesecurity As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbhidedrive As System.Windows.Forms.LinkLabel
    Friend WithEvents CBForceGuest As System.Windows.Forms.CheckBox
    Friend WithEvents CBforcenotbeshow As System.Windows.Forms.CheckBox
    Friend WithEvents CBdc As System.Windows.Forms.CheckBox
    Friend WithEvents Butcmdbat As System.Windows.Forms.Button
    Friend WithEvents CbBdcmd As System.Windows.Forms.ComboBox
    Friend WithEvents CBncp As System.Windows.Forms.CheckBox
    Friend WithEvents CBdgpo As System.Windows.Forms.CheckBox
    Friend WithEvents CBnfo As System.Windows.Forms.CheckBox
    Friend WithEvents Lbcmd As System.Windows.Forms.Label
    Friend WithEvents CBdtm As System.Windows.Forms.CheckBox
    Friend WithEvents CBdsr As System.Windows.Forms.CheckBox
    Friend WithEvents CBnpmc As System.Windows.Forms.CheckBox
    Friend WithEvents CBni As System.Windows.Forms.CheckBox
    Friend WithEvents CBdrt As System.Windows.Forms.CheckBox
    Friend WithEvents CBdia As System.Windows.Forms.CheckBox
    Friend WithEvents CBdcp As System.Windows.Forms.CheckBox
    Friend WithEvents CBdownload As System.Windows.Forms.CheckBox
    Friend WithEvents CBndsp As System.Windows.Forms.CheckBox
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Lbmsi As System.Windows.Forms.Label
    Friend WithEvents Pn2 As System.Windows.Forms.Panel
    Friend WithEvents Butmsi As System.Windows.Forms.Button
    Friend WithEvents CbBmsi As System.Windows.Forms.ComboBox
    Friend WithEvents PnCP2 As System.Windows.Forms.Panel
    Friend WithEvents Pngeneral1 As System.Windows.Forms.Panel
    Friend WithEvents CBnfmn As System.Windows.Forms.CheckBox
    Friend WithEvents CBmenuband As System.Windows.Forms.CheckBox
    Friend WithEvents GBaddremove As System.Windows.Forms.GroupBox
    Friend WithEvents CBarpa As System.Windows.Forms.CheckBox
    Friend WithEvents CBspad As System.Windows.Forms.CheckBox
    Friend WithEvents CBafwu As System.Windows.Forms.CheckBox
    Friend WithEvents CBarwc As System.Windows.Forms.CheckBox
    Friend WithEvents CBafn As System.Windows.Forms.CheckBox
    Friend WithEvents CBanp As System.Windows.Forms.CheckBox
    Friend WithEvents CBarp As System.Windows.Forms.CheckBox
    Friend WithEvents CBafd As System.Windows.Forms.CheckBox
    Friend WithEvents CBnrch As System.Windows.Forms.CheckBox
    Friend WithEvents CBcrdoe As System.Windows.Forms.CheckBox
    Friend WithEvents Pngeneral2 As System.Windows.Forms.Panel
    Friend WithEvents CBnwk As System.Windows.Forms.CheckBox
    Friend WithEvents CBnwu As System.Windows.Forms.CheckBox
    Friend WithEvents CBdpdc As System.Windows.Forms.CheckBox
    Friend WithEvents CBndao As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsct As System.Windows.Forms.CheckBox
    Friend WithEvents GBdisplay As System.Windows.Forms.GroupBox
    Friend WithEvents CBndssp As System.Windows.Forms.CheckBox
    Friend WithEvents Butssis As System.Windows.Forms.Button
    Friend WithEvents CbBssis As System.Windows.Forms.ComboBox
    Friend WithEvents CBndcpl As System.Windows.Forms.CheckBox
    Friend WithEvents CBntt As System.Windows.Forms.CheckBox
    Friend WithEvents CBndbp As System.Windows.Forms.CheckBox
    Friend WithEvents CBssa As System.Windows.Forms.CheckBox
    Friend WithEvents CBndap As System.Windows.Forms.CheckBox
    Friend WithEvents CBnvsc As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsc As System.Windows.Forms.CheckBox
    Friend WithEvents CBncc As System.Windows.Forms.CheckBox
    Friend WithEvents CBnckni As System.Windows.Forms.CheckBox
    Friend WithEvents CBnca As System.Windows.Forms.CheckBox
    Friend WithEvents GBprinter As System.Windows.Forms.GroupBox
    Friend WithEvents CBndp As System.Windows.Forms.CheckBox
    Friend WithEvents CBnap As System.Windows.Forms.CheckBox
    Friend WithEvents PnCP1 As System.Windows.Forms.Panel
    Friend WithEvents CBnsi As System.Windows.Forms.CheckBox
    Friend WithEvents GBCPa As System.Windows.Forms.GroupBox
    Friend WithEvents LVcp As System.Windows.Forms.ListView
    Friend WithEvents CH1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butfccp As System.Windows.Forms.Button
    Friend WithEvents CbBfccp As System.Windows.Forms.ComboBox
    Friend WithEvents Pnfccp As System.Windows.Forms.Panel
    Friend WithEvents CBnst As System.Windows.Forms.CheckBox
    Friend WithEvents CBnht As System.Windows.Forms.CheckBox
    Friend WithEvents CBntc As System.Windows.Forms.CheckBox
    Friend WithEvents CBnbc As System.Windows.Forms.CheckBox
    Friend WithEvents CBnfa As System.Windows.Forms.CheckBox
    Friend WithEvents ButCPdel As System.Windows.Forms.Button
    Friend WithEvents ButCPnone As System.Windows.Forms.Button
    Friend WithEvents ButCPall As System.Windows.Forms.Button
    Friend WithEvents ButCPbrowse As System.Windows.Forms.Button
    Friend WithEvents ButCPrun As System.Windows.Forms.Button
    Friend WithEvents CBnad As System.Windows.Forms.CheckBox
    Friend WithEvents LLbdeltracklist As System.Windows.Forms.LinkLabel
    Friend WithEvents CBsm As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsd As System.Windows.Forms.CheckBox
    Friend WithEvents CBnrf As System.Windows.Forms.CheckBox
    Friend WithEvents CBefs As System.Windows.Forms.CheckBox
    Friend WithEvents CH2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents CBcs As System.Windows.Forms.CheckBox
End Class
End Namespace
