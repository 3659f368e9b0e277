Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CheckPW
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
        Me.Lb1 = New System.Windows.Forms.Label
        Me.TB = New System.Windows.Forms.TextBox
        Me.Butok = New System.Windows.Forms.Button
        Me.Lb2 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(14, 9)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(208, 13)
        Me.Lb1.TabIndex = 1
        Me.Lb1.Text = "Bạn gõ Password để bắt đầu chương trình"
        '
        'TB
        '
        Me.TB.Location = New System.Drawing.Point(12, 33)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(200, 20)
        Me.TB.TabIndex = 2
        Me.TB.TabStop = False
        '
        'Butok
        '
        Me.Butok.Image = My.Resources.Resources.OK
        Me.Butok.Location = New System.Drawing.Point(218, 30)
        Me.Butok.Name = "Butok"
        Me.Butok.Size = New System.Drawing.Size(24, 24)
        Me.Butok.TabIndex = 0
        Me.Butok.UseVisualStyleBackColor = True
        '
        'Lb2
        '
        Me.Lb2.AutoSize = True
        Me.Lb2.Location = New System.Drawing.Point(14, 72)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(173, 13)
        Me.Lb2.TabIndex = 3
        Me.Lb2.Text = "Nếu sai 3 lần chương trình sẽ đóng"
        '
        'CheckPW
        '
        Me.AcceptButton = Me.Butok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(260, 94)
        Me.Controls.Add(Me.Lb2)
        Me.Controls.Add(Me.Butok)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.Lb1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CheckPW"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Password"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents TB As System.Windows.Forms.TextBox
    Friend WithEvents Butok As System.Windows.Forms.Button
    Friend WithEvents Lb2 As System.Windows.Forms.Label
End Class
End Namespace
