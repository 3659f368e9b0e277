Namespace WellaLor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelTaskbarStartmenu))
        Me.CBnssm = New System.Windows.Forms.CheckBox
        Me.GBsm = New System.Windows.Forms.GroupBox
        Me.CBnsmsf = New System.Windows.Forms.CheckBox
        Me.CBncg = New System.Windows.Forms.CheckBox
        Me.CBnsmcp = New System.Windows.Forms.CheckBox
        Me.CBnnc = New System.Windows.Forms.CheckBox
        Me.CBnsf = New System.Windows.Forms.CheckBox
        Me.CBnsmnp = New System.Windows.Forms.CheckBox
        Me.CBnsmpl = New System.Windows.Forms.CheckBox
        Me.CBnsmmd = New System.Windows.Forms.CheckBox
        Me.CBnrdm = New System.Windows.Forms.CheckBox
        Me.CBnsmmpt = New System.Windows.Forms.CheckBox
        Me.CBnsmmm = New System.Windows.Forms.CheckBox
        Me.CBnfm = New System.Windows.Forms.CheckBox
        Me.CBsmmc = New System.Windows.Forms.CheckBox
        Me.CBnsmh = New System.Windows.Forms.CheckBox
        Me.CBnf = New System.Windows.Forms.CheckBox
        Me.CBnr = New System.Windows.Forms.CheckBox
        Me.CBnsmmsupl = New System.Windows.Forms.CheckBox
        Me.CBnunism = New System.Windows.Forms.CheckBox
        Me.CBnsmmp = New System.Windows.Forms.CheckBox
        Me.CBsml = New System.Windows.Forms.CheckBox
        Me.CBnc = New System.Windows.Forms.CheckBox
        Me.Pn1 = New System.Windows.Forms.Panel
        Me.Butmsd = New System.Windows.Forms.Button
        Me.NUDmsd = New System.Windows.Forms.NumericUpDown
        Me.GBem = New System.Windows.Forms.GroupBox
        Me.Pn2 = New System.Windows.Forms.Panel
        Me.TBemicon = New System.Windows.Forms.TextBox
        Me.TBemname = New System.Windows.Forms.TextBox
        Me.Butemicon = New System.Windows.Forms.Button
        Me.TBeminfo = New System.Windows.Forms.TextBox
        Me.Butemcmd = New System.Windows.Forms.Button
        Me.TBemcmd = New System.Windows.Forms.TextBox
        Me.Butemdel = New System.Windows.Forms.Button
        Me.Butem = New System.Windows.Forms.Button
        Me.Lbem = New System.Windows.Forms.Label
        Me.Lbmsd = New System.Windows.Forms.Label
        Me.Pnstartmenu = New System.Windows.Forms.Panel
        Me.Pntaskbar = New System.Windows.Forms.Panel
        Me.CBntcm = New System.Windows.Forms.CheckBox
        Me.CBHideClock = New System.Windows.Forms.CheckBox
        Me.CBntid = New System.Windows.Forms.CheckBox
        Me.Pn3 = New System.Windows.Forms.Panel
        Me.Butmw = New System.Windows.Forms.Button
        Me.NUDmw = New System.Windows.Forms.NumericUpDown
        Me.CBebt = New System.Windows.Forms.CheckBox
        Me.CBltb = New System.Windows.Forms.CheckBox
        Me.Lbmw = New System.Windows.Forms.Label
        Me.GBtime = New System.Windows.Forms.GroupBox
        Me.Pn4 = New System.Windows.Forms.Panel
        Me.TBsd = New System.Windows.Forms.TextBox
        Me.Butreset = New System.Windows.Forms.Button
        Me.TBld = New System.Windows.Forms.TextBox
        Me.TBtf = New System.Windows.Forms.TextBox
        Me.Buttimeformatok = New System.Windows.Forms.Button
        Me.Lbnote = New System.Windows.Forms.Label
        Me.Lbtimeformat = New System.Windows.Forms.Label
        Me.CBntot = New System.Windows.Forms.CheckBox
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.GBsm.SuspendLayout()
        Me.Pn1.SuspendLayout()
        CType(Me.NUDmsd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBem.SuspendLayout()
        Me.Pn2.SuspendLayout()
        Me.Pnstartmenu.SuspendLayout()
        Me.Pntaskbar.SuspendLayout()
        Me.Pn3.SuspendLayout()
        CType(Me.NUDmw, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBtime.SuspendLayout()
        Me.Pn4.SuspendLayout()
        Me.SuspendLayout()
        '
        'CBnssm
        '
        Me.CBnssm.AutoSize = True
        Me.CBnssm.Location = New System.Drawing.Point(26, 28)
        Me.CBnssm.Name = "CBnssm"
        Me.CBnssm.Size = New System.Drawing.Size(199, 17)
        Me.CBnssm.TabIndex = 33
        Me.CBnssm.Text = "Bắt buộc dùng Start Menu kiểu cũ #"
        Me.CBnssm.UseVisualStyleBackColor = True
        '
        'GBsm
        '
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
        Me.GBsm.Location = New System.Drawing.Point(3, 54)
        Me.GBsm.Name = "GBsm"
        Me.GBsm.Size = New System.Drawing.Size(504, 268)
        Me.GBsm.TabIndex = 32
        Me.GBsm.TabStop = False
        Me.GBsm.Text = "Không hiện những khoản mục được chọn ở đây"
        '
        'CBnsmsf
        '
        Me.CBnsmsf.AutoSize = True
        Me.CBnsmsf.Location = New System.Drawing.Point(10, 226)
        Me.CBnsmsf.Name = "CBnsmsf"
        Me.CBnsmsf.Size = New System.Drawing.Size(168, 17)
        Me.CBnsmsf.TabIndex = 45
        Me.CBnsmsf.Text = "Thư mục con ( ở trên cùng ) #"
        Me.CBnsmsf.UseVisualStyleBackColor = True
        '
        'CBncg
        '
        Me.CBncg.AutoSize = True
        Me.CBncg.Location = New System.Drawing.Point(10, 249)
        Me.CBncg.Name = "CBncg"
        Me.CBncg.Size = New System.Drawing.Size(163, 17)
        Me.CBncg.TabIndex = 44
        Me.CBncg.Text = "Những chương trình chung #"
        Me.CBncg.UseVisualStyleBackColor = True
        '
        'CBnsmcp
        '
        Me.CBnsmcp.AutoSize = True
        Me.CBnsmcp.Location = New System.Drawing.Point(229, 180)
        Me.CBnsmcp.Name = "CBnsmcp"
        Me.CBnsmcp.Size = New System.Drawing.Size(241, 17)
        Me.CBnsmcp.TabIndex = 43
        Me.CBnsmcp.Text = "Chọn những chương trình mặc định cho PC #"
        Me.CBnsmcp.UseVisualStyleBackColor = True
        '
        'CBnnc
        '
        Me.CBnnc.AutoSize = True
        Me.CBnnc.Location = New System.Drawing.Point(229, 203)
        Me.CBnnc.Name = "CBnnc"
        Me.CBnnc.Size = New System.Drawing.Size(98, 17)
        Me.CBnnc.TabIndex = 42
        Me.CBnnc.Text = "Kết nối mạng #"
        Me.CBnnc.UseVisualStyleBackColor = True
        '
        'CBnsf
        '
        Me.CBnsf.AutoSize = True
        Me.CBnsf.Location = New System.Drawing.Point(229, 226)
        Me.CBnsf.Name = "CBnsf"
        Me.CBnsf.Size = New System.Drawing.Size(170, 17)
        Me.CBnsf.TabIndex = 41
        Me.CBnsf.Text = "Control Panel , máy in và fax #"
        Me.CBnsf.UseVisualStyleBackColor = True
        '
        'CBnsmnp
        '
        Me.CBnsmnp.AutoSize = True
        Me.CBnsmnp.Location = New System.Drawing.Point(229, 157)
        Me.CBnsmnp.Name = "CBnsmnp"
        Me.CBnsmnp.Size = New System.Drawing.Size(128, 17)
        Me.CBnsmnp.TabIndex = 40
        Me.CBnsmnp.Text = "My Network Places #"
        Me.CBnsmnp.UseVisualStyleBackColor = True
        '
        'CBnsmpl
        '
        Me.CBnsmpl.AutoSize = True
        Me.CBnsmpl.Location = New System.Drawing.Point(10, 180)
        Me.CBnsmpl.Name = "CBnsmpl"
        Me.CBnsmpl.Size = New System.Drawing.Size(145, 17)
        Me.CBnsmpl.TabIndex = 39
        Me.CBnsmpl.Text = "Chương trình được gắn #"
        Me.CBnsmpl.UseVisualStyleBackColor = True
        '
        'CBnsmmd
        '
        Me.CBnsmmd.AutoSize = True
        Me.CBnsmmd.Location = New System.Drawing.Point(229, 19)
        Me.CBnsmmd.Name = "CBnsmmd"
        Me.CBnsmmd.Size = New System.Drawing.Size(107, 17)
        Me.CBnsmmd.TabIndex = 38
        Me.CBnsmmd.Text = "My Documents #"
        Me.CBnsmmd.UseVisualStyleBackColor = True
        '
        'CBnrdm
        '
        Me.CBnrdm.AutoSize = True
        Me.CBnrdm.Location = New System.Drawing.Point(229, 88)
        Me.CBnrdm.Name = "CBnrdm"
        Me.CBnrdm.Size = New System.Drawing.Size(133, 17)
        Me.CBnrdm.TabIndex = 37
        Me.CBnrdm.Text = "Tài liệu thường dùng #"
        Me.CBnrdm.UseVisualStyleBackColor = True
        '
        'CBnsmmpt
        '
        Me.CBnsmmpt.AutoSize = True
        Me.CBnsmmpt.Location = New System.Drawing.Point(229, 42)
        Me.CBnsmmpt.Name = "CBnsmmpt"
        Me.CBnsmmpt.Size = New System.Drawing.Size(91, 17)
        Me.CBnsmmpt.TabIndex = 36
        Me.CBnsmmpt.Text = "My Pictures #"
        Me.CBnsmmpt.UseVisualStyleBackColor = True
        '
        'CBnsmmm
        '
        Me.CBnsmmm.AutoSize = True
        Me.CBnsmmm.Location = New System.Drawing.Point(229, 65)
        Me.CBnsmmm.Name = "CBnsmmm"
        Me.CBnsmmm.Size = New System.Drawing.Size(81, 17)
        Me.CBnsmmm.TabIndex = 35
        Me.CBnsmmm.Text = "My Music #"
        Me.CBnsmmm.UseVisualStyleBackColor = True
        '
        'CBnfm
        '
        Me.CBnfm.AutoSize = True
        Me.CBnfm.Location = New System.Drawing.Point(229, 111)
        Me.CBnfm.Name = "CBnfm"
        Me.CBnfm.Size = New System.Drawing.Size(78, 17)
        Me.CBnfm.TabIndex = 34
        Me.CBnfm.Text = "Ưa thích #"
        Me.CBnfm.UseVisualStyleBackColor = True
        '
        'CBsmmc
        '
        Me.CBsmmc.AutoSize = True
        Me.CBsmmc.Location = New System.Drawing.Point(229, 134)
        Me.CBsmmc.Name = "CBsmmc"
        Me.CBsmmc.Size = New System.Drawing.Size(98, 17)
        Me.CBsmmc.TabIndex = 33
        Me.CBsmmc.Text = "My Computer #"
        Me.CBsmmc.UseVisualStyleBackColor = True
        '
        'CBnsmh
        '
        Me.CBnsmh.AutoSize = True
        Me.CBnsmh.Location = New System.Drawing.Point(10, 111)
        Me.CBnsmh.Name = "CBnsmh"
        Me.CBnsmh.Size = New System.Drawing.Size(74, 17)
        Me.CBnsmh.TabIndex = 32
        Me.CBnsmh.Text = "Giúp đỡ #"
        Me.CBnsmh.UseVisualStyleBackColor = True
        '
        'CBnf
        '
        Me.CBnf.AutoSize = True
        Me.CBnf.Location = New System.Drawing.Point(10, 134)
        Me.CBnf.Name = "CBnf"
        Me.CBnf.Size = New System.Drawing.Size(53, 17)
        Me.CBnf.TabIndex = 31
        Me.CBnf.TabStop = False
        Me.CBnf.Text = "Tìm #"
        Me.CBnf.UseVisualStyleBackColor = True
        '
        'CBnr
        '
        Me.CBnr.AutoSize = True
        Me.CBnr.Location = New System.Drawing.Point(10, 157)
        Me.CBnr.Name = "CBnr"
        Me.CBnr.Size = New System.Drawing.Size(69, 17)
        Me.CBnr.TabIndex = 30
        Me.CBnr.Text = "Chạy... #"
        Me.CBnr.UseVisualStyleBackColor = True
        '
        'CBnsmmsupl
        '
        Me.CBnsmmsupl.AutoSize = True
        Me.CBnsmmsupl.Location = New System.Drawing.Point(10, 203)
        Me.CBnsmmsupl.Name = "CBnsmmsupl"
        Me.CBnsmmsupl.Size = New System.Drawing.Size(159, 17)
        Me.CBnsmmsupl.TabIndex = 29
        Me.CBnsmmsupl.Text = "Chương trình thường dùng #"
        Me.CBnsmmsupl.UseVisualStyleBackColor = True
        '
        'CBnunism
        '
        Me.CBnunism.AutoSize = True
        Me.CBnunism.Location = New System.Drawing.Point(10, 19)
        Me.CBnunism.Name = "CBnunism"
        Me.CBnunism.Size = New System.Drawing.Size(111, 17)
        Me.CBnunism.TabIndex = 0
        Me.CBnunism.Text = "Tên người dùng #"
        '
        'CBnsmmp
        '
        Me.CBnsmmp.AutoSize = True
        Me.CBnsmmp.Location = New System.Drawing.Point(10, 42)
        Me.CBnsmmp.Name = "CBnsmmp"
        Me.CBnsmmp.Size = New System.Drawing.Size(89, 17)
        Me.CBnsmmp.TabIndex = 1
        Me.CBnsmmp.Text = "All Program #"
        '
        'CBsml
        '
        Me.CBsml.AutoSize = True
        Me.CBsml.Location = New System.Drawing.Point(10, 65)
        Me.CBsml.Name = "CBsml"
        Me.CBsml.Size = New System.Drawing.Size(85, 17)
        Me.CBsml.TabIndex = 27
        Me.CBsml.Text = "Đăng xuất #"
        '
        'CBnc
        '
        Me.CBnc.AutoSize = True
        Me.CBnc.Location = New System.Drawing.Point(10, 88)
        Me.CBnc.Name = "CBnc"
        Me.CBnc.Size = New System.Drawing.Size(74, 17)
        Me.CBnc.TabIndex = 28
        Me.CBnc.Text = "Tắt máy #"
        '
        'Pn1
        '
        Me.Pn1.Controls.Add(Me.Butmsd)
        Me.Pn1.Controls.Add(Me.NUDmsd)
        Me.Pn1.Location = New System.Drawing.Point(193, 0)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(106, 24)
        Me.Pn1.TabIndex = 31
        '
        'Butmsd
        '
        Me.Butmsd.Image = CType(resources.GetObject("Butmsd.Image"), System.Drawing.Image)
        Me.Butmsd.Location = New System.Drawing.Point(81, 0)
        Me.Butmsd.Name = "Butmsd"
        Me.Butmsd.Size = New System.Drawing.Size(24, 24)
        Me.Butmsd.TabIndex = 26
        '
        'NUDmsd
        '
        Me.NUDmsd.Location = New System.Drawing.Point(0, 2)
        Me.NUDmsd.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NUDmsd.Name = "NUDmsd"
        Me.NUDmsd.Size = New System.Drawing.Size(75, 20)
        Me.NUDmsd.TabIndex = 3
        Me.NUDmsd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GBem
        '
        Me.GBem.Controls.Add(Me.Pn2)
        Me.GBem.Controls.Add(Me.Butemdel)
        Me.GBem.Controls.Add(Me.Butem)
        Me.GBem.Controls.Add(Me.Lbem)
        Me.GBem.Location = New System.Drawing.Point(3, 325)
        Me.GBem.Name = "GBem"
        Me.GBem.Size = New System.Drawing.Size(504, 120)
        Me.GBem.TabIndex = 29
        Me.GBem.TabStop = False
        Me.GBem.Text = "Thêm Menu ở bên phải Start Menu"
        '
        'Pn2
        '
        Me.Pn2.AutoSize = True
        Me.Pn2.Controls.Add(Me.TBemicon)
        Me.Pn2.Controls.Add(Me.TBemname)
        Me.Pn2.Controls.Add(Me.Butemicon)
        Me.Pn2.Controls.Add(Me.TBeminfo)
        Me.Pn2.Controls.Add(Me.Butemcmd)
        Me.Pn2.Controls.Add(Me.TBemcmd)
        Me.Pn2.Location = New System.Drawing.Point(86, 19)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(284, 101)
        Me.Pn2.TabIndex = 31
        '
        'TBemicon
        '
        Me.TBemicon.Location = New System.Drawing.Point(0, 76)
        Me.TBemicon.Name = "TBemicon"
        Me.TBemicon.Size = New System.Drawing.Size(250, 20)
        Me.TBemicon.TabIndex = 33
        '
        'TBemname
        '
        Me.TBemname.Location = New System.Drawing.Point(0, 0)
        Me.TBemname.Name = "TBemname"
        Me.TBemname.Size = New System.Drawing.Size(250, 20)
        Me.TBemname.TabIndex = 1
        '
        'Butemicon
        '
        Me.Butemicon.Image = My.Resources.Resources.openfile
        Me.Butemicon.Location = New System.Drawing.Point(257, 74)
        Me.Butemicon.Name = "Butemicon"
        Me.Butemicon.Size = New System.Drawing.Size(24, 24)
        Me.Butemicon.TabIndex = 32
        '
        'TBeminfo
        '
        Me.TBeminfo.Location = New System.Drawing.Point(0, 25)
        Me.TBeminfo.Name = "TBeminfo"
        Me.TBeminfo.Size = New System.Drawing.Size(250, 20)
        Me.TBeminfo.TabIndex = 2
        '
        'Butemcmd
        '
        Me.Butemcmd.Image = My.Resources.Resources.openfile
        Me.Butemcmd.Location = New System.Drawing.Point(257, 49)
        Me.Butemcmd.Name = "Butemcmd"
        Me.Butemcmd.Size = New System.Drawing.Size(24, 24)
        Me.Butemcmd.TabIndex = 6
        '
        'TBemcmd
        '
        Me.TBemcmd.Location = New System.Drawing.Point(0, 51)
        Me.TBemcmd.Name = "TBemcmd"
        Me.TBemcmd.Size = New System.Drawing.Size(250, 20)
        Me.TBemcmd.TabIndex = 28
        '
        'Butemdel
        '
        Me.Butemdel.Image = CType(resources.GetObject("Butemdel.Image"), System.Drawing.Image)
        Me.Butemdel.Location = New System.Drawing.Point(443, 51)
        Me.Butemdel.Name = "Butemdel"
        Me.Butemdel.Size = New System.Drawing.Size(24, 24)
        Me.Butemdel.TabIndex = 29
        '
        'Butem
        '
        Me.Butem.Image = CType(resources.GetObject("Butem.Image"), System.Drawing.Image)
        Me.Butem.Location = New System.Drawing.Point(415, 51)
        Me.Butem.Name = "Butem"
        Me.Butem.Size = New System.Drawing.Size(24, 24)
        Me.Butem.TabIndex = 27
        '
        'Lbem
        '
        Me.Lbem.AutoSize = True
        Me.Lbem.Location = New System.Drawing.Point(13, 22)
        Me.Lbem.Name = "Lbem"
        Me.Lbem.Size = New System.Drawing.Size(67, 91)
        Me.Lbem.TabIndex = 0
        Me.Lbem.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mô tả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ch" & _
            "ương trình" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biểu tượng"
        '
        'Lbmsd
        '
        Me.Lbmsd.AutoSize = True
        Me.Lbmsd.Location = New System.Drawing.Point(23, 4)
        Me.Lbmsd.Name = "Lbmsd"
        Me.Lbmsd.Size = New System.Drawing.Size(164, 13)
        Me.Lbmsd.TabIndex = 2
        Me.Lbmsd.Text = "Thời gian trễ khi hiện Menu ( ms )"
        '
        'Pnstartmenu
        '
        Me.Pnstartmenu.Controls.Add(Me.GBsm)
        Me.Pnstartmenu.Controls.Add(Me.GBem)
        Me.Pnstartmenu.Controls.Add(Me.CBnssm)
        Me.Pnstartmenu.Controls.Add(Me.Lbmsd)
        Me.Pnstartmenu.Controls.Add(Me.Pn1)
        Me.Pnstartmenu.Location = New System.Drawing.Point(0, 35)
        Me.Pnstartmenu.Name = "Pnstartmenu"
        Me.Pnstartmenu.Size = New System.Drawing.Size(510, 465)
        Me.Pnstartmenu.TabIndex = 6
        '
        'Pntaskbar
        '
        Me.Pntaskbar.Controls.Add(Me.CBntcm)
        Me.Pntaskbar.Controls.Add(Me.CBHideClock)
        Me.Pntaskbar.Controls.Add(Me.CBntid)
        Me.Pntaskbar.Controls.Add(Me.Pn3)
        Me.Pntaskbar.Controls.Add(Me.CBebt)
        Me.Pntaskbar.Controls.Add(Me.CBltb)
        Me.Pntaskbar.Controls.Add(Me.Lbmw)
        Me.Pntaskbar.Controls.Add(Me.GBtime)
        Me.Pntaskbar.Controls.Add(Me.CBntot)
        Me.Pntaskbar.Location = New System.Drawing.Point(0, 35)
        Me.Pntaskbar.Name = "Pntaskbar"
        Me.Pntaskbar.Size = New System.Drawing.Size(510, 465)
        Me.Pntaskbar.TabIndex = 46
        '
        'CBntcm
        '
        Me.CBntcm.AutoSize = True
        Me.CBntcm.Location = New System.Drawing.Point(13, 10)
        Me.CBntcm.Name = "CBntcm"
        Me.CBntcm.Size = New System.Drawing.Size(286, 17)
        Me.CBntcm.TabIndex = 16
        Me.CBntcm.Text = "Không hiện Context Menu khi nhấp phải lên TaskBar #"
        '
        'CBHideClock
        '
        Me.CBHideClock.AutoSize = True
        Me.CBHideClock.Location = New System.Drawing.Point(13, 133)
        Me.CBHideClock.Name = "CBHideClock"
        Me.CBHideClock.Size = New System.Drawing.Size(133, 17)
        Me.CBHideClock.TabIndex = 45
        Me.CBHideClock.Text = "Không hiện đồng hồ #"
        Me.CBHideClock.UseVisualStyleBackColor = True
        '
        'CBntid
        '
        Me.CBntid.AutoSize = True
        Me.CBntid.Location = New System.Drawing.Point(13, 35)
        Me.CBntid.Name = "CBntid"
        Me.CBntid.Size = New System.Drawing.Size(230, 17)
        Me.CBntid.TabIndex = 17
        Me.CBntid.Text = "Dấu tất cả các biểu tượng ở System Tray #"
        '
        'Pn3
        '
        Me.Pn3.AutoSize = True
        Me.Pn3.Controls.Add(Me.Butmw)
        Me.Pn3.Controls.Add(Me.NUDmw)
        Me.Pn3.Location = New System.Drawing.Point(219, 154)
        Me.Pn3.Name = "Pn3"
        Me.Pn3.Size = New System.Drawing.Size(108, 28)
        Me.Pn3.TabIndex = 44
        '
        'Butmw
        '
        Me.Butmw.Image = CType(resources.GetObject("Butmw.Image"), System.Drawing.Image)
        Me.Butmw.Location = New System.Drawing.Point(81, 1)
        Me.Butmw.Name = "Butmw"
        Me.Butmw.Size = New System.Drawing.Size(24, 24)
        Me.Butmw.TabIndex = 43
        '
        'NUDmw
        '
        Me.NUDmw.Location = New System.Drawing.Point(0, 2)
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
        Me.CBebt.AutoSize = True
        Me.CBebt.Location = New System.Drawing.Point(13, 60)
        Me.CBebt.Name = "CBebt"
        Me.CBebt.Size = New System.Drawing.Size(165, 17)
        Me.CBebt.TabIndex = 18
        Me.CBebt.Text = "Hiện BalloonTip trên TaskBar"
        '
        'CBltb
        '
        Me.CBltb.AutoSize = True
        Me.CBltb.Location = New System.Drawing.Point(13, 85)
        Me.CBltb.Name = "CBltb"
        Me.CBltb.Size = New System.Drawing.Size(230, 17)
        Me.CBltb.TabIndex = 29
        Me.CBltb.Text = "Mất menu ""Lock TaskBar"" khi nhấp phải #"
        '
        'Lbmw
        '
        Me.Lbmw.AutoSize = True
        Me.Lbmw.Location = New System.Drawing.Point(11, 161)
        Me.Lbmw.Name = "Lbmw"
        Me.Lbmw.Size = New System.Drawing.Size(202, 13)
        Me.Lbmw.TabIndex = 41
        Me.Lbmw.Text = "Đổi kích thước của các nút trên TaskBar"
        '
        'GBtime
        '
        Me.GBtime.Controls.Add(Me.Pn4)
        Me.GBtime.Controls.Add(Me.Lbnote)
        Me.GBtime.Controls.Add(Me.Lbtimeformat)
        Me.GBtime.Location = New System.Drawing.Point(9, 197)
        Me.GBtime.Name = "GBtime"
        Me.GBtime.Size = New System.Drawing.Size(492, 159)
        Me.GBtime.TabIndex = 39
        Me.GBtime.TabStop = False
        Me.GBtime.Text = "Thay đổi chỗ đồng hồ trên thanh tác vụ ( cả dạng ngày giờ của hệ thống )"
        '
        'Pn4
        '
        Me.Pn4.Controls.Add(Me.TBsd)
        Me.Pn4.Controls.Add(Me.Butreset)
        Me.Pn4.Controls.Add(Me.TBld)
        Me.Pn4.Controls.Add(Me.TBtf)
        Me.Pn4.Controls.Add(Me.Buttimeformatok)
        Me.Pn4.Location = New System.Drawing.Point(80, 79)
        Me.Pn4.Name = "Pn4"
        Me.Pn4.Size = New System.Drawing.Size(322, 72)
        Me.Pn4.TabIndex = 43
        '
        'TBsd
        '
        Me.TBsd.Location = New System.Drawing.Point(0, 0)
        Me.TBsd.Name = "TBsd"
        Me.TBsd.Size = New System.Drawing.Size(250, 20)
        Me.TBsd.TabIndex = 35
        '
        'Butreset
        '
        Me.Butreset.Image = My.Resources.Resources.Refresh
        Me.Butreset.Location = New System.Drawing.Point(296, 23)
        Me.Butreset.Name = "Butreset"
        Me.Butreset.Size = New System.Drawing.Size(24, 24)
        Me.Butreset.TabIndex = 42
        Me.Butreset.UseVisualStyleBackColor = True
        '
        'TBld
        '
        Me.TBld.Location = New System.Drawing.Point(0, 26)
        Me.TBld.Name = "TBld"
        Me.TBld.Size = New System.Drawing.Size(250, 20)
        Me.TBld.TabIndex = 36
        '
        'TBtf
        '
        Me.TBtf.Location = New System.Drawing.Point(0, 52)
        Me.TBtf.Name = "TBtf"
        Me.TBtf.Size = New System.Drawing.Size(250, 20)
        Me.TBtf.TabIndex = 40
        '
        'Buttimeformatok
        '
        Me.Buttimeformatok.Image = CType(resources.GetObject("Buttimeformatok.Image"), System.Drawing.Image)
        Me.Buttimeformatok.Location = New System.Drawing.Point(266, 23)
        Me.Buttimeformatok.Name = "Buttimeformatok"
        Me.Buttimeformatok.Size = New System.Drawing.Size(24, 24)
        Me.Buttimeformatok.TabIndex = 37
        '
        'Lbnote
        '
        Me.Lbnote.AutoSize = True
        Me.Lbnote.Location = New System.Drawing.Point(6, 20)
        Me.Lbnote.Name = "Lbnote"
        Me.Lbnote.Size = New System.Drawing.Size(377, 39)
        Me.Lbnote.TabIndex = 19
        Me.Lbnote.Text = resources.GetString("Lbnote.Text")
        '
        'Lbtimeformat
        '
        Me.Lbtimeformat.AutoSize = True
        Me.Lbtimeformat.Location = New System.Drawing.Point(6, 79)
        Me.Lbtimeformat.Name = "Lbtimeformat"
        Me.Lbtimeformat.Size = New System.Drawing.Size(65, 65)
        Me.Lbtimeformat.TabIndex = 34
        Me.Lbtimeformat.Text = "Ngày (ngắn)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ngày (dài)" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Giờ"
        '
        'CBntot
        '
        Me.CBntot.AutoSize = True
        Me.CBntot.Location = New System.Drawing.Point(13, 110)
        Me.CBntot.Name = "CBntot"
        Me.CBntot.Size = New System.Drawing.Size(197, 17)
        Me.CBntot.TabIndex = 40
        Me.CBntot.Text = "Không dùng Toolbar trên TaskBar #"
        '
        'PanelTaskbarStartmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.Pnstartmenu)
        Me.Controls.Add(Me.Pntaskbar)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelTaskbarStartmenu"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBsm.ResumeLayout(False)
        Me.GBsm.PerformLayout()
        Me.Pn1.ResumeLayout(False)
        CType(Me.NUDmsd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBem.ResumeLayout(False)
        Me.GBem.PerformLayout()
        Me.Pn2.ResumeLayout(False)
        Me.Pn2.PerformLayout()
        Me.Pnstartmenu.ResumeLayout(False)
        Me.Pnstartmenu.PerformLayout()
        Me.Pntaskbar.ResumeLayout(False)
        Me.Pntaskbar.PerformLayout()
        Me.Pn3.ResumeLayout(False)
        CType(Me.NUDmw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBtime.ResumeLayout(False)
        Me.GBtime.PerformLayout()
        Me.Pn4.ResumeLayout(False)
        Me.Pn4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBem As System.Windows.Forms.GroupBox
    Friend WithEvents TBemicon As System.Windows.Forms.TextBox
    Friend WithEvents Butemicon As System.Windows.Forms.Button
    Friend WithEvents Butemdel As System.Windows.Forms.Button
    Friend WithEvents TBemcmd As System.Windows.Forms.TextBox
    Friend WithEvents Butem As System.Windows.Forms.Button
    Friend WithEvents Butemcmd As System.Windows.Forms.Button
    Friend WithEvents TBeminfo As System.Windows.Forms.TextBox
    Friend WithEvents TBemname As System.Windows.Forms.TextBox
    Friend WithEvents Lbem As System.Windows.Forms.Label
    Friend WithEvents CBsml As System.Windows.Forms.CheckBox
    Friend WithEvents Butmsd As System.Windows.Forms.Button
    Friend WithEvents NUDmsd As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbmsd As System.Windows.Forms.Label
    Friend WithEvents CBnunism As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmmp As System.Windows.Forms.CheckBox
    Friend WithEvents CBnc As System.Windows.Forms.CheckBox
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Pn2 As System.Windows.Forms.Panel
    Friend WithEvents GBsm As System.Windows.Forms.GroupBox
    Friend WithEvents CBnsmmsupl As System.Windows.Forms.CheckBox
    Friend WithEvents CBnr As System.Windows.Forms.CheckBox
    Friend WithEvents CBnf As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmh As System.Windows.Forms.CheckBox
    Friend WithEvents CBnssm As System.Windows.Forms.CheckBox
    Friend WithEvents CBsmmc As System.Windows.Forms.CheckBox
    Friend WithEvents CBnfm As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmmm As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmmpt As System.Windows.Forms.CheckBox
    Friend WithEvents CBnrdm As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmmd As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmpl As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsf As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmnp As System.Windows.Forms.CheckBox
    Friend WithEvents CBnnc As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmcp As System.Windows.Forms.CheckBox
    Friend WithEvents Pnstartmenu As System.Windows.Forms.Panel
    Friend WithEvents Pntaskbar As System.Windows.Forms.Panel
    Friend WithEvents CBntcm As System.Windows.Forms.CheckBox
    Friend WithEvents CBHideClock As System.Windows.Forms.CheckBox
    Friend WithEvents CBntid As System.Windows.Forms.CheckBox
    Friend WithEvents Pn3 As System.Windows.Forms.Panel
    Friend WithEvents Butmw As System.Windows.Forms.Button
    Friend WithEvents NUDmw As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBebt As System.Windows.Forms.CheckBox
    Friend WithEvents CBltb As System.Windows.Forms.CheckBox
    Friend WithEvents Lbmw As System.Windows.Forms.Label
    Friend WithEvents GBtime As System.Windows.Forms.GroupBox
    Friend WithEvents Pn4 As System.Windows.Forms.Panel
    Friend WithEvents TBsd As System.Windows.Forms.TextBox
    Friend WithEvents Butreset As System.Windows.Forms.Button
    Friend WithEvents TBld As System.Windows.Forms.TextBox
    Friend WithEvents TBtf As System.Windows.Forms.TextBox
    Friend WithEvents Buttimeformatok As System.Windows.Forms.Button
    Friend WithEvents Lbnote As System.Windows.Forms.Label
    Friend WithEvents Lbtimeformat As System.Windows.Forms.Label
    Friend WithEvents CBntot As System.Windows.Forms.CheckBox
    Friend WithEvents CBncg As System.Windows.Forms.CheckBox
    Friend WithEvents CBnsmsf As System.Windows.Forms.CheckBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog

End Class
End Namespace
