Namespace Shell.a
    Public NotInheritable Class ArrayMath
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The text stands by this index in a table the suite does not ship, so the index's own
        ''' name is given instead.
        ''' </summary>
        Public Shared Function GetString(ByVal index As Weekday) As String
            Return index.ToString()
        End Function

        Public Shared Function Max(ByVal values As Single()) As Single
            Return values.Max()
        End Function
    End Class
End Namespace
