<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NotifierForm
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
        Me.components = New System.ComponentModel.Container
        Me.TiSeconds = New System.Windows.Forms.Timer(Me.components)
        Me.ButClose = New System.Windows.Forms.Button
        Me.LbTime = New System.Windows.Forms.Label
        Me.TiShow = New System.Windows.Forms.Timer(Me.components)
        Me.TiHide = New System.Windows.Forms.Timer(Me.components)
        Me.PContent = New System.Windows.Forms.Panel
        Me.LbContent = New System.Windows.Forms.Label
        Me.NiSystray = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ButMin = New System.Windows.Forms.Button
        Me.ButSound = New System.Windows.Forms.Button
        Me.PContent.SuspendLayout()
        Me.SuspendLayout()
        '
        'TiSeconds
        '
        Me.TiSeconds.Interval = 1000
        '
        'ButClose
        '
        Me.ButClose.BackColor = System.Drawing.Color.Transparent
        Me.ButClose.FlatAppearance.BorderSize = 0
        Me.ButClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButClose.Location = New System.Drawing.Point(273, 3)
        Me.ButClose.Name = "ButClose"
        Me.ButClose.Size = New System.Drawing.Size(16, 16)
        Me.ButClose.TabIndex = 2
        Me.ButClose.TabStop = False
        Me.ButClose.UseVisualStyleBackColor = False
        '
        'LbTime
        '
        Me.LbTime.AutoSize = True
        Me.LbTime.BackColor = System.Drawing.Color.Transparent
        Me.LbTime.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbTime.ForeColor = System.Drawing.Color.Red
        Me.LbTime.Location = New System.Drawing.Point(127, 168)
        Me.LbTime.Name = "LbTime"
        Me.LbTime.Size = New System.Drawing.Size(39, 19)
        Me.LbTime.TabIndex = 4
        Me.LbTime.Text = "120"
        Me.LbTime.Visible = False
        '
        'TiShow
        '
        Me.TiShow.Interval = 10
        '
        'TiHide
        '
        Me.TiHide.Interval = 10
        '
        'PContent
        '
        Me.PContent.AutoScroll = True
        Me.PContent.BackColor = System.Drawing.Color.Transparent
        Me.PContent.Controls.Add(Me.LbContent)
        Me.PContent.Location = New System.Drawing.Point(12, 25)
        Me.PContent.Name = "PContent"
        Me.PContent.Size = New System.Drawing.Size(266, 140)
        Me.PContent.TabIndex = 3
        '
        'LbContent
        '
        Me.LbContent.AutoSize = True
        Me.LbContent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LbContent.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LbContent.Location = New System.Drawing.Point(0, 0)
        Me.LbContent.Name = "LbContent"
        Me.LbContent.Size = New System.Drawing.Size(38, 13)
        Me.LbContent.TabIndex = 0
        Me.LbContent.Text = "Label1"
        '
        'NiSystray
        '
        Me.NiSystray.Visible = True
        '
        'ButMin
        '
        Me.ButMin.BackColor = System.Drawing.Color.Transparent
        Me.ButMin.FlatAppearance.BorderSize = 0
        Me.ButMin.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButMin.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButMin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButMin.Image = Global.ShutdownScheduler.Assets.ShutdownResources.MinimizeImage
        Me.ButMin.Location = New System.Drawing.Point(254, 3)
        Me.ButMin.Name = "ButMin"
        Me.ButMin.Size = New System.Drawing.Size(18, 16)
        Me.ButMin.TabIndex = 1
        Me.ButMin.TabStop = False
        Me.ButMin.UseVisualStyleBackColor = False
        '
        'ButSound
        '
        Me.ButSound.BackColor = System.Drawing.Color.Transparent
        Me.ButSound.FlatAppearance.BorderSize = 0
        Me.ButSound.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.ButSound.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.ButSound.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButSound.Image = Global.ShutdownScheduler.Assets.ShutdownResources.SoundImage
        Me.ButSound.Location = New System.Drawing.Point(233, 3)
        Me.ButSound.Name = "ButSound"
        Me.ButSound.Size = New System.Drawing.Size(20, 16)
        Me.ButSound.TabIndex = 0
        Me.ButSound.TabStop = False
        Me.ButSound.UseVisualStyleBackColor = False
        '
        'NotifierForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 190)
        Me.ControlBox = False
        Me.Controls.Add(Me.ButSound)
        Me.Controls.Add(Me.ButMin)
        Me.Controls.Add(Me.LbTime)
        Me.Controls.Add(Me.PContent)
        Me.Controls.Add(Me.ButClose)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NotifierForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.PContent.ResumeLayout(False)
        Me.PContent.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TiSeconds As System.Windows.Forms.Timer
    Private WithEvents ButClose As System.Windows.Forms.Button
    Private WithEvents LbContent As System.Windows.Forms.Label
    Private WithEvents TiShow As System.Windows.Forms.Timer
    Private WithEvents TiHide As System.Windows.Forms.Timer
    Private WithEvents PContent As System.Windows.Forms.Panel
    Private WithEvents LbTime As System.Windows.Forms.Label
    Private WithEvents NiSystray As System.Windows.Forms.NotifyIcon
    Private WithEvents ButMin As System.Windows.Forms.Button
    Private WithEvents ButSound As System.Windows.Forms.Button
End Class
