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
        Me.components = New System.ComponentModel.Container()
        Me.LV = New CleanupListView()
        Me.CName = New System.Windows.Forms.ColumnHeader()
        Me.CIsDirectory = New System.Windows.Forms.ColumnHeader()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MIdel = New System.Windows.Forms.ToolStripMenuItem()
        Me.CbB = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TB = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Butcopy = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Lb1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.Rb1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.Rb2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.TBchar = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Lb2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBpre = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBsub = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.Buthelp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.ContextHelper1 = New MineLor.CommonTextProvider()
        Me.DefaultLinkLabel = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.FormLayout1 = New GroupArranger()
        Me.CMS.SuspendLayout()
        CType(Me.LV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CName, Me.CIsDirectory})
        Me.LV.ContextMenuStrip = Me.CMS
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 12)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(470, 200)
        Me.LV.TabIndex = 1
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'CName
        '
        Me.ContextHelper1.SetCommonText(Me.CName, ResourceKeys.CommonText.Path)
        Me.CName.Text = "Đường dẫn"
        Me.CName.Width = 300
        '
        'CIsDirectory
        '
        Me.ContextHelper1.SetCommonText(Me.CIsDirectory, ResourceKeys.CommonText.IsDirectory)
        Me.CIsDirectory.Text = "Là thư mục"
        Me.CIsDirectory.Width = 100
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
        Me.CbB.ItemHeight = 15
        Me.CbB.Items.AddRange(New Object() {"Copy đường dẫn đầy đủ", "Copy phần tên", "Copy phần tên và bỏ phần mở rộng", "Copy phần mở rộng"})
        Me.CbB.Location = New System.Drawing.Point(12, 218)
        Me.CbB.Name = "CbB"
        Me.CbB.Size = New System.Drawing.Size(300, 23)
        Me.CbB.TabIndex = 2
        '
        'TB
        '
        Me.TB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB.Location = New System.Drawing.Point(12, 382)
        Me.TB.Multiline = True
        Me.TB.Name = "TB"
        Me.TB.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TB.Size = New System.Drawing.Size(470, 100)
        Me.TB.TabIndex = 3
        '
        'Butcopy
        '
        Me.Butcopy.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.Butcopy, ResourceKeys.CommonText.CopyTextToClipboard)
        Me.Butcopy.Location = New System.Drawing.Point(82, 488)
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
        Me.Lb1.Location = New System.Drawing.Point(12, 251)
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
        Me.Rb1.Location = New System.Drawing.Point(28, 271)
        Me.Rb1.Name = "RB1"
        Me.Rb1.Size = New System.Drawing.Size(90, 20)
        Me.Rb1.TabIndex = 6
        Me.Rb1.Text = "Xuống dòng"
        Me.Rb1.Values.ExtraText = ""
        Me.Rb1.Values.Image = Nothing
        Me.Rb1.Values.Text = "Xuống dòng"
        '
        'RB2
        '
        Me.Rb2.Location = New System.Drawing.Point(28, 297)
        Me.Rb2.Name = "RB2"
        Me.Rb2.Size = New System.Drawing.Size(18, 12)
        Me.Rb2.TabIndex = 7
        Me.Rb2.Values.ExtraText = ""
        Me.Rb2.Values.Image = Nothing
        Me.Rb2.Values.Text = ""
        '
        'TBchar
        '
        Me.TBchar.Location = New System.Drawing.Point(52, 294)
        Me.TBchar.Name = "TBchar"
        Me.TBchar.Size = New System.Drawing.Size(100, 22)
        Me.TBchar.TabIndex = 8
        '
        'Lb2
        '
        Me.FormLayout1.SetArrangeGroup(Me.Lb2, 1)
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
        Me.FormLayout1.SetArrangeGroup(Me.TBpre, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.TBpre, 1)
        Me.TBpre.Location = New System.Drawing.Point(142, 325)
        Me.TBpre.Name = "TBpre"
        Me.TBpre.Size = New System.Drawing.Size(100, 22)
        Me.TBpre.TabIndex = 10
        '
        'TBsub
        '
        Me.FormLayout1.SetArrangeGroup(Me.TBsub, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.TBsub, 2)
        Me.TBsub.Location = New System.Drawing.Point(248, 325)
        Me.TBsub.Name = "TBsub"
        Me.TBsub.Size = New System.Drawing.Size(100, 22)
        Me.TBsub.TabIndex = 11
        '
        'Buthelp
        '
        Me.Buthelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ContextHelper1.SetCommonText(Me.Buthelp, ResourceKeys.CommonText.Help)
        Me.Buthelp.Location = New System.Drawing.Point(338, 488)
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
        Me.DefaultLinkLabel.Location = New System.Drawing.Point(12, 351)
        Me.DefaultLinkLabel.Name = "LLbdf"
        Me.DefaultLinkLabel.Size = New System.Drawing.Size(282, 20)
        Me.DefaultLinkLabel.TabIndex = 14
        Me.DefaultLinkLabel.Text = "Dùng những ký tự được chọn ở đây làm mặc định"
        Me.DefaultLinkLabel.Values.ExtraText = ""
        Me.DefaultLinkLabel.Values.Image = Nothing
        Me.DefaultLinkLabel.Values.Text = "Dùng những ký tự được chọn ở đây làm mặc định"
        '
        'CopyPathForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(494, 524)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.TBsub)
        Me.Controls.Add(Me.CbB)
        Me.Controls.Add(Me.TBpre)
        Me.Controls.Add(Me.Lb2)
        Me.Controls.Add(Me.Rb2)
        Me.Controls.Add(Me.Rb1)
        Me.Controls.Add(Me.TBchar)
        Me.Controls.Add(Me.Butcopy)
        Me.Controls.Add(Me.Lb1)
        Me.Controls.Add(Me.Buthelp)
        Me.Controls.Add(Me.DefaultLinkLabel)
        Me.MaximizeBox = False
        Me.Name = "CopyPathForm"
        Me.Text = "Copy Path"
        Me.TopMost = True
        Me.CMS.ResumeLayout(False)
        CType(Me.LV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LV As CleanupListView
    Private WithEvents CName As System.Windows.Forms.ColumnHeader
    Private WithEvents CIsDirectory As System.Windows.Forms.ColumnHeader
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MIdel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CbB As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TB As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butcopy As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Lb1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Rb1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents Rb2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TBchar As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lb2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBpre As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBsub As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Buthelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ContextHelper1 As MineLor.CommonTextProvider
    Private WithEvents FormLayout1 As GroupArranger
    Friend WithEvents DefaultLinkLabel As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel

End Class
