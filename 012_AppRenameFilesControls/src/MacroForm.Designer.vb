<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MacroForm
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
        Me.TS1 = New System.Windows.Forms.ToolStrip()
        Me.RecordButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.CbB = New System.Windows.Forms.ToolStripComboBox()
        Me.ButLoad = New System.Windows.Forms.ToolStripSplitButton()
        Me.MIAdd = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButDel = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButOk = New System.Windows.Forms.ToolStripButton()
        Me.TS2 = New System.Windows.Forms.ToolStrip()
        Me.ButUp = New System.Windows.Forms.ToolStripButton()
        Me.ButDown = New System.Windows.Forms.ToolStripButton()
        Me.ButRemove = New System.Windows.Forms.ToolStripButton()
        Me.ButRun = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButSave = New System.Windows.Forms.ToolStripButton()
        Me.TB = New System.Windows.Forms.ToolStripTextBox()
        Me.MacroList = New ColumnListView()
        Me.ColName = New System.Windows.Forms.ColumnHeader()
        Me.ColumnPresenter1 = New MineLor.CommonTextProvider()
        Me.TS1.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TS1
        '
        Me.TS1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecordButton, Me.ToolStripSeparator3, Me.CbB, Me.ButLoad, Me.ButDel, Me.ToolStripSeparator2, Me.ButOk})
        Me.TS1.Location = New System.Drawing.Point(0, 0)
        Me.TS1.Name = "TS1"
        Me.TS1.Size = New System.Drawing.Size(484, 25)
        Me.TS1.TabIndex = 0
        '
        'RecordButton
        '
        Me.RecordButton.CheckOnClick = True
        Me.RecordButton.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.RecordButton.Name = "ButRec"
        Me.RecordButton.Size = New System.Drawing.Size(70, 22)
        Me.RecordButton.Text = "Thu Macro"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'CbB
        '
        Me.CbB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbB.Name = "CbB"
        Me.CbB.Size = New System.Drawing.Size(125, 25)
        '
        'ButLoad
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButLoad, TextKeys.CommonText.Open)
        Me.ButLoad.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MIAdd})
        Me.ButLoad.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButLoad.Name = "ButLoad"
        Me.ButLoad.Size = New System.Drawing.Size(41, 22)
        Me.ButLoad.Text = "Mở"
        '
        'MIAdd
        '
        Me.ColumnPresenter1.SetCommonText(Me.MIAdd, TextKeys.CommonText.Add)
        Me.MIAdd.Name = "MIAdd"
        Me.MIAdd.Size = New System.Drawing.Size(127, 22)
        Me.MIAdd.Text = "Thêm vào"
        '
        'ButDel
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButDel, TextKeys.CommonText.Delete)
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(31, 22)
        Me.ButDel.Text = "Xóa"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ButOk
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButOk, TextKeys.CommonText.RunAll)
        Me.ButOk.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ButOk.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButOk.Name = "ButOk"
        Me.ButOk.Size = New System.Drawing.Size(75, 22)
        Me.ButOk.Text = "Chạy tất cả"
        '
        'TS2
        '
        Me.TS2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButUp, Me.ButDown, Me.ButRemove, Me.ButRun, Me.ToolStripSeparator1, Me.ButSave, Me.TB})
        Me.TS2.Location = New System.Drawing.Point(0, 239)
        Me.TS2.Name = "TS2"
        Me.TS2.Size = New System.Drawing.Size(484, 25)
        Me.TS2.TabIndex = 2
        '
        'ButUp
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButUp, TextKeys.CommonText.Up)
        Me.ButUp.Name = "ButUp"
        Me.ButUp.Size = New System.Drawing.Size(30, 22)
        Me.ButUp.Text = "Lên"
        '
        'ButDown
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButDown, TextKeys.CommonText.Down)
        Me.ButDown.Name = "ButDown"
        Me.ButDown.Size = New System.Drawing.Size(46, 22)
        Me.ButDown.Text = "Xuống"
        '
        'ButRemove
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButRemove, TextKeys.CommonText.Delete)
        Me.ButRemove.Name = "ButRemove"
        Me.ButRemove.Size = New System.Drawing.Size(31, 22)
        Me.ButRemove.Text = "Xóa"
        '
        'ButRun
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButRun, TextKeys.CommonText.Run)
        Me.ButRun.Name = "ButRun"
        Me.ButRun.Size = New System.Drawing.Size(41, 22)
        Me.ButRun.Text = "Chạy "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ButSave
        '
        Me.ColumnPresenter1.SetCommonText(Me.ButSave, TextKeys.CommonText.Save)
        Me.ButSave.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(32, 22)
        Me.ButSave.Text = "Lưu"
        '
        'TB
        '
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(125, 25)
        '
        'MacroList
        '
        Me.MacroList.AllowColumnReorder = True
        Me.MacroList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColName})
        Me.MacroList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MacroList.FullRowSelect = True
        Me.MacroList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.MacroList.HideSelection = False
        Me.MacroList.Location = New System.Drawing.Point(0, 25)
        Me.MacroList.Name = "LV"
        Me.MacroList.Size = New System.Drawing.Size(484, 214)
        Me.MacroList.TabIndex = 1
        Me.MacroList.UseCompatibleStateImageBehavior = False
        Me.MacroList.View = System.Windows.Forms.View.Details
        '
        'ColName
        '
        Me.ColName.Text = ""
        Me.ColName.Width = 400
        '
        'MacroForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(484, 264)
        Me.Controls.Add(Me.MacroList)
        Me.Controls.Add(Me.TS2)
        Me.Controls.Add(Me.TS1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MacroForm"
        Me.ShowInTaskbar = False
        Me.Text = "Rename Files - Macro"
        Me.TopMost = True
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ColumnPresenter1 As MineLor.CommonTextProvider
    Private WithEvents TS1 As System.Windows.Forms.ToolStrip
    Private WithEvents CbB As System.Windows.Forms.ToolStripComboBox
    Private WithEvents ButDel As System.Windows.Forms.ToolStripButton
    Private WithEvents TS2 As System.Windows.Forms.ToolStrip
    Private WithEvents ButUp As System.Windows.Forms.ToolStripButton
    Private WithEvents ButDown As System.Windows.Forms.ToolStripButton
    Private WithEvents ButRemove As System.Windows.Forms.ToolStripButton
    Private WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ButSave As System.Windows.Forms.ToolStripButton
    Private WithEvents TB As System.Windows.Forms.ToolStripTextBox
    Private WithEvents ColName As System.Windows.Forms.ColumnHeader
    Private WithEvents ButOk As System.Windows.Forms.ToolStripButton
    Private WithEvents ButLoad As System.Windows.Forms.ToolStripSplitButton
    Private WithEvents MIAdd As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ButRun As System.Windows.Forms.ToolStripButton
    Friend WithEvents MacroList As ColumnListView
    Friend WithEvents RecordButton As System.Windows.Forms.ToolStripButton
End Class
