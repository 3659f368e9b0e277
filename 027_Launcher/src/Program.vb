Friend NotInheritable Class Program
    Private Shared host As ApplicationHost

    Public Shared Function GetHost() As ApplicationHost
        Return host
    End Function

    Private Sub New()
    End Sub

    <STAThread>
    Public Shared Sub Main(ByVal args() As String)
        host = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.SecureDelete)
        host.SingleInstance = True
        ' Registered before Run so that the files of a later instance reach this handler.
        host.AddStartupHandler(New IApplicationHost.StartupHandler(AddressOf OnStateChanged))
        host.Run()
    End Sub

    Private Shared Sub OnStateChanged(ByVal sender As Object, ByVal e As StartupEventArgs)
        ' Adds the files that the later instance was started with.
        DirectCast(CObj(host.MainForm), MainForm).LoadFiles(e.CommandLine)
    End Sub
End Class
