''' <summary>
''' Starts the application by handing the arguments and MainForm's type to an ApplicationHost, which
''' is kept for CurrentApplication and then run.
''' </summary>
Friend Class Program
    Private Shared _currentApplication As ApplicationHost
    Public Shared ReadOnly Property CurrentApplication() As ApplicationHost
        Get
            Return _currentApplication
        End Get
    End Property
    <STAThread()> _
    Public Shared Sub Main(ByVal args As [String]())
        ' Cross-thread control access then raises no exception.
        Control.CheckForIllegalCrossThreadCalls = False
        _currentApplication = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.SystemCache)
        _currentApplication.Run()
    End Sub
End Class
