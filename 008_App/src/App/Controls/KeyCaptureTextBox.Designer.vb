Namespace App.Controls
Partial Class KeyCaptureTextBox

    Private components As System.ComponentModel.IContainer

    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TSMIPrintScreen = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIWindows = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMS.SuspendLayout()
        Me.SuspendLayout()
        '
        'CMS
        '
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIPrintScreen, Me.TSMIWindows})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(153, 70)
        '
        'TSMIPrintScreen
        '
        Me.TSMIPrintScreen.Name = "TSMIPrintScreen"
        Me.TSMIPrintScreen.Size = New System.Drawing.Size(152, 22)
        Me.TSMIPrintScreen.Text = "PrintScreen"
        '
        'TSMIWindows
        '
        Me.TSMIWindows.Name = "TSMIWindows"
        Me.TSMIWindows.Size = New System.Drawing.Size(152, 22)
        Me.TSMIWindows.Text = "Windows"
        '
        'KeyCaptureTextBox
        '
        Me.ContextMenuStrip = Me.CMS
        Me.CMS.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents TSMIWindows As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TSMIPrintScreen As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
End Class
End Namespace
