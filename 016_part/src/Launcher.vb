''' <summary>
''' Main builds one ApplicationHost from the command-line arguments and the MainWindow type, keeps
''' it in a shared field exposed through Host, then runs it through IAppHost.
''' </summary>
Friend Class Launcher
    Private Shared hostInstance As ApplicationHost

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Returns Nothing until Main has assigned the shared field.
    ''' </summary>
    Public Shared ReadOnly Property Host As ApplicationHost
        Get
            Return hostInstance
        End Get
    End Property

    <STAThread>
    Public Shared Sub Main(ByVal args As String())
        hostInstance = New ApplicationHost(args, GetType(MainWindow), MineLor.WellaLor.ApplicationName.ServiceManager)
        DirectCast(hostInstance, IAppHost).Run()
    End Sub
End Class
