<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class PanelStartupShutdown
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not IsNothing(components) Then
                components.Dispose()
            End If

        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.serviceKillInput = New System.Windows.Forms.NumericUpDown()
        Me.appKillInput = New System.Windows.Forms.NumericUpDown()
        Me.hungAppInput = New System.Windows.Forms.NumericUpDown()
        Me.hungLogonButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.hungLogonInput = New System.Windows.Forms.NumericUpDown()
        Me.hungLogonLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.serviceKillButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.appKillButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.powerDownCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.hungAppButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.serviceKillLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.appKillLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.hungAppLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.pageFileCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.diskCheckButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.diskCheckLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.diskCheckInput = New System.Windows.Forms.NumericUpDown()
        Me.skipDiskCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lastKnownGoodCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.hardwarePanel = New BannerControl()
        Me.servicesPanel = New ContentPanel2()
        Me.startupGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.shutdownGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        CType(Me.serviceKillInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.appKillInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hungAppInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hungLogonInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.diskCheckInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.hardwarePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startupGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.startupGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.startupGroup.Panel.SuspendLayout()
        Me.startupGroup.SuspendLayout()
        CType(Me.shutdownGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.shutdownGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.shutdownGroup.Panel.SuspendLayout()
        Me.shutdownGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'serviceKillInput
        '
        Me.hardwarePanel.SetColumn(Me.serviceKillInput, 6)
        Me.hardwarePanel.SetRow(Me.serviceKillInput, 1)
        Me.serviceKillInput.Location = New System.Drawing.Point(213, 58)
        Me.serviceKillInput.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.serviceKillInput.Name = "NUDKst"
        Me.serviceKillInput.Size = New System.Drawing.Size(70, 20)
        Me.serviceKillInput.TabIndex = 44
        '
        'appKillInput
        '
        Me.hardwarePanel.SetColumn(Me.appKillInput, 4)
        Me.hardwarePanel.SetRow(Me.appKillInput, 1)
        Me.appKillInput.Location = New System.Drawing.Point(265, 32)
        Me.appKillInput.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.appKillInput.Name = "NUDKat"
        Me.appKillInput.Size = New System.Drawing.Size(70, 20)
        Me.appKillInput.TabIndex = 43
        '
        'hungAppInput
        '
        Me.hardwarePanel.SetColumn(Me.hungAppInput, 3)
        Me.hardwarePanel.SetRow(Me.hungAppInput, 1)
        Me.hungAppInput.Location = New System.Drawing.Point(345, 1)
        Me.hungAppInput.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.hungAppInput.Name = "NUDHat"
        Me.hungAppInput.Size = New System.Drawing.Size(70, 20)
        Me.hungAppInput.TabIndex = 42
        '
        'hungLogonButton
        '
        Me.hardwarePanel.SetColumn(Me.hungLogonButton, 5)
        Me.hardwarePanel.SetRow(Me.hungLogonButton, 2)
        Me.servicesPanel.SetTextVisible(Me.hungLogonButton, ResourceKeys.CommonText.Apply)
        Me.servicesPanel.SetTwoWayTweak(Me.hungLogonButton, False)
        Me.hungLogonButton.Location = New System.Drawing.Point(508, 92)
        Me.hungLogonButton.Name = "ButSst"
        Me.hungLogonButton.Size = New System.Drawing.Size(24, 24)
        Me.hungLogonButton.TabIndex = 40
        Me.hungLogonButton.Values.ExtraText = ""
        Me.hungLogonButton.Values.Image = Nothing
        Me.hungLogonButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.hungLogonButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.hungLogonButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.hungLogonButton.Values.Text = ""
        '
        'hungLogonInput
        '
        Me.hardwarePanel.SetColumn(Me.hungLogonInput, 5)
        Me.hardwarePanel.SetRow(Me.hungLogonInput, 1)
        Me.hungLogonInput.Location = New System.Drawing.Point(452, 94)
        Me.hungLogonInput.Maximum = New Decimal(New Integer() {9999, 0, 0, 0})
        Me.hungLogonInput.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.hungLogonInput.Name = "NUDSst"
        Me.hungLogonInput.Size = New System.Drawing.Size(50, 20)
        Me.hungLogonInput.TabIndex = 41
        '
        'hungLogonLabel
        '
        Me.hardwarePanel.SetColumn(Me.hungLogonLabel, 5)
        Me.hungLogonLabel.Location = New System.Drawing.Point(3, 94)
        Me.hungLogonLabel.Name = "LbSst"
        Me.hungLogonLabel.Size = New System.Drawing.Size(443, 20)
        Me.hungLogonLabel.TabIndex = 39
        Me.hungLogonLabel.Text = "Thời gian chờ 'Hung logon sessions' trước khi tiếp tục tắt máy ( -1 = mặc định )"
        Me.hungLogonLabel.Values.ExtraText = ""
        Me.hungLogonLabel.Values.Image = Nothing
        Me.hungLogonLabel.Values.Text = "Thời gian chờ 'Hung logon sessions' trước khi tiếp tục tắt máy ( -1 = mặc định )"
        '
        'serviceKillButton
        '
        Me.hardwarePanel.SetColumn(Me.serviceKillButton, 6)
        Me.hardwarePanel.SetRow(Me.serviceKillButton, 2)
        Me.servicesPanel.SetTextVisible(Me.serviceKillButton, ResourceKeys.CommonText.Apply)
        Me.servicesPanel.SetTwoWayTweak(Me.serviceKillButton, False)
        Me.serviceKillButton.Location = New System.Drawing.Point(289, 56)
        Me.serviceKillButton.Name = "Butkst"
        Me.serviceKillButton.Size = New System.Drawing.Size(24, 24)
        Me.serviceKillButton.TabIndex = 38
        Me.serviceKillButton.Values.ExtraText = ""
        Me.serviceKillButton.Values.Image = Nothing
        Me.serviceKillButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.serviceKillButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.serviceKillButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.serviceKillButton.Values.Text = ""
        '
        'appKillButton
        '
        Me.hardwarePanel.SetColumn(Me.appKillButton, 4)
        Me.hardwarePanel.SetRow(Me.appKillButton, 2)
        Me.servicesPanel.SetTextVisible(Me.appKillButton, ResourceKeys.CommonText.Apply)
        Me.servicesPanel.SetTwoWayTweak(Me.appKillButton, False)
        Me.appKillButton.Location = New System.Drawing.Point(341, 30)
        Me.appKillButton.Name = "Butkat"
        Me.appKillButton.Size = New System.Drawing.Size(24, 24)
        Me.appKillButton.TabIndex = 37
        Me.appKillButton.Values.ExtraText = ""
        Me.appKillButton.Values.Image = Nothing
        Me.appKillButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.appKillButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.appKillButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.appKillButton.Values.Text = ""
        '
        'powerDownCheckBox
        '
        Me.powerDownCheckBox.Location = New System.Drawing.Point(6, 183)
        Me.powerDownCheckBox.Name = "CBpdasd"
        Me.powerDownCheckBox.Size = New System.Drawing.Size(446, 20)
        Me.powerDownCheckBox.TabIndex = 33
        Me.powerDownCheckBox.Text = "Power down khi tắt máy , tức là chưa tắt bộ nguồn ( cần BIOS có feature này )"
        Me.powerDownCheckBox.Values.ExtraText = ""
        Me.powerDownCheckBox.Values.Image = Nothing
        Me.powerDownCheckBox.Values.Text = "Power down khi tắt máy , tức là chưa tắt bộ nguồn ( cần BIOS có feature này )"
        '
        'hungAppButton
        '
        Me.hardwarePanel.SetColumn(Me.hungAppButton, 3)
        Me.hardwarePanel.SetRow(Me.hungAppButton, 2)
        Me.servicesPanel.SetTextVisible(Me.hungAppButton, ResourceKeys.CommonText.Apply)
        Me.servicesPanel.SetTwoWayTweak(Me.hungAppButton, False)
        Me.hungAppButton.Location = New System.Drawing.Point(421, -1)
        Me.hungAppButton.Name = "Buthat"
        Me.hungAppButton.Size = New System.Drawing.Size(24, 24)
        Me.hungAppButton.TabIndex = 32
        Me.hungAppButton.Values.ExtraText = ""
        Me.hungAppButton.Values.Image = Nothing
        Me.hungAppButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.hungAppButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.hungAppButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.hungAppButton.Values.Text = ""
        '
        'serviceKillLabel
        '
        Me.hardwarePanel.SetColumn(Me.serviceKillLabel, 6)
        Me.serviceKillLabel.Location = New System.Drawing.Point(3, 59)
        Me.serviceKillLabel.Name = "Lbkst"
        Me.serviceKillLabel.Size = New System.Drawing.Size(204, 20)
        Me.serviceKillLabel.TabIndex = 5
        Me.serviceKillLabel.Text = "Thời gian chờ trước khi KILL Service"
        Me.serviceKillLabel.Values.ExtraText = ""
        Me.serviceKillLabel.Values.Image = Nothing
        Me.serviceKillLabel.Values.Text = "Thời gian chờ trước khi KILL Service"
        '
        'appKillLabel
        '
        Me.hardwarePanel.SetColumn(Me.appKillLabel, 4)
        Me.appKillLabel.Location = New System.Drawing.Point(3, 32)
        Me.appKillLabel.Name = "Lbkat"
        Me.appKillLabel.Size = New System.Drawing.Size(256, 20)
        Me.appKillLabel.TabIndex = 3
        Me.appKillLabel.Text = "Thời gian chờ trước khi đóng ứng dụng bị lỗi"
        Me.appKillLabel.Values.ExtraText = ""
        Me.appKillLabel.Values.Image = Nothing
        Me.appKillLabel.Values.Text = "Thời gian chờ trước khi đóng ứng dụng bị lỗi"
        '
        'hungAppLabel
        '
        Me.hardwarePanel.SetColumn(Me.hungAppLabel, 3)
        Me.hungAppLabel.Location = New System.Drawing.Point(3, 3)
        Me.hungAppLabel.Name = "Lbhat"
        Me.hungAppLabel.Size = New System.Drawing.Size(336, 20)
        Me.hungAppLabel.TabIndex = 1
        Me.hungAppLabel.Text = "Thời gian chờ trước khi đóng ứng dụng bị ""không đáp ứng"""
        Me.hungAppLabel.Values.ExtraText = ""
        Me.hungAppLabel.Values.Image = Nothing
        Me.hungAppLabel.Values.Text = "Thời gian chờ trước khi đóng ứng dụng bị ""không đáp ứng"""
        '
        'pageFileCheckBox
        '
        Me.pageFileCheckBox.Location = New System.Drawing.Point(6, 160)
        Me.pageFileCheckBox.Name = "CBcpf"
        Me.pageFileCheckBox.Size = New System.Drawing.Size(240, 20)
        Me.pageFileCheckBox.TabIndex = 0
        Me.pageFileCheckBox.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
        Me.pageFileCheckBox.Values.ExtraText = ""
        Me.pageFileCheckBox.Values.Image = Nothing
        Me.pageFileCheckBox.Values.Text = "Xóa Bộ nhớ ảo khi tắt máy ( chậm hơn )"
        '
        'diskCheckButton
        '
        Me.hardwarePanel.SetColumn(Me.diskCheckButton, 2)
        Me.hardwarePanel.SetRow(Me.diskCheckButton, 2)
        Me.servicesPanel.SetTextVisible(Me.diskCheckButton, ResourceKeys.CommonText.Apply)
        Me.servicesPanel.SetTwoWayTweak(Me.diskCheckButton, False)
        Me.diskCheckButton.Location = New System.Drawing.Point(284, 1)
        Me.diskCheckButton.Name = "Butact"
        Me.diskCheckButton.Size = New System.Drawing.Size(24, 24)
        Me.diskCheckButton.TabIndex = 26
        Me.diskCheckButton.Values.ExtraText = ""
        Me.diskCheckButton.Values.Image = Nothing
        Me.diskCheckButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.diskCheckButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.diskCheckButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.diskCheckButton.Values.Text = ""
        '
        'diskCheckLabel
        '
        Me.hardwarePanel.SetColumn(Me.diskCheckLabel, 2)
        Me.diskCheckLabel.Location = New System.Drawing.Point(3, 3)
        Me.diskCheckLabel.Name = "Lbact"
        Me.diskCheckLabel.Size = New System.Drawing.Size(219, 20)
        Me.diskCheckLabel.TabIndex = 2
        Me.diskCheckLabel.Text = "Thời gian chờ khi kiểm tra đĩa cứng (s)"
        Me.diskCheckLabel.Values.ExtraText = ""
        Me.diskCheckLabel.Values.Image = Nothing
        Me.diskCheckLabel.Values.Text = "Thời gian chờ khi kiểm tra đĩa cứng (s)"
        '
        'diskCheckInput
        '
        Me.hardwarePanel.SetColumn(Me.diskCheckInput, 2)
        Me.hardwarePanel.SetRow(Me.diskCheckInput, 1)
        Me.diskCheckInput.Location = New System.Drawing.Point(228, 3)
        Me.diskCheckInput.Name = "NUDact"
        Me.diskCheckInput.Size = New System.Drawing.Size(50, 20)
        Me.diskCheckInput.TabIndex = 27
        Me.diskCheckInput.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'skipDiskCheckBox
        '
        Me.skipDiskCheckBox.Location = New System.Drawing.Point(6, 37)
        Me.skipDiskCheckBox.Name = "CBbe"
        Me.skipDiskCheckBox.Size = New System.Drawing.Size(263, 20)
        Me.skipDiskCheckBox.TabIndex = 30
        Me.skipDiskCheckBox.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
        Me.skipDiskCheckBox.Values.ExtraText = ""
        Me.skipDiskCheckBox.Values.Image = Nothing
        Me.skipDiskCheckBox.Values.Text = "Bỏ qua việc kiểm tra đĩa cứng lúc khởi động"
        '
        'lastKnownGoodCheckBox
        '
        Me.lastKnownGoodCheckBox.Location = New System.Drawing.Point(6, 60)
        Me.lastKnownGoodCheckBox.Name = "CBrbo"
        Me.lastKnownGoodCheckBox.Size = New System.Drawing.Size(454, 20)
        Me.lastKnownGoodCheckBox.TabIndex = 4
        Me.lastKnownGoodCheckBox.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
        Me.lastKnownGoodCheckBox.Values.ExtraText = ""
        Me.lastKnownGoodCheckBox.Values.Image = Nothing
        Me.lastKnownGoodCheckBox.Values.Text = "Tạo Last known good configuration ( bỏ sẽ khởi động nhanh hơn , không nên )"
        '
        'startupGroup
        '
        Me.startupGroup.AutoSize = True
        Me.startupGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.TabCustom1
        Me.startupGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.startupGroup.HeaderVisibleSecondary = False
        Me.startupGroup.Location = New System.Drawing.Point(3, 3)
        Me.startupGroup.Name = "GBstartup"
        '
        'startupGroup.Panel
        '
        Me.startupGroup.Panel.Controls.Add(Me.diskCheckButton)
        Me.startupGroup.Panel.Controls.Add(Me.diskCheckLabel)
        Me.startupGroup.Panel.Controls.Add(Me.lastKnownGoodCheckBox)
        Me.startupGroup.Panel.Controls.Add(Me.diskCheckInput)
        Me.startupGroup.Panel.Controls.Add(Me.skipDiskCheckBox)
        Me.startupGroup.Size = New System.Drawing.Size(463, 105)
        Me.startupGroup.TabIndex = 4
        Me.startupGroup.Text = "Khởi động"
        Me.startupGroup.ValuesPrimary.Description = ""
        Me.startupGroup.ValuesPrimary.Heading = "Khởi động"
        Me.startupGroup.ValuesPrimary.Image = Nothing
        Me.startupGroup.ValuesSecondary.Description = ""
        Me.startupGroup.ValuesSecondary.Heading = "Description"
        Me.startupGroup.ValuesSecondary.Image = Nothing
        '
        'shutdownGroup
        '
        Me.shutdownGroup.AutoSize = True
        Me.shutdownGroup.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.TabCustom1
        Me.shutdownGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.shutdownGroup.HeaderVisibleSecondary = False
        Me.shutdownGroup.Location = New System.Drawing.Point(3, 114)
        Me.shutdownGroup.Name = "GBshutdown"
        '
        'shutdownGroup.Panel
        '
        Me.shutdownGroup.Panel.Controls.Add(Me.serviceKillInput)
        Me.shutdownGroup.Panel.Controls.Add(Me.hungLogonInput)
        Me.shutdownGroup.Panel.Controls.Add(Me.appKillInput)
        Me.shutdownGroup.Panel.Controls.Add(Me.pageFileCheckBox)
        Me.shutdownGroup.Panel.Controls.Add(Me.hungAppInput)
        Me.shutdownGroup.Panel.Controls.Add(Me.serviceKillButton)
        Me.shutdownGroup.Panel.Controls.Add(Me.hungLogonButton)
        Me.shutdownGroup.Panel.Controls.Add(Me.serviceKillLabel)
        Me.shutdownGroup.Panel.Controls.Add(Me.hungAppLabel)
        Me.shutdownGroup.Panel.Controls.Add(Me.hungAppButton)
        Me.shutdownGroup.Panel.Controls.Add(Me.appKillButton)
        Me.shutdownGroup.Panel.Controls.Add(Me.powerDownCheckBox)
        Me.shutdownGroup.Panel.Controls.Add(Me.appKillLabel)
        Me.shutdownGroup.Panel.Controls.Add(Me.hungLogonLabel)
        Me.shutdownGroup.Size = New System.Drawing.Size(535, 228)
        Me.shutdownGroup.TabIndex = 5
        Me.shutdownGroup.Text = "Tắt máy"
        Me.shutdownGroup.ValuesPrimary.Description = ""
        Me.shutdownGroup.ValuesPrimary.Heading = "Tắt máy"
        Me.shutdownGroup.ValuesPrimary.Image = Nothing
        Me.shutdownGroup.ValuesSecondary.Description = ""
        Me.shutdownGroup.ValuesSecondary.Heading = "Description"
        Me.shutdownGroup.ValuesSecondary.Image = Nothing
        '
        'PanelStartupShutdown
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.shutdownGroup)
        Me.Controls.Add(Me.startupGroup)
        Me.Name = "PanelStartupShutdown"
        Me.Size = New System.Drawing.Size(575, 530)
        CType(Me.serviceKillInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.appKillInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hungAppInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hungLogonInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.diskCheckInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.hardwarePanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.startupGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.startupGroup.Panel.ResumeLayout(False)
        Me.startupGroup.Panel.PerformLayout()
        CType(Me.startupGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.startupGroup.ResumeLayout(False)
        CType(Me.shutdownGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.shutdownGroup.Panel.ResumeLayout(False)
        Me.shutdownGroup.Panel.PerformLayout()
        CType(Me.shutdownGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.shutdownGroup.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents hungAppButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents serviceKillLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents appKillLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents hungAppLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents pageFileCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents diskCheckInput As System.Windows.Forms.NumericUpDown
    Private WithEvents diskCheckButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents lastKnownGoodCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents diskCheckLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents powerDownCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents skipDiskCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents serviceKillButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents appKillButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents hungLogonLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents hungLogonButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents hungLogonInput As System.Windows.Forms.NumericUpDown
    Private WithEvents serviceKillInput As System.Windows.Forms.NumericUpDown
    Private WithEvents appKillInput As System.Windows.Forms.NumericUpDown
    Private WithEvents hungAppInput As System.Windows.Forms.NumericUpDown
    Private WithEvents hardwarePanel As BannerControl
    Private WithEvents servicesPanel As ContentPanel2
    Private WithEvents startupGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents shutdownGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
