' A picture-box button that swaps its background among three resource images on mouse enter, down
' and leave, then paints the label text onto whichever image is current in a colour for that
' state. Clicking plays a sound when Reg.sound is set and starts the file named by [file] inside
' MD.currentdir. label must be set before Load, since draw reads its length.
Namespace WellaLor
Public Class ButtonLarge

    Public [file] As String

    Public label As String
    Dim font1 As New Font("Verdana", 15, FontStyle.Regular)

    Private Sub PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.Click

        If Reg.sound Then My.Computer.Audio.Play(My.Resources.S1, AudioPlayMode.Background)

        ' The path is relative to MD.currentdir; when the file is missing the click only plays the
        ' sound. Path.Combine gives the separator of the system, so the started program knows its
        ' own folder.
        If IO.File.Exists(IO.Path.Combine(MD.currentdir, [file])) Then
            Process.Start(IO.Path.Combine(MD.currentdir, [file]))
        End If

    End Sub

    Private Sub PB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PB.MouseDown
        PB.Image = My.Resources.ig_Buttons_down
        draw(Brushes.Blue)
    End Sub

    Private Sub PB_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.MouseEnter
        If Reg.sound Then My.Computer.Audio.Play(My.Resources.S2, AudioPlayMode.Background)

        PB.Image = My.Resources.ig_Buttons_hover
        draw(Brushes.Black)
    End Sub

    Private Sub PB_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.MouseLeave
        PB.Image = My.Resources.ig_Buttons_normal
        draw(Brushes.DimGray)
    End Sub

    Sub draw(ByVal brush As Brush)
        ' Rough centring around x 190 at ten pixels per two characters: an 11-character label
        ' gives 11 \ 2 = 5, so x = 140.
        Dim x As Integer = 190 - (label.Length \ 2) * 10

        Using g = Graphics.FromImage(PB.Image)
            g.DrawString(label, font1, brush, x, 5)
        End Using
    End Sub

    Private Sub Button_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        draw(Brushes.DimGray)
    End Sub

End Class
End Namespace
