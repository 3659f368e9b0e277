<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class StartupShutdownPanel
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
Me.GBshutdown = New System.Windows.Forms.GroupBox
Me.NUDKst = New System.Windows.Forms.NumericUpDown
Me.NUDKat = New System.Windows.Forms.NumericUpDown
Me.NUDHat = New System.Windows.Forms.NumericUpDown
Me.ButSst = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.NUDSst = New System.Windows.Forms.NumericUpDown
Me.LbSst = New ComponentFactory.Krypton.Toolkit.KryptonLabel
Me.Butkst = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.Butkat = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.CBpdasd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
Me.Buthat = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.Lbkst = New ComponentFactory.Krypton.Toolkit.KryptonLabel
Me.Lbkat = New ComponentFactory.Krypton.Toolkit.KryptonLabel
Me.Lbhat = New ComponentFactory.Krypton.Toolkit.KryptonLabel
Me.CBcpf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
Me.GBstartup = New System.Windows.Forms.GroupBox
Me.Butboottime = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.NUDboottime = New System.Windows.Forms.NumericUpDown
Me.Butact = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.Lbact = New ComponentFactory.Krypton.Toolkit.KryptonLabel
Me.NUDact = New System.Windows.Forms.NumericUpDown
Me.LVboot = New ListViewHost
Me.NameColumn = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
Me.ValueColumn = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
Me.Butbootini = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.CBbe = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
Me.Butmsconfig = New ComponentFactory.Krypton.Toolkit.KryptonButton
Me.CBrbo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
Me.Lbbt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
Me.ProgressIndicator1 = New ProgressIndicator
Me.ToolbarControl1 = New ToolbarControl
Me.GBshutdown.SuspendLayout()
CType(Me.NUDKst, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.NUDKat, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.NUDHat, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.NUDSst, System.ComponentModel.ISupportInitialize).BeginInit()
Me.GBstartup.SuspendLayout()
CType(Me.NUDboottime, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.NUDact, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.ToolbarControl1, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'GBshutdown
'
Me.GBshutdown.Controls.Add(Me.NUDKst)
Me.GBshutdown.Controls.Add(Me.NUDKat)
Me.GBshutdown.Controls.Add(Me.NUDHat)
Me.GBshutdown.Controls.Add(Me.ButSst)
Me.GBshutdown.Controls.Add(Me.NUDSst)
Me.GBshutdown.Controls.Add(Me.LbSst)
Me.GBshutdown.Controls.Add(Me.Butkst)
Me.GBshutdown.Controls.Add(Me.Butkat)
Me.GBshutdown.Controls.Add(Me.CBpdasd)
Me.GBshutdown.Controls.Add(Me.Buthat)
Me.GBshutdown.Controls.Add(Me.Lbkst)
Me.GBshutdown.Controls.Add(Me.Lbkat)
Me.GBshutdown.Controls.Add(Me.Lbhat)
Me.GBshutdown.Controls.Add(Me.CBcpf)
Me.GBshutdown.Location = New System.Drawing.Point(12, 254)
Me.GBshutdown.Name = "GBshutdown"
Me.GBshutdown.Size = New System.Drawing.Size(549, 230)
Me.GBshutdown.TabIndex = 3
Me.GBshutdown.TabStop = False
Me.GBshutdown.Text = "Tắt máy"
'
'NUDKst
'
Me.ProgressIndicator1.SetKind(Me.NUDKst, 1)
Me.NUDKst.Location = New System.Drawing.Point(220, 76)
Me.NUDKst.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
Me.NUDKst.Name = "NUDKst"
Me.NUDKst.Size = New System.Drawing.Size(70, 20)
Me.NUDKst.TabIndex = 44
'
'NUDKat
'
Me.ProgressIndicator1.SetGroup(Me.NUDKat, 4)
Me.ProgressIndicator1.SetKind(Me.NUDKat, 1)
Me.NUDKat.Location = New System.Drawing.Point(272, 50)
Me.NUDKat.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
Me.NUDKat.Name = "NUDKat"
Me.NUDKat.Size = New System.Drawing.Size(70, 20)
Me.NUDKat.TabIndex = 43
'
'NUDHat
'
Me.ProgressIndicator1.SetGroup(Me.NUDHat, 3)
Me.ProgressIndicator1.SetKind(Me.NUDHat, 1)
Me.NUDHat.Location = New System.Drawing.Point(352, 19)
Me.NUDHat.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
Me.NUDHat.Name = "NUDHat"
Me.NUDHat.Size = New System.Drawing.Size(70, 20)
Me.NUDHat.TabIndex = 42
'
'ButSst
'
Me.ProgressIndicator1.SetGroup(Me.ButSst, 5)
Me.ProgressIndicator1.SetKind(Me.ButSst, 2)
Me.ToolbarControl1.SetCommonText(Me.ButSst, MineLor.CommonText.Apply)
Me.ToolbarControl1.SetShowText(Me.ButSst, False)
Me.ButSst.Location = New System.Drawing.Point(515, 110)
Me.ButSst.Name = "ButSst"
Me.ButSst.Size = New System.Drawing.Size(24, 24)
Me.ButSst.TabIndex = 40
Me.ButSst.Values.ExtraText = ""
Me.ButSst.Values.Image = Nothing
Me.ButSst.Values.ImageStates.ImageCheckedNormal = Nothing
Me.ButSst.Values.ImageStates.ImageCheckedPressed = Nothing
Me.ButSst.Values.ImageStates.ImageCheckedTracking = Nothing
Me.ButSst.Values.Text = ""
'
'NUDSst
'
Me.ProgressIndicator1.SetGroup(Me.NUDSst, 5)
Me.ProgressIndicator1.SetKind(Me.NUDSst, 1)
Me.NUDSst.Location = New System.Drawing.Point(459, 112)
Me.NUDSst.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
Me.NUDSst.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
Me.NUDSst.Name = "NUDSst"
Me.NUDSst.Size = New System.Drawing.Size(50, 20)
Me.NUDSst.TabIndex = 41
'
'LbSst
'
Me.ProgressIndicator1.SetGroup(Me.LbSst, 5)
Me.LbSst.Location = New System.Drawing.Point(10, 112)
Me.LbSst.Name = "LbSst"
Me.LbSst.Size = New System.Drawing.Size(443, 20)
Me.LbSst.TabIndex = 39
Me.LbSst.Text = "Thời gian chờ 'Hung logon sessions' trước khi tiếp tục tắt máy ( -1 = mặc định )"
Me.LbSst.Values.ExtraText = ""
Me.LbSst.Values.Image = Nothing
Me.LbSst.Values.Text = "Thời gian chờ 'Hung logon sessions' trước khi tiếp tục tắt máy ( -1 = mặc định )"
'
'Butkst
'
Me.ProgressIndicator1.SetKind(Me.Butkst, 2)
Me.ToolbarControl1.SetCommonText(Me.Butkst, MineLor.CommonText.Apply)
Me.ToolbarControl1.SetShowText(Me.Butkst, False)
Me.Butkst.Location = New System.Drawing.Point(296, 74)
Me.Butkst.Name = "Butkst"
Me.Butkst.Size = New System.Drawing.Size(24, 24)
Me.Butkst.TabIndex = 38
Me.Butkst.Values.ExtraText = ""
Me.Butkst.Values.Image = Nothing
Me.Butkst.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Butkst.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Butkst.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Butkst.Values.Text = ""
'
'Butkat
'
Me.ProgressIndicator1.SetGroup(Me.Butkat, 4)
Me.ProgressIndicator1.SetKind(Me.Butkat, 2)
Me.ToolbarControl1.SetCommonText(Me.Butkat, MineLor.CommonText.Apply)
Me.ToolbarControl1.SetShowText(Me.Butkat, False)
Me.Butkat.Location = New System.Drawing.Point(348, 48)
Me.Butkat.Name = "Butkat"
Me.Butkat.Size = New System.Drawing.Size(24, 24)
Me.Butkat.TabIndex = 37
Me.Butkat.Values.ExtraText = ""
Me.Butkat.Values.Image = Nothing
Me.Butkat.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Butkat.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Butkat.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Butkat.Values.Text = ""
'
'CBpdasd
'
Me.CBpdasd.Checked = False
Me.CBpdasd.CheckState = System.Windows.Forms.CheckState.Unchecked
Me.CBpdasd.Location = New System.Drawing.Point(13, 201)
Me.CBpdasd.Name = "CBpdasd"
Me.CBpdasd.Size = New System.Drawing.Size(446, 20)
Me.CBpdasd.TabIndex = 33
Me.CBpdasd.Text = "Power down khi tắt máy , tức là chưa tắt bộ nguồn ( cần BIOS có feature này )"
Me.CBpdasd.Values.ExtraText = ""
Me.CBpdasd.Values.Image = Nothing
Me.CBpdasd.Values.Text = "Power down khi tắt máy , tức là chưa tắt bộ nguồn ( cần BIOS có feature này )"
'
'Buthat
'
Me.ProgressIndicator1.SetGroup(Me.Buthat, 3)
Me.ProgressIndicator1.SetKind(Me.Buthat, 2)
Me.ToolbarControl1.SetCommonText(Me.Buthat, MineLor.CommonText.Apply)
Me.ToolbarControl1.SetShowText(Me.Buthat, False)
Me.Buthat.Location = New System.Drawing.Point(428, 17)
Me.Buthat.Name = "Buthat"
Me.Buthat.Size = New System.Drawing.Size(24, 24)
Me.Buthat.TabIndex = 32
Me.Buthat.Values.ExtraText = ""
Me.Buthat.Values.Image = Nothing
Me.Buthat.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Buthat.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Buthat.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Buthat.Values.Text = ""
'
'Lbkst
'
Me.Lbkst.Location = New System.Drawing.Point(10, 77)
Me.Lbkst.Name = "Lbkst"
Me.Lbkst.Size = New System.Drawing.Size(204, 20)
Me.Lbkst.TabIndex = 5
Me.Lbkst.Text = "Thời gian chờ trước khi KILL Service"
Me.Lbkst.Values.ExtraText = ""
Me.Lbkst.Values.Image = Nothing
Me.Lbkst.Values.Text = "Thời gian chờ trước khi KILL Service"
'
'Lbkat
'
Me.ProgressIndicator1.SetGroup(Me.Lbkat, 4)
Me.Lbkat.Location = New System.Drawing.Point(10, 50)
Me.Lbkat.Name = "Lbkat"
Me.Lbkat.Size = New System.Drawing.Size(256, 20)
Me.Lbkat.TabIndex = 3
Me.Lbkat.Text = "Thời gian chờ trước khi đóng ứng dụng bị lỗi"
Me.Lbkat.Values.ExtraText = ""
Me.Lbkat.Values.Image = Nothing
Me.Lbkat.Values.Text = "Thời gian chờ trước khi đóng ứng dụng bị lỗi"
'
'Lbhat
'
Me.ProgressIndicator1.SetGroup(Me.Lbhat, 3)
Me.Lbhat.Location = New System.Drawing.Point(10, 21)
Me.Lbhat.Name = "Lbhat"
Me.Lbhat.Size = New System.Drawing.Size(336, 20)
Me.Lbhat.TabIndex = 1
Me.Lbhat.Text = "Thời gian chờ trước khi đóng ứng dụng bị ""không đáp ứng"""
Me.Lbhat.Values.ExtraText = ""
Me.Lbhat.Values.Image = Nothing
Me.Lbhat.Values.Text = "Thời gian chờ trước khi đóng ứng dụng bị ""không đáp ứng"""
'
'CBcpf
'
Me.CBcpf.Checked = False
Me.CBcpf.CheckState = System.Windows.Forms.CheckState.Unchecked
Me.CBcpf.Location = New System.Drawing.Point(13, 178)
Me.CBcpf.Name = "CBcpf"
Me.CBcpf.Size = New System.Drawing.Size(240, 20)
Me.CBcpf.TabIndex = 0
Me.CBcpf.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
Me.CBcpf.Values.ExtraText = ""
Me.CBcpf.Values.Image = Nothing
Me.CBcpf.Values.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
'
'GBstartup
'
Me.GBstartup.Controls.Add(Me.Butboottime)
Me.GBstartup.Controls.Add(Me.NUDboottime)
Me.GBstartup.Controls.Add(Me.Butact)
Me.GBstartup.Controls.Add(Me.Lbact)
Me.GBstartup.Controls.Add(Me.NUDact)
Me.GBstartup.Controls.Add(Me.LVboot)
Me.GBstartup.Controls.Add(Me.Butbootini)
Me.GBstartup.Controls.Add(Me.CBbe)
Me.GBstartup.Controls.Add(Me.Butmsconfig)
Me.GBstartup.Controls.Add(Me.CBrbo)
Me.GBstartup.Controls.Add(Me.Lbbt)
Me.GBstartup.Location = New System.Drawing.Point(12, 3)
Me.GBstartup.Name = "GBstartup"
Me.GBstartup.Size = New System.Drawing.Size(549, 245)
Me.GBstartup.TabIndex = 2
Me.GBstartup.TabStop = False
Me.GBstartup.Text = "Khởi động"
'
'Butboottime
'
Me.ProgressIndicator1.SetKind(Me.Butboottime, 2)
Me.ToolbarControl1.SetCommonText(Me.Butboottime, MineLor.CommonText.Apply)
Me.ToolbarControl1.SetShowText(Me.Butboottime, False)
Me.Butboottime.Location = New System.Drawing.Point(418, 101)
Me.Butboottime.Name = "Butboottime"
Me.Butboottime.Size = New System.Drawing.Size(24, 24)
Me.Butboottime.TabIndex = 29
Me.Butboottime.Values.ExtraText = ""
Me.Butboottime.Values.Image = Nothing
Me.Butboottime.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Butboottime.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Butboottime.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Butboottime.Values.Text = ""
'
'NUDboottime
'
Me.ProgressIndicator1.SetGroup(Me.NUDboottime, 1)
Me.ProgressIndicator1.SetKind(Me.NUDboottime, 1)
Me.NUDboottime.Location = New System.Drawing.Point(362, 103)
Me.NUDboottime.Maximum = New Decimal(New Integer() {999, 0, 0, 0})
Me.NUDboottime.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
Me.NUDboottime.Name = "NUDboottime"
Me.NUDboottime.Size = New System.Drawing.Size(50, 20)
Me.NUDboottime.TabIndex = 28
Me.NUDboottime.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'Butact
'
Me.ProgressIndicator1.SetGroup(Me.Butact, 2)
Me.ProgressIndicator1.SetKind(Me.Butact, 2)
Me.ToolbarControl1.SetCommonText(Me.Butact, MineLor.CommonText.Apply)
Me.ToolbarControl1.SetShowText(Me.Butact, False)
Me.Butact.Location = New System.Drawing.Point(293, 158)
Me.Butact.Name = "Butact"
Me.Butact.Size = New System.Drawing.Size(24, 24)
Me.Butact.TabIndex = 26
Me.Butact.Values.ExtraText = ""
Me.Butact.Values.Image = Nothing
Me.Butact.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Butact.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Butact.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Butact.Values.Text = ""
'
'Lbact
'
Me.ProgressIndicator1.SetGroup(Me.Lbact, 2)
Me.Lbact.Location = New System.Drawing.Point(12, 160)
Me.Lbact.Name = "Lbact"
Me.Lbact.Size = New System.Drawing.Size(219, 20)
Me.Lbact.TabIndex = 2
Me.Lbact.Text = "Thời gian chờ khi kiểm tra đĩa cứng (s)"
Me.Lbact.Values.ExtraText = ""
Me.Lbact.Values.Image = Nothing
Me.Lbact.Values.Text = "Thời gian chờ khi kiểm tra đĩa cứng (s)"
'
'NUDact
'
Me.ProgressIndicator1.SetGroup(Me.NUDact, 2)
Me.ProgressIndicator1.SetKind(Me.NUDact, 1)
Me.NUDact.Location = New System.Drawing.Point(237, 160)
Me.NUDact.Name = "NUDact"
Me.NUDact.Size = New System.Drawing.Size(50, 20)
Me.NUDact.TabIndex = 27
Me.NUDact.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
'
'LVboot
'
Me.LVboot.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumn, Me.ValueColumn})
Me.LVboot.FullRowSelect = True
Me.LVboot.GridLines = True
Me.LVboot.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
Me.LVboot.Location = New System.Drawing.Point(13, 19)
Me.LVboot.Name = "LVboot"
Me.LVboot.Size = New System.Drawing.Size(402, 78)
Me.LVboot.TabIndex = 0
Me.LVboot.UseCompatibleStateImageBehavior = False
Me.LVboot.View = System.Windows.Forms.View.Details
'
'NameColumn
'
Me.NameColumn.Text = "Tên các menu khởi động"
Me.NameColumn.Width = 280
'
'ValueColumn
'
Me.ValueColumn.Text = "Là mặc định"
Me.ValueColumn.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
Me.ValueColumn.Width = 80
'
'Butbootini
'
Me.ToolbarControl1.SetCommonText(Me.Butbootini, MineLor.CommonText.Open)
Me.ToolbarControl1.SetShowText(Me.Butbootini, False)
Me.Butbootini.Location = New System.Drawing.Point(422, 33)
Me.Butbootini.Name = "Butbootini"
Me.Butbootini.Size = New System.Drawing.Size(100, 24)
Me.Butbootini.TabIndex = 5
Me.Butbootini.Text = "boot.ini"
Me.Butbootini.Values.ExtraText = ""
Me.Butbootini.Values.Image = Nothing
Me.Butbootini.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Butbootini.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Butbootini.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Butbootini.Values.Text = "boot.ini"
'
'CBbe
'
Me.CBbe.Checked = False
Me.CBbe.CheckState = System.Windows.Forms.CheckState.Unchecked
Me.CBbe.Location = New System.Drawing.Point(15, 194)
Me.CBbe.Name = "CBbe"
Me.CBbe.Size = New System.Drawing.Size(263, 20)
Me.CBbe.TabIndex = 30
Me.CBbe.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
Me.CBbe.Values.ExtraText = ""
Me.CBbe.Values.Image = Nothing
Me.CBbe.Values.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
'
'Butmsconfig
'
Me.ToolbarControl1.SetCommonText(Me.Butmsconfig, MineLor.CommonText.Open)
Me.ToolbarControl1.SetShowText(Me.Butmsconfig, False)
Me.Butmsconfig.Location = New System.Drawing.Point(422, 62)
Me.Butmsconfig.Name = "Butmsconfig"
Me.Butmsconfig.Size = New System.Drawing.Size(100, 24)
Me.Butmsconfig.TabIndex = 6
Me.Butmsconfig.Text = "MSConfig"
Me.Butmsconfig.Values.ExtraText = ""
Me.Butmsconfig.Values.Image = Nothing
Me.Butmsconfig.Values.ImageStates.ImageCheckedNormal = Nothing
Me.Butmsconfig.Values.ImageStates.ImageCheckedPressed = Nothing
Me.Butmsconfig.Values.ImageStates.ImageCheckedTracking = Nothing
Me.Butmsconfig.Values.Text = "MSConfig"
'
'CBrbo
'
Me.CBrbo.Checked = False
Me.CBrbo.CheckState = System.Windows.Forms.CheckState.Unchecked
Me.CBrbo.Location = New System.Drawing.Point(15, 217)
Me.CBrbo.Name = "CBrbo"
Me.CBrbo.Size = New System.Drawing.Size(454, 20)
Me.CBrbo.TabIndex = 4
Me.CBrbo.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
Me.CBrbo.Values.ExtraText = ""
Me.CBrbo.Values.Image = Nothing
Me.CBrbo.Values.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
'
'Lbbt
'
Me.ProgressIndicator1.SetGroup(Me.Lbbt, 1)
Me.Lbbt.Location = New System.Drawing.Point(12, 100)
Me.Lbbt.Name = "Lbbt"
Me.Lbbt.Size = New System.Drawing.Size(344, 52)
Me.Lbbt.TabIndex = 1
Me.Lbbt.Text = "Thời gian chờ lúc hiện menu khởi động" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu 0 muốn chờ -> chọn 0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu bắt buột" & _
" phải chọn Boot Item mới được Boot -> chọn -1"
Me.Lbbt.Values.ExtraText = ""
Me.Lbbt.Values.Image = Nothing
Me.Lbbt.Values.Text = "Thời gian chờ lúc hiện menu khởi động" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu 0 muốn chờ -> chọn 0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nếu bắt buột" & _
" phải chọn Boot Item mới được Boot -> chọn -1"
'
'StartupShutdownPanel
'
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
Me.Controls.Add(Me.GBshutdown)
Me.Controls.Add(Me.GBstartup)
Me.Name = "PanelStartupShutdown"
Me.Size = New System.Drawing.Size(575, 530)
Me.GBshutdown.ResumeLayout(False)
Me.GBshutdown.PerformLayout()
CType(Me.NUDKst, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.NUDKat, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.NUDHat, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.NUDSst, System.ComponentModel.ISupportInitialize).EndInit()
Me.GBstartup.ResumeLayout(False)
Me.GBstartup.PerformLayout()
CType(Me.NUDboottime, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.NUDact, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.ToolbarControl1, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

    End Sub
    Public WithEvents NameColumn As System.Windows.Forms.ColumnHeader
    Public WithEvents ValueColumn As System.Windows.Forms.ColumnHeader
    Private WithEvents GBshutdown As System.Windows.Forms.GroupBox
    Private WithEvents Buthat As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Lbkst As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lbkat As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lbhat As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBcpf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents GBstartup As System.Windows.Forms.GroupBox
    Private WithEvents Butboottime As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDboottime As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDact As System.Windows.Forms.NumericUpDown
    Private WithEvents Butact As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butmsconfig As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butbootini As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBrbo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Lbact As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lbbt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LVboot As ListViewHost
    Private WithEvents CBpdasd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBbe As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Butkst As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butkat As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LbSst As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ButSst As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDSst As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDKst As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDKat As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDHat As System.Windows.Forms.NumericUpDown
    Private WithEvents ProgressIndicator1 As ProgressIndicator
    Private WithEvents ToolbarControl1 As ToolbarControl

End Class
