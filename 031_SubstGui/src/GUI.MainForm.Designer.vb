<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits ThemedForm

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
        Me.TSB1 = New MenuBarPanel
        Me.TSBAdd = New System.Windows.Forms.ToolStripButton
        Me.TSBSelect = New System.Windows.Forms.ToolStripButton
        Me.TSBRemove = New System.Windows.Forms.ToolStripButton
        Me.TSBBrowseDrive = New System.Windows.Forms.ToolStripButton
        Me.TSBGoToFolder = New System.Windows.Forms.ToolStripButton
        Me.TSBSave = New System.Windows.Forms.ToolStripButton
        Me.TSBRefresh = New System.Windows.Forms.ToolStripButton
        Me.TSBLoad = New System.Windows.Forms.ToolStripSplitButton
        Me.TSMIAutoChooseDrive = New System.Windows.Forms.ToolStripMenuItem
        Me.TSMILoadAtLogon = New System.Windows.Forms.ToolStripMenuItem
        Me.TSBClear = New System.Windows.Forms.ToolStripButton
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TSCBDrive = New System.Windows.Forms.ToolStripComboBox
        Me.TSTBPath = New System.Windows.Forms.ToolStripTextBox
        Me.ToolbarSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.Fbrw = New System.Windows.Forms.FolderBrowserDialog
        Me.LV = New DriveView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TS2 = New System.Windows.Forms.ToolStrip
        Me.TS1.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TSBAdd
        '
        Me.TSB1.SetCommonText(Me.TSBAdd, MineLor.CommonText.Add)
        Me.TSBAdd.Name = "TSBAdd"
        Me.TSBAdd.Size = New System.Drawing.Size(42, 19)
        Me.TSBAdd.Text = "Thêm"
        '
        'TSBSelect
        '
        Me.TSB1.SetCommonText(Me.TSBSelect, MineLor.CommonText.Browse)
        Me.TSB1.SetShowText(Me.TSBSelect, True)
        Me.TSBSelect.Name = "TSBSelect"
        Me.TSBSelect.Size = New System.Drawing.Size(23, 4)
        '
        'TSBRemove
        '
        Me.TSB1.SetCommonText(Me.TSBRemove, MineLor.CommonText.Delete)
        Me.TSBRemove.Name = "TSBRemove"
        Me.TSBRemove.Size = New System.Drawing.Size(31, 22)
        Me.TSBRemove.Text = "Xóa"
        '
        'TSBBrowseDrive
        '
        Me.TSB1.SetCommonText(Me.TSBBrowseDrive, MineLor.CommonText.Open)
        Me.TSB1.SetShowText(Me.TSBBrowseDrive, False)
        Me.TSBBrowseDrive.Name = "TSBBrowseDrive"
        Me.TSBBrowseDrive.Size = New System.Drawing.Size(58, 22)
        Me.TSBBrowseDrive.Text = "Mở ỗ đĩa"
        '
        'TSBGoToFolder
        '
        Me.TSB1.SetCommonText(Me.TSBGoToFolder, MineLor.CommonText.Open)
        Me.TSB1.SetShowText(Me.TSBGoToFolder, False)
        Me.TSBGoToFolder.Name = "TSBGoToFolder"
        Me.TSBGoToFolder.Size = New System.Drawing.Size(103, 22)
        Me.TSBGoToFolder.Text = "Đến chỗ thư mục"
        '
        'TSBSave
        '
        Me.TSB1.SetCommonText(Me.TSBSave, MineLor.CommonText.Save)
        Me.TSB1.SetShowText(Me.TSBSave, False)
        Me.TSBSave.Name = "TSBSave"
        Me.TSBSave.Size = New System.Drawing.Size(78, 19)
        Me.TSBSave.Text = "Lưu các ổ ảo"
        '
        'TSBRefresh
        '
        Me.TSB1.SetCommonText(Me.TSBRefresh, MineLor.CommonText.Refresh)
        Me.TSBRefresh.Name = "TSBRefresh"
        Me.TSBRefresh.Size = New System.Drawing.Size(58, 19)
        Me.TSBRefresh.Text = "Làm mới"
        '
        'TSBLoad
        '
        Me.TSB1.SetCommonText(Me.TSBLoad, MineLor.CommonText.Load)
        Me.TSBLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIAutoChooseDrive, Me.TSMILoadAtLogon})
        Me.TSB1.SetShowText(Me.TSBLoad, False)
        Me.TSBLoad.Name = "TSBLoad"
        Me.TSBLoad.Size = New System.Drawing.Size(143, 19)
        Me.TSBLoad.Text = "Nạp lại các ổ ảo đã lưu"
        '
        'TSMIAutoChooseDrive
        '
        Me.TSMIAutoChooseDrive.CheckOnClick = True
        Me.TSMIAutoChooseDrive.Name = "TSMIAutoChooseDrive"
        Me.TSMIAutoChooseDrive.Size = New System.Drawing.Size(340, 22)
        Me.TSMIAutoChooseDrive.Text = "Nếu ổ đĩa đã được dùng , tự động chọn ổ đĩa khác"
        '
        'TSMILoadAtLogon
        '
        Me.TSMILoadAtLogon.CheckOnClick = True
        Me.TSMILoadAtLogon.Name = "TSMILoadAtLogon"
        Me.TSMILoadAtLogon.Size = New System.Drawing.Size(340, 22)
        Me.TSMILoadAtLogon.Text = "Tự động nạp khi đăng nhập"
        '
        'TSBClear
        '
        Me.TSB1.SetCommonText(Me.TSBClear, MineLor.CommonText.ClearAll)
        Me.TSBClear.Name = "TSBClear"
        Me.TSBClear.Size = New System.Drawing.Size(51, 22)
        Me.TSBClear.Text = "Xóa hết"
        '
        'TS1
        '
        Me.TS1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBAdd, Me.TSCBDrive, Me.TSTBPath, Me.TSBSelect, Me.ToolbarSeparator, Me.TSBRefresh, Me.TSBSave, Me.TSBRemove})
        Me.TS1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(484, 45)
        Me.TS1.TabIndex = 4
        '
        'TSCBDrive
        '
        Me.TSCBDrive.AutoSize = False
        Me.TSCBDrive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.TSCBDrive.Name = "TSCBDrive"
        Me.TSCBDrive.Size = New System.Drawing.Size(50, 23)
        Me.TSCBDrive.Sorted = True
        '
        'TSTBPath
        '
        Me.TSTBPath.AutoSize = False
        Me.TSTBPath.Name = "TSTBPath"
        Me.TSTBPath.Size = New System.Drawing.Size(250, 23)
        '
        'ToolbarSeparator
        '
        Me.ToolbarSeparator.Name = "ToolStripSeparator1"
        Me.ToolbarSeparator.Size = New System.Drawing.Size(6, 23)
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.LargeImageList = Me.ImageList1
        Me.LV.Location = New System.Drawing.Point(0, 70)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(484, 294)
        Me.LV.SmallImageList = Me.ImageList1
        Me.LV.TabIndex = 5
        Me.LV.TileSize = New System.Drawing.Size(240, 48)
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Tile
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Drive"
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Folder"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'TS2
        '
        Me.TS2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSBLoad, Me.TSBClear, Me.TSBBrowseDrive, Me.TSBGoToFolder})
        Me.TS2.Location = New System.Drawing.Point(0, 45)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(484, 25)
        Me.TS2.TabIndex = 6
        '
        'MainForm
        '
        Me.FormSettings.Enabled = True
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 364)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.TS2)
        Me.Controls.Add(Me.TS1)
        Me.Name = "MainForm"
        Me.Text = "Subst GUI - Virtual drive"
        Me.TextExtra = "Associates a path with a drive letter"
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TSB1 As MenuBarPanel
    Private WithEvents TSBAdd As System.Windows.Forms.ToolStripButton
    Private WithEvents Fbrw As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents TS1 As System.Windows.Forms.ToolStrip
    Private WithEvents TSCBDrive As System.Windows.Forms.ToolStripComboBox
    Private WithEvents TSTBPath As System.Windows.Forms.ToolStripTextBox
    Private WithEvents TSBSelect As System.Windows.Forms.ToolStripButton
    Private WithEvents LV As DriveView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents TS2 As System.Windows.Forms.ToolStrip
    Private WithEvents TSBRemove As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBBrowseDrive As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBGoToFolder As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBSave As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolbarSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSBLoad As System.Windows.Forms.ToolStripSplitButton
    Private WithEvents TSMIAutoChooseDrive As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSBClear As System.Windows.Forms.ToolStripButton
    Private WithEvents TSMILoadAtLogon As System.Windows.Forms.ToolStripMenuItem

End Class
