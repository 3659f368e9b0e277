<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OpacityOptionPanel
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
        Me.EnableTitleButtonCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.EnableWindowMenuCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.EnableHotKeyCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ChangeOnInactivateCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.RestoreOnActivateCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.RestoreOnMouseEnterCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ChangeOnMouseLeaveCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.OnlyIfInactiveCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TitleBarDoubleClickCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TC = New RibbonTabControl
        Me.TP1 = New System.Windows.Forms.TabPage
        Me.ButMenuDown = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuUp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.SOMenu = New OpacitySelector
        Me.ButMenuAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuChange = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButMenuDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.MenuListView = New ColumnListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.TitleBarDoubleClickPreview = New OpacitySelector
        Me.DefaultOpacityLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.DefaultOpacityPreview = New OpacitySelector
        Me.HotKeyBox = New HotkeyEditor
        Me.TP2 = New System.Windows.Forms.TabPage
        Me.Line3Separator = New GradientLabel
        Me.Line2Separator = New GradientLabel
        Me.Line1Separator = New GradientLabel
        Me.MoveResizeCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.MoveResizePreview = New OpacitySelector
        Me.MouseLeaveOpacityBox = New DelaySelector
        Me.MouseEnterOpacityBox = New DelaySelector
        Me.MouseLeavePreview = New OpacitySelector
        Me.InactivateOpacityBox = New DelaySelector
        Me.StartupCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ActivateOpacityBox = New DelaySelector
        Me.StartupPreview = New OpacitySelector
        Me.InactivatePreview = New OpacitySelector
        Me.Guard = New ActionComponent
        Me.TC.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EnableTitleButtonCheck
        '
        Me.EnableTitleButtonCheck.Location = New System.Drawing.Point(3, 3)
        Me.EnableTitleButtonCheck.Name = "CBButton"
        Me.EnableTitleButtonCheck.Size = New System.Drawing.Size(127, 20)
        Me.EnableTitleButtonCheck.TabIndex = 4
        Me.EnableTitleButtonCheck.Text = "Enable Title button"
        Me.EnableTitleButtonCheck.Values.ExtraText = ""
        Me.EnableTitleButtonCheck.Values.Image = Nothing
        Me.EnableTitleButtonCheck.Values.Text = "Enable Title button"
        '
        'EnableWindowMenuCheck
        '
        Me.EnableWindowMenuCheck.Location = New System.Drawing.Point(3, 49)
        Me.EnableWindowMenuCheck.Name = "CBMenu"
        Me.EnableWindowMenuCheck.Size = New System.Drawing.Size(143, 20)
        Me.EnableWindowMenuCheck.TabIndex = 5
        Me.EnableWindowMenuCheck.Text = "Enable Window menu"
        Me.EnableWindowMenuCheck.Values.ExtraText = ""
        Me.EnableWindowMenuCheck.Values.Image = Nothing
        Me.EnableWindowMenuCheck.Values.Text = "Enable Window menu"
        '
        'EnableHotKeyCheck
        '
        Me.EnableHotKeyCheck.Location = New System.Drawing.Point(3, 26)
        Me.EnableHotKeyCheck.Name = "CBHotKey"
        Me.EnableHotKeyCheck.Size = New System.Drawing.Size(102, 20)
        Me.EnableHotKeyCheck.TabIndex = 6
        Me.EnableHotKeyCheck.Text = "Enable Hotkey"
        Me.EnableHotKeyCheck.Values.ExtraText = ""
        Me.EnableHotKeyCheck.Values.Image = Nothing
        Me.EnableHotKeyCheck.Values.Text = "Enable Hotkey"
        '
        'ChangeOnInactivateCheck
        '
        Me.ChangeOnInactivateCheck.Location = New System.Drawing.Point(3, 83)
        Me.ChangeOnInactivateCheck.Name = "CBInactivate"
        Me.ChangeOnInactivateCheck.Size = New System.Drawing.Size(210, 20)
        Me.ChangeOnInactivateCheck.TabIndex = 8
        Me.ChangeOnInactivateCheck.Text = "Change opacity when inactivated ."
        Me.ChangeOnInactivateCheck.Values.ExtraText = ""
        Me.ChangeOnInactivateCheck.Values.Image = Nothing
        Me.ChangeOnInactivateCheck.Values.Text = "Change opacity when inactivated ."
        '
        'RestoreOnActivateCheck
        '
        Me.RestoreOnActivateCheck.Location = New System.Drawing.Point(3, 155)
        Me.RestoreOnActivateCheck.Name = "CBActivate"
        Me.RestoreOnActivateCheck.Size = New System.Drawing.Size(249, 20)
        Me.RestoreOnActivateCheck.TabIndex = 8
        Me.RestoreOnActivateCheck.Text = "Restore previous opacity when activated ."
        Me.RestoreOnActivateCheck.Values.ExtraText = ""
        Me.RestoreOnActivateCheck.Values.Image = Nothing
        Me.RestoreOnActivateCheck.Values.Text = "Restore previous opacity when activated ."
        '
        'RestoreOnMouseEnterCheck
        '
        Me.RestoreOnMouseEnterCheck.Location = New System.Drawing.Point(3, 260)
        Me.RestoreOnMouseEnterCheck.Name = "CBMouseEnter"
        Me.RestoreOnMouseEnterCheck.Size = New System.Drawing.Size(282, 20)
        Me.RestoreOnMouseEnterCheck.TabIndex = 11
        Me.RestoreOnMouseEnterCheck.Text = "Restore previous opacity when mouse entered ."
        Me.RestoreOnMouseEnterCheck.Values.ExtraText = ""
        Me.RestoreOnMouseEnterCheck.Values.Image = Nothing
        Me.RestoreOnMouseEnterCheck.Values.Text = "Restore previous opacity when mouse entered ."
        '
        'ChangeOnMouseLeaveCheck
        '
        Me.ChangeOnMouseLeaveCheck.Location = New System.Drawing.Point(3, 188)
        Me.ChangeOnMouseLeaveCheck.Name = "CBMouseLeave"
        Me.ChangeOnMouseLeaveCheck.Size = New System.Drawing.Size(226, 20)
        Me.ChangeOnMouseLeaveCheck.TabIndex = 12
        Me.ChangeOnMouseLeaveCheck.Text = "Change opacity when mouse leaved ."
        Me.ChangeOnMouseLeaveCheck.Values.ExtraText = ""
        Me.ChangeOnMouseLeaveCheck.Values.Image = Nothing
        Me.ChangeOnMouseLeaveCheck.Values.Text = "Change opacity when mouse leaved ."
        '
        'OnlyIfInactiveCheck
        '
        Me.OnlyIfInactiveCheck.Location = New System.Drawing.Point(3, 283)
        Me.OnlyIfInactiveCheck.Name = "CBOnlyIfInactive"
        Me.OnlyIfInactiveCheck.Size = New System.Drawing.Size(458, 20)
        Me.OnlyIfInactiveCheck.TabIndex = 12
        Me.OnlyIfInactiveCheck.Text = "Change/Restore opacity when mouse leaved/entered : only if window is inactive"
        Me.OnlyIfInactiveCheck.Values.ExtraText = ""
        Me.OnlyIfInactiveCheck.Values.Image = Nothing
        Me.OnlyIfInactiveCheck.Values.Text = "Change/Restore opacity when mouse leaved/entered : only if window is inactive"
        '
        'TitleBarDoubleClickCheck
        '
        Me.TitleBarDoubleClickCheck.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TitleBarDoubleClickCheck.Location = New System.Drawing.Point(3, 349)
        Me.TitleBarDoubleClickCheck.Name = "CBTitleBarDoubleClick"
        Me.TitleBarDoubleClickCheck.Size = New System.Drawing.Size(177, 20)
        Me.TitleBarDoubleClickCheck.TabIndex = 8
        Me.TitleBarDoubleClickCheck.Text = "Enable Title Bar double-click"
        Me.TitleBarDoubleClickCheck.Values.ExtraText = ""
        Me.TitleBarDoubleClickCheck.Values.Image = Nothing
        Me.TitleBarDoubleClickCheck.Values.Text = "Enable Title Bar double-click"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TP1)
        Me.TC.Controls.Add(Me.TP2)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(500, 450)
        Me.TC.TabIndex = 21
        '
        'TP1
        '
        Me.TP1.AutoScroll = True
        Me.TP1.Controls.Add(Me.ButMenuDown)
        Me.TP1.Controls.Add(Me.ButMenuUp)
        Me.TP1.Controls.Add(Me.SOMenu)
        Me.TP1.Controls.Add(Me.ButMenuAdd)
        Me.TP1.Controls.Add(Me.ButMenuChange)
        Me.TP1.Controls.Add(Me.ButMenuDelete)
        Me.TP1.Controls.Add(Me.MenuListView)
        Me.TP1.Controls.Add(Me.TitleBarDoubleClickPreview)
        Me.TP1.Controls.Add(Me.DefaultOpacityLabel)
        Me.TP1.Controls.Add(Me.DefaultOpacityPreview)
        Me.TP1.Controls.Add(Me.TitleBarDoubleClickCheck)
        Me.TP1.Controls.Add(Me.EnableTitleButtonCheck)
        Me.TP1.Controls.Add(Me.EnableWindowMenuCheck)
        Me.TP1.Controls.Add(Me.EnableHotKeyCheck)
        Me.TP1.Controls.Add(Me.HotKeyBox)
        Me.TP1.Location = New System.Drawing.Point(4, 25)
        Me.TP1.Name = "TP1"
        Me.TP1.Size = New System.Drawing.Size(492, 421)
        Me.TP1.TabIndex = 2
        Me.TP1.Text = "Manual triggers"
        '
        'ButMenuDown
        '
        Me.Guard.SetCommonText(Me.ButMenuDown, UiResources.CommonText.Down)
        Me.ButMenuDown.Location = New System.Drawing.Point(180, 191)
        Me.ButMenuDown.Name = "ButMenuDown"
        Me.ButMenuDown.Size = New System.Drawing.Size(100, 24)
        Me.ButMenuDown.TabIndex = 19
        Me.ButMenuDown.Text = "Xuống"
        Me.ButMenuDown.Values.ExtraText = ""
        Me.ButMenuDown.Values.Image = Nothing
        Me.ButMenuDown.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuDown.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuDown.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuDown.Values.Text = "Xuống"
        '
        'ButMenuUp
        '
        Me.Guard.SetCommonText(Me.ButMenuUp, UiResources.CommonText.Up)
        Me.ButMenuUp.Location = New System.Drawing.Point(180, 162)
        Me.ButMenuUp.Name = "ButMenuUp"
        Me.ButMenuUp.Size = New System.Drawing.Size(100, 24)
        Me.ButMenuUp.TabIndex = 18
        Me.ButMenuUp.Text = "Lên"
        Me.ButMenuUp.Values.ExtraText = ""
        Me.ButMenuUp.Values.Image = Nothing
        Me.ButMenuUp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuUp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuUp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuUp.Values.Text = "Lên"
        '
        'SOMenu
        '
        Me.SOMenu.AutoSize = True
        Me.SOMenu.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SOMenu.BackColor = System.Drawing.Color.Transparent
        Me.SOMenu.Location = New System.Drawing.Point(286, 72)
        Me.SOMenu.Name = "SOMenu"
        Me.SOMenu.Size = New System.Drawing.Size(131, 44)
        Me.SOMenu.TabIndex = 17
        '
        'ButMenuAdd
        '
        Me.Guard.SetCommonText(Me.ButMenuAdd, UiResources.CommonText.Add)
        Me.ButMenuAdd.Location = New System.Drawing.Point(180, 104)
        Me.ButMenuAdd.Name = "ButMenuAdd"
        Me.ButMenuAdd.Size = New System.Drawing.Size(100, 24)
        Me.ButMenuAdd.TabIndex = 16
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
        Me.Guard.SetCommonText(Me.ButMenuChange, UiResources.CommonText.Change)
        Me.ButMenuChange.Location = New System.Drawing.Point(180, 75)
        Me.ButMenuChange.Name = "ButMenuChange"
        Me.ButMenuChange.Size = New System.Drawing.Size(100, 24)
        Me.ButMenuChange.TabIndex = 15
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
        Me.Guard.SetCommonText(Me.ButMenuDelete, UiResources.CommonText.Delete)
        Me.ButMenuDelete.Location = New System.Drawing.Point(180, 133)
        Me.ButMenuDelete.Name = "ButMenuDelete"
        Me.ButMenuDelete.Size = New System.Drawing.Size(100, 24)
        Me.ButMenuDelete.TabIndex = 14
        Me.ButMenuDelete.Text = "Delete"
        Me.ButMenuDelete.Values.ExtraText = ""
        Me.ButMenuDelete.Values.Image = Nothing
        Me.ButMenuDelete.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButMenuDelete.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButMenuDelete.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButMenuDelete.Values.Text = "Delete"
        '
        'MenuListView
        '
        Me.MenuListView.AllowDrop = True
        Me.MenuListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MenuListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.MenuListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.MenuListView.HideSelection = False
        Me.MenuListView.Location = New System.Drawing.Point(21, 72)
        Me.MenuListView.Name = "LVMenu"
        Me.MenuListView.Size = New System.Drawing.Size(150, 203)
        Me.MenuListView.TabIndex = 13
        Me.MenuListView.UseCompatibleStateImageBehavior = False
        Me.MenuListView.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Width = 100
        '
        'TitleBarDoubleClickPreview
        '
        Me.TitleBarDoubleClickPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TitleBarDoubleClickPreview.AutoSize = True
        Me.TitleBarDoubleClickPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TitleBarDoubleClickPreview.BackColor = System.Drawing.Color.Transparent
        Me.TitleBarDoubleClickPreview.Location = New System.Drawing.Point(21, 374)
        Me.TitleBarDoubleClickPreview.Name = "SOTitleBarDoubleClick"
        Me.TitleBarDoubleClickPreview.Size = New System.Drawing.Size(131, 44)
        Me.TitleBarDoubleClickPreview.TabIndex = 12
        '
        'DefaultOpacityLabel
        '
        Me.DefaultOpacityLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DefaultOpacityLabel.Location = New System.Drawing.Point(0, 280)
        Me.DefaultOpacityLabel.Name = "Label1"
        Me.DefaultOpacityLabel.Size = New System.Drawing.Size(428, 20)
        Me.DefaultOpacityLabel.TabIndex = 11
        Me.DefaultOpacityLabel.Text = "Default opacity ( used by button , hotkey ; replaced when click a menu item )"
        Me.DefaultOpacityLabel.Values.ExtraText = ""
        Me.DefaultOpacityLabel.Values.Image = Nothing
        Me.DefaultOpacityLabel.Values.Text = "Default opacity ( used by button , hotkey ; replaced when click a menu item )"
        '
        'DefaultOpacityPreview
        '
        Me.DefaultOpacityPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DefaultOpacityPreview.AutoSize = True
        Me.DefaultOpacityPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DefaultOpacityPreview.BackColor = System.Drawing.Color.Transparent
        Me.DefaultOpacityPreview.Location = New System.Drawing.Point(21, 302)
        Me.DefaultOpacityPreview.Name = "SODefault"
        Me.DefaultOpacityPreview.Size = New System.Drawing.Size(131, 44)
        Me.DefaultOpacityPreview.TabIndex = 10
        '
        'HotKeyBox
        '
        Me.HotKeyBox.AutoSize = True
        Me.HotKeyBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotKeyBox.Location = New System.Drawing.Point(108, 26)
        Me.HotKeyBox.Margin = New System.Windows.Forms.Padding(0)
        Me.HotKeyBox.Name = "SHK"
        Me.HotKeyBox.Size = New System.Drawing.Size(245, 20)
        Me.HotKeyBox.TabIndex = 7
        '
        'TP2
        '
        Me.TP2.AutoScroll = True
        Me.TP2.Controls.Add(Me.Line3Separator)
        Me.TP2.Controls.Add(Me.Line2Separator)
        Me.TP2.Controls.Add(Me.Line1Separator)
        Me.TP2.Controls.Add(Me.MoveResizeCheck)
        Me.TP2.Controls.Add(Me.MoveResizePreview)
        Me.TP2.Controls.Add(Me.ChangeOnMouseLeaveCheck)
        Me.TP2.Controls.Add(Me.MouseLeaveOpacityBox)
        Me.TP2.Controls.Add(Me.MouseEnterOpacityBox)
        Me.TP2.Controls.Add(Me.MouseLeavePreview)
        Me.TP2.Controls.Add(Me.InactivateOpacityBox)
        Me.TP2.Controls.Add(Me.ChangeOnInactivateCheck)
        Me.TP2.Controls.Add(Me.RestoreOnMouseEnterCheck)
        Me.TP2.Controls.Add(Me.StartupCheck)
        Me.TP2.Controls.Add(Me.OnlyIfInactiveCheck)
        Me.TP2.Controls.Add(Me.ActivateOpacityBox)
        Me.TP2.Controls.Add(Me.StartupPreview)
        Me.TP2.Controls.Add(Me.InactivatePreview)
        Me.TP2.Controls.Add(Me.RestoreOnActivateCheck)
        Me.TP2.Location = New System.Drawing.Point(4, 25)
        Me.TP2.Name = "TP2"
        Me.TP2.Size = New System.Drawing.Size(492, 421)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "Automatic triggers"
        '
        'Line3Separator
        '
        Me.Line3Separator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line3Separator.Location = New System.Drawing.Point(11, 309)
        Me.Line3Separator.Name = "Line3"
        Me.Line3Separator.Size = New System.Drawing.Size(470, 1)
        Me.Line3Separator.TabIndex = 26
        Me.Line3Separator.SetImage(Nothing)
        '
        'Line2Separator
        '
        Me.Line2Separator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line2Separator.Location = New System.Drawing.Point(11, 181)
        Me.Line2Separator.Name = "Line2"
        Me.Line2Separator.Size = New System.Drawing.Size(470, 1)
        Me.Line2Separator.TabIndex = 25
        Me.Line2Separator.SetImage(Nothing)
        '
        'Line1Separator
        '
        Me.Line1Separator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Line1Separator.Location = New System.Drawing.Point(11, 76)
        Me.Line1Separator.Name = "Line1"
        Me.Line1Separator.Size = New System.Drawing.Size(470, 1)
        Me.Line1Separator.TabIndex = 24
        Me.Line1Separator.SetImage(Nothing)
        '
        'MoveResizeCheck
        '
        Me.MoveResizeCheck.Location = New System.Drawing.Point(3, 316)
        Me.MoveResizeCheck.Name = "CBMoveResize"
        Me.MoveResizeCheck.Size = New System.Drawing.Size(238, 20)
        Me.MoveResizeCheck.TabIndex = 21
        Me.MoveResizeCheck.Text = "Change opacity when moving/resizing ."
        Me.MoveResizeCheck.Values.ExtraText = ""
        Me.MoveResizeCheck.Values.Image = Nothing
        Me.MoveResizeCheck.Values.Text = "Change opacity when moving/resizing ."
        '
        'MoveResizePreview
        '
        Me.MoveResizePreview.AutoSize = True
        Me.MoveResizePreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MoveResizePreview.BackColor = System.Drawing.Color.Transparent
        Me.MoveResizePreview.Location = New System.Drawing.Point(24, 339)
        Me.MoveResizePreview.Name = "SOMoveResize"
        Me.MoveResizePreview.Size = New System.Drawing.Size(131, 44)
        Me.MoveResizePreview.TabIndex = 22
        '
        'MouseLeaveOpacityBox
        '
        Me.MouseLeaveOpacityBox.AutoSize = True
        Me.MouseLeaveOpacityBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MouseLeaveOpacityBox.BackColor = System.Drawing.Color.Transparent
        Me.MouseLeaveOpacityBox.Location = New System.Drawing.Point(232, 188)
        Me.MouseLeaveOpacityBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MouseLeaveOpacityBox.Name = "SDMouseLeave"
        Me.MouseLeaveOpacityBox.Size = New System.Drawing.Size(128, 20)
        Me.MouseLeaveOpacityBox.TabIndex = 19
        Me.MouseLeaveOpacityBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'MouseEnterOpacityBox
        '
        Me.MouseEnterOpacityBox.AutoSize = True
        Me.MouseEnterOpacityBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MouseEnterOpacityBox.BackColor = System.Drawing.Color.Transparent
        Me.MouseEnterOpacityBox.Location = New System.Drawing.Point(288, 260)
        Me.MouseEnterOpacityBox.Margin = New System.Windows.Forms.Padding(0)
        Me.MouseEnterOpacityBox.Name = "SDMouseEnter"
        Me.MouseEnterOpacityBox.Size = New System.Drawing.Size(128, 20)
        Me.MouseEnterOpacityBox.TabIndex = 20
        Me.MouseEnterOpacityBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'MouseLeavePreview
        '
        Me.MouseLeavePreview.AutoSize = True
        Me.MouseLeavePreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MouseLeavePreview.BackColor = System.Drawing.Color.Transparent
        Me.MouseLeavePreview.Location = New System.Drawing.Point(24, 211)
        Me.MouseLeavePreview.Name = "SOMouseLeave"
        Me.MouseLeavePreview.Size = New System.Drawing.Size(131, 44)
        Me.MouseLeavePreview.TabIndex = 23
        '
        'InactivateOpacityBox
        '
        Me.InactivateOpacityBox.AutoSize = True
        Me.InactivateOpacityBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InactivateOpacityBox.BackColor = System.Drawing.Color.Transparent
        Me.InactivateOpacityBox.Location = New System.Drawing.Point(216, 83)
        Me.InactivateOpacityBox.Margin = New System.Windows.Forms.Padding(0)
        Me.InactivateOpacityBox.Name = "SDInactivate"
        Me.InactivateOpacityBox.Size = New System.Drawing.Size(128, 20)
        Me.InactivateOpacityBox.TabIndex = 17
        Me.InactivateOpacityBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'StartupCheck
        '
        Me.StartupCheck.Location = New System.Drawing.Point(3, 3)
        Me.StartupCheck.Name = "CBStartup"
        Me.StartupCheck.Size = New System.Drawing.Size(170, 20)
        Me.StartupCheck.TabIndex = 21
        Me.StartupCheck.Text = "Change opacity at startup ."
        Me.StartupCheck.Values.ExtraText = ""
        Me.StartupCheck.Values.Image = Nothing
        Me.StartupCheck.Values.Text = "Change opacity at startup ."
        '
        'ActivateOpacityBox
        '
        Me.ActivateOpacityBox.AutoSize = True
        Me.ActivateOpacityBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ActivateOpacityBox.BackColor = System.Drawing.Color.Transparent
        Me.ActivateOpacityBox.Location = New System.Drawing.Point(255, 155)
        Me.ActivateOpacityBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ActivateOpacityBox.Name = "SDActivate"
        Me.ActivateOpacityBox.Size = New System.Drawing.Size(128, 20)
        Me.ActivateOpacityBox.TabIndex = 18
        Me.ActivateOpacityBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'StartupPreview
        '
        Me.StartupPreview.AutoSize = True
        Me.StartupPreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StartupPreview.BackColor = System.Drawing.Color.Transparent
        Me.StartupPreview.Location = New System.Drawing.Point(24, 26)
        Me.StartupPreview.Name = "SOStartup"
        Me.StartupPreview.Size = New System.Drawing.Size(131, 44)
        Me.StartupPreview.TabIndex = 22
        '
        'InactivatePreview
        '
        Me.InactivatePreview.AutoSize = True
        Me.InactivatePreview.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InactivatePreview.BackColor = System.Drawing.Color.Transparent
        Me.InactivatePreview.Location = New System.Drawing.Point(24, 106)
        Me.InactivatePreview.Name = "SOInactivate"
        Me.InactivatePreview.Size = New System.Drawing.Size(131, 44)
        Me.InactivatePreview.TabIndex = 22
        '
        'OpacityOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "OpacityOptionPanel"
        Me.Size = New System.Drawing.Size(500, 450)
        Me.TC.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP1.PerformLayout()
        Me.TP2.ResumeLayout(False)
        Me.TP2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EnableTitleButtonCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents EnableWindowMenuCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents EnableHotKeyCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotKeyBox As HotkeyEditor
    Friend WithEvents ChangeOnInactivateCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents RestoreOnActivateCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents RestoreOnMouseEnterCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ChangeOnMouseLeaveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents OnlyIfInactiveCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents TitleBarDoubleClickCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TC As RibbonTabControl
    Private WithEvents TP2 As System.Windows.Forms.TabPage
    Private WithEvents TP1 As System.Windows.Forms.TabPage
    Friend WithEvents TitleBarDoubleClickPreview As OpacitySelector
    Friend WithEvents DefaultOpacityLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DefaultOpacityPreview As OpacitySelector
    Private WithEvents SOMenu As OpacitySelector
    Friend WithEvents MenuListView As ColumnListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ButMenuDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuChange As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents MouseLeaveOpacityBox As DelaySelector
    Friend WithEvents MoveResizeCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents MoveResizePreview As OpacitySelector
    Friend WithEvents InactivateOpacityBox As DelaySelector
    Friend WithEvents MouseEnterOpacityBox As DelaySelector
    Friend WithEvents MouseLeavePreview As OpacitySelector
    Friend WithEvents StartupCheck As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents ActivateOpacityBox As DelaySelector
    Private WithEvents ButMenuDown As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButMenuUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents StartupPreview As OpacitySelector
    Friend WithEvents InactivatePreview As OpacitySelector
    Friend WithEvents Line1Separator As GradientLabel
    Friend WithEvents Line2Separator As GradientLabel
    Friend WithEvents Line3Separator As GradientLabel
    Private WithEvents Guard As ActionComponent
End Class
