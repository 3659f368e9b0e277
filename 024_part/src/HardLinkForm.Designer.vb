<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HardLinkForm
    Inherits BaseForm

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents LV As CleanupListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents Lbdest As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBdest As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butstart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MIdel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents MIsla As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIdsla As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CB1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CB2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Buthelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ContextHelper1 As MineLor.CommonTextProvider
    Private WithEvents FormLayout1 As GroupArranger

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LV = New CleanupListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MIsla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIdsla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIdel = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Lbdest = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBdest = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Butsl = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Butstart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CB1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CB2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.Buthelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ContextHelper1 = New MineLor.CommonTextProvider()
        Me.FormLayout1 = New GroupArranger()
        Me.LV.SuspendLayout()
        CType(Me.ContextHelper1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LV.ContextMenuStrip = Me.CMS
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 12)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(460, 225)
        Me.LV.SmallImageList = Me.ImageList1
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Nguồn"
        Me.ColumnHeader1.Width = 300
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Là thư mục"
        Me.ColumnHeader2.Width = 100
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MIsla, Me.MIdsla, Me.MIdel})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(124, 70)
        '
        'MIsla
        '
        Me.MIsla.Name = "MIsla"
        Me.MIsla.Size = New System.Drawing.Size(123, 22)
        Me.MIsla.Text = "Chọn hết"
        '
        'MIdsla
        '
        Me.MIdsla.Name = "MIdsla"
        Me.MIdsla.Size = New System.Drawing.Size(123, 22)
        Me.MIdsla.Text = "Bỏ hết"
        '
        'MIdel
        '
        Me.MIdel.Name = "MIdel"
        Me.MIdel.Size = New System.Drawing.Size(123, 22)
        Me.MIdel.Text = "Xóa"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Lbdest
        '
        Me.Lbdest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FormLayout1.SetArrangeGroup(Me.Lbdest, 1)
        Me.Lbdest.Location = New System.Drawing.Point(12, 252)
        Me.Lbdest.Name = "Lbdest"
        Me.Lbdest.Size = New System.Drawing.Size(35, 20)
        Me.Lbdest.TabIndex = 3
        Me.Lbdest.Text = "Đích"
        Me.Lbdest.Values.ExtraText = ""
        Me.Lbdest.Values.Image = Nothing
        Me.Lbdest.Values.Text = "Đích"
        '
        'TBdest
        '
        Me.TBdest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FormLayout1.SetArrangeGroup(Me.TBdest, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.TBdest, 1)
        Me.TBdest.Location = New System.Drawing.Point(53, 250)
        Me.TBdest.Name = "TBdest"
        Me.TBdest.Size = New System.Drawing.Size(350, 22)
        Me.TBdest.TabIndex = 4
        '
        'Butsl
        '
        Me.Butsl.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FormLayout1.SetArrangeGroup(Me.Butsl, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.Butsl, 2)
        Me.ContextHelper1.SetCommonText(Me.Butsl, ResourceKeys.CommonText.Browse)
        Me.ContextHelper1.SetShowText(Me.Butsl, False)
        Me.Butsl.Location = New System.Drawing.Point(409, 248)
        Me.Butsl.Name = "Butsl"
        Me.Butsl.Size = New System.Drawing.Size(25, 25)
        Me.Butsl.TabIndex = 5
        Me.Butsl.Values.ExtraText = ""
        Me.Butsl.Values.Image = Nothing
        Me.Butsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsl.Values.Text = ""
        '
        'Butstart
        '
        Me.Butstart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.Butstart, ResourceKeys.CommonText.Start)
        Me.Butstart.Location = New System.Drawing.Point(152, 331)
        Me.Butstart.Name = "Butstart"
        Me.Butstart.Size = New System.Drawing.Size(100, 24)
        Me.Butstart.TabIndex = 6
        Me.Butstart.Text = "Bắt đầu"
        Me.Butstart.Values.ExtraText = ""
        Me.Butstart.Values.Image = Nothing
        Me.Butstart.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butstart.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butstart.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butstart.Values.Text = "Bắt đầu"
        '
        'CB1
        '
        Me.CB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB1.Checked = False
        Me.CB1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB1.Location = New System.Drawing.Point(12, 278)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(179, 20)
        Me.CB1.TabIndex = 9
        Me.CB1.Text = "Tạo HardLink cho các tập tin"
        Me.CB1.Values.ExtraText = ""
        Me.CB1.Values.Image = Nothing
        Me.CB1.Values.Text = "Tạo HardLink cho các tập tin"
        '
        'CB2
        '
        Me.CB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB2.Checked = False
        Me.CB2.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB2.Location = New System.Drawing.Point(12, 301)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(282, 20)
        Me.CB2.TabIndex = 10
        Me.CB2.Text = "Tạo HardLink cho các tập tin trong các thư mục"
        Me.CB2.Values.ExtraText = ""
        Me.CB2.Values.Image = Nothing
        Me.CB2.Values.Text = "Tạo HardLink cho các tập tin trong các thư mục"
        '
        'Buthelp
        '
        Me.Buthelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.Buthelp, ResourceKeys.CommonText.Help)
        Me.Buthelp.Location = New System.Drawing.Point(258, 331)
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(100, 24)
        Me.Buthelp.TabIndex = 11
        Me.Buthelp.Text = "Giúp"
        Me.Buthelp.Values.ExtraText = ""
        Me.Buthelp.Values.Image = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buthelp.Values.Text = "Giúp"
        '
        'HardLinkForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(484, 364)
        Me.Controls.Add(Me.Buthelp)
        Me.Controls.Add(Me.CB2)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.Lbdest)
        Me.Controls.Add(Me.TBdest)
        Me.Controls.Add(Me.Butstart)
        Me.Controls.Add(Me.Butsl)
        Me.Controls.Add(Me.CB1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "HardLinkForm"
        Me.Text = "Hard Link"
        Me.LV.ResumeLayout(False)
        CType(Me.ContextHelper1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog


End Class
