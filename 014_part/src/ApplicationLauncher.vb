''' <summary>
''' Entry point that creates one ApplicationHost from the command-line arguments and MainForm,
''' stores it in a shared field, enables single-instance mode before calling Run, and exposes it
''' read-only, returning Nothing until Main runs.
''' </summary>
Friend NotInheritable Class ApplicationLauncher

    Private Shared myapp As ApplicationHost

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property Application() As ApplicationHost
        Get
            Return myapp
        End Get
    End Property

    <Global.System.STAThreadAttribute()> _
    Public Shared Sub Main(ByVal args() As String)
        myapp = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.MemoryCleaner)
        myapp.SingleInstance = True
        myapp.Run()
    End Sub
End Class
