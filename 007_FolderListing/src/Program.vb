''' <summary>
''' Starts on an STA thread, turns off cross-thread control checks, builds an ApplicationHost from
''' the arguments and the MainForm type, keeps it for Instance, and runs it.
''' </summary>
Friend Class Program
    Private Shared _host As c.f.ApplicationHost

    Public Shared ReadOnly Property Instance() As c.f.ApplicationHost
        Get
            Return _host
        End Get
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())

        Control.CheckForIllegalCrossThreadCalls = False

        _host = New c.f.ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.FolderListing)
        _host.Run()

    End Sub

End Class
