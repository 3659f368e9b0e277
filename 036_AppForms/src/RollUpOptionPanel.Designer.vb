Imports c.c
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RollUpOptionPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso iContainer IsNot Nothing Then
                iContainer.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private iContainer As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.InactivateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ActivateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MouseEnterCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MouseLeaveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.OnlyIfInactiveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MouseEnterSpinBox = New DelaySelector()
        Me.MouseLeaveSpinBox = New DelaySelector()
        Me.ActivateSpinBox = New DelaySelector()
        Me.InactivateSpinBox = New DelaySelector()
        Me.CP1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TitleBarDoubleClickCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TitleButtonCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.HotKeyBox = New HotkeyEditor()
        Me.HotKeyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MenuCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CP2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        CType(Me.CP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP1.Panel.SuspendLayout()
        Me.CP1.SuspendLayout()
        CType(Me.CP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP2.Panel.SuspendLayout()
        Me.CP2.SuspendLayout()
        Me.SuspendLayout()
        '
        'InactivateCheckBox
        '
        Me.InactivateCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.InactivateCheckBox.Name = "CBInactivate"
        Me.InactivateCheckBox.Size = New System.Drawing.Size(163, 20)
        Me.InactivateCheckBox.TabIndex = 8
        Me.InactivateCheckBox.Text = "Roll up when inactivated ."
        Me.InactivateCheckBox.Values.ExtraText = ""
        Me.InactivateCheckBox.Values.Image = Nothing
        Me.InactivateCheckBox.Values.Text = "Roll up when inactivated ."
        '
        'ActivateCheckBox
        '
        Me.ActivateCheckBox.Location = New System.Drawing.Point(3, 26)
        Me.ActivateCheckBox.Name = "CBActivate"
        Me.ActivateCheckBox.Size = New System.Drawing.Size(148, 20)
        Me.ActivateCheckBox.TabIndex = 8
        Me.ActivateCheckBox.Text = "Unroll when activated ."
        Me.ActivateCheckBox.Values.ExtraText = ""
        Me.ActivateCheckBox.Values.Image = Nothing
        Me.ActivateCheckBox.Values.Text = "Unroll when activated ."
        '
        'MouseEnterCheckBox
        '
        Me.MouseEnterCheckBox.Location = New System.Drawing.Point(3, 86)
        Me.MouseEnterCheckBox.Name = "CBMouseEnter"
        Me.MouseEnterCheckBox.Size = New System.Drawing.Size(181, 20)
        Me.MouseEnterCheckBox.TabIndex = 11
        Me.MouseEnterCheckBox.Text = "Unroll when mouse entered ."
        Me.MouseEnterCheckBox.Values.ExtraText = ""
        Me.MouseEnterCheckBox.Values.Image = Nothing
        Me.MouseEnterCheckBox.Values.Text = "Unroll when mouse entered ."
        '
        'MouseLeaveCheckBox
        '
        Me.MouseLeaveCheckBox.Location = New System.Drawing.Point(3, 63)
        Me.MouseLeaveCheckBox.Name = "CBMouseLeave"
        Me.MouseLeaveCheckBox.Size = New System.Drawing.Size(179, 20)
        Me.MouseLeaveCheckBox.TabIndex = 12
        Me.MouseLeaveCheckBox.Text = "Roll up when mouse leaved ."
        Me.MouseLeaveCheckBox.Values.ExtraText = ""
        Me.MouseLeaveCheckBox.Values.Image = Nothing
        Me.MouseLeaveCheckBox.Values.Text = "Roll up when mouse leaved ."
        '
        'OnlyIfInactiveCheckBox
        '
        Me.OnlyIfInactiveCheckBox.Location = New System.Drawing.Point(3, 109)
        Me.OnlyIfInactiveCheckBox.Name = "CBOnlyIfInactive"
        Me.OnlyIfInactiveCheckBox.Size = New System.Drawing.Size(386, 20)
        Me.OnlyIfInactiveCheckBox.TabIndex = 12
        Me.OnlyIfInactiveCheckBox.Text = "Roll/Unroll when mouse leaved/entered : only if window is inactive"
        Me.OnlyIfInactiveCheckBox.Values.ExtraText = ""
        Me.OnlyIfInactiveCheckBox.Values.Image = Nothing
        Me.OnlyIfInactiveCheckBox.Values.Text = "Roll/Unroll when mouse leaved/entered : only if window is inactive"
        '
        'MouseEnterSpinBox
        '
        Me.MouseEnterSpinBox.AutoSize = True
        Me.MouseEnterSpinBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MouseEnterSpinBox.BackColor = System.Drawing.Color.Transparent
        Me.MouseEnterSpinBox.Location = New System.Drawing.Point(187, 86)
        Me.MouseEnterSpinBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MouseEnterSpinBox.Name = "SDMouseEnter"
        Me.MouseEnterSpinBox.Size = New System.Drawing.Size(128, 20)
        Me.MouseEnterSpinBox.TabIndex = 20
        Me.MouseEnterSpinBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'MouseLeaveSpinBox
        '
        Me.MouseLeaveSpinBox.AutoSize = True
        Me.MouseLeaveSpinBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MouseLeaveSpinBox.BackColor = System.Drawing.Color.Transparent
        Me.MouseLeaveSpinBox.Location = New System.Drawing.Point(185, 63)
        Me.MouseLeaveSpinBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MouseLeaveSpinBox.Name = "SDMouseLeave"
        Me.MouseLeaveSpinBox.Size = New System.Drawing.Size(128, 20)
        Me.MouseLeaveSpinBox.TabIndex = 19
        Me.MouseLeaveSpinBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'ActivateSpinBox
        '
        Me.ActivateSpinBox.AutoSize = True
        Me.ActivateSpinBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ActivateSpinBox.BackColor = System.Drawing.Color.Transparent
        Me.ActivateSpinBox.Location = New System.Drawing.Point(154, 26)
        Me.ActivateSpinBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ActivateSpinBox.Name = "SDActivate"
        Me.ActivateSpinBox.Size = New System.Drawing.Size(128, 20)
        Me.ActivateSpinBox.TabIndex = 18
        Me.ActivateSpinBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'InactivateSpinBox
        '
        Me.InactivateSpinBox.AutoSize = True
        Me.InactivateSpinBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InactivateSpinBox.BackColor = System.Drawing.Color.Transparent
        Me.InactivateSpinBox.Location = New System.Drawing.Point(169, 3)
        Me.InactivateSpinBox.Margin = New System.Windows.Forms.Padding(0)
        Me.InactivateSpinBox.Name = "SDInactivate"
        Me.InactivateSpinBox.Size = New System.Drawing.Size(128, 20)
        Me.InactivateSpinBox.TabIndex = 17
        Me.InactivateSpinBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'CP1
        '
        Me.CP1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP1.HeaderVisibleSecondary = False
        Me.CP1.Location = New System.Drawing.Point(3, 3)
        Me.CP1.Name = "CP1"
        '
        'CP1.Panel
        '
        Me.CP1.Panel.Controls.Add(Me.TitleBarDoubleClickCheckBox)
        Me.CP1.Panel.Controls.Add(Me.TitleButtonCheckBox)
        Me.CP1.Panel.Controls.Add(Me.HotKeyBox)
        Me.CP1.Panel.Controls.Add(Me.HotKeyCheckBox)
        Me.CP1.Panel.Controls.Add(Me.MenuCheckBox)
        Me.CP1.Size = New System.Drawing.Size(494, 120)
        Me.CP1.TabIndex = 20
        Me.CP1.Text = "Manual triggers"
        Me.CP1.ValuesPrimary.Description = ""
        Me.CP1.ValuesPrimary.Heading = "Manual triggers"
        Me.CP1.ValuesPrimary.Image = Nothing
        Me.CP1.ValuesSecondary.Description = ""
        Me.CP1.ValuesSecondary.Heading = ""
        Me.CP1.ValuesSecondary.Image = Nothing
        '
        'TitleBarDoubleClickCheckBox
        '
        Me.TitleBarDoubleClickCheckBox.Location = New System.Drawing.Point(3, 72)
        Me.TitleBarDoubleClickCheckBox.Name = "CBTitleBarDoubleClick"
        Me.TitleBarDoubleClickCheckBox.Size = New System.Drawing.Size(177, 20)
        Me.TitleBarDoubleClickCheckBox.TabIndex = 8
        Me.TitleBarDoubleClickCheckBox.Text = "Enable Title Bar double-click"
        Me.TitleBarDoubleClickCheckBox.Values.ExtraText = ""
        Me.TitleBarDoubleClickCheckBox.Values.Image = Nothing
        Me.TitleBarDoubleClickCheckBox.Values.Text = "Enable Title Bar double-click"
        '
        'TitleButtonCheckBox
        '
        Me.TitleButtonCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.TitleButtonCheckBox.Name = "CBButton"
        Me.TitleButtonCheckBox.Size = New System.Drawing.Size(127, 20)
        Me.TitleButtonCheckBox.TabIndex = 4
        Me.TitleButtonCheckBox.Text = "Enable Title button"
        Me.TitleButtonCheckBox.Values.ExtraText = ""
        Me.TitleButtonCheckBox.Values.Image = Nothing
        Me.TitleButtonCheckBox.Values.Text = "Enable Title button"
        '
        'HotKeyBox
        '
        Me.HotKeyBox.AutoSize = True
        Me.HotKeyBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotKeyBox.BackColor = System.Drawing.Color.Transparent
        Me.HotKeyBox.Location = New System.Drawing.Point(108, 49)
        Me.HotKeyBox.Margin = New System.Windows.Forms.Padding(0)
        Me.HotKeyBox.Name = "SHK"
        Me.HotKeyBox.Size = New System.Drawing.Size(245, 20)
        Me.HotKeyBox.TabIndex = 7
        '
        'HotKeyCheckBox
        '
        Me.HotKeyCheckBox.Location = New System.Drawing.Point(3, 49)
        Me.HotKeyCheckBox.Name = "CBHotKey"
        Me.HotKeyCheckBox.Size = New System.Drawing.Size(102, 20)
        Me.HotKeyCheckBox.TabIndex = 6
        Me.HotKeyCheckBox.Text = "Enable Hotkey"
        Me.HotKeyCheckBox.Values.ExtraText = ""
        Me.HotKeyCheckBox.Values.Image = Nothing
        Me.HotKeyCheckBox.Values.Text = "Enable Hotkey"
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
        'CP2
        '
        Me.CP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP2.HeaderVisibleSecondary = False
        Me.CP2.Location = New System.Drawing.Point(3, 129)
        Me.CP2.Name = "CP2"
        '
        'CP2.Panel
        '
        Me.CP2.Panel.Controls.Add(Me.MouseEnterSpinBox)
        Me.CP2.Panel.Controls.Add(Me.MouseLeaveSpinBox)
        Me.CP2.Panel.Controls.Add(Me.ActivateCheckBox)
        Me.CP2.Panel.Controls.Add(Me.InactivateCheckBox)
        Me.CP2.Panel.Controls.Add(Me.MouseEnterCheckBox)
        Me.CP2.Panel.Controls.Add(Me.ActivateSpinBox)
        Me.CP2.Panel.Controls.Add(Me.InactivateSpinBox)
        Me.CP2.Panel.Controls.Add(Me.OnlyIfInactiveCheckBox)
        Me.CP2.Panel.Controls.Add(Me.MouseLeaveCheckBox)
        Me.CP2.Size = New System.Drawing.Size(494, 160)
        Me.CP2.TabIndex = 21
        Me.CP2.Text = "Automatic triggers"
        Me.CP2.ValuesPrimary.Description = ""
        Me.CP2.ValuesPrimary.Heading = "Automatic triggers"
        Me.CP2.ValuesPrimary.Image = Nothing
        Me.CP2.ValuesSecondary.Description = ""
        Me.CP2.ValuesSecondary.Heading = ""
        Me.CP2.ValuesSecondary.Image = Nothing
        '
        'RollUpOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.Controls.Add(Me.CP2)
        Me.Controls.Add(Me.CP1)
        Me.Name = "RollUpOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.CP1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP1.Panel.ResumeLayout(False)
        Me.CP1.Panel.PerformLayout()
        CType(Me.CP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP1.ResumeLayout(False)
        CType(Me.CP2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP2.Panel.ResumeLayout(False)
        Me.CP2.Panel.PerformLayout()
        CType(Me.CP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InactivateCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ActivateCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MouseEnterCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MouseLeaveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents OnlyIfInactiveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MouseEnterSpinBox As DelaySelector
    Friend WithEvents MouseLeaveSpinBox As DelaySelector
    Friend WithEvents ActivateSpinBox As DelaySelector
    Friend WithEvents InactivateSpinBox As DelaySelector
    Private WithEvents CP1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents TitleBarDoubleClickCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TitleButtonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotKeyBox As HotkeyEditor
    Friend WithEvents HotKeyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MenuCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CP2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup

End Class
