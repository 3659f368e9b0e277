<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BApply = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BSelect = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBFolder = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.FDFont = New System.Windows.Forms.FontDialog
        Me.CbBType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TBURL = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.KryptonLabel1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBTitle = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBPlusMinus = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LbTitle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButFont = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LbFont = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBFont = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBExpandAll = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBLine = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBRealIcon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SFDHTMLText = New System.Windows.Forms.SaveFileDialog
        Me.ButHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ET = New FolderTreeView
        Me.CbBFilter = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBHideRoot = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBHidden = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBFile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBSpecial = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBRealName = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBInfoTip = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NUDdepth = New System.Windows.Forms.NumericUpDown
        Me.CBDetail = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LbFolderFile = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButFolderDetail = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBFolderDetail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButFileDetail = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBFileDetail = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBLimit = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BSave = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BCopy = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BRefresh = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBTab = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ToolkitTextManager1 = New MineLor.CommonTextProvider
        Me.ColumnMenu1 = New GroupArranger
        Me.BCreateHTML = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BNext = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BBack = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BSaveHTMLData = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KHGCreateTree = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.BExpandTree = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.KHGType = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KHGSaveHTMLData = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KHGCreateHTML = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KryptonPanel1 = New ComponentFactory.Krypton.Toolkit.KryptonPanel
        Me.KHGCreateText = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.PWizard = New System.Windows.Forms.Panel
        CType(Me.ET, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDdepth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCreateTree, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCreateTree.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGCreateTree.Panel.SuspendLayout()
        Me.KHGCreateTree.SuspendLayout()
        CType(Me.KHGType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGType.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGType.Panel.SuspendLayout()
        Me.KHGType.SuspendLayout()
        CType(Me.KHGSaveHTMLData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGSaveHTMLData.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGSaveHTMLData.Panel.SuspendLayout()
        Me.KHGSaveHTMLData.SuspendLayout()
        CType(Me.KHGCreateHTML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCreateHTML.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGCreateHTML.Panel.SuspendLayout()
        Me.KHGCreateHTML.SuspendLayout()
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCreateText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCreateText.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGCreateText.Panel.SuspendLayout()
        Me.KHGCreateText.SuspendLayout()
        Me.PWizard.SuspendLayout()
        Me.SuspendLayout()
        '
        'BApply
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BApply, MineLor.CommonText.Apply)
        Me.ToolkitTextManager1.SetShowText(Me.BApply, False)
        Me.BApply.Location = New System.Drawing.Point(399, 4)
        Me.BApply.Name = "BApply"
        Me.BApply.Size = New System.Drawing.Size(25, 24)
        Me.BApply.TabIndex = 2
        Me.BApply.Values.ExtraText = ""
        Me.BApply.Values.Image = Nothing
        Me.BApply.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BApply.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BApply.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BApply.Values.Text = ""
        '
        'BSelect
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BSelect, MineLor.CommonText.Browse)
        Me.ToolkitTextManager1.SetShowText(Me.BSelect, False)
        Me.BSelect.Location = New System.Drawing.Point(368, 4)
        Me.BSelect.Name = "BSelect"
        Me.BSelect.Size = New System.Drawing.Size(25, 24)
        Me.BSelect.TabIndex = 1
        Me.BSelect.Values.ExtraText = ""
        Me.BSelect.Values.Image = Nothing
        Me.BSelect.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BSelect.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BSelect.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BSelect.Values.Text = ""
        '
        'CbBFolder
        '
        Me.CbBFolder.DropDownWidth = 350
        Me.CbBFolder.FormattingEnabled = False
        Me.CbBFolder.Location = New System.Drawing.Point(9, 5)
        Me.CbBFolder.Name = "CbBFolder"
        Me.CbBFolder.Size = New System.Drawing.Size(350, 21)
        Me.CbBFolder.TabIndex = 0
        '
        'CbBType
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.CbBType, 1)
        Me.ColumnMenu1.SetArrangeGroupIndex(Me.CbBType, 1)
        Me.CbBType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBType.DropDownWidth = 175
        Me.CbBType.FormattingEnabled = False
        Me.CbBType.Items.AddRange(New Object() {"Trang Web HTML", "Văn bản không có định dạng"})
        Me.CbBType.Location = New System.Drawing.Point(9, 9)
        Me.CbBType.Name = "CbBType"
        Me.CbBType.Size = New System.Drawing.Size(200, 21)
        Me.CbBType.TabIndex = 7
        '
        'TBURL
        '
        Me.TBURL.Location = New System.Drawing.Point(47, 126)
        Me.TBURL.Name = "TBURL"
        Me.TBURL.ReadOnly = True
        Me.TBURL.Size = New System.Drawing.Size(350, 20)
        Me.TBURL.TabIndex = 10
        '
        'KryptonLabel1
        '
        Me.KryptonLabel1.Location = New System.Drawing.Point(9, 129)
        Me.KryptonLabel1.Name = "KryptonLabel1"
        Me.KryptonLabel1.Size = New System.Drawing.Size(32, 20)
        Me.KryptonLabel1.TabIndex = 9
        Me.KryptonLabel1.Text = "URL"
        Me.KryptonLabel1.Values.ExtraText = ""
        Me.KryptonLabel1.Values.Image = Nothing
        Me.KryptonLabel1.Values.Text = "URL"
        '
        'TBTitle
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.TBTitle, 4)
        Me.ColumnMenu1.SetArrangeGroupIndex(Me.TBTitle, 1)
        Me.TBTitle.Location = New System.Drawing.Point(149, 98)
        Me.TBTitle.Name = "TBTitle"
        Me.TBTitle.Size = New System.Drawing.Size(200, 20)
        Me.TBTitle.TabIndex = 8
        '
        'CBPlusMinus
        '
        Me.CBPlusMinus.Checked = True
        Me.CBPlusMinus.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBPlusMinus.Location = New System.Drawing.Point(9, 23)
        Me.CBPlusMinus.Name = "CBPlusMinus"
        Me.CBPlusMinus.Size = New System.Drawing.Size(136, 20)
        Me.CBPlusMinus.TabIndex = 2
        Me.CBPlusMinus.Text = "Hiện dấu cộng && trừ"
        Me.CBPlusMinus.Values.ExtraText = ""
        Me.CBPlusMinus.Values.Image = Nothing
        Me.CBPlusMinus.Values.Text = "Hiện dấu cộng && trừ"
        '
        'LbTitle
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.LbTitle, 4)
        Me.LbTitle.Location = New System.Drawing.Point(9, 98)
        Me.LbTitle.Name = "LbTitle"
        Me.LbTitle.Size = New System.Drawing.Size(134, 20)
        Me.LbTitle.TabIndex = 7
        Me.LbTitle.Text = "Tiêu đề của trang Web"
        Me.LbTitle.Values.ExtraText = ""
        Me.LbTitle.Values.Image = Nothing
        Me.LbTitle.Values.Text = "Tiêu đề của trang Web"
        '
        'ButFont
        '
        Me.ToolkitTextManager1.SetCommonText(Me.ButFont, MineLor.CommonText.Browse)
        Me.ToolkitTextManager1.SetShowText(Me.ButFont, False)
        Me.ButFont.Location = New System.Drawing.Point(302, 70)
        Me.ButFont.Name = "ButFont"
        Me.ButFont.Size = New System.Drawing.Size(25, 24)
        Me.ButFont.TabIndex = 6
        Me.ButFont.Values.ExtraText = ""
        Me.ButFont.Values.Image = Nothing
        Me.ButFont.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButFont.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButFont.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButFont.Values.Text = ""
        '
        'LbFont
        '
        Me.LbFont.Location = New System.Drawing.Point(9, 72)
        Me.LbFont.Name = "LbFont"
        Me.LbFont.Size = New System.Drawing.Size(35, 20)
        Me.LbFont.TabIndex = 4
        Me.LbFont.Text = "Font"
        Me.LbFont.Values.ExtraText = ""
        Me.LbFont.Values.Image = Nothing
        Me.LbFont.Values.Text = "Font"
        '
        'TBFont
        '
        Me.TBFont.BackColor = System.Drawing.SystemColors.Window
        Me.TBFont.Location = New System.Drawing.Point(50, 72)
        Me.TBFont.Name = "TBFont"
        Me.TBFont.ReadOnly = True
        Me.TBFont.Size = New System.Drawing.Size(250, 20)
        Me.TBFont.TabIndex = 5
        '
        'CBExpandAll
        '
        Me.CBExpandAll.Location = New System.Drawing.Point(9, 46)
        Me.CBExpandAll.Name = "CBExpandAll"
        Me.CBExpandAll.Size = New System.Drawing.Size(261, 20)
        Me.CBExpandAll.TabIndex = 3
        Me.CBExpandAll.Text = "Mở tất cả các thư mục ( khi mở trang Web )"
        Me.CBExpandAll.Values.ExtraText = ""
        Me.CBExpandAll.Values.Image = Nothing
        Me.CBExpandAll.Values.Text = "Mở tất cả các thư mục ( khi mở trang Web )"
        '
        'CBLine
        '
        Me.CBLine.Location = New System.Drawing.Point(9, 3)
        Me.CBLine.Name = "CBLine"
        Me.CBLine.Size = New System.Drawing.Size(112, 20)
        Me.CBLine.TabIndex = 1
        Me.CBLine.Text = "Hiện đường dẫn"
        Me.CBLine.Values.ExtraText = ""
        Me.CBLine.Values.Image = Nothing
        Me.CBLine.Values.Text = "Hiện đường dẫn"
        '
        'CBRealIcon
        '
        Me.CBRealIcon.Checked = True
        Me.CBRealIcon.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBRealIcon.Location = New System.Drawing.Point(9, 9)
        Me.CBRealIcon.Name = "CBRealIcon"
        Me.CBRealIcon.Size = New System.Drawing.Size(145, 20)
        Me.CBRealIcon.TabIndex = 1
        Me.CBRealIcon.Text = "Dùng biểu tượng thực"
        Me.CBRealIcon.Values.ExtraText = ""
        Me.CBRealIcon.Values.Image = Nothing
        Me.CBRealIcon.Values.Text = "Dùng biểu tượng thực"
        '
        'SFDHTMLText
        '
        Me.SFDHTMLText.Filter = "*.txt|*.txt"
        '
        'ButHelp
        '
        Me.ButHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ToolkitTextManager1.SetCommonText(Me.ButHelp, MineLor.CommonText.Help)
        Me.ButHelp.Location = New System.Drawing.Point(657, 4)
        Me.ButHelp.Name = "ButHelp"
        Me.ButHelp.Size = New System.Drawing.Size(75, 24)
        Me.ButHelp.TabIndex = 3
        Me.ButHelp.Text = "Giúp"
        Me.ButHelp.Values.ExtraText = ""
        Me.ButHelp.Values.Image = Nothing
        Me.ButHelp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButHelp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButHelp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButHelp.Values.Text = "Giúp"
        '
        'ET
        '
        Me.ET.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ET.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ET.Cursor = System.Windows.Forms.Cursors.Default
        Me.ET.LabelEdit = True
        Me.ET.Location = New System.Drawing.Point(432, 39)
        Me.ET.Name = "ET"
        Me.ET.ShowInfoTip = False
        Me.ET.ShowLines = False
        Me.ET.Size = New System.Drawing.Size(300, 463)
        Me.ET.TheStartDir = FolderTreeView.StartDir.Desktop
        Me.ET.StartDirectory = ""
        Me.ET.TabIndex = 27
        '
        'CbBFilter
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.CbBFilter, 3)
        Me.ColumnMenu1.SetArrangeGroupIndex(Me.CbBFilter, 1)
        Me.CbBFilter.DropDownWidth = 100
        Me.CbBFilter.FormattingEnabled = False
        Me.CbBFilter.Items.AddRange(New Object() {"*.*", "*.mp3;*.wma"})
        Me.CbBFilter.Location = New System.Drawing.Point(168, 27)
        Me.CbBFilter.Name = "CbBFilter"
        Me.CbBFilter.Size = New System.Drawing.Size(100, 21)
        Me.CbBFilter.TabIndex = 2
        Me.CbBFilter.Text = "*.*"
        '
        'CBHideRoot
        '
        Me.CBHideRoot.Location = New System.Drawing.Point(9, 66)
        Me.CBHideRoot.Name = "CBHideRoot"
        Me.CBHideRoot.Size = New System.Drawing.Size(183, 20)
        Me.CBHideRoot.TabIndex = 4
        Me.CBHideRoot.Text = "Không hiện thư mục đầu tiên"
        Me.CBHideRoot.Values.ExtraText = ""
        Me.CBHideRoot.Values.Image = Nothing
        Me.CBHideRoot.Values.Text = "Không hiện thư mục đầu tiên"
        '
        'CBHidden
        '
        Me.CBHidden.Checked = True
        Me.CBHidden.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBHidden.Location = New System.Drawing.Point(9, 9)
        Me.CBHidden.Name = "CBHidden"
        Me.CBHidden.Size = New System.Drawing.Size(189, 20)
        Me.CBHidden.TabIndex = 0
        Me.CBHidden.Text = "Hiện các tập tin và thư mục ẩn"
        Me.CBHidden.Values.ExtraText = ""
        Me.CBHidden.Values.Image = Nothing
        Me.CBHidden.Values.Text = "Hiện các tập tin và thư mục ẩn"
        '
        'CBFile
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.CBFile, 3)
        Me.CBFile.Location = New System.Drawing.Point(9, 28)
        Me.CBFile.Name = "CBFile"
        Me.CBFile.Size = New System.Drawing.Size(153, 20)
        Me.CBFile.TabIndex = 1
        Me.CBFile.Text = "Hiện tập tin . Phân loại :"
        Me.CBFile.Values.ExtraText = ""
        Me.CBFile.Values.Image = Nothing
        Me.CBFile.Values.Text = "Hiện tập tin . Phân loại :"
        '
        'CBSpecial
        '
        Me.CBSpecial.Checked = True
        Me.CBSpecial.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBSpecial.Location = New System.Drawing.Point(9, 47)
        Me.CBSpecial.Name = "CBSpecial"
        Me.CBSpecial.Size = New System.Drawing.Size(165, 20)
        Me.CBSpecial.TabIndex = 3
        Me.CBSpecial.Text = "Hiện các thư mục đặc biệt"
        Me.CBSpecial.Values.ExtraText = ""
        Me.CBSpecial.Values.Image = Nothing
        Me.CBSpecial.Values.Text = "Hiện các thư mục đặc biệt"
        '
        'CBRealName
        '
        Me.CBRealName.Location = New System.Drawing.Point(9, 85)
        Me.CBRealName.Name = "CBRealName"
        Me.CBRealName.Size = New System.Drawing.Size(237, 20)
        Me.CBRealName.TabIndex = 5
        Me.CBRealName.Text = "Hiện tên thật cho tập tin , thư mục , đĩa"
        Me.CBRealName.Values.ExtraText = ""
        Me.CBRealName.Values.Image = Nothing
        Me.CBRealName.Values.Text = "Hiện tên thật cho tập tin , thư mục , đĩa"
        '
        'CBInfoTip
        '
        Me.CBInfoTip.Location = New System.Drawing.Point(9, 104)
        Me.CBInfoTip.Name = "CBInfoTip"
        Me.CBInfoTip.Size = New System.Drawing.Size(192, 20)
        Me.CBInfoTip.TabIndex = 6
        Me.CBInfoTip.Text = "Hiện Info Tip ( cho trang Web )"
        Me.CBInfoTip.Values.ExtraText = ""
        Me.CBInfoTip.Values.Image = Nothing
        Me.CBInfoTip.Values.Text = "Hiện Info Tip ( cho trang Web )"
        '
        'NUDdepth
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.NUDdepth, 2)
        Me.ColumnMenu1.SetArrangeGroupIndex(Me.NUDdepth, 1)
        Me.NUDdepth.Location = New System.Drawing.Point(160, 163)
        Me.NUDdepth.Name = "NUDdepth"
        Me.NUDdepth.Size = New System.Drawing.Size(50, 20)
        Me.NUDdepth.TabIndex = 2
        Me.NUDdepth.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDdepth.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'CBDetail
        '
        Me.CBDetail.Location = New System.Drawing.Point(24, 185)
        Me.CBDetail.Name = "CBDetail"
        Me.CBDetail.Size = New System.Drawing.Size(285, 20)
        Me.CBDetail.TabIndex = 3
        Me.CBDetail.Text = "Thêm những thông tin sau cho thư mục , tập tin"
        Me.CBDetail.Values.ExtraText = ""
        Me.CBDetail.Values.Image = Nothing
        Me.CBDetail.Values.Text = "Thêm những thông tin sau cho thư mục , tập tin"
        '
        'LbFolderFile
        '
        Me.LbFolderFile.Location = New System.Drawing.Point(39, 208)
        Me.LbFolderFile.Name = "LbFolderFile"
        Me.LbFolderFile.Size = New System.Drawing.Size(58, 52)
        Me.LbFolderFile.TabIndex = 4
        Me.LbFolderFile.Text = "Thư mục" & vbCrLf & vbCrLf & "Tập tin"
        Me.LbFolderFile.Values.ExtraText = ""
        Me.LbFolderFile.Values.Image = Nothing
        Me.LbFolderFile.Values.Text = "Thư mục" & vbCrLf & vbCrLf & "Tập tin"
        '
        'ButFolderDetail
        '
        Me.ToolkitTextManager1.SetCommonText(Me.ButFolderDetail, MineLor.CommonText.Browse)
        Me.ToolkitTextManager1.SetShowText(Me.ButFolderDetail, False)
        Me.ButFolderDetail.Location = New System.Drawing.Point(309, 212)
        Me.ButFolderDetail.Name = "ButFolderDetail"
        Me.ButFolderDetail.Size = New System.Drawing.Size(25, 24)
        Me.ButFolderDetail.TabIndex = 6
        Me.ButFolderDetail.Values.ExtraText = ""
        Me.ButFolderDetail.Values.Image = Nothing
        Me.ButFolderDetail.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButFolderDetail.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButFolderDetail.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButFolderDetail.Values.Text = ""
        '
        'TBFolderDetail
        '
        Me.TBFolderDetail.BackColor = System.Drawing.SystemColors.Window
        Me.TBFolderDetail.Location = New System.Drawing.Point(103, 213)
        Me.TBFolderDetail.Name = "TBFolderDetail"
        Me.TBFolderDetail.Size = New System.Drawing.Size(200, 20)
        Me.TBFolderDetail.TabIndex = 5
        '
        'ButFileDetail
        '
        Me.ToolkitTextManager1.SetCommonText(Me.ButFileDetail, MineLor.CommonText.Browse)
        Me.ToolkitTextManager1.SetShowText(Me.ButFileDetail, False)
        Me.ButFileDetail.Location = New System.Drawing.Point(309, 238)
        Me.ButFileDetail.Name = "ButFileDetail"
        Me.ButFileDetail.Size = New System.Drawing.Size(25, 24)
        Me.ButFileDetail.TabIndex = 8
        Me.ButFileDetail.Values.ExtraText = ""
        Me.ButFileDetail.Values.Image = Nothing
        Me.ButFileDetail.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButFileDetail.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButFileDetail.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButFileDetail.Values.Text = ""
        '
        'TBFileDetail
        '
        Me.TBFileDetail.BackColor = System.Drawing.SystemColors.Window
        Me.TBFileDetail.Location = New System.Drawing.Point(103, 239)
        Me.TBFileDetail.Name = "TBFileDetail"
        Me.TBFileDetail.Size = New System.Drawing.Size(200, 20)
        Me.TBFileDetail.TabIndex = 7
        '
        'CBLimit
        '
        Me.ColumnMenu1.SetArrangeGroup(Me.CBLimit, 2)
        Me.CBLimit.Checked = True
        Me.CBLimit.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBLimit.Location = New System.Drawing.Point(24, 163)
        Me.CBLimit.Name = "CBLimit"
        Me.CBLimit.Size = New System.Drawing.Size(130, 20)
        Me.CBLimit.TabIndex = 1
        Me.CBLimit.Text = "Giới hạn chiều sâu :"
        Me.CBLimit.Values.ExtraText = ""
        Me.CBLimit.Values.Image = Nothing
        Me.CBLimit.Values.Text = "Giới hạn chiều sâu :"
        '
        'BSave
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BSave, MineLor.CommonText.Save)
        Me.BSave.Location = New System.Drawing.Point(224, 188)
        Me.BSave.Name = "BSave"
        Me.BSave.Size = New System.Drawing.Size(100, 25)
        Me.BSave.TabIndex = 32
        Me.BSave.Text = "Lưu"
        Me.BSave.Values.ExtraText = ""
        Me.BSave.Values.Image = Nothing
        Me.BSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BSave.Values.Text = "Lưu"
        '
        'BCopy
        '
        Me.BCopy.Location = New System.Drawing.Point(116, 188)
        Me.BCopy.Name = "BCopy"
        Me.BCopy.Size = New System.Drawing.Size(100, 25)
        Me.BCopy.TabIndex = 32
        Me.BCopy.Text = "Copy"
        Me.BCopy.Values.ExtraText = ""
        Me.BCopy.Values.Image = Nothing
        Me.BCopy.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BCopy.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BCopy.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BCopy.Values.Text = "Copy"
        '
        'BRefresh
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BRefresh, MineLor.CommonText.Refresh)
        Me.BRefresh.Location = New System.Drawing.Point(8, 188)
        Me.BRefresh.Name = "BRefresh"
        Me.BRefresh.Size = New System.Drawing.Size(100, 25)
        Me.BRefresh.TabIndex = 31
        Me.BRefresh.Text = "Làm tươi"
        Me.BRefresh.Values.ExtraText = ""
        Me.BRefresh.Values.Image = Nothing
        Me.BRefresh.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BRefresh.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BRefresh.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BRefresh.Values.Text = "Làm tươi"
        '
        'CbBTab
        '
        Me.CbBTab.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBTab.DropDownWidth = 200
        Me.CbBTab.FormattingEnabled = False
        Me.CbBTab.Items.AddRange(New Object() {"Dùng TAB", "Vẽ đường dẫn", "Hiện đường dẫn đầy đủ"})
        Me.CbBTab.Location = New System.Drawing.Point(8, 3)
        Me.CbBTab.Name = "CbBTab"
        Me.CbBTab.Size = New System.Drawing.Size(250, 21)
        Me.CbBTab.TabIndex = 23
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(3, 30)
        Me.TB.Multiline = True
        Me.TB.Name = "TB"
        Me.TB.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB.Size = New System.Drawing.Size(403, 153)
        Me.TB.TabIndex = 24
        Me.TB.WordWrap = False
        '
        'BCreateHTML
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BCreateHTML, MineLor.CommonText.OK)
        Me.BCreateHTML.Location = New System.Drawing.Point(152, 152)
        Me.BCreateHTML.Name = "BCreateHTML"
        Me.BCreateHTML.Size = New System.Drawing.Size(100, 25)
        Me.BCreateHTML.TabIndex = 11
        Me.BCreateHTML.Text = "OK"
        Me.BCreateHTML.Values.ExtraText = ""
        Me.BCreateHTML.Values.Image = Nothing
        Me.BCreateHTML.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BCreateHTML.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BCreateHTML.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BCreateHTML.Values.Text = "OK"
        '
        'BNext
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BNext, MineLor.CommonText.Next)
        Me.BNext.Location = New System.Drawing.Point(115, 39)
        Me.BNext.Name = "BNext"
        Me.BNext.Size = New System.Drawing.Size(100, 25)
        Me.BNext.TabIndex = 51
        Me.BNext.Text = "Tiếp theo"
        Me.BNext.Values.ExtraText = ""
        Me.BNext.Values.Image = Nothing
        Me.BNext.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BNext.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BNext.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BNext.Values.Text = "Tiếp theo"
        '
        'BBack
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BBack, MineLor.CommonText.Back)
        Me.BBack.Location = New System.Drawing.Point(9, 39)
        Me.BBack.Name = "BBack"
        Me.BBack.Size = New System.Drawing.Size(100, 25)
        Me.BBack.TabIndex = 52
        Me.BBack.Text = "Quay lại"
        Me.BBack.Values.ExtraText = ""
        Me.BBack.Values.Image = Nothing
        Me.BBack.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BBack.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BBack.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BBack.Values.Text = "Quay lại"
        '
        'BSaveHTMLData
        '
        Me.ToolkitTextManager1.SetCommonText(Me.BSaveHTMLData, MineLor.CommonText.Save)
        Me.BSaveHTMLData.Location = New System.Drawing.Point(202, 9)
        Me.BSaveHTMLData.Name = "BSaveHTMLData"
        Me.BSaveHTMLData.Size = New System.Drawing.Size(90, 25)
        Me.BSaveHTMLData.TabIndex = 2
        Me.BSaveHTMLData.Text = "Lưu"
        Me.BSaveHTMLData.Values.ExtraText = ""
        Me.BSaveHTMLData.Values.Image = Nothing
        Me.BSaveHTMLData.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BSaveHTMLData.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BSaveHTMLData.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BSaveHTMLData.Values.Text = "Lưu"
        '
        'KHGCreateTree
        '
        Me.KHGCreateTree.AutoSize = True
        Me.KHGCreateTree.Collapsed = True
        Me.KHGCreateTree.HeaderVisibleSecondary = False
        Me.KHGCreateTree.Location = New System.Drawing.Point(3, 4)
        Me.KHGCreateTree.Name = "KHGCreateTree"
        '
        'KHGCreateTree.Panel
        '
        Me.KHGCreateTree.Panel.Controls.Add(Me.BExpandTree)
        Me.KHGCreateTree.Panel.Controls.Add(Me.NUDdepth)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CbBFilter)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBDetail)
        Me.KHGCreateTree.Panel.Controls.Add(Me.TBFolderDetail)
        Me.KHGCreateTree.Panel.Controls.Add(Me.LbFolderFile)
        Me.KHGCreateTree.Panel.Controls.Add(Me.ButFileDetail)
        Me.KHGCreateTree.Panel.Controls.Add(Me.ButFolderDetail)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBInfoTip)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBHidden)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBRealName)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBHideRoot)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBFile)
        Me.KHGCreateTree.Panel.Controls.Add(Me.TBFileDetail)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBSpecial)
        Me.KHGCreateTree.Panel.Controls.Add(Me.CBLimit)
        Me.KHGCreateTree.Panel.Padding = New System.Windows.Forms.Padding(6)
        Me.KHGCreateTree.Size = New System.Drawing.Size(157, 31)
        Me.KHGCreateTree.TabIndex = 46
        Me.KHGCreateTree.Text = "Tạo cây thư mục"
        Me.KHGCreateTree.ValuesPrimary.Description = ""
        Me.KHGCreateTree.ValuesPrimary.Heading = "Tạo cây thư mục"
        Me.KHGCreateTree.ValuesPrimary.Image = Nothing
        Me.KHGCreateTree.ValuesSecondary.Description = ""
        Me.KHGCreateTree.ValuesSecondary.Heading = ""
        Me.KHGCreateTree.ValuesSecondary.Image = Nothing
        '
        'BExpandTree
        '
        Me.BExpandTree.Location = New System.Drawing.Point(24, 132)
        Me.BExpandTree.Name = "BExpandTree"
        Me.BExpandTree.Size = New System.Drawing.Size(300, 25)
        Me.BExpandTree.TabIndex = 9
        Me.BExpandTree.Text = "Mở rộng toàn bộ cây thư mục"
        Me.BExpandTree.Values.ExtraText = ""
        Me.BExpandTree.Values.Image = Nothing
        Me.BExpandTree.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BExpandTree.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BExpandTree.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BExpandTree.Values.Text = "Mở rộng toàn bộ cây thư mục"
        '
        'KHGType
        '
        Me.KHGType.AutoSize = True
        Me.KHGType.Collapsed = True
        Me.KHGType.HeaderVisibleSecondary = False
        Me.KHGType.Location = New System.Drawing.Point(3, 35)
        Me.KHGType.Name = "KHGType"
        '
        'KHGType.Panel
        '
        Me.KHGType.Panel.Controls.Add(Me.CbBType)
        Me.KHGType.Panel.Padding = New System.Windows.Forms.Padding(6)
        Me.KHGType.Size = New System.Drawing.Size(224, 31)
        Me.KHGType.TabIndex = 47
        Me.KHGType.Text = "Lưu cây thư mục ở dạng"
        Me.KHGType.ValuesPrimary.Description = ""
        Me.KHGType.ValuesPrimary.Heading = "Lưu cây thư mục ở dạng"
        Me.KHGType.ValuesPrimary.Image = Nothing
        Me.KHGType.ValuesSecondary.Description = ""
        Me.KHGType.ValuesSecondary.Heading = ""
        Me.KHGType.ValuesSecondary.Image = Nothing
        '
        'KHGSaveHTMLData
        '
        Me.KHGSaveHTMLData.AutoSize = True
        Me.KHGSaveHTMLData.Collapsed = True
        Me.KHGSaveHTMLData.HeaderVisibleSecondary = False
        Me.KHGSaveHTMLData.Location = New System.Drawing.Point(3, 66)
        Me.KHGSaveHTMLData.Name = "KHGSaveHTMLData"
        '
        'KHGSaveHTMLData.Panel
        '
        Me.KHGSaveHTMLData.Panel.Controls.Add(Me.BSaveHTMLData)
        Me.KHGSaveHTMLData.Panel.Controls.Add(Me.CBRealIcon)
        Me.KHGSaveHTMLData.Panel.Padding = New System.Windows.Forms.Padding(6)
        Me.KHGSaveHTMLData.Size = New System.Drawing.Size(259, 31)
        Me.KHGSaveHTMLData.TabIndex = 48
        Me.KHGSaveHTMLData.Text = "Lưu dữ liệu của cây thư mục"
        Me.KHGSaveHTMLData.ValuesPrimary.Description = ""
        Me.KHGSaveHTMLData.ValuesPrimary.Heading = "Lưu dữ liệu của cây thư mục"
        Me.KHGSaveHTMLData.ValuesPrimary.Image = Nothing
        Me.KHGSaveHTMLData.ValuesSecondary.Description = ""
        Me.KHGSaveHTMLData.ValuesSecondary.Heading = ""
        Me.KHGSaveHTMLData.ValuesSecondary.Image = Nothing
        '
        'KHGCreateHTML
        '
        Me.KHGCreateHTML.AutoSize = True
        Me.KHGCreateHTML.Collapsed = True
        Me.KHGCreateHTML.HeaderVisibleSecondary = False
        Me.KHGCreateHTML.Location = New System.Drawing.Point(3, 97)
        Me.KHGCreateHTML.Name = "KHGCreateHTML"
        '
        'KHGCreateHTML.Panel
        '
        Me.KHGCreateHTML.Panel.Controls.Add(Me.BCreateHTML)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.TBURL)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.KryptonLabel1)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.CBLine)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.TBTitle)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.CBExpandAll)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.CBPlusMinus)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.TBFont)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.LbTitle)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.ButFont)
        Me.KHGCreateHTML.Panel.Controls.Add(Me.LbFont)
        Me.KHGCreateHTML.Panel.Padding = New System.Windows.Forms.Padding(6)
        Me.KHGCreateHTML.Size = New System.Drawing.Size(200, 31)
        Me.KHGCreateHTML.TabIndex = 49
        Me.KHGCreateHTML.Text = "Tạo trang Web HTML"
        Me.KHGCreateHTML.ValuesPrimary.Description = ""
        Me.KHGCreateHTML.ValuesPrimary.Heading = "Tạo trang Web HTML"
        Me.KHGCreateHTML.ValuesPrimary.Image = Nothing
        Me.KHGCreateHTML.ValuesSecondary.Description = ""
        Me.KHGCreateHTML.ValuesSecondary.Heading = ""
        Me.KHGCreateHTML.ValuesSecondary.Image = Nothing
        '
        'KryptonPanel1
        '
        Me.KryptonPanel1.AutoSize = True
        Me.KryptonPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.KryptonPanel1.Location = New System.Drawing.Point(9, 279)
        Me.KryptonPanel1.Name = "KryptonPanel1"
        Me.KryptonPanel1.Size = New System.Drawing.Size(0, 0)
        Me.KryptonPanel1.TabIndex = 50
        '
        'KHGCreateText
        '
        Me.KHGCreateText.AutoSize = True
        Me.KHGCreateText.Collapsed = True
        Me.KHGCreateText.HeaderVisibleSecondary = False
        Me.KHGCreateText.Location = New System.Drawing.Point(3, 128)
        Me.KHGCreateText.Name = "KHGCreateText"
        '
        'KHGCreateText.Panel
        '
        Me.KHGCreateText.Panel.Controls.Add(Me.BSave)
        Me.KHGCreateText.Panel.Controls.Add(Me.CbBTab)
        Me.KHGCreateText.Panel.Controls.Add(Me.BRefresh)
        Me.KHGCreateText.Panel.Controls.Add(Me.BCopy)
        Me.KHGCreateText.Panel.Controls.Add(Me.TB)
        Me.KHGCreateText.Panel.Padding = New System.Windows.Forms.Padding(3)
        Me.KHGCreateText.Size = New System.Drawing.Size(189, 31)
        Me.KHGCreateText.TabIndex = 54
        Me.KHGCreateText.Text = "Tạo văn bản thường"
        Me.KHGCreateText.ValuesPrimary.Description = ""
        Me.KHGCreateText.ValuesPrimary.Heading = "Tạo văn bản thường"
        Me.KHGCreateText.ValuesPrimary.Image = Nothing
        Me.KHGCreateText.ValuesSecondary.Description = ""
        Me.KHGCreateText.ValuesSecondary.Heading = ""
        Me.KHGCreateText.ValuesSecondary.Image = Nothing
        '
        'PWizard
        '
        Me.PWizard.Controls.Add(Me.KHGCreateTree)
        Me.PWizard.Controls.Add(Me.KHGType)
        Me.PWizard.Controls.Add(Me.KHGCreateText)
        Me.PWizard.Controls.Add(Me.KHGSaveHTMLData)
        Me.PWizard.Controls.Add(Me.KHGCreateHTML)
        Me.PWizard.Location = New System.Drawing.Point(9, 70)
        Me.PWizard.Name = "PWizard"
        Me.PWizard.Size = New System.Drawing.Size(417, 432)
        Me.PWizard.TabIndex = 55
        '
        'MainForm
        '
        Me.FormSettings.Enabled = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(744, 514)
        Me.Controls.Add(Me.PWizard)
        Me.Controls.Add(Me.BBack)
        Me.Controls.Add(Me.BNext)
        Me.Controls.Add(Me.ET)
        Me.Controls.Add(Me.ButHelp)
        Me.Controls.Add(Me.CbBFolder)
        Me.Controls.Add(Me.KryptonPanel1)
        Me.Controls.Add(Me.BSelect)
        Me.Controls.Add(Me.BApply)
        Me.Name = "MainForm"
        Me.Text = "Folder Listing"
        CType(Me.ET, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDdepth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KHGCreateTree.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCreateTree.Panel.ResumeLayout(False)
        Me.KHGCreateTree.Panel.PerformLayout()
        CType(Me.KHGCreateTree, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCreateTree.ResumeLayout(False)
        CType(Me.KHGType.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGType.Panel.ResumeLayout(False)
        CType(Me.KHGType, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGType.ResumeLayout(False)
        CType(Me.KHGSaveHTMLData.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGSaveHTMLData.Panel.ResumeLayout(False)
        Me.KHGSaveHTMLData.Panel.PerformLayout()
        CType(Me.KHGSaveHTMLData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGSaveHTMLData.ResumeLayout(False)
        CType(Me.KHGCreateHTML.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCreateHTML.Panel.ResumeLayout(False)
        Me.KHGCreateHTML.Panel.PerformLayout()
        CType(Me.KHGCreateHTML, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCreateHTML.ResumeLayout(False)
        CType(Me.KryptonPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.KHGCreateText.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCreateText.Panel.ResumeLayout(False)
        Me.KHGCreateText.Panel.PerformLayout()
        CType(Me.KHGCreateText, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCreateText.ResumeLayout(False)
        Me.PWizard.ResumeLayout(False)
        Me.PWizard.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CBHidden As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents NUDdepth As System.Windows.Forms.NumericUpDown
    Private WithEvents BApply As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BSelect As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBFile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBSpecial As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBRealIcon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBLine As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBPlusMinus As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ET As FolderTreeView
    Private WithEvents CbBFolder As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents CBExpandAll As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBTitle As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LbTitle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents FDFont As System.Windows.Forms.FontDialog
    Private WithEvents LbFont As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBFont As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButFont As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CbBTab As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents SFDHTMLText As System.Windows.Forms.SaveFileDialog
    Private WithEvents CBRealName As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBInfoTip As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ButHelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBLimit As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CbBFilter As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TBFileDetail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBFolderDetail As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButFolderDetail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButFileDetail As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBDetail As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LbFolderFile As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBHideRoot As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ToolkitTextManager1 As MineLor.CommonTextProvider
    Private WithEvents BSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BCopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BRefresh As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBURL As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents KryptonLabel1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ColumnMenu1 As GroupArranger
    Private WithEvents KHGCreateTree As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KHGType As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KHGSaveHTMLData As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KHGCreateHTML As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents BSaveHTMLData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BCreateHTML As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents KryptonPanel1 As ComponentFactory.Krypton.Toolkit.KryptonPanel
    Private WithEvents BNext As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BBack As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents KHGCreateText As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents PWizard As System.Windows.Forms.Panel
    Private WithEvents BExpandTree As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
