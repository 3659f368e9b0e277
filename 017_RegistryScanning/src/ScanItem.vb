''' <summary>
''' One trace to clean, enabled until the settings say otherwise; Invoke cleans it through 024's
''' FastCleanupForm.Clean.
''' </summary>
Friend NotInheritable Class ScanItem
    Private ReadOnly _identifier As String

    Public Sub New(ByVal identifier As String)
        _identifier = identifier
    End Sub

    Public Property IsEnabled As Boolean = True

    Public Function GetIdentifier() As String
        Return _identifier
    End Function

    Public Sub Invoke()
        FastCleanupForm.Clean(_identifier)
    End Sub
End Class
