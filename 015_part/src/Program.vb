''' <summary>
''' The start of the misc tools. The switches of the shortcuts that MiscForm writes open their tool
''' as the window: /RSR the registry search and replace, /FL the folder listing, /RJ the registry
''' jump, /SC the system cache; any other start opens the list of the tools.
''' </summary>
Friend NotInheritable Class Program
    Private Sub New()
    End Sub

    <STAThread()>
    Public Shared Sub Main(ByVal args As String())
        Dim host As New c.f.ApplicationHost(args, GetFormType(args), MineLor.WellaLor.ApplicationName.MiscTools)
        host.Run()
    End Sub

    Private Shared Function GetFormType(ByVal args As String()) As Type
        If args.Length > 0 Then
            Select Case args(0).ToUpperInvariant()
                Case "/RSR" : Return GetType(RegistrySearchForm)
                Case "/FL" : Return GetType(FolderListingForm)
                Case "/RJ" : Return GetType(RegeditJumpForm)
                Case "/SC" : Return GetType(SystemCacheForm)
            End Select
        End If
        Return GetType(MiscForm)
    End Function
End Class
