Partial Friend NotInheritable Class RegistrySearchForm
    Inherits BaseForm

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RegistrySearchForm))
        Me.EighthCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.HostedContentView = New TabControl()
        Me.ThirdTabPage = New System.Windows.Forms.TabPage()
        Me.PrimaryHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.IncludeSubKeysCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ContentPanel = New System.Windows.Forms.Panel()
        Me.IgnoredKeyTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.HexCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ValueSource = New PatternInsertButton()
        Me.NinthCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SecondaryComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.SecondCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.PrimaryComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ReplaceNumberUpDown = New System.Windows.Forms.NumericUpDown()
        Me.PrimaryTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CheckableTreeView = New Global.c.c.CheckableTreeView()
        Me.ReplaceOptionsHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.FindKeyWarningButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FifthCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TwelfthCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.EighthColumnHeader = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TenthCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ThirdCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.OverrideKeyCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.FirstCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.SeventhCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.FourteenthCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.OptionsTabPage = New System.Windows.Forms.TabPage()
        Me.DeleteCountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SilentCountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.MainListView = New ColumnListView()
        Me.SecondColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.SeventhColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.BackupColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.FourthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.FirstColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.ListImages = New System.Windows.Forms.ImageList(Me._components)
        Me.DeleteValuesButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FirstTabPage = New System.Windows.Forms.TabPage()
        Me.IgnoreCaseCheck = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ReplacePreviewButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DepthUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SilentTipLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FourthTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ReplaceCountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.ThirdTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.RemoveIgnoredKeyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ThirdListView = New ColumnListView()
        Me.ThirteenthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.FourteenthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.BackupColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.FifthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.NinthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.ApplyReplaceButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FifthTabPage = New System.Windows.Forms.TabPage()
        Me.FindCountLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FirstRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ReplaceCountCaptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SilentReplaceRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.DeleteHintLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DeleteButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.AddIgnoredKeyButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.IgnoredKeyListView = New ColumnListView()
        Me.TenthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.EleventhCheckBox = New System.Windows.Forms.ColumnHeader()
        Me.TwelfthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.SixthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.BackupColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.SilentModeTabPage = New System.Windows.Forms.TabPage()
        Me.DeleteValueRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SilentDeleteRadioButton = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SilentModePanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.BackupIntroLabel = New System.Windows.Forms.Label()
        Me.SearchCountCaptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DeleteCountCaptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.StartSearchButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SilentCountCaptionLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FourthTabPage = New System.Windows.Forms.TabPage()
        Me.BackupIntroPanel = New ComponentFactory.Krypton.Toolkit.KryptonPanel()
        Me.SilentModeLabel = New System.Windows.Forms.Label()
        Me.HexReplaceCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ReplaceButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FindButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SecondListView = New ColumnListView()
        Me.SixteenthColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.ReplaceValueNameColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.IgnoredKeyColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.SearchTypeColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.SearchTabPage = New System.Windows.Forms.TabPage()
        Me.FindWhatHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BackupListView = New ColumnListView()
        Me.DeleteDataColumnHeader = New System.Windows.Forms.ColumnHeader()
        Me.FindStringTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ReplaceKeyWarningButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.DeleteBackupButton = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.IgnoredKeyHeaderGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.OverrideValueCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MatchWholeCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TextLocalizer = New MineLor.CommonTextProvider()
        Me.LayoutExtender = New GroupArranger()
        Me.HostedContentView.SuspendLayout()
        Me.FirstTabPage.SuspendLayout()
        CType(Me.FindWhatHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FindWhatHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FindWhatHeaderGroup.Panel.SuspendLayout()
        Me.FindWhatHeaderGroup.SuspendLayout()
        Me.ContentPanel.SuspendLayout()
        CType(Me.DepthUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PrimaryHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PrimaryHeaderGroup.Panel.SuspendLayout()
        Me.PrimaryHeaderGroup.SuspendLayout()
        Me.SearchTabPage.SuspendLayout()
        Me.ThirdTabPage.SuspendLayout()
        CType(Me.ReplaceNumberUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FourthTabPage.SuspendLayout()
        Me.SilentModeTabPage.SuspendLayout()
        CType(Me.SilentModePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SilentModePanel.SuspendLayout()
        Me.FifthTabPage.SuspendLayout()
        CType(Me.BackupIntroPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BackupIntroPanel.SuspendLayout()
        Me.OptionsTabPage.SuspendLayout()
        CType(Me.IgnoredKeyHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.IgnoredKeyHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.IgnoredKeyHeaderGroup.Panel.SuspendLayout()
        Me.IgnoredKeyHeaderGroup.SuspendLayout()
        CType(Me.ReplaceOptionsHeaderGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReplaceOptionsHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ReplaceOptionsHeaderGroup.Panel.SuspendLayout()
        Me.ReplaceOptionsHeaderGroup.SuspendLayout()
        CType(Me.TextLocalizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EighthColumnHeader
        '
        Me.EighthColumnHeader.Checked = True
        Me.EighthColumnHeader.CheckState = System.Windows.Forms.CheckState.Checked
        Me.EighthColumnHeader.Location = New System.Drawing.Point(378, 3)
        Me.EighthColumnHeader.Name = "CBSubKeys"
        Me.EighthColumnHeader.Size = New System.Drawing.Size(159, 20)
        Me.EighthColumnHeader.TabIndex = 27
        Me.EighthColumnHeader.Text = "Bao gồm tất cả khóa con"
        Me.EighthColumnHeader.Values.ExtraText = ""
        Me.EighthColumnHeader.Values.Image = Nothing
        Me.EighthColumnHeader.Values.Text = "Bao gồm tất cả khóa con"
        '
        'HostedContentView
        '
        Me.HostedContentView.Controls.Add(Me.FirstTabPage)
        Me.HostedContentView.Controls.Add(Me.SearchTabPage)
        Me.HostedContentView.Controls.Add(Me.ThirdTabPage)
        Me.HostedContentView.Controls.Add(Me.FourthTabPage)
        Me.HostedContentView.Controls.Add(Me.SilentModeTabPage)
        Me.HostedContentView.Controls.Add(Me.FifthTabPage)
        Me.HostedContentView.Controls.Add(Me.OptionsTabPage)
        Me.HostedContentView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.HostedContentView.Location = New System.Drawing.Point(0, 0)
        Me.HostedContentView.Name = "TC"
        Me.HostedContentView.SelectedIndex = 0
        Me.HostedContentView.Size = New System.Drawing.Size(694, 544)
        Me.HostedContentView.TabIndex = 28
        '
        'FirstTabPage
        '
        Me.FirstTabPage.Controls.Add(Me.FindWhatHeaderGroup)
        Me.FirstTabPage.Controls.Add(Me.EighthColumnHeader)
        Me.FirstTabPage.Controls.Add(Me.CheckableTreeView)
        Me.FirstTabPage.Controls.Add(Me.PrimaryHeaderGroup)
        Me.FirstTabPage.Location = New System.Drawing.Point(4, 25)
        Me.FirstTabPage.Name = "TPFindOptions"
        Me.FirstTabPage.Size = New System.Drawing.Size(686, 515)
        Me.FirstTabPage.TabIndex = 0
        Me.FirstTabPage.Text = "Lựa chọn tìm"
        '
        'FindWhatHeaderGroup
        '
        Me.FindWhatHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.FindWhatHeaderGroup.HeaderVisibleSecondary = False
        Me.FindWhatHeaderGroup.Location = New System.Drawing.Point(6, 6)
        Me.FindWhatHeaderGroup.Name = "CPFindWhat"
        Me.FindWhatHeaderGroup.Panel.Controls.Add(Me.HexCheckBox)
        Me.FindWhatHeaderGroup.Panel.Controls.Add(Me.ContentPanel)
        Me.FindWhatHeaderGroup.Panel.Controls.Add(Me.PrimaryComboBox)
        Me.FindWhatHeaderGroup.Panel.Controls.Add(Me.DepthUpDown)
        Me.FindWhatHeaderGroup.Panel.Controls.Add(Me.PrimaryTextBox)
        Me.FindWhatHeaderGroup.Size = New System.Drawing.Size(350, 230)
        Me.FindWhatHeaderGroup.TabIndex = 26
        Me.FindWhatHeaderGroup.Text = "Tìm gì :"
        Me.FindWhatHeaderGroup.ValuesPrimary.Description = ""
        Me.FindWhatHeaderGroup.ValuesPrimary.Heading = "Tìm gì :"
        Me.FindWhatHeaderGroup.ValuesPrimary.Image = Nothing
        Me.FindWhatHeaderGroup.ValuesSecondary.Description = ""
        Me.FindWhatHeaderGroup.ValuesSecondary.Heading = ""
        Me.FindWhatHeaderGroup.ValuesSecondary.Image = Nothing
        '
        'HexCheckBox
        '
        Me.HexCheckBox.Location = New System.Drawing.Point(212, 145)
        Me.HexCheckBox.Name = "CBHex"
        Me.HexCheckBox.Size = New System.Drawing.Size(44, 20)
        Me.HexCheckBox.TabIndex = 25
        Me.HexCheckBox.Text = "Hex"
        Me.HexCheckBox.Values.ExtraText = ""
        Me.HexCheckBox.Values.Image = Nothing
        Me.HexCheckBox.Values.Text = "Hex"
        '
        'ContentPanel
        '
        Me.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ContentPanel.Controls.Add(Me.FindStringTextBox)
        Me.ContentPanel.Controls.Add(Me.MatchWholeCheckBox)
        Me.ContentPanel.Controls.Add(Me.ValueSource)
        Me.ContentPanel.Controls.Add(Me.TenthCheckBox)
        Me.ContentPanel.Controls.Add(Me.SecondaryComboBox)
        Me.ContentPanel.Controls.Add(Me.TwelfthCheckBox)
        Me.ContentPanel.Location = New System.Drawing.Point(6, 34)
        Me.ContentPanel.Name = "PString"
        Me.ContentPanel.Size = New System.Drawing.Size(336, 96)
        Me.ContentPanel.TabIndex = 24
        '
        'FindStringTextBox
        '
        Me.FindStringTextBox.Location = New System.Drawing.Point(3, 3)
        Me.FindStringTextBox.Name = "TBSz"
        Me.FindStringTextBox.Size = New System.Drawing.Size(300, 20)
        Me.FindStringTextBox.TabIndex = 18
        '
        'MatchWholeCheckBox
        '
        Me.MatchWholeCheckBox.Location = New System.Drawing.Point(15, 52)
        Me.MatchWholeCheckBox.Name = "CBMatchWhole"
        Me.MatchWholeCheckBox.Size = New System.Drawing.Size(121, 20)
        Me.MatchWholeCheckBox.TabIndex = 20
        Me.MatchWholeCheckBox.Text = "Khớp toàn bộ câu"
        Me.MatchWholeCheckBox.Values.ExtraText = ""
        Me.MatchWholeCheckBox.Values.Image = Nothing
        Me.MatchWholeCheckBox.Values.Text = "Khớp toàn bộ câu"
        '
        'ValueSource
        '
        Me.ValueSource.Enabled = False
        Me.ValueSource.Location = New System.Drawing.Point(309, 2)
        Me.ValueSource.Name = "EB"
        Me.ValueSource.Size = New System.Drawing.Size(24, 24)
        Me.ValueSource.TabIndex = 21
        Me.ValueSource.Text = "..."
        Me.ValueSource.TextObject = Nothing
        Me.ValueSource.Values.ExtraText = ""
        Me.ValueSource.Values.Image = Nothing
        Me.ValueSource.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ValueSource.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ValueSource.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ValueSource.Values.Text = "..."
        '
        'TenthCheckBox
        '
        Me.TenthCheckBox.Location = New System.Drawing.Point(15, 29)
        Me.TenthCheckBox.Name = "CBMatchCase"
        Me.TenthCheckBox.Size = New System.Drawing.Size(151, 20)
        Me.TenthCheckBox.TabIndex = 19
        Me.TenthCheckBox.Text = "Khớp chữ thường / hoa"
        Me.TenthCheckBox.Values.ExtraText = ""
        Me.TenthCheckBox.Values.Image = Nothing
        Me.TenthCheckBox.Values.Text = "Khớp chữ thường / hoa"
        '
        'SecondaryComboBox
        '
        Me.SecondaryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SecondaryComboBox.DropDownWidth = 200
        Me.SecondaryComboBox.Enabled = False
        Me.SecondaryComboBox.FormattingEnabled = False
        Me.SecondaryComboBox.Items.AddRange(New Object() {"Wildcard", "Regular Expression"})
        Me.SecondaryComboBox.Location = New System.Drawing.Point(40, 72)
        Me.SecondaryComboBox.Name = "CbBUse"
        Me.SecondaryComboBox.Size = New System.Drawing.Size(200, 21)
        Me.SecondaryComboBox.TabIndex = 23
        '
        'TwelfthCheckBox
        '
        Me.TwelfthCheckBox.Location = New System.Drawing.Point(15, 78)
        Me.TwelfthCheckBox.Name = "CBUse"
        Me.TwelfthCheckBox.Size = New System.Drawing.Size(19, 13)
        Me.TwelfthCheckBox.TabIndex = 22
        Me.TwelfthCheckBox.Values.ExtraText = ""
        Me.TwelfthCheckBox.Values.Image = Nothing
        Me.TwelfthCheckBox.Values.Text = ""
        '
        'PrimaryComboBox
        '
        Me.PrimaryComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PrimaryComboBox.DropDownWidth = 200
        Me.PrimaryComboBox.FormattingEnabled = False
        Me.PrimaryComboBox.Items.AddRange(New Object() {"Chữ", "Số", "Dãy số ( hệ 16 )"})
        Me.PrimaryComboBox.Location = New System.Drawing.Point(12, 3)
        Me.PrimaryComboBox.Name = "CbBType"
        Me.PrimaryComboBox.Size = New System.Drawing.Size(200, 21)
        Me.PrimaryComboBox.TabIndex = 0
        '
        'DepthUpDown
        '
        Me.DepthUpDown.Location = New System.Drawing.Point(6, 145)
        Me.DepthUpDown.Maximum = New Decimal(New Integer() {-1, -1, 0, 0})
        Me.DepthUpDown.Name = "NUD"
        Me.DepthUpDown.Size = New System.Drawing.Size(200, 20)
        Me.DepthUpDown.TabIndex = 13
        Me.DepthUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PrimaryTextBox
        '
        Me.PrimaryTextBox.Location = New System.Drawing.Point(6, 176)
        Me.PrimaryTextBox.Name = "TBBin"
        Me.PrimaryTextBox.Size = New System.Drawing.Size(330, 20)
        Me.PrimaryTextBox.TabIndex = 14
        Me.PrimaryTextBox.Text = "87,9A,BC,DE,F0"
        '
        'CheckableTreeView
        '
        Me.CheckableTreeView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or ((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.CheckableTreeView.CheckBoxes = True
        Me.CheckableTreeView.HideSelection = False
        Me.CheckableTreeView.Location = New System.Drawing.Point(363, 26)
        Me.CheckableTreeView.Name = "RT"
        Me.CheckableTreeView.ShowLines = False
        Me.CheckableTreeView.Size = New System.Drawing.Size(311, 486)
        Me.CheckableTreeView.TabIndex = 24
        '
        'PrimaryHeaderGroup
        '
        Me.PrimaryHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.PrimaryHeaderGroup.HeaderVisibleSecondary = False
        Me.PrimaryHeaderGroup.Location = New System.Drawing.Point(6, 247)
        Me.PrimaryHeaderGroup.Name = "CPLookAt"
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.FindKeyWarningButton)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.SeventhCheckBox)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.FirstCheckBox)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.SecondCheckBox)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.ThirdCheckBox)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.IgnoreCaseCheck)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.FifthCheckBox)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.IncludeSubKeysCheck)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.EighthCheckBox)
        Me.PrimaryHeaderGroup.Panel.Controls.Add(Me.NinthCheckBox)
        Me.PrimaryHeaderGroup.Size = New System.Drawing.Size(350, 260)
        Me.PrimaryHeaderGroup.TabIndex = 25
        Me.PrimaryHeaderGroup.Text = "Tìm trong :"
        Me.PrimaryHeaderGroup.ValuesPrimary.Description = ""
        Me.PrimaryHeaderGroup.ValuesPrimary.Heading = "Tìm trong :"
        Me.PrimaryHeaderGroup.ValuesPrimary.Image = Nothing
        Me.PrimaryHeaderGroup.ValuesSecondary.Description = ""
        Me.PrimaryHeaderGroup.ValuesSecondary.Heading = ""
        Me.PrimaryHeaderGroup.ValuesSecondary.Image = Nothing
        '
        'FindKeyWarningButton
        '
        Me.FindKeyWarningButton.Location = New System.Drawing.Point(119, 3)
        Me.FindKeyWarningButton.Name = "ButFindKeyWarning"
        Me.FindKeyWarningButton.Size = New System.Drawing.Size(25, 24)
        Me.FindKeyWarningButton.TabIndex = 18
        Me.FindKeyWarningButton.Values.ExtraText = ""
        Me.FindKeyWarningButton.Values.Image = My.Resources.warning
        Me.FindKeyWarningButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.FindKeyWarningButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.FindKeyWarningButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.FindKeyWarningButton.Values.Text = ""
        '
        'SeventhCheckBox
        '
        Me.SeventhCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.SeventhCheckBox.Name = "CBKey"
        Me.SeventhCheckBox.Size = New System.Drawing.Size(92, 20)
        Me.SeventhCheckBox.TabIndex = 15
        Me.SeventhCheckBox.Text = "Tên Khóa"
        Me.SeventhCheckBox.Values.ExtraText = ""
        Me.SeventhCheckBox.Values.Image = My.Resources.folder
        Me.SeventhCheckBox.Values.Text = "Tên Khóa"
        '
        'FirstCheckBox
        '
        Me.FirstCheckBox.Location = New System.Drawing.Point(20, 81)
        Me.FirstCheckBox.Name = "CBSz"
        Me.FirstCheckBox.Size = New System.Drawing.Size(127, 20)
        Me.FirstCheckBox.TabIndex = 7
        Me.FirstCheckBox.Text = "REG_SZ    String"
        Me.FirstCheckBox.Values.ExtraText = ""
        Me.FirstCheckBox.Values.Image = My.Resources.db
        Me.FirstCheckBox.Values.Text = "REG_SZ    String"
        '
        'SecondCheckBox
        '
        Me.SecondCheckBox.Location = New System.Drawing.Point(20, 107)
        Me.SecondCheckBox.Name = "CBExSz"
        Me.SecondCheckBox.Size = New System.Drawing.Size(245, 20)
        Me.SecondCheckBox.TabIndex = 8
        Me.SecondCheckBox.Text = "REG_EXPAND_SZ    Expandable String"
        Me.SecondCheckBox.Values.ExtraText = ""
        Me.SecondCheckBox.Values.Image = My.Resources.db
        Me.SecondCheckBox.Values.Text = "REG_EXPAND_SZ    Expandable String"
        '
        'ThirdCheckBox
        '
        Me.ThirdCheckBox.Location = New System.Drawing.Point(20, 133)
        Me.ThirdCheckBox.Name = "CBMtSz"
        Me.ThirdCheckBox.Size = New System.Drawing.Size(201, 20)
        Me.ThirdCheckBox.TabIndex = 9
        Me.ThirdCheckBox.Text = "REG_MULTI_SZ    Multi-String"
        Me.ThirdCheckBox.Values.ExtraText = ""
        Me.ThirdCheckBox.Values.Image = My.Resources.db
        Me.ThirdCheckBox.Values.Text = "REG_MULTI_SZ    Multi-String"
        '
        'IgnoreCaseCheck
        '
        Me.IgnoreCaseCheck.Location = New System.Drawing.Point(20, 211)
        Me.IgnoreCaseCheck.Name = "CBBin"
        Me.IgnoreCaseCheck.Size = New System.Drawing.Size(157, 20)
        Me.IgnoreCaseCheck.TabIndex = 10
        Me.IgnoreCaseCheck.Text = "REG_BINARY    Binary"
        Me.IgnoreCaseCheck.Values.ExtraText = ""
        Me.IgnoreCaseCheck.Values.Image = My.Resources.db_binary
        Me.IgnoreCaseCheck.Values.Text = "REG_BINARY    Binary"
        '
        'FifthCheckBox
        '
        Me.FifthCheckBox.Location = New System.Drawing.Point(20, 159)
        Me.FifthCheckBox.Name = "CBDw"
        Me.FifthCheckBox.Size = New System.Drawing.Size(199, 20)
        Me.FifthCheckBox.TabIndex = 11
        Me.FifthCheckBox.Text = "REG_DWORD    Dword 32-bit"
        Me.FifthCheckBox.Values.ExtraText = ""
        Me.FifthCheckBox.Values.Image = My.Resources.db_binary
        Me.FifthCheckBox.Values.Text = "REG_DWORD    Dword 32-bit"
        '
        'IncludeSubKeysCheck
        '
        Me.IncludeSubKeysCheck.Location = New System.Drawing.Point(20, 185)
        Me.IncludeSubKeysCheck.Name = "CBQw"
        Me.IncludeSubKeysCheck.Size = New System.Drawing.Size(201, 20)
        Me.IncludeSubKeysCheck.TabIndex = 12
        Me.IncludeSubKeysCheck.Text = "REG_QWORD    Qword 64-bit"
        Me.IncludeSubKeysCheck.Values.ExtraText = ""
        Me.IncludeSubKeysCheck.Values.Image = My.Resources.db_binary
        Me.IncludeSubKeysCheck.Values.Text = "REG_QWORD    Qword 64-bit"
        '
        'EighthCheckBox
        '
        Me.EighthCheckBox.Location = New System.Drawing.Point(3, 29)
        Me.EighthCheckBox.Name = "CBValue"
        Me.EighthCheckBox.Size = New System.Drawing.Size(94, 20)
        Me.EighthCheckBox.TabIndex = 16
        Me.EighthCheckBox.Text = "Tên Value"
        Me.EighthCheckBox.Values.ExtraText = ""
        Me.EighthCheckBox.Values.Image = My.Resources.element
        Me.EighthCheckBox.Values.Text = "Tên Value"
        '
        'NinthCheckBox
        '
        Me.NinthCheckBox.Location = New System.Drawing.Point(3, 55)
        Me.NinthCheckBox.Name = "CBData"
        Me.NinthCheckBox.Size = New System.Drawing.Size(79, 20)
        Me.NinthCheckBox.TabIndex = 17
        Me.NinthCheckBox.Text = "Dữ liệu"
        Me.NinthCheckBox.Values.ExtraText = ""
        Me.NinthCheckBox.Values.Image = My.Resources.element
        Me.NinthCheckBox.Values.Text = "Dữ liệu"
        '
        'SearchTabPage
        '
        Me.TextLocalizer.SetCommonText(Me.SearchTabPage, CType(62, MineLor.CommonText))
        Me.SearchTabPage.Controls.Add(Me.SearchCountCaptionLabel)
        Me.SearchTabPage.Controls.Add(Me.FindCountLabel)
        Me.SearchTabPage.Controls.Add(Me.MainListView)
        Me.SearchTabPage.Controls.Add(Me.StartSearchButton)
        Me.SearchTabPage.Location = New System.Drawing.Point(4, 25)
        Me.SearchTabPage.Name = "TPSearch"
        Me.SearchTabPage.Size = New System.Drawing.Size(686, 515)
        Me.SearchTabPage.TabIndex = 1
        Me.SearchTabPage.Text = "Tìm"
        '
        'SearchCountCaptionLabel
        '
        Me.SearchCountCaptionLabel.Location = New System.Drawing.Point(136, 3)
        Me.SearchCountCaptionLabel.Name = "LSearchCount"
        Me.SearchCountCaptionLabel.Size = New System.Drawing.Size(76, 36)
        Me.SearchCountCaptionLabel.TabIndex = 4
        Me.SearchCountCaptionLabel.Text = "Số lượng :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Được chọn :"
        Me.SearchCountCaptionLabel.Values.ExtraText = ""
        Me.SearchCountCaptionLabel.Values.Image = Nothing
        Me.SearchCountCaptionLabel.Values.Text = "Số lượng :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Được chọn :"
        '
        'FindCountLabel
        '
        Me.FindCountLabel.Location = New System.Drawing.Point(218, 3)
        Me.FindCountLabel.Name = "LbFindCount"
        Me.FindCountLabel.Size = New System.Drawing.Size(18, 36)
        Me.FindCountLabel.TabIndex = 3
        Me.FindCountLabel.Text = "#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "#"
        Me.FindCountLabel.Values.ExtraText = ""
        Me.FindCountLabel.Values.Image = Nothing
        Me.FindCountLabel.Values.Text = "#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "#"
        '
        'MainListView
        '
        Me.MainListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or ((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.MainListView.CheckBoxes = True
        Me.MainListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.FifthColumnHeader, Me.FirstColumnHeader, Me.SecondColumnHeader, Me.SearchTypeColumnHeader, Me.FourthColumnHeader})
        Me.MainListView.FullRowSelect = True
        Me.MainListView.HideSelection = False
        Me.MainListView.Location = New System.Drawing.Point(3, 45)
        Me.MainListView.Name = "LVSearch"
        Me.MainListView.Size = New System.Drawing.Size(680, 470)
        Me.MainListView.SmallImageList = Me.ListImages
        Me.MainListView.TabIndex = 2
        Me.MainListView.UseCompatibleStateImageBehavior = False
        Me.MainListView.View = System.Windows.Forms.View.Details
        '
        'FifthColumnHeader
        '
        Me.TextLocalizer.SetCommonText(Me.FifthColumnHeader, CType(71, MineLor.CommonText))
        Me.FifthColumnHeader.Text = "Loại"
        '
        'FirstColumnHeader
        '
        Me.FirstColumnHeader.Text = "Khóa"
        Me.FirstColumnHeader.Width = 350
        '
        'SecondColumnHeader
        '
        Me.SecondColumnHeader.Text = "Tên Value"
        Me.SecondColumnHeader.Width = 100
        '
        'SearchTypeColumnHeader
        '
        Me.SearchTypeColumnHeader.Text = "Kiểu dữ liệu"
        '
        'FourthColumnHeader
        '
        Me.FourthColumnHeader.Text = "Dữ liệu"
        Me.FourthColumnHeader.Width = 150
        '
        'ListImages
        '
        Me.ListImages.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ListImages.ImageSize = New System.Drawing.Size(16, 16)
        Me.ListImages.TransparentColor = System.Drawing.Color.Transparent
        '
        'StartSearchButton
        '
        Me.TextLocalizer.SetCommonText(Me.StartSearchButton, CType(62, MineLor.CommonText))
        Me.StartSearchButton.Location = New System.Drawing.Point(8, 12)
        Me.StartSearchButton.Name = "ButStartSearch"
        Me.StartSearchButton.Size = New System.Drawing.Size(125, 24)
        Me.StartSearchButton.TabIndex = 0
        Me.StartSearchButton.Text = "Bắt đầu tìm"
        Me.StartSearchButton.Values.ExtraText = ""
        Me.StartSearchButton.Values.Image = Nothing
        Me.StartSearchButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.StartSearchButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.StartSearchButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.StartSearchButton.Values.Text = "Bắt đầu tìm"
        '
        'ThirdTabPage
        '
        Me.ThirdTabPage.Controls.Add(Me.HexReplaceCheckBox)
        Me.ThirdTabPage.Controls.Add(Me.ReplaceKeyWarningButton)
        Me.ThirdTabPage.Controls.Add(Me.ReplaceNumberUpDown)
        Me.ThirdTabPage.Controls.Add(Me.ReplaceCountCaptionLabel)
        Me.ThirdTabPage.Controls.Add(Me.ThirdTextBox)
        Me.ThirdTabPage.Controls.Add(Me.ReplaceCountLabel)
        Me.ThirdTabPage.Controls.Add(Me.FourthTextBox)
        Me.ThirdTabPage.Controls.Add(Me.ApplyReplaceButton)
        Me.ThirdTabPage.Controls.Add(Me.SecondListView)
        Me.ThirdTabPage.Controls.Add(Me.ReplacePreviewButton)
        Me.ThirdTabPage.Location = New System.Drawing.Point(4, 25)
        Me.ThirdTabPage.Name = "TPReplace"
        Me.ThirdTabPage.Size = New System.Drawing.Size(686, 515)
        Me.ThirdTabPage.TabIndex = 2
        Me.ThirdTabPage.Text = "Thay thế bằng"
        '
        'HexReplaceCheckBox
        '
        Me.HexReplaceCheckBox.Location = New System.Drawing.Point(189, 39)
        Me.HexReplaceCheckBox.Name = "CBHexReplace"
        Me.HexReplaceCheckBox.Size = New System.Drawing.Size(44, 20)
        Me.HexReplaceCheckBox.TabIndex = 26
        Me.HexReplaceCheckBox.Text = "Hex"
        Me.HexReplaceCheckBox.Values.ExtraText = ""
        Me.HexReplaceCheckBox.Values.Image = Nothing
        Me.HexReplaceCheckBox.Values.Text = "Hex"
        '
        'ReplaceKeyWarningButton
        '
        Me.ReplaceKeyWarningButton.Location = New System.Drawing.Point(414, 70)
        Me.ReplaceKeyWarningButton.Name = "ButReplaceKeyWarning"
        Me.ReplaceKeyWarningButton.Size = New System.Drawing.Size(25, 24)
        Me.ReplaceKeyWarningButton.TabIndex = 19
        Me.ReplaceKeyWarningButton.Values.ExtraText = ""
        Me.ReplaceKeyWarningButton.Values.Image = My.Resources.warning
        Me.ReplaceKeyWarningButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ReplaceKeyWarningButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ReplaceKeyWarningButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ReplaceKeyWarningButton.Values.Text = ""
        '
        'ReplaceNumberUpDown
        '
        Me.ReplaceNumberUpDown.Location = New System.Drawing.Point(8, 38)
        Me.ReplaceNumberUpDown.Maximum = New Decimal(New Integer() {-1, -1, 0, 0})
        Me.ReplaceNumberUpDown.Name = "NUDReplace"
        Me.ReplaceNumberUpDown.Size = New System.Drawing.Size(175, 20)
        Me.ReplaceNumberUpDown.TabIndex = 22
        Me.ReplaceNumberUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReplaceCountCaptionLabel
        '
        Me.ReplaceCountCaptionLabel.Location = New System.Drawing.Point(567, 22)
        Me.ReplaceCountCaptionLabel.Name = "LbCount2"
        Me.ReplaceCountCaptionLabel.Size = New System.Drawing.Size(76, 36)
        Me.ReplaceCountCaptionLabel.TabIndex = 9
        Me.ReplaceCountCaptionLabel.Text = "Số lượng :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Được chọn :"
        Me.ReplaceCountCaptionLabel.Values.ExtraText = ""
        Me.ReplaceCountCaptionLabel.Values.Image = Nothing
        Me.ReplaceCountCaptionLabel.Values.Text = "Số lượng :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Được chọn :"
        '
        'ThirdTextBox
        '
        Me.ThirdTextBox.Location = New System.Drawing.Point(8, 64)
        Me.ThirdTextBox.Name = "TBBinReplace"
        Me.ThirdTextBox.Size = New System.Drawing.Size(350, 20)
        Me.ThirdTextBox.TabIndex = 20
        Me.ThirdTextBox.Text = "87,9A,BC,DE,F0"
        '
        'ReplaceCountLabel
        '
        Me.ReplaceCountLabel.Location = New System.Drawing.Point(639, 22)
        Me.ReplaceCountLabel.Name = "LbReplaceCount"
        Me.ReplaceCountLabel.Size = New System.Drawing.Size(18, 36)
        Me.ReplaceCountLabel.TabIndex = 8
        Me.ReplaceCountLabel.Text = "#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "#"
        Me.ReplaceCountLabel.Values.ExtraText = ""
        Me.ReplaceCountLabel.Values.Image = Nothing
        Me.ReplaceCountLabel.Values.Text = "#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "#"
        '
        'FourthTextBox
        '
        Me.FourthTextBox.Location = New System.Drawing.Point(8, 12)
        Me.FourthTextBox.Name = "TBSzReplace"
        Me.FourthTextBox.Size = New System.Drawing.Size(350, 20)
        Me.FourthTextBox.TabIndex = 21
        '
        'ApplyReplaceButton
        '
        Me.TextLocalizer.SetCommonText(Me.ApplyReplaceButton, CType(4, MineLor.CommonText))
        Me.ApplyReplaceButton.Location = New System.Drawing.Point(414, 41)
        Me.ApplyReplaceButton.Name = "ButReplace"
        Me.ApplyReplaceButton.Size = New System.Drawing.Size(125, 24)
        Me.ApplyReplaceButton.TabIndex = 7
        Me.ApplyReplaceButton.Text = "Chấp nhận"
        Me.ApplyReplaceButton.Values.ExtraText = ""
        Me.ApplyReplaceButton.Values.Image = Nothing
        Me.ApplyReplaceButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ApplyReplaceButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ApplyReplaceButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ApplyReplaceButton.Values.Text = "Chấp nhận"
        '
        'SecondListView
        '
        Me.SecondListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or ((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.SecondListView.CheckBoxes = True
        Me.SecondListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SixthColumnHeader, Me.SeventhColumnHeader, Me.ReplaceValueNameColumnHeader, Me.NinthColumnHeader, Me.TenthColumnHeader})
        Me.SecondListView.FullRowSelect = True
        Me.SecondListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.SecondListView.HideSelection = False
        Me.SecondListView.Location = New System.Drawing.Point(3, 94)
        Me.SecondListView.Name = "LVReplace"
        Me.SecondListView.Size = New System.Drawing.Size(680, 421)
        Me.SecondListView.SmallImageList = Me.ListImages
        Me.SecondListView.TabIndex = 6
        Me.SecondListView.UseCompatibleStateImageBehavior = False
        Me.SecondListView.View = System.Windows.Forms.View.Details
        '
        'SixthColumnHeader
        '
        Me.TextLocalizer.SetCommonText(Me.SixthColumnHeader, CType(71, MineLor.CommonText))
        Me.SixthColumnHeader.Text = "Loại"
        '
        'SeventhColumnHeader
        '
        Me.SeventhColumnHeader.Text = "Khóa"
        Me.SeventhColumnHeader.Width = 350
        '
        'ReplaceValueNameColumnHeader
        '
        Me.ReplaceValueNameColumnHeader.Text = "Tên Value"
        Me.ReplaceValueNameColumnHeader.Width = 100
        '
        'NinthColumnHeader
        '
        Me.NinthColumnHeader.Text = "Kiểu dữ liệu"
        '
        'TenthColumnHeader
        '
        Me.TenthColumnHeader.Text = "Dữ liệu"
        Me.TenthColumnHeader.Width = 150
        '
        'ReplacePreviewButton
        '
        Me.TextLocalizer.SetCommonText(Me.ReplacePreviewButton, CType(48, MineLor.CommonText))
        Me.ReplacePreviewButton.Location = New System.Drawing.Point(414, 12)
        Me.ReplacePreviewButton.Name = "ButReplacePreview"
        Me.ReplacePreviewButton.Size = New System.Drawing.Size(125, 24)
        Me.ReplacePreviewButton.TabIndex = 5
        Me.ReplacePreviewButton.Text = "Xem trước"
        Me.ReplacePreviewButton.Values.ExtraText = ""
        Me.ReplacePreviewButton.Values.Image = Nothing
        Me.ReplacePreviewButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ReplacePreviewButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ReplacePreviewButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ReplacePreviewButton.Values.Text = "Xem trước"
        '
        'FourthTabPage
        '
        Me.TextLocalizer.SetCommonText(Me.FourthTabPage, CType(16, MineLor.CommonText))
        Me.FourthTabPage.Controls.Add(Me.DeleteHintLabel)
        Me.FourthTabPage.Controls.Add(Me.FirstRadioButton)
        Me.FourthTabPage.Controls.Add(Me.DeleteCountCaptionLabel)
        Me.FourthTabPage.Controls.Add(Me.DeleteValueRadioButton)
        Me.FourthTabPage.Controls.Add(Me.DeleteCountLabel)
        Me.FourthTabPage.Controls.Add(Me.DeleteValuesButton)
        Me.FourthTabPage.Controls.Add(Me.FindButton)
        Me.FourthTabPage.Controls.Add(Me.ThirdListView)
        Me.FourthTabPage.Location = New System.Drawing.Point(4, 25)
        Me.FourthTabPage.Name = "TPDelete"
        Me.FourthTabPage.Size = New System.Drawing.Size(686, 515)
        Me.FourthTabPage.TabIndex = 3
        Me.FourthTabPage.Text = "Xóa"
        '
        'DeleteHintLabel
        '
        Me.DeleteHintLabel.Location = New System.Drawing.Point(8, 3)
        Me.DeleteHintLabel.Name = "CPDelete"
        Me.DeleteHintLabel.Size = New System.Drawing.Size(352, 20)
        Me.DeleteHintLabel.TabIndex = 14
        Me.DeleteHintLabel.Text = "( Cần bấm 'Xem trước' ) Đối với 'Tên Value' và 'Data' tìm được :"
        Me.DeleteHintLabel.Values.ExtraText = ""
        Me.DeleteHintLabel.Values.Image = Nothing
        Me.DeleteHintLabel.Values.Text = "( Cần bấm 'Xem trước' ) Đối với 'Tên Value' và 'Data' tìm được :"
        '
        'FirstRadioButton
        '
        Me.FirstRadioButton.Location = New System.Drawing.Point(24, 52)
        Me.FirstRadioButton.Name = "RBDelKey"
        Me.FirstRadioButton.Size = New System.Drawing.Size(202, 20)
        Me.FirstRadioButton.TabIndex = 1
        Me.FirstRadioButton.Text = "Xóa toàn bộ Khóa chứa Value đó"
        Me.FirstRadioButton.Values.ExtraText = ""
        Me.FirstRadioButton.Values.Image = Nothing
        Me.FirstRadioButton.Values.Text = "Xóa toàn bộ Khóa chứa Value đó"
        '
        'DeleteCountCaptionLabel
        '
        Me.DeleteCountCaptionLabel.Location = New System.Drawing.Point(551, 24)
        Me.DeleteCountCaptionLabel.Name = "LDeleteCount"
        Me.DeleteCountCaptionLabel.Size = New System.Drawing.Size(76, 36)
        Me.DeleteCountCaptionLabel.TabIndex = 13
        Me.DeleteCountCaptionLabel.Text = "Số lượng :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Được chọn :"
        Me.DeleteCountCaptionLabel.Values.ExtraText = ""
        Me.DeleteCountCaptionLabel.Values.Image = Nothing
        Me.DeleteCountCaptionLabel.Values.Text = "Số lượng :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Được chọn :"
        '
        'DeleteValueRadioButton
        '
        Me.DeleteValueRadioButton.Checked = True
        Me.DeleteValueRadioButton.Location = New System.Drawing.Point(24, 29)
        Me.DeleteValueRadioButton.Name = "RBDelValue"
        Me.DeleteValueRadioButton.Size = New System.Drawing.Size(97, 20)
        Me.DeleteValueRadioButton.TabIndex = 0
        Me.DeleteValueRadioButton.Text = "Chỉ xóa Value"
        Me.DeleteValueRadioButton.Values.ExtraText = ""
        Me.DeleteValueRadioButton.Values.Image = Nothing
        Me.DeleteValueRadioButton.Values.Text = "Chỉ xóa Value"
        '
        'DeleteCountLabel
        '
        Me.DeleteCountLabel.Location = New System.Drawing.Point(633, 24)
        Me.DeleteCountLabel.Name = "LbDelCount"
        Me.DeleteCountLabel.Size = New System.Drawing.Size(18, 36)
        Me.DeleteCountLabel.TabIndex = 12
        Me.DeleteCountLabel.Text = "#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "#"
        Me.DeleteCountLabel.Values.ExtraText = ""
        Me.DeleteCountLabel.Values.Image = Nothing
        Me.DeleteCountLabel.Values.Text = "#" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "#"
        '
        'DeleteValuesButton
        '
        Me.TextLocalizer.SetCommonText(Me.DeleteValuesButton, CType(53, MineLor.CommonText))
        Me.DeleteValuesButton.Location = New System.Drawing.Point(414, 44)
        Me.DeleteValuesButton.Name = "ButDelete"
        Me.DeleteValuesButton.Size = New System.Drawing.Size(125, 24)
        Me.DeleteValuesButton.TabIndex = 11
        Me.DeleteValuesButton.Text = "Xóa"
        Me.DeleteValuesButton.Values.ExtraText = ""
        Me.DeleteValuesButton.Values.Image = Nothing
        Me.DeleteValuesButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.DeleteValuesButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.DeleteValuesButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.DeleteValuesButton.Values.Text = "Xóa"
        '
        'FindButton
        '
        Me.TextLocalizer.SetCommonText(Me.FindButton, CType(48, MineLor.CommonText))
        Me.FindButton.Location = New System.Drawing.Point(414, 14)
        Me.FindButton.Name = "ButDeletePreview"
        Me.FindButton.Size = New System.Drawing.Size(125, 24)
        Me.FindButton.TabIndex = 10
        Me.FindButton.Text = "Xem trước"
        Me.FindButton.Values.ExtraText = ""
        Me.FindButton.Values.Image = Nothing
        Me.FindButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.FindButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.FindButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.FindButton.Values.Text = "Xem trước"
        '
        'ThirdListView
        '
        Me.ThirdListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or ((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.ThirdListView.CheckBoxes = True
        Me.ThirdListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.EleventhCheckBox, Me.TwelfthColumnHeader, Me.ThirteenthColumnHeader, Me.FourteenthColumnHeader, Me.DeleteDataColumnHeader})
        Me.ThirdListView.FullRowSelect = True
        Me.ThirdListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ThirdListView.HideSelection = False
        Me.ThirdListView.Location = New System.Drawing.Point(3, 79)
        Me.ThirdListView.Name = "LVDel"
        Me.ThirdListView.Size = New System.Drawing.Size(680, 433)
        Me.ThirdListView.SmallImageList = Me.ListImages
        Me.ThirdListView.TabIndex = 9
        Me.ThirdListView.UseCompatibleStateImageBehavior = False
        Me.ThirdListView.View = System.Windows.Forms.View.Details
        '
        'EleventhCheckBox
        '
        Me.EleventhCheckBox.Text = "Loại"
        '
        'TwelfthColumnHeader
        '
        Me.TwelfthColumnHeader.Text = "Khóa"
        Me.TwelfthColumnHeader.Width = 350
        '
        'ThirteenthColumnHeader
        '
        Me.ThirteenthColumnHeader.Text = "Tên Value"
        Me.ThirteenthColumnHeader.Width = 100
        '
        'FourteenthColumnHeader
        '
        Me.FourteenthColumnHeader.Text = "Kiểu dữ liệu"
        '
        'DeleteDataColumnHeader
        '
        Me.DeleteDataColumnHeader.Text = "Dữ liệu"
        Me.DeleteDataColumnHeader.Width = 150
        '
        'SilentModeTabPage
        '
        Me.SilentModeTabPage.Controls.Add(Me.SilentReplaceRadioButton)
        Me.SilentModeTabPage.Controls.Add(Me.SilentDeleteRadioButton)
        Me.SilentModeTabPage.Controls.Add(Me.SilentModePanel)
        Me.SilentModeTabPage.Controls.Add(Me.SilentCountLabel)
        Me.SilentModeTabPage.Controls.Add(Me.SilentCountCaptionLabel)
        Me.SilentModeTabPage.Controls.Add(Me.DeleteButton)
        Me.SilentModeTabPage.Controls.Add(Me.SilentTipLabel)
        Me.SilentModeTabPage.Location = New System.Drawing.Point(4, 25)
        Me.SilentModeTabPage.Name = "TPSilentMode"
        Me.SilentModeTabPage.Size = New System.Drawing.Size(686, 515)
        Me.SilentModeTabPage.TabIndex = 5
        Me.SilentModeTabPage.Text = "Kiểu tự động"
        '
        'SilentReplaceRadioButton
        '
        Me.SilentReplaceRadioButton.Checked = True
        Me.SilentReplaceRadioButton.Location = New System.Drawing.Point(11, 130)
        Me.SilentReplaceRadioButton.Name = "RBSilentReplace"
        Me.SilentReplaceRadioButton.Size = New System.Drawing.Size(116, 20)
        Me.SilentReplaceRadioButton.TabIndex = 2
        Me.SilentReplaceRadioButton.Text = "Tự động thay thế"
        Me.SilentReplaceRadioButton.Values.ExtraText = ""
        Me.SilentReplaceRadioButton.Values.Image = Nothing
        Me.SilentReplaceRadioButton.Values.Text = "Tự động thay thế"
        '
        'SilentDeleteRadioButton
        '
        Me.SilentDeleteRadioButton.Location = New System.Drawing.Point(11, 153)
        Me.SilentDeleteRadioButton.Name = "RBSilentDelete"
        Me.SilentDeleteRadioButton.Size = New System.Drawing.Size(91, 20)
        Me.SilentDeleteRadioButton.TabIndex = 3
        Me.SilentDeleteRadioButton.Text = "Tự động xóa"
        Me.SilentDeleteRadioButton.Values.ExtraText = ""
        Me.SilentDeleteRadioButton.Values.Image = Nothing
        Me.SilentDeleteRadioButton.Values.Text = "Tự động xóa"
        '
        'SilentModePanel
        '
        Me.SilentModePanel.Controls.Add(Me.SilentModeLabel)
        Me.SilentModePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SilentModePanel.Location = New System.Drawing.Point(0, 0)
        Me.SilentModePanel.Name = "PSilentMode"
        Me.SilentModePanel.Padding = New System.Windows.Forms.Padding(3)
        Me.SilentModePanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.SilentModePanel.Size = New System.Drawing.Size(686, 80)
        Me.SilentModePanel.TabIndex = 30
        '
        'SilentModeLabel
        '
        Me.SilentModeLabel.BackColor = System.Drawing.Color.Transparent
        Me.SilentModeLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SilentModeLabel.Location = New System.Drawing.Point(3, 3)
        Me.SilentModeLabel.Name = "HSilentMode"
        Me.SilentModeLabel.Size = New System.Drawing.Size(680, 74)
        Me.SilentModeLabel.TabIndex = 29
        Me.SilentModeLabel.Text = resources.GetString("HSilentMode.Text")
        '
        'SilentCountLabel
        '
        Me.LayoutExtender.SetArrangeGroup(Me.SilentCountLabel, 1)
        Me.LayoutExtender.SetArrangeGroupIndex(Me.SilentCountLabel, 1)
        Me.SilentCountLabel.Location = New System.Drawing.Point(414, 212)
        Me.SilentCountLabel.Name = "LbSilentCount2"
        Me.SilentCountLabel.Size = New System.Drawing.Size(18, 20)
        Me.SilentCountLabel.TabIndex = 13
        Me.SilentCountLabel.Text = "#"
        Me.SilentCountLabel.Values.ExtraText = ""
        Me.SilentCountLabel.Values.Image = Nothing
        Me.SilentCountLabel.Values.Text = "#"
        '
        'SilentCountCaptionLabel
        '
        Me.LayoutExtender.SetArrangeGroup(Me.SilentCountCaptionLabel, 1)
        Me.SilentCountCaptionLabel.Location = New System.Drawing.Point(7, 212)
        Me.SilentCountCaptionLabel.Name = "LSilentCount"
        Me.SilentCountCaptionLabel.Size = New System.Drawing.Size(401, 20)
        Me.SilentCountCaptionLabel.TabIndex = 6
        Me.SilentCountCaptionLabel.Text = "Số lượng Khóa / Value / Dữ liệu đã được tìm thấy và thay thế hoặc xóa :"
        Me.SilentCountCaptionLabel.Values.ExtraText = ""
        Me.SilentCountCaptionLabel.Values.Image = Nothing
        Me.SilentCountCaptionLabel.Values.Text = "Số lượng Khóa / Value / Dữ liệu đã được tìm thấy và thay thế hoặc xóa :"
        '
        'DeleteButton
        '
        Me.TextLocalizer.SetCommonText(Me.DeleteButton, CType(67, MineLor.CommonText))
        Me.DeleteButton.Location = New System.Drawing.Point(8, 179)
        Me.DeleteButton.Name = "ButSilentStart"
        Me.DeleteButton.Size = New System.Drawing.Size(125, 27)
        Me.DeleteButton.TabIndex = 5
        Me.DeleteButton.Text = "Bắt đầu"
        Me.DeleteButton.Values.ExtraText = ""
        Me.DeleteButton.Values.Image = Nothing
        Me.DeleteButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.DeleteButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.DeleteButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.DeleteButton.Values.Text = "Bắt đầu"
        '
        'SilentTipLabel
        '
        Me.SilentTipLabel.Location = New System.Drawing.Point(5, 104)
        Me.SilentTipLabel.Name = "LSilentTip"
        Me.SilentTipLabel.Size = New System.Drawing.Size(616, 20)
        Me.SilentTipLabel.TabIndex = 1
        Me.SilentTipLabel.Text = "Bạn cần điền đầy đủ các lựa chọn ở phần 'Lựa chọn tìm' và 'Thay thế bằng' hoặc '" &
    "Xóa' , sau đó bấm nút bắt đầu"
        Me.SilentTipLabel.Values.ExtraText = ""
        Me.SilentTipLabel.Values.Image = Nothing
        Me.SilentTipLabel.Values.Text = "Bạn cần điền đầy đủ các lựa chọn ở phần 'Lựa chọn tìm' và 'Thay thế bằng' hoặc '" &
    "Xóa' , sau đó bấm nút bắt đầu"
        '
        'FifthTabPage
        '
        Me.FifthTabPage.Controls.Add(Me.BackupIntroPanel)
        Me.FifthTabPage.Controls.Add(Me.FourteenthCheckBox)
        Me.FifthTabPage.Controls.Add(Me.DeleteBackupButton)
        Me.FifthTabPage.Controls.Add(Me.ReplaceButton)
        Me.FifthTabPage.Controls.Add(Me.BackupListView)
        Me.FifthTabPage.Location = New System.Drawing.Point(4, 25)
        Me.FifthTabPage.Name = "TPBackup"
        Me.FifthTabPage.Size = New System.Drawing.Size(686, 515)
        Me.FifthTabPage.TabIndex = 4
        Me.FifthTabPage.Text = "Sao lưu & Phục hồi"
        '
        'BackupIntroPanel
        '
        Me.BackupIntroPanel.Controls.Add(Me.BackupIntroLabel)
        Me.BackupIntroPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BackupIntroPanel.Location = New System.Drawing.Point(0, 0)
        Me.BackupIntroPanel.Name = "PBackupIntro"
        Me.BackupIntroPanel.Padding = New System.Windows.Forms.Padding(3)
        Me.BackupIntroPanel.PanelBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.BackupIntroPanel.Size = New System.Drawing.Size(686, 70)
        Me.BackupIntroPanel.TabIndex = 31
        '
        'BackupIntroLabel
        '
        Me.BackupIntroLabel.BackColor = System.Drawing.Color.Transparent
        Me.BackupIntroLabel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackupIntroLabel.Location = New System.Drawing.Point(3, 3)
        Me.BackupIntroLabel.Name = "LbBackup"
        Me.BackupIntroLabel.Size = New System.Drawing.Size(680, 64)
        Me.BackupIntroLabel.TabIndex = 29
        Me.BackupIntroLabel.Text = resources.GetString("LbBackup.Text")
        '
        'FourteenthCheckBox
        '
        Me.FourteenthCheckBox.Location = New System.Drawing.Point(8, 82)
        Me.FourteenthCheckBox.Name = "CBAutoBackup"
        Me.FourteenthCheckBox.Size = New System.Drawing.Size(200, 20)
        Me.FourteenthCheckBox.TabIndex = 0
        Me.FourteenthCheckBox.Text = "Tự động tạo tập tin sao lưu .REG"
        Me.FourteenthCheckBox.Values.ExtraText = ""
        Me.FourteenthCheckBox.Values.Image = Nothing
        Me.FourteenthCheckBox.Values.Text = "Tự động tạo tập tin sao lưu .REG"
        '
        'DeleteBackupButton
        '
        Me.DeleteBackupButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextLocalizer.SetCommonText(Me.DeleteBackupButton, CType(16, MineLor.CommonText))
        Me.DeleteBackupButton.Location = New System.Drawing.Point(139, 417)
        Me.DeleteBackupButton.Name = "ButDelBackup"
        Me.DeleteBackupButton.Size = New System.Drawing.Size(125, 24)
        Me.DeleteBackupButton.TabIndex = 7
        Me.DeleteBackupButton.Text = "Xóa"
        Me.DeleteBackupButton.Values.ExtraText = ""
        Me.DeleteBackupButton.Values.Image = Nothing
        Me.DeleteBackupButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.DeleteBackupButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.DeleteBackupButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.DeleteBackupButton.Values.Text = "Xóa"
        '
        'ReplaceButton
        '
        Me.ReplaceButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextLocalizer.SetCommonText(Me.ReplaceButton, CType(56, MineLor.CommonText))
        Me.ReplaceButton.Location = New System.Drawing.Point(8, 417)
        Me.ReplaceButton.Name = "ButRestore"
        Me.ReplaceButton.Size = New System.Drawing.Size(125, 24)
        Me.ReplaceButton.TabIndex = 6
        Me.ReplaceButton.Text = "Phục hồi"
        Me.ReplaceButton.Values.ExtraText = ""
        Me.ReplaceButton.Values.Image = Nothing
        Me.ReplaceButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ReplaceButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ReplaceButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ReplaceButton.Values.Text = "Phục hồi"
        '
        'BackupListView
        '
        Me.BackupListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or ((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right))), System.Windows.Forms.AnchorStyles)
        Me.BackupListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.SixteenthColumnHeader, Me.BackupColumnHeader2, Me.BackupColumnHeader3, Me.BackupColumnHeader4})
        Me.BackupListView.FullRowSelect = True
        Me.BackupListView.Location = New System.Drawing.Point(8, 108)
        Me.BackupListView.Name = "LVBackup"
        Me.BackupListView.Size = New System.Drawing.Size(656, 303)
        Me.BackupListView.SmallImageList = Me.ListImages
        Me.BackupListView.TabIndex = 1
        Me.BackupListView.UseCompatibleStateImageBehavior = False
        Me.BackupListView.View = System.Windows.Forms.View.Details
        '
        'SixteenthColumnHeader
        '
        Me.TextLocalizer.SetCommonText(Me.SixteenthColumnHeader, CType(24, MineLor.CommonText))
        Me.SixteenthColumnHeader.Text = "Tập tin"
        Me.SixteenthColumnHeader.Width = 150
        '
        'BackupColumnHeader2
        '
        Me.BackupColumnHeader2.Text = ""
        Me.BackupColumnHeader2.Width = 150
        '
        'BackupColumnHeader3
        '
        Me.BackupColumnHeader3.Text = ""
        Me.BackupColumnHeader3.Width = 150
        '
        'BackupColumnHeader4
        '
        Me.BackupColumnHeader4.Text = ""
        Me.BackupColumnHeader4.Width = 150
        '
        'OptionsTabPage
        '
        Me.TextLocalizer.SetCommonText(Me.OptionsTabPage, CType(43, MineLor.CommonText))
        Me.OptionsTabPage.Controls.Add(Me.IgnoredKeyHeaderGroup)
        Me.OptionsTabPage.Controls.Add(Me.ReplaceOptionsHeaderGroup)
        Me.OptionsTabPage.Location = New System.Drawing.Point(4, 25)
        Me.OptionsTabPage.Name = "TPOptions"
        Me.OptionsTabPage.Size = New System.Drawing.Size(686, 515)
        Me.OptionsTabPage.TabIndex = 6
        Me.OptionsTabPage.Text = "Lựa chọn"
        '
        'IgnoredKeyHeaderGroup
        '
        Me.IgnoredKeyHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.IgnoredKeyHeaderGroup.HeaderVisibleSecondary = False
        Me.IgnoredKeyHeaderGroup.Location = New System.Drawing.Point(8, 6)
        Me.IgnoredKeyHeaderGroup.Name = "CPIgnoredKey"
        Me.IgnoredKeyHeaderGroup.Panel.Controls.Add(Me.IgnoredKeyListView)
        Me.IgnoredKeyHeaderGroup.Panel.Controls.Add(Me.IgnoredKeyTextBox)
        Me.IgnoredKeyHeaderGroup.Panel.Controls.Add(Me.RemoveIgnoredKeyButton)
        Me.IgnoredKeyHeaderGroup.Panel.Controls.Add(Me.AddIgnoredKeyButton)
        Me.IgnoredKeyHeaderGroup.Size = New System.Drawing.Size(668, 300)
        Me.IgnoredKeyHeaderGroup.TabIndex = 4
        Me.IgnoredKeyHeaderGroup.Text = "Những khóa bị bỏ qua khi tìm"
        Me.IgnoredKeyHeaderGroup.ValuesPrimary.Description = ""
        Me.IgnoredKeyHeaderGroup.ValuesPrimary.Heading = "Những khóa bị bỏ qua khi tìm"
        Me.IgnoredKeyHeaderGroup.ValuesPrimary.Image = Nothing
        Me.IgnoredKeyHeaderGroup.ValuesSecondary.Description = ""
        Me.IgnoredKeyHeaderGroup.ValuesSecondary.Heading = "Description"
        Me.IgnoredKeyHeaderGroup.ValuesSecondary.Image = Nothing
        '
        'IgnoredKeyListView
        '
        Me.IgnoredKeyListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.IgnoredKeyColumnHeader})
        Me.IgnoredKeyListView.Location = New System.Drawing.Point(3, 3)
        Me.IgnoredKeyListView.Name = "LVIgnoredKey"
        Me.IgnoredKeyListView.Size = New System.Drawing.Size(660, 237)
        Me.IgnoredKeyListView.SmallImageList = Me.ListImages
        Me.IgnoredKeyListView.TabIndex = 0
        Me.IgnoredKeyListView.UseCompatibleStateImageBehavior = False
        Me.IgnoredKeyListView.View = System.Windows.Forms.View.Details
        '
        'IgnoredKeyColumnHeader
        '
        Me.IgnoredKeyColumnHeader.Text = "Key"
        Me.IgnoredKeyColumnHeader.Width = 500
        '
        'IgnoredKeyTextBox
        '
        Me.IgnoredKeyTextBox.Location = New System.Drawing.Point(69, 248)
        Me.IgnoredKeyTextBox.Name = "TBIgnoredKeyAdd"
        Me.IgnoredKeyTextBox.Size = New System.Drawing.Size(400, 20)
        Me.IgnoredKeyTextBox.TabIndex = 3
        '
        'RemoveIgnoredKeyButton
        '
        Me.TextLocalizer.SetCommonText(Me.RemoveIgnoredKeyButton, CType(53, MineLor.CommonText))
        Me.TextLocalizer.SetShowText(Me.RemoveIgnoredKeyButton, False)
        Me.RemoveIgnoredKeyButton.Location = New System.Drawing.Point(7, 246)
        Me.RemoveIgnoredKeyButton.Name = "ButIgnoredKeyDel"
        Me.RemoveIgnoredKeyButton.Size = New System.Drawing.Size(25, 25)
        Me.RemoveIgnoredKeyButton.TabIndex = 1
        Me.RemoveIgnoredKeyButton.Values.ExtraText = ""
        Me.RemoveIgnoredKeyButton.Values.Image = Nothing
        Me.RemoveIgnoredKeyButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.RemoveIgnoredKeyButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.RemoveIgnoredKeyButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.RemoveIgnoredKeyButton.Values.Text = ""
        '
        'AddIgnoredKeyButton
        '
        Me.TextLocalizer.SetCommonText(Me.AddIgnoredKeyButton, CType(1, MineLor.CommonText))
        Me.TextLocalizer.SetShowText(Me.AddIgnoredKeyButton, False)
        Me.AddIgnoredKeyButton.Location = New System.Drawing.Point(38, 246)
        Me.AddIgnoredKeyButton.Name = "ButIgnoredKeyAdd"
        Me.AddIgnoredKeyButton.Size = New System.Drawing.Size(25, 25)
        Me.AddIgnoredKeyButton.TabIndex = 2
        Me.AddIgnoredKeyButton.Values.ExtraText = ""
        Me.AddIgnoredKeyButton.Values.Image = Nothing
        Me.AddIgnoredKeyButton.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.AddIgnoredKeyButton.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.AddIgnoredKeyButton.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.AddIgnoredKeyButton.Values.Text = ""
        '
        'ReplaceOptionsHeaderGroup
        '
        Me.ReplaceOptionsHeaderGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.ReplaceOptionsHeaderGroup.HeaderVisibleSecondary = False
        Me.ReplaceOptionsHeaderGroup.Location = New System.Drawing.Point(8, 325)
        Me.ReplaceOptionsHeaderGroup.Name = "CPReplaceOptions"
        Me.ReplaceOptionsHeaderGroup.Panel.Controls.Add(Me.OverrideValueCheckBox)
        Me.ReplaceOptionsHeaderGroup.Panel.Controls.Add(Me.OverrideKeyCheckBox)
        Me.ReplaceOptionsHeaderGroup.Size = New System.Drawing.Size(500, 80)
        Me.ReplaceOptionsHeaderGroup.TabIndex = 3
        Me.ReplaceOptionsHeaderGroup.Text = "Khi thay thế tên khóa và tên value , nếu tên mới ( sau khi thay thế ) đã tồn tại" &
    " :"
        Me.ReplaceOptionsHeaderGroup.ValuesPrimary.Description = ""
        Me.ReplaceOptionsHeaderGroup.ValuesPrimary.Heading = "Khi thay thế tên khóa và tên value , nếu tên mới ( sau khi thay thế ) đã tồn tại" &
    " :"
        Me.ReplaceOptionsHeaderGroup.ValuesPrimary.Image = Nothing
        Me.ReplaceOptionsHeaderGroup.ValuesSecondary.Description = ""
        Me.ReplaceOptionsHeaderGroup.ValuesSecondary.Heading = "Description"
        Me.ReplaceOptionsHeaderGroup.ValuesSecondary.Image = Nothing
        '
        'OverrideValueCheckBox
        '
        Me.OverrideValueCheckBox.Location = New System.Drawing.Point(3, 26)
        Me.OverrideValueCheckBox.Name = "CBOverrideValue"
        Me.OverrideValueCheckBox.Size = New System.Drawing.Size(222, 20)
        Me.OverrideValueCheckBox.TabIndex = 1
        Me.OverrideValueCheckBox.Text = "Viết đè Value ( xóa Value đã tồn tại )"
        Me.OverrideValueCheckBox.Values.ExtraText = ""
        Me.OverrideValueCheckBox.Values.Image = Nothing
        Me.OverrideValueCheckBox.Values.Text = "Viết đè Value ( xóa Value đã tồn tại )"
        '
        'OverrideKeyCheckBox
        '
        Me.OverrideKeyCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.OverrideKeyCheckBox.Name = "CBOverrideKey"
        Me.OverrideKeyCheckBox.Size = New System.Drawing.Size(215, 20)
        Me.OverrideKeyCheckBox.TabIndex = 0
        Me.OverrideKeyCheckBox.Text = "Viết đè khóa ( xóa khóa đã tồn tại )"
        Me.OverrideKeyCheckBox.Values.ExtraText = ""
        Me.OverrideKeyCheckBox.Values.Image = Nothing
        Me.OverrideKeyCheckBox.Values.Text = "Viết đè khóa ( xóa khóa đã tồn tại )"
        '
        'RegistrySearchForm
        '
        MyBase.FormSettings.Enabled = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(694, 544)
        Me.Controls.Add(Me.HostedContentView)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "MainForm"
        Me.Text = "Registry Search & Replace / Delete"
        Me.HostedContentView.ResumeLayout(False)
        Me.FirstTabPage.ResumeLayout(False)
        Me.FirstTabPage.PerformLayout()
        CType(Me.FindWhatHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FindWhatHeaderGroup.Panel.ResumeLayout(False)
        Me.FindWhatHeaderGroup.Panel.PerformLayout()
        CType(Me.FindWhatHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FindWhatHeaderGroup.ResumeLayout(False)
        Me.ContentPanel.ResumeLayout(False)
        Me.ContentPanel.PerformLayout()
        CType(Me.DepthUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PrimaryHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimaryHeaderGroup.Panel.ResumeLayout(False)
        Me.PrimaryHeaderGroup.Panel.PerformLayout()
        CType(Me.PrimaryHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PrimaryHeaderGroup.ResumeLayout(False)
        Me.SearchTabPage.ResumeLayout(False)
        Me.SearchTabPage.PerformLayout()
        Me.ThirdTabPage.ResumeLayout(False)
        Me.ThirdTabPage.PerformLayout()
        CType(Me.ReplaceNumberUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FourthTabPage.ResumeLayout(False)
        Me.FourthTabPage.PerformLayout()
        Me.SilentModeTabPage.ResumeLayout(False)
        Me.SilentModeTabPage.PerformLayout()
        CType(Me.SilentModePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SilentModePanel.ResumeLayout(False)
        Me.FifthTabPage.ResumeLayout(False)
        Me.FifthTabPage.PerformLayout()
        CType(Me.BackupIntroPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BackupIntroPanel.ResumeLayout(False)
        Me.OptionsTabPage.ResumeLayout(False)
        CType(Me.IgnoredKeyHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.IgnoredKeyHeaderGroup.Panel.ResumeLayout(False)
        Me.IgnoredKeyHeaderGroup.Panel.PerformLayout()
        CType(Me.IgnoredKeyHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.IgnoredKeyHeaderGroup.ResumeLayout(False)
        CType(Me.ReplaceOptionsHeaderGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReplaceOptionsHeaderGroup.Panel.ResumeLayout(False)
        Me.ReplaceOptionsHeaderGroup.Panel.PerformLayout()
        CType(Me.ReplaceOptionsHeaderGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ReplaceOptionsHeaderGroup.ResumeLayout(False)
        CType(Me.TextLocalizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
