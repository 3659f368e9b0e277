''' <summary>
''' The wait dialog shown while a task that the window waits for runs: a running bar.
''' </summary>
Friend NotInheritable Class ProgressDialog
    Inherits Form

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedDialog
        ControlBox = False
        ShowInTaskbar = False
        StartPosition = FormStartPosition.CenterScreen
        ClientSize = New Size(300, 30)
        Controls.Add(New ProgressBar With {.Style = ProgressBarStyle.Marquee, .Dock = DockStyle.Fill})
    End Sub
End Class
