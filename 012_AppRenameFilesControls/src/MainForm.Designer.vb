<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits BaseForm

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LV = New ColumnListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIManually = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MIAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIDel = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIsla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIdsla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIbrowse = New System.Windows.Forms.ToolStripMenuItem()
        Me.CbBAction = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.CbBNameArea = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.ColumnPresenter1 = New MineLor.CommonTextProvider()
        Me.ButRestore = New System.Windows.Forms.ToolStripButton()
        Me.ButCheck = New System.Windows.Forms.ToolStripButton()
        Me.ButApply = New System.Windows.Forms.ToolStripButton()
        Me.ButReset = New System.Windows.Forms.ToolStripButton()
        Me.ButUndo = New System.Windows.Forms.ToolStripSplitButton()
        Me.ButRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ButAdd = New System.Windows.Forms.ToolStripButton()
        Me.Butbkupsl = New System.Windows.Forms.ToolStripButton()
        Me.TSBAutoCorrectOption = New System.Windows.Forms.ToolStripButton()
        Me.ButRename = New System.Windows.Forms.ToolStripButton()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButAutoBackup = New System.Windows.Forms.ToolStripButton()
        Me.TBbkup = New System.Windows.Forms.ToolStripTextBox()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButAutoCorrect = New System.Windows.Forms.ToolStripButton()
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.TSBAutoRefresh = New System.Windows.Forms.ToolStripButton()
        Me.ButColumn = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator()
        Me.TSMIViewExplorerColumns = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMISelectExplorerColumns = New System.Windows.Forms.ToolStripMenuItem()
        Me.TBfilter = New System.Windows.Forms.ToolStripComboBox()
        Me.ButMacro = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.SC = New System.Windows.Forms.SplitContainer()
        Me.CMS.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.TS1.SuspendLayout()
        Me.SC.Panel1.SuspendLayout()
        Me.SC.Panel2.SuspendLayout()
        Me.SC.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.AllowDrop = True
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.LV.ContextMenuStrip = Me.CMS
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.GridLines = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(470, 464)
        Me.LV.TabIndex = 46
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Tag = "-1"
        Me.ColumnHeader1.Text = "Tên hiện giờ"
        Me.ColumnHeader1.Width = 145
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Tag = "-1"
        Me.ColumnHeader2.Text = "Tên mới"
        Me.ColumnHeader2.Width = 145
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Tag = "-1"
        Me.ColumnHeader3.Text = "Tên đang đổi"
        Me.ColumnHeader3.Width = 145
        '
        'CMS
        '
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIManually, Me.ToolStripSeparator6, Me.MIAdd, Me.MIDel, Me.MIsla, Me.MIdsla, Me.MIbrowse})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(162, 142)
        '
        'TSMIManually
        '
        Me.TSMIManually.Name = "TSMIManually"
        Me.TSMIManually.Size = New System.Drawing.Size(161, 22)
        Me.TSMIManually.Tag = ""
        Me.TSMIManually.Text = "Đổi tên bằng tay"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(158, 6)
        '
        'MIAdd
        '
        Me.ColumnPresenter1.SetCommonText(Me.MIAdd, TextKeys.CommonText.Add)
        Me.MIAdd.Name = "MIAdd"
        Me.MIAdd.Size = New System.Drawing.Size(161, 22)
        Me.MIAdd.Text = "Thêm"
        '
        'MIDel
        '
        Me.ColumnPresenter1.SetCommonText(Me.MIDel, TextKeys.CommonText.Delete)
        Me.MIDel.Name = "MIDel"
        Me.MIDel.Size = New System.Drawing.Size(161, 22)
        Me.MIDel.Text = "Xóa"
        '
        'MIsla
        '
        Me.ColumnPresenter1.SetCommonText(Me.MIsla, TextKeys.CommonText.SelectAll)
        Me.MIsla.Name = "MIsla"
        Me.MIsla.Size = New System.Drawing.Size(161, 22)
        Me.MIsla.Text = "Chọn hết"
        '
        'MIdsla
        '
        Me.ColumnPresenter1.SetCommonText(Me.MIdsla, TextKeys.CommonText.DeselectAll)
        Me.MIdsla.Name = "MIdsla"
        Me.MIdsla.Size = New System.Drawing.Size(161, 22)
        Me.MIdsla.Text = "Bỏ hết"
        '
        'MIbrowse
        '
        Me.ColumnPresenter1.SetCommonText(Me.MIbrowse, TextKeys.CommonText.OpenFolder)
        Me.MIbrowse.Name = "MIbrowse"
        Me.MIbrowse.Size = New System.Drawing.Size(161, 22)
        Me.MIbrowse.Text = "Mở thư mục"
        '
        'CbBAction
        '
        Me.CbBAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBAction.DropDownWidth = 200
        Me.CbBAction.FormattingEnabled = False
        Me.CbBAction.ItemHeight = 15
        Me.CbBAction.Location = New System.Drawing.Point(12, 30)
        Me.CbBAction.MaxDropDownItems = 30
        Me.CbBAction.Name = "CbBAction"
        Me.CbBAction.Size = New System.Drawing.Size(200, 23)
        Me.CbBAction.TabIndex = 48
        '
        'CbBNameArea
        '
        Me.CbBNameArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBNameArea.DropDownWidth = 200
        Me.CbBNameArea.FormattingEnabled = False
        Me.CbBNameArea.ItemHeight = 15
        Me.CbBNameArea.Items.AddRange(New Object() {"Toàn bộ tên", "Chỉ phần tên", "Phần mở rộng", "Phần mở rộng không dấu chấm"})
        Me.CbBNameArea.Location = New System.Drawing.Point(12, 3)
        Me.CbBNameArea.Name = "CbBNameArea"
        Me.CbBNameArea.Size = New System.Drawing.Size(200, 23)
        Me.CbBNameArea.TabIndex = 47
        '
        'ButRestore
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButRestore, TextKeys.CommonText.Restore)
        Me.ButRestore.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButRestore.Name = "ButRestore"
        Me.ButRestore.Size = New System.Drawing.Size(58, 22)
        Me.ButRestore.Text = "Phục hồi"
        '
        'ButCheck
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButCheck, TextKeys.CommonText.Check)
        Me.ButCheck.Name = "ButCheck"
        Me.ButCheck.Size = New System.Drawing.Size(55, 22)
        Me.ButCheck.Text = "Kiểm tra"
        '
        'ButApply
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButApply, TextKeys.CommonText.Apply)
        Me.ButApply.Name = "ButApply"
        Me.ButApply.Size = New System.Drawing.Size(69, 22)
        Me.ButApply.Text = "Chấp nhận"
        '
        'ButReset
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButReset, TextKeys.CommonText.Reset)
        Me.ButReset.Name = "ButReset"
        Me.ButReset.Size = New System.Drawing.Size(39, 22)
        Me.ButReset.Text = "Reset"
        '
        'ButUndo
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButUndo, TextKeys.CommonText.Undo)
        Me.ButUndo.Enabled = False
        Me.ButUndo.Name = "ButUndo"
        Me.ButUndo.Size = New System.Drawing.Size(83, 22)
        Me.ButUndo.Text = "Làm ngược"
        '
        'ButRefresh
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButRefresh, TextKeys.CommonText.Refresh)
        Me.ButRefresh.Name = "ButRefresh"
        Me.ButRefresh.Size = New System.Drawing.Size(50, 22)
        Me.ButRefresh.Text = "Refresh"
        '
        'ButAdd
        '
        Me.ButAdd.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ColumnPresenter1.SetCommonText(Me.ButAdd, TextKeys.CommonText.Add)
        Me.ButAdd.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(43, 22)
        Me.ButAdd.Text = "Thêm"
        '
        'Butbkupsl
        '
        Me.ColumnPresenter1.SetCommonText(Me.Butbkupsl, TextKeys.CommonText.BackupFile)
        Me.Butbkupsl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ColumnPresenter1.SetShowText(Me.Butbkupsl, False)
        Me.Butbkupsl.Name = "Butbkupsl"
        Me.Butbkupsl.Size = New System.Drawing.Size(23, 22)
        '
        'TSBAutoCorrectOption
        '
        Me.ColumnPresenter1.SetCommonText(Me.TSBAutoCorrectOption, TextKeys.CommonText.Options)
        Me.TSBAutoCorrectOption.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TSBAutoCorrectOption.Name = "TSBAutoCorrectOption"
        Me.TSBAutoCorrectOption.Size = New System.Drawing.Size(60, 22)
        Me.TSBAutoCorrectOption.Text = "Lựa chọn"
        '
        'ButRename
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButRename, TextKeys.CommonText.Rename)
        Me.ButRename.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButRename.Name = "ButRename"
        Me.ButRename.Size = New System.Drawing.Size(52, 22)
        Me.ButRename.Text = "Đổi tên"
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.Filter = "RenameFiles backup (*.RFbak.txt)|*.RFbak.txt"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "*.*|*.*"
        Me.OpenFileDialog.Multiselect = True
        '
        'TS2
        '
        Me.TS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButRestore, Me.ToolStripSeparator3, Me.ButAutoBackup, Me.TBbkup, Me.Butbkupsl, Me.ToolStripSeparator4, Me.ButAutoCorrect, Me.TSBAutoCorrectOption})
        Me.TS2.Location = New System.Drawing.Point(0, 489)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(774, 25)
        Me.TS2.TabIndex = 50
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'ButAutoBackup
        '
        Me.ButAutoBackup.CheckOnClick = True
        Me.ButAutoBackup.Name = "ButAutoBackup"
        Me.ButAutoBackup.Size = New System.Drawing.Size(109, 22)
        Me.ButAutoBackup.Text = "Tạo tập tin sao lưu"
        '
        'TBbkup
        '
        Me.TBbkup.Name = "TBbkup"
        Me.TBbkup.Size = New System.Drawing.Size(250, 25)
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ButAutoCorrect
        '
        Me.ButAutoCorrect.CheckOnClick = True
        Me.ButAutoCorrect.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ButAutoCorrect.Name = "ButAutoCorrect"
        Me.ButAutoCorrect.Size = New System.Drawing.Size(193, 22)
        Me.ButAutoCorrect.Text = "Tự động sửa nếu tên không hợp lệ"
        '
        'TS1
        '
        Me.TS1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButRename, Me.ButCheck, Me.ButApply, Me.ButReset, Me.ButUndo, Me.ButRefresh, Me.TSBAutoRefresh, Me.ButColumn, Me.ButAdd, Me.TBfilter, Me.ButMacro, Me.ToolStripSeparator5})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(774, 25)
        Me.TS1.TabIndex = 51
        '
        'TSBAutoRefresh
        '
        Me.TSBAutoRefresh.CheckOnClick = True
        Me.TSBAutoRefresh.Name = "TSBAutoRefresh"
        Me.TSBAutoRefresh.Size = New System.Drawing.Size(98, 22)
        Me.TSBAutoRefresh.Text = "Tự động Refresh"
        '
        'ButColumn
        '
        Me.ButColumn.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ButColumn.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripSeparator8, Me.TSMIViewExplorerColumns, Me.TSMISelectExplorerColumns})
        Me.ButColumn.Name = "ButColumn"
        Me.ButColumn.Size = New System.Drawing.Size(39, 22)
        Me.ButColumn.Text = "Cột"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(243, 6)
        '
        'TSMIViewExplorerColumns
        '
        Me.TSMIViewExplorerColumns.CheckOnClick = True
        Me.TSMIViewExplorerColumns.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.TSMIViewExplorerColumns.Name = "TSMIViewExplorerColumns"
        Me.TSMIViewExplorerColumns.Size = New System.Drawing.Size(246, 22)
        Me.TSMIViewExplorerColumns.Tag = "-1"
        Me.TSMIViewExplorerColumns.Text = "Xem cột của Windows Explorer"
        '
        'TSMISelectExplorerColumns
        '
        Me.TSMISelectExplorerColumns.Name = "TSMISelectExplorerColumns"
        Me.TSMISelectExplorerColumns.Size = New System.Drawing.Size(246, 22)
        Me.TSMISelectExplorerColumns.Tag = "-1"
        Me.TSMISelectExplorerColumns.Text = "Chọn cột ..."
        '
        'TBfilter
        '
        Me.TBfilter.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.TBfilter.Items.AddRange(New Object() {"*.*", "*.mp3;*.wma"})
        Me.TBfilter.Name = "TBfilter"
        Me.TBfilter.Size = New System.Drawing.Size(100, 25)
        Me.TBfilter.Text = "*.*"
        '
        'ButMacro
        '
        Me.ButMacro.CheckOnClick = True
        Me.ColumnPresenter1.SetCommonText(Me.ButMacro, TextKeys.CommonText.Macro)
        Me.ColumnPresenter1.SetShowText(Me.ButMacro, False)
        Me.ButMacro.Name = "ButMacro"
        Me.ButMacro.Size = New System.Drawing.Size(45, 22)
        Me.ButMacro.Text = "Macro"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(6, 25)
        Me.ToolStripSeparator5.Visible = False
        '
        'SC
        '
        Me.SC.BackColor = System.Drawing.Color.Transparent
        Me.SC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SC.Location = New System.Drawing.Point(0, 25)
        Me.SC.Name = "SC"
        '
        'SC.Panel1
        '
        Me.SC.Panel1.Controls.Add(Me.CbBNameArea)
        Me.SC.Panel1.Controls.Add(Me.CbBAction)
        '
        'SC.Panel2
        '
        Me.SC.Panel2.Controls.Add(Me.LV)
        Me.SC.Size = New System.Drawing.Size(774, 464)
        Me.SC.SplitterDistance = 300
        Me.SC.TabIndex = 52
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 514)
        Me.Controls.Add(Me.SC)
        Me.Controls.Add(Me.TS2)
        Me.Controls.Add(Me.TS1)
        Me.Name = "NewMainForm"
        Me.Text = "WellaLor - Rename Files"
        Me.CMS.ResumeLayout(False)
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.SC.Panel1.ResumeLayout(False)
        Me.SC.Panel2.ResumeLayout(False)
        Me.SC.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents LV As ColumnListView
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents CbBAction As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CbBNameArea As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ColumnPresenter1 As MineLor.CommonTextProvider
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents TSMIManually As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents MIAdd As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIDel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIsla As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIdsla As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIbrowse As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents TS2 As System.Windows.Forms.ToolStrip
    Private WithEvents ButRestore As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ButAutoBackup As System.Windows.Forms.ToolStripButton
    Private WithEvents TBbkup As System.Windows.Forms.ToolStripTextBox
    Private WithEvents Butbkupsl As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TS1 As System.Windows.Forms.ToolStrip
    Private WithEvents ButRename As System.Windows.Forms.ToolStripButton
    Private WithEvents ButCheck As System.Windows.Forms.ToolStripButton
    Private WithEvents ButApply As System.Windows.Forms.ToolStripButton
    Private WithEvents ButReset As System.Windows.Forms.ToolStripButton
    Private WithEvents ButUndo As System.Windows.Forms.ToolStripSplitButton
    Private WithEvents ButRefresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ButColumn As System.Windows.Forms.ToolStripDropDownButton
    Private WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSMIViewExplorerColumns As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMISelectExplorerColumns As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TBfilter As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ButAdd As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents TSBAutoRefresh As System.Windows.Forms.ToolStripButton
    Private WithEvents ButMacro As System.Windows.Forms.ToolStripButton
    Private WithEvents ButAutoCorrect As System.Windows.Forms.ToolStripButton
    Private WithEvents TSBAutoCorrectOption As System.Windows.Forms.ToolStripButton
    Private WithEvents SC As System.Windows.Forms.SplitContainer
End Class
