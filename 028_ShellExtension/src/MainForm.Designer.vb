<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TC = New RibbonTabControl()
        Me.TPSE = New System.Windows.Forms.TabPage()
        Me.CBse = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TPCM = New System.Windows.Forms.TabPage()
        Me.TCCM = New RibbonTabControl()
        Me.TPCMGeneral = New System.Windows.Forms.TabPage()
        Me.KHGCMCustomizationMode = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.CBCMCustomOnRoot = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RBCMAdvanced = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBCMSimple = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.CBCM = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBShowIcon = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBCmLnk = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBShowDesc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBOwnerDraw = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TPCMSimple = New System.Windows.Forms.TabPage()
        Me.simpleMenuEditor = New MenuEditorControl()
        Me.TPCMAdvanced = New System.Windows.Forms.TabPage()
        Me.advancedMenuEditor = New MenuEditorControl()
        Me.TPIO = New System.Windows.Forms.TabPage()
        Me.ButIOAsmFilter = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBIOAsmFilter = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBIOAsmFilter = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBIOAsm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBIOJt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.ButRtExplr = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBIOHl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TPCH = New System.Windows.Forms.TabPage()
        Me.LCHVistaDontSupport = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.LbChCs = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.CBCH = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CbBCs = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.NUDCSsize = New System.Windows.Forms.NumericUpDown()
        Me.LbCsSize = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.OFD = New System.Windows.Forms.OpenFileDialog()
        Me.StatusBar = New MineLor.CommonTextProvider()
        Me.MenuCommands = New GroupArranger()
        Me.TC.SuspendLayout()
        Me.TPSE.SuspendLayout()
        Me.TPCM.SuspendLayout()
        Me.TCCM.SuspendLayout()
        Me.TPCMGeneral.SuspendLayout()
        CType(Me.KHGCMCustomizationMode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KHGCMCustomizationMode.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KHGCMCustomizationMode.Panel.SuspendLayout()
        Me.KHGCMCustomizationMode.SuspendLayout()
        Me.TPCMSimple.SuspendLayout()
        Me.TPCMAdvanced.SuspendLayout()
        Me.TPIO.SuspendLayout()
        Me.TPCH.SuspendLayout()
        CType(Me.CbBCs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCSsize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPSE)
        Me.TC.Controls.Add(Me.TPCM)
        Me.TC.Controls.Add(Me.TPIO)
        Me.TC.Controls.Add(Me.TPCH)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(634, 532)
        Me.TC.TabIndex = 0
        '
        'TPSE
        '
        Me.TPSE.Controls.Add(Me.CBse)
        Me.TPSE.Location = New System.Drawing.Point(4, 25)
        Me.TPSE.Name = "TPSE"
        Me.TPSE.Size = New System.Drawing.Size(626, 503)
        Me.TPSE.TabIndex = 3
        Me.TPSE.Text = "Shell Extension"
        '
        'CBse
        '
        Me.CBse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBse.Location = New System.Drawing.Point(5, 3)
        Me.CBse.Name = "CBse"
        Me.CBse.Size = New System.Drawing.Size(149, 22)
        Me.CBse.TabIndex = 8
        Me.CBse.Text = "WellaLor Shell Extension"
        Me.CBse.Values.ExtraText = ""
        Me.CBse.Values.Image = Nothing
        Me.CBse.Values.Text = "WellaLor Shell Extension"
        '
        'TPCM
        '
        Me.TPCM.Controls.Add(Me.TCCM)
        Me.TPCM.Location = New System.Drawing.Point(4, 25)
        Me.TPCM.Name = "TPCM"
        Me.TPCM.Size = New System.Drawing.Size(626, 503)
        Me.TPCM.TabIndex = 0
        Me.TPCM.Text = "Context Menu"
        '
        'TCCM
        '
        Me.TCCM.Controls.Add(Me.TPCMGeneral)
        Me.TCCM.Controls.Add(Me.TPCMSimple)
        Me.TCCM.Controls.Add(Me.TPCMAdvanced)
        Me.TCCM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TCCM.Location = New System.Drawing.Point(0, 0)
        Me.TCCM.Name = "TCCM"
        Me.TCCM.SelectedIndex = 0
        Me.TCCM.Size = New System.Drawing.Size(626, 503)
        Me.TCCM.TabIndex = 12
        '
        'TPCMGeneral
        '
        Me.StatusBar.SetCommonText(Me.TPCMGeneral, CType(27, MineLor.CommonText))
        Me.TPCMGeneral.Controls.Add(Me.KHGCMCustomizationMode)
        Me.TPCMGeneral.Controls.Add(Me.CBCM)
        Me.TPCMGeneral.Controls.Add(Me.CBShowIcon)
        Me.TPCMGeneral.Controls.Add(Me.CBCmLnk)
        Me.TPCMGeneral.Controls.Add(Me.CBShowDesc)
        Me.TPCMGeneral.Controls.Add(Me.CBOwnerDraw)
        Me.TPCMGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TPCMGeneral.Name = "TPCMGeneral"
        Me.TPCMGeneral.Size = New System.Drawing.Size(618, 474)
        Me.TPCMGeneral.TabIndex = 0
        Me.TPCMGeneral.Text = "Chung"
        '
        'KHGCMCustomizationMode
        '
        Me.KHGCMCustomizationMode.AutoSize = True
        Me.StatusBar.SetCommonText(Me.KHGCMCustomizationMode, CType(43, MineLor.CommonText))
        Me.StatusBar.SetShowText(Me.KHGCMCustomizationMode, False)
        Me.KHGCMCustomizationMode.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KHGCMCustomizationMode.HeaderVisibleSecondary = False
        Me.KHGCMCustomizationMode.Location = New System.Drawing.Point(3, 148)
        Me.KHGCMCustomizationMode.Name = "KHGCMCustomizationMode"
        '
        'KHGCMCustomizationMode.Panel
        '
        Me.KHGCMCustomizationMode.Panel.Controls.Add(Me.CBCMCustomOnRoot)
        Me.KHGCMCustomizationMode.Panel.Controls.Add(Me.RBCMAdvanced)
        Me.KHGCMCustomizationMode.Panel.Controls.Add(Me.RBCMSimple)
        Me.KHGCMCustomizationMode.Size = New System.Drawing.Size(566, 104)
        Me.KHGCMCustomizationMode.TabIndex = 12
        Me.KHGCMCustomizationMode.Text = "Chọn cách mà bạn thay đổi các menu"
        Me.KHGCMCustomizationMode.ValuesPrimary.Description = ""
        Me.KHGCMCustomizationMode.ValuesPrimary.Heading = "Chọn cách mà bạn thay đổi các menu"
        Me.KHGCMCustomizationMode.ValuesPrimary.Image = Nothing
        Me.KHGCMCustomizationMode.ValuesSecondary.Description = ""
        Me.KHGCMCustomizationMode.ValuesSecondary.Heading = "Description"
        Me.KHGCMCustomizationMode.ValuesSecondary.Image = Nothing
        '
        'CBCMCustomOnRoot
        '
        Me.CBCMCustomOnRoot.Location = New System.Drawing.Point(18, 29)
        Me.CBCMCustomOnRoot.Name = "CBCMCustomOnRoot"
        Me.CBCMCustomOnRoot.Size = New System.Drawing.Size(281, 22)
        Me.CBCMCustomOnRoot.TabIndex = 2
        Me.CBCMCustomOnRoot.Text = "Hiện các menu tùy ý này trên menu ngoài cùng"
        Me.CBCMCustomOnRoot.Values.ExtraText = ""
        Me.CBCMCustomOnRoot.Values.Image = Nothing
        Me.CBCMCustomOnRoot.Values.Text = "Hiện các menu tùy ý này trên menu ngoài cùng"
        '
        'RBCMAdvanced
        '
        Me.RBCMAdvanced.Location = New System.Drawing.Point(3, 55)
        Me.RBCMAdvanced.Name = "RBCMAdvanced"
        Me.RBCMAdvanced.Size = New System.Drawing.Size(560, 22)
        Me.RBCMAdvanced.TabIndex = 1
        Me.RBCMAdvanced.Text = "Chuyên sâu . Bạn có thể thay đổi vị trí các menu của chương trình , thêm menu tùy ý" &
    " dô chỗ bất kỳ"
        Me.RBCMAdvanced.Values.ExtraText = ""
        Me.RBCMAdvanced.Values.Image = Nothing
        Me.RBCMAdvanced.Values.Text = "Chuyên sâu . Bạn có thể thay đổi vị trí các menu của chương trình , thêm menu tùy ý" &
    " dô chỗ bất kỳ"
        '
        'RBCMSimple
        '
        Me.RBCMSimple.Location = New System.Drawing.Point(3, 3)
        Me.RBCMSimple.Name = "RBCMSimple"
        Me.RBCMSimple.Size = New System.Drawing.Size(443, 22)
        Me.RBCMSimple.TabIndex = 0
        Me.RBCMSimple.Text = "Đơn giản . Bạn có thể bỏ các menu của chương trình và thêm các menu tùy ý"
        Me.RBCMSimple.Values.ExtraText = ""
        Me.RBCMSimple.Values.Image = Nothing
        Me.RBCMSimple.Values.Text = "Đơn giản . Bạn có thể bỏ các menu của chương trình và thêm các menu tùy ý"
        '
        'CBCM
        '
        Me.CBCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBCM.Location = New System.Drawing.Point(3, 3)
        Me.CBCM.Name = "CBCM"
        Me.CBCM.Size = New System.Drawing.Size(145, 22)
        Me.CBCM.TabIndex = 7
        Me.CBCM.Text = "WellaLor Context Menu"
        Me.CBCM.Values.ExtraText = ""
        Me.CBCM.Values.Image = Nothing
        Me.CBCM.Values.Text = "WellaLor Context Menu"
        '
        'CBShowIcon
        '
        Me.CBShowIcon.Location = New System.Drawing.Point(3, 84)
        Me.CBShowIcon.Name = "CBShowIcon"
        Me.CBShowIcon.Size = New System.Drawing.Size(112, 22)
        Me.CBShowIcon.TabIndex = 11
        Me.CBShowIcon.Text = "Hiện biểu tượng"
        Me.CBShowIcon.Values.ExtraText = ""
        Me.CBShowIcon.Values.Image = Nothing
        Me.CBShowIcon.Values.Text = "Hiện biểu tượng"
        '
        'CBCmLnk
        '
        Me.CBCmLnk.Location = New System.Drawing.Point(3, 38)
        Me.CBCmLnk.Name = "CBCmLnk"
        Me.CBCmLnk.Size = New System.Drawing.Size(282, 22)
        Me.CBCmLnk.TabIndex = 8
        Me.CBCmLnk.Text = "Hiện Context menu cho tập tin .LNK ( shortcut )"
        Me.CBCmLnk.Values.ExtraText = ""
        Me.CBCmLnk.Values.Image = Nothing
        Me.CBCmLnk.Values.Text = "Hiện Context menu cho tập tin .LNK ( shortcut )"
        '
        'CBShowDesc
        '
        Me.CBShowDesc.Location = New System.Drawing.Point(3, 107)
        Me.CBShowDesc.Name = "CBShowDesc"
        Me.CBShowDesc.Size = New System.Drawing.Size(128, 22)
        Me.CBShowDesc.TabIndex = 10
        Me.CBShowDesc.Text = "Hiện menu miêu tả"
        Me.CBShowDesc.Values.ExtraText = ""
        Me.CBShowDesc.Values.Image = Nothing
        Me.CBShowDesc.Values.Text = "Hiện menu miêu tả"
        '
        'CBOwnerDraw
        '
        Me.CBOwnerDraw.Location = New System.Drawing.Point(3, 61)
        Me.CBOwnerDraw.Name = "CBOwnerDraw"
        Me.CBOwnerDraw.Size = New System.Drawing.Size(346, 22)
        Me.CBOwnerDraw.TabIndex = 9
        Me.CBOwnerDraw.Text = "Menu được vẽ bởi chương trình ( thay vì bởi hệ điều hành )"
        Me.CBOwnerDraw.Values.ExtraText = ""
        Me.CBOwnerDraw.Values.Image = Nothing
        Me.CBOwnerDraw.Values.Text = "Menu được vẽ bởi chương trình ( thay vì bởi hệ điều hành )"
        '
        'TPCMSimple
        '
        Me.StatusBar.SetCommonText(Me.TPCMSimple, CType(64, MineLor.CommonText))
        Me.TPCMSimple.Controls.Add(Me.simpleMenuEditor)
        Me.TPCMSimple.Location = New System.Drawing.Point(4, 25)
        Me.TPCMSimple.Name = "TPCMSimple"
        Me.TPCMSimple.Size = New System.Drawing.Size(618, 474)
        Me.TPCMSimple.TabIndex = 5
        Me.TPCMSimple.Text = "Đơn giản"
        '
        'simpleMenuEditor
        '
        Me.simpleMenuEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.simpleMenuEditor.Location = New System.Drawing.Point(0, 0)
        Me.simpleMenuEditor.Name = "MESimple"
        Me.simpleMenuEditor.Size = New System.Drawing.Size(618, 474)
        Me.simpleMenuEditor.TabIndex = 0
        '
        'TPCMAdvanced
        '
        Me.StatusBar.SetCommonText(Me.TPCMAdvanced, CType(2, MineLor.CommonText))
        Me.TPCMAdvanced.Controls.Add(Me.advancedMenuEditor)
        Me.TPCMAdvanced.Location = New System.Drawing.Point(4, 25)
        Me.TPCMAdvanced.Name = "TPCMAdvanced"
        Me.TPCMAdvanced.Size = New System.Drawing.Size(618, 474)
        Me.TPCMAdvanced.TabIndex = 3
        Me.TPCMAdvanced.Text = "Chuyên sâu"
        '
        'advancedMenuEditor
        '
        Me.advancedMenuEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.advancedMenuEditor.IsRootMenu = True
        Me.advancedMenuEditor.Location = New System.Drawing.Point(0, 0)
        Me.advancedMenuEditor.Name = "MEAdvanced"
        Me.advancedMenuEditor.Size = New System.Drawing.Size(618, 474)
        Me.advancedMenuEditor.TabIndex = 1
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
        Me.TPIO.Location = New System.Drawing.Point(4, 25)
        Me.TPIO.Name = "TPIO"
        Me.TPIO.Size = New System.Drawing.Size(626, 503)
        Me.TPIO.TabIndex = 4
        Me.TPIO.Text = "Icon Overlay "
        '
        'ButIOAsmFilter
        '
        Me.StatusBar.SetCommonText(Me.ButIOAsmFilter, CType(4, MineLor.CommonText))
        Me.ButIOAsmFilter.Location = New System.Drawing.Point(233, 95)
        Me.ButIOAsmFilter.Name = "ButIOAsmFilter"
        Me.ButIOAsmFilter.Size = New System.Drawing.Size(100, 25)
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
        Me.TBIOAsmFilter.Size = New System.Drawing.Size(200, 20)
        Me.TBIOAsmFilter.TabIndex = 15
        '
        'CBIOAsmFilter
        '
        Me.CBIOAsmFilter.Location = New System.Drawing.Point(24, 72)
        Me.CBIOAsmFilter.Name = "CBIOAsmFilter"
        Me.CBIOAsmFilter.Size = New System.Drawing.Size(416, 22)
        Me.CBIOAsmFilter.TabIndex = 14
        Me.CBIOAsmFilter.Text = "Chỉ hiện cho những kiểu tập tin sau ( phân biệt bằng dấu | , nhanh hơn )"
        Me.CBIOAsmFilter.Values.ExtraText = ""
        Me.CBIOAsmFilter.Values.Image = Nothing
        Me.CBIOAsmFilter.Values.Text = "Chỉ hiện cho những kiểu tập tin sau ( phân biệt bằng dấu | , nhanh hơn )"
        '
        'CBIOAsm
        '
        Me.CBIOAsm.Location = New System.Drawing.Point(5, 49)
        Me.CBIOAsm.Name = "CBIOAsm"
        Me.CBIOAsm.Size = New System.Drawing.Size(313, 22)
        Me.CBIOAsm.TabIndex = 13
        Me.CBIOAsm.Text = "Hiện Icon overlay cho những tập tin là .NET assembly"
        Me.CBIOAsm.Values.ExtraText = ""
        Me.CBIOAsm.Values.Image = Nothing
        Me.CBIOAsm.Values.Text = "Hiện Icon overlay cho những tập tin là .NET assembly"
        '
        'CBIOJt
        '
        Me.CBIOJt.Location = New System.Drawing.Point(5, 3)
        Me.CBIOJt.Name = "CBIOJt"
        Me.CBIOJt.Size = New System.Drawing.Size(190, 22)
        Me.CBIOJt.TabIndex = 9
        Me.CBIOJt.Text = "Hiện Icon overlay cho Junction"
        Me.CBIOJt.Values.ExtraText = ""
        Me.CBIOJt.Values.Image = Nothing
        Me.CBIOJt.Values.Text = "Hiện Icon overlay cho Junction"
        '
        'ButRtExplr
        '
        Me.StatusBar.SetCommonText(Me.ButRtExplr, CType(55, MineLor.CommonText))
        Me.StatusBar.SetShowText(Me.ButRtExplr, False)
        Me.ButRtExplr.Location = New System.Drawing.Point(8, 139)
        Me.ButRtExplr.Name = "ButRtExplr"
        Me.ButRtExplr.Size = New System.Drawing.Size(150, 24)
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
        Me.CBIOHl.Location = New System.Drawing.Point(5, 26)
        Me.CBIOHl.Name = "CBIOHl"
        Me.CBIOHl.Size = New System.Drawing.Size(193, 22)
        Me.CBIOHl.TabIndex = 10
        Me.CBIOHl.Text = "Hiện Icon overlay cho HardLink"
        Me.CBIOHl.Values.ExtraText = ""
        Me.CBIOHl.Values.Image = Nothing
        Me.CBIOHl.Values.Text = "Hiện Icon overlay cho HardLink"
        '
        'TPCH
        '
        Me.TPCH.Controls.Add(Me.LCHVistaDontSupport)
        Me.TPCH.Controls.Add(Me.LbChCs)
        Me.TPCH.Controls.Add(Me.CBCH)
        Me.TPCH.Controls.Add(Me.CbBCs)
        Me.TPCH.Controls.Add(Me.NUDCSsize)
        Me.TPCH.Controls.Add(Me.LbCsSize)
        Me.TPCH.Location = New System.Drawing.Point(4, 25)
        Me.TPCH.Name = "TPCH"
        Me.TPCH.Size = New System.Drawing.Size(626, 503)
        Me.TPCH.TabIndex = 5
        Me.TPCH.Text = "Column Handler"
        '
        'LCHVistaDontSupport
        '
        Me.StatusBar.SetCommonText(Me.LCHVistaDontSupport, CType(34, MineLor.CommonText))
        Me.StatusBar.SetShowText(Me.LCHVistaDontSupport, False)
        Me.LCHVistaDontSupport.Location = New System.Drawing.Point(5, 3)
        Me.LCHVistaDontSupport.Name = "LCHVistaDontSupport"
        Me.LCHVistaDontSupport.Size = New System.Drawing.Size(254, 22)
        Me.LCHVistaDontSupport.TabIndex = 10
        Me.LCHVistaDontSupport.Text = "Không còn được hỗ trợ trong Windows Vista"
        Me.LCHVistaDontSupport.Values.ExtraText = ""
        Me.LCHVistaDontSupport.Values.Image = Nothing
        Me.LCHVistaDontSupport.Values.Text = "Không còn được hỗ trợ trong Windows Vista"
        '
        'LbChCs
        '
        Me.MenuCommands.SetArrangeGroup(Me.LbChCs, 3)
        Me.LbChCs.Location = New System.Drawing.Point(3, 64)
        Me.LbChCs.Name = "LbChCs"
        Me.LbChCs.Size = New System.Drawing.Size(192, 22)
        Me.LbChCs.TabIndex = 9
        Me.LbChCs.Text = "Tính Checksum của tập tin dùng :"
        Me.LbChCs.Values.ExtraText = ""
        Me.LbChCs.Values.Image = Nothing
        Me.LbChCs.Values.Text = "Tính Checksum của tập tin dùng :"
        '
        'CBCH
        '
        Me.CBCH.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBCH.Location = New System.Drawing.Point(5, 38)
        Me.CBCH.Name = "CBCH"
        Me.CBCH.Size = New System.Drawing.Size(157, 22)
        Me.CBCH.TabIndex = 8
        Me.CBCH.Text = "WellaLor Column Handler"
        Me.CBCH.Values.ExtraText = ""
        Me.CBCH.Values.Image = Nothing
        Me.CBCH.Values.Text = "WellaLor Column Handler"
        '
        'CbBCs
        '
        Me.MenuCommands.SetArrangeGroup(Me.CbBCs, 3)
        Me.MenuCommands.SetArrangeGroupIndex(Me.CbBCs, 1)
        Me.CbBCs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBCs.DropDownWidth = 75
        Me.CbBCs.FormattingEnabled = False
        Me.CbBCs.Items.AddRange(New Object() {"Adler", "CRC", "MD5", "SHA1", "SHA256", "SHA384", "SHA512"})
        Me.CbBCs.Location = New System.Drawing.Point(204, 64)
        Me.CbBCs.Name = "CbBCs"
        Me.CbBCs.Size = New System.Drawing.Size(75, 21)
        Me.CbBCs.TabIndex = 5
        '
        'NUDCSsize
        '
        Me.MenuCommands.SetArrangeGroup(Me.NUDCSsize, 4)
        Me.MenuCommands.SetArrangeGroupIndex(Me.NUDCSsize, 1)
        Me.NUDCSsize.Location = New System.Drawing.Point(286, 93)
        Me.NUDCSsize.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.NUDCSsize.Name = "NUDCSsize"
        Me.NUDCSsize.Size = New System.Drawing.Size(50, 20)
        Me.NUDCSsize.TabIndex = 4
        Me.NUDCSsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LbCsSize
        '
        Me.MenuCommands.SetArrangeGroup(Me.LbCsSize, 4)
        Me.LbCsSize.Location = New System.Drawing.Point(3, 90)
        Me.LbCsSize.Name = "LbCsSize"
        Me.LbCsSize.Size = New System.Drawing.Size(274, 22)
        Me.LbCsSize.TabIndex = 3
        Me.LbCsSize.Text = "Không tính Checksum nếu tập tin lớn hơn ( MB )"
        Me.LbCsSize.Values.ExtraText = ""
        Me.LbCsSize.Values.Image = Nothing
        Me.LbCsSize.Values.Text = "Không tính Checksum nếu tập tin lớn hơn ( MB )"
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 532)
        Me.Controls.Add(Me.TC)
        Me.FormSettings.RememberLocation = True
        Me.FormSettings.RememberSize = True
        Me.FormSettings.RememberState = True
        Me.FormSettings.RememberTab = True
        Me.FormSettings.RememberColumns = True
        Me.FormSettings.RememberSplitter = True
        Me.MinimumSize = New System.Drawing.Size(650, 568)
        Me.Name = "MainForm"
        Me.Text = "Shell Extension"
        Me.TC.ResumeLayout(False)
        Me.TPSE.ResumeLayout(False)
        Me.TPSE.PerformLayout()
        Me.TPCM.ResumeLayout(False)
        Me.TCCM.ResumeLayout(False)
        Me.TPCMGeneral.ResumeLayout(False)
        Me.TPCMGeneral.PerformLayout()
        CType(Me.KHGCMCustomizationMode.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCMCustomizationMode.Panel.ResumeLayout(False)
        Me.KHGCMCustomizationMode.Panel.PerformLayout()
        CType(Me.KHGCMCustomizationMode, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KHGCMCustomizationMode.ResumeLayout(False)
        Me.TPCMSimple.ResumeLayout(False)
        Me.TPCMAdvanced.ResumeLayout(False)
        Me.TPIO.ResumeLayout(False)
        Me.TPIO.PerformLayout()
        Me.TPCH.ResumeLayout(False)
        Me.TPCH.PerformLayout()
        CType(Me.CbBCs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCSsize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents CBIOAsmFilter As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBIOAsmFilter As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TC As RibbonTabControl
    Private WithEvents TPCM As System.Windows.Forms.TabPage
    Private WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Private WithEvents CBIOJt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBse As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBIOHl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ButRtExplr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDCSsize As System.Windows.Forms.NumericUpDown
    Private WithEvents LbCsSize As ComponentFactory.Krypton.Toolkit.KryptonLabel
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
    Private WithEvents CBShowIcon As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents StatusBar As MineLor.CommonTextProvider
    Private WithEvents MenuCommands As GroupArranger
    Private WithEvents TPCMGeneral As System.Windows.Forms.TabPage
    Private WithEvents TCCM As RibbonTabControl
    Private WithEvents KHGCMCustomizationMode As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents RBCMAdvanced As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBCMSimple As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TPCMAdvanced As System.Windows.Forms.TabPage
    Private WithEvents TPCMSimple As System.Windows.Forms.TabPage
    Private WithEvents LCHVistaDontSupport As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBCMCustomOnRoot As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents simpleMenuEditor As MenuEditorControl
    Private WithEvents advancedMenuEditor As MenuEditorControl

End Class
