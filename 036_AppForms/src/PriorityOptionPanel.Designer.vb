<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PriorityOptionPanel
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
        Me.InactivateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ManualTriggersGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.DefaultPanel = New ProcessPriorityPanel
        Me.DefaultPriorityLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TitleButtonCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.HotkeyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.WindowMenuCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.AutomaticTriggersGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.MinimizePanel = New ProcessPriorityPanel
        Me.InactivatePanel = New ProcessPriorityPanel
        Me.StartupPanel = New ProcessPriorityPanel
        Me.MinimizeCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.StartupCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.HotKeyBox = New HotkeyEditor
        CType(Me.ManualTriggersGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ManualTriggersGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ManualTriggersGroup.Panel.SuspendLayout()
        Me.ManualTriggersGroup.SuspendLayout()
        CType(Me.AutomaticTriggersGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutomaticTriggersGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AutomaticTriggersGroup.Panel.SuspendLayout()
        Me.AutomaticTriggersGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'InactivateCheckBox
        '
        Me.InactivateCheckBox.Location = New System.Drawing.Point(3, 34)
        Me.InactivateCheckBox.Name = "CBInactivate"
        Me.InactivateCheckBox.Size = New System.Drawing.Size(118, 20)
        Me.InactivateCheckBox.TabIndex = 8
        Me.InactivateCheckBox.Text = "When inactivated"
        Me.InactivateCheckBox.Values.ExtraText = ""
        Me.InactivateCheckBox.Values.Image = Nothing
        Me.InactivateCheckBox.Values.Text = "When inactivated"
        '
        'ManualTriggersGroup
        '
        Me.ManualTriggersGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ManualTriggersGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.HeaderSecondary
        Me.ManualTriggersGroup.HeaderVisibleSecondary = False
        Me.ManualTriggersGroup.Location = New System.Drawing.Point(3, 3)
        Me.ManualTriggersGroup.Name = "CP1"
        '
        'ManualTriggersGroup.Panel
        '
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.DefaultPanel)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.DefaultPriorityLabel)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.TitleButtonCheckBox)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.HotKeyBox)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.HotkeyCheckBox)
        Me.ManualTriggersGroup.Panel.Controls.Add(Me.WindowMenuCheckBox)
        Me.ManualTriggersGroup.Size = New System.Drawing.Size(494, 150)
        Me.ManualTriggersGroup.TabIndex = 20
        Me.ManualTriggersGroup.Text = "Manual triggers"
        Me.ManualTriggersGroup.ValuesPrimary.Description = ""
        Me.ManualTriggersGroup.ValuesPrimary.Heading = "Manual triggers"
        Me.ManualTriggersGroup.ValuesPrimary.Image = Nothing
        Me.ManualTriggersGroup.ValuesSecondary.Description = ""
        Me.ManualTriggersGroup.ValuesSecondary.Heading = ""
        Me.ManualTriggersGroup.ValuesSecondary.Image = Nothing
        '
        'DefaultPanel
        '
        Me.DefaultPanel.AutoSize = True
        Me.DefaultPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DefaultPanel.BackColor = System.Drawing.Color.Transparent
        Me.DefaultPanel.Location = New System.Drawing.Point(25, 101)
        Me.DefaultPanel.Name = "SPDefault"
        Me.DefaultPanel.Size = New System.Drawing.Size(121, 21)
        Me.DefaultPanel.TabIndex = 13
        '
        'DefaultPriorityLabel
        '
        Me.DefaultPriorityLabel.Location = New System.Drawing.Point(3, 75)
        Me.DefaultPriorityLabel.Name = "Label1"
        Me.DefaultPriorityLabel.Size = New System.Drawing.Size(427, 20)
        Me.DefaultPriorityLabel.TabIndex = 12
        Me.DefaultPriorityLabel.Text = "Default priority ( used by button , hotkey ; replaced when click a menu item )"
        Me.DefaultPriorityLabel.Values.ExtraText = ""
        Me.DefaultPriorityLabel.Values.Image = Nothing
        Me.DefaultPriorityLabel.Values.Text = "Default priority ( used by button , hotkey ; replaced when click a menu item )"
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
        'WindowMenuCheckBox
        '
        Me.WindowMenuCheckBox.Location = New System.Drawing.Point(3, 26)
        Me.WindowMenuCheckBox.Name = "CBMenu"
        Me.WindowMenuCheckBox.Size = New System.Drawing.Size(143, 20)
        Me.WindowMenuCheckBox.TabIndex = 5
        Me.WindowMenuCheckBox.Text = "Enable Window menu"
        Me.WindowMenuCheckBox.Values.ExtraText = ""
        Me.WindowMenuCheckBox.Values.Image = Nothing
        Me.WindowMenuCheckBox.Values.Text = "Enable Window menu"
        '
        'AutomaticTriggersGroup
        '
        Me.AutomaticTriggersGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutomaticTriggersGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.HeaderSecondary
        Me.AutomaticTriggersGroup.HeaderVisibleSecondary = False
        Me.AutomaticTriggersGroup.Location = New System.Drawing.Point(3, 159)
        Me.AutomaticTriggersGroup.Name = "CPAuto"
        '
        'AutomaticTriggersGroup.Panel
        '
        Me.AutomaticTriggersGroup.Panel.Controls.Add(Me.MinimizePanel)
        Me.AutomaticTriggersGroup.Panel.Controls.Add(Me.InactivatePanel)
        Me.AutomaticTriggersGroup.Panel.Controls.Add(Me.StartupPanel)
        Me.AutomaticTriggersGroup.Panel.Controls.Add(Me.MinimizeCheckBox)
        Me.AutomaticTriggersGroup.Panel.Controls.Add(Me.StartupCheckBox)
        Me.AutomaticTriggersGroup.Panel.Controls.Add(Me.InactivateCheckBox)
        Me.AutomaticTriggersGroup.Size = New System.Drawing.Size(494, 120)
        Me.AutomaticTriggersGroup.TabIndex = 21
        Me.AutomaticTriggersGroup.Text = "Automatic triggers"
        Me.AutomaticTriggersGroup.ValuesPrimary.Description = ""
        Me.AutomaticTriggersGroup.ValuesPrimary.Heading = "Automatic triggers"
        Me.AutomaticTriggersGroup.ValuesPrimary.Image = Nothing
        Me.AutomaticTriggersGroup.ValuesSecondary.Description = ""
        Me.AutomaticTriggersGroup.ValuesSecondary.Heading = ""
        Me.AutomaticTriggersGroup.ValuesSecondary.Image = Nothing
        '
        'MinimizePanel
        '
        Me.MinimizePanel.AutoSize = True
        Me.MinimizePanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MinimizePanel.BackColor = System.Drawing.Color.Transparent
        Me.MinimizePanel.Location = New System.Drawing.Point(124, 64)
        Me.MinimizePanel.Name = "SPMinimize"
        Me.MinimizePanel.Size = New System.Drawing.Size(121, 21)
        Me.MinimizePanel.TabIndex = 17
        '
        'InactivatePanel
        '
        Me.InactivatePanel.AutoSize = True
        Me.InactivatePanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InactivatePanel.BackColor = System.Drawing.Color.Transparent
        Me.InactivatePanel.Location = New System.Drawing.Point(127, 33)
        Me.InactivatePanel.Name = "SPInactivate"
        Me.InactivatePanel.Size = New System.Drawing.Size(121, 21)
        Me.InactivatePanel.TabIndex = 16
        '
        'StartupPanel
        '
        Me.StartupPanel.AutoSize = True
        Me.StartupPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StartupPanel.BackColor = System.Drawing.Color.Transparent
        Me.StartupPanel.Location = New System.Drawing.Point(87, 2)
        Me.StartupPanel.Name = "SPStartup"
        Me.StartupPanel.Size = New System.Drawing.Size(121, 21)
        Me.StartupPanel.TabIndex = 15
        '
        'MinimizeCheckBox
        '
        Me.MinimizeCheckBox.Location = New System.Drawing.Point(3, 65)
        Me.MinimizeCheckBox.Name = "CBMinimize"
        Me.MinimizeCheckBox.Size = New System.Drawing.Size(115, 20)
        Me.MinimizeCheckBox.TabIndex = 14
        Me.MinimizeCheckBox.Text = "When minimized"
        Me.MinimizeCheckBox.Values.ExtraText = ""
        Me.MinimizeCheckBox.Values.Image = Nothing
        Me.MinimizeCheckBox.Values.Text = "When minimized"
        '
        'StartupCheckBox
        '
        Me.StartupCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.StartupCheckBox.Name = "CBStartup"
        Me.StartupCheckBox.Size = New System.Drawing.Size(78, 20)
        Me.StartupCheckBox.TabIndex = 13
        Me.StartupCheckBox.Text = "At startup"
        Me.StartupCheckBox.Values.ExtraText = ""
        Me.StartupCheckBox.Values.Image = Nothing
        Me.StartupCheckBox.Values.Text = "At startup"
        '
        'HotKeyBox
        '
        Me.HotKeyBox.AutoSize = True
        Me.HotKeyBox.BackColor = System.Drawing.Color.Transparent
        Me.HotKeyBox.Location = New System.Drawing.Point(108, 49)
        Me.HotKeyBox.Margin = New System.Windows.Forms.Padding(0)
        Me.HotKeyBox.Name = "SHK"
        Me.HotKeyBox.Size = New System.Drawing.Size(245, 20)
        Me.HotKeyBox.TabIndex = 7
        '
        'PriorityOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.Controls.Add(Me.ManualTriggersGroup)
        Me.Controls.Add(Me.AutomaticTriggersGroup)
        Me.Name = "PriorityOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.ManualTriggersGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManualTriggersGroup.Panel.ResumeLayout(False)
        Me.ManualTriggersGroup.Panel.PerformLayout()
        CType(Me.ManualTriggersGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ManualTriggersGroup.ResumeLayout(False)
        CType(Me.AutomaticTriggersGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AutomaticTriggersGroup.Panel.ResumeLayout(False)
        Me.AutomaticTriggersGroup.Panel.PerformLayout()
        CType(Me.AutomaticTriggersGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AutomaticTriggersGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InactivateCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ManualTriggersGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents TitleButtonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotkeyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents WindowMenuCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MinimizeCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents StartupCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents AutomaticTriggersGroup As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents DefaultPriorityLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DefaultPanel As ProcessPriorityPanel
    Friend WithEvents MinimizePanel As ProcessPriorityPanel
    Friend WithEvents InactivatePanel As ProcessPriorityPanel
    Friend WithEvents StartupPanel As ProcessPriorityPanel
    Friend WithEvents HotKeyBox As HotkeyEditor

End Class
