<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits BaseForm

    Private components As System.ComponentModel.IContainer

    Private WithEvents TV As TreeView
    Private WithEvents BClean As Button

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        TV = New TreeView
        BClean = New Button
        SuspendLayout()
        '
        'TV
        '
        TV.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        TV.CheckBoxes = True
        TV.Location = New Point(12, 12)
        TV.Name = "TV"
        TV.Size = New Size(280, 260)
        TV.TabIndex = 0
        '
        'BClean
        '
        BClean.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        BClean.Location = New Point(192, 280)
        BClean.Name = "BClean"
        BClean.Size = New Size(100, 24)
        BClean.TabIndex = 1
        BClean.Text = "Clean"
        '
        'MainWindow
        '
        ClientSize = New Size(304, 316)
        Controls.Add(TV)
        Controls.Add(BClean)
        Name = "MainWindow"
        StartPosition = FormStartPosition.CenterScreen
        Text = "Quick Cleaner"
        ResumeLayout(False)
    End Sub

End Class
