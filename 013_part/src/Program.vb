Friend NotInheritable Class Program
    Private Shared host As AppHost

    Public Shared ReadOnly Property GetHost() As AppHost
        Get
            Return host
        End Get
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        host = New AppHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.FileSplitter)
        DirectCast(host, AppHost2).ShowSplashScreen = True
        ' Registered before Run so the handler is in place when the application starts.
        DirectCast(host, AppHost2).AddStartupHandler(New AppHost2.StartupHandler(AddressOf OnStartup))
        DirectCast(host, AppHost2).Run()
    End Sub

    Private Shared Sub OnStartup(ByVal sender As Object, ByVal e As StartupEventArgs)
        ' This cast relies on Main creating the host with GetType(MainForm).
        DirectCast(DirectCast(host, AppHost2).GetMainForm(), MainForm).ApplyCommandLine(e.GetCommandLine())
    End Sub
End Class
