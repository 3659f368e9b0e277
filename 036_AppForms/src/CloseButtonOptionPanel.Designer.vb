Imports ComponentFactory.Krypton.Toolkit
Imports c.c

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class CloseButtonOptionPanel
Inherits UserControl

#Region "UI"
    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    Private WithEvents CP1 As KryptonHeaderGroup
    Friend WithEvents TitleButtonCheckBox As KryptonCheckBox
    Friend WithEvents HotkeyInput As HotkeyEditor
    Friend WithEvents HotKeyCheckBox As KryptonCheckBox
    Friend WithEvents WindowMenuCheckBox As KryptonCheckBox
    Private WithEvents CP2 As KryptonHeaderGroup
    Friend WithEvents StartupCheckBox As KryptonCheckBox
    Friend WithEvents StartupSwitch As StartupIcon
#End Region

    ''' <summary>
    ''' Clean up any resources used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CP1 = New KryptonHeaderGroup
        Me.TitleButtonCheckBox = New KryptonCheckBox
        Me.HotkeyInput = New HotkeyEditor
        Me.HotKeyCheckBox = New KryptonCheckBox
        Me.WindowMenuCheckBox = New KryptonCheckBox
        Me.CP2 = New KryptonHeaderGroup
        Me.StartupSwitch = New StartupIcon
        Me.StartupCheckBox = New KryptonCheckBox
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
        Me.CP1.Panel.Controls.Add(Me.TitleButtonCheckBox)
        Me.CP1.Panel.Controls.Add(Me.HotkeyInput)
        Me.CP1.Panel.Controls.Add(Me.HotKeyCheckBox)
        Me.CP1.Panel.Controls.Add(Me.WindowMenuCheckBox)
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
        'HotkeyInput
        '
        Me.HotkeyInput.AutoSize = True
        Me.HotkeyInput.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotkeyInput.BackColor = System.Drawing.Color.Transparent
        Me.HotkeyInput.Location = New System.Drawing.Point(108, 49)
        Me.HotkeyInput.Margin = New System.Windows.Forms.Padding(0)
        Me.HotkeyInput.Name = "SHK"
        Me.HotkeyInput.Size = New System.Drawing.Size(245, 20)
        Me.HotkeyInput.TabIndex = 7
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
        Me.CP2.Panel.Controls.Add(Me.StartupSwitch)
        Me.CP2.Panel.Controls.Add(Me.StartupCheckBox)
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
        'StartupSwitch
        '
        Me.StartupSwitch.AutoSize = True
        Me.StartupSwitch.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StartupSwitch.BackColor = System.Drawing.Color.Transparent
        Me.StartupSwitch.Location = New System.Drawing.Point(23, 23)
        Me.StartupSwitch.Margin = New System.Windows.Forms.Padding(0)
        Me.StartupSwitch.Name = "SWSStartup"
        Me.StartupSwitch.Size = New System.Drawing.Size(44, 37)
        Me.StartupSwitch.TabIndex = 3
        '
        'StartupCheckBox
        '
        Me.StartupCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.StartupCheckBox.Name = "CBStartup"
        Me.StartupCheckBox.Size = New System.Drawing.Size(218, 20)
        Me.StartupCheckBox.TabIndex = 2
        Me.StartupCheckBox.Text = "Change this window style at startup"
        Me.StartupCheckBox.Values.ExtraText = ""
        Me.StartupCheckBox.Values.Image = Nothing
        Me.StartupCheckBox.Values.Text = "Change this window style at startup"
        '
        'CloseButtonOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.CP1)
        Me.Controls.Add(Me.CP2)
        Me.Name = "CloseButtonOptionPanel"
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

End Class
