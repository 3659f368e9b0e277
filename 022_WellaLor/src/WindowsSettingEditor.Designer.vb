<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WindowsSettingEditor
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE : The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TC = New MainTabControl()
        Me.TBSetting = New System.Windows.Forms.TabPage()
        Me.ButResetDefault = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButRefresh = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TVS = New ToggleTreeView()
        Me.TBAppearance = New System.Windows.Forms.TabPage()
        Me.ButRun = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButDel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButIcon = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButTextRst = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBBmp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBText = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LbTextIcon = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.TVI = New System.Windows.Forms.ImageList(Me.components)
        Me.EZ = New OptionsPage()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.TC.SuspendLayout()
        Me.TBSetting.SuspendLayout()
        Me.TBAppearance.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TBSetting)
        Me.TC.Controls.Add(Me.TBAppearance)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.DrawTabs = False
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(550, 500)
        Me.TC.TabIndex = 0
        '
        'TBSetting
        '
        Me.TBSetting.Controls.Add(Me.ButResetDefault)
        Me.TBSetting.Controls.Add(Me.ButRefresh)
        Me.TBSetting.Controls.Add(Me.TVS)
        Me.TBSetting.Location = New System.Drawing.Point(4, 28)
        Me.TBSetting.Name = "TBSetting"
        Me.TBSetting.Padding = New System.Windows.Forms.Padding(3)
        Me.TBSetting.Size = New System.Drawing.Size(542, 468)
        Me.TBSetting.TabIndex = 0
        Me.TBSetting.Text = "Thay đổi setting"
        Me.TBSetting.UseVisualStyleBackColor = True
        '
        'ButResetDefault
        '
        Me.ButResetDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButResetDefault, ResourceKeys.CommonText.Default)
        Me.ButResetDefault.Location = New System.Drawing.Point(112, 439)
        Me.ButResetDefault.Name = "ButResetDefault"
        Me.ButResetDefault.Size = New System.Drawing.Size(100, 24)
        Me.ButResetDefault.TabIndex = 6
        Me.ButResetDefault.Text = "Mặc định"
        Me.ButResetDefault.Values.ExtraText = ""
        Me.ButResetDefault.Values.Image = Nothing
        Me.ButResetDefault.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButResetDefault.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButResetDefault.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButResetDefault.Values.Text = "Mặc định"
        '
        'ButRefresh
        '
        Me.ButRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButRefresh, ResourceKeys.CommonText.Refresh)
        Me.ButRefresh.Location = New System.Drawing.Point(6, 439)
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(100, 24)
        Me.ButRefresh.TabIndex = 5
        Me.ButRefresh.Text = "Làm tươi"
        Me.ButRefresh.Values.ExtraText = ""
        Me.ButRefresh.Values.Image = Nothing
        Me.ButRefresh.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRefresh.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRefresh.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRefresh.Values.Text = "Làm tươi"
        '
        'TVS
        '
        Me.TVS.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVS.BackColor = System.Drawing.Color.White
        Me.TVS.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.TVS.FullRowSelect = True
        Me.TVS.HideSelection = False
        Me.TVS.HotTracking = True
        Me.TVS.Location = New System.Drawing.Point(6, 6)
        Me.TVS.Name = "TVS"
        Me.TVS.ShowLines = False
        Me.TVS.ShowPlusMinus = False
        Me.TVS.ShowRootLines = False
        Me.TVS.Size = New System.Drawing.Size(530, 427)
        Me.TVS.TabIndex = 3
        '
        'TBAppearance
        '
        Me.TBAppearance.Controls.Add(Me.ButRun)
        Me.TBAppearance.Controls.Add(Me.ButOK)
        Me.TBAppearance.Controls.Add(Me.ButDel)
        Me.TBAppearance.Controls.Add(Me.ButIcon)
        Me.TBAppearance.Controls.Add(Me.ButTextRst)
        Me.TBAppearance.Controls.Add(Me.TBBmp)
        Me.TBAppearance.Controls.Add(Me.TBText)
        Me.TBAppearance.Controls.Add(Me.LbTextIcon)
        Me.TBAppearance.Controls.Add(Me.TV)
        Me.TBAppearance.Location = New System.Drawing.Point(4, 28)
        Me.TBAppearance.Name = "TBAppearance"
        Me.TBAppearance.Padding = New System.Windows.Forms.Padding(3)
        Me.TBAppearance.Size = New System.Drawing.Size(542, 468)
        Me.TBAppearance.TabIndex = 1
        Me.TBAppearance.Text = "Đổi cách hiển thị"
        Me.TBAppearance.UseVisualStyleBackColor = True
        '
        'ButRun
        '
        Me.ButRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButRun, ResourceKeys.CommonText.Run)
        Me.EZ.SetShowText(Me.ButRun, False)
        Me.ButRun.Location = New System.Drawing.Point(461, 438)
        Me.ButRun.Name = "ButRun"
        Me.ButRun.Size = New System.Drawing.Size(75, 24)
        Me.ButRun.TabIndex = 19
        Me.ButRun.Values.ExtraText = ""
        Me.ButRun.Values.Image = Nothing
        Me.ButRun.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRun.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRun.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRun.Values.Text = ""
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButOK, ResourceKeys.CommonText.Apply)
        Me.ButOK.Location = New System.Drawing.Point(9, 438)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(100, 24)
        Me.ButOK.TabIndex = 18
        Me.ButOK.Text = "Chấp nhận"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "Chấp nhận"
        '
        'ButDel
        '
        Me.ButDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButDel, ResourceKeys.CommonText.Delete)
        Me.ButDel.Location = New System.Drawing.Point(115, 438)
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(100, 24)
        Me.ButDel.TabIndex = 17
        Me.ButDel.Text = "Xóa"
        Me.ButDel.Values.ExtraText = ""
        Me.ButDel.Values.Image = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDel.Values.Text = "Xóa"
        '
        'ButIcon
        '
        Me.ButIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButIcon, ResourceKeys.CommonText.Browse)
        Me.EZ.SetShowText(Me.ButIcon, False)
        Me.ButIcon.Location = New System.Drawing.Point(400, 405)
        Me.ButIcon.Name = "ButIcon"
        Me.ButIcon.Size = New System.Drawing.Size(25, 24)
        Me.ButIcon.TabIndex = 16
        Me.ButIcon.Values.ExtraText = ""
        Me.ButIcon.Values.Image = Nothing
        Me.ButIcon.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButIcon.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButIcon.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButIcon.Values.Text = ""
        '
        'ButTextRst
        '
        Me.ButTextRst.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EZ.SetCommonText(Me.ButTextRst, ResourceKeys.CommonText.Restore)
        Me.ButTextRst.Location = New System.Drawing.Point(221, 438)
        Me.ButTextRst.Name = "ButTextRst"
        Me.ButTextRst.Size = New System.Drawing.Size(100, 24)
        Me.ButTextRst.TabIndex = 15
        Me.ButTextRst.Text = "Phục hồi"
        Me.ButTextRst.Values.ExtraText = ""
        Me.ButTextRst.Values.Image = Nothing
        Me.ButTextRst.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButTextRst.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButTextRst.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButTextRst.Values.Text = "Phục hồi"
        '
        'TBBmp
        '
        Me.TBBmp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBBmp.Location = New System.Drawing.Point(94, 407)
        Me.TBBmp.Name = "TBBmp"
        Me.TBBmp.Size = New System.Drawing.Size(300, 22)
        Me.TBBmp.TabIndex = 14
        '
        'TBText
        '
        Me.TBText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBText.Location = New System.Drawing.Point(94, 381)
        Me.TBText.Name = "TBText"
        Me.TBText.Size = New System.Drawing.Size(300, 22)
        Me.TBText.TabIndex = 13
        '
        'LbTextIcon
        '
        Me.LbTextIcon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LbTextIcon.AutoSize = True
        Me.LbTextIcon.Location = New System.Drawing.Point(6, 386)
        Me.LbTextIcon.Name = "LbTextIcon"
        Me.LbTextIcon.Size = New System.Drawing.Size(58, 39)
        Me.LbTextIcon.TabIndex = 12
        Me.LbTextIcon.Text = "Chữ" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Biểu tượng"
        '
        'TV
        '
        Me.TV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TV.CheckBoxes = True
        Me.TV.HideSelection = False
        Me.TV.ImageIndex = 0
        Me.TV.ImageList = Me.TVI
        Me.TV.Location = New System.Drawing.Point(6, 6)
        Me.TV.Name = "TV"
        Me.TV.SelectedImageIndex = 0
        Me.TV.ShowLines = False
        Me.TV.ShowPlusMinus = False
        Me.TV.ShowRootLines = False
        Me.TV.Size = New System.Drawing.Size(530, 369)
        Me.TV.TabIndex = 11
        '
        'TVI
        '
        Me.TVI.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.TVI.ImageSize = New System.Drawing.Size(16, 16)
        Me.TVI.TransparentColor = System.Drawing.Color.Transparent
        '
        'EZ
        '
        Me.EZ.Enabled = True
        '
        'WindowsSettingEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TC)
        Me.Name = "WindowsSettingEditor"
        Me.Size = New System.Drawing.Size(550, 500)
        Me.TC.ResumeLayout(False)
        Me.TBSetting.ResumeLayout(False)
        Me.TBAppearance.ResumeLayout(False)
        Me.TBAppearance.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents TC As MainTabControl
    Private WithEvents TVS As ToggleTreeView
    Private WithEvents TBSetting As System.Windows.Forms.TabPage
    Private WithEvents TBAppearance As System.Windows.Forms.TabPage
    Private WithEvents ButRefresh As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButRun As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButDel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButIcon As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButTextRst As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBBmp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBText As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LbTextIcon As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TV As System.Windows.Forms.TreeView
    Private WithEvents TVI As System.Windows.Forms.ImageList
    Private WithEvents EZ As OptionsPage
    Private WithEvents ButResetDefault As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents OFD As System.Windows.Forms.OpenFileDialog

End Class
