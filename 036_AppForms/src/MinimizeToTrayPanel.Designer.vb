Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MinimizeToTrayPanel
  Inherits System.Windows.Forms.UserControl

  'UserControl overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()>
  Protected Overrides Sub Dispose(disposing As Boolean)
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
  <System.Diagnostics.DebuggerStepThrough()>
  Private Sub InitializeComponent()
    Me.EnableTitleButtonCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.SHK = New HotkeyEditor()
    Me.HotkeyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.MenuCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.PermanentCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.CP2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
    Me.SDInactivate = New DelaySelector()
    Me.CBInactivate = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.CBStartup = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.CP1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
    Me.CloseButtonClickCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.UseMenuToRemoveCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
    Me.ShowBalloonTipCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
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
    'EnableTitleButtonCheckBox
    '
    Me.EnableTitleButtonCheckBox.Location = New System.Drawing.Point(3, 3)
    Me.EnableTitleButtonCheckBox.Name = "CBButton"
    Me.EnableTitleButtonCheckBox.Size = New System.Drawing.Size(127, 20)
    Me.EnableTitleButtonCheckBox.TabIndex = 4
    Me.EnableTitleButtonCheckBox.Text = "Enable Title button"
    Me.EnableTitleButtonCheckBox.Values.ExtraText = ""
    Me.EnableTitleButtonCheckBox.Values.Image = Nothing
    Me.EnableTitleButtonCheckBox.Values.Text = "Enable Title button"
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
    'PermanentCheckBox
    '
    Me.PermanentCheckBox.Location = New System.Drawing.Point(7, 235)
    Me.PermanentCheckBox.Name = "CBPermanent"
    Me.PermanentCheckBox.Size = New System.Drawing.Size(147, 20)
    Me.PermanentCheckBox.TabIndex = 0
    Me.PermanentCheckBox.Text = "Tray icon is permanent"
    Me.PermanentCheckBox.Values.ExtraText = ""
    Me.PermanentCheckBox.Values.Image = Nothing
    Me.PermanentCheckBox.Values.Text = "Tray icon is permanent"
    '
    'CP2
    '
    Me.CP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.CP2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
    Me.CP2.HeaderVisibleSecondary = False
    Me.CP2.Location = New System.Drawing.Point(3, 149)
    Me.CP2.Name = "CP2"
    '
    'CP2.Panel
    '
    Me.CP2.Panel.Controls.Add(Me.SDInactivate)
    Me.CP2.Panel.Controls.Add(Me.CBInactivate)
    Me.CP2.Panel.Controls.Add(Me.CBStartup)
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
    'SDInactivate
    '
    Me.SDInactivate.AutoSize = True
    Me.SDInactivate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.SDInactivate.BackColor = System.Drawing.Color.Transparent
    Me.SDInactivate.Location = New System.Drawing.Point(216, 26)
    Me.SDInactivate.Margin = New System.Windows.Forms.Padding(0)
    Me.SDInactivate.Name = "SDInactivate"
    Me.SDInactivate.Size = New System.Drawing.Size(128, 20)
    Me.SDInactivate.TabIndex = 4
    Me.SDInactivate.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
    '
    'CBInactivate
    '
    Me.CBInactivate.Location = New System.Drawing.Point(3, 26)
    Me.CBInactivate.Name = "CBInactivate"
    Me.CBInactivate.Size = New System.Drawing.Size(210, 20)
    Me.CBInactivate.TabIndex = 3
    Me.CBInactivate.Text = "Minimize to Tray when inactivated"
    Me.CBInactivate.Values.ExtraText = ""
    Me.CBInactivate.Values.Image = Nothing
    Me.CBInactivate.Values.Text = "Minimize to Tray when inactivated"
    '
    'CBStartup
    '
    Me.CBStartup.Location = New System.Drawing.Point(3, 3)
    Me.CBStartup.Name = "CBStartup"
    Me.CBStartup.Size = New System.Drawing.Size(170, 20)
    Me.CBStartup.TabIndex = 2
    Me.CBStartup.Text = "Minimize to Tray at startup"
    Me.CBStartup.Values.ExtraText = ""
    Me.CBStartup.Values.Image = Nothing
    Me.CBStartup.Values.Text = "Minimize to Tray at startup"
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
    Me.CP1.Panel.Controls.Add(Me.CloseButtonClickCheckBox)
    Me.CP1.Panel.Controls.Add(Me.EnableTitleButtonCheckBox)
    Me.CP1.Panel.Controls.Add(Me.MenuCheckBox)
    Me.CP1.Panel.Controls.Add(Me.HotkeyCheckBox)
    Me.CP1.Panel.Controls.Add(Me.SHK)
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
    'CloseButtonClickCheckBox
    '
    Me.CloseButtonClickCheckBox.Location = New System.Drawing.Point(3, 72)
    Me.CloseButtonClickCheckBox.Name = "CBCloseButtonClick"
    Me.CloseButtonClickCheckBox.Size = New System.Drawing.Size(280, 36)
    Me.CloseButtonClickCheckBox.TabIndex = 8
    Me.CloseButtonClickCheckBox.Text = "Minimize to Tray when left-click ""Close"" button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right-click to close window"
    Me.CloseButtonClickCheckBox.Values.ExtraText = ""
    Me.CloseButtonClickCheckBox.Values.Image = Nothing
    Me.CloseButtonClickCheckBox.Values.Text = "Minimize to Tray when left-click ""Close"" button" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right-click to close window"
    '
    'UseMenuToRemoveCheckBox
    '
    Me.UseMenuToRemoveCheckBox.Enabled = False
    Me.UseMenuToRemoveCheckBox.Location = New System.Drawing.Point(7, 258)
    Me.UseMenuToRemoveCheckBox.Name = "CBUseMenuToRemove"
    Me.UseMenuToRemoveCheckBox.Size = New System.Drawing.Size(355, 36)
    Me.UseMenuToRemoveCheckBox.TabIndex = 0
    Me.UseMenuToRemoveCheckBox.Text = "Click title button or press hotkey to minimize window to Tray" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You have to use menu to remov" & _
    "e Tray icon"
    Me.UseMenuToRemoveCheckBox.Values.ExtraText = ""
    Me.UseMenuToRemoveCheckBox.Values.Image = Nothing
    Me.UseMenuToRemoveCheckBox.Values.Text = "Click title button or press hotkey to minimize window to Tray" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You have to use menu to remov" & _
    "e Tray icon"
    '
    'ShowBalloonTipCheckBox
    '
    Me.ShowBalloonTipCheckBox.Location = New System.Drawing.Point(7, 294)
    Me.ShowBalloonTipCheckBox.Name = "CBShowBalloonTip"
    Me.ShowBalloonTipCheckBox.Size = New System.Drawing.Size(115, 20)
    Me.ShowBalloonTipCheckBox.TabIndex = 24
    Me.ShowBalloonTipCheckBox.Text = "Show Balloon tip"
    Me.ShowBalloonTipCheckBox.Values.ExtraText = ""
    Me.ShowBalloonTipCheckBox.Values.Image = Nothing
    Me.ShowBalloonTipCheckBox.Values.Text = "Show Balloon tip"
    '
    'MinimizeToTrayPanel
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
    Me.AutoScroll = True
    Me.Controls.Add(Me.ShowBalloonTipCheckBox)
    Me.Controls.Add(Me.CP1)
    Me.Controls.Add(Me.CP2)
    Me.Controls.Add(Me.UseMenuToRemoveCheckBox)
    Me.Controls.Add(Me.PermanentCheckBox)
    Me.Name = "MinimizeToTrayOptionPanel"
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
  Friend WithEvents EnableTitleButtonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents SHK As HotkeyEditor
  Friend WithEvents HotkeyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents MenuCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents PermanentCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Private WithEvents CP2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
  Friend WithEvents CBStartup As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents CBInactivate As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Private WithEvents CP1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
  Friend WithEvents SDInactivate As DelaySelector
  Friend WithEvents CloseButtonClickCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents UseMenuToRemoveCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
  Friend WithEvents ShowBalloonTipCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
