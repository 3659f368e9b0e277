''' <summary>
''' Opens the suite's help file (WellaLor.chm beside the program) at a topic's keyword.
''' </summary>
Public NotInheritable Class HelpLauncher
    Private Sub New()
    End Sub

    Public Shared Sub ShowHelp(ByVal topic As String)
        Help.ShowHelp(Nothing, IO.Path.Combine(Shell.AppPaths.ApplicationFolder, "WellaLor.chm"), HelpNavigator.KeywordIndex, topic)
    End Sub
End Class
