''' <summary>
''' A named group of scan items; GetPaths hands out the same items each time, so the enabled state
''' set on them stays.
''' </summary>
Friend NotInheritable Class Scanner
    Private ReadOnly _identifier As String
    Private ReadOnly _paths As ScanItem()

    Public Sub New(ByVal identifier As String, ByVal ParamArray items As String())
        _identifier = identifier
        _paths = Array.ConvertAll(items, Function(item) New ScanItem(item))
    End Sub

    Public Function GetIdentifier() As String
        Return _identifier
    End Function

    Public Function GetPaths() As ScanItem()
        Return _paths
    End Function
End Class
