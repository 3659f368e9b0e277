Namespace c
    Public NotInheritable Class ArrayUtilities
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The elements of source from index start to the end, in a new array.
        ''' </summary>
        Public Shared Function SubArray(Of T)(ByVal source As T(), ByVal start As Integer) As T()
            Dim result(source.Length - start - 1) As T
            Array.Copy(source, start, result, 0, result.Length)
            Return result
        End Function
    End Class
End Namespace
