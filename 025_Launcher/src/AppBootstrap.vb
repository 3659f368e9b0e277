Friend NotInheritable Class AppBootstrap
    Private Shared _host As ApplicationRunner
    Private Sub New()
    End Sub
    Public Shared ReadOnly Property GetHost As ApplicationRunner
        Get
            Return _host
        End Get
    End Property
    <STAThread()> _
    Public Shared Sub Start(ByVal Argument() As String)
        ' Assigned before Start so code running during startup can already reach the host through
        ' GetHost.
        _host = New ApplicationRunner(Argument, GetType(RunForm), MineLor.WellaLor.ApplicationName.RunEx)
        CType(_host, IStartable).Start()
    End Sub
End Class
