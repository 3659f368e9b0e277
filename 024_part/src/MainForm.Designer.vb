<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    ''' <summary>
    ''' Required designer variable.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lên trên")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Copy đường dẫn")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chọn ...")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Command Prompt")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tạo ổ đĩa ảo")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bỏ các ổ đĩa ảo")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mở như là thư mục gốc")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tạo thư mục ở StartMenu")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tạo shortcut ở Send-To")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tạo thư mục đặc biệt")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa lúc khởi động lại")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chạy ( mở rộng )")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tính Checksum")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Đảo tên")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tạo HardLink")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tạo Junction")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Số Link đến tập tin này")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tìm nguồn của Junction")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa Junction")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("HardLink & Junction", New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode16, TreeNode17, TreeNode18, TreeNode19})
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lung tung", New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode20})
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Đổi tên tập tin")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Đổi thời gian tạo và thuộc tính")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa an toàn")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Chia nhỏ tập tin")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Ghép các tập tin")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mã hóa tập tin")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Giải mã tập tin")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Khóa tập tin EXE")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tiện ích", New System.Windows.Forms.TreeNode() {TreeNode22, TreeNode23, TreeNode24, TreeNode25, TreeNode26, TreeNode27, TreeNode28, TreeNode29})
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa nhanh")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa bộ nhớ")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa System cache")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa Working Set của các chương trình")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Xóa Clipboard")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tiện ích nhanh", New System.Windows.Forms.TreeNode() {TreeNode31, TreeNode32, TreeNode33, TreeNode34, TreeNode35})
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Thêm")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Thay đổi")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mở thư mục", New System.Windows.Forms.TreeNode() {TreeNode37, TreeNode38})
        Me.TC = New RibbonTabControl()
        Me.TPSE = New System.Windows.Forms.TabPage()
        Me.CBse = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Butlang = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Lblang = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CbBlang = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TPCM = New System.Windows.Forms.TabPage()
        Me.CBShowIcon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBShowDesc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBOwnerDraw = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBCmLnk = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBCM = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.GBfm = New System.Windows.Forms.GroupBox()
        Me.Butfm = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NUDfm = New System.Windows.Forms.NumericUpDown()
        Me.Lbfm = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.GBmenu = New System.Windows.Forms.GroupBox()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.TPCtM = New System.Windows.Forms.TabPage()
        Me.LBct = New System.Windows.Forms.Label()
        Me.ButWizard = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBdesc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CbBpri = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.Butadd1 = New System.Windows.Forms.ToolStripButton()
        Me.Butadd2 = New System.Windows.Forms.ToolStripButton()
        Me.ButAddTpl = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.Butup = New System.Windows.Forms.ToolStripButton()
        Me.Butdown = New System.Windows.Forms.ToolStripButton()
        Me.Butdel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.Butmenuok = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Buthelp = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.Butcmok = New System.Windows.Forms.ToolStripButton()
        Me.TBparam = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Butstartin = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBstartin = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CbBwinstyle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.CbBtype = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.Buttarget = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBtarget = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBname = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TVct = New System.Windows.Forms.TreeView()
        Me.TPIO = New System.Windows.Forms.TabPage()
        Me.ButIOAsmFilter = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBIOAsmFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBIOAsmFilter = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBIOAsm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBIOJt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ButRtExplr = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBIOHl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TPCH = New System.Windows.Forms.TabPage()
        Me.LbChCs = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CBCH = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CbBCs = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.NUDCSsize = New System.Windows.Forms.NumericUpDown()
        Me.LbCsSize = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.FormLayout1 = New GroupArranger()
        Me.ContextHelper1 = New MineLor.CommonTextProvider()
        Me.TC.SuspendLayout()
        Me.TPSE.SuspendLayout()
        Me.TPCM.SuspendLayout()
        Me.GBfm.SuspendLayout()
        CType(Me.NUDfm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBmenu.SuspendLayout()
        Me.TPCtM.SuspendLayout()
        Me.TS.SuspendLayout()
        Me.TPIO.SuspendLayout()
        Me.TPCH.SuspendLayout()
        CType(Me.NUDCSsize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FormLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPSE)
        Me.TC.Controls.Add(Me.TPCM)
        Me.TC.Controls.Add(Me.TPCtM)
        Me.TC.Controls.Add(Me.TPIO)
        Me.TC.Controls.Add(Me.TPCH)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(554, 532)
        Me.TC.TabIndex = 0
        '
        'TPSE
        '
        Me.TPSE.Controls.Add(Me.CBse)
        Me.TPSE.Controls.Add(Me.Butlang)
        Me.TPSE.Controls.Add(Me.Lblang)
        Me.TPSE.Controls.Add(Me.CbBlang)
        Me.TPSE.Location = New System.Drawing.Point(4, 28)
        Me.TPSE.Name = "TPSE"
        Me.TPSE.Padding = New System.Windows.Forms.Padding(3)
        Me.TPSE.Size = New System.Drawing.Size(546, 500)
        Me.TPSE.TabIndex = 3
        Me.TPSE.Text = "Shell Extension"
        Me.TPSE.UseVisualStyleBackColor = True
        '
        'CBse
        '
        Me.CBse.Checked = False
        Me.CBse.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBse.Location = New System.Drawing.Point(32, 17)
        Me.CBse.Name = "CBse"
        Me.CBse.Size = New System.Drawing.Size(149, 20)
        Me.CBse.TabIndex = 8
        Me.CBse.Text = "WellaLor Shell Extension"
        Me.CBse.Values.ExtraText = ""
        Me.CBse.Values.Image = Nothing
        Me.CBse.Values.Text = "WellaLor Shell Extension"
        '
        'Butlang
        '
        Me.FormLayout1.SetArrangeGroup(Me.Butlang, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.Butlang, 2)
        Me.ContextHelper1.SetCommonText(Me.Butlang, ResourceKeys.CommonText.Accept)
        Me.Butlang.Location = New System.Drawing.Point(247, 45)
        Me.Butlang.Name = "Butlang"
        Me.Butlang.Size = New System.Drawing.Size(85, 25)
        Me.Butlang.TabIndex = 5
        Me.Butlang.Text = "Chấp nhận"
        Me.Butlang.Values.ExtraText = ""
        Me.Butlang.Values.Image = Nothing
        Me.Butlang.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butlang.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butlang.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butlang.Values.Text = "Chấp nhận"
        '
        'Lblang
        '
        Me.FormLayout1.SetArrangeGroup(Me.Lblang, 1)
        Me.Lblang.Location = New System.Drawing.Point(8, 47)
        Me.Lblang.Name = "Lblang"
        Me.Lblang.Size = New System.Drawing.Size(106, 20)
        Me.Lblang.TabIndex = 3
        Me.Lblang.Text = "Nạp lại ngôn ngữ"
        Me.Lblang.Values.ExtraText = ""
        Me.Lblang.Values.Image = Nothing
        Me.Lblang.Values.Text = "Nạp lại ngôn ngữ"
        '
        'CbBlang
        '
        Me.FormLayout1.SetArrangeGroup(Me.CbBlang, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.CbBlang, 1)
        Me.CbBlang.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBlang.DropDownWidth = 121
        Me.CbBlang.FormattingEnabled = False
        Me.CbBlang.ItemHeight = 15
        Me.CbBlang.Location = New System.Drawing.Point(120, 46)
        Me.CbBlang.Name = "CbBlang"
        Me.CbBlang.Size = New System.Drawing.Size(121, 23)
        Me.CbBlang.TabIndex = 4
        '
        'TPCM
        '
        Me.TPCM.Controls.Add(Me.CBShowIcon)
        Me.TPCM.Controls.Add(Me.CBShowDesc)
        Me.TPCM.Controls.Add(Me.CBOwnerDraw)
        Me.TPCM.Controls.Add(Me.CBCmLnk)
        Me.TPCM.Controls.Add(Me.CBCM)
        Me.TPCM.Controls.Add(Me.GBfm)
        Me.TPCM.Controls.Add(Me.GBmenu)
        Me.TPCM.Location = New System.Drawing.Point(4, 28)
        Me.TPCM.Name = "TPCM"
        Me.TPCM.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCM.Size = New System.Drawing.Size(546, 500)
        Me.TPCM.TabIndex = 0
        Me.TPCM.Text = "Context Menu"
        Me.TPCM.UseVisualStyleBackColor = True
        '
        'CBShowIcon
        '
        Me.CBShowIcon.Checked = False
        Me.CBShowIcon.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBShowIcon.Location = New System.Drawing.Point(8, 75)
        Me.CBShowIcon.Name = "CBShowIcon"
        Me.CBShowIcon.Size = New System.Drawing.Size(112, 20)
        Me.CBShowIcon.TabIndex = 11
        Me.CBShowIcon.Text = "Hiện biểu tượng"
        Me.CBShowIcon.Values.ExtraText = ""
        Me.CBShowIcon.Values.Image = Nothing
        Me.CBShowIcon.Values.Text = "Hiện biểu tượng"
        '
        'CBShowDesc
        '
        Me.CBShowDesc.Checked = False
        Me.CBShowDesc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBShowDesc.Location = New System.Drawing.Point(8, 98)
        Me.CBShowDesc.Name = "CBShowDesc"
        Me.CBShowDesc.Size = New System.Drawing.Size(128, 20)
        Me.CBShowDesc.TabIndex = 10
        Me.CBShowDesc.Text = "Hiện menu miêu tả"
        Me.CBShowDesc.Values.ExtraText = ""
        Me.CBShowDesc.Values.Image = Nothing
        Me.CBShowDesc.Values.Text = "Hiện menu miêu tả"
        '
        'CBOwnerDraw
        '
        Me.CBOwnerDraw.Checked = False
        Me.CBOwnerDraw.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBOwnerDraw.Location = New System.Drawing.Point(8, 52)
        Me.CBOwnerDraw.Name = "CBOwnerDraw"
        Me.CBOwnerDraw.Size = New System.Drawing.Size(346, 20)
        Me.CBOwnerDraw.TabIndex = 9
        Me.CBOwnerDraw.Text = "Menu được vẽ bởi chương trình ( thay vì bởi hệ điều hành )"
        Me.CBOwnerDraw.Values.ExtraText = ""
        Me.CBOwnerDraw.Values.Image = Nothing
        Me.CBOwnerDraw.Values.Text = "Menu được vẽ bởi chương trình ( thay vì bởi hệ điều hành )"
        '
        'CBCmLnk
        '
        Me.CBCmLnk.Checked = False
        Me.CBCmLnk.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBCmLnk.Location = New System.Drawing.Point(8, 29)
        Me.CBCmLnk.Name = "CBCmLnk"
        Me.CBCmLnk.Size = New System.Drawing.Size(282, 20)
        Me.CBCmLnk.TabIndex = 8
        Me.CBCmLnk.Text = "Hiện Context menu cho tập tin .LNK ( shortcut )"
        Me.CBCmLnk.Values.ExtraText = ""
        Me.CBCmLnk.Values.Image = Nothing
        Me.CBCmLnk.Values.Text = "Hiện Context menu cho tập tin .LNK ( shortcut )"
        '
        'CBCM
        '
        Me.CBCM.Checked = False
        Me.CBCM.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBCM.Location = New System.Drawing.Point(8, 6)
        Me.CBCM.Name = "CBCM"
        Me.CBCM.Size = New System.Drawing.Size(145, 20)
        Me.CBCM.TabIndex = 7
        Me.CBCM.Text = "WellaLor Context Menu"
        Me.CBCM.Values.ExtraText = ""
        Me.CBCM.Values.Image = Nothing
        Me.CBCM.Values.Text = "WellaLor Context Menu"
        '
        'GBfm
        '
        Me.GBfm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GBfm.Controls.Add(Me.Butfm)
        Me.GBfm.Controls.Add(Me.NUDfm)
        Me.GBfm.Controls.Add(Me.Lbfm)
        Me.GBfm.Location = New System.Drawing.Point(6, 444)
        Me.GBfm.Name = "GBfm"
        Me.GBfm.Size = New System.Drawing.Size(462, 50)
        Me.GBfm.TabIndex = 1
        Me.GBfm.TabStop = False
        Me.GBfm.Text = "Xóa bộ nhớ"
        '
        'Butfm
        '
        Me.FormLayout1.SetArrangeGroup(Me.Butfm, 2)
        Me.FormLayout1.SetArrangeGroupIndex(Me.Butfm, 2)
        Me.ContextHelper1.SetCommonText(Me.Butfm, ResourceKeys.CommonText.Accept)
        Me.Butfm.Location = New System.Drawing.Point(294, 19)
        Me.Butfm.Name = "Butfm"
        Me.Butfm.Size = New System.Drawing.Size(85, 24)
        Me.Butfm.TabIndex = 19
        Me.Butfm.Text = "Chấp nhận"
        Me.Butfm.Values.ExtraText = ""
        Me.Butfm.Values.Image = Nothing
        Me.Butfm.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butfm.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butfm.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butfm.Values.Text = "Chấp nhận"
        '
        'NUDfm
        '
        Me.FormLayout1.SetArrangeGroup(Me.NUDfm, 2)
        Me.FormLayout1.SetArrangeGroupIndex(Me.NUDfm, 1)
        Me.NUDfm.Location = New System.Drawing.Point(238, 21)
        Me.NUDfm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDfm.Name = "NUDfm"
        Me.NUDfm.Size = New System.Drawing.Size(50, 20)
        Me.NUDfm.TabIndex = 18
        Me.NUDfm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDfm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Lbfm
        '
        Me.FormLayout1.SetArrangeGroup(Me.Lbfm, 2)
        Me.Lbfm.Location = New System.Drawing.Point(6, 21)
        Me.Lbfm.Name = "Lbfm"
        Me.Lbfm.Size = New System.Drawing.Size(226, 20)
        Me.Lbfm.TabIndex = 17
        Me.Lbfm.Text = "Ráng tăng lượng RAM còn dư đến (MB)"
        Me.Lbfm.Values.ExtraText = ""
        Me.Lbfm.Values.Image = Nothing
        Me.Lbfm.Values.Text = "Ráng tăng lượng RAM còn dư đến (MB)"
        '
        'GBmenu
        '
        Me.GBmenu.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBmenu.Controls.Add(Me.TV)
        Me.GBmenu.Location = New System.Drawing.Point(8, 121)
        Me.GBmenu.Name = "GBmenu"
        Me.GBmenu.Size = New System.Drawing.Size(530, 306)
        Me.GBmenu.TabIndex = 6
        Me.GBmenu.TabStop = False
        Me.GBmenu.Text = "Chọn những Menu mà bạn muốn hiện"
        '
        'TV
        '
        Me.TV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TV.CheckBoxes = True
        Me.TV.Location = New System.Drawing.Point(6, 19)
        Me.TV.Name = "TV"
        TreeNode1.Name = "GoUp"
        TreeNode1.Text = "Lên trên"
        TreeNode2.Name = "CopyPath"
        TreeNode2.Text = "Copy đường dẫn"
        TreeNode3.Name = "Select"
        TreeNode3.Text = "Chọn ..."
        TreeNode4.Name = "CMD"
        TreeNode4.Tag = ""
        TreeNode4.Text = "Command Prompt"
        TreeNode5.Name = "Mapping"
        TreeNode5.Tag = ""
        TreeNode5.Text = "Tạo ổ đĩa ảo"
        TreeNode6.Name = "CancelMapping"
        TreeNode6.Tag = ""
        TreeNode6.Text = "Bỏ các ổ đĩa ảo"
        TreeNode7.Name = "ExplrRoot"
        TreeNode7.Text = "Mở như là thư mục gốc"
        TreeNode8.Name = "Cascade"
        TreeNode8.Text = "Tạo thư mục ở StartMenu"
        TreeNode9.Name = "SendTo"
        TreeNode9.Text = "Tạo shortcut ở Send-To"
        TreeNode10.Name = "SpecialFolder"
        TreeNode10.Text = "Tạo thư mục đặc biệt"
        TreeNode11.Name = "DeleteOnReboot"
        TreeNode11.Text = "Xóa lúc khởi động lại"
        TreeNode12.Name = "RunEx"
        TreeNode12.Text = "Chạy ( mở rộng )"
        TreeNode13.Name = "Checksum"
        TreeNode13.Text = "Tính Checksum"
        TreeNode14.Name = "SwapName"
        TreeNode14.Text = "Đảo tên"
        TreeNode15.Name = "HardLink"
        TreeNode15.Text = "Tạo HardLink"
        TreeNode16.Name = "Junction"
        TreeNode16.Text = "Tạo Junction"
        TreeNode17.Name = "HLCount"
        TreeNode17.Text = "Số Link đến tập tin này"
        TreeNode18.Name = "JTTarget"
        TreeNode18.Text = "Tìm nguồn của Junction"
        TreeNode19.Name = "JTDel"
        TreeNode19.Text = "Xóa Junction"
        TreeNode20.Name = "HLJT"
        TreeNode20.Text = "HardLink & Junction"
        TreeNode21.Name = "Misc"
        TreeNode21.Tag = ""
        TreeNode21.Text = "Lung tung"
        TreeNode22.Name = "Rename"
        TreeNode22.Tag = ""
        TreeNode22.Text = "Đổi tên tập tin"
        TreeNode23.Name = "DateTimeAttributes"
        TreeNode23.Text = "Đổi thời gian tạo và thuộc tính"
        TreeNode24.Name = "Delete"
        TreeNode24.Text = "Xóa an toàn"
        TreeNode25.Name = "Split"
        TreeNode25.Text = "Chia nhỏ tập tin"
        TreeNode26.Name = "Join"
        TreeNode26.Text = "Ghép các tập tin"
        TreeNode27.Name = "Encrypt"
        TreeNode27.Text = "Mã hóa tập tin"
        TreeNode28.Name = "Decrypt"
        TreeNode28.Text = "Giải mã tập tin"
        TreeNode29.Name = "Lock"
        TreeNode29.Text = "Khóa tập tin EXE"
        TreeNode30.Name = "Util"
        TreeNode30.Tag = ""
        TreeNode30.Text = "Tiện ích"
        TreeNode31.Name = "FastCleanup"
        TreeNode31.Tag = ""
        TreeNode31.Text = "Xóa nhanh"
        TreeNode32.Name = "FreeMemory"
        TreeNode32.Tag = ""
        TreeNode32.Text = "Xóa bộ nhớ"
        TreeNode33.Name = "ClearCache"
        TreeNode33.Text = "Xóa System cache"
        TreeNode34.Name = "ZeroWS"
        TreeNode34.Text = "Xóa Working Set của các chương trình"
        TreeNode35.Name = "ClearClip"
        TreeNode35.Text = "Xóa Clipboard"
        TreeNode36.Name = "FastUtilities"
        TreeNode36.Tag = ""
        TreeNode36.Text = "Tiện ích nhanh"
        TreeNode37.Name = "AddFolder"
        TreeNode37.Tag = ""
        TreeNode37.Text = "Thêm"
        TreeNode38.Name = "ManageGoTo"
        TreeNode38.Tag = ""
        TreeNode38.Text = "Thay đổi"
        TreeNode39.Name = "GoTo"
        TreeNode39.Tag = ""
        TreeNode39.Text = "Mở thư mục"
        Me.TV.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode21, TreeNode30, TreeNode36, TreeNode39})
        Me.TV.Size = New System.Drawing.Size(518, 281)
        Me.TV.TabIndex = 0
        '
        'TPCtM
        '
        Me.TPCtM.Controls.Add(Me.LBct)
        Me.TPCtM.Controls.Add(Me.ButWizard)
        Me.TPCtM.Controls.Add(Me.TBdesc)
        Me.TPCtM.Controls.Add(Me.CbBpri)
        Me.TPCtM.Controls.Add(Me.TS)
        Me.TPCtM.Controls.Add(Me.TBparam)
        Me.TPCtM.Controls.Add(Me.Butstartin)
        Me.TPCtM.Controls.Add(Me.TBstartin)
        Me.TPCtM.Controls.Add(Me.CbBwinstyle)
        Me.TPCtM.Controls.Add(Me.CbBtype)
        Me.TPCtM.Controls.Add(Me.Buttarget)
        Me.TPCtM.Controls.Add(Me.TBtarget)
        Me.TPCtM.Controls.Add(Me.TBname)
        Me.TPCtM.Controls.Add(Me.TVct)
        Me.TPCtM.Location = New System.Drawing.Point(4, 28)
        Me.TPCtM.Name = "TPCtM"
        Me.TPCtM.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCtM.Size = New System.Drawing.Size(546, 500)
        Me.TPCtM.TabIndex = 2
        Me.TPCtM.Text = "Menu tùy ý"
        Me.TPCtM.UseVisualStyleBackColor = True
        '
        'LBct
        '
        Me.LBct.AutoSize = True
        Me.LBct.Location = New System.Drawing.Point(6, 247)
        Me.LBct.Name = "LBct"
        Me.LBct.Size = New System.Drawing.Size(63, 195)
        Me.LBct.TabIndex = 26
        Me.LBct.Text = "Tên Menu" & vbCrLf & vbCrLf & "Miêu tả" & vbCrLf & vbCrLf & "Loại" & vbCrLf & vbCrLf & "Nguồn" & vbCrLf & vbCrLf & "Tham số" & vbCrLf & vbCrLf & "Bắt đầu tại" & vbCrLf & vbCrLf & "Kiểu cửa sổ" & vbCrLf & vbCrLf & "Mức ưu tiên"
        '
        'ButWizard
        '
        Me.ButWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.ButWizard, ResourceKeys.CommonText.Wizard)
        Me.ContextHelper1.SetShowText(Me.ButWizard, False)
        Me.ButWizard.Location = New System.Drawing.Point(355, 292)
        Me.ButWizard.Name = "ButWizard"
        Me.ButWizard.Size = New System.Drawing.Size(100, 24)
        Me.ButWizard.TabIndex = 25
        Me.ButWizard.Text = "Wizard"
        Me.ButWizard.Values.ExtraText = ""
        Me.ButWizard.Values.Image = Nothing
        Me.ButWizard.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButWizard.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButWizard.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButWizard.Values.Text = "Wizard"
        '
        'TBdesc
        '
        Me.TBdesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBdesc.Location = New System.Drawing.Point(99, 267)
        Me.TBdesc.Margin = New System.Windows.Forms.Padding(2)
        Me.TBdesc.Name = "TBdesc"
        Me.TBdesc.Size = New System.Drawing.Size(251, 22)
        Me.TBdesc.TabIndex = 24
        '
        'CbBpri
        '
        Me.CbBpri.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbBpri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBpri.DropDownWidth = 200
        Me.CbBpri.FormattingEnabled = False
        Me.CbBpri.ItemHeight = 15
        Me.CbBpri.Items.AddRange(New Object() {"Thời gian thực", "Cao", "Cao hơn thường", "Bình thường", "Thấp hơn thường", "Chạy khi CPU rảnh"})
        Me.CbBpri.Location = New System.Drawing.Point(99, 425)
        Me.CbBpri.Margin = New System.Windows.Forms.Padding(2)
        Me.CbBpri.Name = "CbBpri"
        Me.CbBpri.Size = New System.Drawing.Size(200, 23)
        Me.CbBpri.TabIndex = 23
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Butadd1, Me.Butadd2, Me.ButAddTpl, Me.ToolStripSeparator4, Me.Butup, Me.Butdown, Me.Butdel, Me.ToolStripSeparator1, Me.Butmenuok, Me.ToolStripSeparator2, Me.Buthelp, Me.ToolStripSeparator3, Me.Butcmok})
        Me.TS.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TS.Location = New System.Drawing.Point(3, 454)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(540, 43)
        Me.TS.TabIndex = 22
        '
        'Butadd1
        '
        Me.ContextHelper1.SetCommonText(Me.Butadd1, ResourceKeys.CommonText.Add)
        Me.ContextHelper1.SetShowText(Me.Butadd1, False)
        Me.Butadd1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butadd1.Name = "Butadd1"
        Me.Butadd1.Size = New System.Drawing.Size(70, 19)
        Me.Butadd1.Text = "Thêm Root"
        '
        'Butadd2
        '
        Me.ContextHelper1.SetCommonText(Me.Butadd2, ResourceKeys.CommonText.Add)
        Me.ContextHelper1.SetShowText(Me.Butadd2, False)
        Me.Butadd2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butadd2.Name = "Butadd2"
        Me.Butadd2.Size = New System.Drawing.Size(73, 19)
        Me.Butadd2.Text = "Thêm Child"
        '
        'ButAddTpl
        '
        Me.ContextHelper1.SetCommonText(Me.ButAddTpl, ResourceKeys.CommonText.Wizard)
        Me.ContextHelper1.SetShowText(Me.ButAddTpl, False)
        Me.ButAddTpl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButAddTpl.Name = "ButAddTpl"
        Me.ButAddTpl.Size = New System.Drawing.Size(103, 19)
        Me.ButAddTpl.Text = "Thêm Menu mẫu"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 23)
        '
        'Butup
        '
        Me.ContextHelper1.SetCommonText(Me.Butup, ResourceKeys.CommonText.Up)
        Me.Butup.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butup.Name = "Butup"
        Me.Butup.Size = New System.Drawing.Size(30, 19)
        Me.Butup.Text = "Lên"
        '
        'Butdown
        '
        Me.ContextHelper1.SetCommonText(Me.Butdown, ResourceKeys.CommonText.Down)
        Me.Butdown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butdown.Name = "Butdown"
        Me.Butdown.Size = New System.Drawing.Size(46, 19)
        Me.Butdown.Text = "Xuống"
        '
        'Butdel
        '
        Me.ContextHelper1.SetCommonText(Me.Butdel, ResourceKeys.CommonText.Delete)
        Me.Butdel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(31, 19)
        Me.Butdel.Text = "Xóa"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'Butmenuok
        '
        Me.ContextHelper1.SetCommonText(Me.Butmenuok, ResourceKeys.CommonText.Accept)
        Me.Butmenuok.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butmenuok.Name = "Butmenuok"
        Me.Butmenuok.Size = New System.Drawing.Size(69, 19)
        Me.Butmenuok.Text = "Chấp nhận"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'Buthelp
        '
        Me.ContextHelper1.SetCommonText(Me.Buthelp, ResourceKeys.CommonText.Help)
        Me.Buthelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(36, 19)
        Me.Buthelp.Text = "Giúp"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 23)
        '
        'Butcmok
        '
        Me.ContextHelper1.SetCommonText(Me.Butcmok, ResourceKeys.CommonText.Create)
        Me.ContextHelper1.SetShowText(Me.Butcmok, False)
        Me.Butcmok.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Butcmok.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.Butcmok.Name = "Butcmok"
        Me.Butcmok.Size = New System.Drawing.Size(66, 17)
        Me.Butcmok.Text = "Tạo Menu"
        '
        'TBparam
        '
        Me.TBparam.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBparam.Location = New System.Drawing.Point(99, 346)
        Me.TBparam.Margin = New System.Windows.Forms.Padding(2)
        Me.TBparam.Name = "TBparam"
        Me.TBparam.Size = New System.Drawing.Size(251, 22)
        Me.TBparam.TabIndex = 21
        '
        'Butstartin
        '
        Me.Butstartin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.Butstartin, ResourceKeys.CommonText.Browse)
        Me.ContextHelper1.SetShowText(Me.Butstartin, False)
        Me.Butstartin.Location = New System.Drawing.Point(355, 370)
        Me.Butstartin.Name = "Butstartin"
        Me.Butstartin.Size = New System.Drawing.Size(25, 24)
        Me.Butstartin.TabIndex = 20
        Me.Butstartin.Values.ExtraText = ""
        Me.Butstartin.Values.Image = Nothing
        Me.Butstartin.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butstartin.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butstartin.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butstartin.Values.Text = ""
        '
        'TBstartin
        '
        Me.TBstartin.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBstartin.Location = New System.Drawing.Point(99, 372)
        Me.TBstartin.Margin = New System.Windows.Forms.Padding(2)
        Me.TBstartin.Name = "TBstartin"
        Me.TBstartin.Size = New System.Drawing.Size(251, 22)
        Me.TBstartin.TabIndex = 19
        '
        'CbBwinstyle
        '
        Me.CbBwinstyle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbBwinstyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBwinstyle.DropDownWidth = 200
        Me.CbBwinstyle.FormattingEnabled = False
        Me.CbBwinstyle.ItemHeight = 15
        Me.CbBwinstyle.Items.AddRange(New Object() {"Ẩn", "Bình thường", "Thu nhỏ", "Phóng lớn"})
        Me.CbBwinstyle.Location = New System.Drawing.Point(99, 398)
        Me.CbBwinstyle.Margin = New System.Windows.Forms.Padding(2)
        Me.CbBwinstyle.Name = "CbBwinstyle"
        Me.CbBwinstyle.Size = New System.Drawing.Size(200, 23)
        Me.CbBwinstyle.TabIndex = 18
        '
        'CbBtype
        '
        Me.CbBtype.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CbBtype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBtype.DropDownWidth = 251
        Me.CbBtype.FormattingEnabled = False
        Me.CbBtype.ItemHeight = 15
        Me.CbBtype.Items.AddRange(New Object() {"Mở thư mục", "Mở tập tin ( text , nhạc , ... )", "Chạy chương trình", "Duyệt ( xem nội dung ) thư mục", "Duyệt thư mục ( gồm cả thư mục con )"})
        Me.CbBtype.Location = New System.Drawing.Point(99, 293)
        Me.CbBtype.Margin = New System.Windows.Forms.Padding(2)
        Me.CbBtype.Name = "CbBtype"
        Me.CbBtype.Size = New System.Drawing.Size(251, 23)
        Me.CbBtype.TabIndex = 11
        '
        'Buttarget
        '
        Me.Buttarget.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.Buttarget, ResourceKeys.CommonText.Browse)
        Me.ContextHelper1.SetShowText(Me.Buttarget, False)
        Me.Buttarget.Location = New System.Drawing.Point(355, 320)
        Me.Buttarget.Name = "Buttarget"
        Me.Buttarget.Size = New System.Drawing.Size(25, 24)
        Me.Buttarget.TabIndex = 8
        Me.Buttarget.Values.ExtraText = ""
        Me.Buttarget.Values.Image = Nothing
        Me.Buttarget.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buttarget.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buttarget.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buttarget.Values.Text = ""
        '
        'TBtarget
        '
        Me.TBtarget.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBtarget.Location = New System.Drawing.Point(99, 320)
        Me.TBtarget.Margin = New System.Windows.Forms.Padding(2)
        Me.TBtarget.Name = "TBtarget"
        Me.TBtarget.Size = New System.Drawing.Size(251, 22)
        Me.TBtarget.TabIndex = 7
        '
        'TBname
        '
        Me.TBname.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBname.Location = New System.Drawing.Point(99, 241)
        Me.TBname.Margin = New System.Windows.Forms.Padding(2)
        Me.TBname.Name = "TBname"
        Me.TBname.Size = New System.Drawing.Size(251, 22)
        Me.TBname.TabIndex = 6
        '
        'TVct
        '
        Me.TVct.AllowDrop = True
        Me.TVct.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVct.FullRowSelect = True
        Me.TVct.HideSelection = False
        Me.TVct.Location = New System.Drawing.Point(6, 6)
        Me.TVct.Name = "TVct"
        Me.TVct.Size = New System.Drawing.Size(532, 230)
        Me.TVct.TabIndex = 0
        '
        'TPIO
        '
        Me.TPIO.Controls.Add(Me.ButIOAsmFilter)
        Me.TPIO.Controls.Add(Me.TBIOAsmFilter)
        Me.TPIO.Controls.Add(Me.CBIOAsmFilter)
        Me.TPIO.Controls.Add(Me.CBIOAsm)
        Me.TPIO.Controls.Add(Me.CBIOJt)
        Me.TPIO.Controls.Add(Me.ButRtExplr)
        Me.TPIO.Controls.Add(Me.CBIOHl)
        Me.TPIO.Location = New System.Drawing.Point(4, 28)
        Me.TPIO.Name = "TPIO"
        Me.TPIO.Padding = New System.Windows.Forms.Padding(3)
        Me.TPIO.Size = New System.Drawing.Size(546, 500)
        Me.TPIO.TabIndex = 4
        Me.TPIO.Text = "Icon Overlay "
        Me.TPIO.UseVisualStyleBackColor = True
        '
        'ButIOAsmFilter
        '
        Me.ContextHelper1.SetCommonText(Me.ButIOAsmFilter, ResourceKeys.CommonText.Accept)
        Me.ButIOAsmFilter.Location = New System.Drawing.Point(233, 95)
        Me.ButIOAsmFilter.Name = "ButIOAsmFilter"
        Me.ButIOAsmFilter.Size = New System.Drawing.Size(85, 25)
        Me.ButIOAsmFilter.TabIndex = 16
        Me.ButIOAsmFilter.Text = "Chấp nhận"
        Me.ButIOAsmFilter.Values.ExtraText = ""
        Me.ButIOAsmFilter.Values.Image = Nothing
        Me.ButIOAsmFilter.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButIOAsmFilter.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButIOAsmFilter.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButIOAsmFilter.Values.Text = "Chấp nhận"
        '
        'TBIOAsmFilter
        '
        Me.TBIOAsmFilter.Location = New System.Drawing.Point(27, 98)
        Me.TBIOAsmFilter.Name = "TBIOAsmFilter"
        Me.TBIOAsmFilter.Size = New System.Drawing.Size(200, 22)
        Me.TBIOAsmFilter.TabIndex = 15
        '
        'CBIOAsmFilter
        '
        Me.CBIOAsmFilter.Checked = False
        Me.CBIOAsmFilter.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBIOAsmFilter.Location = New System.Drawing.Point(27, 75)
        Me.CBIOAsmFilter.Name = "CBIOAsmFilter"
        Me.CBIOAsmFilter.Size = New System.Drawing.Size(416, 20)
        Me.CBIOAsmFilter.TabIndex = 14
        Me.CBIOAsmFilter.Text = "Chỉ hiện cho những kiểu tập tin sau ( phân biệt bằng dấu | , nhanh hơn )"
        Me.CBIOAsmFilter.Values.ExtraText = ""
        Me.CBIOAsmFilter.Values.Image = Nothing
        Me.CBIOAsmFilter.Values.Text = "Chỉ hiện cho những kiểu tập tin sau ( phân biệt bằng dấu | , nhanh hơn )"
        '
        'CBIOAsm
        '
        Me.CBIOAsm.Checked = False
        Me.CBIOAsm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBIOAsm.Location = New System.Drawing.Point(8, 52)
        Me.CBIOAsm.Name = "CBIOAsm"
        Me.CBIOAsm.Size = New System.Drawing.Size(313, 20)
        Me.CBIOAsm.TabIndex = 13
        Me.CBIOAsm.Text = "Hiện Icon overlay cho những tập tin là .NET assembly"
        Me.CBIOAsm.Values.ExtraText = ""
        Me.CBIOAsm.Values.Image = Nothing
        Me.CBIOAsm.Values.Text = "Hiện Icon overlay cho những tập tin là .NET assembly"
        '
        'CBIOJt
        '
        Me.CBIOJt.Checked = False
        Me.CBIOJt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBIOJt.Location = New System.Drawing.Point(8, 6)
        Me.CBIOJt.Name = "CBIOJt"
        Me.CBIOJt.Size = New System.Drawing.Size(190, 20)
        Me.CBIOJt.TabIndex = 9
        Me.CBIOJt.Text = "Hiện Icon overlay cho Junction"
        Me.CBIOJt.Values.ExtraText = ""
        Me.CBIOJt.Values.Image = Nothing
        Me.CBIOJt.Values.Text = "Hiện Icon overlay cho Junction"
        '
        'ButRtExplr
        '
        Me.ButRtExplr.Location = New System.Drawing.Point(8, 139)
        Me.ButRtExplr.Name = "ButRtExplr"
        Me.ButRtExplr.Size = New System.Drawing.Size(100, 24)
        Me.ButRtExplr.TabIndex = 12
        Me.ButRtExplr.Text = "Restart Explorer"
        Me.ButRtExplr.Values.ExtraText = ""
        Me.ButRtExplr.Values.Image = Nothing
        Me.ButRtExplr.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRtExplr.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRtExplr.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRtExplr.Values.Text = "Restart Explorer"
        '
        'CBIOHl
        '
        Me.CBIOHl.Checked = False
        Me.CBIOHl.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBIOHl.Location = New System.Drawing.Point(8, 29)
        Me.CBIOHl.Name = "CBIOHl"
        Me.CBIOHl.Size = New System.Drawing.Size(193, 20)
        Me.CBIOHl.TabIndex = 10
        Me.CBIOHl.Text = "Hiện Icon overlay cho HardLink"
        Me.CBIOHl.Values.ExtraText = ""
        Me.CBIOHl.Values.Image = Nothing
        Me.CBIOHl.Values.Text = "Hiện Icon overlay cho HardLink"
        '
        'TPCH
        '
        Me.TPCH.Controls.Add(Me.LbChCs)
        Me.TPCH.Controls.Add(Me.CBCH)
        Me.TPCH.Controls.Add(Me.CbBCs)
        Me.TPCH.Controls.Add(Me.NUDCSsize)
        Me.TPCH.Controls.Add(Me.LbCsSize)
        Me.TPCH.Location = New System.Drawing.Point(4, 28)
        Me.TPCH.Name = "TPCH"
        Me.TPCH.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCH.Size = New System.Drawing.Size(546, 500)
        Me.TPCH.TabIndex = 5
        Me.TPCH.Text = "Column Handler"
        Me.TPCH.UseVisualStyleBackColor = True
        '
        'LbChCs
        '
        Me.FormLayout1.SetArrangeGroup(Me.LbChCs, 3)
        Me.LbChCs.Location = New System.Drawing.Point(6, 42)
        Me.LbChCs.Name = "LbChCs"
        Me.LbChCs.Size = New System.Drawing.Size(192, 20)
        Me.LbChCs.TabIndex = 9
        Me.LbChCs.Text = "Tính Checksum của tập tin dùng :"
        Me.LbChCs.Values.ExtraText = ""
        Me.LbChCs.Values.Image = Nothing
        Me.LbChCs.Values.Text = "Tính Checksum của tập tin dùng :"
        '
        'CBCH
        '
        Me.CBCH.Checked = False
        Me.CBCH.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBCH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBCH.Location = New System.Drawing.Point(9, 6)
        Me.CBCH.Name = "CBCH"
        Me.CBCH.Size = New System.Drawing.Size(157, 20)
        Me.CBCH.TabIndex = 8
        Me.CBCH.Text = "WellaLor Column Handler"
        Me.CBCH.Values.ExtraText = ""
        Me.CBCH.Values.Image = Nothing
        Me.CBCH.Values.Text = "WellaLor Column Handler"
        '
        'CbBCs
        '
        Me.FormLayout1.SetArrangeGroup(Me.CbBCs, 3)
        Me.FormLayout1.SetArrangeGroupIndex(Me.CbBCs, 1)
        Me.CbBCs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBCs.DropDownWidth = 75
        Me.CbBCs.FormattingEnabled = False
        Me.CbBCs.ItemHeight = 15
        Me.CbBCs.Items.AddRange(New Object() {"Adler", "CRC", "MD5", "SHA1", "SHA256", "SHA384", "SHA512"})
        Me.CbBCs.Location = New System.Drawing.Point(204, 39)
        Me.CbBCs.Name = "CbBCs"
        Me.CbBCs.Size = New System.Drawing.Size(75, 23)
        Me.CbBCs.TabIndex = 5
        '
        'NUDCSsize
        '
        Me.FormLayout1.SetArrangeGroup(Me.NUDCSsize, 4)
        Me.FormLayout1.SetArrangeGroupIndex(Me.NUDCSsize, 1)
        Me.NUDCSsize.Location = New System.Drawing.Point(286, 68)
        Me.NUDCSsize.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCSsize.Name = "NUDCSsize"
        Me.NUDCSsize.Size = New System.Drawing.Size(50, 20)
        Me.NUDCSsize.TabIndex = 4
        Me.NUDCSsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbCsSize
        '
        Me.FormLayout1.SetArrangeGroup(Me.LbCsSize, 4)
        Me.LbCsSize.Location = New System.Drawing.Point(6, 68)
        Me.LbCsSize.Name = "LbCsSize"
        Me.LbCsSize.Size = New System.Drawing.Size(274, 20)
        Me.LbCsSize.TabIndex = 3
        Me.LbCsSize.Text = "Không tính Checksum nếu tập tin lớn hơn ( MB )"
        Me.LbCsSize.Values.ExtraText = ""
        Me.LbCsSize.Values.Image = Nothing
        Me.LbCsSize.Values.Text = "Không tính Checksum nếu tập tin lớn hơn ( MB )"
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(554, 532)
        Me.Controls.Add(Me.TC)
        Me.MinimumSize = New System.Drawing.Size(570, 568)
        Me.Name = "MainForm"
        Me.Text = "WellaLor Shell Extension"
        Me.TC.ResumeLayout(False)
        Me.TPSE.ResumeLayout(False)
        Me.TPSE.PerformLayout()
        Me.TPCM.ResumeLayout(False)
        Me.TPCM.PerformLayout()
        Me.GBfm.ResumeLayout(False)
        Me.GBfm.PerformLayout()
        CType(Me.NUDfm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBmenu.ResumeLayout(False)
        Me.TPCtM.ResumeLayout(False)
        Me.TPCtM.PerformLayout()
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.TPIO.ResumeLayout(False)
        Me.TPIO.PerformLayout()
        Me.TPCH.ResumeLayout(False)
        Me.TPCH.PerformLayout()
        CType(Me.NUDCSsize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FormLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private WithEvents CBIOAsmFilter As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBIOAsmFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TC As RibbonTabControl
    Private WithEvents TPCM As System.Windows.Forms.TabPage
    Private WithEvents Butlang As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBlang As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Lblang As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents GBfm As System.Windows.Forms.GroupBox
    Private WithEvents Lbfm As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TPCtM As System.Windows.Forms.TabPage
    Private WithEvents TVct As System.Windows.Forms.TreeView
    Private WithEvents Buttarget As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBtarget As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBname As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents NUDfm As System.Windows.Forms.NumericUpDown
    Private WithEvents Butfm As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBtype As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents GBmenu As System.Windows.Forms.GroupBox
    Private WithEvents TV As System.Windows.Forms.TreeView
    Private WithEvents CBIOJt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBse As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Butstartin As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBstartin As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CbBwinstyle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TBparam As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents Butadd1 As System.Windows.Forms.ToolStripButton
    Private WithEvents Butadd2 As System.Windows.Forms.ToolStripButton
    Private WithEvents Butmenuok As System.Windows.Forms.ToolStripButton
    Private WithEvents Butdel As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents Buthelp As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents Butcmok As System.Windows.Forms.ToolStripButton
    Private WithEvents CbBpri As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBIOHl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ButRtExplr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDCSsize As System.Windows.Forms.NumericUpDown
    Private WithEvents LbCsSize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBdesc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butup As System.Windows.Forms.ToolStripButton
    Private WithEvents Butdown As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ButAddTpl As System.Windows.Forms.ToolStripButton
    Private WithEvents CbBCs As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBIOAsm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TPSE As System.Windows.Forms.TabPage
    Private WithEvents TPIO As System.Windows.Forms.TabPage
    Private WithEvents TPCH As System.Windows.Forms.TabPage
    Private WithEvents CBCmLnk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBCM As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBCH As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LbChCs As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ButIOAsmFilter As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBShowDesc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBOwnerDraw As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ButWizard As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBShowIcon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents FormLayout1 As GroupArranger
    Private WithEvents ContextHelper1 As MineLor.CommonTextProvider
    Private WithEvents LBct As System.Windows.Forms.Label
End Class
