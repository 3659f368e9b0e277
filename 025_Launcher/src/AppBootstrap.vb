''' <summary>
''' Builds the shared ApplicationHost from the command-line arguments, the RunForm type and a name
''' value, then runs it; GetHost returns that host.
''' </summary>
Friend NotInheritable Class AppBootstrap
    Private Shared _host As c.f.ApplicationHost
    Private Sub New()
    End Sub
    Public Shared ReadOnly Property GetHost As c.f.ApplicationHost
        Get
            ' Nothing until Main has assigned the host.
            Return _host
        End Get
    End Property
    <STAThread()> _
    Public Shared Sub Main(ByVal Argument() As String)
        _host = New c.f.ApplicationHost(Argument, GetType(RunForm), MineLor.WellaLor.ApplicationName.RunEx)
        _host.Run()
    End Sub
End Class
