<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MinimizeToScreenOptionPanel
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
        Me.TitleButtonCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.HotkeyHost = New HotkeyEditor()
        Me.HotkeyCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MenuCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.PermanentCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CP2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.InactivateDelay = New DelaySelector()
        Me.InactivateCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.StartupCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CP1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.CloseButtonCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.UseMenuToRemoveCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TopMostCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.LargeIconCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        CType(Me.CP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP2.Panel.SuspendLayout()
        Me.CP2.SuspendLayout()
        CType(Me.CP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP1.Panel.SuspendLayout()
        Me.CP1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TitleButtonCheck
        '
        Me.TitleButtonCheck.Location = New System.Drawing.Point(3, 3)
        Me.TitleButtonCheck.Name = "CBButton"
        Me.TitleButtonCheck.Size = New System.Drawing.Size(127, 20)
        Me.TitleButtonCheck.TabIndex = 4
        Me.TitleButtonCheck.Text = "Enable Title button"
        Me.TitleButtonCheck.Values.ExtraText = ""
        Me.TitleButtonCheck.Values.Image = Nothing
        Me.TitleButtonCheck.Values.Text = "Enable Title button"
        '
        'HotkeyHost
        '
        Me.HotkeyHost.AutoSize = True
        Me.HotkeyHost.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotkeyHost.BackColor = System.Drawing.Color.Transparent
        Me.HotkeyHost.Location = New System.Drawing.Point(108, 49)
        Me.HotkeyHost.Margin = New System.Windows.Forms.Padding(0)
        Me.HotkeyHost.Name = "SHK"
        Me.HotkeyHost.Size = New System.Drawing.Size(245, 20)
        Me.HotkeyHost.TabIndex = 7
        '
        'HotkeyCheck
        '
        Me.HotkeyCheck.Location = New System.Drawing.Point(3, 49)
        Me.HotkeyCheck.Name = "CBHotKey"
        Me.HotkeyCheck.Size = New System.Drawing.Size(102, 20)
        Me.HotkeyCheck.TabIndex = 6
        Me.HotkeyCheck.Text = "Enable Hotkey"
        Me.HotkeyCheck.Values.ExtraText = ""
        Me.HotkeyCheck.Values.Image = Nothing
        Me.HotkeyCheck.Values.Text = "Enable Hotkey"
        '
        'MenuCheck
        '
        Me.MenuCheck.Location = New System.Drawing.Point(3, 26)
        Me.MenuCheck.Name = "CBMenu"
        Me.MenuCheck.Size = New System.Drawing.Size(143, 20)
        Me.MenuCheck.TabIndex = 5
        Me.MenuCheck.Text = "Enable Window menu"
        Me.MenuCheck.Values.ExtraText = ""
        Me.MenuCheck.Values.Image = Nothing
        Me.MenuCheck.Values.Text = "Enable Window menu"
        '
        'PermanentCheck
        '
        Me.PermanentCheck.Location = New System.Drawing.Point(15, 239)
        Me.PermanentCheck.Name = "CBPermanent"
        Me.PermanentCheck.Size = New System.Drawing.Size(161, 20)
        Me.PermanentCheck.TabIndex = 0
        Me.PermanentCheck.Text = "Screen icon is permanent"
        Me.PermanentCheck.Values.ExtraText = ""
        Me.PermanentCheck.Values.Image = Nothing
        Me.PermanentCheck.Values.Text = "Screen icon is permanent"
        '
        'CP2
        '
        Me.CP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP2.CollapseTarget = ComponentFactory.Krypton.Toolkit.HeaderGroupCollapsedTarget.CollapsedToPrimary
        Me.CP2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP2.HeaderVisibleSecondary = False
        Me.CP2.Location = New System.Drawing.Point(3, 149)
        Me.CP2.Name = "CP2"
        '
        'CP2.Panel
        '
        Me.CP2.Panel.Controls.Add(Me.InactivateDelay)
        Me.CP2.Panel.Controls.Add(Me.InactivateCheck)
        Me.CP2.Panel.Controls.Add(Me.StartupCheck)
        Me.CP2.Size = New System.Drawing.Size(494, 80)
        Me.CP2.TabIndex = 22
        Me.CP2.Text = "Automatic triggers"
        Me.CP2.ValuesPrimary.Description = ""
        Me.CP2.ValuesPrimary.Heading = "Automatic triggers"
        Me.CP2.ValuesPrimary.Image = Nothing
        Me.CP2.ValuesSecondary.Description = ""
        Me.CP2.ValuesSecondary.Heading = ""
        Me.CP2.ValuesSecondary.Image = Nothing
        '
        'InactivateDelay
        '
        Me.InactivateDelay.AutoSize = True
        Me.InactivateDelay.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InactivateDelay.BackColor = System.Drawing.Color.Transparent
        Me.InactivateDelay.Location = New System.Drawing.Point(229, 26)
        Me.InactivateDelay.Margin = New System.Windows.Forms.Padding(0)
        Me.InactivateDelay.Name = "SDInactivate"
        Me.InactivateDelay.Size = New System.Drawing.Size(128, 20)
        Me.InactivateDelay.TabIndex = 4
        Me.InactivateDelay.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'InactivateCheck
        '
        Me.InactivateCheck.Location = New System.Drawing.Point(3, 26)
        Me.InactivateCheck.Name = "CBInactivate"
        Me.InactivateCheck.Size = New System.Drawing.Size(223, 20)
        Me.InactivateCheck.TabIndex = 3
        Me.InactivateCheck.Text = "Minimize to Screen when inactivated"
        Me.InactivateCheck.Values.ExtraText = ""
        Me.InactivateCheck.Values.Image = Nothing
        Me.InactivateCheck.Values.Text = "Minimize to Screen when inactivated"
        '
        'StartupCheck
        '
        Me.StartupCheck.Location = New System.Drawing.Point(3, 3)
        Me.StartupCheck.Name = "CBStartup"
        Me.StartupCheck.Size = New System.Drawing.Size(184, 20)
        Me.StartupCheck.TabIndex = 2
        Me.StartupCheck.Text = "Minimize to Screen at startup"
        Me.StartupCheck.Values.ExtraText = ""
        Me.StartupCheck.Values.Image = Nothing
        Me.StartupCheck.Values.Text = "Minimize to Screen at startup"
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
        Me.CP1.Panel.Controls.Add(Me.CloseButtonCheck)
        Me.CP1.Panel.Controls.Add(Me.TitleButtonCheck)
        Me.CP1.Panel.Controls.Add(Me.MenuCheck)
        Me.CP1.Panel.Controls.Add(Me.HotkeyCheck)
        Me.CP1.Panel.Controls.Add(Me.HotkeyHost)
        Me.CP1.Size = New System.Drawing.Size(494, 140)
        Me.CP1.TabIndex = 23
        Me.CP1.Text = "Manual triggers"
        Me.CP1.ValuesPrimary.Description = ""
        Me.CP1.ValuesPrimary.Heading = "Manual triggers"
        Me.CP1.ValuesPrimary.Image = Nothing
        Me.CP1.ValuesSecondary.Description = ""
        Me.CP1.ValuesSecondary.Heading = ""
        Me.CP1.ValuesSecondary.Image = Nothing
        '
        'CloseButtonCheck
        '
        Me.CloseButtonCheck.Location = New System.Drawing.Point(3, 72)
        Me.CloseButtonCheck.Name = "CBCloseButtonClick"
        Me.CloseButtonCheck.Size = New System.Drawing.Size(293, 36)
        Me.CloseButtonCheck.TabIndex = 8
        Me.CloseButtonCheck.Text = "Minimize to Screen when left-click ""Close"" button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right-click to cl" & _
    "ose window"
        Me.CloseButtonCheck.Values.ExtraText = ""
        Me.CloseButtonCheck.Values.Image = Nothing
        Me.CloseButtonCheck.Values.Text = "Minimize to Screen when left-click ""Close"" button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right-click to cl" & _
    "ose window"
        '
        'UseMenuToRemoveCheck
        '
        Me.UseMenuToRemoveCheck.Enabled = False
        Me.UseMenuToRemoveCheck.Location = New System.Drawing.Point(15, 308)
        Me.UseMenuToRemoveCheck.Name = "CBUseMenuToRemove"
        Me.UseMenuToRemoveCheck.Size = New System.Drawing.Size(369, 36)
        Me.UseMenuToRemoveCheck.TabIndex = 0
        Me.UseMenuToRemoveCheck.Text = "Click title button or press hotkey to minimize window to Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You have to use m" & _
    "enu to remove Screen icon"
        Me.UseMenuToRemoveCheck.Values.ExtraText = ""
        Me.UseMenuToRemoveCheck.Values.Image = Nothing
        Me.UseMenuToRemoveCheck.Values.Text = "Click title button or press hotkey to minimize window to Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You have to use m" & _
    "enu to remove Screen icon"
        '
        'TopMostCheck
        '
        Me.TopMostCheck.Location = New System.Drawing.Point(15, 262)
        Me.TopMostCheck.Name = "CBScreenIconTopMost"
        Me.TopMostCheck.Size = New System.Drawing.Size(153, 20)
        Me.TopMostCheck.TabIndex = 24
        Me.TopMostCheck.Text = "Screen icon is Top most"
        Me.TopMostCheck.Values.ExtraText = ""
        Me.TopMostCheck.Values.Image = Nothing
        Me.TopMostCheck.Values.Text = "Screen icon is Top most"
        '
        'LargeIconCheck
        '
        Me.LargeIconCheck.Location = New System.Drawing.Point(15, 285)
        Me.LargeIconCheck.Name = "CBScreenIconLargeIcon"
        Me.LargeIconCheck.Size = New System.Drawing.Size(120, 20)
        Me.LargeIconCheck.TabIndex = 24
        Me.LargeIconCheck.Text = "Large Screen icon"
        Me.LargeIconCheck.Values.ExtraText = ""
        Me.LargeIconCheck.Values.Image = Nothing
        Me.LargeIconCheck.Values.Text = "Large Screen icon"
        '
        'MinimizeToScreenOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.Controls.Add(Me.LargeIconCheck)
        Me.Controls.Add(Me.TopMostCheck)
        Me.Controls.Add(Me.CP1)
        Me.Controls.Add(Me.CP2)
        Me.Controls.Add(Me.UseMenuToRemoveCheck)
        Me.Controls.Add(Me.PermanentCheck)
        Me.Name = "MinimizeToScreenOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.CP2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP2.Panel.ResumeLayout(False)
        Me.CP2.Panel.PerformLayout()
        CType(Me.CP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP2.ResumeLayout(False)
        CType(Me.CP1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP1.Panel.ResumeLayout(False)
        Me.CP1.Panel.PerformLayout()
        CType(Me.CP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleButtonCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotkeyHost As HotkeyEditor
    Friend WithEvents HotkeyCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MenuCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents PermanentCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CP2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents StartupCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents InactivateCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CP1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents InactivateDelay As DelaySelector
    Friend WithEvents CloseButtonCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents UseMenuToRemoveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TopMostCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents LargeIconCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
