Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Setting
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TB = New System.Windows.Forms.TextBox()
        Me.Butsave = New System.Windows.Forms.Button()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.Pn = New System.Windows.Forms.Panel()
        Me.TBnote = New System.Windows.Forms.TextBox()
        Me.Lb = New System.Windows.Forms.Label()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.LV = New System.Windows.Forms.ListView()
        Me.filename = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.version = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.SL = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.time = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.note = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Butdel = New System.Windows.Forms.Button()
        Me.Butload = New System.Windows.Forms.Button()
        Me.GB1.SuspendLayout()
        Me.Pn.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bạn chọn tên , những setting có trong WellaLor sẽ được lưu trong thư mục chứa chương" & _
            " trình"
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(0, 0)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(250, 20)
        Me.TB.TabIndex = 1
        '
        'Butsave
        '
        Me.Butsave.Image = Global.My.Resources.Resources.OK
        Me.Butsave.Location = New System.Drawing.Point(256, 12)
        Me.Butsave.Name = "Butsave"
        Me.Butsave.Size = New System.Drawing.Size(24, 24)
        Me.Butsave.TabIndex = 2
        Me.Butsave.UseVisualStyleBackColor = True
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.Pn)
        Me.GB1.Controls.Add(Me.Lb)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(397, 78)
        Me.GB1.TabIndex = 3
        Me.GB1.TabStop = False
        Me.GB1.Text = "Save"
        '
        'Pn
        '
        Me.Pn.Controls.Add(Me.TB)
        Me.Pn.Controls.Add(Me.Butsave)
        Me.Pn.Controls.Add(Me.TBnote)
        Me.Pn.Location = New System.Drawing.Point(66, 19)
        Me.Pn.Name = "Pn"
        Me.Pn.Size = New System.Drawing.Size(280, 49)
        Me.Pn.TabIndex = 6
        '
        'TBnote
        '
        Me.TBnote.Location = New System.Drawing.Point(0, 29)
        Me.TBnote.Name = "TBnote"
        Me.TBnote.Size = New System.Drawing.Size(250, 20)
        Me.TBnote.TabIndex = 4
        '
        'Lb
        '
        Me.Lb.AutoSize = True
        Me.Lb.Location = New System.Drawing.Point(6, 22)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(54, 39)
        Me.Lb.TabIndex = 5
        Me.Lb.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chú thích"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.LV)
        Me.GB2.Controls.Add(Me.Butdel)
        Me.GB2.Controls.Add(Me.Butload)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GB2.Location = New System.Drawing.Point(0, 84)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(397, 234)
        Me.GB2.TabIndex = 4
        Me.GB2.TabStop = False
        Me.GB2.Text = "Load"
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.filename, Me.version, Me.SL, Me.time, Me.note})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Top
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(3, 16)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(391, 177)
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'filename
        '
        Me.filename.Text = "Tên"
        '
        'version
        '
        Me.version.Text = "Phiên bản của WellaLor"
        Me.version.Width = 79
        '
        'SL
        '
        Me.SL.Text = "Số Setting"
        Me.SL.Width = 63
        '
        'time
        '
        Me.time.Text = "Thời gian tạo"
        Me.time.Width = 75
        '
        'note
        '
        Me.note.Text = "Chú thích"
        Me.note.Width = 125
        '
        'Butdel
        '
        Me.Butdel.Image = Global.My.Resources.Resources.del
        Me.Butdel.Location = New System.Drawing.Point(201, 199)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(24, 24)
        Me.Butdel.TabIndex = 1
        Me.Butdel.UseVisualStyleBackColor = True
        '
        'Butload
        '
        Me.Butload.Image = Global.My.Resources.Resources.OK
        Me.Butload.Location = New System.Drawing.Point(171, 199)
        Me.Butload.Name = "Butload"
        Me.Butload.Size = New System.Drawing.Size(24, 24)
        Me.Butload.TabIndex = 0
        Me.Butload.UseVisualStyleBackColor = True
        '
        'Setting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(397, 318)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Setting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.Pn.ResumeLayout(False)
        Me.Pn.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents Butsave As System.Windows.Forms.Button
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents TBnote As System.Windows.Forms.TextBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents LV As System.Windows.Forms.ListView
    Friend WithEvents Butdel As System.Windows.Forms.Button
    Friend WithEvents Butload As System.Windows.Forms.Button
    Friend WithEvents version As System.Windows.Forms.ColumnHeader
    Friend WithEvents time As System.Windows.Forms.ColumnHeader
    Friend WithEvents note As System.Windows.Forms.ColumnHeader
    Friend WithEvents filename As System.Windows.Forms.ColumnHeader
    Friend WithEvents Lb As System.Windows.Forms.Label
    Friend WithEvents SL As System.Windows.Forms.ColumnHeader
    Friend WithEvents Pn As System.Windows.Forms.Panel
End Class
End Namespace
