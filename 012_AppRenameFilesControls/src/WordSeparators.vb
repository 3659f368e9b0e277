Imports System.Text.RegularExpressions

''' <summary>
''' The separators of a SeparatorKind in a name. Custom text such as "-_&lt;12&gt;&lt; &gt;" gives the
''' separators "-", "_", "12" and " ": each &lt;...&gt; is one group, every other character one of
''' its own.
''' </summary>
Friend NotInheritable Class WordSeparators
    Private ReadOnly _kind As SeparatorKind
    Private ReadOnly _groups As String()

    Public Sub New(ByVal kind As SeparatorKind, ByVal customText As String)
        _kind = kind
        _groups = (From m As Match In Regex.Matches(If(customText, String.Empty), "<([^>]*)>|(.)", RegexOptions.Singleline)
                   Let g As String = If(m.Groups(1).Success, m.Groups(1).Value, m.Groups(2).Value)
                   Where g.Length > 0 Select g).ToArray()
    End Sub

    ''' <summary>
    ''' The length of the separator that starts at index, 0 when none does.
    ''' </summary>
    Public Function LengthAt(ByVal text As String, ByVal index As Integer) As Integer
        Select Case _kind
            Case SeparatorKind.Space
                Return If(Char.IsWhiteSpace(text(index)), 1, 0)
            Case SeparatorKind.AllPunctuationMarks
                Return If(Char.IsWhiteSpace(text(index)) OrElse Char.IsPunctuation(text(index)) OrElse Char.IsSymbol(text(index)), 1, 0)
            Case Else
                For Each group As String In _groups
                    If String.CompareOrdinal(text, index, group, 0, group.Length) = 0 Then Return group.Length
                Next
                Return 0
        End Select
    End Function

    ''' <summary>
    ''' The text without the separators at its start and end: " - a b - " with white space and
    ''' punctuation gives "a b".
    ''' </summary>
    Public Function Trim(ByVal text As String) As String
        Dim start As Integer
        Do While start < text.Length AndAlso LengthAt(text, start) > 0
            start += LengthAt(text, start)
        Loop
        Dim finish As Integer = text.Length
        Do While finish > start
            Dim found As Integer = 0
            For i As Integer = finish - 1 To start Step -1
                If i + LengthAt(text, i) = finish AndAlso LengthAt(text, i) > 0 Then found = finish - i : Exit For
            Next
            If found = 0 Then Exit Do
            finish -= found
        Loop
        Return text.Substring(start, finish - start)
    End Function
End Class
