' Connects the panel's controls to the settings exposed by Reg. detect copies each stored value
' into its textbox, numeric box, checkbox, combo box or radio buttons, and the click and check
' handlers write edited values back. Writes go through one shared button handler and one shared
' checkbox handler, which both pick the setting by the sender's Name. Both show exc for security
' or access failures and pass any other exception to reportbug. Checkbox writes are skipped while
' Loading is True. The remaining handlers run regsvr32, sfc or a control panel applet through
' Shell, open other dialogs, fill textboxes from the shared OFD and FBD pickers, and show balloon
' tips from str through Main.NI on right-click.
#Region "Imports"

Imports Microsoft.Win32

#End Region

Namespace WellaLor
Partial Public Class PanelLungtung
   Inherits System.Windows.Forms.UserControl
   
   ' Trying to detect and load the value of all the settings
   Sub detect() 
      ' currentsetting is bumped to the next number before each read. If a Reg read or a control
      ' assignment throws, currentsetting still holds the number of the step that failed, from 1
      ' through 35.
      currentsetting = 1
      TBwpd.Text = Reg.wpd
      currentsetting = 2
      TBbbs.Text = Reg.bbs
      currentsetting = 3
      TBwmptitle.Text = Reg.wmptitle
      currentsetting = 4
      TBietitle.Text = Reg.ietitle
      currentsetting = 5
      ' NumericUpDown.Value throws ArgumentOutOfRangeException when the stored number lies outside
      ' the control's Minimum/Maximum, so an unexpected registry value stops detect at step 5 or
      ' 6.
      NUDts.Value = Reg.ts
      currentsetting = 6
      NUDtq.Value = Reg.tq
      currentsetting = 7
      CBdtc.Checked = Reg.dtc
      currentsetting = 8
      CBcmdfs.Checked = Reg.cmdfs
      currentsetting = 9
      ' The value goes into Text rather than Value, matching the save path, which reads Text and
      ' treats an empty box as "0".
      NUDbmrus.Text = Reg.bmrus
      currentsetting = 10
      CBawr.Checked = Reg.awr
      currentsetting = 11
      CBnpb.Checked = Reg.npb
      currentsetting = 12
      CBnfmru.Checked = Reg.nfmru
      currentsetting = 13
      ' SelectedIndex throws for values below -1 or at or past the item count, so the stored
      ' number must fit the combo box's item list.
      CbBsdlf.SelectedIndex = Reg.sdlf
      currentsetting = 14
      CBbeep.Checked = Reg.beep
      currentsetting = 15
      CBac.Checked = Reg.ac
      currentsetting = 16
      CBsgb.Checked = Reg.sgb
      currentsetting = 17
      CBnrs.Checked = Reg.nrs
      currentsetting = 18
      CBnldsc.Checked = Reg.nldsc
      currentsetting = 19
      TBtemp.Text = Reg.temp
      currentsetting = 20
      TBtmp.Text = Reg.tmp
      currentsetting = 21
      TBtempuser.Text = Reg.tempuser
      currentsetting = 22
      TBtmpuser.Text = Reg.tmpuser
      currentsetting = 23
      TBpfd.Text = Reg.pfd
      currentsetting = 24
      TBcmd.Text = Reg.cmd
      currentsetting = 25
      TBshell.Text = Reg.windowshell
      currentsetting = 26
      TBuihost.Text = Reg.uihost
      currentsetting = 27
      TBginadll.Text = Reg.GinaDLL
      currentsetting = 28
      TBlsass.Text = Reg.lsass
      currentsetting = 29
      TBsp.Text = Reg.sp
      currentsetting = 30
      CBsfcd.Checked = Reg.sfcd
      currentsetting = 31
      ' SFCScan
      Select Case Reg.SFCScan
         Case 1
            CBSFCScan.Checked = True
            RBSFCScan1.Checked = True
         Case 2
            CBSFCScan.Checked = True
            RBSFCScan2.Checked = True
         Case 0
            CBSFCScan.Checked = False
      End Select
      currentsetting = 32
      CBsfcsp.Checked = Reg.sfcsp
      currentsetting = 33
      TBdllcd.Text = Reg.dllcd
      currentsetting = 34
      ' SFCQuota
      If Reg.SfcQuota = -1 Then
         RBsfcq2.Checked = True
      Else
         RBsfcq1.Checked = True
         NUDSFCq.Text = Reg.SfcQuota
         End If
      currentsetting = 35
      CBallpath.Checked = Reg.allpath
   End Sub

   ' This sub is executed when somehting is clicked on the PanelLungtung
   Public Sub ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles Butietitle.Click, Butwmptitle.Click, Butbbs.Click, _
         Butwpd.Click, Buttb.Click, Butbmrus.Click, Butsdlf.Click, Butlsassok.Click, Butshellok.Click, Butexaok.Click, _
         Butuihostok.Click, Butspok.Click, Butsfcq.Click, Butdllcd.Click, ButSFCScan.Click, Buttempok.Click, Butdwc.Click, _
         Buthwc.Click, Butpgfok.Click
      Try
         ' The case is chosen by late binding on sender.name, so renaming a button in the designer
         ' makes its case silently stop matching, with no error raised.
         Select Case sender.name
            Case "Buttb"
               ' One click saves both numeric values together.
               Reg.ts = NUDts.Value
               Reg.tq = NUDtq.Value
            Case "Butbmrus"
               ' An empty box would make CInt throw, so it is first reset to "0". That stores 0
               ' and also shows 0 in the box.
               If NUDbmrus.Text = "" Then NUDbmrus.Text = "0"
               Reg.bmrus = CInt(NUDbmrus.Text)
            Case "Butwpd"
               Reg.wpd = TBwpd.Text
            Case "Butbbs"
               Reg.bbs = TBbbs.Text
            Case "Butsdlf"
               Reg.sdlf = CbBsdlf.SelectedIndex
            Case "Butwmptitle"
               Reg.wmptitle = TBwmptitle.Text
            Case "Butietitle"
               Reg.ietitle = TBietitle.Text
            Case "Butshellok"
               Reg.windowshell = TBshell.Text
            Case "Butuihostok"
               Reg.uihost = TBuihost.Text
            Case "Butexaok"
               Reg.GinaDLL = TBginadll.Text
            Case "Butlsassok"
               Reg.lsass = TBlsass.Text
            Case "Butspok"
               Reg.sp = TBsp.Text
            Case "Butsfcq"
               ' As with bmrus, empty text becomes "0" so the implicit string-to-number conversion
               ' on the next assignment does not throw.
               If NUDSFCq.Text = "" Then NUDSFCq.Text = 0
               If RBsfcq1.Checked = True Then
                  ' The radio pair decides the stored value: the first button saves the box's
                  ' number, the second saves -1 and ignores the box.
                  Reg.SfcQuota = NUDSFCq.Text
                  Else
                  Reg.SfcQuota = -1
                  End If
            Case "Butdllcd"
               Reg.dllcd = TBdllcd.Text
            Case "ButSFCScan"
               ' An unchecked CBSFCScan saves 0 whatever the radio buttons show. A checked one
               ' saves 1 or 2 depending on which radio is selected.
               If CBSFCScan.Checked = True Then
                  If RBSFCScan1.Checked = True Then
                     Reg.SFCScan = 1
                  Else
                     Reg.SFCScan = 2
                     End If
               Else
                  Reg.SFCScan = 0
                  End If
            Case "Buttempok"
               ' All four temp paths are saved by one click, even if only one textbox was edited.
               Reg.temp = TBtemp.Text
               Reg.tmp = TBtmp.Text
               Reg.tempuser = TBtempuser.Text
               Reg.tmpuser = TBtmpuser.Text
            Case "Butpgfok"
               Reg.pfd = TBpfd.Text
               Reg.cmd = TBcmd.Text
            Case "Butdwc"
               dwc()
            Case "Buthwc"
               hwc()
            End Select
      Catch exb As Exception
         ' The check compares simple type names as strings, so a derived exception with a
         ' different name falls to the else branch and is reported as a bug.
         If exb.GetType.Name = "SecurityException" Or _
            exb.GetType.Name = "UnauthorizedAccessException" Then
            MessageBox.Show(exc)
         Else
            ' The context passed to reportbug is the panel's Name and the sender's name joined by
            ' a comma, which identifies the button that failed.
            reportbug(Name & "," & sender.name, exb)
            MessageBox.Show(exb.Message)
            End If
         End Try
      End Sub
   
   ' This sub is executed when some checkbox in the PanelLungtung is being checked
   Public Sub CheckboxCheck(ByVal sender As Object, ByVal e As EventArgs) Handles CBnpb.CheckedChanged, CBawr.CheckedChanged, _
         CBcmdfs.CheckedChanged, CBsfcd.CheckedChanged, CBdtc.CheckedChanged, CBbeep.CheckedChanged, CBsfcsp.CheckedChanged, _
         CBac.CheckedChanged, CBsgb.CheckedChanged, CBnfmru.CheckedChanged, CBnrs.CheckedChanged, CBnldsc.CheckedChanged, _
         CBallpath.CheckedChanged
      ' Changes made while Loading is True never reach Reg. Only changes made after loading ends
      ' are written back.
      If Loading = False Then
         Try
            ' Each case writes the current checked state straight to the setting of the same name,
            ' so every toggle is saved at once with no separate save button.
            Select Case sender.name
               Case "CBdtc"
                  Reg.dtc = CBdtc.Checked
               Case "CBawr"
                  Reg.awr = CBawr.Checked
               Case "CBcmdfs"
                  Reg.cmdfs = CBcmdfs.Checked
               Case "CBbeep"
                  Reg.beep = CBbeep.Checked
               Case "CBsfcd"
                  Reg.sfcd = CBsfcd.Checked
               Case "CBnpb"
                  Reg.npb = CBnpb.Checked
               Case "CBsfcsp"
                  Reg.sfcsp = CBsfcsp.Checked
               Case "CBac"
                  Reg.ac = CBac.Checked
               Case "CBsgb"
                  Reg.sgb = CBsgb.Checked
               Case "CBnfmru"
                  Reg.nfmru = CBnfmru.Checked
               Case "CBnrs"
                  Reg.nrs = CBnrs.Checked
               Case "CBnldsc"
                  Reg.nldsc = CBnldsc.Checked
               Case "CBallpath"
                  Reg.allpath = CBallpath.Checked
               End Select
         Catch exb As Exception
            ' Error handling matches ButtonClick: security and access failures show exc, and
            ' everything else is reported and shown.
            If exb.GetType.Name = "SecurityException" Or _
               exb.GetType.Name = "UnauthorizedAccessException" Then
               MessageBox.Show(exc)
            Else
               reportbug(Name & "," & sender.name, exb)
               MessageBox.Show(exb.Message)
               End If
            End Try
         End If
      End Sub
   
   '--------------------------------------Shell functions---------------------------------------------
   Private Sub Butnoviewvideo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butnoviewvideo.Click
      ' regsvr32 /u unregisters the DLL, and /s suppresses its dialogs. Shell returns without
      ' waiting, so no result or failure of the command reaches this handler.
      Interaction.Shell("regsvr32 /u /s " & sysdir & "\shmedia.dll", AppWinStyle.Hide)
      End Sub
   
   Private Sub Butviewvideo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butviewvideo.Click
      ' The same command without /u registers the DLL again, reversing the button above.
      Interaction.Shell("regsvr32 /s " & sysdir & "\shmedia.dll", AppWinStyle.Hide)
      End Sub
   
   Private Sub Butnopictureviewer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butnopictureviewer.Click
      Interaction.Shell("regsvr32 /u /s " & sysdir & "\shimgvw.dll", AppWinStyle.Hide)
      End Sub
   
   Private Sub Butpictureviewer_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butpictureviewer.Click
      Interaction.Shell("regsvr32 /s " & sysdir & "\shimgvw.dll", AppWinStyle.Hide)
      End Sub
   
   Private Sub Butnozipfolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butnozipfolder.Click
      Interaction.Shell("regsvr32 /u /s " & sysdir & "\zipfldr.dll", AppWinStyle.Hide)
      End Sub
   
   Private Sub Butzipfolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butzipfolder.Click
      Interaction.Shell("regsvr32 /s " & sysdir & "\zipfldr.dll", AppWinStyle.Hide)
      End Sub
   
   Private Sub Butpb_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butpb.Click
      ' PlaceBar is shown modally, so this panel waits until that dialog closes.
      PlaceBar.ShowDialog()
      End Sub
   
   Private Sub Lbnoviewvideo_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbnoviewvideo.MouseDown
      ' Only a right-click shows help. The tray icon's balloon displays str(0) with a 20000 ms
      ' timeout.
      If e.Button = MouseButtons.Right Then
         Main.NI.BalloonTipText = str(0)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   Private Sub Lbnozipfolder_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbnozipfolder.MouseDown
      If e.Button = MouseButtons.Right Then
         Main.NI.BalloonTipText = str(1)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   Private Sub LLbautorun_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LLbautorun.LinkClicked
      AutoPlay.ShowDialog()
      End Sub
   
   Private Sub LLbshellfolder_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LLbshellfolder.LinkClicked
      ShellFolder.ShowDialog()
      End Sub
   
   Private Sub Lbshell_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbshell.MouseDown
      If e.Button = MouseButtons.Right Then
         Main.NI.BalloonTipText = str(2)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   ''' <summary>
   ''' This handler is attached to Lbginadll and shows str(4). The str indexes are not in control
   ''' order, since Lbuihost uses str(3).
   ''' </summary>
   Private Sub Lbmsgina_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbginadll.MouseDown
      If e.Button = MouseButtons.Right Then
         Main.NI.BalloonTipText = str(4)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   Private Sub LLbvirtualdrive_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LLbvirtualdrive.LinkClicked
      VirtualDrive.ShowDialog()
      End Sub
   
   Private Sub Lbuihost_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbuihost.MouseDown
      If e.Button = MouseButtons.Right Then
         Main.NI.BalloonTipText = str(3)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   Private Sub Butdllcdopen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butdllcdopen.Click
      ' Process.Start is called only when the folder exists, so a missing or empty dllcd path does
      ' nothing.
      If My.Computer.FileSystem.DirectoryExists(Reg.dllcd) Then _
         Process.Start(Reg.dllcd)
      End Sub
   
   Private Sub Butwcs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butwcs.Click
      ' This opens the appwiz.cpl applet through rundll32 in a normal focused window.
      Interaction.Shell("rundll32.exe shell32.dll,Control_RunDLL appwiz.cpl,,2", AppWinStyle.NormalFocus)
      End Sub
   
   Private Sub CBallpath_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles CBallpath.MouseDown
      If e.Button = MouseButtons.Right Then
         ' CBallpath and Lbwrc both show str(7). Right-clicking the checkbox shows this tip and
         ' does not change the setting, because CheckboxCheck only reacts to CheckedChanged.
         Main.NI.BalloonTipText = str(7)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   Private Sub Lbwrc_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Lbwrc.MouseDown
      If e.Button = MouseButtons.Right Then
         Main.NI.BalloonTipText = str(7)
         Main.NI.ShowBalloonTip(20000)
         End If
      End Sub
   
   Private Sub CBSFCScan_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBSFCScan.CheckedChanged
      ' This handler has no Loading guard, so it also runs when detect sets CBSFCScan and keeps
      ' the radio buttons enabled only while the checkbox is ticked.
      RBSFCScan1.Enabled = CBSFCScan.Checked
      RBSFCScan2.Enabled = CBSFCScan.Checked
      End Sub
   
   Private Sub Butsfcscannow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LLbsfcscannow.LinkClicked
      ' sfc /scannow starts in its own window, and the handler returns without waiting for the
      ' scan to finish.
      Interaction.Shell("sfc /scannow", AppWinStyle.NormalFocus)
      End Sub
   
   Private Sub Butwpdsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butwpdsl.Click
      ' FBD is shared with Butspsl_Click and keeps its SelectedPath, so a later browse starts from
      ' whichever folder was picked last. Cancel leaves the textbox unchanged.
      If FBD.ShowDialog() <> DialogResult.Cancel Then TBwpd.Text = FBD.SelectedPath
      End Sub
   
   Private Sub Butbbssl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butbbssl.Click
      ' OFD is shared by several pickers, so each one sets its own Filter before showing. Here the
      ' label and the pattern are both "*.bmp".
      OFD.Filter = "*.bmp|*.bmp"
      If OFD.ShowDialog() <> DialogResult.Cancel Then TBbbs.Text = OFD.FileName
      End Sub
   
   Private Sub Butshellsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butshellsl.Click
      ' Setting the exe filter here keeps a filter left over from an earlier picker from applying.
      OFD.Filter = "*.exe|*.exe"
      If OFD.ShowDialog() <> DialogResult.Cancel Then TBshell.Text = OFD.FileName
      End Sub
   
   Private Sub Butuihostsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butuihostsl.Click
      OFD.Filter = "*.exe|*.exe"
      If OFD.ShowDialog() <> DialogResult.Cancel Then TBuihost.Text = OFD.FileName
      End Sub
   
   Private Sub Butmsginasl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butexsl.Click
      ' Only the textbox is filled. Nothing reaches Reg until Butexaok is clicked.
      OFD.Filter = "*.dll|*.dll"
      If OFD.ShowDialog() <> DialogResult.Cancel Then TBginadll.Text = OFD.FileName
      End Sub
   
   Private Sub Butlsasssl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butlsasssl.Click
      OFD.Filter = "*.exe|*.exe"
      If OFD.ShowDialog() <> DialogResult.Cancel Then TBlsass.Text = OFD.FileName
      End Sub
   
   Private Sub Butspsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butspsl.Click
      ' The chosen folder goes only into TBsp and is saved when Butspok is clicked.
      If FBD.ShowDialog() <> DialogResult.Cancel Then TBsp.Text = FBD.SelectedPath
      End Sub
   
#Region " Designer "
   
#End Region
   
End Class
End Namespace
