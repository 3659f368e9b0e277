<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CopyPathForm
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
        Me.components = New System.ComponentModel.Container
        Me.LV = New ColumnListView
        Me.HĐbD = New System.Windows.Forms.ColumnHeader
        Me.HTBM = New System.Windows.Forms.ColumnHeader
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MIdel = New System.Windows.Forms.ToolStripMenuItem
        Me.CbB = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butcopy = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lb1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.RB1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RB2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.TBchar = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lb2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBpre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBsub = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Buthelp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ToolTip = New MineLor.CommonTextProvider
        Me.LLbdf = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.ItemsChanged = New GroupArranger
        Me.CMS.SuspendLayout()
        CType(Me.ItemsChanged, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.HĐbD, Me.HTBM})
        Me.LV.ContextMenuStrip = Me.CMS
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 12)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(460, 200)
        Me.LV.TabIndex = 1
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'HĐbD
        '
        Me.ToolTip.SetCommonText(Me.HĐbD, MineLor.CommonText.Path)
        Me.HĐbD.Text = "Đường dẫn"
        Me.HĐbD.Width = 300
        '
        'HTBM
        '
        Me.ToolTip.SetCommonText(Me.HTBM, MineLor.CommonText.IsDirectory)
        Me.HTBM.Text = "Là thư mục"
        Me.HTBM.Width = 100
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MIdel})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(95, 26)
        '
        'MIdel
        '
        Me.MIdel.Name = "MIdel"
        Me.MIdel.Size = New System.Drawing.Size(94, 22)
        Me.MIdel.Text = "Xóa"
        '
        'CbB
        '
        Me.CbB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbB.DropDownWidth = 300
        Me.CbB.FormattingEnabled = False
        Me.CbB.Items.AddRange(New Object() {"Copy đường dẫn đầy đủ", "Copy phần tên", "Copy phần tên và bỏ phần mở rộng", "Copy phần mở rộng"})
        Me.CbB.Location = New System.Drawing.Point(12, 218)
        Me.CbB.Name = "CbB"
        Me.CbB.Size = New System.Drawing.Size(300, 21)
        Me.CbB.TabIndex = 2
        '
        'TB
        '
        Me.TB.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB.Location = New System.Drawing.Point(12, 377)
        Me.TB.Multiline = True
        Me.TB.Name = "TB"
        Me.TB.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB.Size = New System.Drawing.Size(460, 95)
        Me.TB.TabIndex = 3
        '
        'Butcopy
        '
        Me.Butcopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolTip.SetCommonText(Me.Butcopy, MineLor.CommonText.CopyTextToClipboard)
        Me.ToolTip.SetShowText(Me.Butcopy, False)
        Me.Butcopy.Location = New System.Drawing.Point(82, 478)
        Me.Butcopy.Name = "Butcopy"
        Me.Butcopy.Size = New System.Drawing.Size(250, 24)
        Me.Butcopy.TabIndex = 4
        Me.Butcopy.Text = "Copy đoạn text trên vào clipboard"
        Me.Butcopy.Values.ExtraText = ""
        Me.Butcopy.Values.Image = Nothing
        Me.Butcopy.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcopy.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcopy.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcopy.Values.Text = "Copy đoạn text trên vào clipboard"
        '
        'Lb1
        '
        Me.Lb1.Location = New System.Drawing.Point(12, 245)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(286, 20)
        Me.Lb1.TabIndex = 5
        Me.Lb1.Text = "Để ngăn cách giữa các đường dẫn , dùng các ký tự"
        Me.Lb1.Values.ExtraText = ""
        Me.Lb1.Values.Image = Nothing
        Me.Lb1.Values.Text = "Để ngăn cách giữa các đường dẫn , dùng các ký tự"
        '
        'RB1
        '
        Me.RB1.Location = New System.Drawing.Point(28, 268)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(90, 20)
        Me.RB1.TabIndex = 6
        Me.RB1.Text = "Xuống dòng"
        Me.RB1.Values.ExtraText = ""
        Me.RB1.Values.Image = Nothing
        Me.RB1.Values.Text = "Xuống dòng"
        '
        'RB2
        '
        Me.RB2.Location = New System.Drawing.Point(28, 297)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(18, 12)
        Me.RB2.TabIndex = 7
        Me.RB2.Values.ExtraText = ""
        Me.RB2.Values.Image = Nothing
        Me.RB2.Values.Text = ""
        '
        'TBchar
        '
        Me.TBchar.Location = New System.Drawing.Point(52, 294)
        Me.TBchar.Name = "TBchar"
        Me.TBchar.Size = New System.Drawing.Size(100, 20)
        Me.TBchar.TabIndex = 8
        '
        'Lb2
        '
        Me.ItemsChanged.SetArrangeGroup(Me.Lb2, 1)
        Me.Lb2.Location = New System.Drawing.Point(12, 325)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(124, 20)
        Me.Lb2.TabIndex = 9
        Me.Lb2.Text = "Thêm vào trước , sau"
        Me.Lb2.Values.ExtraText = ""
        Me.Lb2.Values.Image = Nothing
        Me.Lb2.Values.Text = "Thêm vào trước , sau"
        '
        'TBpre
        '
        Me.ItemsChanged.SetArrangeGroup(Me.TBpre, 1)
        Me.ItemsChanged.SetArrangeGroupIndex(Me.TBpre, 1)
        Me.TBpre.Location = New System.Drawing.Point(142, 325)
        Me.TBpre.Name = "TBpre"
        Me.TBpre.Size = New System.Drawing.Size(100, 20)
        Me.TBpre.TabIndex = 10
        '
        'TBsub
        '
        Me.ItemsChanged.SetArrangeGroup(Me.TBsub, 1)
        Me.ItemsChanged.SetArrangeGroupIndex(Me.TBsub, 2)
        Me.TBsub.Location = New System.Drawing.Point(248, 325)
        Me.TBsub.Name = "TBsub"
        Me.TBsub.Size = New System.Drawing.Size(100, 20)
        Me.TBsub.TabIndex = 11
        '
        'Buthelp
        '
        Me.Buthelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolTip.SetCommonText(Me.Buthelp, MineLor.CommonText.Help)
        Me.Buthelp.Location = New System.Drawing.Point(338, 478)
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(75, 24)
        Me.Buthelp.TabIndex = 13
        Me.Buthelp.Text = "Bày"
        Me.Buthelp.Values.ExtraText = ""
        Me.Buthelp.Values.Image = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buthelp.Values.Text = "Bày"
        '
        'LLbdf
        '
        Me.LLbdf.Location = New System.Drawing.Point(12, 351)
        Me.LLbdf.Name = "LLbdf"
        Me.LLbdf.Size = New System.Drawing.Size(282, 20)
        Me.LLbdf.TabIndex = 14
        Me.LLbdf.Text = "Dùng những ký tự được chọn ở đây làm mặc định"
        Me.LLbdf.Values.ExtraText = ""
        Me.LLbdf.Values.Image = Nothing
        Me.LLbdf.Values.Text = "Dùng những ký tự được chọn ở đây làm mặc định"
        '
        'CopyPathForm
        '
        Me.FormSettings.Enabled = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 514)
        Me.Controls.Add(Me.LLbdf)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.TBsub)
        Me.Controls.Add(Me.TBpre)
        Me.Controls.Add(Me.Lb1)
        Me.Controls.Add(Me.RB2)
        Me.Controls.Add(Me.Lb2)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TBchar)
        Me.Controls.Add(Me.Butcopy)
        Me.Controls.Add(Me.CbB)
        Me.Controls.Add(Me.RB1)
        Me.Controls.Add(Me.Buthelp)
        Me.MinimumSize = New System.Drawing.Size(500, 550)
        Me.Name = "CopyPathForm"
        Me.Text = "Copy Path"
        Me.CMS.ResumeLayout(False)
        CType(Me.ItemsChanged, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LV As ColumnListView
    Private WithEvents HĐbD As System.Windows.Forms.ColumnHeader
    Private WithEvents HTBM As System.Windows.Forms.ColumnHeader
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MIdel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CbB As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butcopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Lb1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents RB1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RB2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TBchar As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lb2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBpre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBsub As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Buthelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ToolTip As MineLor.CommonTextProvider
    Private WithEvents ItemsChanged As GroupArranger
    Friend WithEvents LLbdf As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
