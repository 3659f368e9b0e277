<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FreezeSupportOptionPanel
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
        Me.CP1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.CBButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SHK = New HotkeyEditor
        Me.CBHotKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBMenu = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CP2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.SWSStartup = New StartupIcon
        Me.CBStartup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBFreeze = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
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
        'CP1
        '
        Me.CP1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP1.CollapseTarget = ComponentFactory.Krypton.Toolkit.HeaderGroupCollapsedTarget.CollapsedToPrimary
        Me.CP1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP1.HeaderVisibleSecondary = False
        Me.CP1.Location = New System.Drawing.Point(3, 3)
        Me.CP1.Name = "CP1"
        '
        'CP1.Panel
        '
        Me.CP1.Panel.Controls.Add(Me.CBButton)
        Me.CP1.Panel.Controls.Add(Me.SHK)
        Me.CP1.Panel.Controls.Add(Me.CBHotKey)
        Me.CP1.Panel.Controls.Add(Me.CBMenu)
        Me.CP1.Size = New System.Drawing.Size(494, 100)
        Me.CP1.TabIndex = 20
        Me.CP1.Text = "Manual triggers"
        Me.CP1.ValuesPrimary.Description = ""
        Me.CP1.ValuesPrimary.Heading = "Manual triggers"
        Me.CP1.ValuesPrimary.Image = Nothing
        Me.CP1.ValuesSecondary.Description = ""
        Me.CP1.ValuesSecondary.Heading = ""
        Me.CP1.ValuesSecondary.Image = Nothing
        '
        'CBButton
        '
        Me.CBButton.Location = New System.Drawing.Point(3, 3)
        Me.CBButton.Name = "CBButton"
        Me.CBButton.Size = New System.Drawing.Size(127, 20)
        Me.CBButton.TabIndex = 4
        Me.CBButton.Text = "Enable Title button"
        Me.CBButton.Values.ExtraText = ""
        Me.CBButton.Values.Image = Nothing
        Me.CBButton.Values.Text = "Enable Title button"
        '
        'SHK
        '
        Me.SHK.AutoSize = True
        Me.SHK.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SHK.BackColor = System.Drawing.Color.Transparent
        Me.SHK.Location = New System.Drawing.Point(108, 49)
        Me.SHK.Margin = New System.Windows.Forms.Padding(0)
        Me.SHK.Name = "SHK"
        Me.SHK.Size = New System.Drawing.Size(245, 20)
        Me.SHK.TabIndex = 7
        '
        'CBHotKey
        '
        Me.CBHotKey.Location = New System.Drawing.Point(3, 49)
        Me.CBHotKey.Name = "CBHotKey"
        Me.CBHotKey.Size = New System.Drawing.Size(102, 20)
        Me.CBHotKey.TabIndex = 6
        Me.CBHotKey.Text = "Enable Hotkey"
        Me.CBHotKey.Values.ExtraText = ""
        Me.CBHotKey.Values.Image = Nothing
        Me.CBHotKey.Values.Text = "Enable Hotkey"
        '
        'CBMenu
        '
        Me.CBMenu.Location = New System.Drawing.Point(3, 26)
        Me.CBMenu.Name = "CBMenu"
        Me.CBMenu.Size = New System.Drawing.Size(143, 20)
        Me.CBMenu.TabIndex = 5
        Me.CBMenu.Text = "Enable Window menu"
        Me.CBMenu.Values.ExtraText = ""
        Me.CBMenu.Values.Image = Nothing
        Me.CBMenu.Values.Text = "Enable Window menu"
        '
        'CP2
        '
        Me.CP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP2.CollapseTarget = ComponentFactory.Krypton.Toolkit.HeaderGroupCollapsedTarget.CollapsedToPrimary
        Me.CP2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP2.HeaderVisibleSecondary = False
        Me.CP2.Location = New System.Drawing.Point(3, 109)
        Me.CP2.Name = "CP2"
        '
        'CP2.Panel
        '
        Me.CP2.Panel.Controls.Add(Me.SWSStartup)
        Me.CP2.Panel.Controls.Add(Me.CBStartup)
        Me.CP2.Size = New System.Drawing.Size(494, 90)
        Me.CP2.TabIndex = 21
        Me.CP2.Text = "Automatic triggers"
        Me.CP2.ValuesPrimary.Description = ""
        Me.CP2.ValuesPrimary.Heading = "Automatic triggers"
        Me.CP2.ValuesPrimary.Image = Nothing
        Me.CP2.ValuesSecondary.Description = ""
        Me.CP2.ValuesSecondary.Heading = ""
        Me.CP2.ValuesSecondary.Image = Nothing
        '
        'SWSStartup
        '
        Me.SWSStartup.AutoSize = True
        Me.SWSStartup.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SWSStartup.BackColor = System.Drawing.Color.Transparent
        Me.SWSStartup.Location = New System.Drawing.Point(23, 23)
        Me.SWSStartup.Margin = New System.Windows.Forms.Padding(0)
        Me.SWSStartup.Name = "SWSStartup"
        Me.SWSStartup.Size = New System.Drawing.Size(44, 37)
        Me.SWSStartup.TabIndex = 3
        '
        'CBStartup
        '
        Me.CBStartup.Location = New System.Drawing.Point(3, 3)
        Me.CBStartup.Name = "CBStartup"
        Me.CBStartup.Size = New System.Drawing.Size(218, 20)
        Me.CBStartup.TabIndex = 2
        Me.CBStartup.Text = "Change this window style at startup"
        Me.CBStartup.Values.ExtraText = ""
        Me.CBStartup.Values.Image = Nothing
        Me.CBStartup.Values.Text = "Change this window style at startup"
        '
        'CBFreeze
        '
        Me.CBFreeze.Location = New System.Drawing.Point(7, 205)
        Me.CBFreeze.Name = "CBFreeze"
        Me.CBFreeze.Size = New System.Drawing.Size(360, 20)
        Me.CBFreeze.TabIndex = 22
        Me.CBFreeze.Text = "Freeze ( don't allow applications to change this window style )"
        Me.CBFreeze.Values.ExtraText = ""
        Me.CBFreeze.Values.Image = Nothing
        Me.CBFreeze.Values.Text = "Freeze ( don't allow applications to change this window style )"
        '
        'FreezeSupportOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.Controls.Add(Me.CP1)
        Me.Controls.Add(Me.CP2)
        Me.Controls.Add(Me.CBFreeze)
        Me.Name = "FreezeSupportOptionPanel"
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
        Me.PerformLayout()

    End Sub
    Private WithEvents CP1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CBButton As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SHK As HotkeyEditor
    Friend WithEvents CBHotKey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBMenu As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CP2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CBStartup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents SWSStartup As StartupIcon
    Friend WithEvents CBFreeze As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
