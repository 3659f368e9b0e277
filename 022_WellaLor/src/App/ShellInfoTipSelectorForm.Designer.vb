Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellInfoTipSelectorForm
    Inherits System.Windows.Forms.Form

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
        Dim ListViewItem90 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Access")
        Dim ListViewItem91 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Album")
        Dim ListViewItem92 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Artist")
        Dim ListViewItem93 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Attributes")
        Dim ListViewItem94 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Bit Rate")
        Dim ListViewItem95 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("CameraModel")
        Dim ListViewItem96 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Company")
        Dim ListViewItem97 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Copyright")
        Dim ListViewItem98 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Create")
        Dim ListViewItem99 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Dimensions")
        Dim ListViewItem100 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DocAuthor")
        Dim ListViewItem101 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DocCategory")
        Dim ListViewItem102 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DocComments")
        Dim ListViewItem103 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DocPages")
        Dim ListViewItem104 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DocSubject")
        Dim ListViewItem105 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DocTitle")
        Dim ListViewItem106 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Duration")
        Dim ListViewItem107 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("FileDescription")
        Dim ListViewItem108 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("FileVersion")
        Dim ListViewItem109 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Genre")
        Dim ListViewItem110 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("LinkTarget")
        Dim ListViewItem111 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Name")
        Dim ListViewItem112 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Owner")
        Dim ListViewItem113 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("ProductName")
        Dim ListViewItem114 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("ProductVersion")
        Dim ListViewItem115 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Protected")
        Dim ListViewItem116 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Size")
        Dim ListViewItem117 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Status")
        Dim ListViewItem118 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Track")
        Dim ListViewItem119 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Type")
        Dim ListViewItem120 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("WhenTaken")
        Dim ListViewItem121 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Write")
        Dim ListViewItem122 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Year")
        Me.LV1 = New Controls.ColumnListView()
        Me.DetailList = New Controls.ColumnListView()
        Me.CH2 = New System.Windows.Forms.ColumnHeader()
        Me.TS = New System.Windows.Forms.ToolStrip()
        Me.ButOK = New System.Windows.Forms.ToolStripButton()
        Me.ButCancel = New System.Windows.Forms.ToolStripButton()
        Me.Separator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ButAdd = New System.Windows.Forms.ToolStripButton()
        Me.ButDel = New System.Windows.Forms.ToolStripButton()
        Me.Separator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.UpButton = New System.Windows.Forms.ToolStripButton()
        Me.DownButton = New System.Windows.Forms.ToolStripButton()
        Me.KCTC1 = New MineLor.CommonTextProvider()
        Me.TS.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV1
        '
        ListViewItem90.StateImageIndex = 0
        ListViewItem91.StateImageIndex = 0
        ListViewItem92.StateImageIndex = 0
        ListViewItem93.StateImageIndex = 0
        ListViewItem94.StateImageIndex = 0
        ListViewItem95.StateImageIndex = 0
        ListViewItem96.StateImageIndex = 0
        ListViewItem97.StateImageIndex = 0
        ListViewItem98.StateImageIndex = 0
        ListViewItem99.StateImageIndex = 0
        ListViewItem100.StateImageIndex = 0
        ListViewItem101.StateImageIndex = 0
        ListViewItem102.StateImageIndex = 0
        ListViewItem103.StateImageIndex = 0
        ListViewItem104.StateImageIndex = 0
        ListViewItem105.StateImageIndex = 0
        ListViewItem106.StateImageIndex = 0
        ListViewItem107.StateImageIndex = 0
        ListViewItem108.StateImageIndex = 0
        ListViewItem109.StateImageIndex = 0
        ListViewItem110.StateImageIndex = 0
        ListViewItem111.StateImageIndex = 0
        ListViewItem112.StateImageIndex = 0
        ListViewItem113.StateImageIndex = 0
        ListViewItem114.StateImageIndex = 0
        ListViewItem115.StateImageIndex = 0
        ListViewItem116.StateImageIndex = 0
        ListViewItem117.StateImageIndex = 0
        ListViewItem118.StateImageIndex = 0
        ListViewItem119.StateImageIndex = 0
        ListViewItem120.StateImageIndex = 0
        ListViewItem121.StateImageIndex = 0
        ListViewItem122.StateImageIndex = 0
        Me.LV1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem90, ListViewItem91, ListViewItem92, ListViewItem93, ListViewItem94, ListViewItem95, ListViewItem96, ListViewItem97, ListViewItem98, ListViewItem99, ListViewItem100, ListViewItem101, ListViewItem102, ListViewItem103, ListViewItem104, ListViewItem105, ListViewItem106, ListViewItem107, ListViewItem108, ListViewItem109, ListViewItem110, ListViewItem111, ListViewItem112, ListViewItem113, ListViewItem114, ListViewItem115, ListViewItem116, ListViewItem117, ListViewItem118, ListViewItem119, ListViewItem120, ListViewItem121, ListViewItem122})
        Me.LV1.Location = New System.Drawing.Point(12, 12)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(225, 260)
        Me.LV1.TabIndex = 2
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.List
        '
        'DetailList
        '
        Me.DetailList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH2})
        Me.DetailList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.DetailList.Location = New System.Drawing.Point(243, 12)
        Me.DetailList.Name = "LV2"
        Me.DetailList.Size = New System.Drawing.Size(150, 260)
        Me.DetailList.TabIndex = 3
        Me.DetailList.UseCompatibleStateImageBehavior = False
        Me.DetailList.View = System.Windows.Forms.View.Details
        '
        'CH2
        '
        Me.CH2.Width = 140
        '
        'TS
        '
        Me.TS.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TS.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ButOK, Me.ButCancel, Me.Separator1, Me.ButAdd, Me.ButDel, Me.Separator2, Me.UpButton, Me.DownButton})
        Me.TS.Location = New System.Drawing.Point(0, 281)
        Me.TS.Name = "TS"
        Me.TS.Size = New System.Drawing.Size(404, 25)
        Me.TS.TabIndex = 4
        Me.KCTC1.SetCommonText(Me.ButOK, Localization.CommonText.OK)
        '
        'ButOK
        '
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(69, 22)
        Me.ButOK.Text = "Chấp nhận"
        Me.KCTC1.SetCommonText(Me.ButCancel, Localization.CommonText.Cancel)
        '
        'ButCancel
        '
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(50, 22)
        Me.ButCancel.Text = "Hủy bỏ"
        '
        'Separator1
        '
        Me.Separator1.Name = "ToolStripSeparator1"
        Me.Separator1.Size = New System.Drawing.Size(6, 25)
        Me.KCTC1.SetCommonText(Me.ButAdd, Localization.CommonText.Add)
        '
        'ButAdd
        '
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(42, 22)
        Me.ButAdd.Text = "Thêm"
        Me.KCTC1.SetCommonText(Me.ButDel, Localization.CommonText.Delete)
        '
        'ButDel
        '
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(31, 22)
        Me.ButDel.Text = "Xóa"
        '
        'Separator2
        '
        Me.Separator2.Name = "ToolStripSeparator2"
        Me.Separator2.Size = New System.Drawing.Size(6, 25)
        Me.KCTC1.SetCommonText(Me.UpButton, Localization.CommonText.Up)
        '
        'UpButton
        '
        Me.UpButton.Name = "ButUp"
        Me.UpButton.Size = New System.Drawing.Size(30, 22)
        Me.UpButton.Text = "Lên"
        Me.KCTC1.SetCommonText(Me.DownButton, Localization.CommonText.Down)
        '
        'DownButton
        '
        Me.DownButton.Name = "ButDown"
        Me.DownButton.Size = New System.Drawing.Size(46, 22)
        Me.DownButton.Text = "Xuống"
        '
        'ShellInfoTipSelectorForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 306)
        Me.Controls.Add(Me.LV1)
        Me.Controls.Add(Me.DetailList)
        Me.Controls.Add(Me.TS)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ShellInfoTipSelectorForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Properties"
        Me.TS.ResumeLayout(False)
        Me.TS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LV1 As Controls.ColumnListView
    Public WithEvents DetailList As Controls.ColumnListView
    Private WithEvents TS As ToolStrip
    Private WithEvents ButOK As ToolStripButton
    Private WithEvents ButCancel As ToolStripButton
    Private WithEvents CH2 As ColumnHeader
    Public WithEvents Separator1 As ToolStripSeparator
    Private WithEvents ButAdd As ToolStripButton
    Private WithEvents ButDel As ToolStripButton
    Public WithEvents Separator2 As ToolStripSeparator
    Public WithEvents UpButton As ToolStripButton
    Public WithEvents DownButton As ToolStripButton
    Private WithEvents KCTC1 As MineLor.CommonTextProvider
End Class
End Namespace
