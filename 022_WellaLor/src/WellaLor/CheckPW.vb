Namespace WellaLor
Public Class CheckPW
    Dim s As String
    Dim pw As String
    Dim i, j As Integer

    Private Sub CheckPW_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If language <> "Việt Nam" Then
            Dim sr As System.IO.StreamReader = System.IO.File.OpenText(currentdir & "\Language\" & language & ".txt")
            Do
            Loop Until sr.ReadLine.ToUpper = "[PASSWORD]"
            sr.ReadLine()
            Lb1.Text = sr.ReadLine.Replace("{ENTER}", vbNewLine)
            Lb2.Text = sr.ReadLine.Replace("{ENTER}", vbNewLine)
            sr.Close()
        End If
        s = CStr(getvalue("HKEY_CLASSES_ROOT\CLSID\{26121986-8304-4010-1441-830414411455}", "", ""))
        For i = 1 To s.Length \ 2
            pw = pw & Chr(doi16_10(s.Substring((i - 1) * 2, 2)))
        Next
    End Sub

    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        If TB.Text <> pw Then
            j += 1
            My.Computer.Audio.PlaySystemSound(System.Media.SystemSounds.Beep)
            If j = 3 Then
                validpw = False
                Me.Close()
            End If
        Else
            validpw = True
            Me.Close()
        End If
    End Sub
End Class
End Namespace
