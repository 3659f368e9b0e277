' Drives a settings panel that binds system tweaks to its controls, loads and saves two 26-bit
' drive-letter masks, clears recent-history registry entries, and manages a list of Control Panel
' applets. On Load, BindTweaks attaches each tweak to its controls. On each activation,
' ActivatePanel reloads the drive check boxes and run lists and clears cpaDetected, so the applet
' scan runs again the next time the General tab is selected. The scan fills CplListView while
' cplLoaded is False, and only after it sets cplLoaded does checking or unchecking an item write
' to the disallowed-applet list. Control changes are routed by sender name in
' OnTweakControlChanged to the matching save routine.
Imports System.IO
Imports Microsoft.Win32

Partial Class ContainerPanel
    Implements IActivatable, IContainerEvents

    ''' <summary>
    ''' Created on first use by ShowHelpDialog and reused for later calls.
    ''' </summary>
    Private helpWindow As HelpDialog
    ''' <summary>
    ''' Set when the applet scan starts so that repeated selections of the General tab do not
    ''' rescan; ActivatePanel resets it.
    ''' </summary>
    Private cpaDetected As Boolean
    ''' <summary>
    ''' False while ScanControlPanelItems fills the list, so the Checked values it sets are not
    ''' written back by OnCplItemChecked.
    ''' </summary>
    Private cplLoaded As Boolean

    Public Sub New()
        InitializeComponent()
        Me.ToolbarControl.InitializeButtons()
        Me.ToolbarControl.UpdateLayout()
        ' Adds the letters A to Z (character codes 65 to 90) in order, so item index i in both
        ' drive lists is letter i; LoadCheckStates and both save routines index items 0 to 25 on
        ' that basis.
        Dim letter As Char
        For i As Integer = 0 To 25
            letter = Convert.ToChar(i + 65)
            Me.ItemListView52.Items.Add(CStr(letter))
            Me.MountDriveListView.Items.Add(CStr(letter))
        Next
        AddHandler Me.BrowseButton.Click, AddressOf BrowseRestrictEntry
        AddHandler Me.ApplyButton.Click, AddressOf BrowseDisallowEntry
    End Sub

    ''' <summary>
    ''' Runs on Load and hands each tweak in AppState.Tweaks to TweakBinder together with the
    ''' control or controls that show and change it; some tweaks take extra controls such as
    ''' buttons.
    ''' </summary>
    Private Sub BindTweaks(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        TweakBinder.InitTweak(AppState.Tweaks.SystemRestore2, Me.SystemRestoreBox2)

        TweakBinder.InitTweak(AppState.Tweaks.AutoChkCtls, Me.OptionBox67)
        TweakBinder.InitTweak(AppState.Tweaks.AutoChkAction, Me.ChoiceBox16, Me.AutoChkSaveButton, Me.ChoiceBox53)

        TweakBinder.InitTweak(AppState.Tweaks.AutoMount, Me.OptionBox08)
        TweakBinder.InitTweak(AppState.Tweaks.CtrlAltDel, Me.CtrlAltDelBox)
        TweakBinder.InitTweak(AppState.Tweaks.SelfHealing, Me.SelfHealingBox)
        TweakBinder.InitTweak(AppState.Tweaks.SystemRestore, Me.OptionBox11)
        TweakBinder.InitTweak(AppState.Tweaks.Shutdown, Me.ShutdownBox)
        TweakBinder.InitTweak(AppState.Tweaks.ThinkPad, Me.OptionBox32)

        TweakBinder.InitTweak(AppState.Tweaks.AutoRun, Me.AutoRunBox)
        TweakBinder.InitTweak(AppState.Tweaks.AutoPlayLocalEvents, Me.AutoPlayEventsBox)
        TweakBinder.InitTweak(AppState.Tweaks.RH, Me.OptionBox26)
        TweakBinder.InitTweak(AppState.Tweaks.MobileMode, Me.OptionBox27)
        TweakBinder.InitTweak(AppState.Tweaks.AutoPlay, Me.AutoPlayBox)

        TweakBinder.InitTweak(AppState.Tweaks.HddFlushing, Me.HddFlushingBox)
        TweakBinder.InitTweak(AppState.Tweaks.CDDriveLetter, Me.ChoiceBox04, Me.ActionButton03, Me.ActionButton61)
        TweakBinder.InitTweak(AppState.Tweaks.CDAutoRun, Me.ChoiceBox36, Me.ActionButton15, Me.ActionButton60)
        TweakBinder.InitTweak(AppState.Tweaks.DesktopGloss, Me.DesktopGlossBox)
        TweakBinder.InitTweak(AppState.Tweaks.ShowSpin, Me.OptionBox65)
        TweakBinder.InitTweak(AppState.Tweaks.PreviewsInWindows, Me.OptionBox66)
        TweakBinder.InitTweak(AppState.Tweaks.VisualThemes, Me.OptionBox28)
        TweakBinder.InitTweak(AppState.Tweaks.SearchEngine, Me.OptionBox64)
        TweakBinder.InitTweak(AppState.Tweaks.Pinned, Me.OptionBox30)
        TweakBinder.InitTweak(AppState.Tweaks.StartMenuVersion, Me.OptionBox62)
        TweakBinder.InitTweak(AppState.Tweaks.TopShadow, Me.TopShadowBox)
        TweakBinder.InitTweak(AppState.Tweaks.Wallpapers, Me.OptionBox31)
        TweakBinder.InitTweak(AppState.Tweaks.WinLogon, Me.WinLogonBox)
        TweakBinder.InitTweak(AppState.Tweaks.Logo, Me.LogoBox)
        TweakBinder.InitTweak(AppState.Tweaks.CtrlPanel, Me.CtrlPanelBox)
        TweakBinder.InitTweak(AppState.Tweaks.Banner, Me.FourthCheckBox)
        TweakBinder.InitTweak(AppState.Tweaks.Item2, Me.ThirdCheckBox)
        TweakBinder.InitTweak(AppState.Tweaks.Find, Me.FirstCheckBox)
        TweakBinder.InitTweak(AppState.Tweaks.FavIcons, Me.SecondCheckBox)
        TweakBinder.InitTweak(AppState.Tweaks.StartMenu, Me.OptionBox05)
        TweakBinder.InitTweak(AppState.Tweaks.MoveNicer, Me.ChoiceBox53, Me.ResetButton)

        TweakBinder.InitTweak(AppState.Tweaks.SoundScheme, Me.OptionBox10)
        TweakBinder.InitTweak(AppState.Tweaks.SoundAligner, Me.OptionBox06)
        TweakBinder.InitTweak(AppState.Tweaks.WavDescr, Me.WavDescrBox)

        TweakBinder.InitTweak(AppState.Tweaks.Start, Me.OptionBox54)
        TweakBinder.InitTweak(AppState.Tweaks.Shell, Me.OptionBox37)
        TweakBinder.InitTweak(AppState.Tweaks.SIcons, Me.ShellIconsBox)

        TweakBinder.InitTweak(AppState.Tweaks.Security, Me.OptionBox38)

        TweakBinder.InitTweak(AppState.Tweaks.MCI, Me.OptionBox39)
        TweakBinder.InitTweak(AppState.Tweaks.ToolbarX, Me.OptionBox34)
        TweakBinder.InitTweak(AppState.Tweaks.BootAnimation, Me.OptionBox40)
        TweakBinder.InitTweak(AppState.Tweaks.CHKDSK, Me.ChkdskChoiceBox, Me.ActionButton35)
        TweakBinder.InitTweak(AppState.Tweaks.AntiFrag, Me.FragIntervalBox, Me.AntiFragButton, Me.ActionButton15)
        TweakBinder.InitTweak(AppState.Tweaks.SetSmallCache, Me.OptionBox41)

        TweakBinder.InitTweak(AppState.Tweaks.CHM, Me.OptionBox42)
        TweakBinder.InitTweak(AppState.Tweaks.HelpFiles, Me.HelpFilesBox)
        TweakBinder.InitTweak(AppState.Tweaks.NoCrashUI, Me.OptionBox43)
        TweakBinder.InitTweak(AppState.Tweaks.NoDrawdown, Me.NoDrawdownBox)
        TweakBinder.InitTweak(AppState.Tweaks.LegalNotice, Me.OptionBox45)
        TweakBinder.InitTweak(AppState.Tweaks.VeryOldDOS, Me.OptionBox18)

        TweakBinder.InitTweak(AppState.Tweaks.Svchost, Me.OptionBox25)
        TweakBinder.InitTweak(AppState.Tweaks.Winlogon2, Me.Winlogon2Box)
        TweakBinder.InitTweak(AppState.Tweaks.Logon, Me.OptionBox20)
        TweakBinder.InitTweak(AppState.Tweaks.Services, Me.OptionBox23)

        TweakBinder.InitTweak(AppState.Tweaks.InstallCD, Me.OptionBox24)
        TweakBinder.InitTweak(AppState.Tweaks.DeskDevices, Me.OptionBox21)
        TweakBinder.InitTweak(AppState.Tweaks.ActiveDesktop, Me.OptionBox19)
        TweakBinder.InitTweak(AppState.Tweaks.DrvMntPatch, Me.OptionBox50)
        TweakBinder.InitTweak(AppState.Tweaks.DllCPU, Me.OptionBox49)
        TweakBinder.InitTweak(AppState.Tweaks.DllRAM, Me.OptionBox48)
        TweakBinder.InitTweak(AppState.Tweaks.StartMenuVersion, Me.OptionBox62)

        TweakBinder.InitTweak(AppState.Tweaks.DriveC, Me.DriveCBox)
        TweakBinder.InitTweak(AppState.Tweaks.Processor, Me.ProcessorBox)
        TweakBinder.InitTweak(AppState.Tweaks.Recyclebin, Me.RecyclebinBox)
        TweakBinder.InitTweak(AppState.Tweaks.Filesystem, Me.FilesystemBox)
        TweakBinder.InitTweak(AppState.Tweaks.NTFS, Me.NtfsBox)
        TweakBinder.InitTweak(AppState.Tweaks.Compatibility, Me.CompatibilityBox)
        TweakBinder.InitTweak(AppState.Tweaks.ShutdownOptions, Me.ShutdownOptionsBox)
        TweakBinder.InitTweak(AppState.Tweaks.Programs, Me.ProgramsBox)
        TweakBinder.InitTweak(AppState.Tweaks.SoundSwitch, Me.SoundSwitchTextBox, Me.ChoiceBox04, Me.ChoiceBox16)

        ' CplDescription is bound by index, matching OnTweakControlChanged, which stores the box's
        ' SelectedIndex or -1.
        TweakBinder.InitIndexTweak(AppState.Tweaks.CplDescription, Me.CplDescriptionBox)

        TweakBinder.InitTweak(AppState.Tweaks.AddToAllCPL, Me.AddToAllCplBox)
        TweakBinder.InitTweak(AppState.Tweaks.RemoveFromAllCPL, Me.RemoveFromAllCplBox)
    End Sub

    ''' <summary>
    ''' Resets cpaDetected so the applet list is rebuilt on the next General tab selection, then
    ''' loads the drive masks before the run lists, setting AppState.CurrentPanel to a step label
    ''' before each.
    ''' </summary>
    Private Sub ActivatePanel() Implements IActivatable.Activate
        cpaDetected = False

        AppState.CurrentPanel = "LoadDrive"                     'load _drive vals (letters)
        LoadCheckStates()

        AppState.CurrentPanel = "LoadRestrict"
        LoadRunLists()
    End Sub

    Private Sub OnCpaTabSelected(ByVal sender As Object, ByVal e As EventArgs)
        ' Only the first selection of GeneralTab after activation starts the scan; cpaDetected is
        ' set before starting, so a second selection while the scan runs does not start another.
        If Me.TweakTabControl.SelectedTab Is Me.GeneralTab AndAlso Not cpaDetected Then
            cpaDetected = True
            AppState.CurrentPanel = "DetectCPA"
            ' ScanControlPanelItems is handed to ThreadRunner.Start rather than called directly
            ' here.
            ThreadRunner.Start(AddressOf ScanControlPanelItems, False)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the sender's Name, so each case matches exactly one named control; senders
    ''' with other names only update AppState.CurrentPanel.
    ''' </summary>
    Private Sub OnTweakControlChanged(ByVal sender As Object, ByVal e As EventArgs)
        Dim senderCtl As Control = DirectCast(sender, Control)
        AppState.CurrentPanel = senderCtl.Name
        Select Case senderCtl.Name
            Case Me.OptionBox37.Name
                SaveDisallowList()
            Case Me.RestrictListBox.Name
                SaveRestrictList()
            Case Me.OptionBox40.Name
                SaveFirstCheckStates()
            Case Me.MountDriveSaveButton.Name
                SaveSecondCheckStates()
            Case Me.ChoiceBox16.Name
                AppState.Tweaks.SoundSwitch.SetValue(Me.SoundSwitchTextBox.Text)
                ' An empty sound-switch text stores -1 as the description index; otherwise the
                ' index currently selected in CplDescriptionBox is stored.
                If Me.SoundSwitchTextBox.TextLength = 0 Then
                    AppState.Tweaks.CplDescription.SetValue(-1)
                Else
                    AppState.Tweaks.CplDescription.SetValue(Me.CplDescriptionBox.SelectedIndex)
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Removes dialog, Run, recent-document and tray icon history under the current user's Explorer
    ''' key, then passes the typed-URL and call MRU key paths to RegistryPaths.DeleteStringValues.
    ''' </summary>
    Private Sub ClearRecentHistory(ByVal sender As Object, ByVal e As EventArgs)
        Const aPath As String = "Software\Microsoft\Windows\CurrentVersion\Explorer"

        Using aKey As RegistryKey = RegistryAccess.OpenKey(RegistryPaths.HkcuPath & aPath, True)
        ' Passing False makes DeleteSubKey ignore a missing subkey, unlike DeleteSubKeyTree below,
        ' which throws when the subkey is absent and is wrapped in Try for that reason.
        aKey.DeleteSubKey("ComDlg32\LastVisitedMRU", False)
        Try
            aKey.DeleteSubKeyTree("ComDlg32\OpenSaveMRU")
        Catch
        End Try
        Try
            ' OpenSubKey returns Nothing when CopyMoveTo is absent; the exception then raised by
            ' DeleteValue is swallowed by the Catch.
            Using moveKey As RegistryKey = aKey.OpenSubKey("CopyMoveTo", True)
                moveKey.DeleteValue("LastFolder", False)
            End Using
        Catch
        End Try
        Try
            aKey.DeleteSubKeyTree("RecentDocs")
        Catch
        End Try
        aKey.DeleteSubKey("RunMRU", False)
        Using trayKey As RegistryKey = aKey.OpenSubKey("TrayNotify", True)
            ' TrayNotify is tested for Nothing instead of relying on a Try block.
            If trayKey IsNot Nothing Then
                trayKey.DeleteValue("IconStreams", False)
                trayKey.DeleteValue("PastIconsStream", False)
            End If
        End Using
        End Using

        ' Runs after the Using block has closed the Explorer key.
        RegistryPaths.DeleteStringValues(RegistryPaths.HkcuPath & "Software\Microsoft\Internet Explorer\TypedURLs")
        RegistryPaths.DeleteStringValues(RegistryPaths.HkcuPath & "Software\Microsoft\Conferencing\UI\CallMRU")
    End Sub

    Private Sub ShowHelpDialog(ByVal sender As Object, ByVal e As EventArgs)
        If Me.helpWindow Is Nothing Then Me.helpWindow = New HelpDialog
        Me.helpWindow.ShowDialog()
    End Sub

    ''' <summary>
    ''' Builds CplListView from two sources: .cpl files at the top level of RegistryPaths.CplFolder,
    ''' and file paths stored as values under the machine's Control Panel\Cpls key. Each item holds
    ''' the file name as its text, the file description as subitem 1 and the full path as subitem 2,
    ''' which the open, properties and delete handlers read.
    ''' </summary>
    Private Sub ScanControlPanelItems()
        ' BeginUpdate and EndUpdate bracket the refill so the list redraws once.
        Me.CplListView.BeginUpdate()

        'clear all current contents for listview and imagelist
        Me.CplListView.Items.Clear()
        Me.IconList68.Images.Clear()

        ' Cleared so Checked assignments during the refill do not reach the registry.
        Me.cplLoaded = False

        Dim files() As String = Directory.GetFiles(RegistryPaths.CplFolder, "*.cpl", SearchOption.TopDirectoryOnly)
        For Each strFn As String In files
            Dim theItem As ListViewItem = Me.CplListView.Items.Add(Path.GetFileName(strFn))
            ' add filename and description of file
            Dim Info As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(strFn)
            theItem.SubItems.Add(Info.FileDescription)
            theItem.SubItems.Add(strFn)
            'initially check it
            If RegistryAccess.KeyExists(RegistryPaths.DisallowedCpls, Path.GetFileName(strFn)) Then
                ' An item starts unchecked when its file name is found under DisallowedCpls, so
                ' checked means allowed; OnCplItemChecked keeps that list in step.
                theItem.Checked = False
            Else
                theItem.Checked = True
            End If
            ' The icon is stored under the file name as key; if adding it fails, the Catch leaves
            ' the item without an image and the scan continues.
            Dim TestIcon As Icon = Icon.ExtractAssociatedIcon(strFn)
            If Not TestIcon Is Nothing Then
                Try
                    Me.IconList68.Images.Add(Path.GetFileName(strFn), TestIcon)
                    theItem.ImageKey = Path.GetFileName(strFn)
                Catch
                End Try
            End If
        Next

        Dim ctlpath As String = RegistryPaths.HklmSoftwarePath & "Microsoft\Windows\CurrentVersion\Control Panel\Cpls"
        Using ctlkey As RegistryKey = RegistryAccess.OpenKey(ctlpath, False)
        If Not ctlkey Is Nothing Then
            For Each subkey As String In ctlkey.GetValueNames
                Dim CPLName As String = CStr(RegistryPaths.GetValue(ctlpath, subkey, ""))
                ' Registry values whose path does not point to an existing file are skipped, so a
                ' stale Cpls entry adds no item.
                If Not File.Exists(CPLName) Then Continue For
                Dim FileNameCtlPanels As String = Path.GetFileName(CPLName)
                Dim theItem As ListViewItem = Me.CplListView.Items.Add(FileNameCtlPanels)
                ' add filename and description of file
                Dim Info As System.Diagnostics.FileVersionInfo = System.Diagnostics.FileVersionInfo.GetVersionInfo(CPLName)
                theItem.SubItems.Add(Info.FileDescription)
                theItem.SubItems.Add(CPLName)
                'initially check it
                If RegistryAccess.KeyExists(RegistryPaths.DisallowedCpls, Path.GetFileName(CPLName)) Then
                    theItem.Checked = False
                Else
                    theItem.Checked = True
                End If
                Dim TestIcon As Icon = Icon.ExtractAssociatedIcon(CPLName)
                If Not TestIcon Is Nothing Then
                    Try
                        Me.IconList68.Images.Add(FileNameCtlPanels, TestIcon)
                        theItem.ImageKey = FileNameCtlPanels
                    Catch
                    End Try
                End If
            Next
        End If
        End Using

        ' Set only after both sources are listed; from here on, check changes are written through.
        Me.cplLoaded = True
        Me.CplListView.EndUpdate()
    End Sub

    ''' <summary>
    ''' Mirrors the check state into DisallowedCpls by file name: checking removes the named value,
    ''' and unchecking writes it with an empty string. Example: unchecking an item whose text is
    ''' x.cpl adds the value x.cpl, which the next scan reads back as unchecked.
    ''' </summary>
    Private Sub OnCplItemChecked(ByVal sender As Object, ByVal e As ItemCheckedEventArgs)
        If Not Me.cplLoaded Then Exit Sub

        If e.Item.Checked Then
            RegistryPaths.DeleteNamedValue(RegistryPaths.DisallowedCpls, e.Item.Text)
        Else
            RegistryPaths.WriteValue(RegistryPaths.DisallowedCpls, e.Item.Text, "", False, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Each changed Checked raises ItemChecked, so once the scan has finished, every item is
    ''' written through OnCplItemChecked.
    ''' </summary>
    Private Sub CheckAllItems(ByVal sender As Object, ByVal e As EventArgs)
        Dim anItem As ListViewItem
        For Each anItem In Me.CplListView.Items
            anItem.Checked = True
        Next
    End Sub

    Private Sub UncheckAllItems(ByVal sender As Object, ByVal e As EventArgs)
        Dim anItem As ListViewItem
        For Each anItem In Me.CplListView.Items
            anItem.Checked = False
        Next
    End Sub

    Private Sub OpenSelectedItem(ByVal sender As Object, ByVal e As EventArgs)
        If Me.CplListView.SelectedItems.Count > 0 Then
            ' Starts the full path in subitem 2 of the first selected item, letting the shell open
            ' the applet.
            Process.Start(Me.CplListView.SelectedItems.Item(0).SubItems(2).Text)
        End If
    End Sub

    Private Sub ShowSelectedProperties(ByVal sender As Object, ByVal e As EventArgs)
        ' Requires exactly one selection, unlike OpenSelectedItem, which uses the first of any
        ' number.
        If Me.CplListView.SelectedItems.Count = 1 Then
            ShellHelper.ShowFileProperties(New String() {Me.CplListView.SelectedItems.Item(0).SubItems(2).Text})
        End If
    End Sub

    Private Sub DeleteSelectedItems(ByVal sender As Object, ByVal e As EventArgs)
        If Me.CplListView.SelectedItems.Count = 0 Then Exit Sub

        ' After a Yes answer, each selected applet file is deleted from disk and its item is
        ' removed; nothing is changed under DisallowedCpls.
        If MessageBox.Show("!!!", "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Dim anItem As ListViewItem
            For Each anItem In Me.CplListView.SelectedItems
                File.Delete(anItem.SubItems(2).Text)
                anItem.Remove()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Reads two drive masks into the drive lists, where bit i stands for letter i and a clear bit
    ''' shows as checked. Example: a stored value of 4 gives binary 100, padded to 26 characters;
    ''' character 25-2 = 23 is 1, so C is unchecked and every other letter is checked.
    ''' </summary>
    Private Sub LoadCheckStates()
        Dim strmask_1 As String
        Try
            Dim iMerge As Int32 = CInt(AppState.Tweaks.AutoChkDriveMask.GetValue())
            strmask_1 = Convert.ToString(iMerge, 2).PadLeft(26, "0"c)
        Catch
            ' When the value does not convert to an integer, it is read as bytes, least
            ' significant first; bytes 3 to 0 are joined high to low, with byte 3 padded to two
            ' digits, so the string is 26 characters when that byte holds only the two top drive
            ' bits.
            Dim arrByte As Byte() = DirectCast(AppState.Tweaks.AutoChkDriveMask.GetValue(), Byte())  'loop in bytes
            strmask_1 = Convert.ToString(arrByte(3), 2).PadLeft(2, "0"c) & Convert.ToString(arrByte(2), 2).PadLeft(8, "0"c) & Convert.ToString(arrByte(1), 2).PadLeft(8, "0"c) & Convert.ToString(arrByte(0), 2).PadLeft(8, "0"c)
        End Try

        For i As Int32 = 0 To 25
            ' Indexing from the end of the string maps letter i to bit i of the mask.
            Me.ItemListView52.Items.Item(i).Checked = (strmask_1(25 - i) = "0"c)
        Next

        Dim strmask_0 As String
        Try
            ' Same decoding as the first mask, applied to AutoMountDriveMask and
            ' MountDriveListView.
            Dim iMerge As Int32 = CInt(AppState.Tweaks.AutoMountDriveMask.GetValue())
            strmask_0 = Convert.ToString(iMerge, 2).PadLeft(26, "0"c)
        Catch
            Dim arrByte As Byte() = DirectCast(AppState.Tweaks.AutoMountDriveMask.GetValue(), Byte())  'loop in bytes
            strmask_0 = Convert.ToString(arrByte(3), 2).PadLeft(2, "0"c) & Convert.ToString(arrByte(2), 2).PadLeft(8, "0"c) & Convert.ToString(arrByte(1), 2).PadLeft(8, "0"c) & Convert.ToString(arrByte(0), 2).PadLeft(8, "0"c)
        End Try

        For i As Int32 = 0 To 25
            Me.MountDriveListView.Items.Item(i).Checked = (strmask_0(25 - i) = "0"c)
        Next
    End Sub

    ''' <summary>
    ''' Builds the 26-digit binary string from Z down to A, writing 0 for checked and 1 for
    ''' unchecked, which is the inverse of LoadCheckStates. Example: with only C unchecked, the
    ''' string ends in 100, which Convert.ToInt32 in base 2 turns into 4; with all unchecked, it is
    ''' 26 ones, or 67108863.
    ''' </summary>
    Private Sub SaveFirstCheckStates()
        Dim sB As New Text.StringBuilder
        For i As Int32 = 25 To 0 Step -1
            If Me.ItemListView52.Items.Item(i).Checked Then
                sB = sB.Append("0")
            Else
                sB = sB.Append("1")
            End If
        Next
        AppState.Tweaks.AutoChkDriveMask.SetValue(Convert.ToInt32(sB.ToString, 2))
    End Sub

    ''' <summary>
    ''' Same encoding as SaveFirstCheckStates, applied to MountDriveListView and AutoMountDriveMask.
    ''' </summary>
    Private Sub SaveSecondCheckStates()
        Dim sB As New Text.StringBuilder
        For i As Int32 = 25 To 0 Step -1
            If Me.MountDriveListView.Items.Item(i).Checked Then
                sB = sB.Append("0")
            Else
                sB = sB.Append("1")
            End If
        Next
        AppState.Tweaks.AutoMountDriveMask.SetValue(Convert.ToInt32(sB.ToString, 2))
    End Sub

End Class
