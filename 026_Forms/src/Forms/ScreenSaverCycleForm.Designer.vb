Namespace Forms
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class ScreenSaverCycleForm
        Inherits System.Windows.Forms.Form

        Private components As System.ComponentModel.IContainer

        Private WithEvents screenSaverProcess As System.Diagnostics.Process

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            Try
                If disposing Then
                    If (Not Me.components Is Nothing) Then
                        Me.components.Dispose()
                    End If
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Me.screenSaverProcess = New System.Diagnostics.Process
            Me.SuspendLayout()
            '
            'screenSaverProcess
            '
            Me.screenSaverProcess.EnableRaisingEvents = True
            Me.screenSaverProcess.StartInfo.Arguments = "/S"
            Me.screenSaverProcess.StartInfo.Domain = ""
            Me.screenSaverProcess.StartInfo.LoadUserProfile = False
            Me.screenSaverProcess.StartInfo.Password = Nothing
            Me.screenSaverProcess.StartInfo.StandardErrorEncoding = Nothing
            Me.screenSaverProcess.StartInfo.StandardOutputEncoding = Nothing
            Me.screenSaverProcess.StartInfo.UserName = ""
            Me.screenSaverProcess.SynchronizingObject = Me
            '
            'Randomizer
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(290, 270)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
            Me.Name = "Randomizer"
            Me.ShowIcon = False
            Me.ShowInTaskbar = False
            Me.ResumeLayout(False)

        End Sub
    End Class
End Namespace
