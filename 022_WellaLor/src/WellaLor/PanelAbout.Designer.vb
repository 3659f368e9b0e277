Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelAbout
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.LLbhomepage = New System.Windows.Forms.LinkLabel()
        Me.Lb = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LLbhomepage
        '
        Me.LLbhomepage.AutoSize = True
        Me.LLbhomepage.BackColor = System.Drawing.Color.Transparent
        Me.LLbhomepage.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbhomepage.LinkColor = System.Drawing.Color.Black
        Me.LLbhomepage.Location = New System.Drawing.Point(162, 320)
        Me.LLbhomepage.Name = "LLbhomepage"
        Me.LLbhomepage.Size = New System.Drawing.Size(186, 13)
        Me.LLbhomepage.TabIndex = 2
        Me.LLbhomepage.TabStop = True
        Me.LLbhomepage.Text = "http://author-homepage.example"
        '
        'Lb
        '
        Me.Lb.BackColor = System.Drawing.Color.Transparent
        Me.Lb.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Lb.Location = New System.Drawing.Point(0, 0)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(510, 500)
        Me.Lb.TabIndex = 3
        Me.Lb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LLbhomepage)
        Me.Controls.Add(Me.Lb)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelAbout"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LLbhomepage As System.Windows.Forms.LinkLabel
    Friend WithEvents Lb As System.Windows.Forms.Label

End Class
End Namespace
