Imports System.Windows.Forms
Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelDesktop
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelDesktop))
        Me.Lbmci = New System.Windows.Forms.Label
        Me.GBsf = New System.Windows.Forms.GroupBox
        Me.P3 = New System.Windows.Forms.Panel
        Me.RBsf1 = New System.Windows.Forms.RadioButton
        Me.RBsf2 = New System.Windows.Forms.RadioButton
        Me.GBsfvt = New System.Windows.Forms.GroupBox
        Me.CBsfcp = New System.Windows.Forms.CheckBox
        Me.CBsfmc = New System.Windows.Forms.CheckBox
        Me.CBsfd = New System.Windows.Forms.CheckBox
        Me.Butsf = New System.Windows.Forms.Button
        Me.Butsficon = New System.Windows.Forms.Button
        Me.Butsfpath = New System.Windows.Forms.Button
        Me.TBsficon = New System.Windows.Forms.TextBox
        Me.TBsfpath = New System.Windows.Forms.TextBox
        Me.TBsfinfo = New System.Windows.Forms.TextBox
        Me.TBsfname = New System.Windows.Forms.TextBox
        Me.Lbsf = New System.Windows.Forms.Label
        Me.Lbiconsize = New System.Windows.Forms.Label
        Me.TrBsis = New System.Windows.Forms.TrackBar
        Me.Lbsis = New System.Windows.Forms.Label
        Me.CBlink = New System.Windows.Forms.CheckBox
        Me.CBardrb = New System.Windows.Forms.CheckBox
        Me.CBnd = New System.Windows.Forms.CheckBox
        Me.CBpdv = New System.Windows.Forms.CheckBox
        Me.CBsit = New System.Windows.Forms.CheckBox
        Me.LLbdeliconcache = New System.Windows.Forms.LinkLabel
        Me.Butmci = New System.Windows.Forms.Button
        Me.Butsis = New System.Windows.Forms.Button
        Me.LLbrestorerecyclebin = New System.Windows.Forms.LinkLabel
        Me.Cbrsa = New System.Windows.Forms.CheckBox
        Me.Pn1 = New System.Windows.Forms.Panel
        Me.Pn3 = New System.Windows.Forms.Panel
        Me.NBmci = New WellaLor.NumberBox
        Me.P1 = New System.Windows.Forms.Panel
        Me.Butorder = New System.Windows.Forms.Button
        Me.CbBorder = New System.Windows.Forms.ComboBox
        Me.Lborder = New System.Windows.Forms.Label
        Me.LLbappearance = New System.Windows.Forms.LinkLabel
        Me.P2 = New System.Windows.Forms.Panel
        Me.GBsf1 = New System.Windows.Forms.GroupBox
        Me.TS = New System.Windows.Forms.ToolStrip
        Me.Butdel = New System.Windows.Forms.ToolStripButton
        Me.Butcopy = New System.Windows.Forms.ToolStripButton
        Me.Butpaste = New System.Windows.Forms.ToolStripButton
        Me.Buthelp = New System.Windows.Forms.ToolStripButton
        Me.Butcreatesc = New System.Windows.Forms.ToolStripButton
        Me.TCsf = New System.Windows.Forms.TabControl
        Me.TPsf1 = New System.Windows.Forms.TabPage
        Me.LV1 = New System.Windows.Forms.ListView
        Me.CH1 = New System.Windows.Forms.ColumnHeader
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.TPsf2 = New System.Windows.Forms.TabPage
        Me.LV2 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.TPsf3 = New System.Windows.Forms.TabPage
        Me.LV3 = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.TP4 = New System.Windows.Forms.TabPage
        Me.LV4 = New System.Windows.Forms.ListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.GBsf.SuspendLayout()
        Me.P3.SuspendLayout()
        Me.GBsfvt.SuspendLayout()
        CType(Me.TrBsis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pn1.SuspendLayout()
        Me.Pn3.SuspendLayout()
        Me.P1.SuspendLayout()
        Me.P2.SuspendLayout()
        Me.GBsf1.SuspendLayout()
        Me.TS.SuspendLayout()
        Me.TCsf.SuspendLayout()
        Me.TPsf1.SuspendLayout()
        Me.TPsf2.SuspendLayout()
        Me.TPsf3.SuspendLayout()
        Me.TP4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Lbmci
        '
        Me.Lbmci.AutoSize = True
        Me.Lbmci.Location = New System.Drawing.Point(13, 259)
        Me.Lbmci.Name = "Lbmci"
        Me.Lbmci.Size = New System.Drawing.Size(184, 13)
        Me.Lbmci.TabIndex = 80
        Me.Lbmci.Text = "Kích thước icon cache ( để lưu icon )"
        '
        'GBsf
        '
        Me.GBsf.Controls.Add(Me.P3)
        Me.GBsf.Controls.Add(Me.GBsfvt)
        Me.GBsf.Controls.Add(Me.Butsf)
        Me.GBsf.Controls.Add(Me.Butsficon)
        Me.GBsf.Controls.Add(Me.Butsfpath)
        Me.GBsf.Controls.Add(Me.TBsficon)
        Me.GBsf.Controls.Add(Me.TBsfpath)
        Me.GBsf.Controls.Add(Me.TBsfinfo)
        Me.GBsf.Controls.Add(Me.TBsfname)
        Me.GBsf.Controls.Add(Me.Lbsf)
        Me.GBsf.Location = New System.Drawing.Point(3, 0)
        Me.GBsf.Name = "GBsf"
        Me.GBsf.Size = New System.Drawing.Size(504, 150)
        Me.GBsf.TabIndex = 79
        Me.GBsf.TabStop = False
        Me.GBsf.Text = "Tạo thư mục đặc biệt"
        '
        'P3
        '
        Me.P3.AutoSize = True
        Me.P3.Controls.Add(Me.RBsf1)
        Me.P3.Controls.Add(Me.RBsf2)
        Me.P3.Location = New System.Drawing.Point(97, 73)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(163, 20)
        Me.P3.TabIndex = 32
        '
        'RBsf1
        '
        Me.RBsf1.AutoSize = True
        Me.RBsf1.Checked = True
        Me.RBsf1.Location = New System.Drawing.Point(3, 0)
        Me.RBsf1.Name = "RBsf1"
        Me.RBsf1.Size = New System.Drawing.Size(67, 17)
        Me.RBsf1.TabIndex = 30
        Me.RBsf1.TabStop = True
        Me.RBsf1.Text = "Thư mục"
        Me.RBsf1.UseVisualStyleBackColor = True
        '
        'RBsf2
        '
        Me.RBsf2.AutoSize = True
        Me.RBsf2.Location = New System.Drawing.Point(102, 0)
        Me.RBsf2.Name = "RBsf2"
        Me.RBsf2.Size = New System.Drawing.Size(58, 17)
        Me.RBsf2.TabIndex = 31
        Me.RBsf2.TabStop = True
        Me.RBsf2.Text = "Tập tin"
        Me.RBsf2.UseVisualStyleBackColor = True
        '
        'GBsfvt
        '
        Me.GBsfvt.Controls.Add(Me.CBsfcp)
        Me.GBsfvt.Controls.Add(Me.CBsfmc)
        Me.GBsfvt.Controls.Add(Me.CBsfd)
        Me.GBsfvt.Location = New System.Drawing.Point(329, 10)
        Me.GBsfvt.Name = "GBsfvt"
        Me.GBsfvt.Size = New System.Drawing.Size(169, 85)
        Me.GBsfvt.TabIndex = 29
        Me.GBsfvt.TabStop = False
        Me.GBsfvt.Text = "Vị trí đặt thư mục"
        '
        'CBsfcp
        '
        Me.CBsfcp.AutoSize = True
        Me.CBsfcp.Location = New System.Drawing.Point(10, 64)
        Me.CBsfcp.Name = "CBsfcp"
        Me.CBsfcp.Size = New System.Drawing.Size(106, 17)
        Me.CBsfcp.TabIndex = 12
        Me.CBsfcp.Text = "Panel điều khiển"
        '
        'CBsfmc
        '
        Me.CBsfmc.AutoSize = True
        Me.CBsfmc.Location = New System.Drawing.Point(10, 18)
        Me.CBsfmc.Name = "CBsfmc"
        Me.CBsfmc.Size = New System.Drawing.Size(88, 17)
        Me.CBsfmc.TabIndex = 10
        Me.CBsfmc.Text = "My Computer"
        '
        'CBsfd
        '
        Me.CBsfd.AutoSize = True
        Me.CBsfd.Location = New System.Drawing.Point(10, 41)
        Me.CBsfd.Name = "CBsfd"
        Me.CBsfd.Size = New System.Drawing.Size(87, 17)
        Me.CBsfd.TabIndex = 11
        Me.CBsfd.Text = "Bàn làm việc"
        '
        'Butsf
        '
        Me.Butsf.Image = CType(resources.GetObject("Butsf.Image"), System.Drawing.Image)
        Me.Butsf.Location = New System.Drawing.Point(399, 101)
        Me.Butsf.Name = "Butsf"
        Me.Butsf.Size = New System.Drawing.Size(24, 24)
        Me.Butsf.TabIndex = 27
        '
        'Butsficon
        '
        Me.Butsficon.Image = My.Resources.Resources.openfile
        Me.Butsficon.Location = New System.Drawing.Point(286, 120)
        Me.Butsficon.Name = "Butsficon"
        Me.Butsficon.Size = New System.Drawing.Size(24, 24)
        Me.Butsficon.TabIndex = 9
        '
        'Butsfpath
        '
        Me.Butsfpath.Image = My.Resources.Resources.openfile
        Me.Butsfpath.Location = New System.Drawing.Point(286, 93)
        Me.Butsfpath.Name = "Butsfpath"
        Me.Butsfpath.Size = New System.Drawing.Size(24, 24)
        Me.Butsfpath.TabIndex = 7
        '
        'TBsficon
        '
        Me.TBsficon.Location = New System.Drawing.Point(80, 122)
        Me.TBsficon.Name = "TBsficon"
        Me.TBsficon.Size = New System.Drawing.Size(200, 20)
        Me.TBsficon.TabIndex = 6
        '
        'TBsfpath
        '
        Me.TBsfpath.Location = New System.Drawing.Point(80, 95)
        Me.TBsfpath.Name = "TBsfpath"
        Me.TBsfpath.Size = New System.Drawing.Size(200, 20)
        Me.TBsfpath.TabIndex = 5
        '
        'TBsfinfo
        '
        Me.TBsfinfo.Location = New System.Drawing.Point(80, 47)
        Me.TBsfinfo.Name = "TBsfinfo"
        Me.TBsfinfo.Size = New System.Drawing.Size(200, 20)
        Me.TBsfinfo.TabIndex = 3
        '
        'TBsfname
        '
        Me.TBsfname.Location = New System.Drawing.Point(80, 21)
        Me.TBsfname.Name = "TBsfname"
        Me.TBsfname.Size = New System.Drawing.Size(200, 20)
        Me.TBsfname.TabIndex = 2
        '
        'Lbsf
        '
        Me.Lbsf.AutoSize = True
        Me.Lbsf.Location = New System.Drawing.Point(6, 24)
        Me.Lbsf.Name = "Lbsf"
        Me.Lbsf.Size = New System.Drawing.Size(85, 117)
        Me.Lbsf.TabIndex = 0
        Me.Lbsf.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mô tả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Đường dẫn đến " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bi" & _
            "ểu tượng"
        '
        'Lbiconsize
        '
        Me.Lbiconsize.AutoSize = True
        Me.Lbiconsize.Location = New System.Drawing.Point(13, 229)
        Me.Lbiconsize.Name = "Lbiconsize"
        Me.Lbiconsize.Size = New System.Drawing.Size(114, 13)
        Me.Lbiconsize.TabIndex = 68
        Me.Lbiconsize.Text = "Kích thước Biểu tượng"
        '
        'TrBsis
        '
        Me.TrBsis.AutoSize = False
        Me.TrBsis.BackColor = System.Drawing.SystemColors.Control
        Me.TrBsis.LargeChange = 1
        Me.TrBsis.Location = New System.Drawing.Point(4, 2)
        Me.TrBsis.Maximum = 7
        Me.TrBsis.Name = "TrBsis"
        Me.TrBsis.Size = New System.Drawing.Size(200, 20)
        Me.TrBsis.TabIndex = 69
        Me.TrBsis.TickStyle = System.Windows.Forms.TickStyle.None
        Me.TrBsis.Value = 1
        '
        'Lbsis
        '
        Me.Lbsis.AutoSize = True
        Me.Lbsis.Location = New System.Drawing.Point(205, 6)
        Me.Lbsis.Name = "Lbsis"
        Me.Lbsis.Size = New System.Drawing.Size(29, 13)
        Me.Lbsis.TabIndex = 70
        Me.Lbsis.Text = "(null)"
        '
        'CBlink
        '
        Me.CBlink.AutoSize = True
        Me.CBlink.Location = New System.Drawing.Point(9, 120)
        Me.CBlink.Name = "CBlink"
        Me.CBlink.Size = New System.Drawing.Size(271, 17)
        Me.CBlink.TabIndex = 67
        Me.CBlink.Text = "Không hiện ""Shortcut to"" trước các shortcut mới tạo"
        '
        'CBardrb
        '
        Me.CBardrb.AutoSize = True
        Me.CBardrb.Location = New System.Drawing.Point(9, 73)
        Me.CBardrb.Name = "CBardrb"
        Me.CBardrb.Size = New System.Drawing.Size(192, 17)
        Me.CBardrb.TabIndex = 77
        Me.CBardrb.Text = "Cho phép Xóa + Đổi tên Thùng rác"
        '
        'CBnd
        '
        Me.CBnd.AutoSize = True
        Me.CBnd.Location = New System.Drawing.Point(9, 3)
        Me.CBnd.Name = "CBnd"
        Me.CBnd.Size = New System.Drawing.Size(158, 17)
        Me.CBnd.TabIndex = 90
        Me.CBnd.Text = "Không dùng Bàn làm việc #"
        '
        'CBpdv
        '
        Me.CBpdv.AutoSize = True
        Me.CBpdv.Location = New System.Drawing.Point(9, 26)
        Me.CBpdv.Name = "CBpdv"
        Me.CBpdv.Size = New System.Drawing.Size(230, 17)
        Me.CBpdv.TabIndex = 88
        Me.CBpdv.Text = "Hiện phiên bản Windows trên Bàn làm việc"
        '
        'CBsit
        '
        Me.CBsit.AutoSize = True
        Me.CBsit.Location = New System.Drawing.Point(9, 50)
        Me.CBsit.Name = "CBsit"
        Me.CBsit.Size = New System.Drawing.Size(87, 17)
        Me.CBsit.TabIndex = 89
        Me.CBsit.Text = "Hiện ToolTip"
        '
        'LLbdeliconcache
        '
        Me.LLbdeliconcache.AutoSize = True
        Me.LLbdeliconcache.Image = My.Resources.Resources.Refresh
        Me.LLbdeliconcache.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbdeliconcache.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbdeliconcache.LinkColor = System.Drawing.Color.Black
        Me.LLbdeliconcache.Location = New System.Drawing.Point(13, 323)
        Me.LLbdeliconcache.Name = "LLbdeliconcache"
        Me.LLbdeliconcache.Size = New System.Drawing.Size(255, 13)
        Me.LLbdeliconcache.TabIndex = 91
        Me.LLbdeliconcache.TabStop = True
        Me.LLbdeliconcache.Text = "       Nếu Icon hiện sai , click để Rebuild Icon Cache"
        Me.LLbdeliconcache.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Butmci
        '
        Me.Butmci.Image = CType(resources.GetObject("Butmci.Image"), System.Drawing.Image)
        Me.Butmci.Location = New System.Drawing.Point(106, 0)
        Me.Butmci.Name = "Butmci"
        Me.Butmci.Size = New System.Drawing.Size(24, 24)
        Me.Butmci.TabIndex = 82
        '
        'Butsis
        '
        Me.Butsis.Image = CType(resources.GetObject("Butsis.Image"), System.Drawing.Image)
        Me.Butsis.Location = New System.Drawing.Point(256, 0)
        Me.Butsis.Name = "Butsis"
        Me.Butsis.Size = New System.Drawing.Size(24, 24)
        Me.Butsis.TabIndex = 75
        '
        'LLbrestorerecyclebin
        '
        Me.LLbrestorerecyclebin.AutoSize = True
        Me.LLbrestorerecyclebin.Image = My.Resources.Resources.OK
        Me.LLbrestorerecyclebin.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbrestorerecyclebin.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbrestorerecyclebin.LinkColor = System.Drawing.Color.Black
        Me.LLbrestorerecyclebin.Location = New System.Drawing.Point(26, 96)
        Me.LLbrestorerecyclebin.Name = "LLbrestorerecyclebin"
        Me.LLbrestorerecyclebin.Size = New System.Drawing.Size(170, 13)
        Me.LLbrestorerecyclebin.TabIndex = 93
        Me.LLbrestorerecyclebin.TabStop = True
        Me.LLbrestorerecyclebin.Text = "      Nếu lỡ xóa mất , bấm để lấy lại"
        Me.LLbrestorerecyclebin.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Cbrsa
        '
        Me.Cbrsa.AutoSize = True
        Me.Cbrsa.Location = New System.Drawing.Point(9, 143)
        Me.Cbrsa.Name = "Cbrsa"
        Me.Cbrsa.Size = New System.Drawing.Size(326, 17)
        Me.Cbrsa.TabIndex = 94
        Me.Cbrsa.Text = "Bỏ biểu tượng mũi tên ở góc dưới bên trái của của các Shortcut"
        '
        'Pn1
        '
        Me.Pn1.Controls.Add(Me.TrBsis)
        Me.Pn1.Controls.Add(Me.Butsis)
        Me.Pn1.Controls.Add(Me.Lbsis)
        Me.Pn1.Location = New System.Drawing.Point(133, 224)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(280, 24)
        Me.Pn1.TabIndex = 95
        '
        'Pn3
        '
        Me.Pn3.AutoSize = True
        Me.Pn3.Controls.Add(Me.NBmci)
        Me.Pn3.Controls.Add(Me.Butmci)
        Me.Pn3.Location = New System.Drawing.Point(203, 255)
        Me.Pn3.Name = "Pn3"
        Me.Pn3.Size = New System.Drawing.Size(133, 27)
        Me.Pn3.TabIndex = 97
        '
        'NBmci
        '
        Me.NBmci.AutoSize = True
        Me.NBmci.BackColor = System.Drawing.Color.Transparent
        Me.NBmci.Location = New System.Drawing.Point(0, 1)
        Me.NBmci.Name = "NBmci"
        Me.NBmci.Size = New System.Drawing.Size(100, 23)
        Me.NBmci.TabIndex = 83
        '
        'P1
        '
        Me.P1.Controls.Add(Me.Butorder)
        Me.P1.Controls.Add(Me.CbBorder)
        Me.P1.Controls.Add(Me.Lborder)
        Me.P1.Controls.Add(Me.CBnd)
        Me.P1.Controls.Add(Me.Pn3)
        Me.P1.Controls.Add(Me.CBardrb)
        Me.P1.Controls.Add(Me.CBlink)
        Me.P1.Controls.Add(Me.Pn1)
        Me.P1.Controls.Add(Me.Cbrsa)
        Me.P1.Controls.Add(Me.Lbiconsize)
        Me.P1.Controls.Add(Me.LLbrestorerecyclebin)
        Me.P1.Controls.Add(Me.Lbmci)
        Me.P1.Controls.Add(Me.CBsit)
        Me.P1.Controls.Add(Me.LLbappearance)
        Me.P1.Controls.Add(Me.LLbdeliconcache)
        Me.P1.Controls.Add(Me.CBpdv)
        Me.P1.Location = New System.Drawing.Point(0, 35)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(510, 462)
        Me.P1.TabIndex = 98
        '
        'Butorder
        '
        Me.Butorder.Image = CType(resources.GetObject("Butorder.Image"), System.Drawing.Image)
        Me.Butorder.Location = New System.Drawing.Point(480, 175)
        Me.Butorder.Name = "Butorder"
        Me.Butorder.Size = New System.Drawing.Size(24, 24)
        Me.Butorder.TabIndex = 100
        '
        'CbBorder
        '
        Me.CbBorder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBorder.FormattingEnabled = True
        Me.CbBorder.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "Cuối cùng"})
        Me.CbBorder.Location = New System.Drawing.Point(374, 177)
        Me.CbBorder.Name = "CbBorder"
        Me.CbBorder.Size = New System.Drawing.Size(100, 21)
        Me.CbBorder.TabIndex = 99
        '
        'Lborder
        '
        Me.Lborder.Location = New System.Drawing.Point(10, 172)
        Me.Lborder.Name = "Lborder"
        Me.Lborder.Size = New System.Drawing.Size(358, 30)
        Me.Lborder.TabIndex = 98
        Me.Lborder.Text = "Vị trí của biểu tượng 'My Documents' so với : My Computer , My Network Places , R" & _
            "ecycle Bin , Internet Explorer , các thư mục đặc biệt"
        '
        'LLbappearance
        '
        Me.LLbappearance.AutoSize = True
        Me.LLbappearance.Image = My.Resources.Resources.setting
        Me.LLbappearance.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbappearance.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbappearance.LinkColor = System.Drawing.Color.Black
        Me.LLbappearance.Location = New System.Drawing.Point(13, 294)
        Me.LLbappearance.Name = "LLbappearance"
        Me.LLbappearance.Size = New System.Drawing.Size(184, 13)
        Me.LLbappearance.TabIndex = 91
        Me.LLbappearance.TabStop = True
        Me.LLbappearance.Text = "       Display properties -> Appearance"
        Me.LLbappearance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'P2
        '
        Me.P2.Controls.Add(Me.GBsf1)
        Me.P2.Controls.Add(Me.GBsf)
        Me.P2.Location = New System.Drawing.Point(0, 35)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(510, 462)
        Me.P2.TabIndex = 99
        '
        'GBsf1
        '
        Me.GBsf1.Controls.Add(Me.TS)
        Me.GBsf1.Controls.Add(Me.TCsf)
        Me.GBsf1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GBsf1.Location = New System.Drawing.Point(0, 156)
        Me.GBsf1.Name = "GBsf1"
        Me.GBsf1.Size = New System.Drawing.Size(510, 306)
        Me.GBsf1.TabIndex = 80
        Me.GBsf1.TabStop = False
        Me.GBsf1.Text = "Những thư mục đặc biệt #"
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Butdel, Me.Butcopy, Me.Butpaste, Me.Buthelp, Me.Butcreatesc})
        Me.TS.Location = New System.Drawing.Point(3, 278)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(504, 25)
        Me.TS.TabIndex = 1
        '
        'Butdel
        '
        Me.Butdel.AutoSize = False
        Me.Butdel.Image = My.Resources.Resources.del
        Me.Butdel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butdel.Margin = New System.Windows.Forms.Padding(0)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(90, 22)
        Me.Butdel.Text = "Xóa"
        Me.Butdel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Butcopy
        '
        Me.Butcopy.AutoSize = False
        Me.Butcopy.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butcopy.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butcopy.Margin = New System.Windows.Forms.Padding(0)
        Me.Butcopy.Name = "Butcopy"
        Me.Butcopy.Size = New System.Drawing.Size(90, 22)
        Me.Butcopy.Text = "Sao chép"
        '
        'Butpaste
        '
        Me.Butpaste.AutoSize = False
        Me.Butpaste.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butpaste.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butpaste.Margin = New System.Windows.Forms.Padding(0)
        Me.Butpaste.Name = "Butpaste"
        Me.Butpaste.Size = New System.Drawing.Size(90, 22)
        Me.Butpaste.Text = "Dán"
        '
        'Buthelp
        '
        Me.Buthelp.AutoSize = False
        Me.Buthelp.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Buthelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Buthelp.Margin = New System.Windows.Forms.Padding(0)
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(90, 22)
        Me.Buthelp.Text = "!!!"
        '
        'Butcreatesc
        '
        Me.Butcreatesc.AutoSize = False
        Me.Butcreatesc.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.Butcreatesc.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butcreatesc.Margin = New System.Windows.Forms.Padding(0)
        Me.Butcreatesc.Name = "Butcreatesc"
        Me.Butcreatesc.Size = New System.Drawing.Size(120, 22)
        Me.Butcreatesc.Text = "Tạo lối tắt"
        '
        'TCsf
        '
        Me.TCsf.Controls.Add(Me.TPsf1)
        Me.TCsf.Controls.Add(Me.TPsf2)
        Me.TCsf.Controls.Add(Me.TPsf3)
        Me.TCsf.Controls.Add(Me.TP4)
        Me.TCsf.Dock = System.Windows.Forms.DockStyle.Top
        Me.TCsf.Location = New System.Drawing.Point(3, 16)
        Me.TCsf.Name = "TCsf"
        Me.TCsf.SelectedIndex = 0
        Me.TCsf.Size = New System.Drawing.Size(504, 259)
        Me.TCsf.TabIndex = 0
        '
        'TPsf1
        '
        Me.TPsf1.Controls.Add(Me.LV1)
        Me.TPsf1.Location = New System.Drawing.Point(4, 22)
        Me.TPsf1.Name = "TPsf1"
        Me.TPsf1.Padding = New System.Windows.Forms.Padding(3)
        Me.TPsf1.Size = New System.Drawing.Size(496, 233)
        Me.TPsf1.TabIndex = 0
        Me.TPsf1.Text = "Bàn làm việc #"
        Me.TPsf1.UseVisualStyleBackColor = True
        '
        'LV1
        '
        Me.LV1.CheckBoxes = True
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH1})
        Me.LV1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV1.FullRowSelect = True
        Me.LV1.HideSelection = False
        Me.LV1.LargeImageList = Me.IL
        Me.LV1.Location = New System.Drawing.Point(3, 3)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(490, 227)
        Me.LV1.TabIndex = 0
        Me.LV1.TileSize = New System.Drawing.Size(200, 32)
        Me.LV1.UseCompatibleStateImageBehavior = False
        '
        'CH1
        '
        Me.CH1.Text = "Tên"
        Me.CH1.Width = 266
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(32, 32)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'TPsf2
        '
        Me.TPsf2.Controls.Add(Me.LV2)
        Me.TPsf2.Location = New System.Drawing.Point(4, 22)
        Me.TPsf2.Name = "TPsf2"
        Me.TPsf2.Padding = New System.Windows.Forms.Padding(3)
        Me.TPsf2.Size = New System.Drawing.Size(496, 233)
        Me.TPsf2.TabIndex = 1
        Me.TPsf2.Text = "My Computer #"
        Me.TPsf2.UseVisualStyleBackColor = True
        '
        'LV2
        '
        Me.LV2.CheckBoxes = True
        Me.LV2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV2.FullRowSelect = True
        Me.LV2.HideSelection = False
        Me.LV2.LargeImageList = Me.IL
        Me.LV2.Location = New System.Drawing.Point(3, 3)
        Me.LV2.Name = "LV2"
        Me.LV2.Size = New System.Drawing.Size(490, 227)
        Me.LV2.TabIndex = 1
        Me.LV2.TileSize = New System.Drawing.Size(200, 32)
        Me.LV2.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Tên"
        Me.ColumnHeader1.Width = 266
        '
        'TPsf3
        '
        Me.TPsf3.Controls.Add(Me.LV3)
        Me.TPsf3.Location = New System.Drawing.Point(4, 22)
        Me.TPsf3.Name = "TPsf3"
        Me.TPsf3.Padding = New System.Windows.Forms.Padding(3)
        Me.TPsf3.Size = New System.Drawing.Size(496, 233)
        Me.TPsf3.TabIndex = 2
        Me.TPsf3.Text = "Panel điều khiển #"
        Me.TPsf3.UseVisualStyleBackColor = True
        '
        'LV3
        '
        Me.LV3.CheckBoxes = True
        Me.LV3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.LV3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV3.FullRowSelect = True
        Me.LV3.HideSelection = False
        Me.LV3.LargeImageList = Me.IL
        Me.LV3.Location = New System.Drawing.Point(3, 3)
        Me.LV3.Name = "LV3"
        Me.LV3.Size = New System.Drawing.Size(490, 227)
        Me.LV3.TabIndex = 1
        Me.LV3.TileSize = New System.Drawing.Size(200, 32)
        Me.LV3.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Tên"
        Me.ColumnHeader2.Width = 266
        '
        'TP4
        '
        Me.TP4.Controls.Add(Me.LV4)
        Me.TP4.Location = New System.Drawing.Point(4, 22)
        Me.TP4.Name = "TP4"
        Me.TP4.Padding = New System.Windows.Forms.Padding(3)
        Me.TP4.Size = New System.Drawing.Size(496, 233)
        Me.TP4.TabIndex = 3
        Me.TP4.Text = "Windows"
        Me.TP4.UseVisualStyleBackColor = True
        '
        'LV4
        '
        Me.LV4.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4})
        Me.LV4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV4.FullRowSelect = True
        Me.LV4.HideSelection = False
        Me.LV4.LargeImageList = Me.IL
        Me.LV4.Location = New System.Drawing.Point(3, 3)
        Me.LV4.Name = "LV4"
        Me.LV4.Size = New System.Drawing.Size(490, 227)
        Me.LV4.TabIndex = 2
        Me.LV4.TileSize = New System.Drawing.Size(200, 32)
        Me.LV4.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Tên"
        Me.ColumnHeader4.Width = 266
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Tên"
        Me.ColumnHeader3.Width = 266
        '
        'PanelDesktop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.P2)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelDesktop"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBsf.ResumeLayout(False)
        Me.GBsf.PerformLayout()
        Me.P3.ResumeLayout(False)
        Me.P3.PerformLayout()
        Me.GBsfvt.ResumeLayout(False)
        Me.GBsfvt.PerformLayout()
        CType(Me.TrBsis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pn1.ResumeLayout(False)
        Me.Pn1.PerformLayout()
        Me.Pn3.ResumeLayout(False)
        Me.Pn3.PerformLayout()
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        Me.P2.ResumeLayout(False)
        Me.GBsf1.ResumeLayout(False)
        Me.GBsf1.PerformLayout()
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.TCsf.ResumeLayout(False)
        Me.TPsf1.ResumeLayout(False)
        Me.TPsf2.ResumeLayout(False)
        Me.TPsf3.ResumeLayout(False)
        Me.TP4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Butmci As System.Windows.Forms.Button
    Friend WithEvents Lbmci As System.Windows.Forms.Label
    Friend WithEvents GBsf As System.Windows.Forms.GroupBox
    Friend WithEvents GBsfvt As System.Windows.Forms.GroupBox
    Friend WithEvents CBsfmc As System.Windows.Forms.CheckBox
    Friend WithEvents CBsfd As System.Windows.Forms.CheckBox
    Friend WithEvents Butsf As System.Windows.Forms.Button
    Friend WithEvents Butsficon As System.Windows.Forms.Button
    Friend WithEvents Butsfpath As System.Windows.Forms.Button
    Friend WithEvents TBsficon As System.Windows.Forms.TextBox
    Friend WithEvents TBsfpath As System.Windows.Forms.TextBox
    Friend WithEvents TBsfinfo As System.Windows.Forms.TextBox
    Friend WithEvents TBsfname As System.Windows.Forms.TextBox
    Friend WithEvents Lbsf As System.Windows.Forms.Label
    Friend WithEvents Lbiconsize As System.Windows.Forms.Label
    Friend WithEvents TrBsis As System.Windows.Forms.TrackBar
    Friend WithEvents Lbsis As System.Windows.Forms.Label
    Friend WithEvents Butsis As System.Windows.Forms.Button
    Friend WithEvents CBlink As System.Windows.Forms.CheckBox
    Friend WithEvents CBardrb As System.Windows.Forms.CheckBox
    Friend WithEvents CBnd As System.Windows.Forms.CheckBox
    Friend WithEvents CBpdv As System.Windows.Forms.CheckBox
    Friend WithEvents CBsit As System.Windows.Forms.CheckBox
    Friend WithEvents LLbdeliconcache As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbrestorerecyclebin As System.Windows.Forms.LinkLabel
    Friend WithEvents Cbrsa As System.Windows.Forms.CheckBox
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Pn3 As System.Windows.Forms.Panel
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents P2 As System.Windows.Forms.Panel
    Friend WithEvents GBsf1 As System.Windows.Forms.GroupBox
    Friend WithEvents TCsf As System.Windows.Forms.TabControl
    Friend WithEvents TPsf1 As System.Windows.Forms.TabPage
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents TPsf2 As System.Windows.Forms.TabPage
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents CH1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents LV2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CBsfcp As System.Windows.Forms.CheckBox
    Friend WithEvents TPsf3 As System.Windows.Forms.TabPage
    Friend WithEvents LV3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents P3 As System.Windows.Forms.Panel
    Friend WithEvents RBsf1 As System.Windows.Forms.RadioButton
    Friend WithEvents RBsf2 As System.Windows.Forms.RadioButton
    Friend WithEvents NBmci As WellaLor.NumberBox
    Friend WithEvents TP4 As System.Windows.Forms.TabPage
    Friend WithEvents LV4 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents TS As System.Windows.Forms.ToolStrip
    Friend WithEvents Butdel As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butcopy As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butpaste As System.Windows.Forms.ToolStripButton
    Friend WithEvents Buthelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents Butcreatesc As System.Windows.Forms.ToolStripButton
    Friend WithEvents LLbappearance As System.Windows.Forms.LinkLabel
    Friend WithEvents CbBorder As System.Windows.Forms.ComboBox
    Friend WithEvents Lborder As System.Windows.Forms.Label
    Friend WithEvents Butorder As System.Windows.Forms.Button
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog

End Class
End Namespace
