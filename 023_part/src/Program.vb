''' <summary>
''' Main builds an ApplicationHost from the arguments and MainForm type, stores it for
''' GetApplication to return, then runs it.
''' </summary>
Friend NotInheritable Class Program

    Private Shared AppInfo As ApplicationHost

    Public Shared ReadOnly Property GetApplication As ApplicationHost
        Get
            Return AppInfo
        End Get
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args() As String)
        AppInfo = New ApplicationHost(args, GetType(MainForm), MineLor.WellaLor.ApplicationName.RenewRegistry)
        AppInfo.Run()
    End Sub

End Class
