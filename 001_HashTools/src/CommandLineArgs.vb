''' <summary>
''' Parses raw command-line strings into name/value pairs and lets callers look them up by position
''' or by name. The constructor builds one Argument per input string in the same order, so indexes
''' match the original array. Every name lookup goes through FindIndex, which HasName, GetValue and
''' GetValueOrDefault share.
''' </summary>
Public NotInheritable Class CommandLineArgs
    Private items As Argument()

    Public Sub New(ByVal args As String())
        items = New Argument(args.Length - 1) {}
        For i As Integer = 0 To args.Length - 1
            ' Only the first "=" splits the text: "/HA=MD5" gives name "/HA" and value "MD5", and
            ' "a=b=c" gives "a" and "b=c". An argument with no "=" keeps its whole text as the
            ' name, with a Nothing value.
            Dim pos As Integer = args(i).IndexOf("="c)
            If pos < 0 Then
                items(i) = New Argument(args(i), Nothing)
            Else
                items(i) = New Argument(args(i).Remove(pos), args(i).Substring(pos + 1))
            End If
        Next
    End Sub

    Default Public ReadOnly Property GetArgument(ByVal index As Integer) As Argument
        Get
            Return items(index)
        End Get
    End Property

    Public Function GetValueAt(ByVal index As Integer) As String
        Return items(index).GetValue
    End Function

    Public Function GetNameAt(ByVal index As Integer) As String
        Return items(index).GetName
    End Function

    ''' <summary>
    ''' Returns the first match only, so a repeated name hides later copies; the compare ignores
    ''' case, so "/ha" finds "/HA".
    ''' </summary>
    Public Function FindIndex(ByVal name As String) As Integer
        For i As Integer = 0 To items.Length - 1
            If items(i).GetName.Equals(name, StringComparison.CurrentCultureIgnoreCase) Then
                Return i
            End If
        Next
        Return -1
    End Function

    Public Function HasName(ByVal name As String) As Boolean
        Return FindIndex(name) >= 0
    End Function

    Public Function GetValue(ByVal name As String) As String
        Return GetValueOrDefault(name, Nothing)
    End Function

    Public Function GetValueOrDefault(ByVal name As String, ByVal defaultValue As String) As String
        Dim index As Integer = FindIndex(name)
        If index < 0 Then
            Return defaultValue
        End If
        Return items(index).GetValue
    End Function

    Public NotInheritable Class Argument
        Private argName As String
        Private argValue As String

        Public Sub New(ByVal name As String, ByVal value As String)
            argName = name
            argValue = value
        End Sub

        Public ReadOnly Property GetName() As String
            Get
                Return argName
            End Get
        End Property

        Public ReadOnly Property GetValue() As String
            Get
                Return argValue
            End Get
        End Property
    End Class
End Class
