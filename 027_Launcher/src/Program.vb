Friend NotInheritable Class Program
    Private Shared host As ApplicationHost

    Public Shared Function GetHost() As ApplicationHost
        Return host
    End Function

    Private Sub New()
    End Sub

    <STAThread>
    Public Shared Sub Main(ByVal args() As String)
        host = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.SecureDelete)
        host.AutoRun = True
        ' Registered before Run so that state changes raised while the host runs reach this
        ' handler.
        host.AddStateChangedHandler(New HostControl.StateChangedHandler(AddressOf OnStateChanged))
        host.Run()
    End Sub

    Private Shared Sub OnStateChanged(ByVal sender As Object, ByVal e As HostEventArgs)
        ' Reloads the file list on every state change, whatever state the event arguments
        ' report.
        DirectCast(CObj(host.GetMainForm()), MainForm).LoadFiles()
    End Sub
End Class
