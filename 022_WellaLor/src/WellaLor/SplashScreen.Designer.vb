Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SplashScreen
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
        Me.Lbversion = New System.Windows.Forms.Label()
        Me.Lb = New System.Windows.Forms.Label()
        Me.SuspendLayout
        '
        'Lbversion
        '
        Me.Lbversion.BackColor = System.Drawing.Color.DodgerBlue
        Me.Lbversion.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lbversion.ForeColor = System.Drawing.Color.White
        Me.Lbversion.Location = New System.Drawing.Point(0, 128)
        Me.Lbversion.Name = "Lbversion"
        Me.Lbversion.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Lbversion.Size = New System.Drawing.Size(288, 20)
        Me.Lbversion.TabIndex = 0
        Me.Lbversion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lb
        '
        Me.Lb.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Lb.Location = New System.Drawing.Point(0, 108)
        Me.Lb.Name = "Lb"
        Me.Lb.Size = New System.Drawing.Size(288, 20)
        Me.Lb.TabIndex = 1
        Me.Lb.Text = "Loading .NET Framework Assemblies , please wait"
        Me.Lb.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SplashScreen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = My.Resources.Resources.wellalor
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(288, 148)
        Me.ControlBox = false
        Me.Controls.Add(Me.Lb)
        Me.Controls.Add(Me.Lbversion)
        Me.DoubleBuffered = true
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "SplashScreen"
        Me.ShowInTaskbar = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents Lbversion As System.Windows.Forms.Label
    Friend WithEvents Lb As System.Windows.Forms.Label
End Class
End Namespace
