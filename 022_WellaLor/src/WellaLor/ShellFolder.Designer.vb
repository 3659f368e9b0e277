Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ShellFolder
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
        Me.LV = New System.Windows.Forms.ListView()
        Me.CHname = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.CHpath = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Pn1 = New System.Windows.Forms.Panel()
        Me.Butok = New System.Windows.Forms.Button()
        Me.TBpath = New System.Windows.Forms.TextBox()
        Me.Butsl = New System.Windows.Forms.Button()
        Me.GBoption = New System.Windows.Forms.GroupBox()
        Me.RBmove = New System.Windows.Forms.RadioButton()
        Me.RBcopy = New System.Windows.Forms.RadioButton()
        Me.RBnone = New System.Windows.Forms.RadioButton()
        Me.Lbnewpath = New System.Windows.Forms.Label()
        Me.Lbpath = New System.Windows.Forms.Label()
        Me.Lbname = New System.Windows.Forms.Label()
        Me.Pn1.SuspendLayout
        Me.GBoption.SuspendLayout
        Me.SuspendLayout
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHname, Me.CHpath})
        Me.LV.FullRowSelect = true
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = false
        Me.LV.Location = New System.Drawing.Point(15, 12)
        Me.LV.MultiSelect = false
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(467, 268)
        Me.LV.TabIndex = 1
        Me.LV.UseCompatibleStateImageBehavior = false
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'CHname
        '
        Me.CHname.Text = "Tên thư mục"
        Me.CHname.Width = 134
        '
        'CHpath
        '
        Me.CHpath.Text = "Đường dẫn hiện giờ"
        Me.CHpath.Width = 329
        '
        'Pn1
        '
        Me.Pn1.AutoSize = true
        Me.Pn1.BackColor = System.Drawing.Color.Transparent
        Me.Pn1.Controls.Add(Me.Butok)
        Me.Pn1.Controls.Add(Me.TBpath)
        Me.Pn1.Controls.Add(Me.Butsl)
        Me.Pn1.Location = New System.Drawing.Point(96, 335)
        Me.Pn1.Name = "Pn1"
        Me.Pn1.Size = New System.Drawing.Size(363, 27)
        Me.Pn1.TabIndex = 12
        '
        'Butok
        '
        Me.Butok.Image = My.Resources.Resources.OK
        Me.Butok.Location = New System.Drawing.Point(336, 0)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(24, 24)
        Me.Butok.TabIndex = 6
        Me.Butok.UseVisualStyleBackColor = true
        '
        'TBpath
        '
        Me.TBpath.BackColor = System.Drawing.SystemColors.Window
        Me.TBpath.Location = New System.Drawing.Point(0, 2)
        Me.TBpath.Name = "TBpath"
        Me.TBpath.Size = New System.Drawing.Size(300, 20)
        Me.TBpath.TabIndex = 3
        '
        'Butsl
        '
        Me.Butsl.Image = My.Resources.Resources.openfile
        Me.Butsl.Location = New System.Drawing.Point(306, 0)
        Me.Butsl.Name = "Butsl"
        Me.Butsl.Size = New System.Drawing.Size(24, 24)
        Me.Butsl.TabIndex = 4
        Me.Butsl.UseVisualStyleBackColor = true
        '
        'GBoption
        '
        Me.GBoption.Controls.Add(Me.RBmove)
        Me.GBoption.Controls.Add(Me.RBcopy)
        Me.GBoption.Controls.Add(Me.RBnone)
        Me.GBoption.Location = New System.Drawing.Point(15, 365)
        Me.GBoption.Name = "GBoption"
        Me.GBoption.Size = New System.Drawing.Size(467, 48)
        Me.GBoption.TabIndex = 11
        Me.GBoption.TabStop = false
        Me.GBoption.Text = "Lựa chọn việc di chuyển tập tin"
        '
        'RBmove
        '
        Me.RBmove.AutoSize = true
        Me.RBmove.Location = New System.Drawing.Point(306, 19)
        Me.RBmove.Name = "RBmove"
        Me.RBmove.Size = New System.Drawing.Size(126, 17)
        Me.RBmove.TabIndex = 2
        Me.RBmove.Text = "Di chuyển các tập tin"
        Me.RBmove.UseVisualStyleBackColor = true
        '
        'RBcopy
        '
        Me.RBcopy.AutoSize = true
        Me.RBcopy.Location = New System.Drawing.Point(152, 19)
        Me.RBcopy.Name = "RBcopy"
        Me.RBcopy.Size = New System.Drawing.Size(102, 17)
        Me.RBcopy.TabIndex = 1
        Me.RBcopy.Text = "Copy các tập tin"
        Me.RBcopy.UseVisualStyleBackColor = true
        '
        'RBnone
        '
        Me.RBnone.AutoSize = true
        Me.RBnone.Checked = true
        Me.RBnone.Location = New System.Drawing.Point(6, 19)
        Me.RBnone.Name = "RBnone"
        Me.RBnone.Size = New System.Drawing.Size(104, 17)
        Me.RBnone.TabIndex = 0
        Me.RBnone.TabStop = true
        Me.RBnone.Text = "Không làm gì hết"
        Me.RBnone.UseVisualStyleBackColor = true
        '
        'Lbnewpath
        '
        Me.Lbnewpath.AutoSize = true
        Me.Lbnewpath.Location = New System.Drawing.Point(12, 342)
        Me.Lbnewpath.Name = "Lbnewpath"
        Me.Lbnewpath.Size = New System.Drawing.Size(78, 13)
        Me.Lbnewpath.TabIndex = 10
        Me.Lbnewpath.Text = "Đổi đường dẫn"
        '
        'Lbpath
        '
        Me.Lbpath.AutoSize = true
        Me.Lbpath.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Lbpath.Location = New System.Drawing.Point(12, 309)
        Me.Lbpath.Name = "Lbpath"
        Me.Lbpath.Size = New System.Drawing.Size(109, 13)
        Me.Lbpath.TabIndex = 9
        Me.Lbpath.Text = "Đường dẫn hiện giờ : "
        '
        'Lbname
        '
        Me.Lbname.AutoSize = true
        Me.Lbname.Location = New System.Drawing.Point(12, 286)
        Me.Lbname.Name = "Lbname"
        Me.Lbname.Size = New System.Drawing.Size(76, 13)
        Me.Lbname.TabIndex = 8
        Me.Lbname.Text = "Tên thư mục : "
        '
        'ShellFolder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(494, 425)
        Me.Controls.Add(Me.Pn1)
        Me.Controls.Add(Me.GBoption)
        Me.Controls.Add(Me.Lbnewpath)
        Me.Controls.Add(Me.Lbpath)
        Me.Controls.Add(Me.Lbname)
        Me.Controls.Add(Me.LV)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "ShellFolder"
        Me.ShowIcon = false
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Đổi đường dẫn các thư mục đặc biệt"
        Me.Pn1.ResumeLayout(false)
        Me.Pn1.PerformLayout
        Me.GBoption.ResumeLayout(false)
        Me.GBoption.PerformLayout
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents CHname As System.Windows.Forms.ColumnHeader
    Friend WithEvents CHpath As System.Windows.Forms.ColumnHeader
    Friend WithEvents Pn1 As System.Windows.Forms.Panel
    Friend WithEvents Butok As System.Windows.Forms.Button
    Friend WithEvents TBpath As System.Windows.Forms.TextBox
    Friend WithEvents Butsl As System.Windows.Forms.Button
    Friend WithEvents GBoption As System.Windows.Forms.GroupBox
    Friend WithEvents RBmove As System.Windows.Forms.RadioButton
    Friend WithEvents RBcopy As System.Windows.Forms.RadioButton
    Friend WithEvents RBnone As System.Windows.Forms.RadioButton
    Friend WithEvents Lbnewpath As System.Windows.Forms.Label
    Friend WithEvents Lbpath As System.Windows.Forms.Label
    Friend WithEvents Lbname As System.Windows.Forms.Label
End Class
End Namespace
