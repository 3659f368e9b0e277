<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class PanelHardware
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
        Me.graphicsCardLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.geForceOverclockCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.softwareOnlyCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.voodooOverclockCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.noDirect3DCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.directXVersionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.noSyslockCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.graphicsCardTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.forceNoSyslockCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.directXVersionTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.emulationOnlyCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.dxdiagButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.frameRateCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.printScreenCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.dualHeadCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.mmxCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.widerSurfacesCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.agpCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.usbAutoplayCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.cdromAutoplayCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.onboardNicCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.lba48Check = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.hardwareTabControl = New MainTabControl()
        Me.videoTabPage = New System.Windows.Forms.TabPage()
        Me.directDrawGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.direct3DGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.otherTabPage = New System.Windows.Forms.TabPage()
        Me.controlLayoutHelper = New ContentPanel2()
        Me.localizer = New BannerControl()
        Me.noteLabel = New System.Windows.Forms.Label()
        Me.hardwareTabControl.SuspendLayout()
        Me.videoTabPage.SuspendLayout()
        CType(Me.directDrawGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.directDrawGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.directDrawGroup.Panel.SuspendLayout()
        Me.directDrawGroup.SuspendLayout()
        CType(Me.direct3DGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.direct3DGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.direct3DGroup.Panel.SuspendLayout()
        Me.direct3DGroup.SuspendLayout()
        Me.otherTabPage.SuspendLayout()
        CType(Me.localizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'graphicsCardLabel
        '
        Me.controlLayoutHelper.a(Me.graphicsCardLabel, 1)
        Me.graphicsCardLabel.Location = New System.Drawing.Point(14, 9)
        Me.graphicsCardLabel.Name = "Lbvc"
        Me.graphicsCardLabel.Size = New System.Drawing.Size(106, 20)
        Me.graphicsCardLabel.TabIndex = 0
        Me.graphicsCardLabel.Text = "Tên cạc màn hình"
        Me.graphicsCardLabel.Values.ExtraText = ""
        Me.graphicsCardLabel.Values.Image = Nothing
        Me.graphicsCardLabel.Values.Text = "Tên cạc màn hình"
        '
        'geForceOverclockCheck
        '
        Me.geForceOverclockCheck.Checked = False
        Me.geForceOverclockCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.geForceOverclockCheck.Location = New System.Drawing.Point(308, 32)
        Me.geForceOverclockCheck.Name = "CBnvidiaoc"
        Me.geForceOverclockCheck.Size = New System.Drawing.Size(141, 20)
        Me.geForceOverclockCheck.TabIndex = 1
        Me.geForceOverclockCheck.Text = "GeForce overclocking"
        Me.geForceOverclockCheck.Values.ExtraText = ""
        Me.geForceOverclockCheck.Values.Image = Nothing
        Me.geForceOverclockCheck.Values.Text = "GeForce overclocking"
        '
        'softwareOnlyCheck
        '
        Me.softwareOnlyCheck.Checked = False
        Me.softwareOnlyCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.softwareOnlyCheck.Location = New System.Drawing.Point(3, 29)
        Me.softwareOnlyCheck.Name = "CBdxso"
        Me.softwareOnlyCheck.Size = New System.Drawing.Size(135, 20)
        Me.softwareOnlyCheck.TabIndex = 19
        Me.softwareOnlyCheck.Text = "Chỉ dùng phần mềm"
        Me.softwareOnlyCheck.Values.ExtraText = ""
        Me.softwareOnlyCheck.Values.Image = Nothing
        Me.softwareOnlyCheck.Values.Text = "Chỉ dùng phần mềm"
        '
        'voodooOverclockCheck
        '
        Me.voodooOverclockCheck.Checked = False
        Me.voodooOverclockCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.voodooOverclockCheck.Location = New System.Drawing.Point(309, 55)
        Me.voodooOverclockCheck.Name = "CBfxoc"
        Me.voodooOverclockCheck.Size = New System.Drawing.Size(125, 20)
        Me.voodooOverclockCheck.TabIndex = 2
        Me.voodooOverclockCheck.Text = "3DFX overclocking"
        Me.voodooOverclockCheck.Values.ExtraText = ""
        Me.voodooOverclockCheck.Values.Image = Nothing
        Me.voodooOverclockCheck.Values.Text = "3DFX overclocking"
        '
        'noDirect3DCheck
        '
        Me.noDirect3DCheck.Checked = False
        Me.noDirect3DCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.noDirect3DCheck.Location = New System.Drawing.Point(3, 3)
        Me.noDirect3DCheck.Name = "CBdxddp2"
        Me.noDirect3DCheck.Size = New System.Drawing.Size(146, 20)
        Me.noDirect3DCheck.TabIndex = 18
        Me.noDirect3DCheck.Text = "Không dùng Direct 3D"
        Me.noDirect3DCheck.Values.ExtraText = ""
        Me.noDirect3DCheck.Values.Image = Nothing
        Me.noDirect3DCheck.Values.Text = "Không dùng Direct 3D"
        '
        'directXVersionLabel
        '
        Me.controlLayoutHelper.a(Me.directXVersionLabel, 2)
        Me.directXVersionLabel.Location = New System.Drawing.Point(14, 94)
        Me.directXVersionLabel.Name = "Lbdxv"
        Me.directXVersionLabel.Size = New System.Drawing.Size(108, 20)
        Me.directXVersionLabel.TabIndex = 3
        Me.directXVersionLabel.Text = "Phiên bản DirectX"
        Me.directXVersionLabel.Values.ExtraText = ""
        Me.directXVersionLabel.Values.Image = Nothing
        Me.directXVersionLabel.Values.Text = "Phiên bản DirectX"
        '
        'noSyslockCheck
        '
        Me.noSyslockCheck.Checked = False
        Me.noSyslockCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.noSyslockCheck.Location = New System.Drawing.Point(3, 179)
        Me.noSyslockCheck.Name = "CBdxdnsl"
        Me.noSyslockCheck.Size = New System.Drawing.Size(162, 20)
        Me.noSyslockCheck.TabIndex = 17
        Me.noSyslockCheck.Text = "Không dùng ""no Syslock"""
        Me.noSyslockCheck.Values.ExtraText = ""
        Me.noSyslockCheck.Values.Image = Nothing
        Me.noSyslockCheck.Values.Text = "Không dùng ""no Syslock"""
        '
        'graphicsCardTextBox
        '
        Me.controlLayoutHelper.a(Me.graphicsCardTextBox, 1)
        Me.controlLayoutHelper.b(Me.graphicsCardTextBox, 1)
        Me.graphicsCardTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.graphicsCardTextBox.Location = New System.Drawing.Point(126, 6)
        Me.graphicsCardTextBox.Name = "TBagp"
        Me.graphicsCardTextBox.ReadOnly = True
        Me.graphicsCardTextBox.Size = New System.Drawing.Size(269, 22)
        Me.graphicsCardTextBox.TabIndex = 4
        '
        'forceNoSyslockCheck
        '
        Me.forceNoSyslockCheck.Checked = False
        Me.forceNoSyslockCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.forceNoSyslockCheck.Location = New System.Drawing.Point(3, 157)
        Me.forceNoSyslockCheck.Name = "CBdxfnsl"
        Me.forceNoSyslockCheck.Size = New System.Drawing.Size(142, 20)
        Me.forceNoSyslockCheck.TabIndex = 16
        Me.forceNoSyslockCheck.Text = "Bắt buộc ""no Syslock"""
        Me.forceNoSyslockCheck.Values.ExtraText = ""
        Me.forceNoSyslockCheck.Values.Image = Nothing
        Me.forceNoSyslockCheck.Values.Text = "Bắt buộc ""no Syslock"""
        '
        'directXVersionTextBox
        '
        Me.controlLayoutHelper.a(Me.directXVersionTextBox, 2)
        Me.controlLayoutHelper.b(Me.directXVersionTextBox, 1)
        Me.directXVersionTextBox.BackColor = System.Drawing.SystemColors.Window
        Me.directXVersionTextBox.Location = New System.Drawing.Point(128, 92)
        Me.directXVersionTextBox.Name = "TBdxv"
        Me.directXVersionTextBox.ReadOnly = True
        Me.directXVersionTextBox.Size = New System.Drawing.Size(119, 22)
        Me.directXVersionTextBox.TabIndex = 5
        '
        'emulationOnlyCheck
        '
        Me.emulationOnlyCheck.Checked = False
        Me.emulationOnlyCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.emulationOnlyCheck.Location = New System.Drawing.Point(3, 135)
        Me.emulationOnlyCheck.Name = "CBdxeo"
        Me.emulationOnlyCheck.Size = New System.Drawing.Size(244, 20)
        Me.emulationOnlyCheck.TabIndex = 15
        Me.emulationOnlyCheck.Text = "Chỉ dùng giả lập ( trên cạc màn hình cũ )"
        Me.emulationOnlyCheck.Values.ExtraText = ""
        Me.emulationOnlyCheck.Values.Image = Nothing
        Me.emulationOnlyCheck.Values.Text = "Chỉ dùng giả lập ( trên cạc màn hình cũ )"
        '
        'dxdiagButton
        '
        Me.controlLayoutHelper.a(Me.dxdiagButton, 2)
        Me.controlLayoutHelper.b(Me.dxdiagButton, 2)
        Me.localizer.a(Me.dxdiagButton, ResourceKeys.CommonText.RunDxdiag)
        Me.localizer.b(Me.dxdiagButton, False)
        Me.dxdiagButton.Location = New System.Drawing.Point(253, 90)
        Me.dxdiagButton.Name = "Butdxdiag"
        Me.dxdiagButton.Size = New System.Drawing.Size(100, 24)
        Me.dxdiagButton.TabIndex = 6
        Me.dxdiagButton.Text = "dxdiag"
        Me.dxdiagButton.Values.ExtraText = ""
        Me.dxdiagButton.Values.Image = Nothing
        Me.dxdiagButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.dxdiagButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.dxdiagButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.dxdiagButton.Values.Text = "dxdiag"
        '
        'frameRateCheck
        '
        Me.frameRateCheck.Checked = False
        Me.frameRateCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.frameRateCheck.Location = New System.Drawing.Point(3, 113)
        Me.frameRateCheck.Name = "CBdxsfr"
        Me.frameRateCheck.Size = New System.Drawing.Size(270, 20)
        Me.frameRateCheck.TabIndex = 14
        Me.frameRateCheck.Text = "Hiện Frame Rate ( số khung hình trên 1 giây )"
        Me.frameRateCheck.Values.ExtraText = ""
        Me.frameRateCheck.Values.Image = Nothing
        Me.frameRateCheck.Values.Text = "Hiện Frame Rate ( số khung hình trên 1 giây )"
        '
        'printScreenCheck
        '
        Me.printScreenCheck.Checked = False
        Me.printScreenCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.printScreenCheck.Location = New System.Drawing.Point(3, 91)
        Me.printScreenCheck.Name = "CBdxeps"
        Me.printScreenCheck.Size = New System.Drawing.Size(122, 20)
        Me.printScreenCheck.TabIndex = 13
        Me.printScreenCheck.Text = "Dùng Print Screen"
        Me.printScreenCheck.Values.ExtraText = ""
        Me.printScreenCheck.Values.Image = Nothing
        Me.printScreenCheck.Values.Text = "Dùng Print Screen"
        '
        'dualHeadCheck
        '
        Me.dualHeadCheck.Checked = False
        Me.dualHeadCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.dualHeadCheck.Location = New System.Drawing.Point(3, 69)
        Me.dualHeadCheck.Name = "CBdxdi"
        Me.dualHeadCheck.Size = New System.Drawing.Size(290, 20)
        Me.dualHeadCheck.TabIndex = 12
        Me.dualHeadCheck.Text = "Không dùng "" dual-head video card debugging """
        Me.dualHeadCheck.Values.ExtraText = ""
        Me.dualHeadCheck.Values.Image = Nothing
        Me.dualHeadCheck.Values.Text = "Không dùng "" dual-head video card debugging """
        '
        'mmxCheck
        '
        Me.mmxCheck.Checked = False
        Me.mmxCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.mmxCheck.Location = New System.Drawing.Point(3, 3)
        Me.mmxCheck.Name = "CBdxdmmx"
        Me.mmxCheck.Size = New System.Drawing.Size(217, 20)
        Me.mmxCheck.TabIndex = 9
        Me.mmxCheck.Text = "Không dùng MMX ( trên CPU Intel )"
        Me.mmxCheck.Values.ExtraText = ""
        Me.mmxCheck.Values.Image = Nothing
        Me.mmxCheck.Values.Text = "Không dùng MMX ( trên CPU Intel )"
        '
        'widerSurfacesCheck
        '
        Me.widerSurfacesCheck.Checked = False
        Me.widerSurfacesCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.widerSurfacesCheck.Location = New System.Drawing.Point(3, 47)
        Me.widerSurfacesCheck.Name = "CBdxdws"
        Me.widerSurfacesCheck.Size = New System.Drawing.Size(192, 20)
        Me.widerSurfacesCheck.TabIndex = 11
        Me.widerSurfacesCheck.Text = "Không dùng "" Wider Surfaces """
        Me.widerSurfacesCheck.Values.ExtraText = ""
        Me.widerSurfacesCheck.Values.Image = Nothing
        Me.widerSurfacesCheck.Values.Text = "Không dùng "" Wider Surfaces """
        '
        'agpCheck
        '
        Me.agpCheck.Checked = False
        Me.agpCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.agpCheck.Location = New System.Drawing.Point(3, 25)
        Me.agpCheck.Name = "CBdxdagp"
        Me.agpCheck.Size = New System.Drawing.Size(118, 20)
        Me.agpCheck.TabIndex = 10
        Me.agpCheck.Text = "Không dùng AGP"
        Me.agpCheck.Values.ExtraText = ""
        Me.agpCheck.Values.Image = Nothing
        Me.agpCheck.Values.Text = "Không dùng AGP"
        '
        'usbAutoplayCheck
        '
        Me.usbAutoplayCheck.Checked = False
        Me.usbAutoplayCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.usbAutoplayCheck.Location = New System.Drawing.Point(6, 77)
        Me.usbAutoplayCheck.Name = "CBusbar"
        Me.usbAutoplayCheck.Size = New System.Drawing.Size(119, 20)
        Me.usbAutoplayCheck.TabIndex = 40
        Me.usbAutoplayCheck.Text = "USB tự động chơi"
        Me.usbAutoplayCheck.Values.ExtraText = ""
        Me.usbAutoplayCheck.Values.Image = Nothing
        Me.usbAutoplayCheck.Values.Text = "USB tự động chơi"
        '
        'cdromAutoplayCheck
        '
        Me.cdromAutoplayCheck.Checked = False
        Me.cdromAutoplayCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.cdromAutoplayCheck.Location = New System.Drawing.Point(6, 53)
        Me.cdromAutoplayCheck.Name = "CBcdar"
        Me.cdromAutoplayCheck.Size = New System.Drawing.Size(146, 20)
        Me.cdromAutoplayCheck.TabIndex = 39
        Me.cdromAutoplayCheck.Text = "CD-ROM tự động chơi"
        Me.cdromAutoplayCheck.Values.ExtraText = ""
        Me.cdromAutoplayCheck.Values.Image = Nothing
        Me.cdromAutoplayCheck.Values.Text = "CD-ROM tự động chơi"
        '
        'onboardNicCheck
        '
        Me.onboardNicCheck.Checked = False
        Me.onboardNicCheck.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.onboardNicCheck.Location = New System.Drawing.Point(6, 30)
        Me.onboardNicCheck.Name = "CBdtol"
        Me.onboardNicCheck.Size = New System.Drawing.Size(267, 20)
        Me.onboardNicCheck.TabIndex = 37
        Me.onboardNicCheck.Text = "Không dùng Bộ xử lý OnBoard của cạc mạng"
        Me.onboardNicCheck.Values.ExtraText = ""
        Me.onboardNicCheck.Values.Image = Nothing
        Me.onboardNicCheck.Values.Text = "Không dùng Bộ xử lý OnBoard của cạc mạng"
        '
        'lba48Check
        '
        Me.lba48Check.Checked = False
        Me.lba48Check.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.lba48Check.Location = New System.Drawing.Point(6, 6)
        Me.lba48Check.Name = "CBeblba"
        Me.lba48Check.Size = New System.Drawing.Size(369, 20)
        Me.lba48Check.TabIndex = 36
        Me.lba48Check.Text = "Dùng 48-bit LBA trên đĩa cứng > 137 GB và có BIOS phù hợp (!)"
        Me.lba48Check.Values.ExtraText = ""
        Me.lba48Check.Values.Image = Nothing
        Me.lba48Check.Values.Text = "Dùng 48-bit LBA trên đĩa cứng > 137 GB và có BIOS phù hợp (!)"
        '
        'hardwareTabControl
        '
        Me.hardwareTabControl.Controls.Add(Me.videoTabPage)
        Me.hardwareTabControl.Controls.Add(Me.otherTabPage)
        Me.hardwareTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.hardwareTabControl.Location = New System.Drawing.Point(0, 0)
        Me.hardwareTabControl.Name = "TC"
        Me.hardwareTabControl.SelectedIndex = 0
        Me.hardwareTabControl.Size = New System.Drawing.Size(575, 530)
        Me.hardwareTabControl.TabIndex = 26
        '
        'videoTabPage
        '
        Me.videoTabPage.Controls.Add(Me.noteLabel)
        Me.videoTabPage.Controls.Add(Me.directDrawGroup)
        Me.videoTabPage.Controls.Add(Me.direct3DGroup)
        Me.videoTabPage.Controls.Add(Me.graphicsCardLabel)
        Me.videoTabPage.Controls.Add(Me.voodooOverclockCheck)
        Me.videoTabPage.Controls.Add(Me.directXVersionLabel)
        Me.videoTabPage.Controls.Add(Me.geForceOverclockCheck)
        Me.videoTabPage.Controls.Add(Me.graphicsCardTextBox)
        Me.videoTabPage.Controls.Add(Me.directXVersionTextBox)
        Me.videoTabPage.Controls.Add(Me.dxdiagButton)
        Me.videoTabPage.Location = New System.Drawing.Point(4, 28)
        Me.videoTabPage.Name = "ButVideo"
        Me.videoTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.videoTabPage.Size = New System.Drawing.Size(567, 498)
        Me.videoTabPage.TabIndex = 0
        Me.videoTabPage.Text = "Cạc màn hình"
        Me.videoTabPage.UseVisualStyleBackColor = True
        '
        'directDrawGroup
        '
        Me.directDrawGroup.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.directDrawGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.directDrawGroup.HeaderVisibleSecondary = False
        Me.directDrawGroup.Location = New System.Drawing.Point(17, 122)
        Me.directDrawGroup.Name = "KryptonHeaderGroup1"
        '
        'directDrawGroup.Panel
        '
        Me.directDrawGroup.Panel.Controls.Add(Me.mmxCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.printScreenCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.noSyslockCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.dualHeadCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.frameRateCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.agpCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.widerSurfacesCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.emulationOnlyCheck)
        Me.directDrawGroup.Panel.Controls.Add(Me.forceNoSyslockCheck)
        Me.directDrawGroup.Size = New System.Drawing.Size(450, 230)
        Me.directDrawGroup.TabIndex = 22
        Me.directDrawGroup.Text = "Direct Draw"
        Me.directDrawGroup.ValuesPrimary.Description = ""
        Me.directDrawGroup.ValuesPrimary.Heading = "Direct Draw"
        Me.directDrawGroup.ValuesPrimary.Image = Nothing
        Me.directDrawGroup.ValuesSecondary.Description = ""
        Me.directDrawGroup.ValuesSecondary.Heading = "Description"
        Me.directDrawGroup.ValuesSecondary.Image = Nothing
        '
        'direct3DGroup
        '
        Me.direct3DGroup.GroupBackStyle = CType(18, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.direct3DGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.direct3DGroup.HeaderVisibleSecondary = False
        Me.direct3DGroup.Location = New System.Drawing.Point(17, 358)
        Me.direct3DGroup.Name = "HGDirect3D"
        '
        'direct3DGroup.Panel
        '
        Me.direct3DGroup.Panel.Controls.Add(Me.softwareOnlyCheck)
        Me.direct3DGroup.Panel.Controls.Add(Me.noDirect3DCheck)
        Me.direct3DGroup.Size = New System.Drawing.Size(450, 80)
        Me.direct3DGroup.TabIndex = 21
        Me.direct3DGroup.Text = "Direct 3D"
        Me.direct3DGroup.ValuesPrimary.Description = ""
        Me.direct3DGroup.ValuesPrimary.Heading = "Direct 3D"
        Me.direct3DGroup.ValuesPrimary.Image = Nothing
        Me.direct3DGroup.ValuesSecondary.Description = ""
        Me.direct3DGroup.ValuesSecondary.Heading = "Description"
        Me.direct3DGroup.ValuesSecondary.Image = Nothing
        '
        'otherTabPage
        '
        Me.localizer.a(Me.otherTabPage, ResourceKeys.CommonText.Other)
        Me.otherTabPage.Controls.Add(Me.lba48Check)
        Me.otherTabPage.Controls.Add(Me.usbAutoplayCheck)
        Me.otherTabPage.Controls.Add(Me.cdromAutoplayCheck)
        Me.otherTabPage.Controls.Add(Me.onboardNicCheck)
        Me.otherTabPage.Location = New System.Drawing.Point(4, 28)
        Me.otherTabPage.Name = "ButOther"
        Me.otherTabPage.Padding = New System.Windows.Forms.Padding(3)
        Me.otherTabPage.Size = New System.Drawing.Size(567, 498)
        Me.otherTabPage.TabIndex = 1
        Me.otherTabPage.Text = "Khác"
        Me.otherTabPage.UseVisualStyleBackColor = True
        '
        'noteLabel
        '
        Me.noteLabel.Location = New System.Drawing.Point(18, 32)
        Me.noteLabel.Name = "Lboc"
        Me.noteLabel.Size = New System.Drawing.Size(284, 54)
        Me.noteLabel.TabIndex = 23
        Me.noteLabel.Text = "Nếu bạn có cạc màn hình dùng nVidia GeForce hoặc 3DFX ,tweak này thêm phần ""ép x" & _
            "ung"" vào Driver ( cần cài Driver của nVidia/3DFX )"
        '
        'PanelHardware
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.hardwareTabControl)
        Me.Name = "PanelHardware"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.hardwareTabControl.ResumeLayout(False)
        Me.videoTabPage.ResumeLayout(False)
        Me.videoTabPage.PerformLayout()
        CType(Me.directDrawGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.directDrawGroup.Panel.ResumeLayout(False)
        Me.directDrawGroup.Panel.PerformLayout()
        CType(Me.directDrawGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.directDrawGroup.ResumeLayout(False)
        CType(Me.direct3DGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.direct3DGroup.Panel.ResumeLayout(False)
        Me.direct3DGroup.Panel.PerformLayout()
        CType(Me.direct3DGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.direct3DGroup.ResumeLayout(False)
        Me.otherTabPage.ResumeLayout(False)
        Me.otherTabPage.PerformLayout()
        CType(Me.localizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents graphicsCardLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents geForceOverclockCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents softwareOnlyCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents voodooOverclockCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents noDirect3DCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents directXVersionLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents noSyslockCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents graphicsCardTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents forceNoSyslockCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents directXVersionTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents emulationOnlyCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents dxdiagButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents frameRateCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents printScreenCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents dualHeadCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents mmxCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents widerSurfacesCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents agpCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents usbAutoplayCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents cdromAutoplayCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents onboardNicCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents lba48Check As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents controlLayoutHelper As ContentPanel2
    Private WithEvents localizer As BannerControl
    Private WithEvents hardwareTabControl As MainTabControl
    Private WithEvents videoTabPage As System.Windows.Forms.TabPage
    Private WithEvents directDrawGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents direct3DGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents otherTabPage As System.Windows.Forms.TabPage
    Private WithEvents noteLabel As System.Windows.Forms.Label

End Class
