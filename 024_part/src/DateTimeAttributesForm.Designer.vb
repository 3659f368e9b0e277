<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DateTimeAttributesForm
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
        Me.LV = New CleanupListView
        Me.Path = New System.Windows.Forms.ColumnHeader
        Me.TimeCreated = New System.Windows.Forms.ColumnHeader
        Me.TimeModified = New System.Windows.Forms.ColumnHeader
        Me.Attribute = New System.Windows.Forms.ColumnHeader
        Me.Dir = New System.Windows.Forms.ColumnHeader
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MIdel = New System.Windows.Forms.ToolStripMenuItem
        Me.Images = New System.Windows.Forms.ImageList(Me.components)
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.CreatedTime = New App.Controls.FileSystemTimeControl
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.ModifiedTime = New App.Controls.FileSystemTimeControl
        Me.GB3 = New System.Windows.Forms.GroupBox
        Me.RB3 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RB2 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RB1 = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.Butok3 = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CB4 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CB3 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CB2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CB1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ContextHelper1 = New MineLor.CommonTextProvider
        Me.CMS.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.GB3.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Path, Me.TimeCreated, Me.TimeModified, Me.Attribute, Me.Dir})
        Me.LV.ContextMenuStrip = Me.CMS
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 12)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(560, 182)
        Me.LV.SmallImageList = Me.Images
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'Path
        '
        Me.Path.Text = "Đường dẫn"
        Me.Path.Width = 300
        '
        'TimeCreated
        '
        Me.TimeCreated.Text = "Tạo lúc"
        Me.TimeCreated.Width = 100
        '
        'TimeModified
        '
        Me.TimeModified.Text = "Thay đổi lúc"
        Me.TimeModified.Width = 100
        '
        'Attribute
        '
        Me.Attribute.Text = "Thuộc tính"
        Me.Attribute.Width = 50
        '
        'Dir
        '
        Me.Dir.Text = "Là thư mục"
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
        'Images
        '
        Me.Images.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.Images.ImageSize = New System.Drawing.Size(16, 16)
        Me.Images.TransparentColor = System.Drawing.Color.Transparent
        '
        'GB1
        '
        Me.GB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GB1.Controls.Add(Me.CreatedTime)
        Me.GB1.Location = New System.Drawing.Point(12, 200)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(568, 80)
        Me.GB1.TabIndex = 1
        Me.GB1.TabStop = False
        Me.GB1.Text = "Tạo lúc"
        '
        'CreatedTime
        '
        Me.CreatedTime.Location = New System.Drawing.Point(6, 16)
        Me.CreatedTime.Name = "CreatedTime"
        Me.CreatedTime.TabIndex = 2
        '
        'GB2
        '
        Me.GB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GB2.Controls.Add(Me.ModifiedTime)
        Me.GB2.Location = New System.Drawing.Point(12, 286)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(568, 80)
        Me.GB2.TabIndex = 2
        Me.GB2.TabStop = False
        Me.GB2.Text = "Thay đổi lúc"
        '
        'ModifiedTime
        '
        Me.ModifiedTime.Location = New System.Drawing.Point(6, 16)
        Me.ModifiedTime.Name = "ModifiedTime"
        Me.ModifiedTime.TabIndex = 2
        '
        'GB3
        '
        Me.GB3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GB3.Controls.Add(Me.RB3)
        Me.GB3.Controls.Add(Me.RB2)
        Me.GB3.Controls.Add(Me.RB1)
        Me.GB3.Controls.Add(Me.Butok3)
        Me.GB3.Controls.Add(Me.CB4)
        Me.GB3.Controls.Add(Me.CB3)
        Me.GB3.Controls.Add(Me.CB2)
        Me.GB3.Controls.Add(Me.CB1)
        Me.GB3.Location = New System.Drawing.Point(12, 372)
        Me.GB3.Name = "GB3"
        Me.GB3.Size = New System.Drawing.Size(568, 80)
        Me.GB3.TabIndex = 3
        Me.GB3.TabStop = False
        Me.GB3.Text = "Thuộc tính"
        '
        'RB3
        '
        Me.RB3.Location = New System.Drawing.Point(218, 55)
        Me.RB3.Name = "RB3"
        Me.RB3.Size = New System.Drawing.Size(231, 20)
        Me.RB3.TabIndex = 6
        Me.RB3.Text = "Chỉ dùng những thuộc tính được chọn"
        Me.RB3.Values.ExtraText = ""
        Me.RB3.Values.Image = Nothing
        Me.RB3.Values.Text = "Chỉ dùng những thuộc tính được chọn"
        '
        'RB2
        '
        Me.RB2.Location = New System.Drawing.Point(218, 32)
        Me.RB2.Name = "RB2"
        Me.RB2.Size = New System.Drawing.Size(196, 20)
        Me.RB2.TabIndex = 5
        Me.RB2.Text = "Bỏ những thuộc tính được chọn"
        Me.RB2.Values.ExtraText = ""
        Me.RB2.Values.Image = Nothing
        Me.RB2.Values.Text = "Bỏ những thuộc tính được chọn"
        '
        'RB1
        '
        Me.RB1.Checked = True
        Me.RB1.Location = New System.Drawing.Point(218, 9)
        Me.RB1.Name = "RB1"
        Me.RB1.Size = New System.Drawing.Size(212, 20)
        Me.RB1.TabIndex = 5
        Me.RB1.Text = "Thêm những thuộc tính được chọn"
        Me.RB1.Values.ExtraText = ""
        Me.RB1.Values.Image = Nothing
        Me.RB1.Values.Text = "Thêm những thuộc tính được chọn"
        '
        'Butok3
        '
        Me.ContextHelper1.SetCommonText(Me.Butok3, ResourceKeys.CommonText.OK)
        Me.Butok3.Location = New System.Drawing.Point(530, 29)
        Me.Butok3.Name = "Butok3"
        Me.Butok3.Size = New System.Drawing.Size(25, 24)
        Me.Butok3.TabIndex = 4
        Me.Butok3.Values.ExtraText = ""
        Me.Butok3.Values.Image = Nothing
        Me.Butok3.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butok3.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butok3.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butok3.Values.Text = ""
        '
        'CB4
        '
        Me.CB4.Checked = False
        Me.CB4.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB4.Location = New System.Drawing.Point(111, 43)
        Me.CB4.Name = "CB4"
        Me.CB4.Size = New System.Drawing.Size(63, 20)
        Me.CB4.TabIndex = 1
        Me.CB4.Text = "System"
        Me.CB4.Values.ExtraText = ""
        Me.CB4.Values.Image = Nothing
        Me.CB4.Values.Text = "System"
        '
        'CB3
        '
        Me.CB3.Checked = False
        Me.CB3.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB3.Location = New System.Drawing.Point(111, 20)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(63, 20)
        Me.CB3.TabIndex = 1
        Me.CB3.Text = "Hidden"
        Me.CB3.Values.ExtraText = ""
        Me.CB3.Values.Image = Nothing
        Me.CB3.Values.Text = "Hidden"
        '
        'CB2
        '
        Me.CB2.Checked = False
        Me.CB2.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB2.Location = New System.Drawing.Point(9, 43)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(76, 20)
        Me.CB2.TabIndex = 1
        Me.CB2.Text = "ReadOnly"
        Me.CB2.Values.ExtraText = ""
        Me.CB2.Values.Image = Nothing
        Me.CB2.Values.Text = "ReadOnly"
        '
        'CB1
        '
        Me.CB1.Checked = False
        Me.CB1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB1.Location = New System.Drawing.Point(9, 20)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(64, 20)
        Me.CB1.TabIndex = 0
        Me.CB1.Text = "Archive"
        Me.CB1.Values.ExtraText = ""
        Me.CB1.Values.Image = Nothing
        Me.CB1.Values.Text = "Archive"
        '
        'DateTimeAttributesForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.ClientSize = New System.Drawing.Size(584, 464)
        Me.Controls.Add(Me.GB3)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.LV)
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "DateTimeAttributesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Date + Time + Attributes"
        Me.CMS.ResumeLayout(False)
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB3.ResumeLayout(False)
        Me.GB3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents LV As CleanupListView
    Private WithEvents Path As System.Windows.Forms.ColumnHeader
    Private WithEvents TimeCreated As System.Windows.Forms.ColumnHeader
    Private WithEvents TimeModified As System.Windows.Forms.ColumnHeader
    Private WithEvents Attribute As System.Windows.Forms.ColumnHeader
    Private WithEvents GB1 As System.Windows.Forms.GroupBox
    Private WithEvents GB2 As System.Windows.Forms.GroupBox
    Private WithEvents GB3 As System.Windows.Forms.GroupBox
    Private WithEvents Butok3 As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CB4 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CB3 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CB2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CB1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CreatedTime As App.Controls.FileSystemTimeControl
    Private WithEvents ModifiedTime As App.Controls.FileSystemTimeControl
    Private WithEvents Dir As System.Windows.Forms.ColumnHeader
    Private WithEvents RB3 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RB2 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RB1 As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MIdel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Images As System.Windows.Forms.ImageList
    Private WithEvents ContextHelper1 As MineLor.CommonTextProvider

End Class
