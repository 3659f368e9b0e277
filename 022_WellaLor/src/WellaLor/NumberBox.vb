' A text box wrapper for whole numbers: Text forwards to TB, keystrokes are filtered in KeyPress,
' and TextChanged strips any remaining non-digit and clamps the value to min..max.
Namespace WellaLor
Public Class NumberBox

    Public max As Integer = Integer.MaxValue
    Public min As Integer = 0

    Public Overrides Property Text() As String
        Get
            Return TB.Text
        End Get
        Set(ByVal value As String)
            TB.Text = value
        End Set
    End Property

    Private Sub TB_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TB.KeyPress
        ' Any non-digit key other than Backspace becomes ChrW(0) and is dropped. Pasted text is filtered in TextChanged
        ' instead.
        If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> ControlChars.Back Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    Private Sub TB_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TB.TextChanged

        Dim s As String = TB.Text

        ' Walking backwards keeps the lower indexes of TB.Text and s aligned after each removal,
        ' so "1a2" loses index 1 and becomes "12".
        For i As Integer = s.Length - 1 To 0 Step -1
            If TB.Text(i) < "0" Or TB.Text(i) > "9" Then s = s.Remove(i, 1)
        Next

        TB.Text = s

        If TB.Text <> "" Then
            Dim v As Integer
            ' A digit string too long for Integer fails TryParse and also becomes max; empty text
            ' is left empty, so min is only enforced once something is typed.
            If Not Integer.TryParse(TB.Text, v) OrElse v > max Then
                TB.Text = max
            ElseIf v < min Then
                TB.Text = min
            End If
        End If
    End Sub


End Class
End Namespace
