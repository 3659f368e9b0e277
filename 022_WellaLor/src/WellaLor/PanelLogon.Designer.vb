Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelLogon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelLogon))
        Me.Butls = New System.Windows.Forms.Button
        Me.CbBls = New System.Windows.Forms.ComboBox
        Me.Lbls = New System.Windows.Forms.Label
        Me.Butoklbg = New System.Windows.Forms.Button
        Me.Butsllbg = New System.Windows.Forms.Button
        Me.TBlbg = New System.Windows.Forms.TextBox
        Me.GBwelcome = New System.Windows.Forms.GroupBox
        Me.Lb1 = New System.Windows.Forms.Label
        Me.CBuser = New System.Windows.Forms.CheckBox
        Me.CBguest = New System.Windows.Forms.CheckBox
        Me.CBadmin = New System.Windows.Forms.CheckBox
        Me.CBlt = New System.Windows.Forms.CheckBox
        Me.CBswl = New System.Windows.Forms.CheckBox
        Me.CBddlun = New System.Windows.Forms.CheckBox
        Me.CBams = New System.Windows.Forms.CheckBox
        Me.GBclassiclogon = New System.Windows.Forms.GroupBox
        Me.Lbclassic = New System.Windows.Forms.Label
        Me.TBlp = New System.Windows.Forms.TextBox
        Me.TBwc = New System.Windows.Forms.TextBox
        Me.Butwc = New System.Windows.Forms.Button
        Me.GBln = New System.Windows.Forms.GroupBox
        Me.Lbln = New System.Windows.Forms.Label
        Me.TBlnc = New System.Windows.Forms.TextBox
        Me.Butsln = New System.Windows.Forms.Button
        Me.TBlnt = New System.Windows.Forms.TextBox
        Me.CBaal = New System.Windows.Forms.CheckBox
        Me.TBddn = New System.Windows.Forms.TextBox
        Me.Butalc = New System.Windows.Forms.Button
        Me.Butaal = New System.Windows.Forms.Button
        Me.CBalc = New System.Windows.Forms.CheckBox
        Me.Lbal = New System.Windows.Forms.Label
        Me.CBiso = New System.Windows.Forms.CheckBox
        Me.CBfal = New System.Windows.Forms.CheckBox
        Me.TBdun = New System.Windows.Forms.TextBox
        Me.TBdp = New System.Windows.Forms.TextBox
        Me.Lblbg = New System.Windows.Forms.Label
        Me.Pn1 = New System.Windows.Forms.Panel
        Me.Pn2 = New System.Windows.Forms.Panel
        Me.P2 = New System.Windows.Forms.Panel
        Me.NBalc = New WellaLor.NumberBox
        Me.Pn3 = New System.Windows.Forms.Panel
        Me.TBdp1 = New System.Windows.Forms.TextBox
        Me.Lb2 = New System.Windows.Forms.Label
        Me.P1 = New System.Windows.Forms.Panel
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.GBwelcome.SuspendLayout()
        Me.GBclassiclogon.SuspendLayout()
        Me.GBln.SuspendLayout()
        Me.Pn1.SuspendLayout()
        Me.Pn2.SuspendLayout()
        Me.P2.SuspendLayout()
        Me.Pn3.SuspendLayout()
        Me.P1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Butls
        '
        Me.Butls.Image = CType(resources.GetObject("Butls.Image"), System.Drawing.Image)
        Me.Butls.Location = New System.Drawing.Point(156, 0)
        Me.Butls.Name = "Butls"
        Me.Butls.Size = New System.Drawing.Size(24, 24)
        Me.Butls.TabIndex = 75
        '
        'CbBls
        '
        Me.CbBls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBls.FormattingEnabled = True
        Me.CbBls.Items.AddRange(New Object() {"Không hiện", "Bình thường", "Chi tiết"})
        Me.CbBls.Location = New System.Drawing.Point(0, 2)
        Me.CbBls.Name = "CbBls"
        Me.CbBls.Size = New System.Drawing.Size(150, 21)
        Me.CbBls.TabIndex = 74
        '
        'Lbls
        '
        Me.Lbls.AutoSize = True
        Me.Lbls.Location = New System.Drawing.Point(6, 40)
        Me.Lbls.Name = "Lbls"
        Me.Lbls.Size = New System.Drawing.Size(199, 13)
        Me.Lbls.TabIndex = 73
        Me.Lbls.Text = "Thông tin hiện ra trong lúc Logon/Logoff"
        '
        'Butoklbg
        '
        Me.Butoklbg.Image = CType(resources.GetObject("Butoklbg.Image"), System.Drawing.Image)
        Me.Butoklbg.Location = New System.Drawing.Point(290, 0)
        Me.Butoklbg.Name = "Butoklbg"
        Me.Butoklbg.Size = New System.Drawing.Size(24, 24)
        Me.Butoklbg.TabIndex = 71
        '
        'Butsllbg
        '
        Me.Butsllbg.Image = My.Resources.Resources.openfile
        Me.Butsllbg.Location = New System.Drawing.Point(259, 1)
        Me.Butsllbg.Name = "Butsllbg"
        Me.Butsllbg.Size = New System.Drawing.Size(25, 23)
        Me.Butsllbg.TabIndex = 68
        '
        'TBlbg
        '
        Me.TBlbg.AcceptsReturn = True
        Me.TBlbg.Location = New System.Drawing.Point(2, 2)
        Me.TBlbg.Name = "TBlbg"
        Me.TBlbg.Size = New System.Drawing.Size(250, 20)
        Me.TBlbg.TabIndex = 67
        '
        'GBwelcome
        '
        Me.GBwelcome.Controls.Add(Me.Lb1)
        Me.GBwelcome.Controls.Add(Me.CBuser)
        Me.GBwelcome.Controls.Add(Me.CBguest)
        Me.GBwelcome.Controls.Add(Me.CBadmin)
        Me.GBwelcome.Controls.Add(Me.CBlt)
        Me.GBwelcome.Controls.Add(Me.CBswl)
        Me.GBwelcome.Controls.Add(Me.CBddlun)
        Me.GBwelcome.Controls.Add(Me.CBams)
        Me.GBwelcome.Location = New System.Drawing.Point(0, 143)
        Me.GBwelcome.Name = "GBwelcome"
        Me.GBwelcome.Size = New System.Drawing.Size(507, 215)
        Me.GBwelcome.TabIndex = 76
        Me.GBwelcome.TabStop = False
        Me.GBwelcome.Text = "Welcome"
        '
        'Lb1
        '
        Me.Lb1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lb1.Location = New System.Drawing.Point(3, 174)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(501, 38)
        Me.Lb1.TabIndex = 52
        Me.Lb1.Text = "Nếu không còn tài khoản nào trên Welcome , bạn ấn giữ CTRL+ALT và ấn DEL 2 lần đ" & _
            "ể có thể gõ tên"
        '
        'CBuser
        '
        Me.CBuser.AutoSize = True
        Me.CBuser.Location = New System.Drawing.Point(9, 154)
        Me.CBuser.Name = "CBuser"
        Me.CBuser.Size = New System.Drawing.Size(177, 17)
        Me.CBuser.TabIndex = 51
        Me.CBuser.Text = "Hiện tên của bạn trên Welcome"
        '
        'CBguest
        '
        Me.CBguest.AutoSize = True
        Me.CBguest.Location = New System.Drawing.Point(9, 131)
        Me.CBguest.Name = "CBguest"
        Me.CBguest.Size = New System.Drawing.Size(196, 17)
        Me.CBguest.TabIndex = 50
        Me.CBguest.Text = "Hiện Guest ( nếu có ) trên Welcome"
        '
        'CBadmin
        '
        Me.CBadmin.AutoSize = True
        Me.CBadmin.Location = New System.Drawing.Point(9, 108)
        Me.CBadmin.Name = "CBadmin"
        Me.CBadmin.Size = New System.Drawing.Size(180, 17)
        Me.CBadmin.TabIndex = 49
        Me.CBadmin.Text = "Hiện Administrator trên Welcome"
        '
        'CBlt
        '
        Me.CBlt.AutoSize = True
        Me.CBlt.Location = New System.Drawing.Point(9, 16)
        Me.CBlt.Name = "CBlt"
        Me.CBlt.Size = New System.Drawing.Size(146, 17)
        Me.CBlt.TabIndex = 47
        Me.CBlt.Text = "Dùng màn hình Welcome"
        '
        'CBswl
        '
        Me.CBswl.AutoSize = True
        Me.CBswl.Location = New System.Drawing.Point(9, 62)
        Me.CBswl.Name = "CBswl"
        Me.CBswl.Size = New System.Drawing.Size(158, 17)
        Me.CBswl.TabIndex = 30
        Me.CBswl.Text = "Hiện Tắt máy trên Welcome"
        '
        'CBddlun
        '
        Me.CBddlun.AutoSize = True
        Me.CBddlun.Location = New System.Drawing.Point(9, 85)
        Me.CBddlun.Name = "CBddlun"
        Me.CBddlun.Size = New System.Drawing.Size(204, 17)
        Me.CBddlun.TabIndex = 31
        Me.CBddlun.Text = "Không hiện tên người dùng cuối cùng"
        '
        'CBams
        '
        Me.CBams.AutoSize = True
        Me.CBams.Location = New System.Drawing.Point(9, 39)
        Me.CBams.Name = "CBams"
        Me.CBams.Size = New System.Drawing.Size(196, 17)
        Me.CBams.TabIndex = 48
        Me.CBams.Text = "Dùng "" Chuyển người dùng nhanh """
        '
        'GBclassiclogon
        '
        Me.GBclassiclogon.Controls.Add(Me.Lbclassic)
        Me.GBclassiclogon.Controls.Add(Me.TBlp)
        Me.GBclassiclogon.Controls.Add(Me.TBwc)
        Me.GBclassiclogon.Controls.Add(Me.Butwc)
        Me.GBclassiclogon.Location = New System.Drawing.Point(0, 364)
        Me.GBclassiclogon.Name = "GBclassiclogon"
        Me.GBclassiclogon.Size = New System.Drawing.Size(507, 78)
        Me.GBclassiclogon.TabIndex = 72
        Me.GBclassiclogon.TabStop = False
        Me.GBclassiclogon.Text = "Đăng nhập kiểu Window truyền thống"
        '
        'Lbclassic
        '
        Me.Lbclassic.AutoSize = True
        Me.Lbclassic.Location = New System.Drawing.Point(4, 22)
        Me.Lbclassic.Name = "Lbclassic"
        Me.Lbclassic.Size = New System.Drawing.Size(50, 39)
        Me.Lbclassic.TabIndex = 60
        Me.Lbclassic.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội d" & _
            "ung"
        '
        'TBlp
        '
        Me.TBlp.Location = New System.Drawing.Point(74, 46)
        Me.TBlp.Name = "TBlp"
        Me.TBlp.Size = New System.Drawing.Size(350, 20)
        Me.TBlp.TabIndex = 59
        '
        'TBwc
        '
        Me.TBwc.Location = New System.Drawing.Point(74, 19)
        Me.TBwc.Name = "TBwc"
        Me.TBwc.Size = New System.Drawing.Size(350, 20)
        Me.TBwc.TabIndex = 54
        '
        'Butwc
        '
        Me.Butwc.Image = CType(resources.GetObject("Butwc.Image"), System.Drawing.Image)
        Me.Butwc.Location = New System.Drawing.Point(433, 30)
        Me.Butwc.Name = "Butwc"
        Me.Butwc.Size = New System.Drawing.Size(24, 24)
        Me.Butwc.TabIndex = 57
        '
        'GBln
        '
        Me.GBln.Controls.Add(Me.Lbln)
        Me.GBln.Controls.Add(Me.TBlnc)
        Me.GBln.Controls.Add(Me.Butsln)
        Me.GBln.Controls.Add(Me.TBlnt)
        Me.GBln.Location = New System.Drawing.Point(0, 67)
        Me.GBln.Name = "GBln"
        Me.GBln.Size = New System.Drawing.Size(507, 70)
        Me.GBln.TabIndex = 70
        Me.GBln.TabStop = False
        Me.GBln.Text = "Hiện hộp thoại thông báo trước khi đăng nhập"
        '
        'Lbln
        '
        Me.Lbln.AutoSize = True
        Me.Lbln.Location = New System.Drawing.Point(6, 22)
        Me.Lbln.Name = "Lbln"
        Me.Lbln.Size = New System.Drawing.Size(50, 39)
        Me.Lbln.TabIndex = 25
        Me.Lbln.Text = "Tiêu đề" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nội d" & _
            "ung"
        '
        'TBlnc
        '
        Me.TBlnc.Location = New System.Drawing.Point(85, 19)
        Me.TBlnc.Name = "TBlnc"
        Me.TBlnc.Size = New System.Drawing.Size(350, 20)
        Me.TBlnc.TabIndex = 27
        '
        'Butsln
        '
        Me.Butsln.Image = CType(resources.GetObject("Butsln.Image"), System.Drawing.Image)
        Me.Butsln.Location = New System.Drawing.Point(444, 30)
        Me.Butsln.Name = "Butsln"
        Me.Butsln.Size = New System.Drawing.Size(24, 24)
        Me.Butsln.TabIndex = 32
        '
        'TBlnt
        '
        Me.TBlnt.Location = New System.Drawing.Point(85, 43)
        Me.TBlnt.Name = "TBlnt"
        Me.TBlnt.Size = New System.Drawing.Size(350, 20)
        Me.TBlnt.TabIndex = 29
        '
        'CBaal
        '
        Me.CBaal.AutoSize = True
        Me.CBaal.Location = New System.Drawing.Point(10, 12)
        Me.CBaal.Name = "CBaal"
        Me.CBaal.Size = New System.Drawing.Size(400, 17)
        Me.CBaal.TabIndex = 35
        Me.CBaal.Text = "Tự động đăng nhập , bạn cần chọn tên và mật khẩu , bấm nút để có tác dụng"
        '
        'TBddn
        '
        Me.TBddn.Location = New System.Drawing.Point(0, 78)
        Me.TBddn.Name = "TBddn"
        Me.TBddn.Size = New System.Drawing.Size(150, 20)
        Me.TBddn.TabIndex = 46
        '
        'Butalc
        '
        Me.Butalc.Image = CType(resources.GetObject("Butalc.Image"), System.Drawing.Image)
        Me.Butalc.Location = New System.Drawing.Point(136, 215)
        Me.Butalc.Name = "Butalc"
        Me.Butalc.Size = New System.Drawing.Size(24, 24)
        Me.Butalc.TabIndex = 45
        '
        'Butaal
        '
        Me.Butaal.Image = CType(resources.GetObject("Butaal.Image"), System.Drawing.Image)
        Me.Butaal.Location = New System.Drawing.Point(156, 35)
        Me.Butaal.Name = "Butaal"
        Me.Butaal.Size = New System.Drawing.Size(24, 24)
        Me.Butaal.TabIndex = 43
        '
        'CBalc
        '
        Me.CBalc.AutoSize = True
        Me.CBalc.Location = New System.Drawing.Point(10, 193)
        Me.CBalc.Name = "CBalc"
        Me.CBalc.Size = New System.Drawing.Size(418, 17)
        Me.CBalc.TabIndex = 42
        Me.CBalc.Text = "Giới hạn số lần tự động đăng nhập , chọn giá trị rồi bấm nút để chấp nhận thay đổi"
        '
        'Lbal
        '
        Me.Lbal.AutoSize = True
        Me.Lbal.Location = New System.Drawing.Point(7, 39)
        Me.Lbal.Name = "Lbal"
        Me.Lbal.Size = New System.Drawing.Size(81, 91)
        Me.Lbal.TabIndex = 36
        Me.Lbal.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mật khẩu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gõ lại mật khẩu" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Domain Name"
        '
        'CBiso
        '
        Me.CBiso.AutoSize = True
        Me.CBiso.Location = New System.Drawing.Point(9, 169)
        Me.CBiso.Name = "CBiso"
        Me.CBiso.Size = New System.Drawing.Size(195, 17)
        Me.CBiso.TabIndex = 41
        Me.CBiso.Text = "Không cho nhấn SHIFT để dừng lại"
        '
        'CBfal
        '
        Me.CBfal.AutoSize = True
        Me.CBfal.Location = New System.Drawing.Point(9, 146)
        Me.CBfal.Name = "CBfal"
        Me.CBfal.Size = New System.Drawing.Size(220, 17)
        Me.CBfal.TabIndex = 40
        Me.CBfal.Text = "Bắt buộc người dùng tự động đăng nhập"
        '
        'TBdun
        '
        Me.TBdun.Location = New System.Drawing.Point(0, 0)
        Me.TBdun.Name = "TBdun"
        Me.TBdun.Size = New System.Drawing.Size(150, 20)
        Me.TBdun.TabIndex = 38
        '
        'TBdp
        '
        Me.TBdp.Location = New System.Drawing.Point(0, 26)
        Me.TBdp.Name = "TBdp"
        Me.TBdp.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBdp.Size = New System.Drawing.Size(150, 20)
        Me.TBdp.TabIndex = 39
        '
        'Lblbg
        '
        Me.Lblbg.AutoSize = True
        Me.Lblbg.Location = New System.Drawing.Point(6, 12)
        Me.Lblbg.Name = "Lblbg"
        Me.Lblbg.Size = New System.Drawing.Size(124, 13)
        Me.Lblbg.TabIndex = 66
        Me.Lblbg.Text = "Ảnh nền trước khi Logon"
        '
        'Pn1
        '
        Me.Pn1.AutoSize = True
        Me.Pn1.Controls.Add(Me.Butoklbg)
        Me.Pn1.Controls.Add(Me.TBlbg)
        Me.Pn1.Controls.Add(Me.Butsllbg)
        Me.Pn1.Location = New System.Drawing.Point(136, 6)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(317, 27)
        Me.Pn1.TabIndex = 77
        '
        'Pn2
        '
        Me.Pn2.AutoSize = True
        Me.Pn2.Controls.Add(Me.Butls)
        Me.Pn2.Controls.Add(Me.CbBls)
        Me.Pn2.Location = New System.Drawing.Point(211, 34)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(183, 27)
        Me.Pn2.TabIndex = 78
        '
        'P2
        '
        Me.P2.Controls.Add(Me.NBalc)
        Me.P2.Controls.Add(Me.Pn3)
        Me.P2.Controls.Add(Me.Lb2)
        Me.P2.Controls.Add(Me.Butalc)
        Me.P2.Controls.Add(Me.CBaal)
        Me.P2.Controls.Add(Me.CBfal)
        Me.P2.Controls.Add(Me.CBalc)
        Me.P2.Controls.Add(Me.CBiso)
        Me.P2.Controls.Add(Me.Lbal)
        Me.P2.Location = New System.Drawing.Point(0, 35)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(510, 462)
        Me.P2.TabIndex = 79
        '
        'NBalc
        '
        Me.NBalc.AutoSize = True
        Me.NBalc.BackColor = System.Drawing.Color.Transparent
        Me.NBalc.Location = New System.Drawing.Point(30, 216)
        Me.NBalc.Name = "NBalc"
        Me.NBalc.Size = New System.Drawing.Size(100, 23)
        Me.NBalc.TabIndex = 50
        '
        'Pn3
        '
        Me.Pn3.AutoSize = True
        Me.Pn3.Controls.Add(Me.TBdun)
        Me.Pn3.Controls.Add(Me.Butaal)
        Me.Pn3.Controls.Add(Me.TBdp1)
        Me.Pn3.Controls.Add(Me.TBdp)
        Me.Pn3.Controls.Add(Me.TBddn)
        Me.Pn3.Location = New System.Drawing.Point(94, 35)
        Me.Pn3.Name = "Pn3"
        Me.Pn3.Size = New System.Drawing.Size(183, 101)
        Me.Pn3.TabIndex = 49
        '
        'TBdp1
        '
        Me.TBdp1.Location = New System.Drawing.Point(0, 52)
        Me.TBdp1.Name = "TBdp1"
        Me.TBdp1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.TBdp1.Size = New System.Drawing.Size(150, 20)
        Me.TBdp1.TabIndex = 47
        '
        'Lb2
        '
        Me.Lb2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Lb2.Location = New System.Drawing.Point(7, 252)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(484, 84)
        Me.Lb2.TabIndex = 48
        Me.Lb2.Text = resources.GetString("Lb2.Text")
        '
        'P1
        '
        Me.P1.Controls.Add(Me.GBln)
        Me.P1.Controls.Add(Me.GBclassiclogon)
        Me.P1.Controls.Add(Me.Pn2)
        Me.P1.Controls.Add(Me.GBwelcome)
        Me.P1.Controls.Add(Me.Pn1)
        Me.P1.Controls.Add(Me.Lblbg)
        Me.P1.Controls.Add(Me.Lbls)
        Me.P1.Location = New System.Drawing.Point(0, 35)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(510, 462)
        Me.P1.TabIndex = 80
        '
        'PanelLogon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.P2)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelLogon"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBwelcome.ResumeLayout(False)
        Me.GBwelcome.PerformLayout()
        Me.GBclassiclogon.ResumeLayout(False)
        Me.GBclassiclogon.PerformLayout()
        Me.GBln.ResumeLayout(False)
        Me.GBln.PerformLayout()
        Me.Pn1.ResumeLayout(False)
        Me.Pn1.PerformLayout()
        Me.Pn2.ResumeLayout(False)
        Me.P2.ResumeLayout(False)
        Me.P2.PerformLayout()
        Me.Pn3.ResumeLayout(False)
        Me.Pn3.PerformLayout()
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Butls As System.Windows.Forms.Button
    Friend WithEvents CbBls As System.Windows.Forms.ComboBox
    Friend WithEvents Lbls As System.Windows.Forms.Label
    Friend WithEvents Butoklbg As System.Windows.Forms.Button
    Friend WithEvents Butsllbg As System.Windows.Forms.Button
    Friend WithEvents TBlbg As System.Windows.Forms.TextBox
    Friend WithEvents GBwelcome As System.Windows.Forms.GroupBox
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents CBuser As System.Windows.Forms.CheckBox
    Friend WithEvents CBguest As System.Windows.Forms.CheckBox
    Friend WithEvents CBadmin As System.Windows.Forms.CheckBox
    Friend WithEvents CBlt As System.Windows.Forms.CheckBox
    Friend WithEvents CBswl As System.Windows.Forms.CheckBox
    Friend WithEvents CBddlun As System.Windows.Forms.CheckBox
    Friend WithEvents CBams As System.Windows.Forms.CheckBox
    Friend WithEvents GBclassiclogon As System.Windows.Forms.GroupBox
    Friend WithEvents TBlp As System.Windows.Forms.TextBox
    Friend WithEvents TBwc As System.Windows.Forms.TextBox
    Friend WithEvents Butwc As System.Windows.Forms.Button
    Friend WithEvents GBln As System.Windows.Forms.GroupBox
    Friend WithEvents Lbln As System.Windows.Forms.Label
    Friend WithEvents TBlnc As System.Windows.Forms.TextBox
    Friend WithEvents Butsln As System.Windows.Forms.Button
    Friend WithEvents TBlnt As System.Windows.Forms.TextBox
    Friend WithEvents CBaal As System.Windows.Forms.CheckBox
    Friend WithEvents Butalc As System.Windows.Forms.Button
    Friend WithEvents Butaal As System.Windows.Forms.Button
    Friend WithEvents CBalc As System.Windows.Forms.CheckBox
    Friend WithEvents Lbal As System.Windows.Forms.Label
    Friend WithEvents CBiso As System.Windows.Forms.CheckBox
    Friend WithEvents CBfal As System.Windows.Forms.CheckBox
    Friend WithEvents TBdun As System.Windows.Forms.TextBox
    Friend WithEvents TBdp As System.Windows.Forms.TextBox
    Friend WithEvents Lblbg As System.Windows.Forms.Label
    Friend WithEvents TBddn As System.Windows.Forms.TextBox
    Friend WithEvents Lbclassic As System.Windows.Forms.Label
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Pn2 As System.Windows.Forms.Panel
    Friend WithEvents P2 As System.Windows.Forms.Panel
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents TBdp1 As System.Windows.Forms.TextBox
    Friend WithEvents Pn3 As System.Windows.Forms.Panel
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents NBalc As WellaLor.NumberBox
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog

End Class
End Namespace
