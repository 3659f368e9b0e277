Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RestrictRun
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RestrictRun))
        Me.CB1 = New System.Windows.Forms.CheckBox
        Me.LV1 = New System.Windows.Forms.ListView
        Me.CH1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Lb1 = New System.Windows.Forms.Label
        Me.Butok1 = New System.Windows.Forms.Button
        Me.Butrename1 = New System.Windows.Forms.Button
        Me.Butdel1 = New System.Windows.Forms.Button
        Me.Butadd1 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Lb2 = New System.Windows.Forms.Label
        Me.Butok2 = New System.Windows.Forms.Button
        Me.CB2 = New System.Windows.Forms.CheckBox
        Me.Butrename2 = New System.Windows.Forms.Button
        Me.LV2 = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Butdel2 = New System.Windows.Forms.Button
        Me.Butadd2 = New System.Windows.Forms.Button
        Me.CB3 = New System.Windows.Forms.CheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Lb3 = New System.Windows.Forms.Label
        Me.LV3 = New System.Windows.Forms.ListView
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader, System.Windows.Forms.ColumnHeader)
        Me.Butdel3 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'CB1
        '
        Me.CB1.AutoSize = True
        Me.CB1.Location = New System.Drawing.Point(279, 11)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(219, 17)
        Me.CB1.TabIndex = 0
        Me.CB1.Text = "Không cho chạy những chương trình này"
        Me.CB1.UseVisualStyleBackColor = True
        '
        'LV1
        '
        Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CH1})
        Me.LV1.FullRowSelect = True
        Me.LV1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LV1.HideSelection = False
        Me.LV1.LabelEdit = True
        Me.LV1.Location = New System.Drawing.Point(279, 31)
        Me.LV1.Name = "LV1"
        Me.LV1.Size = New System.Drawing.Size(225, 125)
        Me.LV1.TabIndex = 1
        Me.LV1.UseCompatibleStateImageBehavior = False
        Me.LV1.View = System.Windows.Forms.View.Details
        '
        'CH1
        '
        Me.CH1.Text = ""
        Me.CH1.Width = 200
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lb1)
        Me.GroupBox1.Controls.Add(Me.Butok1)
        Me.GroupBox1.Controls.Add(Me.CB1)
        Me.GroupBox1.Controls.Add(Me.Butrename1)
        Me.GroupBox1.Controls.Add(Me.LV1)
        Me.GroupBox1.Controls.Add(Me.Butdel1)
        Me.GroupBox1.Controls.Add(Me.Butadd1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 165)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'Lb1
        '
        Me.Lb1.Location = New System.Drawing.Point(7, 16)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(266, 141)
        Me.Lb1.TabIndex = 6
        Me.Lb1.Text = "Bất kỳ tập tin nào có tên nằm trong danh sách này đều sẽ không được phép chạy , kh" & _
            "ông cần biết tập tin đó nằm ở chỗ nào , mấy kilô" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn bấm nút đ" & _
            "ể chấp nhận các thay đổi"
        '
        'Butok1
        '
        Me.Butok1.Image = Global.My.Resources.Resources.OK
        Me.Butok1.Location = New System.Drawing.Point(524, 132)
        Me.Butok1.Name = "Butok1"
        Me.Butok1.Size = New System.Drawing.Size(24, 24)
        Me.Butok1.TabIndex = 5
        Me.Butok1.UseVisualStyleBackColor = True
        '
        'Butrename1
        '
        Me.Butrename1.Image = CType(resources.GetObject("Butrename1.Image"), System.Drawing.Image)
        Me.Butrename1.Location = New System.Drawing.Point(524, 59)
        Me.Butrename1.Name = "Butrename1"
        Me.Butrename1.Size = New System.Drawing.Size(24, 24)
        Me.Butrename1.TabIndex = 4
        Me.Butrename1.UseVisualStyleBackColor = True
        '
        'Butdel1
        '
        Me.Butdel1.Image = CType(resources.GetObject("Butdel1.Image"), System.Drawing.Image)
        Me.Butdel1.Location = New System.Drawing.Point(524, 87)
        Me.Butdel1.Name = "Butdel1"
        Me.Butdel1.Size = New System.Drawing.Size(24, 24)
        Me.Butdel1.TabIndex = 3
        Me.Butdel1.UseVisualStyleBackColor = True
        '
        'Butadd1
        '
        Me.Butadd1.Image = CType(resources.GetObject("Butadd1.Image"), System.Drawing.Image)
        Me.Butadd1.Location = New System.Drawing.Point(524, 29)
        Me.Butadd1.Name = "Butadd1"
        Me.Butadd1.Size = New System.Drawing.Size(24, 24)
        Me.Butadd1.TabIndex = 2
        Me.Butadd1.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Lb2)
        Me.GroupBox2.Controls.Add(Me.Butok2)
        Me.GroupBox2.Controls.Add(Me.CB2)
        Me.GroupBox2.Controls.Add(Me.Butrename2)
        Me.GroupBox2.Controls.Add(Me.LV2)
        Me.GroupBox2.Controls.Add(Me.Butdel2)
        Me.GroupBox2.Controls.Add(Me.Butadd2)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 172)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 165)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        '
        'Lb2
        '
        Me.Lb2.Location = New System.Drawing.Point(6, 16)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(267, 143)
        Me.Lb2.TabIndex = 7
        Me.Lb2.Text = resources.GetString("Lb2.Text")
        '
        'Butok2
        '
        Me.Butok2.Image = Global.My.Resources.Resources.OK
        Me.Butok2.Location = New System.Drawing.Point(524, 134)
        Me.Butok2.Name = "Butok2"
        Me.Butok2.Size = New System.Drawing.Size(24, 24)
        Me.Butok2.TabIndex = 6
        Me.Butok2.UseVisualStyleBackColor = True
        '
        'CB2
        '
        Me.CB2.AutoSize = True
        Me.CB2.Location = New System.Drawing.Point(279, 10)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(203, 17)
        Me.CB2.TabIndex = 0
        Me.CB2.Text = "Chỉ cho chạy những chương trình này"
        Me.CB2.UseVisualStyleBackColor = True
        '
        'Butrename2
        '
        Me.Butrename2.Image = CType(resources.GetObject("Butrename2.Image"), System.Drawing.Image)
        Me.Butrename2.Location = New System.Drawing.Point(524, 62)
        Me.Butrename2.Name = "Butrename2"
        Me.Butrename2.Size = New System.Drawing.Size(24, 24)
        Me.Butrename2.TabIndex = 4
        Me.Butrename2.UseVisualStyleBackColor = True
        '
        'LV2
        '
        Me.LV2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.LV2.FullRowSelect = True
        Me.LV2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.LV2.HideSelection = False
        Me.LV2.LabelEdit = True
        Me.LV2.Location = New System.Drawing.Point(279, 33)
        Me.LV2.Name = "LV2"
        Me.LV2.Size = New System.Drawing.Size(225, 125)
        Me.LV2.TabIndex = 1
        Me.LV2.UseCompatibleStateImageBehavior = False
        Me.LV2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ""
        Me.ColumnHeader1.Width = 200
        '
        'Butdel2
        '
        Me.Butdel2.Image = CType(resources.GetObject("Butdel2.Image"), System.Drawing.Image)
        Me.Butdel2.Location = New System.Drawing.Point(524, 90)
        Me.Butdel2.Name = "Butdel2"
        Me.Butdel2.Size = New System.Drawing.Size(24, 24)
        Me.Butdel2.TabIndex = 3
        Me.Butdel2.UseVisualStyleBackColor = True
        '
        'Butadd2
        '
        Me.Butadd2.Image = CType(resources.GetObject("Butadd2.Image"), System.Drawing.Image)
        Me.Butadd2.Location = New System.Drawing.Point(524, 32)
        Me.Butadd2.Name = "Butadd2"
        Me.Butadd2.Size = New System.Drawing.Size(24, 24)
        Me.Butadd2.TabIndex = 2
        Me.Butadd2.UseVisualStyleBackColor = True
        '
        'CB3
        '
        Me.CB3.AutoSize = True
        Me.CB3.Location = New System.Drawing.Point(279, 10)
        Me.CB3.Name = "CB3"
        Me.CB3.Size = New System.Drawing.Size(197, 17)
        Me.CB3.TabIndex = 0
        Me.CB3.Text = "Chỉ cho dùng "" shell extension "" sau"
        Me.CB3.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Lb3)
        Me.GroupBox3.Controls.Add(Me.CB3)
        Me.GroupBox3.Controls.Add(Me.LV3)
        Me.GroupBox3.Controls.Add(Me.Butdel3)
        Me.GroupBox3.Location = New System.Drawing.Point(5, 343)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(566, 165)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        '
        'Lb3
        '
        Me.Lb3.Location = New System.Drawing.Point(7, 16)
        Me.Lb3.Name = "Lb3"
        Me.Lb3.Size = New System.Drawing.Size(266, 146)
        Me.Lb3.TabIndex = 7
        Me.Lb3.Text = "Shell Extension là những thứ mở rộng , thiệt tình 0 biết nói sao , thử dùng là bi" & _
            "ết" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn phải tự đoán được nguồn gốc của những Shell này"
        '
        'LV3
        '
        Me.LV3.CheckBoxes = True
        Me.LV3.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2})
        Me.LV3.FullRowSelect = True
        Me.LV3.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV3.HideSelection = False
        Me.LV3.Location = New System.Drawing.Point(279, 33)
        Me.LV3.Name = "LV3"
        Me.LV3.Size = New System.Drawing.Size(225, 125)
        Me.LV3.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LV3.TabIndex = 1
        Me.LV3.UseCompatibleStateImageBehavior = False
        Me.LV3.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Shell Extension"
        Me.ColumnHeader2.Width = 200
        '
        'Butdel3
        '
        Me.Butdel3.Image = CType(resources.GetObject("Butdel3.Image"), System.Drawing.Image)
        Me.Butdel3.Location = New System.Drawing.Point(524, 84)
        Me.Butdel3.Name = "Butdel3"
        Me.Butdel3.Size = New System.Drawing.Size(24, 24)
        Me.Butdel3.TabIndex = 3
        Me.Butdel3.UseVisualStyleBackColor = True
        '
        'RestrictRun
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(581, 515)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RestrictRun"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CB1 As System.Windows.Forms.CheckBox
    Friend WithEvents LV1 As System.Windows.Forms.ListView
    Friend WithEvents CH1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butadd1 As System.Windows.Forms.Button
    Friend WithEvents Butdel1 As System.Windows.Forms.Button
    Friend WithEvents Butrename1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
    Friend WithEvents LV2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents CB3 As System.Windows.Forms.CheckBox
    Friend WithEvents Butdel3 As System.Windows.Forms.Button
    Friend WithEvents Butok1 As System.Windows.Forms.Button
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents Butok2 As System.Windows.Forms.Button
    Friend WithEvents Butrename2 As System.Windows.Forms.Button
    Friend WithEvents Butdel2 As System.Windows.Forms.Button
    Friend WithEvents Butadd2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Lb3 As System.Windows.Forms.Label
    Friend WithEvents LV3 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
End Class
End Namespace
