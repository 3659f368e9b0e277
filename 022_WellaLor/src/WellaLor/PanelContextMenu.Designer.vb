Namespace WellaLor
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
        Me.components = New System.ComponentModel.Container
        Dim Butadd As System.Windows.Forms.Button
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("My Computer")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("My Documents")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Recycle Bin")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("AllFilesystemObjects")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Drive")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Directory")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Folder")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("All Files")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Exe files")
        Me.Butopensendto = New System.Windows.Forms.Button
        Me.CBcmra = New System.Windows.Forms.CheckBox
        Me.Butnew = New System.Windows.Forms.Button
        Me.CBcmlp = New System.Windows.Forms.CheckBox
        Me.CBcmhp = New System.Windows.Forms.CheckBox
        Me.CBcmax = New System.Windows.Forms.CheckBox
        Me.CBniow = New System.Windows.Forms.CheckBox
        Me.CBcmocx = New System.Windows.Forms.CheckBox
        Me.CBcmdll = New System.Windows.Forms.CheckBox
        Me.CBcmn = New System.Windows.Forms.CheckBox
        Me.CBecm = New System.Windows.Forms.CheckBox
        Me.CBmt = New System.Windows.Forms.CheckBox
        Me.CBct = New System.Windows.Forms.CheckBox
        Me.CBst = New System.Windows.Forms.CheckBox
        Me.CBnvcm = New System.Windows.Forms.CheckBox
        Me.LLBrepaircm = New System.Windows.Forms.LinkLabel
        Me.LLbsendtoreset = New System.Windows.Forms.LinkLabel
        Me.CBcmdhere = New System.Windows.Forms.CheckBox
        Me.CBnmmcv = New System.Windows.Forms.CheckBox
        Me.P1 = New System.Windows.Forms.Panel
        Me.P2 = New System.Windows.Forms.Panel
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TBcustom2 = New System.Windows.Forms.TextBox
        Me.Butrdf = New System.Windows.Forms.Button
        Me.TV = New System.Windows.Forms.TreeView
        Me.Buthelp = New System.Windows.Forms.Button
        Me.Butsdf = New System.Windows.Forms.Button
        Me.TBcmdedit = New System.Windows.Forms.TextBox
        Me.Butcmdok = New System.Windows.Forms.Button
        Me.Butdel = New System.Windows.Forms.Button
        Me.LV = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.Butok = New System.Windows.Forms.Button
        Me.GBco = New System.Windows.Forms.GroupBox
        Me.TBcustom1 = New System.Windows.Forms.TextBox
        Me.CBcm10 = New System.Windows.Forms.CheckBox
        Me.CBcm9 = New System.Windows.Forms.CheckBox
        Me.CBcm8 = New System.Windows.Forms.CheckBox
        Me.CBcm7 = New System.Windows.Forms.CheckBox
        Me.CBcm6 = New System.Windows.Forms.CheckBox
        Me.CBcm5 = New System.Windows.Forms.CheckBox
        Me.CBcm4 = New System.Windows.Forms.CheckBox
        Me.CBcm3 = New System.Windows.Forms.CheckBox
        Me.CBcm2 = New System.Windows.Forms.CheckBox
        Me.CBcm1 = New System.Windows.Forms.CheckBox
        Me.TBname = New System.Windows.Forms.TextBox
        Me.CBsdf = New System.Windows.Forms.CheckBox
        Me.TBcmd = New System.Windows.Forms.TextBox
        Me.Lb1 = New System.Windows.Forms.Label
        Me.P3 = New System.Windows.Forms.Panel
        Me.GBowrp = New System.Windows.Forms.GroupBox
        Me.Butowrpdel = New System.Windows.Forms.Button
        Me.LVowrp = New System.Windows.Forms.ListView
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ILow = New System.Windows.Forms.ImageList(Me.components)
        Me.Butowrp = New System.Windows.Forms.Button
        Me.TBowrp = New System.Windows.Forms.TextBox
        Me.LBowrp = New System.Windows.Forms.Label
        Me.Butowsl = New System.Windows.Forms.Button
        Me.TBowadd = New System.Windows.Forms.TextBox
        Me.Butowadd = New System.Windows.Forms.Button
        Me.Butowdel = New System.Windows.Forms.Button
        Me.LVow = New System.Windows.Forms.ListView
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Butadd = New System.Windows.Forms.Button
        Me.P1.SuspendLayout()
        Me.P2.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GBco.SuspendLayout()
        Me.P3.SuspendLayout()
        Me.GBowrp.SuspendLayout()
        Me.SuspendLayout()
        '
        'Butadd
        '
        Butadd.Image = My.Resources.Resources.AddToList
        Butadd.Location = New System.Drawing.Point(109, 202)
        Butadd.Name = "Butadd"
        Butadd.Size = New System.Drawing.Size(24, 24)
        Butadd.TabIndex = 11
        Butadd.UseVisualStyleBackColor = True
        AddHandler Butadd.Click, AddressOf Me.Butadd_Click
        '
        'Butopensendto
        '
        Me.Butopensendto.Image = My.Resources.Resources.Explorer
        Me.Butopensendto.Location = New System.Drawing.Point(139, 44)
        Me.Butopensendto.Name = "Butopensendto"
        Me.Butopensendto.Size = New System.Drawing.Size(24, 24)
        Me.Butopensendto.TabIndex = 83
        Me.Butopensendto.UseVisualStyleBackColor = True
        '
        'CBcmra
        '
        Me.CBcmra.AutoSize = True
        Me.CBcmra.Location = New System.Drawing.Point(3, 175)
        Me.CBcmra.Name = "CBcmra"
        Me.CBcmra.Size = New System.Drawing.Size(367, 17)
        Me.CBcmra.TabIndex = 79
        Me.CBcmra.Text = "Hiện menu ""Run as"" ( dùng để chạy 1 chương trình với tài khoản khác )"
        Me.CBcmra.UseVisualStyleBackColor = True
        '
        'Butnew
        '
        Me.Butnew.Image = My.Resources.Resources.setting
        Me.Butnew.Location = New System.Drawing.Point(124, 196)
        Me.Butnew.Name = "Butnew"
        Me.Butnew.Size = New System.Drawing.Size(24, 24)
        Me.Butnew.TabIndex = 78
        Me.Butnew.UseVisualStyleBackColor = True
        '
        'CBcmlp
        '
        Me.CBcmlp.AutoSize = True
        Me.CBcmlp.Location = New System.Drawing.Point(3, 357)
        Me.CBcmlp.Name = "CBcmlp"
        Me.CBcmlp.Size = New System.Drawing.Size(251, 17)
        Me.CBcmlp.TabIndex = 77
        Me.CBcmlp.Text = "Thêm menu ""Start Low Priority"" cho tập tin EXE"
        '
        'CBcmhp
        '
        Me.CBcmhp.AutoSize = True
        Me.CBcmhp.Location = New System.Drawing.Point(3, 331)
        Me.CBcmhp.Name = "CBcmhp"
        Me.CBcmhp.Size = New System.Drawing.Size(253, 17)
        Me.CBcmhp.TabIndex = 76
        Me.CBcmhp.Text = "Thêm menu ""Start High Priority"" cho tập tin EXE"
        '
        'CBcmax
        '
        Me.CBcmax.AutoSize = True
        Me.CBcmax.Location = New System.Drawing.Point(3, 305)
        Me.CBcmax.Name = "CBcmax"
        Me.CBcmax.Size = New System.Drawing.Size(218, 17)
        Me.CBcmax.TabIndex = 75
        Me.CBcmax.Text = "Thêm menu '(Un)Register' cho tập tin AX"
        '
        'CBniow
        '
        Me.CBniow.AutoSize = True
        Me.CBniow.Location = New System.Drawing.Point(3, 227)
        Me.CBniow.Name = "CBniow"
        Me.CBniow.Size = New System.Drawing.Size(362, 17)
        Me.CBniow.TabIndex = 74
        Me.CBniow.Text = "Không nhắc tìm trên Web chương trình để mở loại tập tin chưa đăng ký"
        '
        'CBcmocx
        '
        Me.CBcmocx.AutoSize = True
        Me.CBcmocx.Location = New System.Drawing.Point(3, 279)
        Me.CBcmocx.Name = "CBcmocx"
        Me.CBcmocx.Size = New System.Drawing.Size(226, 17)
        Me.CBcmocx.TabIndex = 73
        Me.CBcmocx.Text = "Thêm menu '(Un)Register' cho tập tin OCX"
        '
        'CBcmdll
        '
        Me.CBcmdll.AutoSize = True
        Me.CBcmdll.Location = New System.Drawing.Point(3, 253)
        Me.CBcmdll.Name = "CBcmdll"
        Me.CBcmdll.Size = New System.Drawing.Size(224, 17)
        Me.CBcmdll.TabIndex = 72
        Me.CBcmdll.Text = "Thêm menu '(Un)Register' cho tập tin DLL"
        '
        'CBcmn
        '
        Me.CBcmn.AutoSize = True
        Me.CBcmn.Location = New System.Drawing.Point(3, 201)
        Me.CBcmn.Name = "CBcmn"
        Me.CBcmn.Size = New System.Drawing.Size(112, 17)
        Me.CBcmn.TabIndex = 71
        Me.CBcmn.Text = "Hiện menu ""New"""
        '
        'CBecm
        '
        Me.CBecm.AutoSize = True
        Me.CBecm.Location = New System.Drawing.Point(3, 149)
        Me.CBecm.Name = "CBecm"
        Me.CBecm.Size = New System.Drawing.Size(182, 17)
        Me.CBecm.TabIndex = 70
        Me.CBecm.Text = "Hiện menu ""Mã hóa / Giải mã"" #"
        '
        'CBmt
        '
        Me.CBmt.AutoSize = True
        Me.CBmt.Location = New System.Drawing.Point(3, 123)
        Me.CBmt.Name = "CBmt"
        Me.CBmt.Size = New System.Drawing.Size(170, 17)
        Me.CBmt.TabIndex = 69
        Me.CBmt.Text = "Hiện menu ""Move to folder ..."""
        '
        'CBct
        '
        Me.CBct.AutoSize = True
        Me.CBct.Location = New System.Drawing.Point(3, 97)
        Me.CBct.Name = "CBct"
        Me.CBct.Size = New System.Drawing.Size(167, 17)
        Me.CBct.TabIndex = 68
        Me.CBct.Text = "Hiện menu ""Copy to folder ..."""
        '
        'CBst
        '
        Me.CBst.AutoSize = True
        Me.CBst.Location = New System.Drawing.Point(3, 49)
        Me.CBst.Name = "CBst"
        Me.CBst.Size = New System.Drawing.Size(127, 17)
        Me.CBst.TabIndex = 67
        Me.CBst.Text = "Hiện menu ""Send to"""
        '
        'CBnvcm
        '
        Me.CBnvcm.AutoSize = True
        Me.CBnvcm.Location = New System.Drawing.Point(3, 3)
        Me.CBnvcm.Name = "CBnvcm"
        Me.CBnvcm.Size = New System.Drawing.Size(253, 17)
        Me.CBnvcm.TabIndex = 66
        Me.CBnvcm.Text = "Không hiện ContextMenu khi nhấp chuột phải #"
        '
        'LLBrepaircm
        '
        Me.LLBrepaircm.AutoSize = True
        Me.LLBrepaircm.Image = My.Resources.Resources.OK
        Me.LLBrepaircm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLBrepaircm.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLBrepaircm.LinkColor = System.Drawing.Color.Black
        Me.LLBrepaircm.Location = New System.Drawing.Point(3, 409)
        Me.LLBrepaircm.Name = "LLBrepaircm"
        Me.LLBrepaircm.Size = New System.Drawing.Size(367, 13)
        Me.LLBrepaircm.TabIndex = 86
        Me.LLBrepaircm.TabStop = True
        Me.LLBrepaircm.Text = "       Nếu gặp trục trặc khi mở tập tin EXE , thư mục , ổ đĩa , bấm để thử s" & _
            "ửa"
        Me.LLBrepaircm.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LLbsendtoreset
        '
        Me.LLbsendtoreset.AutoSize = True
        Me.LLbsendtoreset.Image = My.Resources.Resources.OK
        Me.LLbsendtoreset.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbsendtoreset.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbsendtoreset.LinkColor = System.Drawing.Color.Black
        Me.LLbsendtoreset.Location = New System.Drawing.Point(3, 75)
        Me.LLbsendtoreset.Name = "LLbsendtoreset"
        Me.LLbsendtoreset.Size = New System.Drawing.Size(302, 13)
        Me.LLbsendtoreset.TabIndex = 87
        Me.LLbsendtoreset.TabStop = True
        Me.LLbsendtoreset.Text = "       Lấy lại mấy menu Sendto cơ bản của Windows nếu bị mất"
        Me.LLbsendtoreset.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CBcmdhere
        '
        Me.CBcmdhere.AutoSize = True
        Me.CBcmdhere.Location = New System.Drawing.Point(3, 383)
        Me.CBcmdhere.Name = "CBcmdhere"
        Me.CBcmdhere.Size = New System.Drawing.Size(300, 17)
        Me.CBcmdhere.TabIndex = 88
        Me.CBcmdhere.Text = "Thêm menu ""Command Prompt"" cho thư mục để mở CMD"
        Me.CBcmdhere.UseVisualStyleBackColor = True
        '
        'CBnmmcv
        '
        Me.CBnmmcv.AutoSize = True
        Me.CBnmmcv.Location = New System.Drawing.Point(3, 26)
        Me.CBnmmcv.Name = "CBnmmcv"
        Me.CBnmmcv.Size = New System.Drawing.Size(243, 17)
        Me.CBnmmcv.TabIndex = 89
        Me.CBnmmcv.Text = "Không hiện menu 'Manage' ở 'My Computer' #"
        Me.CBnmmcv.UseVisualStyleBackColor = True
        '
        'P1
        '
        Me.P1.Controls.Add(Me.CBnvcm)
        Me.P1.Controls.Add(Me.CBnmmcv)
        Me.P1.Controls.Add(Me.CBst)
        Me.P1.Controls.Add(Me.CBcmdhere)
        Me.P1.Controls.Add(Me.CBct)
        Me.P1.Controls.Add(Me.LLbsendtoreset)
        Me.P1.Controls.Add(Me.CBmt)
        Me.P1.Controls.Add(Me.LLBrepaircm)
        Me.P1.Controls.Add(Me.CBecm)
        Me.P1.Controls.Add(Me.Butopensendto)
        Me.P1.Controls.Add(Me.CBcmn)
        Me.P1.Controls.Add(Me.CBcmra)
        Me.P1.Controls.Add(Me.CBcmdll)
        Me.P1.Controls.Add(Me.Butnew)
        Me.P1.Controls.Add(Me.CBcmocx)
        Me.P1.Controls.Add(Me.CBcmlp)
        Me.P1.Controls.Add(Me.CBniow)
        Me.P1.Controls.Add(Me.CBcmhp)
        Me.P1.Controls.Add(Me.CBcmax)
        Me.P1.Location = New System.Drawing.Point(0, 35)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(510, 465)
        Me.P1.TabIndex = 90
        '
        'P2
        '
        Me.P2.Controls.Add(Me.GB2)
        Me.P2.Controls.Add(Me.GB1)
        Me.P2.Location = New System.Drawing.Point(0, 35)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(510, 465)
        Me.P2.TabIndex = 91
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.SplitContainer1)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GB2.Location = New System.Drawing.Point(0, 191)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(510, 274)
        Me.GB2.TabIndex = 1
        Me.GB2.TabStop = False
        Me.GB2.Text = "Context Menu Items"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Butadd)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TBcustom2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Butrdf)
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.Buthelp)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Butsdf)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TBcmdedit)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Butcmdok)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Butdel)
        Me.SplitContainer1.Panel2.Controls.Add(Me.LV)
        Me.SplitContainer1.Size = New System.Drawing.Size(504, 255)
        Me.SplitContainer1.SplitterDistance = 138
        Me.SplitContainer1.TabIndex = 0
        '
        'TBcustom2
        '
        Me.TBcustom2.Location = New System.Drawing.Point(3, 204)
        Me.TBcustom2.Name = "TBcustom2"
        Me.TBcustom2.Size = New System.Drawing.Size(100, 20)
        Me.TBcustom2.TabIndex = 10
        '
        'Butrdf
        '
        Me.Butrdf.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Butrdf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butrdf.Location = New System.Drawing.Point(0, 231)
        Me.Butrdf.Name = "Butrdf"
        Me.Butrdf.Size = New System.Drawing.Size(138, 24)
        Me.Butrdf.TabIndex = 6
        Me.Butrdf.Text = "Command mặc định"
        Me.Butrdf.UseVisualStyleBackColor = True
        '
        'TV
        '
        Me.TV.Dock = System.Windows.Forms.DockStyle.Top
        Me.TV.FullRowSelect = True
        Me.TV.HideSelection = False
        Me.TV.Location = New System.Drawing.Point(0, 0)
        Me.TV.Name = "TV"
        TreeNode1.Name = "Node0"
        TreeNode1.Text = "My Computer"
        TreeNode2.Name = "Node1"
        TreeNode2.Text = "My Documents"
        TreeNode3.Name = "Node2"
        TreeNode3.Text = "Recycle Bin"
        TreeNode4.Name = "Node3"
        TreeNode4.Text = "AllFilesystemObjects"
        TreeNode5.Name = "Node4"
        TreeNode5.Text = "Drive"
        TreeNode6.Name = "Node5"
        TreeNode6.Text = "Directory"
        TreeNode7.Name = "Node6"
        TreeNode7.Text = "Folder"
        TreeNode8.Name = "Node7"
        TreeNode8.Text = "All Files"
        TreeNode9.Name = "Node0"
        TreeNode9.Text = "Exe files"
        Me.TV.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8, TreeNode9})
        Me.TV.ShowRootLines = False
        Me.TV.Size = New System.Drawing.Size(138, 199)
        Me.TV.TabIndex = 0
        '
        'Buthelp
        '
        Me.Buthelp.Location = New System.Drawing.Point(276, 228)
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(24, 24)
        Me.Buthelp.TabIndex = 6
        Me.Buthelp.Text = "!"
        Me.Buthelp.UseVisualStyleBackColor = True
        '
        'Butsdf
        '
        Me.Butsdf.Enabled = False
        Me.Butsdf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butsdf.Location = New System.Drawing.Point(168, 228)
        Me.Butsdf.Name = "Butsdf"
        Me.Butsdf.Size = New System.Drawing.Size(100, 24)
        Me.Butsdf.TabIndex = 5
        Me.Butsdf.Text = "Chọn mặc định"
        Me.Butsdf.UseVisualStyleBackColor = True
        '
        'TBcmdedit
        '
        Me.TBcmdedit.Location = New System.Drawing.Point(25, 202)
        Me.TBcmdedit.Name = "TBcmdedit"
        Me.TBcmdedit.Size = New System.Drawing.Size(300, 20)
        Me.TBcmdedit.TabIndex = 3
        '
        'Butcmdok
        '
        Me.Butcmdok.Image = My.Resources.Resources.OK
        Me.Butcmdok.Location = New System.Drawing.Point(331, 199)
        Me.Butcmdok.Name = "Butcmdok"
        Me.Butcmdok.Size = New System.Drawing.Size(24, 24)
        Me.Butcmdok.TabIndex = 2
        Me.Butcmdok.UseVisualStyleBackColor = True
        '
        'Butdel
        '
        Me.Butdel.Image = My.Resources.Resources.del
        Me.Butdel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butdel.Location = New System.Drawing.Point(62, 228)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(100, 24)
        Me.Butdel.TabIndex = 1
        Me.Butdel.Text = "Xóa"
        Me.Butdel.UseVisualStyleBackColor = True
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(362, 193)
        Me.LV.SmallImageList = Me.IL
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Tên"
        Me.ColumnHeader1.Width = 108
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Command"
        Me.ColumnHeader2.Width = 243
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.Butok)
        Me.GB1.Controls.Add(Me.GBco)
        Me.GB1.Controls.Add(Me.TBname)
        Me.GB1.Controls.Add(Me.CBsdf)
        Me.GB1.Controls.Add(Me.TBcmd)
        Me.GB1.Controls.Add(Me.Lb1)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(510, 185)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "Thêm Context Menu"
        '
        'Butok
        '
        Me.Butok.Image = My.Resources.Resources.OK
        Me.Butok.Location = New System.Drawing.Point(406, 64)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(24, 24)
        Me.Butok.TabIndex = 5
        Me.Butok.UseVisualStyleBackColor = True
        '
        'GBco
        '
        Me.GBco.Controls.Add(Me.TBcustom1)
        Me.GBco.Controls.Add(Me.CBcm10)
        Me.GBco.Controls.Add(Me.CBcm9)
        Me.GBco.Controls.Add(Me.CBcm8)
        Me.GBco.Controls.Add(Me.CBcm7)
        Me.GBco.Controls.Add(Me.CBcm6)
        Me.GBco.Controls.Add(Me.CBcm5)
        Me.GBco.Controls.Add(Me.CBcm4)
        Me.GBco.Controls.Add(Me.CBcm3)
        Me.GBco.Controls.Add(Me.CBcm2)
        Me.GBco.Controls.Add(Me.CBcm1)
        Me.GBco.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GBco.Location = New System.Drawing.Point(3, 95)
        Me.GBco.Name = "GBco"
        Me.GBco.Size = New System.Drawing.Size(504, 87)
        Me.GBco.TabIndex = 4
        Me.GBco.TabStop = False
        Me.GBco.Text = "Tạo ở"
        '
        'TBcustom1
        '
        Me.TBcustom1.Location = New System.Drawing.Point(380, 55)
        Me.TBcustom1.Name = "TBcustom1"
        Me.TBcustom1.Size = New System.Drawing.Size(100, 20)
        Me.TBcustom1.TabIndex = 9
        '
        'CBcm10
        '
        Me.CBcm10.AutoSize = True
        Me.CBcm10.Location = New System.Drawing.Point(363, 19)
        Me.CBcm10.Name = "CBcm10"
        Me.CBcm10.Size = New System.Drawing.Size(90, 30)
        Me.CBcm10.TabIndex = 8
        Me.CBcm10.Text = "Tùy chọn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "vd  .txt , .mp3"
        Me.CBcm10.UseVisualStyleBackColor = True
        '
        'CBcm9
        '
        Me.CBcm9.AutoSize = True
        Me.CBcm9.Location = New System.Drawing.Point(224, 65)
        Me.CBcm9.Name = "CBcm9"
        Me.CBcm9.Size = New System.Drawing.Size(60, 17)
        Me.CBcm9.TabIndex = 7
        Me.CBcm9.Text = "Exe file"
        Me.CBcm9.UseVisualStyleBackColor = True
        '
        'CBcm8
        '
        Me.CBcm8.AutoSize = True
        Me.CBcm8.Location = New System.Drawing.Point(224, 42)
        Me.CBcm8.Name = "CBcm8"
        Me.CBcm8.Size = New System.Drawing.Size(61, 17)
        Me.CBcm8.TabIndex = 4
        Me.CBcm8.Text = "All Files"
        Me.CBcm8.UseVisualStyleBackColor = True
        '
        'CBcm7
        '
        Me.CBcm7.AutoSize = True
        Me.CBcm7.Location = New System.Drawing.Point(131, 65)
        Me.CBcm7.Name = "CBcm7"
        Me.CBcm7.Size = New System.Drawing.Size(55, 17)
        Me.CBcm7.TabIndex = 6
        Me.CBcm7.Text = "Folder"
        Me.CBcm7.UseVisualStyleBackColor = True
        '
        'CBcm6
        '
        Me.CBcm6.AutoSize = True
        Me.CBcm6.Location = New System.Drawing.Point(131, 42)
        Me.CBcm6.Name = "CBcm6"
        Me.CBcm6.Size = New System.Drawing.Size(68, 17)
        Me.CBcm6.TabIndex = 5
        Me.CBcm6.Text = "Directory"
        Me.CBcm6.UseVisualStyleBackColor = True
        '
        'CBcm5
        '
        Me.CBcm5.AutoSize = True
        Me.CBcm5.Location = New System.Drawing.Point(131, 19)
        Me.CBcm5.Name = "CBcm5"
        Me.CBcm5.Size = New System.Drawing.Size(51, 17)
        Me.CBcm5.TabIndex = 4
        Me.CBcm5.Text = "Drive"
        Me.CBcm5.UseVisualStyleBackColor = True
        '
        'CBcm4
        '
        Me.CBcm4.AutoSize = True
        Me.CBcm4.Location = New System.Drawing.Point(224, 19)
        Me.CBcm4.Name = "CBcm4"
        Me.CBcm4.Size = New System.Drawing.Size(121, 17)
        Me.CBcm4.TabIndex = 3
        Me.CBcm4.Text = "AllFilesystemObjects"
        Me.CBcm4.UseVisualStyleBackColor = True
        '
        'CBcm3
        '
        Me.CBcm3.AutoSize = True
        Me.CBcm3.Location = New System.Drawing.Point(6, 65)
        Me.CBcm3.Name = "CBcm3"
        Me.CBcm3.Size = New System.Drawing.Size(83, 17)
        Me.CBcm3.TabIndex = 2
        Me.CBcm3.Text = "Recycle Bin"
        Me.CBcm3.UseVisualStyleBackColor = True
        '
        'CBcm2
        '
        Me.CBcm2.AutoSize = True
        Me.CBcm2.Location = New System.Drawing.Point(6, 42)
        Me.CBcm2.Name = "CBcm2"
        Me.CBcm2.Size = New System.Drawing.Size(97, 17)
        Me.CBcm2.TabIndex = 1
        Me.CBcm2.Text = "My Documents"
        Me.CBcm2.UseVisualStyleBackColor = True
        '
        'CBcm1
        '
        Me.CBcm1.AutoSize = True
        Me.CBcm1.Location = New System.Drawing.Point(6, 19)
        Me.CBcm1.Name = "CBcm1"
        Me.CBcm1.Size = New System.Drawing.Size(88, 17)
        Me.CBcm1.TabIndex = 0
        Me.CBcm1.Text = "My Computer"
        Me.CBcm1.UseVisualStyleBackColor = True
        '
        'TBname
        '
        Me.TBname.Location = New System.Drawing.Point(75, 41)
        Me.TBname.Name = "TBname"
        Me.TBname.Size = New System.Drawing.Size(225, 20)
        Me.TBname.TabIndex = 3
        '
        'CBsdf
        '
        Me.CBsdf.AutoSize = True
        Me.CBsdf.Location = New System.Drawing.Point(331, 41)
        Me.CBsdf.Name = "CBsdf"
        Me.CBsdf.Size = New System.Drawing.Size(117, 17)
        Me.CBsdf.TabIndex = 1
        Me.CBsdf.Text = "Chọn làm mặc định"
        Me.CBsdf.UseVisualStyleBackColor = True
        '
        'TBcmd
        '
        Me.TBcmd.Location = New System.Drawing.Point(75, 68)
        Me.TBcmd.Name = "TBcmd"
        Me.TBcmd.Size = New System.Drawing.Size(225, 20)
        Me.TBcmd.TabIndex = 2
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(6, 20)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(387, 65)
        Me.Lb1.TabIndex = 0
        Me.Lb1.Text = "Vd : Tên : Group Policy ; Command : mmc.exe c:\windows\system32\gpedit.msc" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Comman" & _
            "d"
        '
        'P3
        '
        Me.P3.Controls.Add(Me.GBowrp)
        Me.P3.Controls.Add(Me.Butowsl)
        Me.P3.Controls.Add(Me.TBowadd)
        Me.P3.Controls.Add(Me.Butowadd)
        Me.P3.Controls.Add(Me.Butowdel)
        Me.P3.Controls.Add(Me.LVow)
        Me.P3.Location = New System.Drawing.Point(0, 35)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(510, 465)
        Me.P3.TabIndex = 92
        '
        'GBowrp
        '
        Me.GBowrp.Controls.Add(Me.Butowrpdel)
        Me.GBowrp.Controls.Add(Me.LVowrp)
        Me.GBowrp.Controls.Add(Me.Butowrp)
        Me.GBowrp.Controls.Add(Me.TBowrp)
        Me.GBowrp.Controls.Add(Me.LBowrp)
        Me.GBowrp.Location = New System.Drawing.Point(6, 314)
        Me.GBowrp.Name = "GBowrp"
        Me.GBowrp.Size = New System.Drawing.Size(498, 148)
        Me.GBowrp.TabIndex = 5
        Me.GBowrp.TabStop = False
        Me.GBowrp.Text = "Những Item hiện ở menu 'Open With' của mỗi loại tập tin"
        '
        'Butowrpdel
        '
        Me.Butowrpdel.Image = My.Resources.Resources.del
        Me.Butowrpdel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butowrpdel.Location = New System.Drawing.Point(417, 81)
        Me.Butowrpdel.Name = "Butowrpdel"
        Me.Butowrpdel.Size = New System.Drawing.Size(75, 23)
        Me.Butowrpdel.TabIndex = 7
        Me.Butowrpdel.Text = "Xóa"
        Me.Butowrpdel.UseVisualStyleBackColor = True
        '
        'LVowrp
        '
        Me.LVowrp.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.LVowrp.FullRowSelect = True
        Me.LVowrp.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LVowrp.HideSelection = False
        Me.LVowrp.Location = New System.Drawing.Point(6, 45)
        Me.LVowrp.Name = "LVowrp"
        Me.LVowrp.Size = New System.Drawing.Size(405, 100)
        Me.LVowrp.SmallImageList = Me.ILow
        Me.LVowrp.TabIndex = 6
        Me.LVowrp.UseCompatibleStateImageBehavior = False
        Me.LVowrp.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = ""
        Me.ColumnHeader5.Width = 400
        '
        'ILow
        '
        Me.ILow.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ILow.ImageSize = New System.Drawing.Size(16, 16)
        Me.ILow.TransparentColor = System.Drawing.Color.Transparent
        '
        'Butowrp
        '
        Me.Butowrp.Image = My.Resources.Resources.OK
        Me.Butowrp.Location = New System.Drawing.Point(323, 17)
        Me.Butowrp.Name = "Butowrp"
        Me.Butowrp.Size = New System.Drawing.Size(24, 24)
        Me.Butowrp.TabIndex = 5
        Me.Butowrp.UseVisualStyleBackColor = True
        '
        'TBowrp
        '
        Me.TBowrp.Location = New System.Drawing.Point(217, 19)
        Me.TBowrp.Name = "TBowrp"
        Me.TBowrp.Size = New System.Drawing.Size(100, 20)
        Me.TBowrp.TabIndex = 1
        '
        'LBowrp
        '
        Me.LBowrp.AutoSize = True
        Me.LBowrp.Location = New System.Drawing.Point(6, 23)
        Me.LBowrp.Name = "LBowrp"
        Me.LBowrp.Size = New System.Drawing.Size(205, 13)
        Me.LBowrp.TabIndex = 0
        Me.LBowrp.Text = "Phần mở rộng của tập tin , vd .mp3 ; .bmp"
        '
        'Butowsl
        '
        Me.Butowsl.Image = My.Resources.Resources.openfile
        Me.Butowsl.Location = New System.Drawing.Point(476, 274)
        Me.Butowsl.Name = "Butowsl"
        Me.Butowsl.Size = New System.Drawing.Size(24, 24)
        Me.Butowsl.TabIndex = 4
        Me.Butowsl.UseVisualStyleBackColor = True
        '
        'TBowadd
        '
        Me.TBowadd.Location = New System.Drawing.Point(170, 276)
        Me.TBowadd.Name = "TBowadd"
        Me.TBowadd.Size = New System.Drawing.Size(300, 20)
        Me.TBowadd.TabIndex = 3
        '
        'Butowadd
        '
        Me.Butowadd.Image = My.Resources.Resources.AddToList
        Me.Butowadd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butowadd.Location = New System.Drawing.Point(87, 274)
        Me.Butowadd.Name = "Butowadd"
        Me.Butowadd.Size = New System.Drawing.Size(75, 23)
        Me.Butowadd.TabIndex = 2
        Me.Butowadd.Text = "Thêm"
        Me.Butowadd.UseVisualStyleBackColor = True
        '
        'Butowdel
        '
        Me.Butowdel.Image = My.Resources.Resources.del
        Me.Butowdel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butowdel.Location = New System.Drawing.Point(6, 274)
        Me.Butowdel.Name = "Butowdel"
        Me.Butowdel.Size = New System.Drawing.Size(75, 23)
        Me.Butowdel.TabIndex = 1
        Me.Butowdel.Text = "Xóa"
        Me.Butowdel.UseVisualStyleBackColor = True
        '
        'LVow
        '
        Me.LVow.CheckBoxes = True
        Me.LVow.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4})
        Me.LVow.FullRowSelect = True
        Me.LVow.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVow.HideSelection = False
        Me.LVow.Location = New System.Drawing.Point(3, 3)
        Me.LVow.Name = "LVow"
        Me.LVow.Size = New System.Drawing.Size(503, 265)
        Me.LVow.SmallImageList = Me.ILow
        Me.LVow.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LVow.TabIndex = 0
        Me.LVow.UseCompatibleStateImageBehavior = False
        Me.LVow.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Tên"
        Me.ColumnHeader3.Width = 200
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Tập tin"
        Me.ColumnHeader4.Width = 400
        '
        'OFD
        '
        Me.OFD.Filter = "*.exe|*.exe"
        '
        'PanelContextMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.P3)
        Me.Controls.Add(Me.P2)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelContextMenu"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        Me.P2.ResumeLayout(False)
        Me.GB2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GBco.ResumeLayout(False)
        Me.GBco.PerformLayout()
        Me.P3.ResumeLayout(False)
        Me.P3.PerformLayout()
        Me.GBowrp.ResumeLayout(False)
        Me.GBowrp.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Butopensendto As System.Windows.Forms.Button
    Friend WithEvents CBcmra As System.Windows.Forms.CheckBox
    Friend WithEvents Butnew As System.Windows.Forms.Button
    Friend WithEvents CBcmlp As System.Windows.Forms.CheckBox
    Friend WithEvents CBcmhp As System.Windows.Forms.CheckBox
    Friend WithEvents CBcmax As System.Windows.Forms.CheckBox
    Friend WithEvents CBniow As System.Windows.Forms.CheckBox
    Friend WithEvents CBcmocx As System.Windows.Forms.CheckBox
    Friend WithEvents CBcmdll As System.Windows.Forms.CheckBox
    Friend WithEvents CBcmn As System.Windows.Forms.CheckBox
    Friend WithEvents CBecm As System.Windows.Forms.CheckBox
    Friend WithEvents CBmt As System.Windows.Forms.CheckBox
    Friend WithEvents CBct As System.Windows.Forms.CheckBox
    Friend WithEvents CBst As System.Windows.Forms.CheckBox
    Friend WithEvents CBnvcm As System.Windows.Forms.CheckBox
    Friend WithEvents LLBrepaircm As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbsendtoreset As System.Windows.Forms.LinkLabel
    Friend WithEvents CBcmdhere As System.Windows.Forms.CheckBox
    Friend WithEvents CBnmmcv As System.Windows.Forms.CheckBox
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents P2 As System.Windows.Forms.Panel
    Friend WithEvents CBcm8 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm7 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm6 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm5 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm4 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBcm1 As System.Windows.Forms.CheckBox
    Friend WithEvents TBname As System.Windows.Forms.TextBox
    Friend WithEvents TBcmd As System.Windows.Forms.TextBox
    Friend WithEvents CBsdf As System.Windows.Forms.CheckBox
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents Butok As System.Windows.Forms.Button
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TV As System.Windows.Forms.TreeView
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents TBcmdedit As System.Windows.Forms.TextBox
    Friend WithEvents Butcmdok As System.Windows.Forms.Button
    Friend WithEvents Butdel As System.Windows.Forms.Button
    Friend WithEvents Butsdf As System.Windows.Forms.Button
    Friend WithEvents Butrdf As System.Windows.Forms.Button
    Friend WithEvents Buthelp As System.Windows.Forms.Button
    Friend WithEvents CBcm9 As System.Windows.Forms.CheckBox
    Friend WithEvents GBco As System.Windows.Forms.GroupBox
    Friend WithEvents CBcm10 As System.Windows.Forms.CheckBox
    Friend WithEvents TBcustom1 As System.Windows.Forms.TextBox
    Friend WithEvents TBcustom2 As System.Windows.Forms.TextBox
    Friend WithEvents P3 As System.Windows.Forms.Panel
    Friend WithEvents LVow As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ILow As System.Windows.Forms.ImageList
    Friend WithEvents Butowdel As System.Windows.Forms.Button
    Friend WithEvents Butowsl As System.Windows.Forms.Button
    Friend WithEvents TBowadd As System.Windows.Forms.TextBox
    Friend WithEvents Butowadd As System.Windows.Forms.Button
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GBowrp As System.Windows.Forms.GroupBox
    Friend WithEvents Butowrpdel As System.Windows.Forms.Button
    Friend WithEvents LVowrp As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butowrp As System.Windows.Forms.Button
    Friend WithEvents TBowrp As System.Windows.Forms.TextBox
    Friend WithEvents LBowrp As System.Windows.Forms.Label

End Class
End Namespace
