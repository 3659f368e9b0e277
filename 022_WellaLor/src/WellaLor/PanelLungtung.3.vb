Namespace WellaLor
Partial Public Class PanelLungtung
    ''' <summary>
    ''' The tab buttons of the four pages, as the other panels place theirs.
    ''' </summary>
    Private Sub PanelLungtung_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        but1.PN = Pnlt1 : but1.text = "1" : but1.Location = New Point(5, 10)
        but2.PN = Pnlt2 : but2.text = "2" : but2.Location = New Point(130, 10)
        but3.PN = Pnlt3 : but3.text = "3" : but3.Location = New Point(255, 10)
        but4.PN = Pnsfc : but4.text = "WFP" : but4.Location = New Point(380, 10)
        Controls.Add(but1) : Controls.Add(but2) : Controls.Add(but3) : Controls.Add(but4)
    End Sub

    ''' <summary>
    ''' Each browse button fills the folder box beside it.
    ''' </summary>
    Private Sub BrowseFolder(ByVal sender As Object, ByVal e As EventArgs) Handles Butdllcdsl.Click, Buttempsl.Click, Buttmpsl.Click, _
            Buttempuser.Click, Buttmpuser.Click, Butpfd.Click, Butcmd.Click, Buti386.Click
        Dim tb As TextBox
        Select Case sender.name
            Case "Butdllcdsl" : tb = TBdllcd
            Case "Buttempsl" : tb = TBtemp
            Case "Buttmpsl" : tb = TBtmp
            Case "Buttempuser" : tb = TBtempuser
            Case "Buttmpuser" : tb = TBtmpuser
            Case "Butpfd" : tb = TBpfd
            Case "Butcmd" : tb = TBcmd
            Case Else : tb = TBi386
        End Select
        If FBD.ShowDialog() <> DialogResult.Cancel Then tb.Text = FBD.SelectedPath
    End Sub

    ''' <summary>
    ''' Puts the Windows defaults back in the TEMP and TMP boxes; Buttempok saves them.
    ''' </summary>
    Private Sub Buttemprt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Buttemprt.Click
        TBtemp.Text = "%SystemRoot%\TEMP"
        TBtmp.Text = "%SystemRoot%\TEMP"
        TBtempuser.Text = "%USERPROFILE%\Local Settings\Temp"
        TBtmpuser.Text = "%USERPROFILE%\Local Settings\Temp"
    End Sub

    ''' <summary>
    ''' Installs the Recovery Console from the i386 folder of the Windows CD.
    ''' </summary>
    Private Sub Butrecoveryconsole_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butrecoveryconsole.Click
        If IO.File.Exists(TBi386.Text & "\winnt32.exe") Then
            Process.Start(TBi386.Text & "\winnt32.exe", "/cmdcons")
        Else
            MessageBox.Show(str(6))
        End If
    End Sub

    ''' <summary>
    ''' Windows File Protection honours SFCDisable -99 (CBsfcd) only once sfc_os.dll is patched:
    ''' two bytes of version 5.1.2600.2180 (XP SP2, MCE SP2) become NOPs. The original is kept as
    ''' sfc_os_RTbak.dll for Butsfcrestore.
    ''' </summary>
    Private Sub Butsfcpatch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butsfcpatch.Click
        If MessageBox.Show(sfcs(0), "", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = DialogResult.No Then Exit Sub
        Dim dll As String = sysdir & "\sfc_os.dll", data As Byte() = IO.File.ReadAllBytes(dll)
        If FileVersionInfo.GetVersionInfo(dll).FileVersion.StartsWith("5.1.2600.2180") AndAlso data.Length > &HE2B9 Then
            If data(&HE2B8) = &H90 AndAlso data(&HE2B9) = &H90 Then
                If MessageBox.Show(sfcs(1), "", MessageBoxButtons.YesNo) = DialogResult.No Then Exit Sub
            ElseIf data(&HE2B8) <> &H8B OrElse data(&HE2B9) <> &HC6 Then
                MessageBox.Show(sfcs(3)) : Exit Sub
            End If
            If Not IO.File.Exists(sysdir & "\sfc_os_RTbak.dll") Then IO.File.Copy(dll, sysdir & "\sfc_os_RTbak.dll")
            data(&HE2B8) = &H90 : data(&HE2B9) = &H90
            IO.File.WriteAllBytes(dll, data)
            MessageBox.Show(sfcs(2))
        Else
            MessageBox.Show(sfcs(3))
        End If
    End Sub

    Private Sub Butsfcrestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butsfcrestore.Click
        If IO.File.Exists(sysdir & "\sfc_os_RTbak.dll") Then
            IO.File.Copy(sysdir & "\sfc_os_RTbak.dll", sysdir & "\sfc_os.dll", True)
            MessageBox.Show(sfcs(2))
        Else
            MessageBox.Show(sfcs(4))
        End If
    End Sub

    ''' <summary>
    ''' Windows Components Setup lists only the components whose sysoc.inf line lacks "hide": dwc
    ''' takes it out (the file is kept first as sysoc_RTbak.inf), hwc puts that copy back.
    ''' </summary>
    Sub dwc()
        Dim inf As String = windir & "\inf\sysoc.inf"
        If Not IO.File.Exists(windir & "\inf\sysoc_RTbak.inf") Then IO.File.Copy(inf, windir & "\inf\sysoc_RTbak.inf")
        IO.File.WriteAllText(inf, System.Text.RegularExpressions.Regex.Replace(IO.File.ReadAllText(inf, System.Text.Encoding.Default), ",hide,", ",,", System.Text.RegularExpressions.RegexOptions.IgnoreCase), System.Text.Encoding.Default)
    End Sub
    Sub hwc()
        If IO.File.Exists(windir & "\inf\sysoc_RTbak.inf") Then IO.File.Copy(windir & "\inf\sysoc_RTbak.inf", windir & "\inf\sysoc.inf", True)
    End Sub

    Public Sub loadlanguage()
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[LUNG TUNG]"
        readlanguage.ReadLine()
        For Each o As Object In {Lbwpd, Lbbbs, Lbwmptitle, Lbietitle, Lbtb, Lbbmrus, Lbsdlf, CBdtc, CBcmdfs, CBawr, CBnpb, CBnfmru, CBbeep, CBac, CBsgb, CBnrs, CBnldsc, _
                                 Lbnoviewvideo, Lbnopictureviewer, Lbnozipfolder, LLbautorun, LLbshellfolder, LLbvirtualdrive, Lbwc, Lbwrc, CBallpath, _
                                 Lbshell, Lbuihost, Lbginadll, Lblsass, GBtemp, Label1, GBwfp, CBsfcd, CBSFCScan, RBSFCScan1, RBSFCScan2, CBsfcsp, Lbdllcd, _
                                 LbSFCq, RBsfcq2, LLbsfcscannow, Lbpatch, Butsfcpatch, Butsfcrestore, TBhelp, Lbsp}
            o.text = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        For i As Integer = 0 To str.Length - 1
            str(i) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        For i As Integer = 0 To sfcs.Length - 1
            sfcs(i) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        addpic(LLbautorun.Text)
        addpic(LLbshellfolder.Text)
        addpic(LLbvirtualdrive.Text)
        addpic(LLbsfcscannow.Text)
    End Sub
End Class
End Namespace
