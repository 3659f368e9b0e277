''' <summary>
''' ReverseOperation is a RenameRule that reverses the whole string with StrReverse, so "ab.txt"
''' becomes "txt.ba". It has no settings, so ApplySetting ignores every pair and SerializeSettings
''' returns an empty string.
''' </summary>
Friend Class ReverseOperation
    Inherits RenameRule

    Public Sub New()
    End Sub

    Protected Overrides ReadOnly Property GetLocalizedName As String
        Get
            Return "Đảo ngược"
        End Get
    End Property

    Public Overrides ReadOnly Property GetName As String
        Get
            Return "Reverse"
        End Get
    End Property

    Public Overrides Function Transform(ByVal Str As String) As String
        Return StrReverse(Str)
    End Function

    Protected Overrides Sub ApplySetting(ByVal StrPair As RenameRule.StringPair)
    End Sub

    Public Overrides Function SerializeSettings() As String
        Return String.Empty
    End Function
End Class
