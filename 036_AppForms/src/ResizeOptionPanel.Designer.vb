<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ResizeOptionPanel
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
        Me.TitleButtonCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ShortcutPanel = New HotkeyEditor
        Me.HotkeyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.MenuCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.StartupSizeSelector = New App.Forms.CaptureSizePanel
        Me.StartupCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ButMenuDown = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuUp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuChange = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.MenuListView = New ColumnListView
        Me.CH1 = New System.Windows.Forms.ColumnHeader
        Me.SSMenu = New App.Forms.CaptureSizePanel
        Me.TC = New RibbonTabControl
        Me.TP1 = New System.Windows.Forms.TabPage
        Me.DefaultSizeTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButSetDefault = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LbDefaultSize = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TP2 = New System.Windows.Forms.TabPage
        Me.CHP = New ActionComponent
        Me.TC.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CBButton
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
        'SHK
        '
        Me.ShortcutPanel.AutoSize = True
        Me.ShortcutPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ShortcutPanel.BackColor = System.Drawing.Color.Transparent
        Me.ShortcutPanel.Location = New System.Drawing.Point(108, 49)
        Me.ShortcutPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ShortcutPanel.Name = "SHK"
        Me.ShortcutPanel.Size = New System.Drawing.Size(245, 20)
        Me.ShortcutPanel.TabIndex = 7
        '
        'CBHotKey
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
        'CBMenu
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
        'SSStartup
        '
        Me.StartupSizeSelector.AutoSize = True
        Me.StartupSizeSelector.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StartupSizeSelector.BackColor = System.Drawing.Color.Transparent
        Me.StartupSizeSelector.Location = New System.Drawing.Point(24, 23)
        Me.StartupSizeSelector.Margin = New System.Windows.Forms.Padding(0)
        Me.StartupSizeSelector.Name = "SSStartup"
        Me.StartupSizeSelector.Size = New System.Drawing.Size(260, 46)
        Me.StartupSizeSelector.TabIndex = 3
        '
        'CBStartup
        '
        Me.StartupCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.StartupCheckBox.Name = "CBStartup"
        Me.StartupCheckBox.Size = New System.Drawing.Size(174, 20)
        Me.StartupCheckBox.TabIndex = 2
        Me.StartupCheckBox.Text = "Set window's size at startup"
        Me.StartupCheckBox.Values.ExtraText = ""
        Me.StartupCheckBox.Values.Image = Nothing
        Me.StartupCheckBox.Values.Text = "Set window's size at startup"
        '
        'ButMenuDown
        '
        Me.CHP.SetCommonText(Me.ButMenuDown, UiResources.CommonText.MoveDown)
        Me.CHP.SetShowText(Me.ButMenuDown, False)
        Me.ButMenuDown.Location = New System.Drawing.Point(162, 224)
        Me.ButMenuDown.Name = "ButMenuDown"
        Me.ButMenuDown.Size = New System.Drawing.Size(25, 24)
        Me.ButMenuDown.TabIndex = 27
        Me.ButMenuDown.Values.ExtraText = ""
        Me.ButMenuDown.Values.Image = Nothing
        Me.ButMenuDown.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuDown.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuDown.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuDown.Values.Text = ""
        '
        'ButMenuUp
        '
        Me.CHP.SetCommonText(Me.ButMenuUp, UiResources.CommonText.MoveUp)
        Me.CHP.SetShowText(Me.ButMenuUp, False)
        Me.ButMenuUp.Location = New System.Drawing.Point(162, 195)
        Me.ButMenuUp.Name = "ButMenuUp"
        Me.ButMenuUp.Size = New System.Drawing.Size(25, 24)
        Me.ButMenuUp.TabIndex = 26
        Me.ButMenuUp.Values.ExtraText = ""
        Me.ButMenuUp.Values.Image = Nothing
        Me.ButMenuUp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuUp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuUp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuUp.Values.Text = ""
        '
        'ButMenuAdd
        '
        Me.CHP.SetCommonText(Me.ButMenuAdd, UiResources.CommonText.Add)
        Me.ButMenuAdd.Location = New System.Drawing.Point(243, 137)
        Me.ButMenuAdd.Name = "ButMenuAdd"
        Me.ButMenuAdd.Size = New System.Drawing.Size(75, 24)
        Me.ButMenuAdd.TabIndex = 25
        Me.ButMenuAdd.Text = "Add"
        Me.ButMenuAdd.Values.ExtraText = ""
        Me.ButMenuAdd.Values.Image = Nothing
        Me.ButMenuAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuAdd.Values.Text = "Add"
        '
        'ButMenuChange
        '
        Me.CHP.SetCommonText(Me.ButMenuChange, UiResources.CommonText.Change)
        Me.ButMenuChange.Location = New System.Drawing.Point(162, 137)
        Me.ButMenuChange.Name = "ButMenuChange"
        Me.ButMenuChange.Size = New System.Drawing.Size(75, 24)
        Me.ButMenuChange.TabIndex = 24
        Me.ButMenuChange.Text = "Change"
        Me.ButMenuChange.Values.ExtraText = ""
        Me.ButMenuChange.Values.Image = Nothing
        Me.ButMenuChange.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuChange.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuChange.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuChange.Values.Text = "Change"
        '
        'ButMenuDelete
        '
        Me.CHP.SetCommonText(Me.ButMenuDelete, UiResources.CommonText.Delete)
        Me.ButMenuDelete.Location = New System.Drawing.Point(162, 166)
        Me.ButMenuDelete.Name = "ButMenuDelete"
        Me.ButMenuDelete.Size = New System.Drawing.Size(75, 24)
        Me.ButMenuDelete.TabIndex = 23
        Me.ButMenuDelete.Text = "Delete"
        Me.ButMenuDelete.Values.ExtraText = ""
        Me.ButMenuDelete.Values.Image = Nothing
        Me.ButMenuDelete.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuDelete.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuDelete.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuDelete.Values.Text = "Delete"
        '
        'LVMenu
        '
        Me.MenuListView.AllowDrop = True
        Me.MenuListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MenuListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH1})
        Me.MenuListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.MenuListView.HideSelection = False
        Me.MenuListView.Location = New System.Drawing.Point(3, 81)
        Me.MenuListView.Name = "LVMenu"
        Me.MenuListView.Size = New System.Drawing.Size(150, 243)
        Me.MenuListView.TabIndex = 22
        Me.MenuListView.UseCompatibleStateImageBehavior = False
        Me.MenuListView.View = System.Windows.Forms.View.Details
        '
        'CH1
        '
        Me.CH1.Width = 100
        '
        'SSMenu
        '
        Me.SSMenu.AutoSize = True
        Me.SSMenu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SSMenu.BackColor = System.Drawing.Color.Transparent
        Me.SSMenu.Location = New System.Drawing.Point(159, 81)
        Me.SSMenu.Margin = New System.Windows.Forms.Padding(0)
        Me.SSMenu.Name = "SSMenu"
        Me.SSMenu.Size = New System.Drawing.Size(260, 46)
        Me.SSMenu.TabIndex = 28
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TP1)
        Me.TC.Controls.Add(Me.TP2)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(500, 400)
        Me.TC.TabIndex = 29
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.SSMenu)
        Me.TP1.Controls.Add(Me.DefaultSizeTextBox)
        Me.TP1.Controls.Add(Me.ButSetDefault)
        Me.TP1.Controls.Add(Me.ButMenuAdd)
        Me.TP1.Controls.Add(Me.LbDefaultSize)
        Me.TP1.Controls.Add(Me.MenuListView)
        Me.TP1.Controls.Add(Me.ButMenuDown)
        Me.TP1.Controls.Add(Me.ButMenuDelete)
        Me.TP1.Controls.Add(Me.ButMenuUp)
        Me.TP1.Controls.Add(Me.HotkeyCheckBox)
        Me.TP1.Controls.Add(Me.TitleButtonCheckBox)
        Me.TP1.Controls.Add(Me.ShortcutPanel)
        Me.TP1.Controls.Add(Me.ButMenuChange)
        Me.TP1.Controls.Add(Me.MenuCheckBox)
        Me.TP1.Location = New System.Drawing.Point(4, 25)
        Me.TP1.Name = "TP1"
        Me.TP1.Size = New System.Drawing.Size(492, 371)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "Manual triggers"
        '
        'TBDefaultSize
        '
        Me.DefaultSizeTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DefaultSizeTextBox.Location = New System.Drawing.Point(18, 348)
        Me.DefaultSizeTextBox.Name = "TBDefaultSize"
        Me.DefaultSizeTextBox.ReadOnly = True
        Me.DefaultSizeTextBox.Size = New System.Drawing.Size(100, 20)
        Me.DefaultSizeTextBox.TabIndex = 31
        '
        'ButSetDefault
        '
        Me.CHP.SetCommonText(Me.ButSetDefault, UiResources.CommonText.SetDefault)
        Me.CHP.SetShowText(Me.ButSetDefault, False)
        Me.ButSetDefault.Location = New System.Drawing.Point(162, 253)
        Me.ButSetDefault.Name = "ButSetDefault"
        Me.ButSetDefault.Size = New System.Drawing.Size(100, 24)
        Me.ButSetDefault.TabIndex = 30
        Me.ButSetDefault.Text = "Set default"
        Me.ButSetDefault.Values.ExtraText = ""
        Me.ButSetDefault.Values.Image = Nothing
        Me.ButSetDefault.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSetDefault.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSetDefault.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSetDefault.Values.Text = "Set default"
        '
        'LbDefaultSize
        '
        Me.LbDefaultSize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbDefaultSize.AutoSize = True
        Me.LbDefaultSize.Location = New System.Drawing.Point(3, 332)
        Me.LbDefaultSize.Name = "LbDefaultSize"
        Me.LbDefaultSize.Size = New System.Drawing.Size(352, 13)
        Me.LbDefaultSize.TabIndex = 29
        Me.LbDefaultSize.Text = "Default size ( used by button , hotkey ; replaced when click a menu item )"
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.StartupSizeSelector)
        Me.TP2.Controls.Add(Me.StartupCheckBox)
        Me.TP2.Location = New System.Drawing.Point(4, 25)
        Me.TP2.Name = "TP2"
        Me.TP2.Size = New System.Drawing.Size(492, 371)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "Automatic triggers"
        '
        'ResizeOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoScroll = True
        Me.Controls.Add(Me.TC)
        Me.Name = "ResizeOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        Me.TC.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP1.PerformLayout()
        Me.TP2.ResumeLayout(False)
        Me.TP2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitleButtonCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ShortcutPanel As HotkeyEditor
    Friend WithEvents HotkeyCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MenuCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents StartupCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents StartupSizeSelector As App.Forms.CaptureSizePanel
    Private WithEvents ButMenuDown As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuChange As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MenuListView As ColumnListView
    Private WithEvents CH1 As System.Windows.Forms.ColumnHeader
    Private WithEvents SSMenu As App.Forms.CaptureSizePanel
    Private WithEvents TC As RibbonTabControl
    Private WithEvents TP1 As System.Windows.Forms.TabPage
    Private WithEvents TP2 As System.Windows.Forms.TabPage
    Friend WithEvents DefaultSizeTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButSetDefault As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LbDefaultSize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CHP As ActionComponent

End Class
