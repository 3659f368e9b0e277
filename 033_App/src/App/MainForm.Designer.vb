Imports Common.Forms

Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                RemoveHandler m_Model.OnNewItemInserted, AddressOf OnModelNewItemInserted
                RemoveHandler m_Model.OnItemRemoved, AddressOf OnModelItemRemoved
                RemoveHandler m_Model.OnItemModified, AddressOf OnModelItemModified
                RemoveHandler m_Model.OnOrderChanged, AddressOf OnModelOrderChanged
                m_Model.Dispose()
            End If
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer
    Private WithEvents TSBRefresh As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBRightClick As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBDoubleClick As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBOptions As System.Windows.Forms.ToolStripButton
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents TSBMoveLeft As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBMoveRight As System.Windows.Forms.ToolStripButton
    Private WithEvents NIC As System.Windows.Forms.NotifyIcon
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSMIMainForm As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIExit As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents DGV As ComponentFactory.Krypton.Toolkit.KryptonDataGridView
    Private WithEvents TSBLeftClick As System.Windows.Forms.ToolStripButton
    Private WithEvents PaletteManager1 As MineLor.CommonTextProvider
    Private WithEvents TSDDBSort As System.Windows.Forms.ToolStripDropDownButton
    Private WithEvents TSMISortByTip As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMISortByProgram As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSMIReverse As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CHide As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents CVisible As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn
    Friend WithEvents CIcon As System.Windows.Forms.DataGridViewImageColumn
    Friend WithEvents CTip As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents CProgram As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents CWindowClass As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn
    Friend WithEvents CWindowCaption As ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.TSBRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBMoveLeft = New System.Windows.Forms.ToolStripButton()
        Me.TSBMoveRight = New System.Windows.Forms.ToolStripButton()
        Me.TSDDBSort = New System.Windows.Forms.ToolStripDropDownButton()
        Me.TSMISortByTip = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMISortByProgram = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIReverse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBLeftClick = New System.Windows.Forms.ToolStripButton()
        Me.TSBRightClick = New System.Windows.Forms.ToolStripButton()
        Me.TSBDoubleClick = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSBOptions = New System.Windows.Forms.ToolStripButton()
        Me.NIC = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIMainForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.DGV = New ComponentFactory.Krypton.Toolkit.KryptonDataGridView()
        Me.CHide = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn()
        Me.CVisible = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewCheckBoxColumn()
        Me.CIcon = New System.Windows.Forms.DataGridViewImageColumn()
        Me.CTip = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.CProgram = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.CWindowClass = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.CWindowCaption = New ComponentFactory.Krypton.Toolkit.KryptonDataGridViewTextBoxColumn()
        Me.PaletteManager1 = New MineLor.CommonTextProvider()
        Me.TS.SuspendLayout()
        Me.CMS.SuspendLayout()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TS
        '
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBRefresh, Me.ToolStripSeparator3, Me.TSBMoveLeft, Me.TSBMoveRight, Me.TSDDBSort, Me.ToolStripSeparator2, Me.TSBLeftClick, Me.TSBRightClick, Me.TSBDoubleClick, Me.ToolStripSeparator1, Me.TSBOptions})
        Me.TS.Location = New System.Drawing.Point(0, 0)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(584, 25)
        Me.TS.TabIndex = 0
        Me.TS.Text = "ToolStrip1"
        Me.PaletteManager1.SetCommonText(Me.TSBRefresh, CType(52, MineLor.CommonText))
        '
        'TSBRefresh
        '
        Me.TSBRefresh.Name = "TSBRefresh"
        Me.TSBRefresh.Size = New System.Drawing.Size(58, 22)
        Me.TSBRefresh.Text = "Làm mới"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'TSBMoveLeft
        '
        Me.PaletteManager1.SetCommonText(Me.TSBMoveLeft, CType(35, MineLor.CommonText))
        Me.TSBMoveLeft.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBMoveLeft.Name = "TSBMoveLeft"
        Me.TSBMoveLeft.Size = New System.Drawing.Size(23, 22)
        '
        'TSBMoveRight
        '
        Me.PaletteManager1.SetCommonText(Me.TSBMoveRight, CType(57, MineLor.CommonText))
        Me.TSBMoveRight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TSBMoveRight.Name = "TSBMoveRight"
        Me.TSBMoveRight.Size = New System.Drawing.Size(23, 22)
        '
        'TSDDBSort
        '
        Me.TSDDBSort.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMISortByTip, Me.TSMISortByProgram, Me.ToolStripSeparator4, Me.TSMIReverse})
        Me.TSDDBSort.Name = "TSDDBSort"
        Me.TSDDBSort.Size = New System.Drawing.Size(87, 22)
        Me.TSDDBSort.Text = "Sắp xếp theo"
        '
        'TSMISortByTip
        '
        Me.TSMISortByTip.Name = "TSMISortByTip"
        Me.TSMISortByTip.Size = New System.Drawing.Size(167, 22)
        Me.TSMISortByTip.Text = "Tip"
        '
        'TSMISortByProgram
        '
        Me.TSMISortByProgram.Name = "TSMISortByProgram"
        Me.TSMISortByProgram.Size = New System.Drawing.Size(167, 22)
        Me.TSMISortByProgram.Text = "Chương trình"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(164, 6)
        '
        'TSMIReverse
        '
        Me.TSMIReverse.CheckOnClick = True
        Me.TSMIReverse.Name = "TSMIReverse"
        Me.TSMIReverse.Size = New System.Drawing.Size(167, 22)
        Me.TSMIReverse.Text = "Đảo ngược thứ tự"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'TSBLeftClick
        '
        Me.TSBLeftClick.Name = "TSBLeftClick"
        Me.TSBLeftClick.Size = New System.Drawing.Size(62, 22)
        Me.TSBLeftClick.Text = "Left-Click"
        '
        'TSBRightClick
        '
        Me.TSBRightClick.Name = "TSBRightClick"
        Me.TSBRightClick.Size = New System.Drawing.Size(70, 22)
        Me.TSBRightClick.Text = "Right-Click"
        '
        'TSBDoubleClick
        '
        Me.TSBDoubleClick.Name = "TSBDoubleClick"
        Me.TSBDoubleClick.Size = New System.Drawing.Size(80, 22)
        Me.TSBDoubleClick.Text = "Double-Click"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'TSBOptions
        '
        Me.PaletteManager1.SetCommonText(Me.TSBOptions, CType(43, MineLor.CommonText))
        Me.TSBOptions.Name = "TSBOptions"
        Me.TSBOptions.Size = New System.Drawing.Size(60, 22)
        Me.TSBOptions.Text = "Lựa chọn"
        '
        'NIC
        '
        Me.NIC.ContextMenuStrip = Me.CMS
        Me.NIC.Visible = True
        '
        'CMS
        '
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIMainForm, Me.TSMIExit})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(101, 48)
        '
        'TSMIMainForm
        '
        Me.TSMIMainForm.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.TSMIMainForm.Name = "TSMIMainForm"
        Me.TSMIMainForm.Size = New System.Drawing.Size(100, 22)
        '
        'TSMIExit
        '
        Me.PaletteManager1.SetCommonText(Me.TSMIExit, CType(21, MineLor.CommonText))
        Me.TSMIExit.Name = "TSMIExit"
        Me.TSMIExit.Size = New System.Drawing.Size(100, 22)
        Me.TSMIExit.Text = "Nghỉ"
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeRows = False
        Me.DGV.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCellsExceptHeaders
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.CHide, Me.CVisible, Me.CIcon, Me.CTip, Me.CProgram, Me.CWindowClass, Me.CWindowCaption})
        Me.DGV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DGV.Location = New System.Drawing.Point(0, 25)
        Me.DGV.MultiSelect = False
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        Me.DGV.RowHeadersVisible = False
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV.Size = New System.Drawing.Size(584, 339)
        Me.DGV.StateCommon.BackStyle = CType(36, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.DGV.TabIndex = 2
        '
        'CHide
        '
        Me.CHide.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.NullValue = False
        Me.CHide.DefaultCellStyle = DataGridViewCellStyle1
        Me.CHide.FalseValue = Nothing
        Me.CHide.FillWeight = 1.0!
        Me.CHide.HeaderText = "Luôn ẩn"
        Me.CHide.IndeterminateValue = Nothing
        Me.CHide.Name = "CHide"
        Me.CHide.ReadOnly = True
        Me.CHide.TrueValue = Nothing
        Me.CHide.Width = 5
        '
        'CVisible
        '
        Me.CVisible.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.NullValue = False
        Me.CVisible.DefaultCellStyle = DataGridViewCellStyle2
        Me.CVisible.FalseValue = Nothing
        Me.CVisible.FillWeight = 1.0!
        Me.CVisible.HeaderText = "Đang hiện"
        Me.CVisible.IndeterminateValue = Nothing
        Me.CVisible.Name = "CVisible"
        Me.CVisible.ReadOnly = True
        Me.CVisible.TrueValue = Nothing
        Me.CVisible.Width = 5
        '
        'CIcon
        '
        Me.CIcon.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCellsExceptHeader
        Me.CIcon.FillWeight = 1.0!
        Me.CIcon.HeaderText = "Biểu tượng"
        Me.CIcon.Name = "CIcon"
        Me.CIcon.ReadOnly = True
        Me.CIcon.Width = 5
        '
        'CTip
        '
        Me.CTip.FillWeight = 132.134!
        Me.CTip.HeaderText = "Tip"
        Me.CTip.Name = "CTip"
        Me.CTip.ReadOnly = True
        Me.CTip.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CProgram
        '
        Me.CProgram.FillWeight = 132.134!
        Me.CProgram.HeaderText = "Chương trình"
        Me.CProgram.Name = "CProgram"
        Me.CProgram.ReadOnly = True
        Me.CProgram.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CWindowClass
        '
        Me.CWindowClass.FillWeight = 132.134!
        Me.CWindowClass.HeaderText = "Window Class"
        Me.CWindowClass.Name = "CWindowClass"
        Me.CWindowClass.ReadOnly = True
        Me.CWindowClass.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'CWindowCaption
        '
        Me.CWindowCaption.FillWeight = 132.134!
        Me.CWindowCaption.HeaderText = "Tiêu đề cửa sổ chính"
        Me.CWindowCaption.Name = "CWindowCaption"
        Me.CWindowCaption.ReadOnly = True
        Me.CWindowCaption.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MainForm
        '
        Me.FormSettings.Enabled = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 364)
        Me.Controls.Add(Me.DGV)
        Me.Controls.Add(Me.TS)
        Me.Name = "MainForm"
        Me.Text = "Tray Icon Manager"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.CMS.ResumeLayout(False)
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
End Namespace
