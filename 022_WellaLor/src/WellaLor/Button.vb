' Renders an image button with its caption painted onto the picture box image. Hovering swaps in
' the pressed image with blue text, and leaving restores the normal image with white text. A click
' plays a sound when sound is on and brings PN to the front, so PN must be set before the first
' click.
Namespace WellaLor
Public Class Button
    Public PN As Object
    Public text As String
    Dim font1 As New Font("Tahoma", 7, FontStyle.Bold)
    Private lb As New Label

    Private Sub PB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.Click
        If sound Then

            My.Computer.Audio.Play(My.Resources.S1, AudioPlayMode.Background)
        End If

        PN.BringToFront()

    End Sub

    Private Sub PB_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.MouseEnter
        If sound Then My.Computer.Audio.Play(My.Resources.S2, AudioPlayMode.Background)

        PB.Image = My.Resources.Buttons_down
        draw(Brushes.Blue)

    End Sub

    Private Sub PB_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB.MouseLeave
        PB.Image = My.Resources.Buttons
        draw(Brushes.White)
    End Sub

    Sub draw(ByVal brush As Brush)
        lb.Text = text
        Using g As Graphics = Graphics.FromImage(PB.Image)
            ' The caption is centred on x = 60 using the label's measured width: a 40-pixel
            ' caption starts at 60 - 20 = 40.
            g.DrawString(text, font1, brush, 60 - lb.PreferredWidth \ 2, 5)
        End Using

    End Sub

    Private Sub Button_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The label gets font1 before the first draw so its measured width matches the drawn text.
        lb.Font = font1
        draw(Brushes.White)
    End Sub

    Public Overrides Sub Refresh()
        PB.Image = My.Resources.Buttons
        draw(Brushes.White)
    End Sub

End Class
End Namespace
