Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MenuNew
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LV = New System.Windows.Forms.ListView
        Me.CHname = New System.Windows.Forms.ColumnHeader
        Me.CHtype = New System.Windows.Forms.ColumnHeader
        Me.Butdel = New System.Windows.Forms.Button
        Me.Butadd = New System.Windows.Forms.Button
        Me.TB = New System.Windows.Forms.TextBox
        Me.Lb = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHname, Me.CHtype})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 0)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(294, 232)
        Me.LV.TabIndex = 0
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'CHname
        '
        Me.CHname.Text = "Phần mở rộng"
        Me.CHname.Width = 89
        '
        'CHtype
        '
        Me.CHtype.Text = "Loại tập tin"
        Me.CHtype.Width = 199
        '
        'Butdel
        '
        Me.Butdel.Image = My.Resources.Resources.del
        Me.Butdel.Location = New System.Drawing.Point(135, 238)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(24, 24)
        Me.Butdel.TabIndex = 1
        Me.Butdel.UseVisualStyleBackColor = True
        '
        'Butadd
        '
        Me.Butadd.Image = My.Resources.Resources.OK
        Me.Butadd.Location = New System.Drawing.Point(230, 83)
        Me.Butadd.Name = "Butadd"
        Me.Butadd.Size = New System.Drawing.Size(24, 24)
        Me.Butadd.TabIndex = 2
        Me.Butadd.UseVisualStyleBackColor = True
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(52, 85)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(172, 20)
        Me.TB.TabIndex = 4
        '
        'Lb
        '
        Me.Lb.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lb.Location = New System.Drawing.Point(3, 16)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(288, 64)
        Me.Lb.TabIndex = 3
        Me.Lb.Text = "Bạn gõ vào phần mở rộng ( đuôi ) của tập tin mà bạn muốn thêm vào menu NEW . Để" & _
            " ý là tập tin này nên được đăng ký rồi" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VD : TXT , JPG , MP3"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Lb)
        Me.GroupBox1.Controls.Add(Me.TB)
        Me.GroupBox1.Controls.Add(Me.Butadd)
        Me.GroupBox1.Location = New System.Drawing.Point(0, 268)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(294, 119)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        '
        'MenuNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(294, 388)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Butdel)
        Me.Controls.Add(Me.LV)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MenuNew"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Menu ""New"""
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents CHname As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHtype As System.Windows.Forms.ColumnHeader
    Friend WithEvents Butdel As System.Windows.Forms.Button
    Friend WithEvents Butadd As System.Windows.Forms.Button
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents Lb As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    End Class
End Namespace
