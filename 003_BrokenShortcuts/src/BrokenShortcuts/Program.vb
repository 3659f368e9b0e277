' Entry point that builds a single-instance application host around MainForm, loads the shared
' settings from the host's registry key, runs the application, then saves the settings.
Namespace BrokenShortcuts
Friend NotInheritable Class CleanerHost

    Private Shared host As ApplicationHost
    Public Shared ReadOnly Settings As New CleanerSettings

    Private Sub New()
    End Sub

    Public Shared Function GetContext() As ApplicationHost
        Return host
    End Function

    <System.STAThread>
    Public Shared Sub Main(ByVal args As String())

        host = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.DiskCleaner)
        host.SingleInstance = True

        Settings.Load(host.Settings.Key)
        Control.CheckForIllegalCrossThreadCalls = False

        host.Run()

        ' Runs only after host.Run returns normally; an exception from Run skips the save.
        Settings.Save(host.Settings.Key)

    End Sub

End Class
End Namespace
