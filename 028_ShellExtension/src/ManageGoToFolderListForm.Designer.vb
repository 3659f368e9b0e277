<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageGoToFolderListForm
	Inherits BaseForm

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then components.Dispose()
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
		Me.UIL = New System.Windows.Forms.ImageList(Me.components)
		Me.TS = New System.Windows.Forms.ToolStrip
		Me.TSBOK = New System.Windows.Forms.ToolStripButton
		Me.TSBRefresh = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
		Me.TSSBAddFolder = New System.Windows.Forms.ToolStripSplitButton
		Me.TSMIAddFolderRoot = New System.Windows.Forms.ToolStripMenuItem
		Me.TSSBAddCategory = New System.Windows.Forms.ToolStripSplitButton
		Me.TSMIAddCategoryRoot = New System.Windows.Forms.ToolStripMenuItem
		Me.TSBRename = New System.Windows.Forms.ToolStripButton
		Me.TSBDelete = New System.Windows.Forms.ToolStripButton
		Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
		Me.TSBUp = New System.Windows.Forms.ToolStripButton
		Me.TSBDown = New System.Windows.Forms.ToolStripButton
		Me.FBD = New System.Windows.Forms.FolderBrowserDialog
		Me.T = New MineLor.CommonTextProvider
		Me.KLPath = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.KLDescription = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.KBSBrowsePath = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
		Me.TV = New System.Windows.Forms.TreeView
		Me.KTBPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
		Me.KTBDesciption = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
		Me.TSBLeft = New System.Windows.Forms.ToolStripButton
		Me.TSBRight = New System.Windows.Forms.ToolStripButton
		Me.TS.SuspendLayout()
		Me.SuspendLayout()
		'
		'UIL
		'
		Me.UIL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.UIL.ImageSize = New System.Drawing.Size(16, 16)
		Me.UIL.TransparentColor = System.Drawing.Color.Transparent
		'
		'TS
		'
		Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
		Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBOK, Me.TSBRefresh, Me.ToolStripSeparator1, Me.TSSBAddFolder, Me.TSSBAddCategory, Me.TSBRename, Me.TSBDelete, Me.ToolStripSeparator2, Me.TSBUp, Me.TSBDown, Me.TSBLeft, Me.TSBRight})
		Me.TS.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
		Me.TS.Location = New System.Drawing.Point(0, 0)
		Me.TS.Name = "TS"
		Me.TS.Size = New System.Drawing.Size(384, 45)
		Me.TS.TabIndex = 0
		Me.T.SetCommonText(Me.TSBOK, MineLor.CommonText.OK)
		'
		'TSBOK
		'
		Me.TSBOK.Name = "ButOK"
		Me.TSBOK.Size = New System.Drawing.Size(69, 19)
		Me.TSBOK.Text = "Chấp nhận"
		Me.T.SetCommonText(Me.TSBRefresh, MineLor.CommonText.Refresh)
		'
		'TSBRefresh
		'
		Me.TSBRefresh.Name = "ButRefresh"
		Me.TSBRefresh.Size = New System.Drawing.Size(58, 19)
		Me.TSBRefresh.Text = "Làm tươi"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
		Me.T.SetCommonText(Me.TSSBAddFolder, MineLor.CommonText.Add)
		'
		'TSSBAddFolder
		'
		Me.TSSBAddFolder.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIAddFolderRoot})
		Me.TSSBAddFolder.Name = "TSSBAddFolder"
		Me.TSSBAddFolder.Size = New System.Drawing.Size(54, 19)
		Me.TSSBAddFolder.Text = "Thêm"
		'
		'TSMIAddFolderRoot
		'
		Me.TSMIAddFolderRoot.Name = "TSMIAddFolderRoot"
		Me.TSMIAddFolderRoot.Size = New System.Drawing.Size(144, 22)
		Me.TSMIAddFolderRoot.Text = "Thêm tại gốc"
		'
		'TSSBAddCategory
		'
		Me.TSSBAddCategory.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIAddCategoryRoot})
		Me.TSSBAddCategory.Name = "TSSBAddCategory"
		Me.TSSBAddCategory.Size = New System.Drawing.Size(81, 19)
		Me.TSSBAddCategory.Text = "Thêm mục"
		'
		'TSMIAddCategoryRoot
		'
		Me.TSMIAddCategoryRoot.Name = "TSMIAddCategoryRoot"
		Me.TSMIAddCategoryRoot.Size = New System.Drawing.Size(171, 22)
		Me.TSMIAddCategoryRoot.Text = "Thêm mục tại gốc"
		Me.T.SetCommonText(Me.TSBRename, MineLor.CommonText.Rename)
		'
		'TSBRename
		'
		Me.TSBRename.Name = "TSBRename"
		Me.TSBRename.Size = New System.Drawing.Size(49, 19)
		Me.TSBRename.Text = "Đổi tên"
		Me.T.SetCommonText(Me.TSBDelete, MineLor.CommonText.Delete)
		'
		'TSBDelete
		'
		Me.TSBDelete.Name = "TSBDelete"
		Me.TSBDelete.Size = New System.Drawing.Size(31, 19)
		Me.TSBDelete.Text = "Xóa"
		'
		'ToolStripSeparator2
		'
		Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
		Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
		Me.T.SetCommonText(Me.TSBUp, MineLor.CommonText.Up)
		'
		'TSBUp
		'
		Me.TSBUp.Name = "TSBUp"
		Me.TSBUp.Size = New System.Drawing.Size(30, 19)
		Me.TSBUp.Text = "Lên"
		Me.T.SetCommonText(Me.TSBDown, MineLor.CommonText.Down)
		'
		'TSBDown
		'
		Me.TSBDown.Name = "TSBDown"
		Me.TSBDown.Size = New System.Drawing.Size(46, 19)
		Me.TSBDown.Text = "Xuống"
		'
		'KLPath
		'
		Me.KLPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.T.SetCommonText(Me.KLPath, MineLor.CommonText.Path)
		Me.KLPath.Location = New System.Drawing.Point(12, 306)
		Me.KLPath.Name = "KLPath"
		Me.KLPath.Size = New System.Drawing.Size(72, 20)
		Me.KLPath.TabIndex = 2
		Me.KLPath.Text = "Đường dẫn"
		Me.KLPath.Values.ExtraText = ""
		Me.KLPath.Values.Image = Nothing
		Me.KLPath.Values.Text = "Đường dẫn"
		'
		'KLDescription
		'
		Me.KLDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.T.SetCommonText(Me.KLDescription, MineLor.CommonText.Description)
		Me.KLDescription.Location = New System.Drawing.Point(12, 332)
		Me.KLDescription.Name = "KLDescription"
		Me.KLDescription.Size = New System.Drawing.Size(52, 20)
		Me.KLDescription.TabIndex = 4
		Me.KLDescription.Text = "Miêu tả"
		Me.KLDescription.Values.ExtraText = ""
		Me.KLDescription.Values.Image = Nothing
		Me.KLDescription.Values.Text = "Miêu tả"
		'
		'KBSBrowsePath
		'
		Me.T.SetCommonText(Me.KBSBrowsePath, MineLor.CommonText.Browse)
		Me.T.SetShowText(Me.KBSBrowsePath, False)
		Me.KBSBrowsePath.ExtraText = ""
		Me.KBSBrowsePath.Image = Nothing
		Me.KBSBrowsePath.Text = ""
		Me.KBSBrowsePath.UniqueName = "49AAEF819849415049AAEF8198494150"
		'
		'TV
		'
		Me.TV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TV.HideSelection = False
		Me.TV.ImageIndex = 0
		Me.TV.ImageList = Me.UIL
		Me.TV.LabelEdit = True
		Me.TV.Location = New System.Drawing.Point(12, 48)
		Me.TV.Name = "TV"
		Me.TV.SelectedImageIndex = 0
		Me.TV.ShowNodeToolTips = True
		Me.TV.Size = New System.Drawing.Size(360, 252)
		Me.TV.TabIndex = 1
		'
		'KTBPath
		'
		Me.KTBPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.KTBPath.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.KBSBrowsePath})
		Me.KTBPath.Location = New System.Drawing.Point(102, 306)
		Me.KTBPath.Name = "KTBPath"
		Me.KTBPath.Size = New System.Drawing.Size(270, 20)
		Me.KTBPath.TabIndex = 3
		Me.KTBPath.WordWrap = False
		'
		'KTBDesciption
		'
		Me.KTBDesciption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.KTBDesciption.Location = New System.Drawing.Point(102, 332)
		Me.KTBDesciption.Name = "KTBDesciption"
		Me.KTBDesciption.Size = New System.Drawing.Size(270, 20)
		Me.KTBDesciption.TabIndex = 5
		Me.KTBDesciption.WordWrap = False
		'
		'TSBLeft
		'
		Me.T.SetCommonText(Me.TSBLeft, MineLor.CommonText.Left)
		Me.TSBLeft.Name = "TSBLeft"
		Me.TSBLeft.Size = New System.Drawing.Size(31, 19)
		Me.TSBLeft.Text = "Trái"
		'
		'TSBRight
		'
		Me.T.SetCommonText(Me.TSBRight, MineLor.CommonText.Right)
		Me.TSBRight.Name = "TSBRight"
		Me.TSBRight.Size = New System.Drawing.Size(34, 19)
		Me.TSBRight.Text = "Phải"
		'
		'GoToManageFolderListForm
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(384, 364)
		Me.Controls.Add(Me.TS)
		Me.Controls.Add(Me.KLPath)
		Me.Controls.Add(Me.TV)
		Me.Controls.Add(Me.KLDescription)
		Me.Controls.Add(Me.KTBPath)
		Me.Controls.Add(Me.KTBDesciption)
		Me.Name = "GoToManageFolderListForm"
		Me.Text = "GoTo"
		Me.TS.ResumeLayout(False)
		Me.TS.PerformLayout()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents TSBOK As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBRefresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSBDelete As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSBUp As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBDown As System.Windows.Forms.ToolStripButton
    Private WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents UIL As System.Windows.Forms.ImageList
    Private WithEvents T As MineLor.CommonTextProvider
    Private WithEvents KLPath As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents KLDescription As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TV As System.Windows.Forms.TreeView
    Private WithEvents KTBPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents KBSBrowsePath As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents KTBDesciption As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TSSBAddFolder As System.Windows.Forms.ToolStripSplitButton
    Private WithEvents TSSBAddCategory As System.Windows.Forms.ToolStripSplitButton
    Private WithEvents TSMIAddCategoryRoot As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIAddFolderRoot As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSBRename As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBLeft As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBRight As System.Windows.Forms.ToolStripButton
End Class
