Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.TextBox17 = New System.Windows.Forms.TextBox
        Me.Button31 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button30 = New System.Windows.Forms.Button
        Me.TextBox18 = New System.Windows.Forms.TextBox
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.Butrestartshell = New System.Windows.Forms.Button
        Me.Butexit = New System.Windows.Forms.Button
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.NI = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RestartShellToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReloadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Butrefresh = New System.Windows.Forms.Button
        Me.GroupBox14.SuspendLayout()
        Me.CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.Label36)
        Me.GroupBox14.Controls.Add(Me.Label35)
        Me.GroupBox14.Controls.Add(Me.TextBox17)
        Me.GroupBox14.Controls.Add(Me.Button31)
        Me.GroupBox14.Controls.Add(Me.Button11)
        Me.GroupBox14.Controls.Add(Me.Button30)
        Me.GroupBox14.Controls.Add(Me.TextBox18)
        Me.GroupBox14.Location = New System.Drawing.Point(437, 328)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(414, 71)
        Me.GroupBox14.TabIndex = 45
        Me.GroupBox14.TabStop = False
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(6, 41)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(135, 13)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "Tiêu đề cửa sổ Đăng nhập"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(8, 18)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(97, 13)
        Me.Label35.TabIndex = 19
        Me.Label35.Text = "Ảnh nền khi Logon"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(107, 13)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(225, 20)
        Me.TextBox17.TabIndex = 20
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(382, 11)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(24, 24)
        Me.Button31.TabIndex = 34
        Me.Button31.Text = "Bỏ"
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(338, 11)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(38, 23)
        Me.Button11.TabIndex = 21
        Me.Button11.Text = "Duyệt"
        '
        'Button30
        '
        Me.Button30.Image = CType(resources.GetObject("Button30.Image"), System.Drawing.Image)
        Me.Button30.Location = New System.Drawing.Point(385, 39)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(24, 24)
        Me.Button30.TabIndex = 33
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(143, 39)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(233, 20)
        Me.TextBox18.TabIndex = 23
        '
        'Butrestartshell
        '
        Me.Butrestartshell.Location = New System.Drawing.Point(44, 450)
        Me.Butrestartshell.Name = "Butrestartshell"
        Me.Butrestartshell.Size = New System.Drawing.Size(75, 23)
        Me.Butrestartshell.TabIndex = 18
        Me.Butrestartshell.Text = "Restart Shell"
        Me.Butrestartshell.UseVisualStyleBackColor = True
        '
        'Butexit
        '
        Me.Butexit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Butexit.Location = New System.Drawing.Point(44, 477)
        Me.Butexit.Name = "Butexit"
        Me.Butexit.Size = New System.Drawing.Size(75, 23)
        Me.Butexit.TabIndex = 19
        Me.Butexit.Text = "Exit"
        Me.Butexit.UseVisualStyleBackColor = True
        '
        'NI
        '
        Me.NI.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.NI.ContextMenuStrip = Me.CMS
        Me.NI.Visible = True
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RestartShellToolStripMenuItem, Me.ReloadToolStripMenuItem, Me.ExitToolStripMenuItem})
        Me.CMS.Name = "CMS"
        Me.CMS.ShowImageMargin = False
        Me.CMS.Size = New System.Drawing.Size(111, 70)
        '
        'RestartShellToolStripMenuItem
        '
        Me.RestartShellToolStripMenuItem.Name = "RestartShellToolStripMenuItem"
        Me.RestartShellToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.RestartShellToolStripMenuItem.Text = "Restart Shell"
        '
        'ReloadToolStripMenuItem
        '
        Me.ReloadToolStripMenuItem.Name = "ReloadToolStripMenuItem"
        Me.ReloadToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.ReloadToolStripMenuItem.Text = "Reload"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(110, 22)
        Me.ExitToolStripMenuItem.Text = "Nghỉ"
        '
        'Butrefresh
        '
        Me.Butrefresh.BackColor = System.Drawing.Color.Transparent
        Me.Butrefresh.Image = Global.My.Resources.Resources.Refresh
        Me.Butrefresh.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butrefresh.Location = New System.Drawing.Point(44, 423)
        Me.Butrefresh.Name = "Butrefresh"
        Me.Butrefresh.Size = New System.Drawing.Size(75, 23)
        Me.Butrefresh.TabIndex = 16
        Me.Butrefresh.Text = "Reload"
        Me.Butrefresh.UseVisualStyleBackColor = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CancelButton = Me.Butexit
        Me.ClientSize = New System.Drawing.Size(694, 528)
        Me.Controls.Add(Me.Butexit)
        Me.Controls.Add(Me.Butrestartshell)
        Me.Controls.Add(Me.Butrefresh)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WellaLor"
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Butrefresh As System.Windows.Forms.Button
    Friend WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Butrestartshell As System.Windows.Forms.Button
    Friend WithEvents Butexit As System.Windows.Forms.Button
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents NI As System.Windows.Forms.NotifyIcon
    Friend WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RestartShellToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReloadToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
