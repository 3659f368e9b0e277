''' <summary>
''' Reads the switches of the command line a task starts the program with: "/Name" alone or
''' "/Name:value" (the value is all after the first colon). Names are compared without case.
''' </summary>
Friend NotInheritable Class ArgumentParser
    Private Sub New()
    End Sub

    Public Shared Function HasSwitch(ByVal args As String(), ByVal name As String) As Boolean
        Return Find(args, name) IsNot Nothing
    End Function

    ''' <summary>
    ''' The value of "/Name:value" as T; the default when the switch is missing or has no value.
    ''' </summary>
    Public Shared Function GetValue(Of T)(ByVal args As String(), ByVal name As String, ByVal defaultValue As T) As T
        Dim arg As String = Find(args, name)
        If arg Is Nothing OrElse arg.Length = name.Length Then Return defaultValue
        Return CType(Convert.ChangeType(arg.Substring(name.Length + 1), GetType(T), Globalization.CultureInfo.InvariantCulture), T)
    End Function

    Private Shared Function Find(ByVal args As String(), ByVal name As String) As String
        For Each arg As String In args
            If arg.Equals(name, StringComparison.OrdinalIgnoreCase) OrElse arg.StartsWith(name & ":", StringComparison.OrdinalIgnoreCase) Then Return arg
        Next
        Return Nothing
    End Function
End Class
