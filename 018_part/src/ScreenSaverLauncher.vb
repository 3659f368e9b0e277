''' <summary>
''' Starts the program as a settings dialog or a screen saver, chosen by the first command-line
''' argument. "/p" quits at once, "/s" runs the screen saver form with the certificate check turned
''' off, and any other argument, or none, opens the settings dialog with the check on. The shared
''' host it creates stays reachable through Host.
''' </summary>
Friend NotInheritable Class ScreenSaverLauncher

#Region "Members"

    Private Shared m_App As ScreenSaverHost

#End Region

#Region "Properties"

    Public Shared ReadOnly Property Host() As ScreenSaverHost
        Get
            Return m_App
        End Get
    End Property

#End Region

    <STAThread()>
    Public Shared Sub Main(ByVal args() As String)

        Dim testCertificate As Boolean
        Dim frmType As Type = GetType(SettingsDialog)
        testCertificate = True

        If args.Length > 0 Then
            ' The match ignores case, so "/P" and "/S" behave the same as the lowercase switches.
            If String.Compare(args(0), "/p", StringComparison.CurrentCultureIgnoreCase) = 0 Then
                Exit Sub
            ElseIf String.Compare(args(0), "/s", StringComparison.CurrentCultureIgnoreCase) = 0 Then
                frmType = GetType(ScreenSaverForm)
                testCertificate = False
            End If
        End If

        m_App = New ScreenSaverHost(args, frmType, MineLor.WellaLor.ApplicationName.RandomScreenSaver)
        CType(m_App, IHostControl).IsEmbeddedMode = WindowMode.Screensaver
        m_App.CheckCertificate = testCertificate
        CType(m_App, IHostControl).Start()

    End Sub

End Class
