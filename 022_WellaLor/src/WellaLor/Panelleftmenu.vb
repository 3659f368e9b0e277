' Shows a left-hand menu of three collapsible sections: the panels Pn1 to Pn3, each with a header
' picture box (PB1 to PB3) and a column of buttons. On load, each header gets its section name and
' the fourteen buttons are linked to Main's pages and split 4, 7 and 3 across the panels. Clicking
' a header calls drawbar, which collapses or expands that panel, moves the panels below it, and
' resizes the control. The arrays pn, bar, namebar and pnheight all share the indices 0 to 2.
Namespace WellaLor
Public Class PanelLeftMenu

    Dim fontbar As New Font("Tahoma", 10, FontStyle.Bold)
    ''' <summary>
    ''' Section titles, drawn onto each header image and indexed like pn and bar.
    ''' </summary>
    Dim namebar() As String = {"System", "User", "Others"}
    ''' <summary>
    ''' Full open height of each panel. A collapsed panel is 25 pixels, the height of its header.
    ''' </summary>
    Dim pnheight() As Integer = {160, 250, 130}
    Dim butsystem As New Button
    Dim butmemory As New Button
    Dim butstartupshutdown As New Button
    Dim buthardware As New Button
    Dim butlungtung As New Button
    Dim butcontextmenu As New Button
    Dim buttaskbarstartmenu As New Button
    Dim butdekstopicon As New Button
    Dim butlogon As New Button
    Dim butinformation As New Button
    Dim butsecurity As New Button
    Dim butpoptimizewizard As New Button
    Dim bututilities As New Button
    Dim butoption As New Button
    ''' <summary>
    ''' bar and pn are only filled in PanelLeftMenu_Load, so drawbar fails if it runs before Load.
    ''' </summary>
    Dim bar() As PictureBox
    Dim pn() As Panel

    ''' <summary>
    ''' Toggles panel index: collapses it if it is at full height, otherwise expands it, then shifts
    ''' the later panels and fits the control to the total height.
    ''' </summary>
    Private Sub drawbar(ByVal index As Integer)
        If Reg.sound = True Then My.Computer.Audio.Play(My.Resources.S1, AudioPlayMode.Background)
        Dim pos As Point = pn(index).Location
        Dim Y As Integer = pos.Y
        Dim h As Integer = pn(index).Height
        Dim size As Size
        ' A panel counts as open only at exactly its pnheight value. Any other height is treated
        ' as collapsed.
        If h = pnheight(index) Then
            bar(index).Image = My.Resources.baropen
            Using g As Graphics = Graphics.FromImage(bar(index).Image)
                g.DrawString(namebar(index), fontbar, Brushes.White, 20, 3)
            End Using
            If Reg.animate = True Then
                ' Shrinks the panel in 5-pixel steps. For example, with h = 250 it goes 250, 245,
                ' ... 25 and ends exactly at the header height.
                For i As Integer = h To 25 Step -5
                    size = New Size(150, i)
                    pn(index).Size = size
                    Me.Update()
                Next
                If index < 2 Then Me.ScrollControlIntoView(Pn1)
                ' Each later panel slides up by h - 25 in total. Collapsing User (250) moves
                ' Others up 225 pixels.
                For i As Integer = index + 1 To 2
                    pos = pn(i).Location
                    Dim Y1 As Integer = pos.Y
                    For j As Integer = 25 To h Step 5
                        pos = New Point(0, Y1 - (j - 25))
                        pn(i).Location = pos
                        Me.Update()
                    Next
                Next
            Else
                size = New Size(150, 25)
                pn(index).Size = size
                For i As Integer = index + 1 To 2
                    pos = pn(i).Location
                    Dim Y1 As Integer = pos.Y
                    ' Moves each later panel up at once by the height just removed, with no
                    ' animation.
                    pos = New Point(0, Y1 - (h - 25))
                    pn(i).Location = pos
                Next
            End If
        Else
            bar(index).Image = My.Resources.barclose
            Using g As Graphics = Graphics.FromImage(bar(index).Image)
                g.DrawString(namebar(index), fontbar, Brushes.White, 20, 3)
            End Using
            ' Enlarges the control before expanding so the moving panels stay visible. The final
            ' size is set again at the end.
            Me.Size = New Size(170, 350)
            Me.Update()
            If Reg.animate = True Then
                Dim gh As Integer = pnheight(index)
                ' Moves the later panels down, starting from the bottom one, by the amount the
                ' panel is about to grow.
                For i As Integer = 2 To index + 1 Step -1
                    pos = pn(i).Location
                    Dim y1 As Integer = pos.Y
                    For j As Integer = 25 To gh Step 5
                        pos = New Point(0, y1 + j - 25)
                        pn(i).Location = pos
                        Me.Update()
                    Next
                Next
                For i As Integer = 25 To gh Step 5
                    size = New Size(150, i)
                    pn(index).Size = size
                    Me.Update()
                    Threading.Thread.Sleep(4)
                Next
            Else
                Dim gh As Integer = pnheight(index)
                For i As Integer = 2 To index + 1 Step -1
                    pos = pn(i).Location
                    Dim y1 As Integer = pos.Y
                    pos = New Point(0, y1 + gh - 25)
                    pn(i).Location = pos
                Next
                size = New Size(150, gh)
                pn(index).Size = size
            End If
            ' Scrolls so the expanded panel is visible.
            Me.ScrollControlIntoView(pn(index))
        End If
        ' Adds the three heights plus 10-pixel gaps, capped at 350. For example, with User
        ' collapsed: 160+10+25+10+130+10 = 345.
        Dim Lp As Integer = Pn1.Height + 10 + Pn2.Height + 10 + Pn3.Height + 10
        If Lp > 350 Then
            Me.Size = New Size(170, 350)
        Else
            Me.Size = New Size(170, Lp)
        End If
    End Sub

    Private Sub PB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB1.Click
        drawbar(0)
    End Sub
    Private Sub PB2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB2.Click
        drawbar(1)
    End Sub
    Private Sub PB3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PB3.Click
        drawbar(2)
    End Sub

    Private Sub PanelLeftMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the arrays in index order 0 to 2, matching namebar and pnheight.
        pn = {Pn1, Pn2, Pn3}.Clone
        bar = {PB1, PB2, PB3}.Clone
        For i As Integer = 0 To 2
            bar(i).Image = My.Resources.baropen
            Using g As Graphics = Graphics.FromImage(bar(i).Image)
                g.DrawString(namebar(i), fontbar, Brushes.White, 20, 3)
            End Using
        Next

        Dim lstbutton() As Button = {butsystem, butmemory, butstartupshutdown, buthardware, butlungtung, butcontextmenu, buttaskbarstartmenu, butdekstopicon, butlogon, butinformation, butsecurity, butpoptimizewizard, bututilities, butoption}
        ' Lines up with lstbutton by index. Button i gets lstform(i) as its PN and MD.labels1(i)
        ' as its text.
        Dim lstform() = {Main.psystem, Main.pmemory, Main.pStartupShutdown, Main.pHardware, Main.plungtung, Main.pContextMenu, Main.ptaskbarstartmenu, Main.pdesktop, Main.plogon, Main.pInformation, Main.pSecurity, Main.poptimizewizard, Main.pUtilities, Main.pOption}
        For i As Integer = 0 To lstbutton.Length - 1
            lstbutton(i).PN = lstform(i)
            lstbutton(i).text = MD.labels1(i)
        Next

        ' Buttons 0–3 go in Pn1, 4–10 in Pn2 and 11–13 in Pn3. They are stacked at x = 10 and y =
        ' 35 + 30·i, below the 25-pixel header.
        For i As Integer = 0 To 3
            lstbutton(i).Location = New Point(10, i * 30 + 35)
            Pn1.Controls.Add(lstbutton(i))
        Next
        For i As Integer = 0 To 6
            lstbutton(i + 4).Location = New Point(10, i * 30 + 35)
            Pn2.Controls.Add(lstbutton(i + 4))
        Next
        For i As Integer = 0 To 2
            lstbutton(i + 11).Location = New Point(10, i * 30 + 35)
            Pn3.Controls.Add(lstbutton(i + 11))
        Next

    End Sub
End Class
End Namespace
