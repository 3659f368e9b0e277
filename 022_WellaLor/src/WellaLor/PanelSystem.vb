' Shows and changes a group of system settings through checkboxes and two combo-box/button pairs,
' and loads the panel's captions from a language file. detect copies the shared setting values
' into the controls, Apply writes a control's value back into the matching setting, and the
' prefetch buttons delete, recreate or open the Windows Prefetch folder.
Namespace WellaLor
Public Class PanelSystem
    ''' <summary>
    ''' Default balloon text for the CBaed right-click tip; loadlanguage replaces it.
    ''' </summary>
    Dim aedebugtip As String = "Mỗi khi có chương trình bị lỗi , Dr.Watson tự động ghi lại lỗi đó , tất nhiên nó cũng đòi hỏi bộ nhớ và CPU , việc này có thể làm tăng thời gian chờ để tắt chương trình bị lỗi đó"

    ''' <summary>
    ''' Sets currentsetting to a number from 1 to 15 before each step, so if a read throws, it still
    ''' holds the number of the step that failed.
    ''' </summary>
    Sub detect()
        currentsetting = 1
        CBdpe.Checked = dpe
        currentsetting = 2
        CBlsc.Checked = lsc
        currentsetting = 3
        CBbof.Checked = bof
        currentsetting = 4
        CBaud.Checked = aud
        currentsetting = 5
        CBar.Checked = ar
        currentsetting = 6
        CBcrash.Checked = crash
        currentsetting = 7
        CBars.Checked = ars
        currentsetting = 8
        CBaet.Checked = aet
        currentsetting = 9
        CBaed.Checked = aed
        currentsetting = 10
        CBeal.Checked = eal
        currentsetting = 11
        CBdlau.Checked = dlau
        currentsetting = 12
        CBd83nc.Checked = d83nc
        currentsetting = 13
        CBudma.Checked = udma
        currentsetting = 14
        CbBep.SelectedIndex = ep
        currentsetting = 15
        ' mft is 1-based and the list is 0-based, so mft 1 selects index 0.
        CbBmft.SelectedIndex = mft - 1
    End Sub

    ''' <summary>
    ''' Shared handler that finds the setting to update by the late-bound control name of sender.
    ''' </summary>
    Sub Apply(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBudma.CheckedChanged, CBlsc.CheckedChanged, CBeal.CheckedChanged, CBdpe.CheckedChanged, CBdlau.CheckedChanged, CBd83nc.CheckedChanged, CBcrash.CheckedChanged, CBbof.CheckedChanged, CBaud.CheckedChanged, CBaet.CheckedChanged, CBaed.CheckedChanged, CBar.CheckedChanged, CBars.CheckedChanged, Butmft.Click, Butep.Click
        ' While Loading is True, Checked changes made from code, such as those in detect, are not
        ' written back.
        If Loading = True Then Exit Sub

        Try
            Select Case sender.name
                Case "CBdpe"
                    dpe = sender.Checked
                Case "CBlsc"
                    lsc = sender.Checked
                Case "CBbof"
                    bof = sender.Checked
                Case "CBaud"
                    aud = sender.Checked
                Case "CBar"
                    ar = sender.Checked
                Case "CBcrash"
                    crash = sender.Checked
                Case "CBars"
                    ars = sender.Checked
                Case "CBaet"
                    aet = sender.Checked
                Case "CBaed"
                    aed = sender.Checked
                Case "CBeal"
                    eal = sender.Checked
                Case "CBdlau"
                    dlau = sender.Checked
                Case "CBd83nc"
                    d83nc = sender.Checked
                Case "CBudma"
                    udma = sender.Checked
                Case "Butep"
                    ep = CbBep.SelectedIndex
                Case "Butmft"
                    ' Inverse of detect: index 0 is stored as "1".
                    mft = (CbBmft.SelectedIndex + 1).ToString

            End Select
        Catch ex As Exception
            ' Access errors only show the exc message; any other error is reported with the form
            ' and control names before its message is shown.
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try

    End Sub

    Private Sub Butdelprefetch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butdelprefetch.Click
        ' Deletion errors are ignored, but CreateDirectory sits outside the Try, so a failure
        ' there reaches the caller.
        Try
            My.Computer.FileSystem.DeleteDirectory(windir & "\Prefetch", Microsoft.VisualBasic.FileIO.DeleteDirectoryOption.DeleteAllContents)
        Catch
        End Try
        My.Computer.FileSystem.CreateDirectory(windir & "\Prefetch")
    End Sub

    Private Sub Butopenprefetch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butopenprefetch.Click
        Process.Start(windir & "\prefetch")
    End Sub

    Private Sub CBaed_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CBaed.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            My.Forms.Main.NI.BalloonTipText = aedebugtip
            ' 20000 is the balloon timeout in milliseconds.
            My.Forms.Main.NI.ShowBalloonTip(20000)
        End If

    End Sub

    Sub loadlanguage()
        ' Skips lines until the "[SYSTEM]" header, with any letter case.
        Do
        Loop Until readlanguage.ReadLine().ToUpper = "[SYSTEM]"

        'cho panel

        readlanguage.ReadLine()
        ' After the one skipped line, each of these 15 controls takes the next line in this order,
        ' with {ENTER} turned into a line break.
        For Each i As Object In {CBdpe, CBlsc, CBbof, CBaud, CBar, CBcrash, CBars, CBaet, CBaed, CBeal, CBdlau, CBd83nc, CBudma, Lbep, Lbmft}
            i.text = readlanguage.ReadLine.Replace("{ENTER}", Chr(13) & Chr(10))
        Next

        'cb
        CbBep.Items.Clear()
        CbBmft.Items.Clear()
        ' Each of these two lines holds one list, and {ENTER} separates the items, so "A{ENTER}B"
        ' gives the items A and B.
        CbBep.Items.AddRange(readlanguage.ReadLine.Replace("{ENTER}", Chr(13)).Split(Chr(13)))
        CbBmft.Items.AddRange(readlanguage.ReadLine.Replace("{ENTER}", Chr(13)).Split(Chr(13)))

        'tip

        aedebugtip = (readlanguage.ReadLine.Replace("{ENTER}", Chr(13) & Chr(10)))

    End Sub
End Class
End Namespace
