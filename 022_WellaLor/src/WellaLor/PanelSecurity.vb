' Shows a panel of security and restriction switches in which each check box and drop-down mirrors
' a shared setting. detect copies the settings into the controls, and the CheckedChanged handler
' and the Apply buttons copy user changes back. loadlanguage reads localized lines in one fixed
' order, and besides this panel it fills texts on the Drive form and the restrictrun array. A
' Control Panel tab lists .cpl files from the system folder and from a registry list, and it
' stores each row's check state as the absence or presence of a value under the dontload key. A
' link clears several recently-used lists from the current user's registry.
Imports System.IO

Namespace WellaLor
Public Class PanelSecurity
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' Both entries are overwritten by language lines in loadlanguage, so these literals are shown
    ''' only until a language has been loaded.
    ''' </summary>
    Private str() As String = { _
                                "Windows bình thường lưu ~ thông tin về ~ ứng dụng , văn bản , tập tin mà người dùng đã mở , gọi là User Tracking", _
                                "Bằng cách dùng Proxy Server và thay đổi IP+Port của Proxy thành 1 giá trị không có thiệt ( 1.1.1.1:1111 , hoặc bạn tự đổi ) . Dùng CheckBox ở dưới để không cho người khác đổi lại Proxy" _
                             }
    ''' <summary>
    ''' The four buttons are created in code rather than in the designer. Load binds each one
    ''' through PN to one of the panels and places it, and loadlanguage sets the text of but3 and
    ''' but4 again.
    ''' </summary>
    Private but1 As New Button
    Private but2 As New Button
    Private but3 As New Button
    Private but4 As New Button
    ''' <summary>
    ''' Set to False while loadcp fills LVcp, because setting Checked on each new row raises
    ''' ItemChecked. Without this flag, loading the list would write every row back to the registry.
    ''' </summary>
    Private loadedcpl As Boolean
    ''' <summary>
    ''' Holds six localized strings, indices 0 to 5, which loadlanguage reads in order.
    ''' </summary>
    Public restrictrun(5) As String
    Public Sub PanelSecurity_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The buttons sit in one row 125 pixels apart, at x = 5, 130, 255 and 380.
        but1.PN = Pngeneral1
        but1.Location = New Point(5, 10)
        but1.text = "1"
        but2.PN = Pngeneral2
        but2.Location = New Point(130, 10)
        but2.text = "2"
        but3.PN = PnCP1
        but3.Location = New Point(255, 10)
        but3.text = "Panel Điều khiển 1"
        but4.PN = PnCP2
        but4.Location = New Point(380, 10)
        but4.text = "Panel Điều khiển 2"
        Me.Controls.Add(but1)
        Me.Controls.Add(but2)
        Me.Controls.Add(but3)
        Me.Controls.Add(but4)
    End Sub
    Public Sub loadlanguage()
        ' Skips lines until one equals "[SECURITY]", ignoring case through ToUpper. The loop has
        ' no other exit, so the language source must contain that header.
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[SECURITY]"
        ' The line right after the header is read and thrown away, so the first control text comes
        ' from the second line of the section.
        readlanguage.ReadLine()
        ' Each listed control takes the next line in this exact order, so adding, removing or
        ' reordering entries here shifts every later text unless the language files change the
        ' same way. Controls are typed as Object, so .text is late-bound.
        For Each i In New Object() {but3, CBefs, CBdgpo, CBdrt, CBdtm, CBdsr, CBdc, CBni, CBForceGuest, CBnsct, CBnht, _
                                    CBnrch, CBcrdoe, Lbcmd, LLbhidedrive, LLbrunfilesecurity, LLbdeltracklist, CBcs, _
                                    CBnsd, CBnrf, CBnwk, CBsm, CBdpdc, CBnad, CBntc, CBnbc, CBmenuband, CBnfmn, _
                                    CBndao, CBnwu, CBdia, CBdcp, CBdownload, CBncp, CBnpmc, CBnfo, CBforcenotbeshow, _
                                    CBnfa, CBnst, GBCPa, GBdisplay, CBndcpl, CBndsp, CBntt, CBndbp, CBndssp, _
                                    CBssa, CBndap, CBnvsc, CBncc, CBnsc, CBnca, CBnckni, GBaddremove, CBarpa, _
                                    CBanp, CBarp, CBarwc, CBspad, CBafd, CBafn, CBafwu, CBnsi, GBprinter, CBnap, CBndp}
            ' The literal token {ENTER} in a language line becomes a CR LF line break in the
            ' control text.
            i.text = readlanguage.ReadLine.Replace("{ENTER}", ControlChars.CrLf)
        Next

        ' but4 must be built before but3 gets its suffix. For example, if the line read was
        ' "Panel", but4 becomes "Panel 2" and then but3 becomes "Panel 1". Reversing the two lines
        ' would give "Panel 1 2".
        but4.Text = but3.Text & " 2"
        but3.Text = but3.Text & " 1"
        ' Forces an immediate repaint so the custom buttons show the new text.
        but3.Refresh()
        but4.Refresh()
        ' Each combo box takes one line and splits it on {ENTER} into items. For example,
        ' "Off{ENTER}On{ENTER}Ask" gives three items at indices 0, 1 and 2, and these indices are
        ' the values stored by ButtonClick and applied by detect.
        For Each i As ComboBox In {CbBdcmd, CbBmsi, CbBfccp, CbBssis}
            i.Items.Clear()
            i.Items.AddRange(readlanguage.ReadLine.Replace("{ENTER}", ControlChars.Cr).Split(Chr(13)))
        Next
        ' These lines and the ones that follow replace {ENTER} with xd instead of CR LF.
        str(0) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        str(1) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        ' The same language section also supplies the group box and label texts of the separate
        ' Drive form.
        For Each i In New Object() {Drive.GB1, Drive.Lb1, Drive.GB2, Drive.Lb2}
            i.text = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        ' Reads exactly six lines to fill restrictrun(0) through restrictrun(5).
        For i = 0 To 5
            restrictrun(i) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        ' Column headers come from the shared general array at indices 0 and 20, not from this
        ' section.
        LVcp.Columns(0).Text = general(0)
        LVcp.Columns(1).Text = general(20)
        addpic(LLbhidedrive.Text)
        addpic(LLbrunfilesecurity.Text)
        addpic(LLbdeltracklist.Text)
        newlocation(Pn1, Lbcmd)
    End Sub
    ''' <summary>
    ''' Copies every shared setting into its control. Assigning Checked or SelectedIndex raises the
    ''' change events, so CheckboxCheck would write each value straight back unless the shared
    ''' Loading flag is set while this runs. At the end the Control Panel list is rebuilt.
    ''' </summary>
    Public Sub detect()
        ' currentsetting is advanced to a step number before each read, so while a read runs it
        ' holds that step's number. It ends at 63 once all steps are done.
        currentsetting = 1
        CBefs.Checked = efs
        currentsetting = 2
        CBdgpo.Checked = dgpo
        currentsetting = 3
        CBdrt.Checked = drt
        currentsetting = 4
        CBdtm.Checked = dtm
        currentsetting = 5
        CBdsr.Checked = dsr
        currentsetting = 6
        CBdc.Checked = dc
        currentsetting = 7
        CBni.Checked = ni
        currentsetting = 8
        CBForceGuest.Checked = ForceGuest
        currentsetting = 9
        CBnsct.Checked = nsct
        currentsetting = 10
        CBnht.Checked = nht
        currentsetting = 11
        CBnrch.Checked = nrch
        currentsetting = 12
        CBcrdoe.Checked = crdoe
        currentsetting = 13
        ' A ComboBox throws when SelectedIndex is set below -1 or past the last item, so dcmd must
        ' fit the items that loadlanguage put in CbBdcmd. No Try surrounds this assignment.
        CbBdcmd.SelectedIndex = dcmd
        currentsetting = 14
        CbBmsi.SelectedIndex = DisableMSI
        currentsetting = 15
        CBcs.Checked = cs
        currentsetting = 16
        CBnrf.Checked = nrf
        currentsetting = 17
        CBnsd.Checked = nsd
        currentsetting = 18
        CBnwk.Checked = nwk
        currentsetting = 19
        CBsm.Checked = sm
        currentsetting = 20
        CBdpdc.Checked = dpdc
        currentsetting = 21
        CBnad.Checked = nad
        currentsetting = 22
        CBntc.Checked = ntc
        currentsetting = 23
        CBnbc.Checked = nbc
        currentsetting = 24
        CBmenuband.Checked = menuband
        currentsetting = 25
        CBnfmn.Checked = nfmn
        currentsetting = 26
        CBndao.Checked = ndao
        currentsetting = 27
        CBnwu.Checked = nwu
        currentsetting = 28
        CBdia.Checked = dia
        currentsetting = 29
        CBdcp.Checked = dcp
        currentsetting = 30
        CBdownload.Checked = download
        currentsetting = 31
        CBncp.Checked = ncp
        currentsetting = 32
        CbBfccp.SelectedIndex = fccp
        currentsetting = 33
        CBnpmc.Checked = npmc
        currentsetting = 34
        CBnfo.Checked = nfo
        currentsetting = 35
        CBforcenotbeshow.Checked = forcenotbeshow
        currentsetting = 36
        CBnfa.Checked = nfa
        currentsetting = 37
        CBnst.Checked = nst
        currentsetting = 38
        CBndcpl.Checked = ndcpl
        currentsetting = 39
        CBndsp.Checked = ndsp
        currentsetting = 40
        CBntt.Checked = ntt
        currentsetting = 41
        CBndbp.Checked = ndbp
        currentsetting = 42
        CBndssp.Checked = ndssp
        currentsetting = 43
        CBssa.Checked = ssa
        currentsetting = 44
        CbBssis.SelectedIndex = ssis
        currentsetting = 45
        CBndap.Checked = ndap
        currentsetting = 46
        CBnvsc.Checked = nvsc
        currentsetting = 47
        CBncc.Checked = ncc
        currentsetting = 48
        CBnsc.Checked = nsc
        currentsetting = 49
        CBnca.Checked = nca
        currentsetting = 50
        CBnckni.Checked = nckni
        currentsetting = 51
        CbBssis.SelectedIndex = ssis
        currentsetting = 52
        CBarpa.Checked = arpa
        currentsetting = 53
        CBafd.Checked = afd
        currentsetting = 54
        CBafn.Checked = afn
        currentsetting = 55
        CBafwu.Checked = afwu
        currentsetting = 56
        CBanp.Checked = anp
        currentsetting = 57
        CBarp.Checked = arp
        currentsetting = 58
        CBarwc.Checked = arwc
        currentsetting = 59
        CBspad.Checked = spad
        currentsetting = 60
        CBnsi.Checked = nsi
        currentsetting = 61
        CBnap.Checked = nap
        currentsetting = 62
        CBndp.Checked = ndp
        currentsetting = 63
        ' Any failure while listing control panel files is swallowed, so detect still returns
        ' after all the controls have been set.
        Try
            loadcp()
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' The drop-down choices are stored only when the matching Apply button is clicked, not when
    ''' the selection changes.
    ''' </summary>
    Public Sub ButtonClick(sender As Object, e As EventArgs) Handles _
        Butmsi.Click, _
        Butfccp.Click, _
        Butssis.Click, _
        Butcmdbat.Click
        Try
            ' The handler dispatches on the control's Name string, so renaming a button in the
            ' designer makes it fall through every Case with no effect and no error.
            Select Case sender.name
                Case "Butcmdbat"
                    dcmd = CbBdcmd.SelectedIndex
                Case "Butmsi"
                    DisableMSI = CbBmsi.SelectedIndex
                Case "Butfccp"
                    fccp = CbBfccp.SelectedIndex
                Case "Butssis"
                    ssis = CbBssis.SelectedIndex
            End Select
        Catch ex As Exception
            ' The exception is matched by its simple type name. SecurityException and
            ' UnauthorizedAccessException get the shared exc message, and every other exception is
            ' reported along with its own message.
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                ' The report context is "panel name,sender name", which identifies the control
                ' whose setting failed.
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' One handler serves every check box. It copies the Checked state into the shared setting
    ''' whose name matches the control name without its CB prefix.
    ''' </summary>
    Public Sub CheckboxCheck(sender As Object, e As EventArgs) Handles _
        CBforcenotbeshow.CheckedChanged, _
        CBForceGuest.CheckedChanged, _
        CBdc.CheckedChanged, _
        CBncp.CheckedChanged, _
        CBdgpo.CheckedChanged, _
        CBnfo.CheckedChanged, _
        CBdtm.CheckedChanged, _
        CBdsr.CheckedChanged, _
        CBni.CheckedChanged, _
        CBdrt.CheckedChanged, _
        CBnsct.CheckedChanged, _
        CBnht.CheckedChanged, _
        CBndao.CheckedChanged, _
        CBnrch.CheckedChanged, _
        CBcrdoe.CheckedChanged, _
        CBefs.CheckedChanged, _
        CBnwk.CheckedChanged, _
        CBnrf.CheckedChanged, _
        CBcs.CheckedChanged, _
        CBnsd.CheckedChanged, _
        CBsm.CheckedChanged, _
        CBnwu.CheckedChanged, _
        CBdpdc.CheckedChanged, _
        CBnad.CheckedChanged, _
        CBntc.CheckedChanged, _
        CBnbc.CheckedChanged, _
        CBmenuband.CheckedChanged, _
        CBnfmn.CheckedChanged, _
        CBndap.CheckedChanged, _
        CBndssp.CheckedChanged, _
        CBssa.CheckedChanged, _
        CBdia.CheckedChanged, _
        CBdcp.CheckedChanged, _
        CBdownload.CheckedChanged, _
        CBnpmc.CheckedChanged, _
        CBnfa.CheckedChanged, _
        CBnst.CheckedChanged, _
        CBndcpl.CheckedChanged, _
        CBndsp.CheckedChanged, _
        CBntt.CheckedChanged, _
        CBndbp.CheckedChanged, _
        CBnvsc.CheckedChanged, _
        CBncc.CheckedChanged, _
        CBnsc.CheckedChanged, _
        CBnca.CheckedChanged, _
        CBnckni.CheckedChanged, _
        CBarpa.CheckedChanged, _
        CBanp.CheckedChanged, _
        CBarp.CheckedChanged, _
        CBarwc.CheckedChanged, _
        CBspad.CheckedChanged, _
        CBafd.CheckedChanged, _
        CBafn.CheckedChanged, _
        CBafwu.CheckedChanged, _
        CBnsi.CheckedChanged, _
        CBnap.CheckedChanged, _
        CBndp.CheckedChanged
        ' Does nothing while Loading is True, so detect can set the controls without writing the
        ' same values back.
        If Not Loading Then
            Try
                Select Case sender.name
                    Case "CBefs"
                        ' sender is Object, so .checked is resolved late-bound at run time.
                        efs = sender.checked
                    Case "CBdgpo"
                        dgpo = sender.checked
                    Case "CBdrt"
                        drt = sender.checked
                    Case "CBdtm"
                        dtm = sender.checked
                    Case "CBdsr"
                        dsr = sender.checked
                    Case "CBdc"
                        dc = sender.checked
                    Case "CBni"
                        ni = sender.checked
                    Case "CBForceGuest"
                        ForceGuest = sender.checked
                    Case "CBnsct"
                        nsct = sender.checked
                    Case "CBnht"
                        nht = sender.checked
                    Case "CBnrch"
                        nrch = sender.checked
                    Case "CBcrdoe"
                        crdoe = sender.checked
                    Case "CBcs"
                        cs = sender.checked
                    Case "CBnsd"
                        nsd = sender.checked
                    Case "CBnrf"
                        nrf = sender.checked
                    Case "CBnwk"
                        nwk = sender.checked
                    Case "CBsm"
                        sm = sender.checked
                    Case "CBdpdc"
                        dpdc = sender.checked
                    Case "CBnad"
                        nad = sender.checked
                    Case "CBntc"
                        ntc = sender.checked
                    Case "CBnbc"
                        nbc = sender.checked
                    Case "CBmenuband"
                        menuband = sender.checked
                    Case "CBnfmn"
                        nfmn = sender.checked
                    Case "CBndao"
                        ndao = sender.checked
                    Case "CBnwu"
                        nwu = sender.checked
                    Case "CBdia"
                        dia = sender.checked
                    Case "CBdcp"
                        dcp = sender.checked
                    Case "CBdownload"
                        download = sender.checked
                    Case "CBncp"
                        ncp = sender.checked
                    Case "CBnpmc"
                        npmc = sender.checked
                    Case "CBnfo"
                        nfo = sender.checked
                    Case "CBforcenotbeshow"
                        forcenotbeshow = sender.checked
                    Case "CBnfa"
                        nfa = sender.checked
                    Case "CBnst"
                        nst = sender.checked
                    Case "CBndcpl"
                        ndcpl = sender.checked
                    Case "CBndsp"
                        ndsp = sender.checked
                    Case "CBntt"
                        ntt = sender.checked
                    Case "CBndbp"
                        ndbp = sender.checked
                    Case "CBndssp"
                        ndssp = sender.checked
                    Case "CBssa"
                        ssa = sender.checked
                    Case "CBndap"
                        ndap = sender.checked
                    Case "CBnvsc"
                        nvsc = sender.checked
                    Case "CBncc"
                        ncc = sender.checked
                    Case "CBnsc"
                        nsc = sender.checked
                    Case "CBnca"
                        nca = sender.checked
                    Case "CBnckni"
                        nckni = sender.checked
                    Case "CBssis"
                        ssis = CInt(sender.checked)
                    Case "CBarpa"
                        arpa = sender.checked
                    Case "CBanp"
                        anp = sender.checked
                    Case "CBarp"
                        arp = sender.checked
                    Case "CBarwc"
                        arwc = sender.checked
                    Case "CBspad"
                        spad = sender.checked
                    Case "CBafd"
                        afd = sender.checked
                    Case "CBafn"
                        afn = sender.checked
                    Case "CBafwu"
                        afwu = sender.checked
                    Case "CBnsi"
                        nsi = sender.checked
                    Case "CBnap"
                        nap = sender.checked
                    Case "CBndp"
                        ndp = sender.checked
                End Select

            Catch ex As Exception
                If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                    MessageBox.Show(exc)
                Else
                    reportbug(Me.Name & "," & sender.name, ex)
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Opens the drive form modally. Its texts were set earlier by loadlanguage.
    ''' </summary>
    Private Sub LLbhidedrive_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LLbhidedrive.LinkClicked
        Drive.ShowDialog()
    End Sub
    Private Sub LLbrunfilesecurity_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LLbrunfilesecurity.LinkClicked
        My.Forms.RestrictRun.ShowDialog()
    End Sub
    ''' <summary>
    ''' Clears the current user's recently-used records: Explorer's file-dialog history, the
    ''' copy/move target, recent documents, the Run box history and the tray icon cache, and then
    ''' the typed-URL and call lists.
    ''' </summary>
    Private Sub LLbdeltracklist_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LLbdeltracklist.LinkClicked
        Dim k As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer", True)
        ' Passing False makes the call do nothing instead of throwing when the key is already
        ' absent.
        k.DeleteSubKey("ComDlg32\LastVisitedMRU", False)
        Try
            ' DeleteSubKeyTree throws when the key does not exist, so each call to it sits in its
            ' own Try. That way one absent key does not stop the other deletions.
            k.DeleteSubKeyTree("ComDlg32\OpenSaveMRU")
        Catch
        End Try
        Try
            ' OpenSubKey returns Nothing when CopyMoveTo is absent. DeleteValue on Nothing then
            ' throws, and the empty Catch absorbs that.
            Using cm As Microsoft.Win32.RegistryKey = k.OpenSubKey("CopyMoveTo", True)
                cm.DeleteValue("LastFolder", False)
            End Using
        Catch ex As Exception
        End Try
        Try
            k.DeleteSubKeyTree("RecentDocs")
        Catch
        End Try
        k.DeleteSubKey("RunMRU", False)
        ' Unlike CopyMoveTo, the absence of TrayNotify is handled by testing for Nothing rather
        ' than by catching an exception.
        Using tn As Microsoft.Win32.RegistryKey = k.OpenSubKey("TrayNotify", True)
            If tn IsNot Nothing Then
                tn.DeleteValue("IconStreams", False)
                tn.DeleteValue("PastIconsStream", False)
            End If
        End Using
        ' k is closed explicitly because it is not in a Using block. The two lists below live
        ' outside the Explorer key and are removed through delkey by their full path.
        k.Close()
        delkey("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\TypedURLs")
        delkey("HKEY_CURRENT_USER\Software\Microsoft\Conferencing\UI\CallMRU")
    End Sub
    ''' <summary>
    ''' Rebuilds the Control Panel list from the .cpl files in sysdir and then from the paths
    ''' registered under the Cpls key. Each row holds the file name, its version description and the
    ''' full path.
    ''' </summary>
    Public Sub loadcp()
        LVcp.Items.Clear()
        IL.Images.Clear()
        ' Blocks ItemChecked from writing to the registry until loading finishes, when the flag is
        ' set back to True at the end.
        loadedcpl = False
        ' The pattern is "*.cpl". Subfolders are not searched.
        For Each i In My.Computer.FileSystem.GetFiles(sysdir, FileIO.SearchOption.SearchTopLevelOnly, "*" + ".cpl")
            Dim it As ListViewItem = LVcp.Items.Add(Path.GetFileName(i))
            it.SubItems.Add(FileVersionInfo.GetVersionInfo(i).FileDescription)
            ' Sub-item 2 holds the full path that the Run, Browse and Delete buttons act on.
            it.SubItems.Add(i)
            ' A row starts unchecked only when a value named after the file exists under dontload.
            ' The match is on the file name alone, so two .cpl files with the same name share one
            ' entry.
            If existvalue(dontload, Path.GetFileName(i)) Then
                it.Checked = False
            Else
                it.Checked = True
            End If
            ' Each icon is stored in IL under the file name, and ImageKey uses the same name to
            ' show it on the row.
            Using ico As Icon = Icon.ExtractAssociatedIcon(i)
                IL.Images.Add(Path.GetFileName(i), ico)
            End Using
            it.ImageKey = Path.GetFileName(i)
        Next

        ' Each value under this key is a registered Control Panel item whose data is the file
        ' path.
        Dim cidcpl As String = hklmsw + "Microsoft\Windows\CurrentVersion\Control Panel\Cpls"
        Dim ncpl As Microsoft.Win32.RegistryKey = openkey(cidcpl, False)
        If ncpl IsNot Nothing Then
            For Each i In ncpl.GetValueNames
                ' A value with no data returns "" as its path, which fails File.Exists and is
                ' skipped.
                Dim cplpath As String = getvalue(cidcpl, i, "")
                ' Entries whose file no longer exists are left out of the list.
                If IO.File.Exists(cplpath) Then
                    Dim it As ListViewItem = LVcp.Items.Add(Path.GetFileName(cplpath))
                    it.SubItems.Add(FileVersionInfo.GetVersionInfo(cplpath).FileDescription)
                    it.SubItems.Add(cplpath)
                    If existvalue(dontload, Path.GetFileName(cplpath)) Then
                        it.Checked = False
                    Else
                        it.Checked = True
                    End If
                    Using ico As Icon = Icon.ExtractAssociatedIcon(cplpath)
                        IL.Images.Add(Path.GetFileName(cplpath), ico)
                    End Using
                    it.ImageKey = Path.GetFileName(cplpath)
                End If
            Next
            ncpl.Close()
        End If
        loadedcpl = True
    End Sub
    ''' <summary>
    ''' Checked means the item may load, so its dontload value is deleted. Unchecked writes an
    ''' empty-string value named after the item. For example, unchecking "a.cpl" creates the value
    ''' "a.cpl" under dontload.
    ''' </summary>
    Private Sub LVcp_ItemChecked(sender As System.Object, e As System.Windows.Forms.ItemCheckedEventArgs) Handles LVcp.ItemChecked
        If loadedcpl Then
            Try
                If e.Item.Checked Then
                    delvalue(dontload, e.Item.Text)
                Else
                    Microsoft.Win32.Registry.SetValue(dontload, e.Item.Text, "")
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Each row change raises ItemChecked, so this makes one registry write per row.
    ''' </summary>
    Private Sub ButCPall_Click(sender As System.Object, e As System.EventArgs) Handles ButCPall.Click
        For Each i As ListViewItem In LVcp.Items
            i.Checked = True
        Next
    End Sub
    Private Sub ButCPnone_Click(sender As System.Object, e As System.EventArgs) Handles ButCPnone.Click
        For Each i As ListViewItem In LVcp.Items
            i.Checked = False
        Next
    End Sub
    ''' <summary>
    ''' Launches the first selected row's .cpl path through the shell. With nothing selected it does
    ''' nothing.
    ''' </summary>
    Private Sub ButCPrun_Click(sender As System.Object, e As System.EventArgs) Handles ButCPrun.Click
        If LVcp.SelectedItems.Count > 0 Then
            System.Diagnostics.Process.Start(LVcp.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub
    Private Sub ButCPbrowse_Click(sender As System.Object, e As System.EventArgs) Handles ButCPbrowse.Click
        If LVcp.SelectedItems.Count > 0 Then
            browsefile(LVcp.SelectedItems(0).SubItems(2).Text)
        End If
    End Sub
    ''' <summary>
    ''' After a confirmation prompt, deletes the selected .cpl file from disk and then removes its
    ''' row. The file is deleted first, so if the delete throws the row stays visible. The item's
    ''' dontload value is not touched.
    ''' </summary>
    Private Sub ButCPdel_Click(sender As Object, e As System.EventArgs) Handles ButCPdel.Click
        If LVcp.SelectedItems.Count > 0 Then
            If MessageBox.Show("!!!", "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                IO.File.Delete(LVcp.SelectedItems(0).SubItems(2).Text)
                LVcp.SelectedItems(0).Remove()
            End If
        End If
    End Sub
End Class
End Namespace
