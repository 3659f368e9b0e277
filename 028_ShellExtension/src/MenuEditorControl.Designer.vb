<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuEditorControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.TV2 = New System.Windows.Forms.TreeView()
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.KHMainItems = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.TV = New System.Windows.Forms.TreeView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LFields = New System.Windows.Forms.Label()
        Me.TBTarget = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButTarget = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBStartIn = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CbBPriority = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ButWizard = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.TBParam = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CbBWindowStyle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TBName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.ButStartIn = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CbBType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.TBDescription = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.TSBApply = New System.Windows.Forms.ToolStripButton()
        Me.TSBCancel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSDDBDefault = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSMIAddChild = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIAddRoot = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIAddTemplate = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMICopyFromSimple = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSBRename = New System.Windows.Forms.ToolStripButton()
        Me.TSBDelete = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBUp = New System.Windows.Forms.ToolStripButton()
        Me.TSBDown = New System.Windows.Forms.ToolStripButton()
        Me.TSBLeft = New System.Windows.Forms.ToolStripButton()
        Me.TSBRight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBDefault = New System.Windows.Forms.ToolStripButton()
        Me.TSBExpand = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSMIProperties = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIExpand = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMICollapse = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.TTP = New MineLor.CommonTextProvider()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TS.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TV2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.KHMainItems)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TV)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.TS)
        Me.SplitContainer1.Size = New System.Drawing.Size(600, 400)
        Me.SplitContainer1.SplitterDistance = 200
        Me.SplitContainer1.TabIndex = 0
        '
        'TV2
        '
        Me.TV2.AllowDrop = True
        Me.TV2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV2.ImageIndex = 0
        Me.TV2.ImageList = Me.IL
        Me.TV2.Location = New System.Drawing.Point(0, 22)
        Me.TV2.Name = "TVMain"
        Me.TV2.SelectedImageIndex = 0
        Me.TV2.ShowLines = False
        Me.TV2.ShowNodeToolTips = True
        Me.TV2.Size = New System.Drawing.Size(200, 378)
        Me.TV2.TabIndex = 7
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'KHMainItems
        '
        Me.KHMainItems.Dock = System.Windows.Forms.DockStyle.Top
        Me.KHMainItems.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KHMainItems.Location = New System.Drawing.Point(0, 0)
        Me.KHMainItems.Name = "KHMainItems"
        Me.KHMainItems.Size = New System.Drawing.Size(200, 22)
        Me.KHMainItems.TabIndex = 8
        Me.KHMainItems.Text = "Các mục chính"
        Me.KHMainItems.Values.Description = ""
        Me.KHMainItems.Values.Heading = "Các mục chính"
        Me.KHMainItems.Values.Image = Nothing
        '
        'TV
        '
        Me.TV.AllowDrop = True
        Me.TV.CheckBoxes = True
        Me.TV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TV.DrawMode = System.Windows.Forms.TreeViewDrawMode.OwnerDrawAll
        Me.TV.HideSelection = False
        Me.TV.ImageIndex = 0
        Me.TV.ImageList = Me.IL
        Me.TV.Location = New System.Drawing.Point(0, 45)
        Me.TV.Name = "TV"
        Me.TV.SelectedImageIndex = 0
        Me.TV.ShowLines = False
        Me.TV.Size = New System.Drawing.Size(396, 155)
        Me.TV.TabIndex = 42
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LFields)
        Me.Panel1.Controls.Add(Me.TBTarget)
        Me.Panel1.Controls.Add(Me.ButTarget)
        Me.Panel1.Controls.Add(Me.TBStartIn)
        Me.Panel1.Controls.Add(Me.CbBPriority)
        Me.Panel1.Controls.Add(Me.ButWizard)
        Me.Panel1.Controls.Add(Me.TBParam)
        Me.Panel1.Controls.Add(Me.CbBWindowStyle)
        Me.Panel1.Controls.Add(Me.TBName)
        Me.Panel1.Controls.Add(Me.ButStartIn)
        Me.Panel1.Controls.Add(Me.CbBType)
        Me.Panel1.Controls.Add(Me.TBDescription)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 200)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(396, 200)
        Me.Panel1.TabIndex = 43
        '
        'LFields
        '
        Me.LFields.AutoSize = True
        Me.LFields.Location = New System.Drawing.Point(3, 3)
        Me.LFields.Name = "LFields"
        Me.LFields.Size = New System.Drawing.Size(63, 195)
        Me.LFields.TabIndex = 39
        Me.LFields.Text = "Tên Menu" & vbCrLf & vbCrLf & "Miêu tả" & vbCrLf & vbCrLf & "Loại" & vbCrLf & vbCrLf & "Nguồn" & vbCrLf & vbCrLf & "Tham số" & vbCrLf & vbCrLf & "Bắt đầu tại" & vbCrLf & vbCrLf & "Kiểu cửa sổ" & vbCrLf & vbCrLf & "Mức ưu tiên"
        '
        'TBTarget
        '
        Me.TBTarget.Location = New System.Drawing.Point(96, 80)
        Me.TBTarget.Margin = New System.Windows.Forms.Padding(2)
        Me.TBTarget.Name = "TBTarget"
        Me.TBTarget.Size = New System.Drawing.Size(240, 20)
        Me.TBTarget.TabIndex = 29
        '
        'ButTarget
        '
        Me.TTP.SetCommonText(Me.ButTarget, CType(38, MineLor.CommonText))
        Me.TTP.SetShowText(Me.ButTarget, False)
        Me.ButTarget.Location = New System.Drawing.Point(341, 78)
        Me.ButTarget.Name = "ButTarget"
        Me.ButTarget.Size = New System.Drawing.Size(25, 24)
        Me.ButTarget.TabIndex = 30
        Me.ButTarget.Values.ExtraText = ""
        Me.ButTarget.Values.Image = Nothing
        Me.ButTarget.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButTarget.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButTarget.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButTarget.Values.Text = ""
        '
        'TBStartIn
        '
        Me.TBStartIn.Location = New System.Drawing.Point(96, 128)
        Me.TBStartIn.Margin = New System.Windows.Forms.Padding(2)
        Me.TBStartIn.Name = "TBStartIn"
        Me.TBStartIn.Size = New System.Drawing.Size(240, 20)
        Me.TBStartIn.TabIndex = 33
        '
        'CbBPriority
        '
        Me.CbBPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBPriority.DropDownWidth = 200
        Me.CbBPriority.FormattingEnabled = False
        Me.CbBPriority.Items.AddRange(New Object() {"Thời gian thực", "Cao", "Cao hơn thường", "Bình thường", "Thấp hơn thường", "Chạy khi CPU rảnh"})
        Me.CbBPriority.Location = New System.Drawing.Point(96, 177)
        Me.CbBPriority.Margin = New System.Windows.Forms.Padding(2)
        Me.CbBPriority.Name = "CbBPriority"
        Me.CbBPriority.Size = New System.Drawing.Size(200, 21)
        Me.CbBPriority.TabIndex = 36
        '
        'ButWizard
        '
        Me.TTP.SetCommonText(Me.ButWizard, CType(67, MineLor.CommonText))
        Me.ButWizard.Location = New System.Drawing.Point(341, 52)
        Me.ButWizard.Name = "ButWizard"
        Me.ButWizard.Size = New System.Drawing.Size(100, 24)
        Me.ButWizard.TabIndex = 38
        Me.ButWizard.Text = "Wizard"
        Me.ButWizard.Values.ExtraText = ""
        Me.ButWizard.Values.Image = Nothing
        Me.ButWizard.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButWizard.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButWizard.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButWizard.Values.Text = "Wizard"
        '
        'TBParam
        '
        Me.TBParam.Location = New System.Drawing.Point(96, 104)
        Me.TBParam.Margin = New System.Windows.Forms.Padding(2)
        Me.TBParam.Name = "TBParam"
        Me.TBParam.Size = New System.Drawing.Size(240, 20)
        Me.TBParam.TabIndex = 35
        '
        'CbBWindowStyle
        '
        Me.CbBWindowStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBWindowStyle.DropDownWidth = 200
        Me.CbBWindowStyle.FormattingEnabled = False
        Me.CbBWindowStyle.Items.AddRange(New Object() {"Ẩn", "Bình thường", "Thu nhỏ", "Phóng lớn"})
        Me.CbBWindowStyle.Location = New System.Drawing.Point(96, 152)
        Me.CbBWindowStyle.Margin = New System.Windows.Forms.Padding(2)
        Me.CbBWindowStyle.Name = "CbBWindowStyle"
        Me.CbBWindowStyle.Size = New System.Drawing.Size(200, 21)
        Me.CbBWindowStyle.TabIndex = 32
        '
        'TBName
        '
        Me.TBName.Location = New System.Drawing.Point(96, 3)
        Me.TBName.Margin = New System.Windows.Forms.Padding(2)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(240, 20)
        Me.TBName.TabIndex = 28
        '
        'ButStartIn
        '
        Me.TTP.SetCommonText(Me.ButStartIn, CType(38, MineLor.CommonText))
        Me.TTP.SetShowText(Me.ButStartIn, False)
        Me.ButStartIn.Location = New System.Drawing.Point(341, 125)
        Me.ButStartIn.Name = "ButStartIn"
        Me.ButStartIn.Size = New System.Drawing.Size(25, 24)
        Me.ButStartIn.TabIndex = 34
        Me.ButStartIn.Values.ExtraText = ""
        Me.ButStartIn.Values.Image = Nothing
        Me.ButStartIn.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButStartIn.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButStartIn.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButStartIn.Values.Text = ""
        '
        'CbBType
        '
        Me.CbBType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBType.DropDownWidth = 251
        Me.CbBType.FormattingEnabled = False
        Me.CbBType.Items.AddRange(New Object() {"Mở thư mục", "Mở tập tin ( text , nhạc , ... )", "Chạy chương trình", "Duyệt ( xem nội dung ) thư mục", "Duyệt thư mục ( gồm cả thư mục con )"})
        Me.CbBType.Location = New System.Drawing.Point(96, 55)
        Me.CbBType.Margin = New System.Windows.Forms.Padding(2)
        Me.CbBType.Name = "CbBType"
        Me.CbBType.Size = New System.Drawing.Size(240, 21)
        Me.CbBType.TabIndex = 31
        '
        'TBDescription
        '
        Me.TBDescription.Location = New System.Drawing.Point(96, 29)
        Me.TBDescription.Margin = New System.Windows.Forms.Padding(2)
        Me.TBDescription.Name = "TBDescription"
        Me.TBDescription.Size = New System.Drawing.Size(240, 20)
        Me.TBDescription.TabIndex = 37
        '
        'TS
        '
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBApply, Me.TSBCancel, Me.ToolStripSeparator5, Me.TSDDBDefault, Me.TSBRename, Me.TSBDelete, Me.ToolStripSeparator6, Me.TSBUp, Me.TSBDown, Me.TSBLeft, Me.TSBRight, Me.ToolStripSeparator2, Me.TSBDefault, Me.TSBExpand})
        Me.TS.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(396, 45)
        Me.TS.TabIndex = 41
        '
        'TSBApply
        '
        Me.TTP.SetCommonText(Me.TSBApply, CType(4, MineLor.CommonText))
        Me.TSBApply.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TSBApply.Name = "TSBApply"
        Me.TSBApply.Size = New System.Drawing.Size(68, 19)
        Me.TSBApply.Text = "Chấp nhận"
        '
        'TSBCancel
        '
        Me.TTP.SetCommonText(Me.TSBCancel, CType(7, MineLor.CommonText))
        Me.TSBCancel.Name = "TSBCancel"
        Me.TSBCancel.Size = New System.Drawing.Size(50, 19)
        Me.TSBCancel.Text = "Hủy bỏ"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 23)
        '
        'TSDDBDefault
        '
        Me.TTP.SetCommonText(Me.TSDDBDefault, CType(1, MineLor.CommonText))
        Me.TSDDBDefault.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIAddChild, Me.TSMIAddRoot, Me.TSMIAddTemplate, Me.TSMICopyFromSimple})
        Me.TSDDBDefault.Name = "TSDDBAdd"
        Me.TSDDBDefault.Size = New System.Drawing.Size(51, 19)
        Me.TSDDBDefault.Text = "Thêm"
        '
        'TSMIAddChild
        '
        Me.TTP.SetCommonText(Me.TSMIAddChild, CType(1, MineLor.CommonText))
        Me.TTP.SetShowText(Me.TSMIAddChild, False)
        Me.TSMIAddChild.Name = "TSMIAddChild"
        Me.TSMIAddChild.Size = New System.Drawing.Size(229, 22)
        Me.TSMIAddChild.Text = "Thêm con"
        '
        'TSMIAddRoot
        '
        Me.TTP.SetCommonText(Me.TSMIAddRoot, CType(1, MineLor.CommonText))
        Me.TTP.SetShowText(Me.TSMIAddRoot, False)
        Me.TSMIAddRoot.Name = "TSMIAddRoot"
        Me.TSMIAddRoot.Size = New System.Drawing.Size(229, 22)
        Me.TSMIAddRoot.Text = "Thêm tại gốc"
        '
        'TSMIAddTemplate
        '
        Me.TTP.SetCommonText(Me.TSMIAddTemplate, CType(67, MineLor.CommonText))
        Me.TTP.SetShowText(Me.TSMIAddTemplate, False)
        Me.TSMIAddTemplate.Name = "TSMIAddTemplate"
        Me.TSMIAddTemplate.Size = New System.Drawing.Size(229, 22)
        Me.TSMIAddTemplate.Text = "Thêm Menu mẫu"
        '
        'TSMICopyFromSimple
        '
        Me.TTP.SetCommonText(Me.TSMICopyFromSimple, CType(67, MineLor.CommonText))
        Me.TTP.SetShowText(Me.TSMICopyFromSimple, False)
        Me.TSMICopyFromSimple.Name = "TSMICopyFromSimple"
        Me.TSMICopyFromSimple.Size = New System.Drawing.Size(229, 22)
        Me.TSMICopyFromSimple.Text = "Copy từ menu tùy ý đơn giản"
        '
        'TSBRename
        '
        Me.TTP.SetCommonText(Me.TSBRename, CType(49, MineLor.CommonText))
        Me.TSBRename.Name = "TSBRename"
        Me.TSBRename.Size = New System.Drawing.Size(49, 19)
        Me.TSBRename.Text = "Đổi tên"
        Me.TSBRename.Visible = False
        '
        'TSBDelete
        '
        Me.TTP.SetCommonText(Me.TSBDelete, CType(13, MineLor.CommonText))
        Me.TSBDelete.Name = "TSBDelete"
        Me.TSBDelete.Size = New System.Drawing.Size(31, 19)
        Me.TSBDelete.Text = "Xóa"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 23)
        '
        'TSBUp
        '
        Me.TTP.SetCommonText(Me.TSBUp, CType(65, MineLor.CommonText))
        Me.TSBUp.Name = "TSBUp"
        Me.TSBUp.Size = New System.Drawing.Size(30, 19)
        Me.TSBUp.Text = "Lên"
        '
        'TSBDown
        '
        Me.TTP.SetCommonText(Me.TSBDown, CType(17, MineLor.CommonText))
        Me.TSBDown.Name = "TSBDown"
        Me.TSBDown.Size = New System.Drawing.Size(46, 19)
        Me.TSBDown.Text = "Xuống"
        '
        'TSBLeft
        '
        Me.TTP.SetCommonText(Me.TSBLeft, CType(32, MineLor.CommonText))
        Me.TSBLeft.Name = "TSBLeft"
        Me.TSBLeft.Size = New System.Drawing.Size(31, 19)
        Me.TSBLeft.Text = "Trái"
        '
        'TSBRight
        '
        Me.TTP.SetCommonText(Me.TSBRight, CType(52, MineLor.CommonText))
        Me.TSBRight.Name = "TSBRight"
        Me.TSBRight.Size = New System.Drawing.Size(34, 19)
        Me.TSBRight.Text = "Phải"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'TSBDefault
        '
        Me.TTP.SetCommonText(Me.TSBDefault, CType(12, MineLor.CommonText))
        Me.TSBDefault.Name = "TSBDefault"
        Me.TSBDefault.Size = New System.Drawing.Size(61, 19)
        Me.TSBDefault.Text = "Mặc định"
        '
        'TSBExpand
        '
        Me.TTP.SetCommonText(Me.TSBExpand, CType(39, MineLor.CommonText))
        Me.TSBExpand.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIProperties, Me.TSMIExpand, Me.TSMICollapse})
        Me.TSBExpand.Name = "TSBExpand"
        Me.TSBExpand.Size = New System.Drawing.Size(69, 19)
        Me.TSBExpand.Text = "Lựa chọn"
        '
        'TSMIProperties
        '
        Me.TSMIProperties.Checked = True
        Me.TSMIProperties.CheckOnClick = True
        Me.TSMIProperties.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TTP.SetCommonText(Me.TSMIProperties, CType(44, MineLor.CommonText))
        Me.TSMIProperties.Name = "TSMIProperties"
        Me.TSMIProperties.Size = New System.Drawing.Size(157, 22)
        Me.TSMIProperties.Text = "Hiện thuộc tính"
        '
        'TSMIExpand
        '
        Me.TSMIExpand.Name = "TSMIExpand"
        Me.TSMIExpand.Size = New System.Drawing.Size(157, 22)
        Me.TSMIExpand.Text = "Mở rộng rất cả"
        '
        'TSMICollapse
        '
        Me.TSMICollapse.Name = "TSMICollapse"
        Me.TSMICollapse.Size = New System.Drawing.Size(157, 22)
        Me.TSMICollapse.Text = "Thu gọn tất cả"
        '
        'MenuEditorControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "MenuEditor"
        Me.Size = New System.Drawing.Size(600, 400)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Private WithEvents TV2 As System.Windows.Forms.TreeView
    Private WithEvents IL As System.Windows.Forms.ImageList
    Private WithEvents KHMainItems As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents TV As System.Windows.Forms.TreeView
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents LFields As System.Windows.Forms.Label
    Private WithEvents TBTarget As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButTarget As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBStartIn As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CbBPriority As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ButWizard As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBParam As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CbBWindowStyle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TBName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButStartIn As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TBDescription As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents TSBApply As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBCancel As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSDDBDefault As System.Windows.Forms.ToolStripDropDownButton
    Private WithEvents TSMIAddChild As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIAddRoot As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIAddTemplate As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMICopyFromSimple As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSBRename As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBDelete As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSBUp As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBDown As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBLeft As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBRight As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSBDefault As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBExpand As System.Windows.Forms.ToolStripDropDownButton
    Private WithEvents TSMIProperties As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIExpand As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMICollapse As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents OpenDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents TTP As MineLor.CommonTextProvider

End Class
