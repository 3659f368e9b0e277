''' <summary>
''' Starts the program through an ApplicationHost set to allow a single instance, keeping the host
''' in a shared field so the startup handler can hand the command line to the main form.
''' </summary>
Friend NotInheritable Class Program
    Private Shared host As ApplicationHost

    Public Shared ReadOnly Property GetHost() As ApplicationHost
        Get
            Return host
        End Get
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        host = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.FileSplitter)
        host.SingleInstance = True
        host.AddStartupHandler(New IApplicationHost.StartupHandler(AddressOf OnStartup))
        host.Run()
    End Sub

    Private Shared Sub OnStartup(ByVal sender As Object, ByVal e As StartupEventArgs)
        ' DirectCast throws InvalidCastException if the host's main form is not a MainForm.
        DirectCast(host.MainForm, MainForm).ApplyCommandLine(e.CommandLine)
    End Sub
End Class
