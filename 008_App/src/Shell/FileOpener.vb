Namespace Shell
    Public NotInheritable Class FileOpener
        Private Sub New()
        End Sub

        ''' <summary>
        ''' Opens each file in the program that its type is associated with.
        ''' </summary>
        Public Shared Sub Open(ByVal files As String())
            For Each file As String In files
                Process.Start(New ProcessStartInfo(file) With {.UseShellExecute = True})
            Next
        End Sub
    End Class
End Namespace
