''' <summary>
''' Main builds a shared application host from the command-line arguments, the DeleteOnRebootForm
''' type and an application name, then runs it; GetHost exposes that host.
''' </summary>
Friend NotInheritable Class Bootstrapper
    Private Shared host As c.f.ApplicationHost

    Private Sub New()
    End Sub

    ''' <summary>
    ''' Main object for the project
    ''' </summary>
    Public Shared ReadOnly Property GetHost As c.f.ApplicationHost
        Get
            ' Returns Nothing until Main has assigned the host.
            Return host
        End Get
    End Property

    <STAThread()> Public Shared Sub Main(ByVal args As String())
        host = New c.f.ApplicationHost(args, GetType(DeleteOnRebootForm), MineLor.WellaLor.ApplicationName.DeleteOnReboot)
        host.Run()
    End Sub
End Class
