' Moves memory-timing settings between shared variables and the panel's controls. detect copies
' the stored values into the controls, and Apply writes one group back when its button is clicked.
' The combo-box handlers fill preset numbers into the text boxes and lock them, or unlock them for
' custom input. Picking an Intel or AMD CPU also selects its matching entry in CbBsldc.
' loadlanguage must read the language file's lines in the exact order the controls are listed.
Namespace WellaLor
Public Class PanelMemory
    Public Sub detect()
        ' currentsetting records which step is running, so after an exception its value shows the
        ' last assignment begun.
        currentsetting = 1
        CbBsldc.SelectedIndex = Array.IndexOf(sldcs, sldc)
        currentsetting = 2
        ' An empty cpuname selects the manual option; a name found in neither list leaves every
        ' radio button unchanged.
        If cpuname = "" Then
            RBsldcmn.Checked = True
        ElseIf CbBintel.Items.Contains(cpuname) Then
            CbBintel.Text = cpuname
            RBintel.Checked = True
        ElseIf CbBamd.Items.Contains(cpuname) Then
            CbBamd.Text = cpuname
            RBamd.Checked = True
        End If
        currentsetting = 3
        TBipll.Text = ipll
        currentsetting = 4
        CbBipll.SelectedIndex = ipllint
        currentsetting = 5
        TBcdcs.Text = cdcs
        currentsetting = 6
        CbBcdcs.SelectedIndex = cdcsint
        currentsetting = 7
        TBcdp.Text = cdp
        currentsetting = 8
        CbBcdp.SelectedIndex = cdpint
        currentsetting = 9
        ' NumericUpDown rejects a value outside Minimum..Maximum, so an out-of-range pte is shown
        ' as Maximum.
        Try
            NUDpte.Value = pte
        Catch
            NUDpte.Value = NUDpte.Maximum
        End Try
    End Sub
    Public Sub Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butcdcs.Click, Butcdp.Click, Butipll.Click, Butpte.Click, Butsldc.Click
        Try
            ' Late-bound: the clicked button's Name decides which single setting is written back.
            Select Case sender.name
                Case "Butsldc"
                    sldc = sldcs(CbBsldc.SelectedIndex)
                    If RBintel.Checked Then
                        cpuname = CbBintel.Text
                    ElseIf RBamd.Checked Then
                        cpuname = CbBamd.Text
                    Else
                        cpuname = ""
                    End If
                Case "Butipll"
                    ipll = TBipll.Text
                Case "Butcdcs"
                    cdcs = TBcdcs.Text
                Case "Butcdp"
                    cdp = TBcdp.Text
                Case "Butpte"
                    pte = NUDpte.Value
            End Select
        Catch ex As Exception
            ' Access and security failures show the exc text only; any other error is reported
            ' with the form and button name, then its message is shown.
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then MessageBox.Show(exc) Else reportbug(Me.Name & "," & sender.name, ex) : MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub RBintel_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBintel.CheckedChanged
        CbBintel.Enabled = True
        CbBamd.Enabled = False
    End Sub
    Private Sub RBamd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBamd.CheckedChanged
        CbBamd.Enabled = True
        CbBintel.Enabled = False
    End Sub

    Private Sub RBsldcmn_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBsldcmn.CheckedChanged
        CbBintel.Enabled = False
        CbBamd.Enabled = False
    End Sub

    Private Sub CbBintel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBintel.SelectedIndexChanged
        ' Maps the CPU's position to its entry value and then finds that value in sldcs; a value
        ' not in sldcs gives -1, which clears the selection.
        CbBsldc.SelectedIndex = Array.IndexOf(sldcs, intsldcintel(CbBintel.SelectedIndex))
    End Sub

    Private Sub CbBamd_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBamd.SelectedIndexChanged
        CbBsldc.SelectedIndex = Array.IndexOf(sldcs, intsldcamd(CbBamd.SelectedIndex))
    End Sub
    Private Sub CbBipll_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbBipll.SelectedIndexChanged
        Select Case CbBipll.SelectedIndex
            Case 0
                ' Entries 1 to 4 double from 32768: 32768, 65536, 131072, 262144. Entry 5 is
                ' 393216, and entry 6 unlocks the box for a custom value.
                TBipll.Text = 0
                TBipll.ReadOnly = True
            Case 1, 2, 3, 4
                TBipll.Text = 32768 * 2 ^ (CbBipll.SelectedIndex - 1)
                TBipll.ReadOnly = True
            Case 5
                TBipll.Text = 393216
                TBipll.ReadOnly = True
            Case 6
                TBipll.ReadOnly = False
        End Select
    End Sub

    Private Sub TBipll_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBipll.KeyPress
        If TBipll.ReadOnly = False Then
            ' Only digits and backspace get through while editable; setting KeyChar to Nothing
            ' suppresses the key.
            If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack Then
                e.KeyChar = Nothing
            End If
        End If
    End Sub

    Private Sub CbBcdcs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBcdcs.SelectedIndexChanged
        If CbBcdcs.SelectedIndex >= 0 And CbBcdcs.SelectedIndex <= 3 Then
            ' Entries 0 to 3 give 619, 1238, 2476, 4952; entry 4 unlocks custom input.
            TBcdcs.Text = 619 * 2 ^ CbBcdcs.SelectedIndex
            TBcdcs.ReadOnly = True
        ElseIf CbBcdcs.SelectedIndex = 4 Then
            TBcdcs.ReadOnly = False
        End If
    End Sub

    Private Sub TBcdcs_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBcdcs.KeyPress
        If TBcdcs.ReadOnly = False Then
            If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack Then
                e.KeyChar = Nothing
            End If
        End If
    End Sub

    Private Sub CbBcdp_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBcdp.SelectedIndexChanged
        ' Entries below 10 come from the cdpints table; entry 10 is the custom one.
        If CbBcdp.SelectedIndex < 10 Then
            TBcdp.Text = cdpints(CbBcdp.SelectedIndex)
            TBcdp.ReadOnly = True
        Else
            TBcdp.ReadOnly = False
        End If
    End Sub

    Private Sub TBcdp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBcdp.KeyPress
        If TBcdp.ReadOnly = False Then
            If (e.KeyChar < "0" Or e.KeyChar > "9") And e.KeyChar <> vbBack Then
                e.KeyChar = Nothing
            End If
        End If
    End Sub
    Public Sub loadlanguage()
        ' Skips to the [MEMORY] header; if it never appears, ReadLine returns Nothing and ToUpper
        ' throws.
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[MEMORY]"
        readlanguage.ReadLine()
        ' Each control takes the next line in this order, so the file's lines must match the list.
        For Each obj In {GBsldc, Lbsldc, RBintel, RBamd, RBsldcmn, GBipll, Lbipll, GBcd, Lbcd, Lbcdcs, Lbcdp, Lb1, Lb2, GBpte, Lbpte}
            obj.text = readlanguage.ReadLine.Replace("{ENTER}", vbNewLine)
        Next
        CbBipll.Items.Clear()
        ' One line holds every item, separated by {ENTER}.
        CbBipll.Items.AddRange(readlanguage.ReadLine.Replace("{ENTER}", vbCr).Split(vbCr))
        CbBcdcs.Items.Clear()
        CbBcdcs.Items.AddRange(readlanguage.ReadLine.Replace("{ENTER}", vbCr).Split(vbCr))
        ' Only the custom entry is translated; the preset entries keep their text.
        CbBcdp.Items(10) = readlanguage.ReadLine
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on user picks, so changes made in code by the CPU
    ''' handlers don't switch the panel to manual.
    ''' </summary>
    Private Sub CbBsldc_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBsldc.SelectionChangeCommitted
        RBsldcmn.Checked = True
    End Sub
End Class
End Namespace
