' Entry point that builds a single-instance application host around MainForm and runs it. When
' another instance is launched, OnNextInstance receives that launch's command line and hands it to
' ProceedMergeFile on the running MainForm.
Imports TextKeys

Friend NotInheritable Class Startup

    Private Shared _application As c.f.ApplicationHost

    Public Shared ReadOnly Property GetApplication() As c.f.ApplicationHost
        Get
            Return _application
        End Get
    End Property

    <STAThread()>
    Public Shared Sub Main(ByVal args As String())
        _application = New c.f.ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.FileRenamer)
        _application.SingleInstance = True
        _application.AddStartupHandler(New c.IApplicationHost.StartupHandler(AddressOf OnNextInstance))
        _application.Run()
    End Sub

    Private Shared Sub OnNextInstance(ByVal sender As Object, ByVal e As c.StartupEventArgs)
        CType(_application.MainForm, MainForm).ProceedMergeFile(e.CommandLine)
    End Sub

End Class
