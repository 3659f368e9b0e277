<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ActionOptionPanel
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
        Me.GroupAuto = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.CbStartup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GroupManual = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.CbButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.HotKeyBox = New HotkeyEditor()
        Me.CbHotKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CbMenu = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.GroupAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupAuto.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupAuto.Panel.SuspendLayout()
        Me.GroupAuto.SuspendLayout()
        CType(Me.GroupManual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GroupManual.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupManual.Panel.SuspendLayout()
        Me.GroupManual.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupAuto
        '
        Me.GroupAuto.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupAuto.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupAuto.HeaderVisibleSecondary = False
        Me.GroupAuto.Location = New System.Drawing.Point(3, 107)
        Me.GroupAuto.Name = "CPAuto"
        '
        'GroupAuto.Panel
        '
        Me.GroupAuto.Panel.Controls.Add(Me.CbStartup)
        Me.GroupAuto.Size = New System.Drawing.Size(494, 54)
        Me.GroupAuto.TabIndex = 23
        Me.GroupAuto.Text = "Automatic triggers"
        Me.GroupAuto.ValuesPrimary.Description = ""
        Me.GroupAuto.ValuesPrimary.Heading = "Automatic triggers"
        Me.GroupAuto.ValuesPrimary.Image = Nothing
        Me.GroupAuto.ValuesSecondary.Description = ""
        Me.GroupAuto.ValuesSecondary.Heading = ""
        Me.GroupAuto.ValuesSecondary.Image = Nothing
        '
        'CbStartup
        '
        Me.CbStartup.Location = New System.Drawing.Point(3, 5)
        Me.CbStartup.Name = "CBStartup"
        Me.CbStartup.Size = New System.Drawing.Size(78, 20)
        Me.CbStartup.TabIndex = 2
        Me.CbStartup.Text = "At startup"
        Me.CbStartup.Values.ExtraText = ""
        Me.CbStartup.Values.Image = Nothing
        Me.CbStartup.Values.Text = "At startup"
        '
        'GroupManual
        '
        Me.GroupManual.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupManual.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GroupManual.HeaderVisibleSecondary = False
        Me.GroupManual.Location = New System.Drawing.Point(3, 3)
        Me.GroupManual.Name = "CPManual"
        '
        'GroupManual.Panel
        '
        Me.GroupManual.Panel.Controls.Add(Me.CbButton)
        Me.GroupManual.Panel.Controls.Add(Me.HotKeyBox)
        Me.GroupManual.Panel.Controls.Add(Me.CbHotKey)
        Me.GroupManual.Panel.Controls.Add(Me.CbMenu)
        Me.GroupManual.Size = New System.Drawing.Size(494, 98)
        Me.GroupManual.TabIndex = 22
        Me.GroupManual.Text = "Manual triggers"
        Me.GroupManual.ValuesPrimary.Description = ""
        Me.GroupManual.ValuesPrimary.Heading = "Manual triggers"
        Me.GroupManual.ValuesPrimary.Image = Nothing
        Me.GroupManual.ValuesSecondary.Description = ""
        Me.GroupManual.ValuesSecondary.Heading = ""
        Me.GroupManual.ValuesSecondary.Image = Nothing
        '
        'CbButton
        '
        Me.CbButton.Location = New System.Drawing.Point(3, 3)
        Me.CbButton.Name = "CBButton"
        Me.CbButton.Size = New System.Drawing.Size(127, 20)
        Me.CbButton.TabIndex = 4
        Me.CbButton.Text = "Enable Title button"
        Me.CbButton.Values.ExtraText = ""
        Me.CbButton.Values.Image = Nothing
        Me.CbButton.Values.Text = "Enable Title button"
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
        'CbHotKey
        '
        Me.CbHotKey.Location = New System.Drawing.Point(3, 49)
        Me.CbHotKey.Name = "CBHotKey"
        Me.CbHotKey.Size = New System.Drawing.Size(102, 20)
        Me.CbHotKey.TabIndex = 6
        Me.CbHotKey.Text = "Enable Hotkey"
        Me.CbHotKey.Values.ExtraText = ""
        Me.CbHotKey.Values.Image = Nothing
        Me.CbHotKey.Values.Text = "Enable Hotkey"
        '
        'CbMenu
        '
        Me.CbMenu.Location = New System.Drawing.Point(3, 26)
        Me.CbMenu.Name = "CBMenu"
        Me.CbMenu.Size = New System.Drawing.Size(143, 20)
        Me.CbMenu.TabIndex = 5
        Me.CbMenu.Text = "Enable Window menu"
        Me.CbMenu.Values.ExtraText = ""
        Me.CbMenu.Values.Image = Nothing
        Me.CbMenu.Values.Text = "Enable Window menu"
        '
        'ActionOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.GroupManual)
        Me.Controls.Add(Me.GroupAuto)
        Me.Name = "ActionOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.GroupAuto.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAuto.Panel.ResumeLayout(False)
        Me.GroupAuto.Panel.PerformLayout()
        CType(Me.GroupAuto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupAuto.ResumeLayout(False)
        CType(Me.GroupManual.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupManual.Panel.ResumeLayout(False)
        Me.GroupManual.Panel.PerformLayout()
        CType(Me.GroupManual, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupManual.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CbStartup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CbButton As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotKeyBox As HotkeyEditor
    Friend WithEvents CbHotKey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CbMenu As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents GroupAuto As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents GroupManual As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
