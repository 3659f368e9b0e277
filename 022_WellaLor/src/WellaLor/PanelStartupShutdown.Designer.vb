Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelStartupShutdown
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelStartupShutdown))
        Me.GBshutdown = New System.Windows.Forms.GroupBox
        Me.NBkst = New WellaLor.NumberBox
        Me.NBkat = New WellaLor.NumberBox
        Me.NBhat = New WellaLor.NumberBox
        Me.CBpdasd = New System.Windows.Forms.CheckBox
        Me.Butwaittokill = New System.Windows.Forms.Button
        Me.CBnss = New System.Windows.Forms.CheckBox
        Me.Lbkst = New System.Windows.Forms.Label
        Me.Lbkat = New System.Windows.Forms.Label
        Me.Lbhat = New System.Windows.Forms.Label
        Me.CBcpf = New System.Windows.Forms.CheckBox
        Me.GBstartup = New System.Windows.Forms.GroupBox
        Me.Pn2 = New System.Windows.Forms.Panel
        Me.Butact = New System.Windows.Forms.Button
        Me.NUDact = New System.Windows.Forms.NumericUpDown
        Me.Pn1 = New System.Windows.Forms.Panel
        Me.Butboottime = New System.Windows.Forms.Button
        Me.NUDboottime = New System.Windows.Forms.NumericUpDown
        Me.CBbe = New System.Windows.Forms.CheckBox
        Me.Butmsconfig = New System.Windows.Forms.Button
        Me.Butbootini = New System.Windows.Forms.Button
        Me.CBrbo = New System.Windows.Forms.CheckBox
        Me.Lbact = New System.Windows.Forms.Label
        Me.Lbbt = New System.Windows.Forms.Label
        Me.LVboot = New System.Windows.Forms.ListView
        Me.CHbootname = New System.Windows.Forms.ColumnHeader
        Me.CHbootdefault = New System.Windows.Forms.ColumnHeader
        Me.GBshutdown.SuspendLayout()
        Me.GBstartup.SuspendLayout()
        Me.Pn2.SuspendLayout()
        CType(Me.NUDact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Pn1.SuspendLayout()
        CType(Me.NUDboottime, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBshutdown
        '
        Me.GBshutdown.Controls.Add(Me.NBkst)
        Me.GBshutdown.Controls.Add(Me.NBkat)
        Me.GBshutdown.Controls.Add(Me.NBhat)
        Me.GBshutdown.Controls.Add(Me.CBpdasd)
        Me.GBshutdown.Controls.Add(Me.Butwaittokill)
        Me.GBshutdown.Controls.Add(Me.CBnss)
        Me.GBshutdown.Controls.Add(Me.Lbkst)
        Me.GBshutdown.Controls.Add(Me.Lbkat)
        Me.GBshutdown.Controls.Add(Me.Lbhat)
        Me.GBshutdown.Controls.Add(Me.CBcpf)
        Me.GBshutdown.Location = New System.Drawing.Point(0, 246)
        Me.GBshutdown.Name = "GBshutdown"
        Me.GBshutdown.Size = New System.Drawing.Size(507, 190)
        Me.GBshutdown.TabIndex = 3
        Me.GBshutdown.TabStop = False
        Me.GBshutdown.Text = "Tắt máy"
        '
        'NBkst
        '
        Me.NBkst.AutoSize = True
        Me.NBkst.BackColor = System.Drawing.Color.Transparent
        Me.NBkst.Location = New System.Drawing.Point(209, 77)
        Me.NBkst.Name = "NBkst"
        Me.NBkst.Size = New System.Drawing.Size(100, 23)
        Me.NBkst.TabIndex = 36
        '
        'NBkat
        '
        Me.NBkat.AutoSize = True
        Me.NBkat.BackColor = System.Drawing.Color.Transparent
        Me.NBkat.Location = New System.Drawing.Point(249, 48)
        Me.NBkat.Name = "NBkat"
        Me.NBkat.Size = New System.Drawing.Size(100, 23)
        Me.NBkat.TabIndex = 35
        '
        'NBhat
        '
        Me.NBhat.AutoSize = True
        Me.NBhat.BackColor = System.Drawing.Color.Transparent
        Me.NBhat.Location = New System.Drawing.Point(305, 19)
        Me.NBhat.Name = "NBhat"
        Me.NBhat.Size = New System.Drawing.Size(100, 23)
        Me.NBhat.TabIndex = 34
        '
        'CBpdasd
        '
        Me.CBpdasd.AutoSize = True
        Me.CBpdasd.Location = New System.Drawing.Point(13, 154)
        Me.CBpdasd.Name = "CBpdasd"
        Me.CBpdasd.Size = New System.Drawing.Size(396, 17)
        Me.CBpdasd.TabIndex = 33
        Me.CBpdasd.Text = "Power down khi tắt máy , tức là chưa tắt bộ nguồn ( cần BIOS có feature này )"
        Me.CBpdasd.UseVisualStyleBackColor = True
        '
        'Butwaittokill
        '
        Me.Butwaittokill.Image = CType(resources.GetObject("Butwaittokill.Image"), System.Drawing.Image)
        Me.Butwaittokill.Location = New System.Drawing.Point(424, 44)
        Me.Butwaittokill.Name = "Butwaittokill"
        Me.Butwaittokill.Size = New System.Drawing.Size(24, 24)
        Me.Butwaittokill.TabIndex = 32
        '
        'CBnss
        '
        Me.CBnss.AutoSize = True
        Me.CBnss.Location = New System.Drawing.Point(13, 108)
        Me.CBnss.Name = "CBnss"
        Me.CBnss.Size = New System.Drawing.Size(277, 17)
        Me.CBnss.TabIndex = 9
        Me.CBnss.Text = "Không lưu lại các thay đổi trong lúc dùng Windows #"
        '
        'Lbkst
        '
        Me.Lbkst.AutoSize = True
        Me.Lbkst.Location = New System.Drawing.Point(10, 77)
        Me.Lbkst.Name = "Lbkst"
        Me.Lbkst.Size = New System.Drawing.Size(179, 13)
        Me.Lbkst.TabIndex = 5
        Me.Lbkst.Text = "Thời gian chờ trước khi KILL dịch vụ"
        '
        'Lbkat
        '
        Me.Lbkat.AutoSize = True
        Me.Lbkat.Location = New System.Drawing.Point(10, 50)
        Me.Lbkat.Name = "Lbkat"
        Me.Lbkat.Size = New System.Drawing.Size(216, 13)
        Me.Lbkat.TabIndex = 3
        Me.Lbkat.Text = "Thời gian chờ trước khi đóng ứng dụng bị lỗi"
        '
        'Lbhat
        '
        Me.Lbhat.AutoSize = True
        Me.Lbhat.Location = New System.Drawing.Point(10, 21)
        Me.Lbhat.Name = "Lbhat"
        Me.Lbhat.Size = New System.Drawing.Size(289, 13)
        Me.Lbhat.TabIndex = 1
        Me.Lbhat.Text = "Thời gian chờ trước khi đóng ứng dụng bị ""không đáp ứng"""
        '
        'CBcpf
        '
        Me.CBcpf.AutoSize = True
        Me.CBcpf.Location = New System.Drawing.Point(13, 131)
        Me.CBcpf.Name = "CBcpf"
        Me.CBcpf.Size = New System.Drawing.Size(213, 17)
        Me.CBcpf.TabIndex = 0
        Me.CBcpf.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
        '
        'GBstartup
        '
        Me.GBstartup.Controls.Add(Me.Pn2)
        Me.GBstartup.Controls.Add(Me.Pn1)
        Me.GBstartup.Controls.Add(Me.CBbe)
        Me.GBstartup.Controls.Add(Me.Butmsconfig)
        Me.GBstartup.Controls.Add(Me.Butbootini)
        Me.GBstartup.Controls.Add(Me.CBrbo)
        Me.GBstartup.Controls.Add(Me.Lbact)
        Me.GBstartup.Controls.Add(Me.Lbbt)
        Me.GBstartup.Controls.Add(Me.LVboot)
        Me.GBstartup.Location = New System.Drawing.Point(0, 0)
        Me.GBstartup.Name = "GBstartup"
        Me.GBstartup.Size = New System.Drawing.Size(507, 240)
        Me.GBstartup.TabIndex = 2
        Me.GBstartup.TabStop = False
        Me.GBstartup.Text = "Khởi động"
        '
        'Pn2
        '
        Me.Pn2.Controls.Add(Me.Butact)
        Me.Pn2.Controls.Add(Me.NUDact)
        Me.Pn2.Location = New System.Drawing.Point(209, 158)
        Me.Pn2.Name = "Pn2"
        Me.Pn2.Size = New System.Drawing.Size(80, 24)
        Me.Pn2.TabIndex = 32
        '
        'Butact
        '
        Me.Butact.Image = CType(resources.GetObject("Butact.Image"), System.Drawing.Image)
        Me.Butact.Location = New System.Drawing.Point(56, 0)
        Me.Butact.Name = "Butact"
        Me.Butact.Size = New System.Drawing.Size(24, 24)
        Me.Butact.TabIndex = 26
        '
        'NUDact
        '
        Me.NUDact.Location = New System.Drawing.Point(0, 2)
        Me.NUDact.Name = "NUDact"
        Me.NUDact.Size = New System.Drawing.Size(50, 20)
        Me.NUDact.TabIndex = 27
        Me.NUDact.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Pn1
        '
        Me.Pn1.Controls.Add(Me.Butboottime)
        Me.Pn1.Controls.Add(Me.NUDboottime)
        Me.Pn1.Location = New System.Drawing.Point(209, 108)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(80, 24)
        Me.Pn1.TabIndex = 31
        '
        'Butboottime
        '
        Me.Butboottime.Image = CType(resources.GetObject("Butboottime.Image"), System.Drawing.Image)
        Me.Butboottime.Location = New System.Drawing.Point(56, 0)
        Me.Butboottime.Name = "Butboottime"
        Me.Butboottime.Size = New System.Drawing.Size(24, 24)
        Me.Butboottime.TabIndex = 29
        '
        'NUDboottime
        '
        Me.NUDboottime.Location = New System.Drawing.Point(0, 2)
        Me.NUDboottime.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
        Me.NUDboottime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NUDboottime.Name = "NUDboottime"
        Me.NUDboottime.Size = New System.Drawing.Size(50, 20)
        Me.NUDboottime.TabIndex = 28
        Me.NUDboottime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBbe
        '
        Me.CBbe.AutoSize = True
        Me.CBbe.Location = New System.Drawing.Point(15, 194)
        Me.CBbe.Name = "CBbe"
        Me.CBbe.Size = New System.Drawing.Size(239, 17)
        Me.CBbe.TabIndex = 30
        Me.CBbe.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
        Me.CBbe.UseVisualStyleBackColor = True
        '
        'Butmsconfig
        '
        Me.Butmsconfig.Location = New System.Drawing.Point(416, 62)
        Me.Butmsconfig.Name = "Butmsconfig"
        Me.Butmsconfig.Size = New System.Drawing.Size(75, 23)
        Me.Butmsconfig.TabIndex = 6
        Me.Butmsconfig.Text = "MSConfig"
        '
        'Butbootini
        '
        Me.Butbootini.Location = New System.Drawing.Point(416, 33)
        Me.Butbootini.Name = "Butbootini"
        Me.Butbootini.Size = New System.Drawing.Size(75, 23)
        Me.Butbootini.TabIndex = 5
        Me.Butbootini.Text = "boot.ini"
        '
        'CBrbo
        '
        Me.CBrbo.AutoSize = True
        Me.CBrbo.Location = New System.Drawing.Point(15, 217)
        Me.CBrbo.Name = "CBrbo"
        Me.CBrbo.Size = New System.Drawing.Size(400, 17)
        Me.CBrbo.TabIndex = 4
        Me.CBrbo.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
        '
        'Lbact
        '
        Me.Lbact.AutoSize = True
        Me.Lbact.Location = New System.Drawing.Point(12, 164)
        Me.Lbact.Name = "Lbact"
        Me.Lbact.Size = New System.Drawing.Size(191, 13)
        Me.Lbact.TabIndex = 2
        Me.Lbact.Text = "Thời gian chờ khi kiểm tra đĩa cứng (s)"
        '
        'Lbbt
        '
        Me.Lbbt.AutoSize = True
        Me.Lbbt.Location = New System.Drawing.Point(12, 108)
        Me.Lbbt.Name = "Lbbt"
        Me.Lbbt.Size = New System.Drawing.Size(290, 39)
        Me.Lbbt.TabIndex = 1
        Me.Lbbt.Text = "Thời gian chờ lúc hiện menu khởi động" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu 0 muốn" & _
            " chờ -> chọn 0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu bắt buột ph" & _
            "ải chọn Boot Item mới được Boot -> chọn -1"
        '
        'LVboot
        '
        Me.LVboot.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHbootname, Me.CHbootdefault})
        Me.LVboot.FullRowSelect = True
        Me.LVboot.GridLines = True
        Me.LVboot.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVboot.Location = New System.Drawing.Point(7, 19)
        Me.LVboot.Name = "LVboot"
        Me.LVboot.Size = New System.Drawing.Size(402, 78)
        Me.LVboot.TabIndex = 0
        Me.LVboot.UseCompatibleStateImageBehavior = False
        Me.LVboot.View = System.Windows.Forms.View.Details
        '
        'CHbootname
        '
        Me.CHbootname.Text = "Tên các menu khởi động"
        Me.CHbootname.Width = 280
        '
        'CHbootdefault
        '
        Me.CHbootdefault.Text = "Là mặc định"
        Me.CHbootdefault.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CHbootdefault.Width = 80
        '
        'PanelStartupShutdown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GBshutdown)
        Me.Controls.Add(Me.GBstartup)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelStartupShutdown"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBshutdown.ResumeLayout(False)
        Me.GBshutdown.PerformLayout()
        Me.GBstartup.ResumeLayout(False)
        Me.GBstartup.PerformLayout()
        Me.Pn2.ResumeLayout(False)
        CType(Me.NUDact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Pn1.ResumeLayout(False)
        CType(Me.NUDboottime, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBshutdown As System.Windows.Forms.GroupBox
    Friend WithEvents Butwaittokill As System.Windows.Forms.Button
    Friend WithEvents CBnss As System.Windows.Forms.CheckBox
    Friend WithEvents Lbkst As System.Windows.Forms.Label
    Friend WithEvents Lbkat As System.Windows.Forms.Label
    Friend WithEvents Lbhat As System.Windows.Forms.Label
    Friend WithEvents CBcpf As System.Windows.Forms.CheckBox
    Friend WithEvents GBstartup As System.Windows.Forms.GroupBox
    Friend WithEvents Butboottime As System.Windows.Forms.Button
    Friend WithEvents NUDboottime As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUDact As System.Windows.Forms.NumericUpDown
    Friend WithEvents Butact As System.Windows.Forms.Button
    Friend WithEvents Butmsconfig As System.Windows.Forms.Button
    Friend WithEvents Butbootini As System.Windows.Forms.Button
    Friend WithEvents CBrbo As System.Windows.Forms.CheckBox
    Friend WithEvents Lbact As System.Windows.Forms.Label
    Friend WithEvents Lbbt As System.Windows.Forms.Label
    Friend WithEvents LVboot As System.Windows.Forms.ListView
    Friend WithEvents CHbootname As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHbootdefault As System.Windows.Forms.ColumnHeader
    Friend WithEvents CBpdasd As System.Windows.Forms.CheckBox
    Friend WithEvents CBbe As System.Windows.Forms.CheckBox
    Friend WithEvents Pn2 As System.Windows.Forms.Panel
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents NBkst As WellaLor.NumberBox
    Friend WithEvents NBkat As WellaLor.NumberBox
    Friend WithEvents NBhat As WellaLor.NumberBox
End Class
End Namespace
