Namespace UninstallManager
    ''' <summary>
    ''' The Uninstall Manager's start.
    ''' </summary>
    Friend NotInheritable Class Program
        Private Sub New()
        End Sub

        <STAThread()> _
        Public Shared Sub Main(ByVal args As String())
            Dim host As New ApplicationHost(args, GetType(UninstallForm), MineLor.WellaLor.ApplicationName.UninstallManager)
            host.Run()
        End Sub
    End Class

    ''' <summary>
    ''' The program's own pictures: its icon is the first icon of its file.
    ''' </summary>
    Friend Module AppResources
        Public ReadOnly Property AppIcon As String
            Get
                Return Application.ExecutablePath
            End Get
        End Property
    End Module
End Namespace
