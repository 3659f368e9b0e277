<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class TakeSnapshotOptionPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ManualTriggersGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.TitleCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.HotkeyPanel = New HotkeyEditor
        Me.HotkeyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.MenuCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CaptureModeComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.RegionRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.PrintRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.KHGCaptureWindowMode = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KHGSnapshotSaving = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ClipboardRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.FileRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.LCaptureMode = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.ManualTriggersGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManualTriggersGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ManualTriggersGroup.Panel.SuspendLayout()
        Me.ManualTriggersGroup.SuspendLayout()
        CType(Me.KHGCaptureWindowMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCaptureWindowMode.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGCaptureWindowMode.Panel.SuspendLayout()
        Me.KHGCaptureWindowMode.SuspendLayout()
        CType(Me.KHGSnapshotSaving, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGSnapshotSaving.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGSnapshotSaving.Panel.SuspendLayout()
        Me.KHGSnapshotSaving.SuspendLayout()
        Me.SuspendLayout()
        '
        'ManualTriggersGroup
        '
        Me.ManualTriggersGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ManualTriggersGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.ManualTriggersGroup.HeaderVisibleSecondary = False
        Me.ManualTriggersGroup.Location = New System.Drawing.Point(3, 3)
        Me.ManualTriggersGroup.Name = "CPManual"
        '
        'ManualTriggersGroup.Panel
        '
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.TitleCheckBox)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.HotkeyPanel)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.HotkeyCheckBox)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.MenuCheckBox)
        Me.ManualTriggersGroup.Size = New System.Drawing.Size(494, 100)
        Me.ManualTriggersGroup.TabIndex = 22
        Me.ManualTriggersGroup.Text = "Manual triggers"
        Me.ManualTriggersGroup.ValuesPrimary.Description = ""
        Me.ManualTriggersGroup.ValuesPrimary.Heading = "Manual triggers"
        Me.ManualTriggersGroup.ValuesPrimary.Image = Nothing
        Me.ManualTriggersGroup.ValuesSecondary.Description = ""
        Me.ManualTriggersGroup.ValuesSecondary.Heading = ""
        Me.ManualTriggersGroup.ValuesSecondary.Image = Nothing
        '
        'TitleCheckBox
        '
        Me.TitleCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.TitleCheckBox.Name = "CBButton"
        Me.TitleCheckBox.Size = New System.Drawing.Size(127, 20)
        Me.TitleCheckBox.TabIndex = 4
        Me.TitleCheckBox.Text = "Enable Title button"
        Me.TitleCheckBox.Values.ExtraText = ""
        Me.TitleCheckBox.Values.Image = Nothing
        Me.TitleCheckBox.Values.Text = "Enable Title button"
        '
        'HotkeyPanel
        '
        Me.HotkeyPanel.AutoSize = True
        Me.HotkeyPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotkeyPanel.BackColor = System.Drawing.Color.Transparent
        Me.HotkeyPanel.Location = New System.Drawing.Point(108, 49)
        Me.HotkeyPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.HotkeyPanel.Name = "SHK"
        Me.HotkeyPanel.Size = New System.Drawing.Size(245, 20)
        Me.HotkeyPanel.TabIndex = 7
        '
        'HotkeyCheckBox
        '
        Me.HotkeyCheckBox.Location = New System.Drawing.Point(3, 49)
        Me.HotkeyCheckBox.Name = "CBHotKey"
        Me.HotkeyCheckBox.Size = New System.Drawing.Size(102, 20)
        Me.HotkeyCheckBox.TabIndex = 6
        Me.HotkeyCheckBox.Text = "Enable Hotkey"
        Me.HotkeyCheckBox.Values.ExtraText = ""
        Me.HotkeyCheckBox.Values.Image = Nothing
        Me.HotkeyCheckBox.Values.Text = "Enable Hotkey"
        '
        'MenuCheckBox
        '
        Me.MenuCheckBox.Location = New System.Drawing.Point(3, 26)
        Me.MenuCheckBox.Name = "CBMenu"
        Me.MenuCheckBox.Size = New System.Drawing.Size(143, 20)
        Me.MenuCheckBox.TabIndex = 5
        Me.MenuCheckBox.Text = "Enable Window menu"
        Me.MenuCheckBox.Values.ExtraText = ""
        Me.MenuCheckBox.Values.Image = Nothing
        Me.MenuCheckBox.Values.Text = "Enable Window menu"
        '
        'CaptureModeComboBox
        '
        Me.CaptureModeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CaptureModeComboBox.DropDownWidth = 200
        Me.CaptureModeComboBox.FormattingEnabled = False
        Me.CaptureModeComboBox.Items.AddRange(New Object() {"Window", "Window's client area", "Application's windows"})
        Me.CaptureModeComboBox.Location = New System.Drawing.Point(98, 109)
        Me.CaptureModeComboBox.Name = "CBBCaptureMode"
        Me.CaptureModeComboBox.Size = New System.Drawing.Size(200, 21)
        Me.CaptureModeComboBox.TabIndex = 23
        '
        'RegionRadioButton
        '
        Me.RegionRadioButton.Location = New System.Drawing.Point(5, 3)
        Me.RegionRadioButton.Name = "RBRegion"
        Me.RegionRadioButton.Size = New System.Drawing.Size(306, 20)
        Me.RegionRadioButton.TabIndex = 24
        Me.RegionRadioButton.Text = "Capture the screen area defined by window's region"
        Me.RegionRadioButton.Values.ExtraText = ""
        Me.RegionRadioButton.Values.Image = Nothing
        Me.RegionRadioButton.Values.Text = "Capture the screen area defined by window's region"
        '
        'PrintRadioButton
        '
        Me.PrintRadioButton.Location = New System.Drawing.Point(5, 29)
        Me.PrintRadioButton.Name = "RBPrint"
        Me.PrintRadioButton.Size = New System.Drawing.Size(291, 20)
        Me.PrintRadioButton.TabIndex = 24
        Me.PrintRadioButton.Text = "Ask window to self-draw ( sometimes unsuccess )"
        Me.PrintRadioButton.Values.ExtraText = ""
        Me.PrintRadioButton.Values.Image = Nothing
        Me.PrintRadioButton.Values.Text = "Ask window to self-draw ( sometimes unsuccess )"
        '
        'KHGCaptureWindowMode
        '
        Me.KHGCaptureWindowMode.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KHGCaptureWindowMode.HeaderVisibleSecondary = False
        Me.KHGCaptureWindowMode.Location = New System.Drawing.Point(3, 136)
        Me.KHGCaptureWindowMode.Name = "KHGCaptureWindowMode"
        '
        'KHGCaptureWindowMode.Panel
        '
        Me.KHGCaptureWindowMode.Panel.Controls.Add(Me.RegionRadioButton)
        Me.KHGCaptureWindowMode.Panel.Controls.Add(Me.PrintRadioButton)
        Me.KHGCaptureWindowMode.Size = New System.Drawing.Size(350, 80)
        Me.KHGCaptureWindowMode.TabIndex = 25
        Me.KHGCaptureWindowMode.Text = "Window capture mode"
        Me.KHGCaptureWindowMode.ValuesPrimary.Description = ""
        Me.KHGCaptureWindowMode.ValuesPrimary.Heading = "Window capture mode"
        Me.KHGCaptureWindowMode.ValuesPrimary.Image = Nothing
        Me.KHGCaptureWindowMode.ValuesSecondary.Description = ""
        Me.KHGCaptureWindowMode.ValuesSecondary.Heading = "Description"
        Me.KHGCaptureWindowMode.ValuesSecondary.Image = Nothing
        '
        'KHGSnapshotSaving
        '
        Me.KHGSnapshotSaving.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KHGSnapshotSaving.HeaderVisibleSecondary = False
        Me.KHGSnapshotSaving.Location = New System.Drawing.Point(3, 222)
        Me.KHGSnapshotSaving.Name = "KHGSnapshotSaving"
        '
        'KHGSnapshotSaving.Panel
        '
        Me.KHGSnapshotSaving.Panel.Controls.Add(Me.ClipboardRadioButton)
        Me.KHGSnapshotSaving.Panel.Controls.Add(Me.FileRadioButton)
        Me.KHGSnapshotSaving.Size = New System.Drawing.Size(350, 80)
        Me.KHGSnapshotSaving.TabIndex = 26
        Me.KHGSnapshotSaving.Text = "Snapshot saving"
        Me.KHGSnapshotSaving.ValuesPrimary.Description = ""
        Me.KHGSnapshotSaving.ValuesPrimary.Heading = "Snapshot saving"
        Me.KHGSnapshotSaving.ValuesPrimary.Image = Nothing
        Me.KHGSnapshotSaving.ValuesSecondary.Description = ""
        Me.KHGSnapshotSaving.ValuesSecondary.Heading = "Description"
        Me.KHGSnapshotSaving.ValuesSecondary.Image = Nothing
        '
        'ClipboardRadioButton
        '
        Me.ClipboardRadioButton.Location = New System.Drawing.Point(5, 3)
        Me.ClipboardRadioButton.Name = "RBClipboard"
        Me.ClipboardRadioButton.Size = New System.Drawing.Size(120, 20)
        Me.ClipboardRadioButton.TabIndex = 26
        Me.ClipboardRadioButton.Text = "Copy to clipboard"
        Me.ClipboardRadioButton.Values.ExtraText = ""
        Me.ClipboardRadioButton.Values.Image = Nothing
        Me.ClipboardRadioButton.Values.Text = "Copy to clipboard"
        '
        'FileRadioButton
        '
        Me.FileRadioButton.Location = New System.Drawing.Point(5, 29)
        Me.FileRadioButton.Name = "RBFile"
        Me.FileRadioButton.Size = New System.Drawing.Size(82, 20)
        Me.FileRadioButton.TabIndex = 25
        Me.FileRadioButton.Text = "Save to file"
        Me.FileRadioButton.Values.ExtraText = ""
        Me.FileRadioButton.Values.Image = Nothing
        Me.FileRadioButton.Values.Text = "Save to file"
        '
        'LCaptureMode
        '
        Me.LCaptureMode.Location = New System.Drawing.Point(3, 109)
        Me.LCaptureMode.Name = "LCaptureMode"
        Me.LCaptureMode.Size = New System.Drawing.Size(89, 20)
        Me.LCaptureMode.TabIndex = 27
        Me.LCaptureMode.Text = "Capture mode"
        Me.LCaptureMode.Values.ExtraText = ""
        Me.LCaptureMode.Values.Image = Nothing
        Me.LCaptureMode.Values.Text = "Capture mode"
        '
        'TakeSnapshotOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.LCaptureMode)
        Me.Controls.Add(Me.KHGSnapshotSaving)
        Me.Controls.Add(Me.KHGCaptureWindowMode)
        Me.Controls.Add(Me.CaptureModeComboBox)
        Me.Controls.Add(Me.ManualTriggersGroup)
        Me.Name = "TakeSnapshotOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.ManualTriggersGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManualTriggersGroup.Panel.ResumeLayout(False)
        Me.ManualTriggersGroup.Panel.PerformLayout()
        CType(Me.ManualTriggersGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManualTriggersGroup.ResumeLayout(False)
        CType(Me.KHGCaptureWindowMode.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCaptureWindowMode.Panel.ResumeLayout(False)
        Me.KHGCaptureWindowMode.Panel.PerformLayout()
        CType(Me.KHGCaptureWindowMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCaptureWindowMode.ResumeLayout(False)
        CType(Me.KHGSnapshotSaving.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGSnapshotSaving.Panel.ResumeLayout(False)
        Me.KHGSnapshotSaving.Panel.PerformLayout()
        CType(Me.KHGSnapshotSaving, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGSnapshotSaving.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotkeyPanel As HotkeyEditor
    Friend WithEvents HotkeyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MenuCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ManualTriggersGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CaptureModeComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Friend WithEvents RegionRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents PrintRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents KHGCaptureWindowMode As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents LCaptureMode As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KHGSnapshotSaving As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ClipboardRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents FileRadioButton As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

End Class
