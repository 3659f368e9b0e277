<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class PanelLogon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelLogon))
        Me.CbBls = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lbls = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBlbg = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.GBwelcome = New System.Windows.Forms.GroupBox
        Me.CBswl2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LVuser = New CheckedListView
        Me.ch1 = New System.Windows.Forms.ColumnHeader
        Me.ch2 = New System.Windows.Forms.ColumnHeader
        Me.ch3 = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CBswl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBddlun = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBlt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBams = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.GBclassic = New System.Windows.Forms.GroupBox
        Me.ButLp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBsrui = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Lbclassic = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBlp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBwc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butwc = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBln = New System.Windows.Forms.GroupBox
        Me.ButLnt = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbln = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBlnc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButLnc = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBlnt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBaal = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBddn = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBiso = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBfal = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBdun = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBdp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lblbg = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButLbg = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButLbgSl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butls = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NUDalc = New System.Windows.Forms.NumericUpDown
        Me.LbAlc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Butaal = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBdp1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butalc = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.TBlt = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butltclean = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NUDmin2 = New System.Windows.Forms.NumericUpDown
        Me.NUDhour2 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lblttime = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDmin1 = New System.Windows.Forms.NumericUpDown
        Me.NUDhour1 = New System.Windows.Forms.NumericUpDown
        Me.Butltcancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBltto = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butltadd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBdate2 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CbBdate1 = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Butltok = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butltview = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBacc = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lbacc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lblt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TC = New MainTabControl
        Me.TPGeneral = New System.Windows.Forms.TabPage
        Me.ButAL = New System.Windows.Forms.TabPage
        Me.ButLT = New System.Windows.Forms.TabPage
        Me.BannerControl1 = New BannerControl
        Me.ContentPanel21 = New ContentPanel2
        Me.Lbal = New System.Windows.Forms.Label
        Me.Lb2 = New System.Windows.Forms.Label
        Me.Lbuser = New System.Windows.Forms.Label
        Me.GBwelcome.SuspendLayout()
        Me.GBclassic.SuspendLayout()
        Me.GBln.SuspendLayout()
        CType(Me.NUDalc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDmin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDhour2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDmin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDhour1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        Me.ButAL.SuspendLayout()
        Me.ButLT.SuspendLayout()
        CType(Me.BannerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CbBls
        '
        Me.BannerControl1.SetColSpan(Me.CbBls, 2)
        Me.BannerControl1.SetColumn(Me.CbBls, 1)
        Me.CbBls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBls.DropDownWidth = 150
        Me.CbBls.FormattingEnabled = False
        Me.CbBls.ItemHeight = 15
        Me.CbBls.Items.AddRange(New Object() {"Không hiện", "Bình thường", "Chi tiết"})
        Me.CbBls.Location = New System.Drawing.Point(246, 39)
        Me.CbBls.Name = "CbBls"
        Me.CbBls.Size = New System.Drawing.Size(150, 23)
        Me.CbBls.TabIndex = 74
        '
        'Lbls
        '
        Me.BannerControl1.SetColSpan(Me.Lbls, 2)
        Me.Lbls.Location = New System.Drawing.Point(6, 43)
        Me.Lbls.Name = "Lbls"
        Me.Lbls.Size = New System.Drawing.Size(234, 20)
        Me.Lbls.TabIndex = 73
        Me.Lbls.Text = "Thông tin hiện ra trong lúc Logon/Logoff"
        Me.Lbls.Values.ExtraText = ""
        Me.Lbls.Values.Image = Nothing
        Me.Lbls.Values.Text = "Thông tin hiện ra trong lúc Logon/Logoff"
        '
        'TBlbg
        '
        Me.TBlbg.AcceptsReturn = True
        Me.BannerControl1.SetColSpan(Me.TBlbg, 1)
        Me.BannerControl1.SetColumn(Me.TBlbg, 1)
        Me.TBlbg.Location = New System.Drawing.Point(158, 11)
        Me.TBlbg.Name = "TBlbg"
        Me.TBlbg.Size = New System.Drawing.Size(250, 22)
        Me.TBlbg.TabIndex = 67
        '
        'GBwelcome
        '
        Me.GBwelcome.Controls.Add(Me.CBswl)
        Me.GBwelcome.Controls.Add(Me.CBswl2)
        Me.GBwelcome.Controls.Add(Me.LVuser)
        Me.GBwelcome.Controls.Add(Me.Lbuser)
        Me.GBwelcome.Controls.Add(Me.CBddlun)
        Me.GBwelcome.Location = New System.Drawing.Point(6, 196)
        Me.GBwelcome.Name = "GBwelcome"
        Me.GBwelcome.Size = New System.Drawing.Size(550, 180)
        Me.GBwelcome.TabIndex = 76
        Me.GBwelcome.TabStop = False
        Me.GBwelcome.Text = "Welcome"
        '
        'CBswl2
        '
        Me.CBswl2.Checked = False
        Me.CBswl2.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBswl2.Location = New System.Drawing.Point(9, 39)
        Me.CBswl2.Name = "CBswl2"
        Me.CBswl2.Size = New System.Drawing.Size(191, 20)
        Me.CBswl2.TabIndex = 54
        Me.CBswl2.Text = "Hiện 'Tắt máy' trên Welcome 2"
        Me.CBswl2.Values.ExtraText = ""
        Me.CBswl2.Values.Image = Nothing
        Me.CBswl2.Values.Text = "Hiện 'Tắt máy' trên Welcome 2"
        '
        'LVuser
        '
        Me.LVuser.CheckBoxes = True
        Me.LVuser.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ch1, Me.ch2, Me.ch3})
        Me.LVuser.FullRowSelect = True
        Me.LVuser.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVuser.Location = New System.Drawing.Point(186, 60)
        Me.LVuser.MultiSelect = False
        Me.LVuser.Name = "LVuser"
        Me.LVuser.Size = New System.Drawing.Size(361, 114)
        Me.LVuser.SmallImageList = Me.ImageList1
        Me.LVuser.TabIndex = 53
        Me.LVuser.UseCompatibleStateImageBehavior = False
        Me.LVuser.View = System.Windows.Forms.View.Details
        '
        'ch1
        '
        Me.ch1.Text = "Tên tài khoản"
        Me.ch1.Width = 100
        '
        'ch2
        '
        Me.ch2.Text = "Tên đầy đủ"
        Me.ch2.Width = 140
        '
        'ch3
        '
        Me.ch3.Text = "Bị vô hiệu"
        Me.ch3.Width = 80
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CBswl
        '
        Me.CBswl.Checked = False
        Me.CBswl.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBswl.Location = New System.Drawing.Point(9, 19)
        Me.CBswl.Name = "CBswl"
        Me.CBswl.Size = New System.Drawing.Size(181, 20)
        Me.CBswl.TabIndex = 30
        Me.CBswl.Text = "Hiện 'Tắt máy' trên Welcome"
        Me.CBswl.Values.ExtraText = ""
        Me.CBswl.Values.Image = Nothing
        Me.CBswl.Values.Text = "Hiện 'Tắt máy' trên Welcome"
        '
        'CBddlun
        '
        Me.CBddlun.Checked = False
        Me.CBddlun.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBddlun.Location = New System.Drawing.Point(278, 19)
        Me.CBddlun.Name = "CBddlun"
        Me.CBddlun.Size = New System.Drawing.Size(231, 20)
        Me.CBddlun.TabIndex = 31
        Me.CBddlun.Text = "Không hiện tên người dùng cuối cùng"
        Me.CBddlun.Values.ExtraText = ""
        Me.CBddlun.Values.Image = Nothing
        Me.CBddlun.Values.Text = "Không hiện tên người dùng cuối cùng"
        '
        'CBlt
        '
        Me.CBlt.Checked = False
        Me.CBlt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBlt.Location = New System.Drawing.Point(12, 149)
        Me.CBlt.Name = "CBlt"
        Me.CBlt.Size = New System.Drawing.Size(163, 20)
        Me.CBlt.TabIndex = 47
        Me.CBlt.Text = "Dùng màn hình Welcome"
        Me.CBlt.Values.ExtraText = ""
        Me.CBlt.Values.Image = Nothing
        Me.CBlt.Values.Text = "Dùng màn hình Welcome"
        '
        'CBams
        '
        Me.CBams.Checked = False
        Me.CBams.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBams.Location = New System.Drawing.Point(12, 170)
        Me.CBams.Name = "CBams"
        Me.CBams.Size = New System.Drawing.Size(219, 20)
        Me.CBams.TabIndex = 48
        Me.CBams.Text = "Dùng "" Chuyển người dùng nhanh """
        Me.CBams.Values.ExtraText = ""
        Me.CBams.Values.Image = Nothing
        Me.CBams.Values.Text = "Dùng "" Chuyển người dùng nhanh """
        '
        'GBclassic
        '
        Me.GBclassic.Controls.Add(Me.ButLp)
        Me.GBclassic.Controls.Add(Me.CBsrui)
        Me.GBclassic.Controls.Add(Me.Lbclassic)
        Me.GBclassic.Controls.Add(Me.TBlp)
        Me.GBclassic.Controls.Add(Me.TBwc)
        Me.GBclassic.Controls.Add(Me.Butwc)
        Me.GBclassic.Location = New System.Drawing.Point(6, 382)
        Me.GBclassic.Name = "GBclassic"
        Me.GBclassic.Size = New System.Drawing.Size(550, 110)
        Me.GBclassic.TabIndex = 72
        Me.GBclassic.TabStop = False
        Me.GBclassic.Text = "Đăng nhập kiểu Window truyền thống"
        '
        'ButLp
        '
        Me.BannerControl1.SetColSpan(Me.ButLp, 4)
        Me.BannerControl1.SetColumn(Me.ButLp, 2)
        Me.BannerControl1.SetCommonText(Me.ButLp, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.ButLp, False)
        Me.ButLp.Location = New System.Drawing.Point(428, 48)
        Me.ButLp.Name = "ButLp"
        Me.ButLp.Size = New System.Drawing.Size(24, 24)
        Me.ButLp.TabIndex = 62
        Me.ButLp.Values.ExtraText = ""
        Me.ButLp.Values.Image = Nothing
        Me.ButLp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButLp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButLp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButLp.Values.Text = ""
        '
        'CBsrui
        '
        Me.CBsrui.Checked = False
        Me.CBsrui.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBsrui.Location = New System.Drawing.Point(6, 80)
        Me.CBsrui.Name = "CBsrui"
        Me.CBsrui.Size = New System.Drawing.Size(414, 20)
        Me.CBsrui.TabIndex = 61
        Me.CBsrui.Text = "Khi tắt máy , người dùng cần thông báo lý do ( được ghi vào Event log )"
        Me.CBsrui.Values.ExtraText = ""
        Me.CBsrui.Values.Image = Nothing
        Me.CBsrui.Values.Text = "Khi tắt máy , người dùng cần thông báo lý do ( được ghi vào Event log )"
        '
        'Lbclassic
        '
        Me.BannerControl1.SetColSpan(Me.Lbclassic, 4)
        Me.Lbclassic.Location = New System.Drawing.Point(4, 22)
        Me.Lbclassic.Name = "Lbclassic"
        Me.Lbclassic.Size = New System.Drawing.Size(62, 52)
        Me.Lbclassic.TabIndex = 60
        Me.Lbclassic.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        Me.Lbclassic.Values.ExtraText = ""
        Me.Lbclassic.Values.Image = Nothing
        Me.Lbclassic.Values.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        '
        'TBlp
        '
        Me.BannerControl1.SetColSpan(Me.TBlp, 4)
        Me.BannerControl1.SetColumn(Me.TBlp, 1)
        Me.TBlp.Location = New System.Drawing.Point(72, 49)
        Me.TBlp.Name = "TBlp"
        Me.TBlp.Size = New System.Drawing.Size(350, 22)
        Me.TBlp.TabIndex = 59
        '
        'TBwc
        '
        Me.BannerControl1.SetColSpan(Me.TBwc, 4)
        Me.BannerControl1.SetColumn(Me.TBwc, 1)
        Me.TBwc.Location = New System.Drawing.Point(72, 22)
        Me.TBwc.Name = "TBwc"
        Me.TBwc.Size = New System.Drawing.Size(350, 22)
        Me.TBwc.TabIndex = 54
        '
        'Butwc
        '
        Me.BannerControl1.SetColSpan(Me.Butwc, 4)
        Me.BannerControl1.SetColumn(Me.Butwc, 2)
        Me.BannerControl1.SetCommonText(Me.Butwc, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.Butwc, False)
        Me.Butwc.Location = New System.Drawing.Point(428, 21)
        Me.Butwc.Name = "Butwc"
        Me.Butwc.Size = New System.Drawing.Size(24, 24)
        Me.Butwc.TabIndex = 57
        Me.Butwc.Values.ExtraText = ""
        Me.Butwc.Values.Image = Nothing
        Me.Butwc.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butwc.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butwc.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butwc.Values.Text = ""
        '
        'GBln
        '
        Me.GBln.Controls.Add(Me.ButLnt)
        Me.GBln.Controls.Add(Me.Lbln)
        Me.GBln.Controls.Add(Me.TBlnc)
        Me.GBln.Controls.Add(Me.ButLnc)
        Me.GBln.Controls.Add(Me.TBlnt)
        Me.GBln.Location = New System.Drawing.Point(6, 68)
        Me.GBln.Name = "GBln"
        Me.GBln.Size = New System.Drawing.Size(550, 75)
        Me.GBln.TabIndex = 70
        Me.GBln.TabStop = False
        Me.GBln.Text = "Hiện hộp thoại thông báo trước khi đăng nhập"
        '
        'ButLnt
        '
        Me.BannerControl1.SetColSpan(Me.ButLnt, 3)
        Me.BannerControl1.SetColumn(Me.ButLnt, 2)
        Me.BannerControl1.SetCommonText(Me.ButLnt, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.ButLnt, False)
        Me.ButLnt.Location = New System.Drawing.Point(441, 45)
        Me.ButLnt.Name = "ButLnt"
        Me.ButLnt.Size = New System.Drawing.Size(24, 24)
        Me.ButLnt.TabIndex = 33
        Me.ButLnt.Values.ExtraText = ""
        Me.ButLnt.Values.Image = Nothing
        Me.ButLnt.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButLnt.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButLnt.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButLnt.Values.Text = ""
        '
        'Lbln
        '
        Me.BannerControl1.SetColSpan(Me.Lbln, 3)
        Me.Lbln.Location = New System.Drawing.Point(6, 17)
        Me.Lbln.Name = "Lbln"
        Me.Lbln.Size = New System.Drawing.Size(62, 52)
        Me.Lbln.TabIndex = 25
        Me.Lbln.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        Me.Lbln.Values.ExtraText = ""
        Me.Lbln.Values.Image = Nothing
        Me.Lbln.Values.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội dung"
        '
        'TBlnc
        '
        Me.BannerControl1.SetColSpan(Me.TBlnc, 3)
        Me.BannerControl1.SetColumn(Me.TBlnc, 1)
        Me.TBlnc.Location = New System.Drawing.Point(85, 19)
        Me.TBlnc.Name = "TBlnc"
        Me.TBlnc.Size = New System.Drawing.Size(350, 22)
        Me.TBlnc.TabIndex = 27
        '
        'ButLnc
        '
        Me.BannerControl1.SetColSpan(Me.ButLnc, 3)
        Me.BannerControl1.SetColumn(Me.ButLnc, 2)
        Me.BannerControl1.SetCommonText(Me.ButLnc, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.ButLnc, False)
        Me.ButLnc.Location = New System.Drawing.Point(441, 17)
        Me.ButLnc.Name = "ButLnc"
        Me.ButLnc.Size = New System.Drawing.Size(24, 24)
        Me.ButLnc.TabIndex = 32
        Me.ButLnc.Values.ExtraText = ""
        Me.ButLnc.Values.Image = Nothing
        Me.ButLnc.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButLnc.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButLnc.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButLnc.Values.Text = ""
        '
        'TBlnt
        '
        Me.BannerControl1.SetColSpan(Me.TBlnt, 3)
        Me.BannerControl1.SetColumn(Me.TBlnt, 1)
        Me.TBlnt.Location = New System.Drawing.Point(85, 47)
        Me.TBlnt.Name = "TBlnt"
        Me.TBlnt.Size = New System.Drawing.Size(350, 22)
        Me.TBlnt.TabIndex = 29
        '
        'CBaal
        '
        Me.CBaal.Checked = False
        Me.CBaal.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBaal.Location = New System.Drawing.Point(6, 6)
        Me.CBaal.Name = "CBaal"
        Me.CBaal.Size = New System.Drawing.Size(445, 20)
        Me.CBaal.TabIndex = 35
        Me.CBaal.Text = "Tự động đăng nhập , bạn cần chọn tên và mật khẩu , bấm nút để có tác dụng"
        Me.CBaal.Values.ExtraText = ""
        Me.CBaal.Values.Image = Nothing
        Me.CBaal.Values.Text = "Tự động đăng nhập , bạn cần chọn tên và mật khẩu , bấm nút để có tác dụng"
        '
        'TBddn
        '
        Me.BannerControl1.SetColSpan(Me.TBddn, 5)
        Me.BannerControl1.SetColumn(Me.TBddn, 1)
        Me.TBddn.Location = New System.Drawing.Point(90, 110)
        Me.TBddn.Name = "TBddn"
        Me.TBddn.Size = New System.Drawing.Size(150, 22)
        Me.TBddn.TabIndex = 46
        '
        'CBiso
        '
        Me.CBiso.Checked = False
        Me.CBiso.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBiso.Location = New System.Drawing.Point(5, 163)
        Me.CBiso.Name = "CBiso"
        Me.CBiso.Size = New System.Drawing.Size(213, 20)
        Me.CBiso.TabIndex = 41
        Me.CBiso.Text = "Không cho nhấn SHIFT để dừng lại"
        Me.CBiso.Values.ExtraText = ""
        Me.CBiso.Values.Image = Nothing
        Me.CBiso.Values.Text = "Không cho nhấn SHIFT để dừng lại"
        '
        'CBfal
        '
        Me.CBfal.Checked = False
        Me.CBfal.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBfal.Location = New System.Drawing.Point(5, 140)
        Me.CBfal.Name = "CBfal"
        Me.CBfal.Size = New System.Drawing.Size(248, 20)
        Me.CBfal.TabIndex = 40
        Me.CBfal.Text = "Bắt buộc người dùng tự động đăng nhập"
        Me.CBfal.Values.ExtraText = ""
        Me.CBfal.Values.Image = Nothing
        Me.CBfal.Values.Text = "Bắt buộc người dùng tự động đăng nhập"
        '
        'TBdun
        '
        Me.BannerControl1.SetColSpan(Me.TBdun, 5)
        Me.BannerControl1.SetColumn(Me.TBdun, 1)
        Me.TBdun.Location = New System.Drawing.Point(90, 32)
        Me.TBdun.Name = "TBdun"
        Me.TBdun.Size = New System.Drawing.Size(150, 22)
        Me.TBdun.TabIndex = 38
        '
        'TBdp
        '
        Me.BannerControl1.SetColSpan(Me.TBdp, 5)
        Me.BannerControl1.SetColumn(Me.TBdp, 1)
        Me.TBdp.Location = New System.Drawing.Point(90, 58)
        Me.TBdp.Name = "TBdp"
        Me.TBdp.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBdp.Size = New System.Drawing.Size(150, 22)
        Me.TBdp.TabIndex = 39
        '
        'Lblbg
        '
        Me.BannerControl1.SetColSpan(Me.Lblbg, 1)
        Me.Lblbg.Location = New System.Drawing.Point(6, 13)
        Me.Lblbg.Name = "Lblbg"
        Me.Lblbg.Size = New System.Drawing.Size(146, 20)
        Me.Lblbg.TabIndex = 66
        Me.Lblbg.Text = "Ảnh nền trước khi Logon"
        Me.Lblbg.Values.ExtraText = ""
        Me.Lblbg.Values.Image = Nothing
        Me.Lblbg.Values.Text = "Ảnh nền trước khi Logon"
        '
        'ButLbg
        '
        Me.BannerControl1.SetColSpan(Me.ButLbg, 1)
        Me.BannerControl1.SetColumn(Me.ButLbg, 3)
        Me.BannerControl1.SetCommonText(Me.ButLbg, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.ButLbg, False)
        Me.ButLbg.Location = New System.Drawing.Point(446, 9)
        Me.ButLbg.Name = "ButLbg"
        Me.ButLbg.Size = New System.Drawing.Size(24, 24)
        Me.ButLbg.TabIndex = 71
        Me.ButLbg.Values.ExtraText = ""
        Me.ButLbg.Values.Image = Nothing
        Me.ButLbg.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButLbg.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButLbg.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButLbg.Values.Text = ""
        '
        'ButLbgSl
        '
        Me.BannerControl1.SetColSpan(Me.ButLbgSl, 1)
        Me.BannerControl1.SetColumn(Me.ButLbgSl, 2)
        Me.BannerControl1.SetCommonText(Me.ButLbgSl, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetEnabled(Me.ButLbgSl, False)
        Me.ButLbgSl.Location = New System.Drawing.Point(415, 10)
        Me.ButLbgSl.Name = "ButLbgSl"
        Me.ButLbgSl.Size = New System.Drawing.Size(24, 24)
        Me.ButLbgSl.TabIndex = 68
        Me.ButLbgSl.Values.ExtraText = ""
        Me.ButLbgSl.Values.Image = Nothing
        Me.ButLbgSl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButLbgSl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButLbgSl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButLbgSl.Values.Text = ""
        '
        'Butls
        '
        Me.BannerControl1.SetColSpan(Me.Butls, 2)
        Me.BannerControl1.SetColumn(Me.Butls, 2)
        Me.BannerControl1.SetCommonText(Me.Butls, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.Butls, False)
        Me.Butls.Location = New System.Drawing.Point(402, 38)
        Me.Butls.Name = "Butls"
        Me.Butls.Size = New System.Drawing.Size(24, 24)
        Me.Butls.TabIndex = 75
        Me.Butls.Values.ExtraText = ""
        Me.Butls.Values.Image = Nothing
        Me.Butls.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butls.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butls.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butls.Values.Text = ""
        '
        'NUDalc
        '
        Me.BannerControl1.SetColSpan(Me.NUDalc, 6)
        Me.BannerControl1.SetColumn(Me.NUDalc, 1)
        Me.NUDalc.Location = New System.Drawing.Point(337, 187)
        Me.NUDalc.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.NUDalc.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NUDalc.Name = "NUDalc"
        Me.NUDalc.Size = New System.Drawing.Size(75, 20)
        Me.NUDalc.TabIndex = 52
        Me.NUDalc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbAlc
        '
        Me.BannerControl1.SetColSpan(Me.LbAlc, 6)
        Me.LbAlc.Location = New System.Drawing.Point(3, 187)
        Me.LbAlc.Name = "LbAlc"
        Me.LbAlc.Size = New System.Drawing.Size(328, 20)
        Me.LbAlc.TabIndex = 51
        Me.LbAlc.Text = "Giới hạn số lần tự động đăng nhập ( -1 = không giới hạn )"
        Me.LbAlc.Values.ExtraText = ""
        Me.LbAlc.Values.Image = Nothing
        Me.LbAlc.Values.Text = "Giới hạn số lần tự động đăng nhập ( -1 = không giới hạn )"
        '
        'Butaal
        '
        Me.BannerControl1.SetColSpan(Me.Butaal, 5)
        Me.BannerControl1.SetColumn(Me.Butaal, 2)
        Me.BannerControl1.SetCommonText(Me.Butaal, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.Butaal, False)
        Me.Butaal.Location = New System.Drawing.Point(246, 67)
        Me.Butaal.Name = "Butaal"
        Me.Butaal.Size = New System.Drawing.Size(24, 24)
        Me.Butaal.TabIndex = 43
        Me.Butaal.Values.ExtraText = ""
        Me.Butaal.Values.Image = Nothing
        Me.Butaal.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butaal.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butaal.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butaal.Values.Text = ""
        '
        'TBdp1
        '
        Me.BannerControl1.SetColSpan(Me.TBdp1, 5)
        Me.BannerControl1.SetColumn(Me.TBdp1, 1)
        Me.TBdp1.Location = New System.Drawing.Point(90, 84)
        Me.TBdp1.Name = "TBdp1"
        Me.TBdp1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBdp1.Size = New System.Drawing.Size(150, 22)
        Me.TBdp1.TabIndex = 47
        '
        'Butalc
        '
        Me.BannerControl1.SetColSpan(Me.Butalc, 6)
        Me.BannerControl1.SetColumn(Me.Butalc, 2)
        Me.BannerControl1.SetCommonText(Me.Butalc, ResourceKeys.CommonText.Apply)
        Me.BannerControl1.SetEnabled(Me.Butalc, False)
        Me.Butalc.Location = New System.Drawing.Point(418, 185)
        Me.Butalc.Name = "Butalc"
        Me.Butalc.Size = New System.Drawing.Size(24, 24)
        Me.Butalc.TabIndex = 45
        Me.Butalc.Values.ExtraText = ""
        Me.Butalc.Values.Image = Nothing
        Me.Butalc.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butalc.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butalc.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butalc.Values.Text = ""
        '
        'TBlt
        '
        Me.TBlt.BackColor = System.Drawing.SystemColors.Window
        Me.TBlt.Location = New System.Drawing.Point(75, 276)
        Me.TBlt.Multiline = True
        Me.TBlt.Name = "TBlt"
        Me.TBlt.ReadOnly = True
        Me.TBlt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBlt.Size = New System.Drawing.Size(300, 150)
        Me.TBlt.TabIndex = 17
        '
        'Butltclean
        '
        Me.BannerControl1.SetCommonText(Me.Butltclean, ResourceKeys.CommonText.ClearList)
        Me.BannerControl1.SetEnabled(Me.Butltclean, False)
        Me.Butltclean.Location = New System.Drawing.Point(225, 247)
        Me.Butltclean.Name = "Butltclean"
        Me.Butltclean.Size = New System.Drawing.Size(125, 24)
        Me.Butltclean.TabIndex = 16
        Me.Butltclean.Text = "Xóa list"
        Me.Butltclean.Values.ExtraText = ""
        Me.Butltclean.Values.Image = Nothing
        Me.Butltclean.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butltclean.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butltclean.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butltclean.Values.Text = "Xóa list"
        '
        'NUDmin2
        '
        Me.NUDmin2.Location = New System.Drawing.Point(165, 212)
        Me.NUDmin2.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUDmin2.Name = "NUDmin2"
        Me.NUDmin2.Size = New System.Drawing.Size(50, 20)
        Me.NUDmin2.TabIndex = 15
        Me.NUDmin2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDhour2
        '
        Me.NUDhour2.Location = New System.Drawing.Point(165, 186)
        Me.NUDhour2.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NUDhour2.Name = "NUDhour2"
        Me.NUDhour2.Size = New System.Drawing.Size(50, 20)
        Me.NUDhour2.TabIndex = 14
        Me.NUDhour2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDhour2.Value = New Decimal(New Integer() {23, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(131, 200)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 20)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "----->"
        Me.Label2.Values.ExtraText = ""
        Me.Label2.Values.Image = Nothing
        Me.Label2.Values.Text = "----->"
        '
        'Lblttime
        '
        Me.Lblttime.Location = New System.Drawing.Point(25, 164)
        Me.Lblttime.Name = "Lblttime"
        Me.Lblttime.Size = New System.Drawing.Size(39, 84)
        Me.Lblttime.TabIndex = 12
        Me.Lblttime.Text = "Ngày" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Giờ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Phút"
        Me.Lblttime.Values.ExtraText = ""
        Me.Lblttime.Values.Image = Nothing
        Me.Lblttime.Values.Text = "Ngày" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Giờ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Phút"
        '
        'NUDmin1
        '
        Me.NUDmin1.Location = New System.Drawing.Point(75, 212)
        Me.NUDmin1.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.NUDmin1.Name = "NUDmin1"
        Me.NUDmin1.Size = New System.Drawing.Size(50, 20)
        Me.NUDmin1.TabIndex = 11
        Me.NUDmin1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDhour1
        '
        Me.NUDhour1.Location = New System.Drawing.Point(75, 186)
        Me.NUDhour1.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.NUDhour1.Name = "NUDhour1"
        Me.NUDhour1.Size = New System.Drawing.Size(50, 20)
        Me.NUDhour1.TabIndex = 10
        Me.NUDhour1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Butltcancel
        '
        Me.BannerControl1.SetCommonText(Me.Butltcancel, ResourceKeys.CommonText.Cancel)
        Me.Butltcancel.Location = New System.Drawing.Point(240, 112)
        Me.Butltcancel.Name = "Butltcancel"
        Me.Butltcancel.Size = New System.Drawing.Size(100, 24)
        Me.Butltcancel.TabIndex = 9
        Me.Butltcancel.Text = "Hủy bỏ"
        Me.Butltcancel.Values.ExtraText = ""
        Me.Butltcancel.Values.Image = Nothing
        Me.Butltcancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butltcancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butltcancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butltcancel.Values.Text = "Hủy bỏ"
        '
        'CBltto
        '
        Me.CBltto.Checked = False
        Me.CBltto.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBltto.Location = New System.Drawing.Point(206, 160)
        Me.CBltto.Name = "CBltto"
        Me.CBltto.Size = New System.Drawing.Size(52, 20)
        Me.CBltto.TabIndex = 8
        Me.CBltto.Text = "---->"
        Me.CBltto.Values.ExtraText = ""
        Me.CBltto.Values.Image = Nothing
        Me.CBltto.Values.Text = "---->"
        '
        'Butltadd
        '
        Me.BannerControl1.SetCommonText(Me.Butltadd, ResourceKeys.CommonText.Add)
        Me.BannerControl1.SetEnabled(Me.Butltadd, False)
        Me.Butltadd.Location = New System.Drawing.Point(94, 247)
        Me.Butltadd.Name = "Butltadd"
        Me.Butltadd.Size = New System.Drawing.Size(125, 24)
        Me.Butltadd.TabIndex = 7
        Me.Butltadd.Text = "Thêm vào list"
        Me.Butltadd.Values.ExtraText = ""
        Me.Butltadd.Values.Image = Nothing
        Me.Butltadd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butltadd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butltadd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butltadd.Values.Text = "Thêm vào list"
        '
        'CbBdate2
        '
        Me.CbBdate2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBdate2.DropDownWidth = 121
        Me.CbBdate2.FormattingEnabled = False
        Me.CbBdate2.ItemHeight = 15
        Me.CbBdate2.Items.AddRange(New Object() {"Thứ hai", "Thứ ba", "Thứ tư", "Thứ năm", "Thứ sáu", "Thứ bảy", "Chủ nhật"})
        Me.CbBdate2.Location = New System.Drawing.Point(255, 157)
        Me.CbBdate2.Name = "CbBdate2"
        Me.CbBdate2.Size = New System.Drawing.Size(121, 23)
        Me.CbBdate2.TabIndex = 6
        '
        'CbBdate1
        '
        Me.CbBdate1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBdate1.DropDownWidth = 121
        Me.CbBdate1.FormattingEnabled = False
        Me.CbBdate1.ItemHeight = 15
        Me.CbBdate1.Items.AddRange(New Object() {"Thứ hai", "Thứ ba", "Thứ tư", "Thứ năm", "Thứ sáu", "Thứ bảy", "Chủ nhật"})
        Me.CbBdate1.Location = New System.Drawing.Point(75, 157)
        Me.CbBdate1.Name = "CbBdate1"
        Me.CbBdate1.Size = New System.Drawing.Size(121, 23)
        Me.CbBdate1.TabIndex = 5
        '
        'Butltok
        '
        Me.BannerControl1.SetCommonText(Me.Butltok, ResourceKeys.CommonText.Apply)
        Me.Butltok.Location = New System.Drawing.Point(134, 112)
        Me.Butltok.Name = "Butltok"
        Me.Butltok.Size = New System.Drawing.Size(100, 24)
        Me.Butltok.TabIndex = 4
        Me.Butltok.Text = "Chấp nhận"
        Me.Butltok.Values.ExtraText = ""
        Me.Butltok.Values.Image = Nothing
        Me.Butltok.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butltok.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butltok.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butltok.Values.Text = "Chấp nhận"
        '
        'Butltview
        '
        Me.BannerControl1.SetCommonText(Me.Butltview, ResourceKeys.CommonText.View)
        Me.Butltview.Location = New System.Drawing.Point(28, 112)
        Me.Butltview.Name = "Butltview"
        Me.Butltview.Size = New System.Drawing.Size(100, 24)
        Me.Butltview.TabIndex = 3
        Me.Butltview.Text = "Xem"
        Me.Butltview.Values.ExtraText = ""
        Me.Butltview.Values.Image = Nothing
        Me.Butltview.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butltview.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butltview.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butltview.Values.Text = "Xem"
        '
        'CbBacc
        '
        Me.BannerControl1.SetColSpan(Me.CbBacc, 7)
        Me.BannerControl1.SetColumn(Me.CbBacc, 1)
        Me.CbBacc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBacc.DropDownWidth = 150
        Me.CbBacc.FormattingEnabled = False
        Me.CbBacc.ItemHeight = 15
        Me.CbBacc.Location = New System.Drawing.Point(104, 85)
        Me.CbBacc.Name = "CbBacc"
        Me.CbBacc.Size = New System.Drawing.Size(150, 23)
        Me.CbBacc.TabIndex = 2
        '
        'Lbacc
        '
        Me.BannerControl1.SetColSpan(Me.Lbacc, 7)
        Me.Lbacc.Location = New System.Drawing.Point(25, 88)
        Me.Lbacc.Name = "Lbacc"
        Me.Lbacc.Size = New System.Drawing.Size(84, 20)
        Me.Lbacc.TabIndex = 1
        Me.Lbacc.Text = "Tên tài khoản"
        Me.Lbacc.Values.ExtraText = ""
        Me.Lbacc.Values.Image = Nothing
        Me.Lbacc.Values.Text = "Tên tài khoản"
        '
        'Lblt
        '
        Me.Lblt.Location = New System.Drawing.Point(6, 3)
        Me.Lblt.Name = "Lblt"
        Me.Lblt.Size = New System.Drawing.Size(698, 52)
        Me.Lblt.TabIndex = 0
        Me.Lblt.Text = resources.GetString("Lblt.Text")
        Me.Lblt.Values.ExtraText = ""
        Me.Lblt.Values.Image = Nothing
        Me.Lblt.Values.Text = resources.GetString("Lblt.Values.Text")
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPGeneral)
        Me.TC.Controls.Add(Me.ButAL)
        Me.TC.Controls.Add(Me.ButLT)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 82
        '
        'TPGeneral
        '
        Me.BannerControl1.SetCommonText(Me.TPGeneral, ResourceKeys.CommonText.General)
        Me.TPGeneral.Controls.Add(Me.ButLbg)
        Me.TPGeneral.Controls.Add(Me.GBclassic)
        Me.TPGeneral.Controls.Add(Me.GBln)
        Me.TPGeneral.Controls.Add(Me.Lbls)
        Me.TPGeneral.Controls.Add(Me.CBlt)
        Me.TPGeneral.Controls.Add(Me.GBwelcome)
        Me.TPGeneral.Controls.Add(Me.TBlbg)
        Me.TPGeneral.Controls.Add(Me.Lblbg)
        Me.TPGeneral.Controls.Add(Me.CBams)
        Me.TPGeneral.Controls.Add(Me.CbBls)
        Me.TPGeneral.Controls.Add(Me.Butls)
        Me.TPGeneral.Controls.Add(Me.ButLbgSl)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 28)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.TPGeneral.Size = New System.Drawing.Size(567, 498)
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "Chung"
        Me.TPGeneral.UseVisualStyleBackColor = True
        '
        'ButAL
        '
        Me.ButAL.Controls.Add(Me.CBiso)
        Me.ButAL.Controls.Add(Me.Lbal)
        Me.ButAL.Controls.Add(Me.CBaal)
        Me.ButAL.Controls.Add(Me.TBdp1)
        Me.ButAL.Controls.Add(Me.Butaal)
        Me.ButAL.Controls.Add(Me.NUDalc)
        Me.ButAL.Controls.Add(Me.TBdun)
        Me.ButAL.Controls.Add(Me.TBdp)
        Me.ButAL.Controls.Add(Me.TBddn)
        Me.ButAL.Controls.Add(Me.LbAlc)
        Me.ButAL.Controls.Add(Me.Lb2)
        Me.ButAL.Controls.Add(Me.CBfal)
        Me.ButAL.Controls.Add(Me.Butalc)
        Me.ButAL.Location = New System.Drawing.Point(4, 28)
        Me.ButAL.Name = "ButAL"
        Me.ButAL.Padding = New System.Windows.Forms.Padding(3)
        Me.ButAL.Size = New System.Drawing.Size(567, 498)
        Me.ButAL.TabIndex = 1
        Me.ButAL.Text = "Tự động đăng nhập"
        Me.ButAL.UseVisualStyleBackColor = True
        '
        'ButLT
        '
        Me.ButLT.Controls.Add(Me.TBlt)
        Me.ButLT.Controls.Add(Me.CBltto)
        Me.ButLT.Controls.Add(Me.Butltclean)
        Me.ButLT.Controls.Add(Me.NUDmin1)
        Me.ButLT.Controls.Add(Me.NUDmin2)
        Me.ButLT.Controls.Add(Me.Butltcancel)
        Me.ButLT.Controls.Add(Me.NUDhour2)
        Me.ButLT.Controls.Add(Me.Butltview)
        Me.ButLT.Controls.Add(Me.Label2)
        Me.ButLT.Controls.Add(Me.NUDhour1)
        Me.ButLT.Controls.Add(Me.Lblttime)
        Me.ButLT.Controls.Add(Me.CbBdate1)
        Me.ButLT.Controls.Add(Me.CbBacc)
        Me.ButLT.Controls.Add(Me.CbBdate2)
        Me.ButLT.Controls.Add(Me.Butltok)
        Me.ButLT.Controls.Add(Me.Butltadd)
        Me.ButLT.Controls.Add(Me.Lbacc)
        Me.ButLT.Controls.Add(Me.Lblt)
        Me.ButLT.Location = New System.Drawing.Point(4, 28)
        Me.ButLT.Name = "ButLT"
        Me.ButLT.Padding = New System.Windows.Forms.Padding(3)
        Me.ButLT.Size = New System.Drawing.Size(567, 498)
        Me.ButLT.TabIndex = 2
        Me.ButLT.Text = "Thời gian đăng nhập"
        Me.ButLT.UseVisualStyleBackColor = True
        '
        'Lbal
        '
        Me.BannerControl1.SetColSpan(Me.Lbal, 5)
        Me.Lbal.AutoSize = True
        Me.Lbal.Location = New System.Drawing.Point(6, 35)
        Me.Lbal.Name = "Lbal"
        Me.Lbal.Size = New System.Drawing.Size(81, 91)
        Me.Lbal.TabIndex = 53
        Me.Lbal.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mật khẩu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gõ lại mật khẩu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Domain Name"
        '
        'Lb2
        '
        Me.Lb2.Location = New System.Drawing.Point(6, 225)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(555, 75)
        Me.Lb2.TabIndex = 54
        Me.Lb2.Text = resources.GetString("Lb2.Text")
        '
        'Lbuser
        '
        Me.Lbuser.Location = New System.Drawing.Point(6, 62)
        Me.Lbuser.Name = "Lbuser"
        Me.Lbuser.Size = New System.Drawing.Size(174, 112)
        Me.Lbuser.TabIndex = 55
        Me.Lbuser.Text = "Bỏ dấu để không hiện tài khoản người dùng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu không có tài" & _
            " khoản của bạn trên Welcome , bạn phải ấn giữ CTRL+ALT và ấn DEL 2 lần để có thể " & _
            "gõ tên"
        '
        'PanelLogon
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelLogon"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.GBwelcome.ResumeLayout(False)
        Me.GBwelcome.PerformLayout()
        Me.GBclassic.ResumeLayout(False)
        Me.GBclassic.PerformLayout()
        Me.GBln.ResumeLayout(False)
        Me.GBln.PerformLayout()
        CType(Me.NUDalc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDmin2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDhour2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDmin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDhour1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.TPGeneral.PerformLayout()
        Me.ButAL.ResumeLayout(False)
        Me.ButAL.PerformLayout()
        Me.ButLT.ResumeLayout(False)
        Me.ButLT.PerformLayout()
        CType(Me.BannerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents CbBls As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Lbls As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBlbg As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents GBwelcome As System.Windows.Forms.GroupBox
    Private WithEvents CBswl2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LVuser As CheckedListView
    Private WithEvents ch1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ch2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ch3 As System.Windows.Forms.ColumnHeader
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents CBswl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBddlun As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBlt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBams As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents GBclassic As System.Windows.Forms.GroupBox
    Private WithEvents ButLp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBsrui As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Lbclassic As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBlp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBwc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butwc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents GBln As System.Windows.Forms.GroupBox
    Private WithEvents ButLnt As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Lbln As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBlnc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButLnc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBlnt As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBaal As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBddn As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBiso As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBfal As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBdun As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBdp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lblbg As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ButLbg As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButLbgSl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butls As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDalc As System.Windows.Forms.NumericUpDown
    Private WithEvents LbAlc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Butaal As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBdp1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butalc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents TBlt As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butltclean As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDmin2 As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDhour2 As System.Windows.Forms.NumericUpDown
    Private WithEvents Label2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lblttime As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDmin1 As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDhour1 As System.Windows.Forms.NumericUpDown
    Private WithEvents Butltcancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBltto As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Butltadd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBdate2 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CbBdate1 As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Butltok As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butltview As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBacc As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Lbacc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lblt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TC As MainTabControl
    Private WithEvents TPGeneral As System.Windows.Forms.TabPage
    Private WithEvents ButAL As System.Windows.Forms.TabPage
    Private WithEvents ButLT As System.Windows.Forms.TabPage
    Private WithEvents BannerControl1 As BannerControl
    Private WithEvents ContentPanel21 As ContentPanel2
    Private WithEvents Lbal As System.Windows.Forms.Label
    Private WithEvents Lb2 As System.Windows.Forms.Label
    Private WithEvents Lbuser As System.Windows.Forms.Label

End Class
