<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso Not components Is Nothing Then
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
        Me.TC = New RibbonTabControl
        Me.TPSplit = New System.Windows.Forms.TabPage
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel
        Me.Butslfile = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LFileSize = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBfile = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LSplitInfo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TCSplit = New RibbonTabControl
        Me.TPSplitSplit = New System.Windows.Forms.TabPage
        Me.LSplitDestination = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBSplitDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.RBSplitBySize = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBSplitByCount = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.LSize = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDsize = New System.Windows.Forms.NumericUpDown
        Me.NUDcount = New System.Windows.Forms.NumericUpDown
        Me.BSplitDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LSplitNote = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBCreateBatFile = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TPCopy = New System.Windows.Forms.TabPage
        Me.LCopyTo = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBCopyTo = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.LCopyAt = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDcopystart = New System.Windows.Forms.NumericUpDown
        Me.Lbcopysize = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDcopyend = New System.Windows.Forms.NumericUpDown
        Me.RBCopyByEndPosition = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.NUDcopysize = New System.Windows.Forms.NumericUpDown
        Me.RBCopyBySize = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.BCopyTo = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LSplit = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButSplitStop = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButSplitStart = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TP2 = New System.Windows.Forms.TabPage
        Me.BJoinInto = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LJoinInto = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBJoinInto = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LV = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.TS = New System.Windows.Forms.ToolStrip
        Me.Butjoinstart = New System.Windows.Forms.ToolStripButton
        Me.Butjoinstop = New System.Windows.Forms.ToolStripButton
        Me.Butadd = New System.Windows.Forms.ToolStripButton
        Me.Butdel = New System.Windows.Forms.ToolStripButton
        Me.Butup = New System.Windows.Forms.ToolStripButton
        Me.Butdown = New System.Windows.Forms.ToolStripButton
        Me.RBJoinAnyFiles = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBJoinFilesByProgram = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.PB = New System.Windows.Forms.ProgressBar
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.EP = New GroupArranger
        Me.BGW = New MineLor.CommonTextProvider
        Me.TC.SuspendLayout()
        Me.TPSplit.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TCSplit.SuspendLayout()
        Me.TPSplitSplit.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        CType(Me.NUDsize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDcount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TPCopy.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        CType(Me.NUDcopystart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDcopyend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDcopysize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TP2.SuspendLayout()
        Me.TS.SuspendLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPSplit)
        Me.TC.Controls.Add(Me.TP2)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(594, 329)
        Me.TC.TabIndex = 0
        '
        'TPSplit
        '
        Me.TPSplit.Controls.Add(Me.TableLayoutPanel6)
        Me.TPSplit.Controls.Add(Me.TCSplit)
        Me.TPSplit.Controls.Add(Me.ButSplitStop)
        Me.TPSplit.Controls.Add(Me.ButSplitStart)
        Me.TPSplit.Location = New System.Drawing.Point(4, 25)
        Me.TPSplit.Name = "TPSplit"
        Me.TPSplit.Padding = New System.Windows.Forms.Padding(3)
        Me.TPSplit.Size = New System.Drawing.Size(586, 300)
        Me.TPSplit.TabIndex = 0
        Me.TPSplit.Text = "Chia nhỏ tập tin"
        Me.TPSplit.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.AutoSize = True
        Me.TableLayoutPanel6.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel6.Controls.Add(Me.Butslfile, 2, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LFileSize, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TBfile, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.LSplitInfo, 0, 0)
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(8, 6)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(430, 58)
        Me.TableLayoutPanel6.TabIndex = 8
        '
        'Butslfile
        '
        Me.BGW.SetCommonText(Me.Butslfile, MineLor.CommonText.Browse)
        Me.BGW.SetShowText(Me.Butslfile, False)
        Me.Butslfile.Location = New System.Drawing.Point(402, 3)
        Me.Butslfile.Name = "Butslfile"
        Me.Butslfile.Size = New System.Drawing.Size(25, 24)
        Me.Butslfile.TabIndex = 2
        Me.Butslfile.Values.ExtraText = ""
        Me.Butslfile.Values.Image = Nothing
        Me.Butslfile.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butslfile.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butslfile.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butslfile.Values.Text = ""
        '
        'LFileSize
        '
        Me.LFileSize.Location = New System.Drawing.Point(96, 33)
        Me.LFileSize.Name = "LFileSize"
        Me.LFileSize.Size = New System.Drawing.Size(39, 20)
        Me.LFileSize.TabIndex = 4
        Me.LFileSize.Text = "Bytes"
        Me.LFileSize.Values.ExtraText = ""
        Me.LFileSize.Values.Image = Nothing
        Me.LFileSize.Values.Text = "Bytes"
        '
        'TBfile
        '
        Me.TBfile.BackColor = System.Drawing.Color.White
        Me.TBfile.Location = New System.Drawing.Point(96, 3)
        Me.TBfile.Name = "TBfile"
        Me.TBfile.ReadOnly = True
        Me.TBfile.Size = New System.Drawing.Size(300, 20)
        Me.TBfile.TabIndex = 1
        '
        'LSplitInfo
        '
        Me.LSplitInfo.Location = New System.Drawing.Point(3, 3)
        Me.LSplitInfo.Name = "LSplitInfo"
        Me.TableLayoutPanel6.SetRowSpan(Me.LSplitInfo, 2)
        Me.LSplitInfo.Size = New System.Drawing.Size(87, 52)
        Me.LSplitInfo.TabIndex = 0
        Me.LSplitInfo.Text = "Tập tin nguồn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kích th" & _
            "ước"
        Me.LSplitInfo.Values.ExtraText = ""
        Me.LSplitInfo.Values.Image = Nothing
        Me.LSplitInfo.Values.Text = "Tập tin nguồn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Kích th" & _
            "ước"
        '
        'TCSplit
        '
        Me.TCSplit.Controls.Add(Me.TPSplitSplit)
        Me.TCSplit.Controls.Add(Me.TPCopy)
        Me.TCSplit.Enabled = False
        Me.TCSplit.Location = New System.Drawing.Point(11, 71)
        Me.TCSplit.Name = "TCSplit"
        Me.TCSplit.SelectedIndex = 0
        Me.TCSplit.Size = New System.Drawing.Size(567, 180)
        Me.TCSplit.TabIndex = 5
        '
        'TPSplitSplit
        '
        Me.TPSplitSplit.Controls.Add(Me.LSplitDestination)
        Me.TPSplitSplit.Controls.Add(Me.TBSplitDestination)
        Me.TPSplitSplit.Controls.Add(Me.TableLayoutPanel5)
        Me.TPSplitSplit.Controls.Add(Me.BSplitDestination)
        Me.TPSplitSplit.Controls.Add(Me.LSplitNote)
        Me.TPSplitSplit.Controls.Add(Me.CBCreateBatFile)
        Me.TPSplitSplit.Location = New System.Drawing.Point(4, 25)
        Me.TPSplitSplit.Name = "TPSplitSplit"
        Me.TPSplitSplit.Padding = New System.Windows.Forms.Padding(3)
        Me.TPSplitSplit.Size = New System.Drawing.Size(559, 151)
        Me.TPSplitSplit.TabIndex = 0
        Me.TPSplitSplit.Text = "Chia nhỏ thành nhiều phần"
        Me.TPSplitSplit.UseVisualStyleBackColor = True
        '
        'LSplitDestination
        '
        Me.EP.SetArrangeGroup(Me.LSplitDestination, 1)
        Me.LSplitDestination.Location = New System.Drawing.Point(6, 71)
        Me.LSplitDestination.Name = "LSplitDestination"
        Me.LSplitDestination.Size = New System.Drawing.Size(84, 20)
        Me.LSplitDestination.TabIndex = 5
        Me.LSplitDestination.Text = "Thư mục đích"
        Me.LSplitDestination.Values.ExtraText = ""
        Me.LSplitDestination.Values.Image = Nothing
        Me.LSplitDestination.Values.Text = "Thư mục đích"
        '
        'TBSplitDestination
        '
        Me.EP.SetArrangeGroup(Me.TBSplitDestination, 1)
        Me.EP.SetArrangeGroupIndex(Me.TBSplitDestination, 1)
        Me.TBSplitDestination.BackColor = System.Drawing.Color.White
        Me.TBSplitDestination.Location = New System.Drawing.Point(96, 70)
        Me.TBSplitDestination.Name = "TBSplitDestination"
        Me.TBSplitDestination.ReadOnly = True
        Me.TBSplitDestination.Size = New System.Drawing.Size(300, 20)
        Me.TBSplitDestination.TabIndex = 6
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel5.Controls.Add(Me.RBSplitBySize, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.RBSplitByCount, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.LSize, 2, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.NUDsize, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.NUDcount, 1, 1)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(450, 52)
        Me.TableLayoutPanel5.TabIndex = 11
        '
        'RBSplitBySize
        '
        Me.RBSplitBySize.Checked = True
        Me.RBSplitBySize.Location = New System.Drawing.Point(3, 3)
        Me.RBSplitBySize.Name = "RBSplitBySize"
        Me.RBSplitBySize.Size = New System.Drawing.Size(190, 20)
        Me.RBSplitBySize.TabIndex = 0
        Me.RBSplitBySize.Text = "Tính theo kích thước mỗi phần"
        Me.RBSplitBySize.Values.ExtraText = ""
        Me.RBSplitBySize.Values.Image = Nothing
        Me.RBSplitBySize.Values.Text = "Tính theo kích thước mỗi phần"
        '
        'RBSplitByCount
        '
        Me.RBSplitByCount.Location = New System.Drawing.Point(3, 29)
        Me.RBSplitByCount.Name = "RBSplitByCount"
        Me.RBSplitByCount.Size = New System.Drawing.Size(173, 20)
        Me.RBSplitByCount.TabIndex = 3
        Me.RBSplitByCount.Text = "Tính theo số phần được tạo"
        Me.RBSplitByCount.Values.ExtraText = ""
        Me.RBSplitByCount.Values.Image = Nothing
        Me.RBSplitByCount.Values.Text = "Tính theo số phần được tạo"
        '
        'LSize
        '
        Me.LSize.Location = New System.Drawing.Point(325, 3)
        Me.LSize.Name = "LSize"
        Me.LSize.Size = New System.Drawing.Size(122, 20)
        Me.LSize.TabIndex = 2
        Me.LSize.Text = "Bytes = 0 KB = 0 MB"
        Me.LSize.Values.ExtraText = ""
        Me.LSize.Values.Image = Nothing
        Me.LSize.Values.Text = "Bytes = 0 KB = 0 MB"
        '
        'NUDsize
        '
        Me.NUDsize.BackColor = System.Drawing.Color.White
        Me.NUDsize.Location = New System.Drawing.Point(199, 3)
        Me.NUDsize.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDsize.Name = "NUDsize"
        Me.NUDsize.Size = New System.Drawing.Size(120, 20)
        Me.NUDsize.TabIndex = 1
        Me.NUDsize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDcount
        '
        Me.NUDcount.BackColor = System.Drawing.Color.White
        Me.NUDcount.Enabled = False
        Me.NUDcount.Location = New System.Drawing.Point(199, 29)
        Me.NUDcount.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDcount.Name = "NUDcount"
        Me.NUDcount.Size = New System.Drawing.Size(120, 20)
        Me.NUDcount.TabIndex = 4
        Me.NUDcount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BSplitDestination
        '
        Me.EP.SetArrangeGroup(Me.BSplitDestination, 1)
        Me.EP.SetArrangeGroupIndex(Me.BSplitDestination, 2)
        Me.BGW.SetCommonText(Me.BSplitDestination, MineLor.CommonText.Browse)
        Me.BGW.SetShowText(Me.BSplitDestination, False)
        Me.BSplitDestination.Location = New System.Drawing.Point(402, 69)
        Me.BSplitDestination.Name = "BSplitDestination"
        Me.BSplitDestination.Size = New System.Drawing.Size(25, 24)
        Me.BSplitDestination.TabIndex = 7
        Me.BSplitDestination.Values.ExtraText = ""
        Me.BSplitDestination.Values.Image = Nothing
        Me.BSplitDestination.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BSplitDestination.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BSplitDestination.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BSplitDestination.Values.Text = ""
        '
        'LSplitNote
        '
        Me.LSplitNote.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSplitNote.Location = New System.Drawing.Point(10, 126)
        Me.LSplitNote.Name = "LSplitNote"
        Me.LSplitNote.Size = New System.Drawing.Size(205, 20)
        Me.LSplitNote.TabIndex = 9
        Me.LSplitNote.Text = "Bạn đừng đổi tên những tập tin này"
        Me.LSplitNote.Values.ExtraText = ""
        Me.LSplitNote.Values.Image = Nothing
        Me.LSplitNote.Values.Text = "Bạn đừng đổi tên những tập tin này"
        '
        'CBCreateBatFile
        '
        Me.CBCreateBatFile.Checked = True
        Me.CBCreateBatFile.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBCreateBatFile.Location = New System.Drawing.Point(10, 100)
        Me.CBCreateBatFile.Name = "CBCreateBatFile"
        Me.CBCreateBatFile.Size = New System.Drawing.Size(264, 20)
        Me.CBCreateBatFile.TabIndex = 8
        Me.CBCreateBatFile.Text = "Tạo tập tin .BAT để dễ ghép ~ tập tin này lại"
        Me.CBCreateBatFile.Values.ExtraText = ""
        Me.CBCreateBatFile.Values.Image = Nothing
        Me.CBCreateBatFile.Values.Text = "Tạo tập tin .BAT để dễ ghép ~ tập tin này lại"
        '
        'TPCopy
        '
        Me.TPCopy.Controls.Add(Me.LCopyTo)
        Me.TPCopy.Controls.Add(Me.TBCopyTo)
        Me.TPCopy.Controls.Add(Me.TableLayoutPanel4)
        Me.TPCopy.Controls.Add(Me.BCopyTo)
        Me.TPCopy.Controls.Add(Me.LSplit)
        Me.TPCopy.Location = New System.Drawing.Point(4, 25)
        Me.TPCopy.Name = "TPCopy"
        Me.TPCopy.Padding = New System.Windows.Forms.Padding(3)
        Me.TPCopy.Size = New System.Drawing.Size(559, 151)
        Me.TPCopy.TabIndex = 1
        Me.TPCopy.Text = "Copy lấy 1 phần tùy ý"
        Me.TPCopy.UseVisualStyleBackColor = True
        '
        'LCopyTo
        '
        Me.EP.SetArrangeGroup(Me.LCopyTo, 2)
        Me.LCopyTo.Location = New System.Drawing.Point(12, 117)
        Me.LCopyTo.Name = "LCopyTo"
        Me.LCopyTo.Size = New System.Drawing.Size(63, 20)
        Me.LCopyTo.TabIndex = 6
        Me.LCopyTo.Text = "Copy đến"
        Me.LCopyTo.Values.ExtraText = ""
        Me.LCopyTo.Values.Image = Nothing
        Me.LCopyTo.Values.Text = "Copy đến"
        '
        'TBCopyTo
        '
        Me.EP.SetArrangeGroup(Me.TBCopyTo, 2)
        Me.EP.SetArrangeGroupIndex(Me.TBCopyTo, 1)
        Me.TBCopyTo.BackColor = System.Drawing.Color.White
        Me.TBCopyTo.Location = New System.Drawing.Point(81, 116)
        Me.TBCopyTo.Name = "TBCopyTo"
        Me.TBCopyTo.ReadOnly = True
        Me.TBCopyTo.Size = New System.Drawing.Size(300, 20)
        Me.TBCopyTo.TabIndex = 4
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel4.Controls.Add(Me.LCopyAt, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.NUDcopystart, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Lbcopysize, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.NUDcopyend, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.RBCopyByEndPosition, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.NUDcopysize, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.RBCopyBySize, 0, 2)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(9, 30)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 3
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(431, 78)
        Me.TableLayoutPanel4.TabIndex = 13
        '
        'LCopyAt
        '
        Me.LCopyAt.Location = New System.Drawing.Point(3, 3)
        Me.LCopyAt.Name = "LCopyAt"
        Me.LCopyAt.Size = New System.Drawing.Size(138, 20)
        Me.LCopyAt.TabIndex = 0
        Me.LCopyAt.Text = "Vị trí Byte bắt đầu copy"
        Me.LCopyAt.Values.ExtraText = ""
        Me.LCopyAt.Values.Image = Nothing
        Me.LCopyAt.Values.Text = "Vị trí Byte bắt đầu copy"
        '
        'NUDcopystart
        '
        Me.NUDcopystart.Location = New System.Drawing.Point(185, 3)
        Me.NUDcopystart.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDcopystart.Name = "NUDcopystart"
        Me.NUDcopystart.Size = New System.Drawing.Size(120, 20)
        Me.NUDcopystart.TabIndex = 1
        Me.NUDcopystart.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbcopysize
        '
        Me.Lbcopysize.Location = New System.Drawing.Point(311, 55)
        Me.Lbcopysize.Name = "Lbcopysize"
        Me.Lbcopysize.Size = New System.Drawing.Size(117, 20)
        Me.Lbcopysize.TabIndex = 11
        Me.Lbcopysize.Text = "Byte = 0 KB = 0 MB"
        Me.Lbcopysize.Values.ExtraText = ""
        Me.Lbcopysize.Values.Image = Nothing
        Me.Lbcopysize.Values.Text = "Byte = 0 KB = 0 MB"
        '
        'NUDcopyend
        '
        Me.NUDcopyend.BackColor = System.Drawing.Color.White
        Me.NUDcopyend.Location = New System.Drawing.Point(185, 29)
        Me.NUDcopyend.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDcopyend.Name = "NUDcopyend"
        Me.NUDcopyend.Size = New System.Drawing.Size(120, 20)
        Me.NUDcopyend.TabIndex = 2
        Me.NUDcopyend.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RBCopyByEndPosition
        '
        Me.RBCopyByEndPosition.Location = New System.Drawing.Point(3, 29)
        Me.RBCopyByEndPosition.Name = "RBCopyByEndPosition"
        Me.RBCopyByEndPosition.Size = New System.Drawing.Size(176, 20)
        Me.RBCopyByEndPosition.TabIndex = 8
        Me.RBCopyByEndPosition.Text = "Tính theo vị trí Byte kết thúc"
        Me.RBCopyByEndPosition.Values.ExtraText = ""
        Me.RBCopyByEndPosition.Values.Image = Nothing
        Me.RBCopyByEndPosition.Values.Text = "Tính theo vị trí Byte kết thúc"
        '
        'NUDcopysize
        '
        Me.NUDcopysize.BackColor = System.Drawing.Color.White
        Me.NUDcopysize.Location = New System.Drawing.Point(185, 55)
        Me.NUDcopysize.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.NUDcopysize.Name = "NUDcopysize"
        Me.NUDcopysize.Size = New System.Drawing.Size(120, 20)
        Me.NUDcopysize.TabIndex = 10
        Me.NUDcopysize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RBCopyBySize
        '
        Me.RBCopyBySize.Checked = True
        Me.RBCopyBySize.Location = New System.Drawing.Point(3, 55)
        Me.RBCopyBySize.Name = "RBCopyBySize"
        Me.RBCopyBySize.Size = New System.Drawing.Size(134, 20)
        Me.RBCopyBySize.TabIndex = 9
        Me.RBCopyBySize.Text = "Tính theo kích thước"
        Me.RBCopyBySize.Values.ExtraText = ""
        Me.RBCopyBySize.Values.Image = Nothing
        Me.RBCopyBySize.Values.Text = "Tính theo kích thước"
        '
        'BCopyTo
        '
        Me.EP.SetArrangeGroup(Me.BCopyTo, 2)
        Me.EP.SetArrangeGroupIndex(Me.BCopyTo, 2)
        Me.BGW.SetCommonText(Me.BCopyTo, MineLor.CommonText.Browse)
        Me.BGW.SetShowText(Me.BCopyTo, False)
        Me.BCopyTo.Location = New System.Drawing.Point(387, 115)
        Me.BCopyTo.Name = "BCopyTo"
        Me.BCopyTo.Size = New System.Drawing.Size(25, 24)
        Me.BCopyTo.TabIndex = 5
        Me.BCopyTo.Values.ExtraText = ""
        Me.BCopyTo.Values.Image = Nothing
        Me.BCopyTo.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BCopyTo.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BCopyTo.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BCopyTo.Values.Text = ""
        '
        'LSplit
        '
        Me.LSplit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LSplit.Location = New System.Drawing.Point(6, 4)
        Me.LSplit.Name = "LSplit"
        Me.LSplit.Size = New System.Drawing.Size(384, 20)
        Me.LSplit.TabIndex = 7
        Me.LSplit.Text = "Vị trí Byte đầu tiên của tập tin là 1 ; vị trí Byte cuối cùng = kích thước"
        Me.LSplit.Values.ExtraText = ""
        Me.LSplit.Values.Image = Nothing
        Me.LSplit.Values.Text = "Vị trí Byte đầu tiên của tập tin là 1 ; vị trí Byte cuối cùng = kích thước"
        '
        'ButSplitStop
        '
        Me.BGW.SetCommonText(Me.ButSplitStop, MineLor.CommonText.Stop)
        Me.ButSplitStop.Enabled = False
        Me.ButSplitStop.Location = New System.Drawing.Point(296, 267)
        Me.ButSplitStop.Name = "ButSplitStop"
        Me.ButSplitStop.Size = New System.Drawing.Size(75, 24)
        Me.ButSplitStop.TabIndex = 7
        Me.ButSplitStop.Text = "Dừng lại"
        Me.ButSplitStop.Values.ExtraText = ""
        Me.ButSplitStop.Values.Image = Nothing
        Me.ButSplitStop.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSplitStop.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSplitStop.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSplitStop.Values.Text = "Dừng lại"
        '
        'ButSplitStart
        '
        Me.BGW.SetCommonText(Me.ButSplitStart, MineLor.CommonText.start)
        Me.ButSplitStart.Enabled = False
        Me.ButSplitStart.Location = New System.Drawing.Point(215, 267)
        Me.ButSplitStart.Name = "ButSplitStart"
        Me.ButSplitStart.Size = New System.Drawing.Size(75, 24)
        Me.ButSplitStart.TabIndex = 6
        Me.ButSplitStart.Text = "Bắt đầu"
        Me.ButSplitStart.Values.ExtraText = ""
        Me.ButSplitStart.Values.Image = Nothing
        Me.ButSplitStart.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSplitStart.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSplitStart.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSplitStart.Values.Text = "Bắt đầu"
        '
        'TP2
        '
        Me.TP2.Controls.Add(Me.BJoinInto)
        Me.TP2.Controls.Add(Me.LJoinInto)
        Me.TP2.Controls.Add(Me.TBJoinInto)
        Me.TP2.Controls.Add(Me.LV)
        Me.TP2.Controls.Add(Me.TS)
        Me.TP2.Controls.Add(Me.RBJoinAnyFiles)
        Me.TP2.Controls.Add(Me.RBJoinFilesByProgram)
        Me.TP2.Location = New System.Drawing.Point(4, 25)
        Me.TP2.Name = "TP2"
        Me.TP2.Padding = New System.Windows.Forms.Padding(3)
        Me.TP2.Size = New System.Drawing.Size(586, 300)
        Me.TP2.TabIndex = 1
        Me.TP2.Text = "Ghép nhiều tập tin lại"
        Me.TP2.UseVisualStyleBackColor = True
        '
        'BJoinInto
        '
        Me.EP.SetArrangeGroup(Me.BJoinInto, 3)
        Me.EP.SetArrangeGroupIndex(Me.BJoinInto, 2)
        Me.BGW.SetCommonText(Me.BJoinInto, MineLor.CommonText.Browse)
        Me.BGW.SetShowText(Me.BJoinInto, False)
        Me.BJoinInto.Location = New System.Drawing.Point(381, 239)
        Me.BJoinInto.Name = "BJoinInto"
        Me.BJoinInto.Size = New System.Drawing.Size(25, 24)
        Me.BJoinInto.TabIndex = 8
        Me.BJoinInto.Values.ExtraText = ""
        Me.BJoinInto.Values.Image = Nothing
        Me.BJoinInto.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BJoinInto.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BJoinInto.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BJoinInto.Values.Text = ""
        '
        'LJoinInto
        '
        Me.EP.SetArrangeGroup(Me.LJoinInto, 3)
        Me.LJoinInto.Location = New System.Drawing.Point(6, 241)
        Me.LJoinInto.Name = "LJoinInto"
        Me.LJoinInto.Size = New System.Drawing.Size(63, 20)
        Me.LJoinInto.TabIndex = 9
        Me.LJoinInto.Text = "Copy đến"
        Me.LJoinInto.Values.ExtraText = ""
        Me.LJoinInto.Values.Image = Nothing
        Me.LJoinInto.Values.Text = "Copy đến"
        '
        'TBJoinInto
        '
        Me.EP.SetArrangeGroup(Me.TBJoinInto, 3)
        Me.EP.SetArrangeGroupIndex(Me.TBJoinInto, 1)
        Me.TBJoinInto.BackColor = System.Drawing.Color.White
        Me.TBJoinInto.Location = New System.Drawing.Point(75, 240)
        Me.TBJoinInto.Name = "TBJoinInto"
        Me.TBJoinInto.Size = New System.Drawing.Size(300, 20)
        Me.TBJoinInto.TabIndex = 7
        '
        'LV
        '
        Me.LV.AllowDrop = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(6, 29)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(574, 200)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "#"
        Me.ColumnHeader1.Width = 30
        '
        'ColumnHeader2
        '
        Me.BGW.SetCommonText(Me.ColumnHeader2, MineLor.CommonText.FileName)
        Me.ColumnHeader2.Text = "Tập tin"
        Me.ColumnHeader2.Width = 400
        '
        'ColumnHeader3
        '
        Me.BGW.SetCommonText(Me.ColumnHeader3, MineLor.CommonText.FileSize)
        Me.ColumnHeader3.Text = "Kích thước ( byte )"
        Me.ColumnHeader3.Width = 100
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Butjoinstart, Me.Butjoinstop, Me.Butadd, Me.Butdel, Me.Butup, Me.Butdown})
        Me.TS.Location = New System.Drawing.Point(3, 272)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(580, 25)
        Me.TS.TabIndex = 2
        '
        'Butjoinstart
        '
        Me.BGW.SetCommonText(Me.Butjoinstart, MineLor.CommonText.start)
        Me.Butjoinstart.Name = "Butjoinstart"
        Me.Butjoinstart.Size = New System.Drawing.Size(51, 22)
        Me.Butjoinstart.Text = "Bắt đầu"
        '
        'Butjoinstop
        '
        Me.BGW.SetCommonText(Me.Butjoinstop, MineLor.CommonText.Stop)
        Me.Butjoinstop.Enabled = False
        Me.Butjoinstop.Name = "Butjoinstop"
        Me.Butjoinstop.Size = New System.Drawing.Size(55, 22)
        Me.Butjoinstop.Text = "Dừng lại"
        '
        'Butadd
        '
        Me.BGW.SetCommonText(Me.Butadd, MineLor.CommonText.Add)
        Me.Butadd.Name = "Butadd"
        Me.Butadd.Size = New System.Drawing.Size(42, 22)
        Me.Butadd.Text = "Thêm"
        '
        'Butdel
        '
        Me.BGW.SetCommonText(Me.Butdel, MineLor.CommonText.Remove)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(31, 22)
        Me.Butdel.Text = "Xóa"
        '
        'Butup
        '
        Me.BGW.SetCommonText(Me.Butup, MineLor.CommonText.Up)
        Me.Butup.Name = "Butup"
        Me.Butup.Size = New System.Drawing.Size(30, 22)
        Me.Butup.Text = "Lên"
        '
        'Butdown
        '
        Me.BGW.SetCommonText(Me.Butdown, MineLor.CommonText.Down)
        Me.Butdown.Name = "Butdown"
        Me.Butdown.Size = New System.Drawing.Size(46, 22)
        Me.Butdown.Text = "Xuống"
        '
        'RBJoinAnyFiles
        '
        Me.RBJoinAnyFiles.Checked = True
        Me.RBJoinAnyFiles.Location = New System.Drawing.Point(329, 6)
        Me.RBJoinAnyFiles.Name = "RBJoinAnyFiles"
        Me.RBJoinAnyFiles.Size = New System.Drawing.Size(97, 20)
        Me.RBJoinAnyFiles.TabIndex = 1
        Me.RBJoinAnyFiles.Text = "Tập tin bất kỳ"
        Me.RBJoinAnyFiles.Values.ExtraText = ""
        Me.RBJoinAnyFiles.Values.Image = Nothing
        Me.RBJoinAnyFiles.Values.Text = "Tập tin bất kỳ"
        '
        'RBJoinFilesByProgram
        '
        Me.RBJoinFilesByProgram.Location = New System.Drawing.Point(40, 6)
        Me.RBJoinFilesByProgram.Name = "RBJoinFilesByProgram"
        Me.RBJoinFilesByProgram.Size = New System.Drawing.Size(207, 20)
        Me.RBJoinFilesByProgram.TabIndex = 0
        Me.RBJoinFilesByProgram.Text = "Tập tin được tạo bởi chương trình"
        Me.RBJoinFilesByProgram.Values.ExtraText = ""
        Me.RBJoinFilesByProgram.Values.Image = Nothing
        Me.RBJoinFilesByProgram.Values.Text = "Tập tin được tạo bởi chương trình"
        '
        'PB
        '
        Me.PB.BackColor = System.Drawing.Color.White
        Me.PB.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PB.Location = New System.Drawing.Point(0, 329)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(594, 15)
        Me.PB.Step = 1
        Me.PB.TabIndex = 1
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(594, 344)
        Me.Controls.Add(Me.TC)
        Me.Controls.Add(Me.PB)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "WellaLor - File Splitter"
        Me.TC.ResumeLayout(False)
        Me.TPSplit.ResumeLayout(False)
        Me.TPSplit.PerformLayout()
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.TCSplit.ResumeLayout(False)
        Me.TPSplitSplit.ResumeLayout(False)
        Me.TPSplitSplit.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        CType(Me.NUDsize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDcount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TPCopy.ResumeLayout(False)
        Me.TPCopy.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        CType(Me.NUDcopystart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDcopyend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDcopysize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TP2.ResumeLayout(False)
        Me.TP2.PerformLayout()
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        CType(Me.EP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents TC As RibbonTabControl
    Private WithEvents TPSplit As System.Windows.Forms.TabPage
    Private WithEvents BSplitDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBSplitDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBfile As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LSplitInfo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TP2 As System.Windows.Forms.TabPage
    Private WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Private WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents RBSplitByCount As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents NUDcopyend As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDcopystart As System.Windows.Forms.NumericUpDown
    Private WithEvents LCopyAt As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDcount As System.Windows.Forms.NumericUpDown
    Private WithEvents ButSplitStart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents PB As System.Windows.Forms.ProgressBar
    Private WithEvents LSplitDestination As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBCreateBatFile As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents BCopyTo As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LSplitNote As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDsize As System.Windows.Forms.NumericUpDown
    Private WithEvents ButSplitStop As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents RBJoinAnyFiles As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBJoinFilesByProgram As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Private WithEvents LSplit As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lbcopysize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDcopysize As System.Windows.Forms.NumericUpDown
    Private WithEvents RBCopyBySize As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBCopyByEndPosition As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBSplitBySize As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents LSize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents Butadd As System.Windows.Forms.ToolStripButton
    Private WithEvents Butdel As System.Windows.Forms.ToolStripButton
    Private WithEvents Butup As System.Windows.Forms.ToolStripButton
    Private WithEvents Butdown As System.Windows.Forms.ToolStripButton
    Private WithEvents LV As System.Windows.Forms.ListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents Butjoinstart As System.Windows.Forms.ToolStripButton
    Private WithEvents Butjoinstop As System.Windows.Forms.ToolStripButton
    Private WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents LJoinInto As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents BJoinInto As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBJoinInto As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents IL As System.Windows.Forms.ImageList
    Private WithEvents TCSplit As RibbonTabControl
    Private WithEvents TPSplitSplit As System.Windows.Forms.TabPage
    Private WithEvents TPCopy As System.Windows.Forms.TabPage
    Private WithEvents LFileSize As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Butslfile As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LCopyTo As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBCopyTo As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Private WithEvents EP As GroupArranger
    Private WithEvents BGW As MineLor.CommonTextProvider

End Class
