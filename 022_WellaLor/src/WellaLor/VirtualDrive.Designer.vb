Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VirtualDrive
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
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.Butok = New System.Windows.Forms.Button
        Me.CB1 = New System.Windows.Forms.CheckBox
        Me.Butbrowse = New System.Windows.Forms.Button
        Me.TB = New System.Windows.Forms.TextBox
        Me.Lb2 = New System.Windows.Forms.Label
        Me.Lb1 = New System.Windows.Forms.Label
        Me.CbB1 = New System.Windows.Forms.ComboBox
        Me.GB2 = New System.Windows.Forms.GroupBox
        Me.CB2 = New System.Windows.Forms.CheckBox
        Me.Butdel = New System.Windows.Forms.Button
        Me.CbB2 = New System.Windows.Forms.ComboBox
        Me.Lb3 = New System.Windows.Forms.Label
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.Butok)
        Me.GB1.Controls.Add(Me.CB1)
        Me.GB1.Controls.Add(Me.Butbrowse)
        Me.GB1.Controls.Add(Me.TB)
        Me.GB1.Controls.Add(Me.Lb2)
        Me.GB1.Controls.Add(Me.Lb1)
        Me.GB1.Controls.Add(Me.CbB1)
        Me.GB1.Location = New System.Drawing.Point(12, 12)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(352, 175)
        Me.GB1.TabIndex = 0
        Me.GB1.TabStop = False
        Me.GB1.Text = "Tạo ổ đĩa ảo mới"
        '
        'Butok
        '
        Me.Butok.Location = New System.Drawing.Point(140, 140)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(75, 23)
        Me.Butok.TabIndex = 6
        Me.Butok.Text = "Đồng ý"
        Me.Butok.UseVisualStyleBackColor = True
        '
        'CB1
        '
        Me.CB1.AutoSize = True
        Me.CB1.Location = New System.Drawing.Point(9, 117)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(243, 17)
        Me.CB1.TabIndex = 5
        Me.CB1.Text = "Luôn tạo ổ đĩa này khi Windows khởi động #"
        Me.CB1.UseVisualStyleBackColor = True
        '
        'Butbrowse
        '
        Me.Butbrowse.Image = My.Resources.Resources.openfile
        Me.Butbrowse.Location = New System.Drawing.Point(315, 80)
        Me.Butbrowse.Name = "Butbrowse"
        Me.Butbrowse.Size = New System.Drawing.Size(24, 24)
        Me.Butbrowse.TabIndex = 4
        Me.Butbrowse.UseVisualStyleBackColor = True
        '
        'TB
        '
        Me.TB.BackColor = System.Drawing.SystemColors.Window
        Me.TB.Location = New System.Drawing.Point(9, 82)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(300, 20)
        Me.TB.TabIndex = 3
        '
        'Lb2
        '
        Me.Lb2.AutoSize = True
        Me.Lb2.Location = New System.Drawing.Point(6, 66)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(153, 13)
        Me.Lb2.TabIndex = 2
        Me.Lb2.Text = "Đường dẫn đến 1 thư mục thật"
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(6, 17)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(179, 13)
        Me.Lb1.TabIndex = 1
        Me.Lb1.Text = "Những Drive Letter chưa được dùng"
        '
        'CbB1
        '
        Me.CbB1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbB1.FormattingEnabled = True
        Me.CbB1.Location = New System.Drawing.Point(9, 33)
        Me.CbB1.MaxDropDownItems = 10
        Me.CbB1.Name = "CbB1"
        Me.CbB1.Size = New System.Drawing.Size(121, 21)
        Me.CbB1.Sorted = True
        Me.CbB1.TabIndex = 0
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.CB2)
        Me.GB2.Controls.Add(Me.Butdel)
        Me.GB2.Controls.Add(Me.CbB2)
        Me.GB2.Controls.Add(Me.Lb3)
        Me.GB2.Location = New System.Drawing.Point(12, 193)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(352, 131)
        Me.GB2.TabIndex = 1
        Me.GB2.TabStop = False
        Me.GB2.Text = "Xóa ổ đĩa ảo đã tạo"
        '
        'CB2
        '
        Me.CB2.AutoSize = True
        Me.CB2.Checked = True
        Me.CB2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CB2.Enabled = False
        Me.CB2.Location = New System.Drawing.Point(9, 69)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(250, 17)
        Me.CB2.TabIndex = 6
        Me.CB2.Text = "Không tạo ổ đĩa này khi Windows khởi động #"
        Me.CB2.UseVisualStyleBackColor = True
        '
        'Butdel
        '
        Me.Butdel.Location = New System.Drawing.Point(139, 92)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(75, 23)
        Me.Butdel.TabIndex = 2
        Me.Butdel.Text = "Xóa"
        Me.Butdel.UseVisualStyleBackColor = True
        '
        'CbB2
        '
        Me.CbB2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbB2.FormattingEnabled = True
        Me.CbB2.Location = New System.Drawing.Point(28, 40)
        Me.CbB2.MaxDropDownItems = 10
        Me.CbB2.Name = "CbB2"
        Me.CbB2.Size = New System.Drawing.Size(121, 21)
        Me.CbB2.Sorted = True
        Me.CbB2.TabIndex = 1
        '
        'Lb3
        '
        Me.Lb3.AutoSize = True
        Me.Lb3.Location = New System.Drawing.Point(25, 22)
        Me.Lb3.Name = "Lb3"
        Me.Lb3.Size = New System.Drawing.Size(96, 13)
        Me.Lb3.TabIndex = 0
        Me.Lb3.Text = "Chọn ổ đĩa đã tạo"
        '
        'VirtualDrive
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(376, 336)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "VirtualDrive"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Virtual Drive"
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents CbB1 As System.Windows.Forms.ComboBox
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents Butok As System.Windows.Forms.Button
    Friend WithEvents CB1 As System.Windows.Forms.CheckBox
    Friend WithEvents Butbrowse As System.Windows.Forms.Button
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents Lb3 As System.Windows.Forms.Label
    Friend WithEvents Butdel As System.Windows.Forms.Button
    Friend WithEvents CbB2 As System.Windows.Forms.ComboBox
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents CB2 As System.Windows.Forms.CheckBox
End Class
End Namespace
