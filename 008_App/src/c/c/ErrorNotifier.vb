Imports MineLor

Namespace c.c
    ''' <summary>
    ''' The error icon beside an input, with the kind of error as its tip.
    ''' </summary>
    Public Class ErrorNotifier
        Inherits ErrorProvider

        Public Sub ShowError(ByVal control As Control, ByVal kind As ErrorKind, Optional ByVal detail As String = Nothing)
            SetError(control, CommonTextProvider.GetText(kind) & If(detail Is Nothing, "", ": " & detail))
        End Sub
    End Class
End Namespace
