<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionPanel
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
        Me.components = New System.ComponentModel.Container()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.CbB = New System.Windows.Forms.ToolStripComboBox()
        Me.ButSave = New System.Windows.Forms.ToolStripButton()
        Me.ButRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ButReset = New System.Windows.Forms.ToolStripButton()
        Me.TC = New RibbonTabControl()
        Me.GlobalTab = New System.Windows.Forms.TabPage()
        Me.CPSpecialHotKeys = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.TurnOnOffRow = New HotkeyEditor()
        Me.TurnOnOffCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ShowMenuExRow = New HotkeyEditor()
        Me.ShowMenuRow = New HotkeyEditor()
        Me.ShowMenuExCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ShowMenuCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CPButtonSkin = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSkinEditor = New SkinSelector()
        Me.ShowTipCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TPGeneral = New System.Windows.Forms.TabPage()
        Me.EnableMenusCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.EnableTitleButtonsCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.EnableHotKeysCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TPActions = New System.Windows.Forms.TabPage()
        Me.TSAction = New System.Windows.Forms.ToolStrip()
        Me.AddGroupButton = New System.Windows.Forms.ToolStripButton()
        Me.DeleteGroupButton = New System.Windows.Forms.ToolStripButton()
        Me.MoveUpButton = New System.Windows.Forms.ToolStripButton()
        Me.MoveDownButton = New System.Windows.Forms.ToolStripButton()
        Me.MoveLeftButton = New System.Windows.Forms.ToolStripButton()
        Me.ResetActionButton = New System.Windows.Forms.ToolStripButton()
        Me.ActionTree = New System.Windows.Forms.TreeView()
        Me.TreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer1 = New ActionComponent()
        Me.TS.SuspendLayout()
        Me.TC.SuspendLayout()
        Me.GlobalTab.SuspendLayout()
        CType(Me.CPSpecialHotKeys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPSpecialHotKeys.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CPSpecialHotKeys.Panel.SuspendLayout()
        Me.CPSpecialHotKeys.SuspendLayout()
        CType(Me.CPButtonSkin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPButtonSkin.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CPButtonSkin.Panel.SuspendLayout()
        Me.CPButtonSkin.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        Me.TPActions.SuspendLayout()
        Me.TSAction.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS
        '
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CbB, Me.ButSave, Me.ButRefresh, Me.ButReset})
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(600, 25)
        Me.TS.TabIndex = 3
        '
        'CbB
        '
        Me.CbB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbB.Name = "CbB"
        Me.CbB.Size = New System.Drawing.Size(250, 25)
        Me.CbB.Visible = False
        '
        'ButSave
        '
        Me.SplitContainer1.SetCommonText(Me.ButSave, UiResources.CommonText.Save)
        Me.ButSave.Enabled = False
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(35, 22)
        Me.ButSave.Text = "Save"
        '
        'ButRefresh
        '
        Me.SplitContainer1.SetCommonText(Me.ButRefresh, UiResources.CommonText.Refresh)
        Me.ButRefresh.Enabled = False
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(50, 22)
        Me.ButRefresh.Text = "Refresh"
        '
        'ButReset
        '
        Me.SplitContainer1.SetCommonText(Me.ButReset, UiResources.CommonText.Reset)
        Me.ButReset.Enabled = False
        Me.ButReset.Name = "ButReset"
        Me.ButReset.Size = New System.Drawing.Size(93, 22)
        Me.ButReset.Text = "Reset to default"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.GlobalTab)
        Me.TC.Controls.Add(Me.TPGeneral)
        Me.TC.Controls.Add(Me.TPActions)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Enabled = False
        Me.TC.Location = New System.Drawing.Point(0, 25)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(600, 425)
        Me.TC.TabIndex = 9
        '
        'GlobalTab
        '
        Me.GlobalTab.Controls.Add(Me.CPSpecialHotKeys)
        Me.GlobalTab.Controls.Add(Me.CPButtonSkin)
        Me.GlobalTab.Controls.Add(Me.ShowTipCheckBox)
        Me.GlobalTab.Location = New System.Drawing.Point(4, 25)
        Me.GlobalTab.Name = "TPGlobal"
        Me.GlobalTab.Size = New System.Drawing.Size(592, 396)
        Me.GlobalTab.TabIndex = 2
        Me.GlobalTab.Text = "Global settings"
        '
        'CPSpecialHotKeys
        '
        Me.CPSpecialHotKeys.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CPSpecialHotKeys.HeaderVisibleSecondary = False
        Me.CPSpecialHotKeys.Location = New System.Drawing.Point(6, 48)
        Me.CPSpecialHotKeys.Name = "CPSpecialHotKeys"
        '
        'CPSpecialHotKeys.Panel
        '
        Me.CPSpecialHotKeys.Panel.Controls.Add(Me.TurnOnOffRow)
        Me.CPSpecialHotKeys.Panel.Controls.Add(Me.TurnOnOffCheckBox)
        Me.CPSpecialHotKeys.Panel.Controls.Add(Me.ShowMenuExRow)
        Me.CPSpecialHotKeys.Panel.Controls.Add(Me.ShowMenuRow)
        Me.CPSpecialHotKeys.Panel.Controls.Add(Me.ShowMenuExCheckBox)
        Me.CPSpecialHotKeys.Panel.Controls.Add(Me.ShowMenuCheckBox)
        Me.CPSpecialHotKeys.Size = New System.Drawing.Size(530, 170)
        Me.CPSpecialHotKeys.TabIndex = 10
        Me.CPSpecialHotKeys.Text = "Special Hotkeys"
        Me.CPSpecialHotKeys.ValuesPrimary.Description = ""
        Me.CPSpecialHotKeys.ValuesPrimary.Heading = "Special Hotkeys"
        Me.CPSpecialHotKeys.ValuesPrimary.Image = Nothing
        Me.CPSpecialHotKeys.ValuesSecondary.Description = ""
        Me.CPSpecialHotKeys.ValuesSecondary.Heading = ""
        Me.CPSpecialHotKeys.ValuesSecondary.Image = Nothing
        '
        'TurnOnOffRow
        '
        Me.TurnOnOffRow.AutoSize = True
        Me.TurnOnOffRow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TurnOnOffRow.BackColor = System.Drawing.Color.Transparent
        Me.TurnOnOffRow.Location = New System.Drawing.Point(21, 23)
        Me.TurnOnOffRow.Margin = New System.Windows.Forms.Padding(0)
        Me.TurnOnOffRow.Name = "SHKTurnOnOff"
        Me.TurnOnOffRow.Size = New System.Drawing.Size(245, 20)
        Me.TurnOnOffRow.TabIndex = 5
        '
        'TurnOnOffCheckBox
        '
        Me.TurnOnOffCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.TurnOnOffCheckBox.Name = "CBTurnOnOff"
        Me.TurnOnOffCheckBox.Size = New System.Drawing.Size(190, 20)
        Me.TurnOnOffCheckBox.TabIndex = 4
        Me.TurnOnOffCheckBox.Text = "Turn On/Off Window Manager"
        Me.TurnOnOffCheckBox.Values.ExtraText = ""
        Me.TurnOnOffCheckBox.Values.Image = Nothing
        Me.TurnOnOffCheckBox.Values.Text = "Turn On/Off Window Manager"
        '
        'ShowMenuExRow
        '
        Me.ShowMenuExRow.AutoSize = True
        Me.ShowMenuExRow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ShowMenuExRow.BackColor = System.Drawing.Color.Transparent
        Me.ShowMenuExRow.Location = New System.Drawing.Point(21, 121)
        Me.ShowMenuExRow.Margin = New System.Windows.Forms.Padding(0)
        Me.ShowMenuExRow.Name = "SHKShowMenuEx"
        Me.ShowMenuExRow.Size = New System.Drawing.Size(245, 20)
        Me.ShowMenuExRow.TabIndex = 3
        '
        'ShowMenuRow
        '
        Me.ShowMenuRow.AutoSize = True
        Me.ShowMenuRow.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ShowMenuRow.BackColor = System.Drawing.Color.Transparent
        Me.ShowMenuRow.Location = New System.Drawing.Point(21, 72)
        Me.ShowMenuRow.Margin = New System.Windows.Forms.Padding(0)
        Me.ShowMenuRow.Name = "SHKShowMenu"
        Me.ShowMenuRow.Size = New System.Drawing.Size(245, 20)
        Me.ShowMenuRow.TabIndex = 3
        '
        'ShowMenuExCheckBox
        '
        Me.ShowMenuExCheckBox.Location = New System.Drawing.Point(3, 101)
        Me.ShowMenuExCheckBox.Name = "CBShowMenuEx"
        Me.ShowMenuExCheckBox.Size = New System.Drawing.Size(316, 20)
        Me.ShowMenuExCheckBox.TabIndex = 2
        Me.ShowMenuExCheckBox.Text = "Show window menu for window under mouse pointer"
        Me.ShowMenuExCheckBox.Values.ExtraText = ""
        Me.ShowMenuExCheckBox.Values.Image = Nothing
        Me.ShowMenuExCheckBox.Values.Text = "Show window menu for window under mouse pointer"
        '
        'ShowMenuCheckBox
        '
        Me.ShowMenuCheckBox.Location = New System.Drawing.Point(3, 52)
        Me.ShowMenuCheckBox.Name = "CBShowMenu"
        Me.ShowMenuCheckBox.Size = New System.Drawing.Size(233, 20)
        Me.ShowMenuCheckBox.TabIndex = 1
        Me.ShowMenuCheckBox.Text = "Show window menu for active window"
        Me.ShowMenuCheckBox.Values.ExtraText = ""
        Me.ShowMenuCheckBox.Values.Image = Nothing
        Me.ShowMenuCheckBox.Values.Text = "Show window menu for active window"
        '
        'CPButtonSkin
        '
        Me.CPButtonSkin.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CPButtonSkin.HeaderVisibleSecondary = False
        Me.CPButtonSkin.Location = New System.Drawing.Point(6, 224)
        Me.CPButtonSkin.Name = "CPButtonSkin"
        '
        'CPButtonSkin.Panel
        '
        Me.CPButtonSkin.Panel.Controls.Add(Me.ButtonSkinEditor)
        Me.CPButtonSkin.Size = New System.Drawing.Size(530, 103)
        Me.CPButtonSkin.TabIndex = 12
        Me.CPButtonSkin.Text = "Title button skin"
        Me.CPButtonSkin.ValuesPrimary.Description = ""
        Me.CPButtonSkin.ValuesPrimary.Heading = "Title button skin"
        Me.CPButtonSkin.ValuesPrimary.Image = Nothing
        Me.CPButtonSkin.ValuesSecondary.Description = ""
        Me.CPButtonSkin.ValuesSecondary.Heading = ""
        Me.CPButtonSkin.ValuesSecondary.Image = Nothing
        '
        'ButtonSkinEditor
        '
        Me.ButtonSkinEditor.AutoSize = True
        Me.ButtonSkinEditor.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ButtonSkinEditor.BackColor = System.Drawing.Color.Transparent
        Me.ButtonSkinEditor.Location = New System.Drawing.Point(3, 3)
        Me.ButtonSkinEditor.Name = "SBK"
        Me.ButtonSkinEditor.Size = New System.Drawing.Size(508, 75)
        Me.ButtonSkinEditor.TabIndex = 0
        '
        'ShowTipCheckBox
        '
        Me.ShowTipCheckBox.Location = New System.Drawing.Point(3, 13)
        Me.ShowTipCheckBox.Name = "CBShowTip"
        Me.ShowTipCheckBox.Size = New System.Drawing.Size(218, 20)
        Me.ShowTipCheckBox.TabIndex = 11
        Me.ShowTipCheckBox.Text = "Show tips for title buttons ( slower )"
        Me.ShowTipCheckBox.Values.ExtraText = ""
        Me.ShowTipCheckBox.Values.Image = Nothing
        Me.ShowTipCheckBox.Values.Text = "Show tips for title buttons ( slower )"
        '
        'TPGeneral
        '
        Me.TPGeneral.Controls.Add(Me.EnableMenusCheckBox)
        Me.TPGeneral.Controls.Add(Me.EnableTitleButtonsCheckBox)
        Me.TPGeneral.Controls.Add(Me.EnableHotKeysCheckBox)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Size = New System.Drawing.Size(592, 396)
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "General"
        '
        'EnableMenusCheckBox
        '
        Me.EnableMenusCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.EnableMenusCheckBox.Name = "CBMenu"
        Me.EnableMenusCheckBox.Size = New System.Drawing.Size(145, 20)
        Me.EnableMenusCheckBox.TabIndex = 7
        Me.EnableMenusCheckBox.Text = "Enable window menus"
        Me.EnableMenusCheckBox.Values.ExtraText = ""
        Me.EnableMenusCheckBox.Values.Image = Nothing
        Me.EnableMenusCheckBox.Values.Text = "Enable window menus"
        '
        'EnableTitleButtonsCheckBox
        '
        Me.EnableTitleButtonsCheckBox.Location = New System.Drawing.Point(4, 26)
        Me.EnableTitleButtonsCheckBox.Name = "CBButton"
        Me.EnableTitleButtonsCheckBox.Size = New System.Drawing.Size(129, 20)
        Me.EnableTitleButtonsCheckBox.TabIndex = 6
        Me.EnableTitleButtonsCheckBox.Text = "Enable title buttons"
        Me.EnableTitleButtonsCheckBox.Values.ExtraText = ""
        Me.EnableTitleButtonsCheckBox.Values.Image = Nothing
        Me.EnableTitleButtonsCheckBox.Values.Text = "Enable title buttons"
        '
        'EnableHotKeysCheckBox
        '
        Me.EnableHotKeysCheckBox.Location = New System.Drawing.Point(4, 49)
        Me.EnableHotKeysCheckBox.Name = "CBHotKey"
        Me.EnableHotKeysCheckBox.Size = New System.Drawing.Size(109, 20)
        Me.EnableHotKeysCheckBox.TabIndex = 8
        Me.EnableHotKeysCheckBox.Text = "Enable hot keys"
        Me.EnableHotKeysCheckBox.Values.ExtraText = ""
        Me.EnableHotKeysCheckBox.Values.Image = Nothing
        Me.EnableHotKeysCheckBox.Values.Text = "Enable hot keys"
        '
        'TPActions
        '
        Me.TPActions.Controls.Add(Me.TSAction)
        Me.TPActions.Controls.Add(Me.ActionTree)
        Me.TPActions.Location = New System.Drawing.Point(4, 25)
        Me.TPActions.Name = "TPActions"
        Me.TPActions.Size = New System.Drawing.Size(592, 396)
        Me.TPActions.TabIndex = 1
        Me.TPActions.Text = "Actions"
        '
        'TSAction
        '
        Me.TSAction.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSAction.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddGroupButton, Me.DeleteGroupButton, Me.MoveUpButton, Me.MoveDownButton, Me.MoveLeftButton, Me.ResetActionButton})
        Me.TSAction.Location = New System.Drawing.Point(0, 0)
        Me.TSAction.Name = "TSAction"
        Me.TSAction.Size = New System.Drawing.Size(592, 25)
        Me.TSAction.TabIndex = 4
        '
        'AddGroupButton
        '
        Me.SplitContainer1.SetCommonText(Me.AddGroupButton, UiResources.CommonText.Add)
        Me.SplitContainer1.SetShowImage(Me.AddGroupButton, False)
        Me.AddGroupButton.Name = "ButAdd"
        Me.AddGroupButton.Size = New System.Drawing.Size(68, 22)
        Me.AddGroupButton.Text = "Add group"
        '
        'DeleteGroupButton
        '
        Me.SplitContainer1.SetCommonText(Me.DeleteGroupButton, UiResources.CommonText.Delete)
        Me.DeleteGroupButton.Enabled = False
        Me.SplitContainer1.SetShowImage(Me.DeleteGroupButton, False)
        Me.DeleteGroupButton.Name = "ButDelete"
        Me.DeleteGroupButton.Size = New System.Drawing.Size(79, 22)
        Me.DeleteGroupButton.Text = "Delete group"
        '
        'MoveUpButton
        '
        Me.SplitContainer1.SetCommonText(Me.MoveUpButton, UiResources.CommonText.Up)
        Me.MoveUpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveUpButton.Enabled = False
        Me.MoveUpButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveUpButton.Name = "ButUp"
        Me.MoveUpButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveUpButton.Text = "Move up"
        '
        'MoveDownButton
        '
        Me.SplitContainer1.SetCommonText(Me.MoveDownButton, UiResources.CommonText.Down)
        Me.MoveDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveDownButton.Enabled = False
        Me.MoveDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveDownButton.Name = "ButDown"
        Me.MoveDownButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveDownButton.Text = "Move down"
        '
        'MoveLeftButton
        '
        Me.SplitContainer1.SetCommonText(Me.MoveLeftButton, UiResources.CommonText.Left)
        Me.MoveLeftButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveLeftButton.Enabled = False
        Me.MoveLeftButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveLeftButton.Name = "ButLeft"
        Me.MoveLeftButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveLeftButton.Text = "Move left"
        '
        'ResetActionButton
        '
        Me.SplitContainer1.SetCommonText(Me.ResetActionButton, UiResources.CommonText.Reset)
        Me.ResetActionButton.Enabled = False
        Me.SplitContainer1.SetShowImage(Me.ResetActionButton, False)
        Me.ResetActionButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ResetActionButton.Name = "ButResetAction"
        Me.ResetActionButton.Size = New System.Drawing.Size(97, 22)
        Me.ResetActionButton.Text = "Reset this action"
        '
        'ActionTree
        '
        Me.ActionTree.AllowDrop = True
        Me.ActionTree.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ActionTree.CheckBoxes = True
        Me.ActionTree.HideSelection = False
        Me.ActionTree.ImageIndex = 0
        Me.ActionTree.ImageList = Me.TreeImages
        Me.ActionTree.Location = New System.Drawing.Point(3, 28)
        Me.ActionTree.Name = "TV"
        Me.ActionTree.SelectedImageIndex = 0
        Me.ActionTree.ShowLines = False
        Me.ActionTree.ShowPlusMinus = False
        Me.ActionTree.ShowRootLines = False
        Me.ActionTree.Size = New System.Drawing.Size(221, 365)
        Me.ActionTree.TabIndex = 3
        '
        'TreeImages
        '
        Me.TreeImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.TreeImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.TreeImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'OptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.TS)
        Me.Name = "OptionPanel"
        Me.Size = New System.Drawing.Size(600, 450)
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.TC.ResumeLayout(False)
        Me.GlobalTab.ResumeLayout(False)
        Me.GlobalTab.PerformLayout()
        CType(Me.CPSpecialHotKeys.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CPSpecialHotKeys.Panel.ResumeLayout(False)
        Me.CPSpecialHotKeys.Panel.PerformLayout()
        CType(Me.CPSpecialHotKeys, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CPSpecialHotKeys.ResumeLayout(False)
        CType(Me.CPButtonSkin.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CPButtonSkin.Panel.ResumeLayout(False)
        Me.CPButtonSkin.Panel.PerformLayout()
        CType(Me.CPButtonSkin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CPButtonSkin.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.TPGeneral.PerformLayout()
        Me.TPActions.ResumeLayout(False)
        Me.TPActions.PerformLayout()
        Me.TSAction.ResumeLayout(False)
        Me.TSAction.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents ButSave As System.Windows.Forms.ToolStripButton
    Private WithEvents ButRefresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ButReset As System.Windows.Forms.ToolStripButton
    Private WithEvents TC As RibbonTabControl
    Friend WithEvents GlobalTab As System.Windows.Forms.TabPage
    Private WithEvents CPSpecialHotKeys As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents TPGeneral As System.Windows.Forms.TabPage
    Private WithEvents TPActions As System.Windows.Forms.TabPage
    Private WithEvents TSAction As System.Windows.Forms.ToolStrip
    Friend WithEvents AddGroupButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteGroupButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveUpButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveDownButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveLeftButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ActionTree As System.Windows.Forms.TreeView
    Friend WithEvents TreeImages As System.Windows.Forms.ImageList
    Friend WithEvents ResetActionButton As System.Windows.Forms.ToolStripButton
    Private WithEvents CbB As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents TurnOnOffCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ShowMenuExRow As HotkeyEditor
    Friend WithEvents ShowMenuRow As HotkeyEditor
    Private WithEvents SplitContainer1 As ActionComponent
    Friend WithEvents TurnOnOffRow As HotkeyEditor
    Friend WithEvents ShowMenuExCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ShowMenuCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents EnableHotKeysCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents EnableTitleButtonsCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents EnableMenusCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CPButtonSkin As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents ButtonSkinEditor As SkinSelector
    Friend WithEvents ShowTipCheckBox As ComponentFactory.Krypton.Toolkit.KryptonCheckBox

End Class
