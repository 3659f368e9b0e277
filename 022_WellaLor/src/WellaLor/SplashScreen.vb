Namespace WellaLor
Public NotInheritable Class SplashScreen

    Private Sub SplashScreen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Lbversion.Text = name_version & "     " & My.Application.Info.Copyright
    End Sub
End Class
End Namespace
