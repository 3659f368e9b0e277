<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits App.Controls.BaseForm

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
        Me.TC = New App.Controls.RibbonTabControl
        Me.TP1 = New System.Windows.Forms.TabPage
        Me.TSbackup = New System.Windows.Forms.ToolStrip
        Me.SLbbackup = New System.Windows.Forms.ToolStripLabel
        Me.PBbackup = New System.Windows.Forms.ToolStripProgressBar
        Me.RBcustom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBfull = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.CBcab = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBdesc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lbdesc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Butbackup = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LV = New App.Controls.ColumnListView
        Me.CH = New System.Windows.Forms.ColumnHeader
        Me.CH2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.TP2 = New System.Windows.Forms.TabPage
        Me.Butrefresh = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butdel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butrestore = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LVfile = New App.Controls.ColumnListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader
        Me.LVrestore = New App.Controls.ColumnListView
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.TSrestore = New System.Windows.Forms.ToolStrip
        Me.Slbrestore = New System.Windows.Forms.ToolStripLabel
        Me.PBrestore = New System.Windows.Forms.ToolStripProgressBar
        Me.TP3 = New System.Windows.Forms.TabPage
        Me.CustomLayout = New System.Windows.Forms.TableLayoutPanel
        Me.Lb3 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.RB1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.TB1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butcustomsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.RB2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.TB3 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TB2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TSCustom = New System.Windows.Forms.ToolStrip
        Me.SlbCustom = New System.Windows.Forms.ToolStripLabel
        Me.Butcustom = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LVcustom = New App.Controls.ColumnListView
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader
        Me.Lb2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Butdirok = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.BSelectFolder = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBdir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.FoDB = New System.Windows.Forms.FolderBrowserDialog
        Me.SD = New System.Windows.Forms.SaveFileDialog
        Me.OD = New System.Windows.Forms.OpenFileDialog
        Me.Lb1 = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.PPGB = New MineLor.CommonTextProvider
        Me.LFolder = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TC.SuspendLayout()
        Me.TP1.SuspendLayout()
        Me.TSbackup.SuspendLayout()
        Me.TP2.SuspendLayout()
        Me.TSrestore.SuspendLayout()
        Me.TP3.SuspendLayout()
        Me.CustomLayout.SuspendLayout()
        Me.TSCustom.SuspendLayout()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC.Controls.Add(Me.TP1)
        Me.TC.Controls.Add(Me.TP2)
        Me.TC.Controls.Add(Me.TP3)
        Me.TC.Location = New System.Drawing.Point(0, 112)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(684, 422)
        Me.TC.TabIndex = 0
        '
        'TP1
        '
        Me.TP1.Controls.Add(Me.TSbackup)
        Me.TP1.Controls.Add(Me.RBcustom)
        Me.TP1.Controls.Add(Me.RBfull)
        Me.TP1.Controls.Add(Me.CBcab)
        Me.TP1.Controls.Add(Me.TBdesc)
        Me.TP1.Controls.Add(Me.Lbdesc)
        Me.TP1.Controls.Add(Me.Butbackup)
        Me.TP1.Controls.Add(Me.LV)
        Me.TP1.Location = New System.Drawing.Point(4, 25)
        Me.TP1.Name = "TP1"
        Me.TP1.Size = New System.Drawing.Size(676, 393)
        Me.TP1.TabIndex = 0
        Me.TP1.Text = "Sao lưu"
        '
        'TSbackup
        '
        Me.TSbackup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TSbackup.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSbackup.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSbackup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SLbbackup, Me.PBbackup})
        Me.TSbackup.Location = New System.Drawing.Point(0, 368)
        Me.TSbackup.Name = "TSbackup"
        Me.TSbackup.Size = New System.Drawing.Size(676, 25)
        Me.TSbackup.TabIndex = 17
        '
        'SLbbackup
        '
        Me.SLbbackup.Name = "SLbbackup"
        Me.SLbbackup.Size = New System.Drawing.Size(225, 22)
        Me.SLbbackup.Text = "Bạn nên kiểm tra lại tất cả các đường dẫn"
        Me.SLbbackup.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PBbackup
        '
        Me.PBbackup.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.PBbackup.AutoSize = False
        Me.PBbackup.Name = "PBbackup"
        Me.PBbackup.Size = New System.Drawing.Size(100, 15)
        Me.PBbackup.Step = 1
        '
        'RBcustom
        '
        Me.RBcustom.Location = New System.Drawing.Point(5, 26)
        Me.RBcustom.Name = "RBcustom"
        Me.RBcustom.Size = New System.Drawing.Size(310, 20)
        Me.RBcustom.TabIndex = 1
        Me.RBcustom.Text = "Tự chọn , nếu bạn biết nhiều về registry thì nên chọn"
        Me.RBcustom.Values.ExtraText = ""
        Me.RBcustom.Values.Image = Nothing
        Me.RBcustom.Values.Text = "Tự chọn , nếu bạn biết nhiều về registry thì nên chọn"
        '
        'RBfull
        '
        Me.RBfull.Location = New System.Drawing.Point(5, 3)
        Me.RBfull.Name = "RBfull"
        Me.RBfull.Size = New System.Drawing.Size(115, 20)
        Me.RBfull.TabIndex = 0
        Me.RBfull.Text = "Toàn bộ Registry"
        Me.RBfull.Values.ExtraText = ""
        Me.RBfull.Values.Image = Nothing
        Me.RBfull.Values.Text = "Toàn bộ Registry"
        '
        'CBcab
        '
        Me.CBcab.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CBcab.Checked = True
        Me.CBcab.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBcab.Location = New System.Drawing.Point(8, 298)
        Me.CBcab.Name = "CBcab"
        Me.CBcab.Size = New System.Drawing.Size(211, 20)
        Me.CBcab.TabIndex = 10
        Me.CBcab.Text = "Nén để giảm kích thước ( khuyên )"
        Me.CBcab.Values.ExtraText = ""
        Me.CBcab.Values.Image = Nothing
        Me.CBcab.Values.Text = "Nén để giảm kích thước ( khuyên )"
        '
        'TBdesc
        '
        Me.TBdesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TBdesc.Location = New System.Drawing.Point(126, 272)
        Me.TBdesc.Name = "TBdesc"
        Me.TBdesc.Size = New System.Drawing.Size(450, 20)
        Me.TBdesc.TabIndex = 9
        '
        'Lbdesc
        '
        Me.Lbdesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Lbdesc, MineLor.CommonText.Description)
        Me.Lbdesc.Location = New System.Drawing.Point(8, 272)
        Me.Lbdesc.Name = "Lbdesc"
        Me.Lbdesc.Size = New System.Drawing.Size(62, 20)
        Me.Lbdesc.TabIndex = 8
        Me.Lbdesc.Text = "Chú thích"
        Me.Lbdesc.Values.ExtraText = ""
        Me.Lbdesc.Values.Image = Nothing
        Me.Lbdesc.Values.Text = "Chú thích"
        '
        'Butbackup
        '
        Me.Butbackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Butbackup, MineLor.CommonText.Backup)
        Me.PPGB.SetShowText(Me.Butbackup, False)
        Me.Butbackup.Location = New System.Drawing.Point(181, 330)
        Me.Butbackup.Name = "Butbackup"
        Me.Butbackup.Size = New System.Drawing.Size(300, 24)
        Me.Butbackup.TabIndex = 7
        Me.Butbackup.Text = "Sao lưu những tập tin được chọn"
        Me.Butbackup.Values.ExtraText = ""
        Me.Butbackup.Values.Image = Nothing
        Me.Butbackup.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butbackup.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butbackup.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butbackup.Values.Text = "Sao lưu những tập tin được chọn"
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH, Me.CH2, Me.ColumnHeader3})
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(5, 49)
        Me.LV.MultiSelect = False
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(666, 210)
        Me.LV.TabIndex = 4
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'CH
        '
        Me.PPGB.SetCommonText(Me.CH, MineLor.CommonText.Name)
        Me.CH.Text = "Tên"
        Me.CH.Width = 150
        '
        'CH2
        '
        Me.PPGB.SetCommonText(Me.CH2, MineLor.CommonText.Path)
        Me.CH2.Text = "Đường dẫn"
        Me.CH2.Width = 301
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Kích thước KB"
        Me.ColumnHeader3.Width = 90
        '
        'TP2
        '
        Me.PPGB.SetCommonText(Me.TP2, MineLor.CommonText.Restore)
        Me.TP2.Controls.Add(Me.Butrefresh)
        Me.TP2.Controls.Add(Me.Butdel)
        Me.TP2.Controls.Add(Me.Butrestore)
        Me.TP2.Controls.Add(Me.LVfile)
        Me.TP2.Controls.Add(Me.LVrestore)
        Me.TP2.Controls.Add(Me.TSrestore)
        Me.TP2.Location = New System.Drawing.Point(4, 25)
        Me.TP2.Name = "TP2"
        Me.TP2.Size = New System.Drawing.Size(676, 393)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "Phục hồi"
        '
        'Butrefresh
        '
        Me.Butrefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Butrefresh, MineLor.CommonText.Refresh)
        Me.Butrefresh.Location = New System.Drawing.Point(571, 3)
        Me.Butrefresh.Name = "Butrefresh"
        Me.Butrefresh.Size = New System.Drawing.Size(100, 24)
        Me.Butrefresh.TabIndex = 10
        Me.Butrefresh.Text = "Làm tươi"
        Me.Butrefresh.Values.ExtraText = ""
        Me.Butrefresh.Values.Image = Nothing
        Me.Butrefresh.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butrefresh.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butrefresh.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butrefresh.Values.Text = "Làm tươi"
        '
        'Butdel
        '
        Me.Butdel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Butdel, MineLor.CommonText.Delete)
        Me.Butdel.Location = New System.Drawing.Point(571, 33)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(100, 24)
        Me.Butdel.TabIndex = 9
        Me.Butdel.Text = "Xóa"
        Me.Butdel.Values.ExtraText = ""
        Me.Butdel.Values.Image = Nothing
        Me.Butdel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdel.Values.Text = "Xóa"
        '
        'Butrestore
        '
        Me.PPGB.SetCommonText(Me.Butrestore, MineLor.CommonText.Restore)
        Me.PPGB.SetShowText(Me.Butrestore, False)
        Me.Butrestore.Location = New System.Drawing.Point(188, 332)
        Me.Butrestore.Name = "Butrestore"
        Me.Butrestore.Size = New System.Drawing.Size(300, 24)
        Me.Butrestore.TabIndex = 8
        Me.Butrestore.Text = "Phục hồi những tập tin được chọn"
        Me.Butrestore.Values.ExtraText = ""
        Me.Butrestore.Values.Image = Nothing
        Me.Butrestore.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butrestore.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butrestore.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butrestore.Values.Text = "Phục hồi những tập tin được chọn"
        '
        'LVfile
        '
        Me.LVfile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVfile.CheckBoxes = True
        Me.LVfile.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader9})
        Me.LVfile.FullRowSelect = True
        Me.LVfile.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVfile.HideSelection = False
        Me.LVfile.Location = New System.Drawing.Point(5, 173)
        Me.LVfile.Name = "LVfile"
        Me.LVfile.Size = New System.Drawing.Size(666, 150)
        Me.LVfile.TabIndex = 1
        Me.LVfile.UseCompatibleStateImageBehavior = False
        Me.LVfile.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.PPGB.SetCommonText(Me.ColumnHeader1, MineLor.CommonText.Name)
        Me.ColumnHeader1.Text = "Tên"
        Me.ColumnHeader1.Width = 100
        '
        'ColumnHeader2
        '
        Me.PPGB.SetCommonText(Me.ColumnHeader2, MineLor.CommonText.Path)
        Me.ColumnHeader2.Text = "Đường dẫn"
        Me.ColumnHeader2.Width = 220
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "Tập tin backup"
        Me.ColumnHeader9.Width = 220
        '
        'LVrestore
        '
        Me.LVrestore.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVrestore.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7})
        Me.LVrestore.FullRowSelect = True
        Me.LVrestore.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVrestore.HideSelection = False
        Me.LVrestore.Location = New System.Drawing.Point(3, 3)
        Me.LVrestore.Name = "LVrestore"
        Me.LVrestore.Size = New System.Drawing.Size(562, 150)
        Me.LVrestore.TabIndex = 0
        Me.LVrestore.UseCompatibleStateImageBehavior = False
        Me.LVrestore.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.PPGB.SetCommonText(Me.ColumnHeader4, MineLor.CommonText.Name)
        Me.ColumnHeader4.Text = "Tên"
        Me.ColumnHeader4.Width = 97
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Thời gian tạo"
        Me.ColumnHeader5.Width = 142
        '
        'ColumnHeader6
        '
        Me.PPGB.SetCommonText(Me.ColumnHeader6, MineLor.CommonText.Description)
        Me.ColumnHeader6.Text = "Chú thích"
        Me.ColumnHeader6.Width = 231
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Được nén"
        Me.ColumnHeader7.Width = 79
        '
        'TSrestore
        '
        Me.TSrestore.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TSrestore.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSrestore.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSrestore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Slbrestore, Me.PBrestore})
        Me.TSrestore.Location = New System.Drawing.Point(0, 368)
        Me.TSrestore.Name = "TSrestore"
        Me.TSrestore.Size = New System.Drawing.Size(676, 25)
        Me.TSrestore.TabIndex = 16
        '
        'Slbrestore
        '
        Me.Slbrestore.Name = "Slbrestore"
        Me.Slbrestore.Size = New System.Drawing.Size(225, 22)
        Me.Slbrestore.Text = "Bạn nên kiểm tra lại tất cả các đường dẫn"
        Me.Slbrestore.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PBrestore
        '
        Me.PBrestore.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.PBrestore.AutoSize = False
        Me.PBrestore.Name = "PBrestore"
        Me.PBrestore.Size = New System.Drawing.Size(100, 15)
        Me.PBrestore.Step = 1
        '
        'TP3
        '
        Me.PPGB.SetCommonText(Me.TP3, MineLor.CommonText.Options)
        Me.TP3.Controls.Add(Me.CustomLayout)
        Me.TP3.Controls.Add(Me.TSCustom)
        Me.TP3.Controls.Add(Me.Butcustom)
        Me.TP3.Controls.Add(Me.LVcustom)
        Me.TP3.Controls.Add(Me.Lb2)
        Me.TP3.Location = New System.Drawing.Point(4, 25)
        Me.TP3.Name = "TP3"
        Me.TP3.Size = New System.Drawing.Size(676, 393)
        Me.TP3.TabIndex = 2
        Me.TP3.Text = "Tùy chọn"
        '
        'CustomLayout
        '
        Me.CustomLayout.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CustomLayout.AutoSize = True
        Me.CustomLayout.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CustomLayout.ColumnCount = 3
        Me.CustomLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.CustomLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.CustomLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.CustomLayout.Controls.Add(Me.Lb3, 0, 0)
        Me.CustomLayout.Controls.Add(Me.RB1, 0, 1)
        Me.CustomLayout.Controls.Add(Me.TB1, 1, 0)
        Me.CustomLayout.Controls.Add(Me.Butcustomsl, 2, 1)
        Me.CustomLayout.Controls.Add(Me.RB2, 0, 2)
        Me.CustomLayout.Controls.Add(Me.TB3, 1, 2)
        Me.CustomLayout.Controls.Add(Me.TB2, 1, 1)
        Me.CustomLayout.Location = New System.Drawing.Point(8, 242)
        Me.CustomLayout.Name = "TableLayoutPanel1"
        Me.CustomLayout.RowCount = 3
        Me.CustomLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.CustomLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.CustomLayout.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.CustomLayout.Size = New System.Drawing.Size(530, 82)
        Me.CustomLayout.TabIndex = 19
        '
        'Lb3
        '
        Me.Lb3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Lb3, MineLor.CommonText.Path)
        Me.Lb3.Location = New System.Drawing.Point(3, 3)
        Me.Lb3.Name = "Lb3"
        Me.Lb3.Size = New System.Drawing.Size(72, 20)
        Me.Lb3.TabIndex = 6
        Me.Lb3.Text = "Đường dẫn"
        Me.Lb3.Values.ExtraText = ""
        Me.Lb3.Values.Image = Nothing
        Me.Lb3.Values.Text = "Đường dẫn"
        '
        'RB1
        '
        Me.RB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RB1.Checked = True
        Me.RB1.Location = New System.Drawing.Point(3, 29)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(87, 20)
        Me.RB1.TabIndex = 10
        Me.RB1.Text = "Sao lưu đến"
        Me.RB1.Values.ExtraText = ""
        Me.RB1.Values.Image = Nothing
        Me.RB1.Values.Text = "Sao lưu đến"
        '
        'TB1
        '
        Me.TB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TB1.BackColor = System.Drawing.SystemColors.Window
        Me.TB1.Location = New System.Drawing.Point(96, 3)
        Me.TB1.Name = "TB1"
        Me.TB1.ReadOnly = True
        Me.TB1.Size = New System.Drawing.Size(350, 20)
        Me.TB1.TabIndex = 7
        '
        'Butcustomsl
        '
        Me.Butcustomsl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Butcustomsl, MineLor.CommonText.Browse)
        Me.Butcustomsl.Location = New System.Drawing.Point(452, 29)
        Me.Butcustomsl.Name = "Butcustomsl"
        Me.CustomLayout.SetRowSpan(Me.Butcustomsl, 2)
        Me.Butcustomsl.Size = New System.Drawing.Size(75, 50)
        Me.Butcustomsl.TabIndex = 12
        Me.Butcustomsl.Text = "Duyệt"
        Me.Butcustomsl.Values.ExtraText = ""
        Me.Butcustomsl.Values.Image = Nothing
        Me.Butcustomsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcustomsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcustomsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcustomsl.Values.Text = "Duyệt"
        '
        'RB2
        '
        Me.RB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RB2.Location = New System.Drawing.Point(3, 59)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(85, 20)
        Me.RB2.TabIndex = 11
        Me.RB2.Text = "Phục hồi từ"
        Me.RB2.Values.ExtraText = ""
        Me.RB2.Values.Image = Nothing
        Me.RB2.Values.Text = "Phục hồi từ"
        '
        'TB3
        '
        Me.TB3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TB3.BackColor = System.Drawing.SystemColors.Window
        Me.TB3.Enabled = False
        Me.TB3.Location = New System.Drawing.Point(96, 59)
        Me.TB3.Name = "TB3"
        Me.TB3.ReadOnly = True
        Me.TB3.Size = New System.Drawing.Size(350, 20)
        Me.TB3.TabIndex = 9
        '
        'TB2
        '
        Me.TB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TB2.BackColor = System.Drawing.SystemColors.Window
        Me.TB2.Location = New System.Drawing.Point(96, 29)
        Me.TB2.Name = "TB2"
        Me.TB2.ReadOnly = True
        Me.TB2.Size = New System.Drawing.Size(350, 20)
        Me.TB2.TabIndex = 8
        '
        'TSCustom
        '
        Me.TSCustom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TSCustom.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TSCustom.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TSCustom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SlbCustom})
        Me.TSCustom.Location = New System.Drawing.Point(0, 368)
        Me.TSCustom.Name = "TSCustom"
        Me.TSCustom.Size = New System.Drawing.Size(676, 25)
        Me.TSCustom.TabIndex = 18
        '
        'SlbCustom
        '
        Me.SlbCustom.Name = "SlbCustom"
        Me.SlbCustom.Size = New System.Drawing.Size(225, 22)
        Me.SlbCustom.Text = "Bạn nên kiểm tra lại tất cả các đường dẫn"
        Me.SlbCustom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Butcustom
        '
        Me.Butcustom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PPGB.SetCommonText(Me.Butcustom, MineLor.CommonText.Execute)
        Me.Butcustom.Location = New System.Drawing.Point(238, 333)
        Me.Butcustom.Name = "Butcustom"
        Me.Butcustom.Size = New System.Drawing.Size(200, 24)
        Me.Butcustom.TabIndex = 14
        Me.Butcustom.Text = "Thực hiện"
        Me.Butcustom.Values.ExtraText = ""
        Me.Butcustom.Values.Image = Nothing
        Me.Butcustom.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcustom.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcustom.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcustom.Values.Text = "Thực hiện"
        '
        'LVcustom
        '
        Me.LVcustom.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LVcustom.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader8, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.LVcustom.FullRowSelect = True
        Me.LVcustom.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LVcustom.HideSelection = False
        Me.LVcustom.Location = New System.Drawing.Point(3, 33)
        Me.LVcustom.MultiSelect = False
        Me.LVcustom.Name = "LVcustom"
        Me.LVcustom.Size = New System.Drawing.Size(668, 203)
        Me.LVcustom.TabIndex = 5
        Me.LVcustom.UseCompatibleStateImageBehavior = False
        Me.LVcustom.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader8
        '
        Me.PPGB.SetCommonText(Me.ColumnHeader8, MineLor.CommonText.Name)
        Me.ColumnHeader8.Text = "Tên"
        Me.ColumnHeader8.Width = 150
        '
        'ColumnHeader10
        '
        Me.PPGB.SetCommonText(Me.ColumnHeader10, MineLor.CommonText.Path)
        Me.ColumnHeader10.Text = "Đường dẫn"
        Me.ColumnHeader10.Width = 301
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "Kích thước KB"
        Me.ColumnHeader11.Width = 90
        '
        'Lb2
        '
        Me.Lb2.Location = New System.Drawing.Point(8, 3)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(526, 20)
        Me.Lb2.TabIndex = 0
        Me.Lb2.Text = "Nếu bạn nắm rõ Windows , phần này sẽ giúp bạn sao lưu và phục hồi tùy ý những tập" & _
            " tin HIVE"
        Me.Lb2.Values.ExtraText = ""
        Me.Lb2.Values.Image = Nothing
        Me.Lb2.Values.Text = "Nếu bạn nắm rõ Windows , phần này sẽ giúp bạn sao lưu và phục hồi tùy ý những tập" & _
            " tin HIVE"
        '
        'Butdirok
        '
        Me.PPGB.SetCommonText(Me.Butdirok, MineLor.CommonText.Accept)
        Me.Butdirok.Location = New System.Drawing.Point(449, 80)
        Me.Butdirok.Name = "Butdirok"
        Me.Butdirok.Size = New System.Drawing.Size(100, 24)
        Me.Butdirok.TabIndex = 2
        Me.Butdirok.Text = "Chấp nhận"
        Me.Butdirok.Values.ExtraText = ""
        Me.Butdirok.Values.Image = Nothing
        Me.Butdirok.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdirok.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdirok.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdirok.Values.Text = "Chấp nhận"
        '
        'BSelectFolder
        '
        Me.PPGB.SetCommonText(Me.BSelectFolder, MineLor.CommonText.Browse)
        Me.PPGB.SetShowText(Me.BSelectFolder, False)
        Me.BSelectFolder.Location = New System.Drawing.Point(418, 80)
        Me.BSelectFolder.Name = "BSelectFolder"
        Me.BSelectFolder.Size = New System.Drawing.Size(25, 24)
        Me.BSelectFolder.TabIndex = 1
        Me.BSelectFolder.Values.ExtraText = ""
        Me.BSelectFolder.Values.Image = Nothing
        Me.BSelectFolder.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BSelectFolder.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BSelectFolder.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BSelectFolder.Values.Text = ""
        '
        'TBdir
        '
        Me.TBdir.Location = New System.Drawing.Point(12, 82)
        Me.TBdir.Name = "TBdir"
        Me.TBdir.Size = New System.Drawing.Size(400, 20)
        Me.TBdir.TabIndex = 0
        '
        'Lb1
        '
        Me.Lb1.AutoSize = False
        Me.Lb1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lb1.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.Lb1.Location = New System.Drawing.Point(0, 0)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(684, 50)
        Me.Lb1.TabIndex = 18
        Me.Lb1.Text = "Chương trình này sẽ giúp bạn dễ dàng sao lưu và phục hồi trực tiếp các tập tin HIV" & _
            "E" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn cần chọn thư mục để lưu nhữ" & _
            "ng tập tin HIVE , thường sẽ mất cỡ 30-50 MB cho 1 lần sao lưu nếu không nén"
        Me.Lb1.Values.Description = ""
        Me.Lb1.Values.Heading = "Chương trình này sẽ giúp bạn dễ dàng sao lưu và phục hồi trực tiếp các tập tin HIV" & _
            "E" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn cần chọn thư mục để lưu nhữ" & _
            "ng tập tin HIVE , thường sẽ mất cỡ 30-50 MB cho 1 lần sao lưu nếu không nén"
        Me.Lb1.Values.Image = Nothing
        '
        'LFolder
        '
        Me.LFolder.Location = New System.Drawing.Point(12, 56)
        Me.LFolder.Name = "LFolder"
        Me.LFolder.Size = New System.Drawing.Size(175, 20)
        Me.LFolder.TabIndex = 21
        Me.LFolder.Text = "Thư mục chứa các bản sao lưu"
        Me.LFolder.Values.ExtraText = ""
        Me.LFolder.Values.Image = Nothing
        Me.LFolder.Values.Text = "Thư mục chứa các bản sao lưu"
        '
        'MainForm
        '
        Me.FormSettings.Enabled = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 534)
        Me.Controls.Add(Me.Lb1)
        Me.Controls.Add(Me.Butdirok)
        Me.Controls.Add(Me.TBdir)
        Me.Controls.Add(Me.BSelectFolder)
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.LFolder)
        Me.Name = "MainForm"
        Me.Text = "Registry Backup"
        Me.TC.ResumeLayout(False)
        Me.TP1.ResumeLayout(False)
        Me.TP1.PerformLayout()
        Me.TSbackup.ResumeLayout(False)
        Me.TSbackup.PerformLayout()
        Me.TP2.ResumeLayout(False)
        Me.TP2.PerformLayout()
        Me.TSrestore.ResumeLayout(False)
        Me.TSrestore.PerformLayout()
        Me.TP3.ResumeLayout(False)
        Me.TP3.PerformLayout()
        Me.CustomLayout.ResumeLayout(False)
        Me.CustomLayout.PerformLayout()
        Me.TSCustom.ResumeLayout(False)
        Me.TSCustom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TC As App.Controls.RibbonTabControl
    Private WithEvents TP1 As System.Windows.Forms.TabPage
    Private WithEvents TP2 As System.Windows.Forms.TabPage
    Private WithEvents RBcustom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBfull As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents Butdirok As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BSelectFolder As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBdir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents FoDB As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents LV As App.Controls.ColumnListView
    Private WithEvents CH As System.Windows.Forms.ColumnHeader
    Private WithEvents CH2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents TBdesc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lbdesc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Butbackup As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBcab As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LVrestore As App.Controls.ColumnListView
    Private WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Private WithEvents LVfile As App.Controls.ColumnListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents Butrestore As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Private WithEvents Butdel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butrefresh As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TP3 As System.Windows.Forms.TabPage
    Private WithEvents LVcustom As App.Controls.ColumnListView
    Private WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Private WithEvents Lb2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Butcustomsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents RB2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RB1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TB3 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TB2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TB1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lb3 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents SD As System.Windows.Forms.SaveFileDialog
    Private WithEvents OD As System.Windows.Forms.OpenFileDialog
    Private WithEvents Butcustom As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TSbackup As System.Windows.Forms.ToolStrip
    Private WithEvents PBbackup As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents SLbbackup As System.Windows.Forms.ToolStripLabel
    Private WithEvents TSCustom As System.Windows.Forms.ToolStrip
    Private WithEvents SlbCustom As System.Windows.Forms.ToolStripLabel
    Private WithEvents TSrestore As System.Windows.Forms.ToolStrip
    Private WithEvents Slbrestore As System.Windows.Forms.ToolStripLabel
    Private WithEvents PBrestore As System.Windows.Forms.ToolStripProgressBar
    Private WithEvents Lb1 As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents CustomLayout As System.Windows.Forms.TableLayoutPanel
    Private WithEvents PPGB As MineLor.CommonTextProvider
    Private WithEvents LFolder As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
