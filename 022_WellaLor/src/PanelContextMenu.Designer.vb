<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelContextMenu
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelContextMenu))
        Me.ButSendTo = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CBhrav = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBcmlp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBcmhp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBniow = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBrsmn = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBcmn = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBecm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBmt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBct = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBst = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnvcm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBcmdhere = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnmmcv = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.LLbsendtoreset = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.LLBrepaircm = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.CBnpmd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBnprb = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Lbnp = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.GBowrp = New System.Windows.Forms.GroupBox()
        Me.Butowrpdel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LVowrp = New CheckedListView()
        Me.ColName = New System.Windows.Forms.ColumnHeader()
        Me.ILinvisible = New System.Windows.Forms.ImageList(Me.components)
        Me.Butowrp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBowrp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LBowrp = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Butowsl = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBowadd = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Butowadd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Butowdel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LVow = New CheckedListView()
        Me.ColTitleOW = New System.Windows.Forms.ColumnHeader()
        Me.ColCmdOW = New System.Windows.Forms.ColumnHeader()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ButNewTmpl = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButNewGoto = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButNewData = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBNewData = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButNewChange = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CbBNewType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TBnew = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButNewAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ButNewDel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LVnew = New CheckedListView()
        Me.ColNewExt = New System.Windows.Forms.ColumnHeader()
        Me.ColNewDescriptor = New System.Windows.Forms.ColumnHeader()
        Me.ColNewType = New System.Windows.Forms.ColumnHeader()
        Me.ColNewData = New System.Windows.Forms.ColumnHeader()
        Me.ILnew = New System.Windows.Forms.ImageList(Me.components)
        Me.KBT_HT = New BannerControl()
        Me.ButGnr = New System.Windows.Forms.TabPage()
        Me.GBowrpa = New ContentPanel2()
        Me.LbNewAdd = New System.Windows.Forms.Label()
        Me.TC = New MainTabControl()
        Me.ButOW = New System.Windows.Forms.TabPage()
        Me.ButNew = New System.Windows.Forms.TabPage()
        Me.LbNew = New System.Windows.Forms.Label()
        Me.GBowrp.SuspendLayout()
        Me.ButGnr.SuspendLayout()
        CType(Me.TC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC.SuspendLayout()
        Me.ButOW.SuspendLayout()
        Me.ButNew.SuspendLayout()
        Me.SuspendLayout()
        '
        'ButSendTo
        '
        Me.KBT_HT.SetDecoration(Me.ButSendTo, 2)
        Me.KBT_HT.SetDecorationFlags(Me.ButSendTo, 1)
        Me.KBT_HT.SetToolTip(Me.ButSendTo, ResourceKeys.CommonText.OpenFolder)
        Me.KBT_HT.SetToolTipEnabled(Me.ButSendTo, False)
        Me.ButSendTo.Location = New System.Drawing.Point(150, 78)
        Me.ButSendTo.Name = "ButSendTo"
        Me.ButSendTo.Size = New System.Drawing.Size(24, 24)
        Me.ButSendTo.TabIndex = 83
        Me.ButSendTo.Values.ExtraText = ""
        Me.ButSendTo.Values.Image = Nothing
        Me.ButSendTo.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSendTo.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSendTo.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSendTo.Values.Text = ""
        '
        'CBhrav
        '
        Me.CBhrav.Checked = False
        Me.CBhrav.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBhrav.Location = New System.Drawing.Point(6, 209)
        Me.CBhrav.Name = "CBhrav"
        Me.CBhrav.Size = New System.Drawing.Size(181, 20)
        Me.CBhrav.TabIndex = 79
        Me.CBhrav.Tag = "0121"
        Me.CBhrav.Text = "Không hiện menu ""Run as"" #"
        Me.CBhrav.Values.ExtraText = ""
        Me.CBhrav.Values.Image = Nothing
        Me.CBhrav.Values.Text = "Không hiện menu ""Run as"" #"
        '
        'CBcmlp
        '
        Me.CBcmlp.Checked = False
        Me.CBcmlp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcmlp.Location = New System.Drawing.Point(6, 334)
        Me.CBcmlp.Name = "CBcmlp"
        Me.CBcmlp.Size = New System.Drawing.Size(280, 20)
        Me.CBcmlp.TabIndex = 77
        Me.CBcmlp.Tag = "0111"
        Me.CBcmlp.Text = "Thêm menu ""Start Low Priority"" cho tập tin EXE"
        Me.CBcmlp.Values.ExtraText = ""
        Me.CBcmlp.Values.Image = Nothing
        Me.CBcmlp.Values.Text = "Thêm menu ""Start Low Priority"" cho tập tin EXE"
        '
        'CBcmhp
        '
        Me.CBcmhp.Checked = False
        Me.CBcmhp.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcmhp.Location = New System.Drawing.Point(6, 309)
        Me.CBcmhp.Name = "CBcmhp"
        Me.CBcmhp.Size = New System.Drawing.Size(284, 20)
        Me.CBcmhp.TabIndex = 76
        Me.CBcmhp.Tag = "0111"
        Me.CBcmhp.Text = "Thêm menu ""Start High Priority"" cho tập tin EXE"
        Me.CBcmhp.Values.ExtraText = ""
        Me.CBcmhp.Values.Image = Nothing
        Me.CBcmhp.Values.Text = "Thêm menu ""Start High Priority"" cho tập tin EXE"
        '
        'CBniow
        '
        Me.CBniow.Checked = False
        Me.CBniow.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBniow.Location = New System.Drawing.Point(6, 259)
        Me.CBniow.Name = "CBniow"
        Me.CBniow.Size = New System.Drawing.Size(414, 20)
        Me.CBniow.TabIndex = 74
        Me.CBniow.Tag = "0111"
        Me.CBniow.Text = "Không nhắc tìm trên Web chương trình để mở loại tập tin chưa đăng ký"
        Me.CBniow.Values.ExtraText = ""
        Me.CBniow.Values.Image = Nothing
        Me.CBniow.Values.Text = "Không nhắc tìm trên Web chương trình để mở loại tập tin chưa đăng ký"
        '
        'CBrsmn
        '
        Me.CBrsmn.Checked = False
        Me.CBrsmn.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBrsmn.Location = New System.Drawing.Point(6, 284)
        Me.CBrsmn.Name = "CBrsmn"
        Me.CBrsmn.Size = New System.Drawing.Size(395, 20)
        Me.CBrsmn.TabIndex = 72
        Me.CBrsmn.Tag = "0111"
        Me.CBrsmn.Text = "Thêm menu 'Register / UnRegister Server' cho tập tin DLL , OCX , AX"
        Me.CBrsmn.Values.ExtraText = ""
        Me.CBrsmn.Values.Image = Nothing
        Me.CBrsmn.Values.Text = "Thêm menu 'Register / UnRegister Server' cho tập tin DLL , OCX , AX"
        '
        'CBcmn
        '
        Me.CBcmn.Checked = False
        Me.CBcmn.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcmn.Location = New System.Drawing.Point(6, 234)
        Me.CBcmn.Name = "CBcmn"
        Me.CBcmn.Size = New System.Drawing.Size(121, 20)
        Me.CBcmn.TabIndex = 71
        Me.CBcmn.Tag = "0111"
        Me.CBcmn.Text = "Hiện menu ""New"""
        Me.CBcmn.Values.ExtraText = ""
        Me.CBcmn.Values.Image = Nothing
        Me.CBcmn.Values.Text = "Hiện menu ""New"""
        '
        'CBecm
        '
        Me.CBecm.Checked = False
        Me.CBecm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBecm.Location = New System.Drawing.Point(6, 184)
        Me.CBecm.Name = "CBecm"
        Me.CBecm.Size = New System.Drawing.Size(201, 20)
        Me.CBecm.TabIndex = 70
        Me.CBecm.Tag = "0121"
        Me.CBecm.Text = "Hiện menu ""Mã hóa / Giải mã"" #"
        Me.CBecm.Values.ExtraText = ""
        Me.CBecm.Values.Image = Nothing
        Me.CBecm.Values.Text = "Hiện menu ""Mã hóa / Giải mã"" #"
        '
        'CBmt
        '
        Me.CBmt.Checked = False
        Me.CBmt.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBmt.Location = New System.Drawing.Point(6, 159)
        Me.CBmt.Name = "CBmt"
        Me.CBmt.Size = New System.Drawing.Size(189, 20)
        Me.CBmt.TabIndex = 69
        Me.CBmt.Tag = "0111"
        Me.CBmt.Text = "Hiện menu ""Move to folder ..."""
        Me.CBmt.Values.ExtraText = ""
        Me.CBmt.Values.Image = Nothing
        Me.CBmt.Values.Text = "Hiện menu ""Move to folder ..."""
        '
        'CBct
        '
        Me.CBct.Checked = False
        Me.CBct.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBct.Location = New System.Drawing.Point(6, 134)
        Me.CBct.Name = "CBct"
        Me.CBct.Size = New System.Drawing.Size(186, 20)
        Me.CBct.TabIndex = 68
        Me.CBct.Tag = "0111"
        Me.CBct.Text = "Hiện menu ""Copy to folder ..."""
        Me.CBct.Values.ExtraText = ""
        Me.CBct.Values.Image = Nothing
        Me.CBct.Values.Text = "Hiện menu ""Copy to folder ..."""
        '
        'CBst
        '
        Me.KBT_HT.SetDecoration(Me.CBst, 2)
        Me.CBst.Checked = False
        Me.CBst.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBst.Location = New System.Drawing.Point(6, 82)
        Me.CBst.Name = "CBst"
        Me.CBst.Size = New System.Drawing.Size(138, 20)
        Me.CBst.TabIndex = 67
        Me.CBst.Tag = "0111"
        Me.CBst.Text = "Hiện menu ""Send to"""
        Me.CBst.Values.ExtraText = ""
        Me.CBst.Values.Image = Nothing
        Me.CBst.Values.Text = "Hiện menu ""Send to"""
        '
        'CBnvcm
        '
        Me.CBnvcm.Checked = False
        Me.CBnvcm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnvcm.Location = New System.Drawing.Point(6, 6)
        Me.CBnvcm.Name = "CBnvcm"
        Me.CBnvcm.Size = New System.Drawing.Size(286, 20)
        Me.CBnvcm.TabIndex = 66
        Me.CBnvcm.Tag = "1121"
        Me.CBnvcm.Text = "Không hiện ContextMenu khi nhấp chuột phải #"
        Me.CBnvcm.Values.ExtraText = ""
        Me.CBnvcm.Values.Image = Nothing
        Me.CBnvcm.Values.Text = "Không hiện ContextMenu khi nhấp chuột phải #"
        '
        'CBcmdhere
        '
        Me.CBcmdhere.Checked = False
        Me.CBcmdhere.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcmdhere.Location = New System.Drawing.Point(6, 359)
        Me.CBcmdhere.Name = "CBcmdhere"
        Me.CBcmdhere.Size = New System.Drawing.Size(344, 20)
        Me.CBcmdhere.TabIndex = 88
        Me.CBcmdhere.Tag = "0111"
        Me.CBcmdhere.Text = "Thêm menu ""Command Prompt"" cho thư mục để mở CMD"
        Me.CBcmdhere.Values.ExtraText = ""
        Me.CBcmdhere.Values.Image = Nothing
        Me.CBcmdhere.Values.Text = "Thêm menu ""Command Prompt"" cho thư mục để mở CMD"
        '
        'CBnmmcv
        '
        Me.CBnmmcv.Checked = False
        Me.CBnmmcv.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnmmcv.Location = New System.Drawing.Point(6, 31)
        Me.CBnmmcv.Name = "CBnmmcv"
        Me.CBnmmcv.Size = New System.Drawing.Size(280, 20)
        Me.CBnmmcv.TabIndex = 89
        Me.CBnmmcv.Tag = "0121"
        Me.CBnmmcv.Text = "Không hiện menu 'Manage' ở 'My Computer' #"
        Me.CBnmmcv.Values.ExtraText = ""
        Me.CBnmmcv.Values.Image = Nothing
        Me.CBnmmcv.Values.Text = "Không hiện menu 'Manage' ở 'My Computer' #"
        '
        'LLbsendtoreset
        '
        Me.KBT_HT.SetToolTip(Me.LLbsendtoreset, ResourceKeys.CommonText.RestoreSendTo)
        Me.KBT_HT.SetToolTipEnabled(Me.LLbsendtoreset, False)
        Me.LLbsendtoreset.Location = New System.Drawing.Point(6, 108)
        Me.LLbsendtoreset.Name = "LLbsendtoreset"
        Me.LLbsendtoreset.Size = New System.Drawing.Size(326, 20)
        Me.LLbsendtoreset.TabIndex = 108
        Me.LLbsendtoreset.Text = "Lấy lại mấy menu Sendto cơ bản của Windows nếu bị mất"
        Me.LLbsendtoreset.Values.ExtraText = ""
        Me.LLbsendtoreset.Values.Image = Nothing
        Me.LLbsendtoreset.Values.Text = "Lấy lại mấy menu Sendto cơ bản của Windows nếu bị mất"
        '
        'LLBrepaircm
        '
        Me.KBT_HT.SetToolTip(Me.LLBrepaircm, ResourceKeys.CommonText.RepairFileTypes)
        Me.KBT_HT.SetToolTipEnabled(Me.LLBrepaircm, False)
        Me.LLBrepaircm.Location = New System.Drawing.Point(6, 385)
        Me.LLBrepaircm.Name = "LLBrepaircm"
        Me.LLBrepaircm.Size = New System.Drawing.Size(395, 20)
        Me.LLBrepaircm.TabIndex = 107
        Me.LLBrepaircm.Text = "Nếu gặp trục trặc khi mở tập tin EXE , thư mục , ổ đĩa , bấm để thử sửa"
        Me.LLBrepaircm.Values.ExtraText = ""
        Me.LLBrepaircm.Values.Image = Nothing
        Me.LLBrepaircm.Values.Text = "Nếu gặp trục trặc khi mở tập tin EXE , thư mục , ổ đĩa , bấm để thử sửa"
        '
        'CBnpmd
        '
        Me.KBT_HT.SetDecoration(Me.CBnpmd, 1)
        Me.KBT_HT.SetDecorationFlags(Me.CBnpmd, 1)
        Me.CBnpmd.Checked = False
        Me.CBnpmd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnpmd.Location = New System.Drawing.Point(258, 56)
        Me.CBnpmd.Name = "CBnpmd"
        Me.CBnpmd.Size = New System.Drawing.Size(117, 20)
        Me.CBnpmd.TabIndex = 104
        Me.CBnpmd.Text = "My Documents #"
        Me.CBnpmd.Values.ExtraText = ""
        Me.CBnpmd.Values.Image = Nothing
        Me.CBnpmd.Values.Text = "My Documents #"
        '
        'CBnprb
        '
        Me.KBT_HT.SetDecoration(Me.CBnprb, 1)
        Me.KBT_HT.SetDecorationFlags(Me.CBnprb, 2)
        Me.CBnprb.Checked = False
        Me.CBnprb.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBnprb.Location = New System.Drawing.Point(381, 56)
        Me.CBnprb.Name = "CBnprb"
        Me.CBnprb.Size = New System.Drawing.Size(95, 20)
        Me.CBnprb.TabIndex = 106
        Me.CBnprb.Text = "Recycle Bin #"
        Me.CBnprb.Values.ExtraText = ""
        Me.CBnprb.Values.Image = Nothing
        Me.CBnprb.Values.Text = "Recycle Bin #"
        '
        'Lbnp
        '
        Me.KBT_HT.SetDecoration(Me.Lbnp, 1)
        Me.Lbnp.Location = New System.Drawing.Point(6, 56)
        Me.Lbnp.Name = "Lbnp"
        Me.Lbnp.Size = New System.Drawing.Size(246, 20)
        Me.Lbnp.TabIndex = 105
        Me.Lbnp.Tag = "1121"
        Me.Lbnp.Text = "Không hiện Properties ở Context Menu của"
        Me.Lbnp.Values.ExtraText = ""
        Me.Lbnp.Values.Image = Nothing
        Me.Lbnp.Values.Text = "Không hiện Properties ở Context Menu của"
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'GBowrp
        '
        Me.GBowrp.Controls.Add(Me.Butowrpdel)
        Me.GBowrp.Controls.Add(Me.LVowrp)
        Me.GBowrp.Controls.Add(Me.Butowrp)
        Me.GBowrp.Controls.Add(Me.TBowrp)
        Me.GBowrp.Controls.Add(Me.LBowrp)
        Me.GBowrp.Location = New System.Drawing.Point(6, 317)
        Me.GBowrp.Name = "GBowrp"
        Me.GBowrp.Size = New System.Drawing.Size(547, 175)
        Me.GBowrp.TabIndex = 5
        Me.GBowrp.TabStop = False
        Me.GBowrp.Text = "Những Item hiện ở menu 'Open With' của mỗi loại tập tin"
        '
        'Butowrpdel
        '
        Me.KBT_HT.SetToolTip(Me.Butowrpdel, ResourceKeys.CommonText.Delete)
        Me.Butowrpdel.Location = New System.Drawing.Point(417, 81)
        Me.Butowrpdel.Name = "Butowrpdel"
        Me.Butowrpdel.Size = New System.Drawing.Size(100, 24)
        Me.Butowrpdel.TabIndex = 7
        Me.Butowrpdel.Text = "Xóa"
        Me.Butowrpdel.Values.ExtraText = ""
        Me.Butowrpdel.Values.Image = Nothing
        Me.Butowrpdel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butowrpdel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butowrpdel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butowrpdel.Values.Text = "Xóa"
        '
        'LVowrp
        '
        Me.LVowrp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName})
        Me.LVowrp.FullRowSelect = True
        Me.LVowrp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVowrp.HideSelection = False
        Me.LVowrp.Location = New System.Drawing.Point(6, 45)
        Me.LVowrp.Name = "LVowrp"
        Me.LVowrp.Size = New System.Drawing.Size(405, 124)
        Me.LVowrp.SmallImageList = Me.ILinvisible
        Me.LVowrp.TabIndex = 6
        Me.LVowrp.UseCompatibleStateImageBehavior = False
        Me.LVowrp.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = ""
        Me.ColName.Width = 400
        '
        'ILinvisible
        '
        Me.ILinvisible.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILinvisible.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILinvisible.TransparentColor = System.Drawing.Color.Transparent
        '
        'Butowrp
        '
        Me.KBT_HT.SetToolTip(Me.Butowrp, ResourceKeys.CommonText.Refresh)
        Me.KBT_HT.SetToolTipEnabled(Me.Butowrp, False)
        Me.Butowrp.Location = New System.Drawing.Point(358, 17)
        Me.Butowrp.Name = "Butowrp"
        Me.Butowrp.Size = New System.Drawing.Size(24, 24)
        Me.Butowrp.TabIndex = 5
        Me.Butowrp.Values.ExtraText = ""
        Me.Butowrp.Values.Image = Nothing
        Me.Butowrp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butowrp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butowrp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butowrp.Values.Text = ""
        '
        'TBowrp
        '
        Me.TBowrp.Location = New System.Drawing.Point(252, 19)
        Me.TBowrp.Name = "TBowrp"
        Me.TBowrp.Size = New System.Drawing.Size(100, 22)
        Me.TBowrp.TabIndex = 1
        '
        'LBowrp
        '
        Me.LBowrp.Location = New System.Drawing.Point(6, 19)
        Me.LBowrp.Name = "LBowrp"
        Me.LBowrp.Size = New System.Drawing.Size(240, 20)
        Me.LBowrp.TabIndex = 0
        Me.LBowrp.Text = "Phần mở rộng của tập tin , vd .mp3 ; .bmp"
        Me.LBowrp.Values.ExtraText = ""
        Me.LBowrp.Values.Image = Nothing
        Me.LBowrp.Values.Text = "Phần mở rộng của tập tin , vd .mp3 ; .bmp"
        '
        'Butowsl
        '
        Me.KBT_HT.SetToolTip(Me.Butowsl, ResourceKeys.CommonText.Browse)
        Me.KBT_HT.SetToolTipEnabled(Me.Butowsl, False)
        Me.Butowsl.Location = New System.Drawing.Point(476, 277)
        Me.Butowsl.Name = "Butowsl"
        Me.Butowsl.Size = New System.Drawing.Size(24, 24)
        Me.Butowsl.TabIndex = 4
        Me.Butowsl.Values.ExtraText = ""
        Me.Butowsl.Values.Image = Nothing
        Me.Butowsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butowsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butowsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butowsl.Values.Text = ""
        '
        'TBowadd
        '
        Me.TBowadd.Location = New System.Drawing.Point(170, 279)
        Me.TBowadd.Name = "TBowadd"
        Me.TBowadd.Size = New System.Drawing.Size(300, 22)
        Me.TBowadd.TabIndex = 3
        '
        'Butowadd
        '
        Me.KBT_HT.SetToolTip(Me.Butowadd, ResourceKeys.CommonText.Add)
        Me.Butowadd.Location = New System.Drawing.Point(87, 277)
        Me.Butowadd.Name = "Butowadd"
        Me.Butowadd.Size = New System.Drawing.Size(75, 24)
        Me.Butowadd.TabIndex = 2
        Me.Butowadd.Text = "Thêm"
        Me.Butowadd.Values.ExtraText = ""
        Me.Butowadd.Values.Image = Nothing
        Me.Butowadd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butowadd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butowadd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butowadd.Values.Text = "Thêm"
        '
        'Butowdel
        '
        Me.KBT_HT.SetToolTip(Me.Butowdel, ResourceKeys.CommonText.Delete)
        Me.Butowdel.Location = New System.Drawing.Point(6, 277)
        Me.Butowdel.Name = "Butowdel"
        Me.Butowdel.Size = New System.Drawing.Size(75, 24)
        Me.Butowdel.TabIndex = 1
        Me.Butowdel.Text = "Xóa"
        Me.Butowdel.Values.ExtraText = ""
        Me.Butowdel.Values.Image = Nothing
        Me.Butowdel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butowdel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butowdel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butowdel.Values.Text = "Xóa"
        '
        'LVow
        '
        Me.LVow.CheckBoxes = True
        Me.LVow.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColTitleOW, Me.ColCmdOW})
        Me.LVow.FullRowSelect = True
        Me.LVow.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVow.HideSelection = False
        Me.LVow.Location = New System.Drawing.Point(6, 6)
        Me.LVow.Name = "LVow"
        Me.LVow.Size = New System.Drawing.Size(547, 265)
        Me.LVow.SmallImageList = Me.ILinvisible
        Me.LVow.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LVow.TabIndex = 0
        Me.LVow.UseCompatibleStateImageBehavior = False
        Me.LVow.View = System.Windows.Forms.View.Details
        '
        'ColTitleOW
        '
        Me.KBT_HT.SetToolTip(Me.ColTitleOW, ResourceKeys.CommonText.ItemName)
        Me.ColTitleOW.Text = "Tên"
        Me.ColTitleOW.Width = 150
        '
        'ColCmdOW
        '
        Me.KBT_HT.SetToolTip(Me.ColCmdOW, ResourceKeys.CommonText.Command)
        Me.ColCmdOW.Text = "Command"
        Me.ColCmdOW.Width = 350
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.exe|*.exe"
        '
        'ButNewTmpl
        '
        Me.KBT_HT.SetToolTip(Me.ButNewTmpl, ResourceKeys.CommonText.OpenFolder)
        Me.KBT_HT.SetToolTipEnabled(Me.ButNewTmpl, False)
        Me.ButNewTmpl.Location = New System.Drawing.Point(145, 304)
        Me.ButNewTmpl.Name = "ButNewTmpl"
        Me.ButNewTmpl.Size = New System.Drawing.Size(200, 24)
        Me.ButNewTmpl.TabIndex = 14
        Me.ButNewTmpl.Text = "Mở thư mục mẫu"
        Me.ButNewTmpl.Values.ExtraText = ""
        Me.ButNewTmpl.Values.Image = Nothing
        Me.ButNewTmpl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNewTmpl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNewTmpl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNewTmpl.Values.Text = "Mở thư mục mẫu"
        '
        'ButNewGoto
        '
        Me.KBT_HT.SetToolTip(Me.ButNewGoto, ResourceKeys.CommonText.OpenRegistry)
        Me.ButNewGoto.Location = New System.Drawing.Point(14, 304)
        Me.ButNewGoto.Name = "ButNewGoto"
        Me.ButNewGoto.Size = New System.Drawing.Size(125, 24)
        Me.ButNewGoto.TabIndex = 13
        Me.ButNewGoto.Text = "Mở Registry"
        Me.ButNewGoto.Values.ExtraText = ""
        Me.ButNewGoto.Values.Image = Nothing
        Me.ButNewGoto.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNewGoto.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNewGoto.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNewGoto.Values.Text = "Mở Registry"
        '
        'ButNewData
        '
        Me.KBT_HT.SetDecoration(Me.ButNewData, 3)
        Me.KBT_HT.SetDecorationFlags(Me.ButNewData, 2)
        Me.KBT_HT.SetToolTip(Me.ButNewData, ResourceKeys.CommonText.Browse)
        Me.KBT_HT.SetToolTipEnabled(Me.ButNewData, False)
        Me.ButNewData.Location = New System.Drawing.Point(350, 271)
        Me.ButNewData.Name = "ButNewData"
        Me.ButNewData.Size = New System.Drawing.Size(24, 24)
        Me.ButNewData.TabIndex = 12
        Me.ButNewData.Values.ExtraText = ""
        Me.ButNewData.Values.Image = Nothing
        Me.ButNewData.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNewData.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNewData.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNewData.Values.Text = ""
        '
        'TBNewData
        '
        Me.KBT_HT.SetDecoration(Me.TBNewData, 3)
        Me.KBT_HT.SetDecorationFlags(Me.TBNewData, 1)
        Me.TBNewData.Location = New System.Drawing.Point(94, 274)
        Me.TBNewData.Name = "TBNewData"
        Me.TBNewData.Size = New System.Drawing.Size(250, 22)
        Me.TBNewData.TabIndex = 11
        '
        'ButNewChange
        '
        Me.KBT_HT.SetToolTip(Me.ButNewChange, ResourceKeys.CommonText.Change)
        Me.ButNewChange.Location = New System.Drawing.Point(428, 270)
        Me.ButNewChange.Name = "ButNewChange"
        Me.ButNewChange.Size = New System.Drawing.Size(100, 24)
        Me.ButNewChange.TabIndex = 9
        Me.ButNewChange.Text = "Thay đổi"
        Me.ButNewChange.Values.ExtraText = ""
        Me.ButNewChange.Values.Image = Nothing
        Me.ButNewChange.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNewChange.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNewChange.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNewChange.Values.Text = "Thay đổi"
        '
        'CbBNewType
        '
        Me.KBT_HT.SetDecoration(Me.CbBNewType, 3)
        Me.KBT_HT.SetDecorationFlags(Me.CbBNewType, 1)
        Me.CbBNewType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBNewType.DropDownWidth = 100
        Me.CbBNewType.FormattingEnabled = False
        Me.CbBNewType.ItemHeight = 15
        Me.CbBNewType.Items.AddRange(New Object() {"FileName", "Command", "Data", "NullFile"})
        Me.CbBNewType.Location = New System.Drawing.Point(94, 247)
        Me.CbBNewType.Name = "CbBNewType"
        Me.CbBNewType.Size = New System.Drawing.Size(100, 23)
        Me.CbBNewType.TabIndex = 8
        '
        'TBnew
        '
        Me.KBT_HT.SetDecoration(Me.TBnew, 3)
        Me.KBT_HT.SetDecorationFlags(Me.TBnew, 1)
        Me.TBnew.Location = New System.Drawing.Point(94, 221)
        Me.TBnew.Name = "TBnew"
        Me.TBnew.Size = New System.Drawing.Size(100, 22)
        Me.TBnew.TabIndex = 7
        '
        'ButNewAdd
        '
        Me.KBT_HT.SetToolTip(Me.ButNewAdd, ResourceKeys.CommonText.Add)
        Me.ButNewAdd.Location = New System.Drawing.Point(428, 241)
        Me.ButNewAdd.Name = "ButNewAdd"
        Me.ButNewAdd.Size = New System.Drawing.Size(100, 24)
        Me.ButNewAdd.TabIndex = 6
        Me.ButNewAdd.Text = "Thêm"
        Me.ButNewAdd.Values.ExtraText = ""
        Me.ButNewAdd.Values.Image = Nothing
        Me.ButNewAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNewAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNewAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNewAdd.Values.Text = "Thêm"
        '
        'ButNewDel
        '
        Me.KBT_HT.SetToolTip(Me.ButNewDel, ResourceKeys.CommonText.Delete)
        Me.ButNewDel.Location = New System.Drawing.Point(428, 212)
        Me.ButNewDel.Name = "ButNewDel"
        Me.ButNewDel.Size = New System.Drawing.Size(100, 24)
        Me.ButNewDel.TabIndex = 5
        Me.ButNewDel.Text = "Xóa"
        Me.ButNewDel.Values.ExtraText = ""
        Me.ButNewDel.Values.Image = Nothing
        Me.ButNewDel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNewDel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNewDel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNewDel.Values.Text = "Xóa"
        '
        'LVnew
        '
        Me.LVnew.CheckBoxes = True
        Me.LVnew.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColNewExt, Me.ColNewDescriptor, Me.ColNewType, Me.ColNewData})
        Me.LVnew.FullRowSelect = True
        Me.LVnew.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVnew.HideSelection = False
        Me.LVnew.Location = New System.Drawing.Point(6, 6)
        Me.LVnew.Name = "LVnew"
        Me.LVnew.Size = New System.Drawing.Size(550, 200)
        Me.LVnew.SmallImageList = Me.ILnew
        Me.LVnew.TabIndex = 1
        Me.LVnew.UseCompatibleStateImageBehavior = False
        Me.LVnew.View = System.Windows.Forms.View.Details
        '
        'ColNewExt
        '
        Me.KBT_HT.SetToolTip(Me.ColNewExt, ResourceKeys.CommonText.Extension)
        Me.ColNewExt.Text = "Phần mở rộng"
        Me.ColNewExt.Width = 100
        '
        'ColNewDescriptor
        '
        Me.KBT_HT.SetToolTip(Me.ColNewDescriptor, ResourceKeys.CommonText.Description)
        Me.ColNewDescriptor.Text = "Mô tả"
        Me.ColNewDescriptor.Width = 125
        '
        'ColNewType
        '
        Me.KBT_HT.SetToolTip(Me.ColNewType, ResourceKeys.CommonText.FileType)
        Me.ColNewType.Text = "Loại"
        '
        'ColNewData
        '
        Me.ColNewData.Text = "Dữ liệu"
        Me.ColNewData.Width = 200
        '
        'ILnew
        '
        Me.ILnew.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILnew.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILnew.TransparentColor = System.Drawing.Color.Transparent
        '
        'ButGnr
        '
        Me.KBT_HT.SetToolTip(Me.ButGnr, ResourceKeys.CommonText.General)
        Me.ButGnr.Controls.Add(Me.CBnvcm)
        Me.ButGnr.Controls.Add(Me.LLbsendtoreset)
        Me.ButGnr.Controls.Add(Me.CBcmhp)
        Me.ButGnr.Controls.Add(Me.LLBrepaircm)
        Me.ButGnr.Controls.Add(Me.CBniow)
        Me.ButGnr.Controls.Add(Me.CBnpmd)
        Me.ButGnr.Controls.Add(Me.CBcmlp)
        Me.ButGnr.Controls.Add(Me.CBnprb)
        Me.ButGnr.Controls.Add(Me.CBrsmn)
        Me.ButGnr.Controls.Add(Me.Lbnp)
        Me.ButGnr.Controls.Add(Me.ButSendTo)
        Me.ButGnr.Controls.Add(Me.CBcmn)
        Me.ButGnr.Controls.Add(Me.CBnmmcv)
        Me.ButGnr.Controls.Add(Me.CBhrav)
        Me.ButGnr.Controls.Add(Me.CBst)
        Me.ButGnr.Controls.Add(Me.CBecm)
        Me.ButGnr.Controls.Add(Me.CBcmdhere)
        Me.ButGnr.Controls.Add(Me.CBmt)
        Me.ButGnr.Controls.Add(Me.CBct)
        Me.ButGnr.Location = New System.Drawing.Point(4, 28)
        Me.ButGnr.Name = "ButGnr"
        Me.ButGnr.Padding = New System.Windows.Forms.Padding(3)
        Me.ButGnr.Size = New System.Drawing.Size(567, 498)
        Me.ButGnr.TabIndex = 0
        Me.ButGnr.Text = "Chung"
        Me.ButGnr.UseVisualStyleBackColor = True
        '
        'LbNewAdd
        '
        Me.KBT_HT.SetDecoration(Me.LbNewAdd, 3)
        Me.LbNewAdd.AutoSize = True
        Me.LbNewAdd.Location = New System.Drawing.Point(15, 221)
        Me.LbNewAdd.Name = "LbNewAdd"
        Me.LbNewAdd.Size = New System.Drawing.Size(73, 65)
        Me.LbNewAdd.TabIndex = 17
        Me.LbNewAdd.Text = "Phần mở rộng" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Loại" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dữ liệu"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButGnr)
        Me.TC.Controls.Add(Me.ButOW)
        Me.TC.Controls.Add(Me.ButNew)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 94
        '
        'ButOW
        '
        Me.ButOW.Controls.Add(Me.GBowrp)
        Me.ButOW.Controls.Add(Me.LVow)
        Me.ButOW.Controls.Add(Me.Butowsl)
        Me.ButOW.Controls.Add(Me.Butowdel)
        Me.ButOW.Controls.Add(Me.TBowadd)
        Me.ButOW.Controls.Add(Me.Butowadd)
        Me.ButOW.Location = New System.Drawing.Point(4, 28)
        Me.ButOW.Name = "ButOW"
        Me.ButOW.Padding = New System.Windows.Forms.Padding(3)
        Me.ButOW.Size = New System.Drawing.Size(567, 498)
        Me.ButOW.TabIndex = 1
        Me.ButOW.Text = "Open With"
        Me.ButOW.UseVisualStyleBackColor = True
        '
        'ButNew
        '
        Me.ButNew.Controls.Add(Me.LbNewAdd)
        Me.ButNew.Controls.Add(Me.LbNew)
        Me.ButNew.Controls.Add(Me.ButNewChange)
        Me.ButNew.Controls.Add(Me.ButNewTmpl)
        Me.ButNew.Controls.Add(Me.ButNewDel)
        Me.ButNew.Controls.Add(Me.ButNewGoto)
        Me.ButNew.Controls.Add(Me.ButNewAdd)
        Me.ButNew.Controls.Add(Me.ButNewData)
        Me.ButNew.Controls.Add(Me.TBnew)
        Me.ButNew.Controls.Add(Me.TBNewData)
        Me.ButNew.Controls.Add(Me.CbBNewType)
        Me.ButNew.Controls.Add(Me.LVnew)
        Me.ButNew.Location = New System.Drawing.Point(4, 28)
        Me.ButNew.Name = "ButNew"
        Me.ButNew.Padding = New System.Windows.Forms.Padding(3)
        Me.ButNew.Size = New System.Drawing.Size(567, 498)
        Me.ButNew.TabIndex = 2
        Me.ButNew.Text = "New"
        Me.ButNew.UseVisualStyleBackColor = True
        '
        'LbNew
        '
        Me.LbNew.Location = New System.Drawing.Point(6, 342)
        Me.LbNew.Name = "LbNew"
        Me.LbNew.Size = New System.Drawing.Size(550, 85)
        Me.LbNew.TabIndex = 16
        Me.LbNew.Text = resources.GetString("LbNew.Text")
        '
        'PanelContextMenu
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelContextMenu"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.GBowrp.ResumeLayout(False)
        Me.GBowrp.PerformLayout()
        Me.ButGnr.ResumeLayout(False)
        Me.ButGnr.PerformLayout()
        CType(Me.TC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.ButOW.ResumeLayout(False)
        Me.ButOW.PerformLayout()
        Me.ButNew.ResumeLayout(False)
        Me.ButNew.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents ButSendTo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBhrav As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBcmlp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBcmhp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBniow As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBrsmn As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBcmn As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBecm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBmt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBct As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBst As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBnvcm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBcmdhere As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBnmmcv As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents IL As System.Windows.Forms.ImageList
    Private WithEvents LVow As CheckedListView
    Private WithEvents ILinvisible As System.Windows.Forms.ImageList
    Private WithEvents Butowdel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butowsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBowadd As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butowadd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents GBowrp As System.Windows.Forms.GroupBox
    Private WithEvents Butowrpdel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LVowrp As CheckedListView
    Private WithEvents Butowrp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBowrp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LBowrp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBnpmd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBnprb As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Lbnp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ILnew As System.Windows.Forms.ImageList
    Private WithEvents LVnew As CheckedListView
    Private WithEvents TBnew As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButNewAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButNewDel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ColNewExt As System.Windows.Forms.ColumnHeader
    Private WithEvents ColNewDescriptor As System.Windows.Forms.ColumnHeader
    Private WithEvents ColNewType As System.Windows.Forms.ColumnHeader
    Private WithEvents ButNewData As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBNewData As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButNewChange As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBNewType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ColNewData As System.Windows.Forms.ColumnHeader
    Private WithEvents ButNewGoto As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButNewTmpl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents GBowrpa As ContentPanel2
    Private WithEvents KBT_HT As BannerControl
    Private WithEvents LLbsendtoreset As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents LLBrepaircm As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents ColTitleOW As System.Windows.Forms.ColumnHeader
    Private WithEvents ColCmdOW As System.Windows.Forms.ColumnHeader
    Private WithEvents ColName As System.Windows.Forms.ColumnHeader
    Private WithEvents TC As MainTabControl
    Private WithEvents ButGnr As System.Windows.Forms.TabPage
    Private WithEvents ButOW As System.Windows.Forms.TabPage
    Private WithEvents ButNew As System.Windows.Forms.TabPage
    Private WithEvents LbNewAdd As System.Windows.Forms.Label
    Private WithEvents LbNew As System.Windows.Forms.Label

End Class
