Imports TextKeys

Friend NotInheritable Class Startup

    Private Shared _application As ShellApplication

    Public Shared ReadOnly Property GetApplication() As ShellApplication
        Get
            Return _application
        End Get
    End Property

    <STAThread()>
    Public Shared Sub Main(ByVal args As String())
        _application = New ShellApplication(args, GetType(MainForm), CType(11, WellaLor.ApplicationName))
        _application.IsSingleInstance = True
        _application.AddStartupHandler(New AppConfig.StartupHandler(AddressOf OnNextInstance))
        _application.Run()
    End Sub

    Private Shared Sub OnNextInstance(ByVal sender As Object, ByVal e As StartupArgs)
        CType(_application.MainFormInstance, MainForm).OpenArguments(e.CommandLine)
    End Sub

End Class
