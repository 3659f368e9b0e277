Namespace App.Controls
Partial Class ToolTipForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
        _fixedWidth = 300
        _customForeColor = Color.FromArgb(118, 118, 118)
        _SuperTip = New ToolTipContent
        AddHandler _SuperTip.PropertyChanged, AddressOf SuperTip_PropertyChanged
    End Sub

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'ToolTipForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.ClientSize = New System.Drawing.Size(200, 40)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ToolTipForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
End Class
End Namespace
