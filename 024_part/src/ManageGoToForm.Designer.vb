<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ManageGoToForm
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
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.TS = New System.Windows.Forms.ToolStrip
        Me.ButOK = New System.Windows.Forms.ToolStripButton
        Me.ButCancel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ButAdd = New System.Windows.Forms.ToolStripButton
        Me.ButDel = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ButUp = New System.Windows.Forms.ToolStripButton
        Me.ButDown = New System.Windows.Forms.ToolStripButton
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.LV = New CleanupListView
        Me.ColTen = New System.Windows.Forms.ColumnHeader
        Me.ColDuongDan = New System.Windows.Forms.ColumnHeader
        Me.ContextHelper1 = New MineLor.CommonTextProvider
        Me.TS.SuspendLayout()
        Me.SuspendLayout()
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(16, 16)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButOK, Me.ButCancel, Me.ToolStripSeparator1, Me.ButAdd, Me.ButDel, Me.ToolStripSeparator2, Me.ButUp, Me.ButDown})
        Me.TS.Location = New System.Drawing.Point(0, 239)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(434, 25)
        Me.TS.TabIndex = 5
        '
        'ButOK
        '
        Me.ContextHelper1.SetCommonText(Me.ButOK, ResourceKeys.CommonText.OK)
        Me.ButOK.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(49, 22)
        Me.ButOK.Text = "Đồng ý"
        '
        'ButCancel
        '
        Me.ContextHelper1.SetCommonText(Me.ButCancel, ResourceKeys.CommonText.Cancel)
        Me.ButCancel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(50, 22)
        Me.ButCancel.Text = "Hủy bỏ"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ButAdd
        '
        Me.ContextHelper1.SetCommonText(Me.ButAdd, ResourceKeys.CommonText.Add)
        Me.ButAdd.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(42, 22)
        Me.ButAdd.Text = "Thêm"
        '
        'ButDel
        '
        Me.ContextHelper1.SetCommonText(Me.ButDel, ResourceKeys.CommonText.Delete)
        Me.ButDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(31, 22)
        Me.ButDel.Text = "Xóa"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ButUp
        '
        Me.ContextHelper1.SetCommonText(Me.ButUp, ResourceKeys.CommonText.Up)
        Me.ButUp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButUp.Name = "ButUp"
        Me.ButUp.Size = New System.Drawing.Size(30, 22)
        Me.ButUp.Text = "Lên"
        '
        'ButDown
        '
        Me.ContextHelper1.SetCommonText(Me.ButDown, ResourceKeys.CommonText.Down)
        Me.ButDown.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButDown.Name = "ButDown"
        Me.ButDown.Size = New System.Drawing.Size(46, 22)
        Me.ButDown.Text = "Xuống"
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColTen, Me.ColDuongDan})
        Me.LV.FullRowSelect = True
        Me.LV.LabelEdit = True
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(434, 236)
        Me.LV.SmallImageList = Me.IL
        Me.LV.TabIndex = 6
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColTen
        '
        Me.ContextHelper1.SetCommonText(Me.ColTen, ResourceKeys.CommonText.Name)
        Me.ColTen.Text = "Tên"
        Me.ColTen.Width = 100
        '
        'ColDuongDan
        '
        Me.ContextHelper1.SetCommonText(Me.ColDuongDan, ResourceKeys.CommonText.Path)
        Me.ColDuongDan.Text = "Đường dẫn"
        Me.ColDuongDan.Width = 300
        '
        'ManageGoToForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(434, 264)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TS)
        Me.Name = "ManageGoToForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manage"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TS As System.Windows.Forms.ToolStrip
    Private WithEvents ButOK As System.Windows.Forms.ToolStripButton
    Private WithEvents ButCancel As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ButAdd As System.Windows.Forms.ToolStripButton
    Private WithEvents ButDel As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ButUp As System.Windows.Forms.ToolStripButton
    Private WithEvents ButDown As System.Windows.Forms.ToolStripButton
    Private WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents IL As System.Windows.Forms.ImageList
    Private WithEvents LV As CleanupListView
    Private WithEvents ColTen As System.Windows.Forms.ColumnHeader
    Private WithEvents ColDuongDan As System.Windows.Forms.ColumnHeader
    Private WithEvents ContextHelper1 As MineLor.CommonTextProvider
End Class
