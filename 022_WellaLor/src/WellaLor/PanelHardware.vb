' A hardware settings panel that mirrors a set of shared values in its checkboxes and text boxes
' and writes checkbox changes back to those values. detect copies the values into the controls,
' and Apply is the single CheckedChanged handler that copies them back. Two collapsible group
' boxes are toggled by their link labels so that expanding one collapses the other. loadlanguage
' reads the control captions from the shared readlanguage reader, starting at its [HARDWARE]
' section.
Namespace WellaLor
Partial Public Class PanelHardware
    Inherits System.Windows.Forms.UserControl
    Public Sub detect()
        ' currentsetting is raised before each assignment, running from 1 to 20 in this order, so
        ' its value always shows the last step reached.
        currentsetting = 1
        TBagp.Text = agp
        currentsetting = 2
        CBnvidiaoc.Checked = nvidiaoc

        currentsetting = 3
        CBfxoc.Checked = fxoc

        currentsetting = 4
        TBdxv.Text = dxv

        currentsetting = 5
        CBdxdmmx.Checked = dxdmmx

        currentsetting = 6
        CBdxdagp.Checked = dxdagp

        currentsetting = 7
        CBdxdws.Checked = dxdws

        currentsetting = 8
        CBdxdi.Checked = dxdi

        currentsetting = 9
        CBdxeps.Checked = dxeps

        currentsetting = 10
        CBdxsfr.Checked = dxsfr

        currentsetting = 11
        CBdxdnsl.Checked = dxdnsl


        currentsetting = 12
        CBdxfnsl.Checked = dxfnsl

        currentsetting = 13
        CBdxeo.Checked = dxeo

        currentsetting = 14
        CBdxddp2.Checked = dxddp2

        currentsetting = 15
        CBdxso.Checked = dxso


        currentsetting = 16
        CBeblba.Checked = eblba

        currentsetting = 17
        CBdtol.Checked = dtol

        currentsetting = 18
        CBcdar.Checked = cdar

        currentsetting = 19
        CBusbar.Checked = usbar

        currentsetting = 20
        CBncb.Checked = ncb
    End Sub
    ''' <summary>
    ''' The sender is late-bound and matched by control name, so each Case string must equal the
    ''' designer name exactly, and a name that matches no Case changes nothing. Nothing is written
    ''' while Loading is true. The two text boxes are not handled here.
    ''' </summary>
    Public Sub Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBnvidiaoc.CheckedChanged, CBfxoc.CheckedChanged, CBdxdmmx.CheckedChanged, CBdxdagp.CheckedChanged, CBdxddp2.CheckedChanged, CBdxdws.CheckedChanged, CBdxdi.CheckedChanged, CBdxeps.CheckedChanged, CBdxsfr.CheckedChanged, CBdxeo.CheckedChanged, CBdxfnsl.CheckedChanged, CBdxdnsl.CheckedChanged, CBdxso.CheckedChanged, CBeblba.CheckedChanged, CBdtol.CheckedChanged, CBcdar.CheckedChanged, CBusbar.CheckedChanged, CBncb.CheckedChanged
        If Not Loading Then
            Try
                Select Case sender.name
                    Case "CBnvidiaoc"
                        nvidiaoc = sender.Checked
                    Case "CBfxoc"
                        fxoc = sender.Checked
                    Case "CBdxdmmx"
                        dxdmmx = sender.Checked
                    Case "CBdxdagp"
                        dxdagp = sender.Checked
                    Case "CBdxdws"
                        dxdws = sender.Checked
                    Case "CBdxdi"
                        dxdi = sender.Checked
                    Case "CBdxeps"
                        dxeps = sender.Checked
                    Case "CBdxsfr"
                        dxsfr = sender.Checked
                    Case "CBdxeo"
                        dxeo = sender.Checked
                    Case "CBdxfnsl"
                        dxfnsl = sender.Checked
                    Case "CBdxdnsl"
                        dxdnsl = sender.Checked
                    Case "CBdxddp2"
                        dxddp2 = sender.Checked
                    Case "CBdxso"
                        dxso = sender.Checked
                    Case "CBeblba"
                        eblba = sender.Checked
                    Case "CBdtol"
                        dtol = sender.Checked
                    Case "CBcdar"
                        cdar = sender.Checked
                    Case "CBusbar"
                        usbar = sender.Checked
                    Case "CBncb"
                        ncb = sender.Checked
                End Select
            Catch ex As Exception
                ' Security and access errors show only the fixed message in exc. Any other error
                ' is passed to reportbug, tagged with the panel name and the checkbox name, and
                ' its message is shown.
                If ex.GetType().Name = "SecurityException" Or ex.GetType().Name = "UnauthorizedAccessException" Then
                    MessageBox.Show(exc)
                Else
                    reportbug(Me.Name & "," & sender.name, ex)
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub

    Private Sub Butdxdiag_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdxdiag.Click
        ' dxdiag.exe is started from the folder held in sysdir.
        Diagnostics.Process.Start(sysdir & "\dxdiag.exe")
    End Sub
    Private Sub LLb1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLb1.LinkClicked
        ' A height of 370 means GB1 is open, so it shrinks to a 20-pixel strip and GB2 moves up to
        ' y=30. Opening GB1 sets it to 370, places GB2 at 380 (a 10-pixel gap) and collapses GB2,
        ' so only one group stays open.
        If GB1.Size.Height = 370 Then
            GB1.Size = New Size(GB1.Width, 20)
            GB2.Location = New Point(0, 30)
        Else
            GB1.Size = New Size(GB1.Width, 370)
            GB2.Location = New Point(0, 380)
            GB2.Size = New Size(GB1.Width, 20)
        End If
    End Sub

    Private Sub LLb2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLb2.LinkClicked
        ' GB2 is open at 145. Closing it leaves GB1 untouched, while opening it collapses GB1 and
        ' moves GB2 up to y=30.
        If GB2.Size.Height = 145 Then
            GB2.Size = New Size(GB2.Width, 20)
        Else
            GB1.Size = New Size(GB2.Width, 20)
            GB2.Location = New Point(0, 30)
            GB2.Size = New Size(GB2.Width, 145)
        End If
    End Sub
    Public Sub loadlanguage()
        Dim a As Object
        ' Lines are skipped from wherever readlanguage currently stands until one reads
        ' [HARDWARE], compared case-insensitively.
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[HARDWARE]"
        ' The single line after the header is skipped.
        readlanguage.ReadLine()
        ' Each control takes the next line in this fixed order, so the section's lines must follow
        ' the same order. The {ENTER} token becomes a line break.
        For Each a In {LLb1, Lbvc, Lboc, CBnvidiaoc, CBfxoc, Lbdxv, CBdxdmmx, CBdxdagp, CBdxdws, CBdxdi, CBdxeps, CBdxsfr, CBdxeo, CBdxfnsl, CBdxdnsl, CBdxddp2, CBdxso, LLb2, CBeblba, CBdtol, CBcdar, CBusbar, CBncb}
            a.text = readlanguage.ReadLine.Replace("{ENTER}", vbCrLf)
        Next
        Dim i As Integer
        ' Each group box title becomes two spaces per character of its link label's text. For
        ' example, a 6-character label gives a 12-space title.
        GB1.Text = ""
        GB2.Text = ""
        For i = 1 To LLb1.Text.Length
            GB1.Text &= "  "
        Next
        For i = 1 To LLb2.Text.Length
            GB2.Text &= "  "
        Next
    End Sub
End Class
End Namespace
