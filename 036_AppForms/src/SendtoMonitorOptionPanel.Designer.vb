<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendToMonitorOptionPanel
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

    Friend WithEvents TitleButtonCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TitleButtonCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.HotKeySection = New HotkeyEditor
        Me.HotKeyCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.WindowMenuCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CP2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.SelectMonitorButton = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.StartupUpDown = New System.Windows.Forms.NumericUpDown
        Me.StartupCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CP1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KeepRatioCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.PopupRatioUpDown = New System.Windows.Forms.NumericUpDown
        Me.PopupRatioLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.L1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CP3 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.SelectMonitorPanel = New PrintScreenModePanel
        Me.TLP1 = New System.Windows.Forms.TableLayoutPanel
        Me.CB1 = New ActionComponent
        CType(Me.CP2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP2.Panel.SuspendLayout()
        Me.CP2.SuspendLayout()
        CType(Me.StartupUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP1.Panel.SuspendLayout()
        Me.CP1.SuspendLayout()
        CType(Me.PopupRatioUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CP3.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CP3.Panel.SuspendLayout()
        Me.CP3.SuspendLayout()
        Me.TLP1.SuspendLayout()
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
        'HotKeySection
        '
        Me.HotKeySection.AutoSize = True
        Me.HotKeySection.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotKeySection.BackColor = System.Drawing.Color.Transparent
        Me.HotKeySection.Location = New System.Drawing.Point(108, 49)
        Me.HotKeySection.Margin = New System.Windows.Forms.Padding(0)
        Me.HotKeySection.Name = "SHK"
        Me.HotKeySection.Size = New System.Drawing.Size(245, 20)
        Me.HotKeySection.TabIndex = 7
        '
        'HotKeyCheck
        '
        Me.HotKeyCheck.Location = New System.Drawing.Point(3, 49)
        Me.HotKeyCheck.Name = "CBHotKey"
        Me.HotKeyCheck.Size = New System.Drawing.Size(102, 20)
        Me.HotKeyCheck.TabIndex = 6
        Me.HotKeyCheck.Text = "Enable Hotkey"
        Me.HotKeyCheck.Values.ExtraText = ""
        Me.HotKeyCheck.Values.Image = Nothing
        Me.HotKeyCheck.Values.Text = "Enable Hotkey"
        '
        'WindowMenuCheck
        '
        Me.WindowMenuCheck.Location = New System.Drawing.Point(3, 26)
        Me.WindowMenuCheck.Name = "CBMenu"
        Me.WindowMenuCheck.Size = New System.Drawing.Size(143, 20)
        Me.WindowMenuCheck.TabIndex = 5
        Me.WindowMenuCheck.Text = "Enable Window menu"
        Me.WindowMenuCheck.Values.ExtraText = ""
        Me.WindowMenuCheck.Values.Image = Nothing
        Me.WindowMenuCheck.Values.Text = "Enable Window menu"
        '
        'CP2
        '
        Me.CP2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP2.HeaderVisibleSecondary = False
        Me.CP2.Location = New System.Drawing.Point(3, 109)
        Me.CP2.Name = "CP2"
        '
        'CP2.Panel
        '
        Me.CP2.Panel.Controls.Add(Me.SelectMonitorButton)
        Me.CP2.Panel.Controls.Add(Me.StartupUpDown)
        Me.CP2.Panel.Controls.Add(Me.StartupCheck)
        Me.CP2.Size = New System.Drawing.Size(494, 60)
        Me.CP2.TabIndex = 22
        Me.CP2.Text = "Automatic triggers"
        Me.CP2.ValuesPrimary.Description = ""
        Me.CP2.ValuesPrimary.Heading = "Automatic triggers"
        Me.CP2.ValuesPrimary.Image = Nothing
        Me.CP2.ValuesSecondary.Description = ""
        Me.CP2.ValuesSecondary.Heading = ""
        Me.CP2.ValuesSecondary.Image = Nothing
        '
        'SelectMonitorButton
        '
        Me.CB1.SetCommonText(Me.SelectMonitorButton, UiResources.CommonText.SelectMonitor)
        Me.CB1.SetShowText(Me.SelectMonitorButton, False)
        Me.SelectMonitorButton.Location = New System.Drawing.Point(286, 6)
        Me.SelectMonitorButton.Name = "ButSelectMonitor"
        Me.SelectMonitorButton.Size = New System.Drawing.Size(25, 24)
        Me.SelectMonitorButton.TabIndex = 4
        Me.SelectMonitorButton.Values.ExtraText = ""
        Me.SelectMonitorButton.Values.Image = Nothing
        Me.SelectMonitorButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.SelectMonitorButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.SelectMonitorButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.SelectMonitorButton.Values.Text = ""
        '
        'StartupUpDown
        '
        Me.StartupUpDown.Location = New System.Drawing.Point(230, 7)
        Me.StartupUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.StartupUpDown.Name = "NUDStartup"
        Me.StartupUpDown.Size = New System.Drawing.Size(50, 20)
        Me.StartupUpDown.TabIndex = 3
        Me.StartupUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'StartupCheck
        '
        Me.StartupCheck.Location = New System.Drawing.Point(3, 7)
        Me.StartupCheck.Name = "CBStartup"
        Me.StartupCheck.Size = New System.Drawing.Size(221, 20)
        Me.StartupCheck.TabIndex = 2
        Me.StartupCheck.Text = "At startup , send window to monitor"
        Me.StartupCheck.Values.ExtraText = ""
        Me.StartupCheck.Values.Image = Nothing
        Me.StartupCheck.Values.Text = "At startup , send window to monitor"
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
        Me.CP1.Panel.Controls.Add(Me.TitleButtonCheck)
        Me.CP1.Panel.Controls.Add(Me.WindowMenuCheck)
        Me.CP1.Panel.Controls.Add(Me.HotKeyCheck)
        Me.CP1.Panel.Controls.Add(Me.HotKeySection)
        Me.CP1.Size = New System.Drawing.Size(494, 100)
        Me.CP1.TabIndex = 23
        Me.CP1.Text = "Manual triggers"
        Me.CP1.ValuesPrimary.Description = ""
        Me.CP1.ValuesPrimary.Heading = "Manual triggers"
        Me.CP1.ValuesPrimary.Image = Nothing
        Me.CP1.ValuesSecondary.Description = ""
        Me.CP1.ValuesSecondary.Heading = ""
        Me.CP1.ValuesSecondary.Image = Nothing
        '
        'KeepRatioCheck
        '
        Me.KeepRatioCheck.Location = New System.Drawing.Point(7, 301)
        Me.KeepRatioCheck.Name = "CBKeepRatio"
        Me.KeepRatioCheck.Size = New System.Drawing.Size(440, 36)
        Me.KeepRatioCheck.TabIndex = 24
        Me.KeepRatioCheck.Text = "Keep aspect ratio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enlarge or reduce win" & _
            "dow's size accordingly to the target monitor resolution "
        Me.KeepRatioCheck.Values.ExtraText = ""
        Me.KeepRatioCheck.Values.Image = Nothing
        Me.KeepRatioCheck.Values.Text = "Keep aspect ratio" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Enlarge or reduce win" & _
            "dow's size accordingly to the target monitor resolution "
        '
        'PopupRatioUpDown
        '
        Me.PopupRatioUpDown.Location = New System.Drawing.Point(265, 0)
        Me.PopupRatioUpDown.Margin = New System.Windows.Forms.Padding(0)
        Me.PopupRatioUpDown.Maximum = New Decimal(New Integer() {50, 0, 0, 0})
        Me.PopupRatioUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.PopupRatioUpDown.Name = "NUDPopupRatio"
        Me.PopupRatioUpDown.Size = New System.Drawing.Size(75, 20)
        Me.PopupRatioUpDown.TabIndex = 26
        Me.PopupRatioUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PopupRatioLabel
        '
        Me.PopupRatioLabel.AutoSize = True
        Me.PopupRatioLabel.Location = New System.Drawing.Point(0, 0)
        Me.PopupRatioLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.PopupRatioLabel.Name = "LbPopupRatio"
        Me.PopupRatioLabel.Size = New System.Drawing.Size(265, 13)
        Me.PopupRatioLabel.TabIndex = 25
        Me.PopupRatioLabel.Text = "Ratio of ""Select monitor"" window's size to screen size :"
        '
        'L1
        '
        Me.L1.AutoSize = True
        Me.L1.Location = New System.Drawing.Point(340, 0)
        Me.L1.Margin = New System.Windows.Forms.Padding(0)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(15, 13)
        Me.L1.TabIndex = 27
        Me.L1.Text = "%"
        '
        'CP3
        '
        Me.CP3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CP3.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CP3.HeaderVisibleSecondary = False
        Me.CP3.Location = New System.Drawing.Point(3, 175)
        Me.CP3.Name = "CP3"
        '
        'CP3.Panel
        '
        Me.CP3.Panel.Controls.Add(Me.SelectMonitorPanel)
        Me.CP3.Panel.Controls.Add(Me.TLP1)
        Me.CP3.Size = New System.Drawing.Size(494, 120)
        Me.CP3.TabIndex = 28
        Me.CP3.Text = """Select Monitor"" window"
        Me.CP3.ValuesPrimary.Description = ""
        Me.CP3.ValuesPrimary.Heading = """Select Monitor"" window"
        Me.CP3.ValuesPrimary.Image = Nothing
        Me.CP3.ValuesSecondary.Description = ""
        Me.CP3.ValuesSecondary.Heading = ""
        Me.CP3.ValuesSecondary.Image = Nothing
        '
        'SelectMonitorPanel
        '
        Me.SelectMonitorPanel.AutoSize = True
        Me.SelectMonitorPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SelectMonitorPanel.BackColor = System.Drawing.Color.Transparent
        Me.SelectMonitorPanel.Location = New System.Drawing.Point(8, 26)
        Me.SelectMonitorPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.SelectMonitorPanel.Name = "SPSM"
        Me.SelectMonitorPanel.Size = New System.Drawing.Size(280, 69)
        Me.SelectMonitorPanel.TabIndex = 30
        '
        'TLP1
        '
        Me.TLP1.AutoSize = True
        Me.TLP1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TLP1.BackColor = System.Drawing.Color.Transparent
        Me.TLP1.ColumnCount = 3
        Me.TLP1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLP1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TLP1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TLP1.Controls.Add(Me.PopupRatioUpDown, 1, 0)
        Me.TLP1.Controls.Add(Me.L1, 2, 0)
        Me.TLP1.Controls.Add(Me.PopupRatioLabel, 0, 0)
        Me.TLP1.Location = New System.Drawing.Point(5, 3)
        Me.TLP1.Name = "TLP1"
        Me.TLP1.RowCount = 1
        Me.TLP1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TLP1.Size = New System.Drawing.Size(360, 20)
        Me.TLP1.TabIndex = 29
        '
        'SendToMonitorOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.Controls.Add(Me.CP1)
        Me.Controls.Add(Me.CP2)
        Me.Controls.Add(Me.KeepRatioCheck)
        Me.Controls.Add(Me.CP3)
        Me.Name = "SendToMonitorOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.CP2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP2.Panel.ResumeLayout(False)
        Me.CP2.Panel.PerformLayout()
        CType(Me.CP2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP2.ResumeLayout(False)
        CType(Me.StartupUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CP1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP1.Panel.ResumeLayout(False)
        Me.CP1.Panel.PerformLayout()
        CType(Me.CP1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP1.ResumeLayout(False)
        CType(Me.PopupRatioUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CP3.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP3.Panel.ResumeLayout(False)
        Me.CP3.Panel.PerformLayout()
        CType(Me.CP3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CP3.ResumeLayout(False)
        Me.TLP1.ResumeLayout(False)
        Me.TLP1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HotKeyCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotKeySection As HotkeyEditor
    Friend WithEvents WindowMenuCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CP2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents StartupCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CP1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents KeepRatioCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents StartupUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PopupRatioUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents PopupRatioLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents L1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CP3 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents TLP1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SelectMonitorPanel As PrintScreenModePanel
    Friend WithEvents SelectMonitorButton As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CB1 As ActionComponent

End Class
