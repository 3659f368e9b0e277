Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelStartupShutdown
    Inherits System.Windows.Forms.UserControl

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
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
        Me.Butact = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbact = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDact = New System.Windows.Forms.NumericUpDown
        Me.CBbe = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBrbo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ContainerPanel1 = New Global.c.c.ContainerPanel
        Me.ActionPanel1 = New Global.c.c.ActionPanel
        Me.GBstartup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.GBshutdown = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        CType(Me.NUDKst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDKat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDHat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDSst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ContainerPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBstartup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBstartup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBstartup.Panel.SuspendLayout()
        Me.GBstartup.SuspendLayout()
        CType(Me.GBshutdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBshutdown.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBshutdown.Panel.SuspendLayout()
        Me.GBshutdown.SuspendLayout()
        Me.SuspendLayout()
        '
        'NUDKst
        '
        Me.ContainerPanel1.SetGroup(Me.NUDKst, 6)
        Me.ContainerPanel1.SetRole(Me.NUDKst, 1)
        Me.NUDKst.Location = New System.Drawing.Point(213, 58)
        Me.NUDKst.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDKst.Name = "NUDKst"
        Me.NUDKst.Size = New System.Drawing.Size(70, 20)
        Me.NUDKst.TabIndex = 44
        '
        'NUDKat
        '
        Me.ContainerPanel1.SetGroup(Me.NUDKat, 4)
        Me.ContainerPanel1.SetRole(Me.NUDKat, 1)
        Me.NUDKat.Location = New System.Drawing.Point(265, 32)
        Me.NUDKat.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDKat.Name = "NUDKat"
        Me.NUDKat.Size = New System.Drawing.Size(70, 20)
        Me.NUDKat.TabIndex = 43
        '
        'NUDHat
        '
        Me.ContainerPanel1.SetGroup(Me.NUDHat, 3)
        Me.ContainerPanel1.SetRole(Me.NUDHat, 1)
        Me.NUDHat.Location = New System.Drawing.Point(345, 1)
        Me.NUDHat.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDHat.Name = "NUDHat"
        Me.NUDHat.Size = New System.Drawing.Size(70, 20)
        Me.NUDHat.TabIndex = 42
        '
        'ButSst
        '
        Me.ContainerPanel1.SetGroup(Me.ButSst, 5)
        Me.ContainerPanel1.SetRole(Me.ButSst, 2)
        Me.ContainerPanel1.SetToolTip(Me.ButSst, Localization.CommonText.RestoreDefault)
        Me.ContainerPanel1.SetShowText(Me.ButSst, False)
        Me.ButSst.Location = New System.Drawing.Point(508, 92)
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
        Me.ContainerPanel1.SetGroup(Me.NUDSst, 5)
        Me.ContainerPanel1.SetRole(Me.NUDSst, 1)
        Me.NUDSst.Location = New System.Drawing.Point(452, 94)
        Me.NUDSst.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.NUDSst.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.NUDSst.Name = "NUDSst"
        Me.NUDSst.Size = New System.Drawing.Size(50, 20)
        Me.NUDSst.TabIndex = 41
        '
        'LbSst
        '
        Me.ContainerPanel1.SetGroup(Me.LbSst, 5)
        Me.LbSst.Location = New System.Drawing.Point(3, 94)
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
        Me.ContainerPanel1.SetGroup(Me.Butkst, 6)
        Me.ContainerPanel1.SetRole(Me.Butkst, 2)
        Me.ContainerPanel1.SetToolTip(Me.Butkst, Localization.CommonText.RestoreDefault)
        Me.ContainerPanel1.SetShowText(Me.Butkst, False)
        Me.Butkst.Location = New System.Drawing.Point(289, 56)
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
        Me.ContainerPanel1.SetGroup(Me.Butkat, 4)
        Me.ContainerPanel1.SetRole(Me.Butkat, 2)
        Me.ContainerPanel1.SetToolTip(Me.Butkat, Localization.CommonText.RestoreDefault)
        Me.ContainerPanel1.SetShowText(Me.Butkat, False)
        Me.Butkat.Location = New System.Drawing.Point(341, 30)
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
        Me.CBpdasd.Location = New System.Drawing.Point(6, 183)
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
        Me.ContainerPanel1.SetGroup(Me.Buthat, 3)
        Me.ContainerPanel1.SetRole(Me.Buthat, 2)
        Me.ContainerPanel1.SetToolTip(Me.Buthat, Localization.CommonText.RestoreDefault)
        Me.ContainerPanel1.SetShowText(Me.Buthat, False)
        Me.Buthat.Location = New System.Drawing.Point(421, -1)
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
        Me.ContainerPanel1.SetGroup(Me.Lbkst, 6)
        Me.Lbkst.Location = New System.Drawing.Point(3, 59)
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
        Me.ContainerPanel1.SetGroup(Me.Lbkat, 4)
        Me.Lbkat.Location = New System.Drawing.Point(3, 32)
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
        Me.ContainerPanel1.SetGroup(Me.Lbhat, 3)
        Me.Lbhat.Location = New System.Drawing.Point(3, 3)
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
        Me.CBcpf.Location = New System.Drawing.Point(6, 160)
        Me.CBcpf.Name = "CBcpf"
        Me.CBcpf.Size = New System.Drawing.Size(240, 20)
        Me.CBcpf.TabIndex = 0
        Me.CBcpf.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
        Me.CBcpf.Values.ExtraText = ""
        Me.CBcpf.Values.Image = Nothing
        Me.CBcpf.Values.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
        '
        'Butact
        '
        Me.ContainerPanel1.SetGroup(Me.Butact, 2)
        Me.ContainerPanel1.SetRole(Me.Butact, 2)
        Me.ContainerPanel1.SetToolTip(Me.Butact, Localization.CommonText.RestoreDefault)
        Me.ContainerPanel1.SetShowText(Me.Butact, False)
        Me.Butact.Location = New System.Drawing.Point(284, 1)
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
        Me.ContainerPanel1.SetGroup(Me.Lbact, 2)
        Me.Lbact.Location = New System.Drawing.Point(3, 3)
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
        Me.ContainerPanel1.SetGroup(Me.NUDact, 2)
        Me.ContainerPanel1.SetRole(Me.NUDact, 1)
        Me.NUDact.Location = New System.Drawing.Point(228, 3)
        Me.NUDact.Name = "NUDact"
        Me.NUDact.Size = New System.Drawing.Size(50, 20)
        Me.NUDact.TabIndex = 27
        Me.NUDact.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBbe
        '
        Me.CBbe.Location = New System.Drawing.Point(6, 37)
        Me.CBbe.Name = "CBbe"
        Me.CBbe.Size = New System.Drawing.Size(263, 20)
        Me.CBbe.TabIndex = 30
        Me.CBbe.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
        Me.CBbe.Values.ExtraText = ""
        Me.CBbe.Values.Image = Nothing
        Me.CBbe.Values.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
        '
        'CBrbo
        '
        Me.CBrbo.Location = New System.Drawing.Point(6, 60)
        Me.CBrbo.Name = "CBrbo"
        Me.CBrbo.Size = New System.Drawing.Size(454, 20)
        Me.CBrbo.TabIndex = 4
        Me.CBrbo.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
        Me.CBrbo.Values.ExtraText = ""
        Me.CBrbo.Values.Image = Nothing
        Me.CBrbo.Values.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
        '
        'GBstartup
        '
        Me.GBstartup.AutoSize = True
        Me.GBstartup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBstartup.HeaderVisibleSecondary = False
        Me.GBstartup.Location = New System.Drawing.Point(3, 3)
        Me.GBstartup.Name = "GBstartup"
        '
        'GBstartup.Panel
        '
        Me.GBstartup.Panel.Controls.Add(Me.NUDact)
        Me.GBstartup.Panel.Controls.Add(Me.Lbact)
        Me.GBstartup.Panel.Controls.Add(Me.CBrbo)
        Me.GBstartup.Panel.Controls.Add(Me.Butact)
        Me.GBstartup.Panel.Controls.Add(Me.CBbe)
        Me.GBstartup.Size = New System.Drawing.Size(463, 105)
        Me.GBstartup.TabIndex = 4
        Me.GBstartup.Text = "Khởi động"
        Me.GBstartup.ValuesPrimary.Description = ""
        Me.GBstartup.ValuesPrimary.Heading = "Khởi động"
        Me.GBstartup.ValuesPrimary.Image = Nothing
        Me.GBstartup.ValuesSecondary.Description = ""
        Me.GBstartup.ValuesSecondary.Heading = "Description"
        Me.GBstartup.ValuesSecondary.Image = Nothing
        '
        'GBshutdown
        '
        Me.GBshutdown.AutoSize = True
        Me.GBshutdown.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBshutdown.HeaderVisibleSecondary = False
        Me.GBshutdown.Location = New System.Drawing.Point(3, 114)
        Me.GBshutdown.Name = "GBshutdown"
        '
        'GBshutdown.Panel
        '
        Me.GBshutdown.Panel.Controls.Add(Me.Butkst)
        Me.GBshutdown.Panel.Controls.Add(Me.ButSst)
        Me.GBshutdown.Panel.Controls.Add(Me.LbSst)
        Me.GBshutdown.Panel.Controls.Add(Me.CBcpf)
        Me.GBshutdown.Panel.Controls.Add(Me.CBpdasd)
        Me.GBshutdown.Panel.Controls.Add(Me.NUDKst)
        Me.GBshutdown.Panel.Controls.Add(Me.NUDSst)
        Me.GBshutdown.Panel.Controls.Add(Me.Lbkst)
        Me.GBshutdown.Panel.Controls.Add(Me.Lbhat)
        Me.GBshutdown.Panel.Controls.Add(Me.Buthat)
        Me.GBshutdown.Panel.Controls.Add(Me.Butkat)
        Me.GBshutdown.Panel.Controls.Add(Me.NUDHat)
        Me.GBshutdown.Panel.Controls.Add(Me.Lbkat)
        Me.GBshutdown.Panel.Controls.Add(Me.NUDKat)
        Me.GBshutdown.Size = New System.Drawing.Size(535, 228)
        Me.GBshutdown.TabIndex = 5
        Me.GBshutdown.Text = "Tắt máy"
        Me.GBshutdown.ValuesPrimary.Description = ""
        Me.GBshutdown.ValuesPrimary.Heading = "Tắt máy"
        Me.GBshutdown.ValuesPrimary.Image = Nothing
        Me.GBshutdown.ValuesSecondary.Description = ""
        Me.GBshutdown.ValuesSecondary.Heading = "Description"
        Me.GBshutdown.ValuesSecondary.Image = Nothing
        '
        'PanelStartupShutdown
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.GBshutdown)
        Me.Controls.Add(Me.GBstartup)
        Me.Name = "PanelStartupShutdown"
        Me.Size = New System.Drawing.Size(575, 530)
        CType(Me.NUDKst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDKat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDHat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDSst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ContainerPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GBstartup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBstartup.Panel.ResumeLayout(False)
        Me.GBstartup.Panel.PerformLayout()
        CType(Me.GBstartup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBstartup.ResumeLayout(False)
        CType(Me.GBshutdown.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBshutdown.Panel.ResumeLayout(False)
        Me.GBshutdown.Panel.PerformLayout()
        CType(Me.GBshutdown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBshutdown.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents Buthat As ComponentFactory.Krypton.Toolkit.KryptonButton

    Private WithEvents Lbkst As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private WithEvents Lbkat As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private WithEvents Lbhat As ComponentFactory.Krypton.Toolkit.KryptonLabel

    Private WithEvents CBcpf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents NUDact As System.Windows.Forms.NumericUpDown

    Private WithEvents Butact As ComponentFactory.Krypton.Toolkit.KryptonButton

    Private WithEvents CBrbo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

    Private WithEvents Lbact As ComponentFactory.Krypton.Toolkit.KryptonLabel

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

    Private WithEvents ContainerPanel1 As Global.c.c.ContainerPanel

    Private WithEvents ActionPanel1 As Global.c.c.ActionPanel

    Private WithEvents GBstartup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup

    Private WithEvents GBshutdown As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup

End Class

End Namespace
