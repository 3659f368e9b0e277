' Manages a settings page for the Windows shell context menu: checkboxes bound to Boolean tweaks,
' a list of registered applications for the Open With menu, the per-extension Open With lists, and
' the New submenu entries. The Open With and New lists are read from the registry only when their
' tab is first shown, and they are read again after each change the page makes. Two loading flags
' keep the check-change handlers from writing to the registry while rows are being filled or
' reset. The key for the application list stays open between calls, so the add, delete and check
' handlers depend on a load having run first.
Imports Microsoft.Win32
Imports System.IO
Imports System.Text.RegularExpressions
Imports WellaLor.Tweaks

Partial Friend NotInheritable Class PanelContextMenu
    Implements IActivatable
    Implements IOptionsPage

    ''' <summary>
    ''' Set when the Open With tab has started its scan, so later tab switches do not scan again.
    ''' ResetDetection clears it.
    ''' </summary>
    Private OpenWithDetected As Boolean
    ''' <summary>
    ''' True while rows are being filled or a check is being reverted. LVow_ItemChecked ignores
    ''' events while it is set.
    ''' </summary>
    Private LoadingOpenWith As Boolean
    ''' <summary>
    ''' Open key for the all-users Classes\Applications branch. LoadOpenWith replaces it, and the
    ''' add, delete and check handlers build their paths from its Name.
    ''' </summary>
    Private KEY_OpenWith As RegistryKey
    ''' <summary>
    ''' Filled by CreateRegKey in LoadOpenWith. It turns the Open With edit buttons on or off and
    ''' decides whether a check change is written or reverted.
    ''' </summary>
    Private CanWrite As Boolean
    ''' <summary>
    ''' The New tab's counterpart of OpenWithDetected.
    ''' </summary>
    Private NewDetected As Boolean
    ''' <summary>
    ''' Guards LVnew_ItemChecked in the same way that LoadingOpenWith guards the Open With list.
    ''' </summary>
    Private LoadingNew As Boolean

    Public Sub New()
        InitializeComponent()
        ' The two calls to KBT_HT are made here, once, as the page is built.
        KBT_HT.ApplyDecorations()
        KBT_HT.ApplyToolTips()
        ' Preselects the first entry type, so ButNewData and ButNewAdd have a valid SelectedIndex
        ' before the user picks one.
        CbBNewType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Ties each checkbox to its tweak through TweakBinder. Every call passes an empty array for
    ''' the extra controls.
    ''' </summary>
    Private Sub PanelContextMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.NoContextMenu, Tweak(Of Boolean)), CBnvcm, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.NoManageVerb, Tweak(Of Boolean)), CBnmmcv, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.NoPropertiesMyDocuments, Tweak(Of Boolean)), CBnpmd, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.NoPropertiesRecycleBin, Tweak(Of Boolean)), CBnprb, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.ShowSendTo, Tweak(Of Boolean)), CBst, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.ShowCopyTo, Tweak(Of Boolean)), CBct, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.ShowMoveTo, Tweak(Of Boolean)), CBmt, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.ShowEncryptMenu, Tweak(Of Boolean)), CBecm, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.NoInternetOpenWith, Tweak(Of Boolean)), CBniow, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.ShowNewMenu, Tweak(Of Boolean)), CBcmn, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.RegisterServerMenu, Tweak(Of Boolean)), CBrsmn, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.StartHighPriority, Tweak(Of Boolean)), CBcmhp, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.StartLowPriority, Tweak(Of Boolean)), CBcmlp, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.HideRunAs, Tweak(Of Boolean)), CBhrav, New Control() {})
        Call TweakBinder.Bind(CType(AppSettings.HardwareTweaks.CommandPromptHere, Tweak(Of Boolean)), CBcmdhere, New Control() {})
    End Sub

    ''' <summary>
    ''' Clears both detection flags, so each list is scanned again the next time its tab is
    ''' selected.
    ''' </summary>
    Private Sub ResetDetection() Implements IActivatable.Reset
        OpenWithDetected = False
        NewDetected = False
    End Sub

    ''' <summary>
    ''' The flag is set before the background load starts. A second tab switch during a scan
    ''' therefore cannot start a second scan.
    ''' </summary>
    Private Sub TC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC.SelectedIndexChanged
        If TC.SelectedTab Is ButOW Then
            If Not OpenWithDetected Then
                OpenWithDetected = True
                AppSettings.Status = "DetectOpenWith"
                BackgroundRunner.Run(AddressOf LoadOpenWith, False)
            End If
        ElseIf TC.SelectedTab Is ButNew Then
            If Not NewDetected Then
                NewDetected = True
                AppSettings.Status = "DetectNew"
                BackgroundRunner.Run(AddressOf LoadNew, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' File.CreateText creates each file empty, or truncates it if it already exists, so the four
    ''' standard Send To entries are put back without touching the other files in the folder.
    ''' </summary>
    Private Sub LLbsendtoreset_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLbsendtoreset.LinkClicked
        Dim sendtofolder As String = AppSettings.GetShellFolder(AppSettings.ShellFolder.SendTo)
        File.CreateText(sendtofolder & "\My Documents.mydocs").Close()
        File.CreateText(sendtofolder & "\Mail Recipient.MAPIMAIL").Close()
        File.CreateText(sendtofolder & "\Desktop (create shortcut).DESKLINK").Close()
        File.CreateText(sendtofolder & "\Compressed (zipped) Folder.ZFSendToTarget").Close()
    End Sub

    Private Sub ButSendTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSendTo.Click
        ' Opens the Send To folder in the shell, so the user can edit its entries by hand.
        Process.Start(AppSettings.GetShellFolder(AppSettings.ShellFolder.SendTo))
    End Sub

    ''' <summary>
    ''' Rewrites default shell registration values under HKEY_CLASSES_ROOT for exefile, Drive,
    ''' Directory and Folder. Each class key is first created and given its direct values, then
    ''' closed. After that, the deeper subkeys are written through their full paths.
    ''' </summary>
    Private Sub LLBrepaircm_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLBrepaircm.LinkClicked
        Dim hk As RegistryKey = Registry.ClassesRoot

        'exefile
        Dim hkExe As RegistryKey = hk.CreateSubKey("exefile")
        RegistryHelper2.SetKeyValue(hkExe, "", "Application")
        ' The byte arrays are written as binary values exactly as listed. EditFlags3 goes to the
        ' open verb, and EditFlags goes to the class key.
        Dim EditFlags() As Byte = {&H38, 7, &H0, &H0}
        Dim EditFlags3() As Byte = {0, 0, 0, 0}
        RegistryHelper2.SetKeyValue(hkExe, "EditFlags", EditFlags)
        RegistryHelper2.SetKeyValue(hkExe, "InfoTip", "prop:FileDescription;Company;FileVersion;Create;Size")
        RegistryHelper2.SetKeyValue(hkExe, "TileInfo", "prop:FileDescription;Company;FileVersion")
        hkExe.Close()

        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\exefile\DefaultIcon", "", "%1", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\exefile\shell", "", "Open", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\exefile\shell\open", "EditFlags", EditFlags3, False, Nothing)
        ' The open command passes the file itself ("%1") and then all the arguments (%*).
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\exefile\shell\open\command", "", """%1"" %*", False, Nothing)

        'Drive
        Dim hkDrive As RegistryKey = hk.CreateSubKey("Drive")
        RegistryHelper2.SetKeyValue(hkDrive, "", "Drive")
        ' This array is also written as the EditFlags of the Directory class below.
        Dim EditFlagsDrive() As Byte = {&HD2, 1, 0, 0}
        RegistryHelper2.SetKeyValue(hkDrive, "EditFlags", EditFlagsDrive)
        hkDrive.Close()

        ' Drive and Directory get the same find verb tree: a command, a ddeexec string, an empty
        ' NoActivateHandler value, and application and topic subkeys.
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell", "", "none", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell\find", "SuppressionPolicy", 128, False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell\find\command", "", "%SystemRoot%\Explorer.exe", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec", "", "[FindFolder(""%l"", %I)]", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec", "NoActivateHandler", "", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec\application", "", "Folders", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec\topic", "", "AppProperties", False, Nothing)


        'Directory
        Dim hkDirectory As RegistryKey = hk.CreateSubKey("Directory")
        RegistryHelper2.SetKeyValue(hkDirectory, "", "File Folder")
        RegistryHelper2.SetKeyValue(hkDirectory, "AlwaysShowExt", "")
        RegistryHelper2.SetKeyValue(hkDirectory, "EditFlags", EditFlagsDrive)
        RegistryHelper2.SetKeyValue(hkDirectory, "InfoTip", "prop:DocComments")
        hkDirectory.Close()

        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell", "", "none", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell\find", "SuppressionPolicy", 128, False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell\find\command", "", "%SystemRoot%\Explorer.exe", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec", "", "[FindFolder(""%l"", %I)]", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec", "NoActivateHandler", "", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec\application", "", "Folders", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec\topic", "", "AppProperties", False, Nothing)

        'Folder
        Dim hkFolder As RegistryKey = hk.CreateSubKey("Folder")
        RegistryHelper2.SetKeyValue(hkFolder, "", "Folder")
        Dim EditFlagsFolder() As Byte = {&HD2, 3, 0, 0}
        RegistryHelper2.SetKeyValue(hkFolder, "EditFlags", EditFlagsFolder)
        RegistryHelper2.SetKeyValue(hkFolder, "TileInfo", "prop:Size")
        hkFolder.Close()

        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell", "", "Open", False, Nothing)
        ' The two flag values under explore are written as given. The explore command and the
        ' ddeexec string hold the shell placeholders %I, %L, %l and %S.
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore", "BrowserFlags", 34, False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore", "ExplorerFlags", 33, False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore\command", "", "%SystemRoot%\Explorer.exe /e,/idlist,%I,%L", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec", "", "[ExploreFolder(""%l"", %I, %S)]", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec", "NoActivateHandler", "", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec\application", "", "Folders", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec\ifexec", "", "[]", False, Nothing)
        RegistryHelper2.WriteKey("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec\topic", "", "AppProperties", False, Nothing)

    End Sub
    ''' <summary>
    ''' Looks through the verbs under CommandKey\Shell for one whose command names a program file
    ''' that exists. On success it returns True with Verb and ProgramName set. Both ByRef values may
    ''' be overwritten even when it returns False, so callers must use them only after a True
    ''' result.
    ''' </summary>
    Private Shared Function DetectOpenWithVerb(ByVal CommandKey As RegistryKey, ByRef Verb As String, ByRef ProgramName As String) As Boolean
        Dim OpenWithCmd As RegistryKey = CommandKey.OpenSubKey("Shell")
        If OpenWithCmd Is Nothing Then Return False
        Dim DefaultCommand As String
        ' The character class leaves out path separators, wildcards, quotes, angle brackets, space
        ' and the pipe. A match is therefore one bare token, such as the program name at the start
        ' of a command.
        Dim pattern As String = "([^\\/:*?""<> |]+)"
        For Each VerbName As String In OpenWithCmd.GetSubKeyNames
            Dim verbkey As RegistryKey = OpenWithCmd.OpenSubKey(VerbName & "\command")
            If verbkey Is Nothing Then Continue For
            DefaultCommand = CStr(RegistryHelper2.ReadKey(verbkey, "", ""))
            verbkey.Close()
            ' Verbs with an empty default command are skipped.
            If DefaultCommand.Length Then
                Verb = VerbName
                ProgramName = BinaryFlagReader.GetFileNameFromCommand(DefaultCommand)
                ' A verb whose parsed file name is non-empty but does not exist falls through to
                ' the next verb.
                If File.Exists(ProgramName) Then OpenWithCmd.Close() : Return True
                ' The fallback for commands from which no file name could be parsed. A command
                ' holding a drive path (":\") is given up. Otherwise the first bare token is taken
                ' and ".exe" is added if missing, so "notepad %1" becomes "notepad.exe".
                If ProgramName.Length <= 0 Then
                    If DefaultCommand.Contains(":\") Then Continue For
                    ProgramName = Regex.Match(DefaultCommand, pattern).Value.Trim
                    If ProgramName.EndsWith(".exe", StringComparison.CurrentCultureIgnoreCase) = False Then ProgramName &= ".exe"
                    ' For rundll32 the DLL is used instead. In "rundll32.exe viewer.dll,Show %1",
                    ' the second pattern matches " viewer.dll", and after trimming this gives
                    ' "viewer.dll".
                    If String.Compare(ProgramName, "rundll32.exe", True) = 0 Then
                        ProgramName = Regex.Match(DefaultCommand, "([ ]+[^\\/:*?""<> |]+.dll)").Value.Trim
                    End If

                    ' The bare name is tried first in the Windows folder and then in the system
                    ' folder. The first match is returned as a full path.
                    If File.Exists(RegistryHelper2.WindowsFolder & "\" & ProgramName) Then
                        ProgramName = RegistryHelper2.WindowsFolder & "\" & ProgramName
                        OpenWithCmd.Close()
                        Return True
                    End If
                    If File.Exists(RegistryHelper2.SystemFolder & "\" & ProgramName) Then
                        ProgramName = RegistryHelper2.SystemFolder & "\" & ProgramName
                        OpenWithCmd.Close()
                        Return True
                    End If
                End If
            End If
        Next
        OpenWithCmd.Close()
        Return False
    End Function
    ''' <summary>
    ''' Fills LVow with one row per Classes\Applications subkey that has a usable verb. The columns
    ''' are the program's file description, the verb's command, and the subkey name. Column 2 (the
    ''' subkey name) is the handle that the delete, check and per-extension handlers use.
    ''' </summary>
    Private Sub LoadOpenWith()
        LoadingOpenWith = True
        LVow.Items.Clear()
        ILinvisible.Images.Clear()
        LVow.BeginUpdate()
        ' The previous key is closed before it is replaced, so reloading after an add does not
        ' leave handles open.
        If KEY_OpenWith IsNot Nothing Then KEY_OpenWith.Close()
        KEY_OpenWith = RegistryHelper.CreateRegKey(RegistryHelper2.AllUsers & "Classes\Applications", CanWrite, True)
        ' The four edit buttons follow write access to the Applications key.
        Butowdel.Enabled = CanWrite : Butowadd.Enabled = CanWrite : Butowsl.Enabled = CanWrite : Butowrpdel.Enabled = CanWrite
        If KEY_OpenWith IsNot Nothing Then
            ' The shell32 icon is the first image added to the cleared list. Application icons
            ' that follow are stored under their subkey names.
            Dim ICduoicac As Icon = IconProvider.GetIconFromString(RegistryHelper2.SystemFolder & "\shell32.dll,2", True)
            ILinvisible.Images.Add(ICduoicac)
            For Each ghutmamay As String In KEY_OpenWith.GetSubKeyNames
                Dim KeyCuaFile As RegistryKey = KEY_OpenWith.OpenSubKey(ghutmamay)
                Dim quatrinh As String = "", chitietquatrinh As String = ""
                If DetectOpenWithVerb(KeyCuaFile, quatrinh, chitietquatrinh) Then
                    Dim OpenWith As FileVersionInfo = FileVersionInfo.GetVersionInfo(chitietquatrinh)
                    Dim itm As ListViewItem = LVow.Items.Add(OpenWith.FileDescription)
                    itm.SubItems.Add(RegistryHelper2.ReadSubKeyValue(KeyCuaFile, "shell\" & quatrinh & "\command", "", ""))
                    itm.SubItems.Add(ghutmamay)
                    ' A row is checked unless RegistryHelper.CheckKey reports NoOpenWith for that
                    ' application's key. LVow_ItemChecked writes the same marker back.
                    itm.Checked = Not RegistryHelper.CheckKey(KEY_OpenWith.Name & "\" & ghutmamay, "NoOpenWith")

                    'tim icon cho phan mo rong
                    Dim Ic As Icon = IconProvider.GetIconFromString(chitietquatrinh)
                    ' An icon that cannot be added leaves the row without an image instead of
                    ' stopping the load.
                    If Ic IsNot Nothing Then
                        Try
                            ILinvisible.Images.Add(ghutmamay, Ic)
                            itm.ImageKey = ghutmamay
                        Catch
                        End Try
                    End If
                End If
                KeyCuaFile.Close()
            Next
        End If
        LVow.EndUpdate()
        LoadingOpenWith = False
    End Sub

    ''' <summary>
    ''' Deletes the Applications subkey named in column 2 of each selected row. If one deletion
    ''' fails, that row stays in the list and the loop moves on to the next row.
    ''' </summary>
    Private Sub Butowdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowdel.Click
        Dim itm As ListViewItem
        For Each itm In LVow.SelectedItems
            Try
                RegistryHelper2.DeleteKey(KEY_OpenWith.Name & "\" & itm.SubItems(2).Text)
                itm.Remove()
            Catch
            End Try
        Next
    End Sub

    Private Sub Butowsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowsl.Click
        OpenFileDialog1.Filter = "*.exe|*.exe"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then TBowadd.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Needs KEY_OpenWith to be open, which means LoadOpenWith must already have run. An empty text
    ''' box only marks the field as an error.
    ''' </summary>
    Private Sub Butowadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowadd.Click
        Dim macdinh As String = TBowadd.Text
        If macdinh.Length > 0 Then
            AppSettings.ErrorMarker.Clear()
            ' Each added program gets a fresh WellaLorN.exe subkey, and the text is stored as the
            ' open command exactly as typed. The list is then reloaded so the new row carries its
            ' key name.
            RegistryHelper2.WriteKey(KEY_OpenWith, GetAutoCmdString(macdinh) & "\shell\open\command", "", macdinh)
            LoadOpenWith()
        Else
            AppSettings.ErrorMarker.ShowError(TBowadd, 0)
        End If
    End Sub

    ''' <summary>
    ''' Returns the first subkey name in the numbered series that does not yet exist under
    ''' KEY_OpenWith.
    ''' </summary>
    Private Function GetAutoCmdString(ByVal ProgramName As String) As String
        Dim kaite As Integer
        ' The counter is incremented before the first test, so the first candidate is WellaLor1.exe.
        ' For example, if WellaLor1.exe and WellaLor2.exe exist, this returns WellaLor3.exe.
        Do : kaite += 1 : Loop Until KEY_OpenWith.OpenSubKey("WellaLor" & CStr(kaite) & ".exe") Is Nothing
        Return "WellaLor" & CStr(kaite) & ".exe"
    End Function

    ''' <summary>
    ''' A checked row has its NoOpenWith value removed, and an unchecked row gets an empty
    ''' NoOpenWith value. Without write access, the click is undone, and the flag keeps that undo
    ''' from running this handler again.
    ''' </summary>
    Private Sub LVow_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LVow.ItemChecked
        If LoadingOpenWith Then Exit Sub
        If CanWrite Then
            If e.Item.Checked Then
                RegistryHelper2.DeleteValue(KEY_OpenWith, e.Item.SubItems(2).Text, "NoOpenWith")
            Else
                RegistryHelper2.WriteKey(KEY_OpenWith, e.Item.SubItems(2).Text, "NoOpenWith", "")
            End If
        Else
            LoadingOpenWith = True
            e.Item.Checked = Not e.Item.Checked
            LoadingOpenWith = False
        End If
    End Sub


#Region "Open With"

    ''' <summary>
    ''' Lists the Open With entries for the extension typed in TBowrp from four places: the per-user
    ''' FileExts OpenWithList and OpenWithProgids, and the all-users Classes\&lt;ext&gt;
    ''' OpenWithList and OpenWithProgids. Column 1 holds the registry key path, and column 2 holds
    ''' the value name. Column 2 is empty for entries stored as subkeys, and Butowrpdel relies on
    ''' this.
    ''' </summary>
    Private Sub Butowrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowrp.Click
        LVowrp.Items.Clear()
        If TBowrp.TextLength = 0 Then Exit Sub
        Dim cm As String = TBowrp.Text
        Dim CRK_OW As RegistryKey, CMDComOW As String
        CRK_OW = RegistryHelper.CreateRegKey(RegistryHelper2.CurrentUser & "Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & cm & "\OpenWithList", False)
        If CRK_OW IsNot Nothing Then
            Dim itmOW1 As ListViewItem, itmOW2 As ListViewItem
            ' OpenWithList values hold application names. Only those that match a row already
            ' loaded into LVow are shown, so this source (and the all-users OpenWithList below)
            ' yields nothing until the Open With tab has been scanned.
            For Each DuoiChuoi As String In CRK_OW.GetValueNames
                CMDComOW = CStr(CRK_OW.GetValue(DuoiChuoi, ""))
                For Each itmOW1 In LVow.Items
                    If itmOW1.SubItems(2).Text.ToLower = CMDComOW.ToLower Then
                        itmOW2 = LVowrp.Items.Add(itmOW1.Text)
                        itmOW2.SubItems.Add(CRK_OW.Name)
                        itmOW2.SubItems.Add(DuoiChuoi)
                        ' The image key is the application subkey name, the same key that
                        ' LoadOpenWith stored the icon under.
                        itmOW2.ImageKey = CMDComOW
                    End If
                Next
            Next
        End If
        CRK_OW = RegistryHelper.CreateRegKey(RegistryHelper2.CurrentUser & "Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & cm & "\OpenWithProgids", False)
        If CRK_OW IsNot Nothing Then
            ' OpenWithProgids value names are ProgIDs. Each one is resolved through its Classes
            ' key and DetectOpenWithVerb, instead of being matched against LVow.
            For Each DuoiChuoi As String In CRK_OW.GetValueNames
                Dim CreateKeyOWBO As RegistryKey = RegistryHelper.CreateRegKey(RegistryHelper2.AllUsers & "Classes\" & DuoiChuoi, False)
                If CreateKeyOWBO Is Nothing Then Continue For
                Dim ProgramName As String = ""
                Dim VerbName As String = ""
                If DetectOpenWithVerb(CreateKeyOWBO, VerbName, ProgramName) Then
                    Dim OpenWith As FileVersionInfo = FileVersionInfo.GetVersionInfo(ProgramName)
                    Dim itmOW1 As ListViewItem = LVowrp.Items.Add(OpenWith.FileDescription)
                    itmOW1.SubItems.Add(CRK_OW.Name)
                    itmOW1.SubItems.Add(DuoiChuoi)

                    'tim icon cho phan mo rong
                    Dim Ic As Icon = IconProvider.GetIconFromString(ProgramName)
                    If Ic IsNot Nothing Then
                        Try
                            ILinvisible.Images.Add(DuoiChuoi, Ic)
                            itmOW1.ImageKey = DuoiChuoi
                        Catch
                        End Try
                    End If
                End If
            Next
        End If
        CRK_OW = RegistryHelper.CreateRegKey(RegistryHelper2.AllUsers & "Classes\" & cm & "\OpenWithList", False)
        If CRK_OW IsNot Nothing Then
            Dim itmOW1 As ListViewItem, itmOW2 As ListViewItem
            ' Here the applications are subkey names, not value data. The full subkey path goes
            ' into column 1, and column 2 is left empty, so a delete removes the whole subkey.
            For Each DuoiChuoi As String In CRK_OW.GetSubKeyNames
                CMDComOW = DuoiChuoi
                For Each itmOW1 In LVow.Items
                    If String.Compare(itmOW1.SubItems(2).Text, CMDComOW, True) = 0 Then
                        itmOW2 = LVowrp.Items.Add(itmOW1.Text)
                        itmOW2.SubItems.Add(CRK_OW.Name & "\" & CMDComOW)
                        itmOW2.SubItems.Add("")
                        itmOW2.ImageKey = CMDComOW
                    End If
                Next
            Next
        End If
        CRK_OW = RegistryHelper.CreateRegKey(RegistryHelper2.AllUsers & "Classes\" & cm & "\OpenWithProgids", False)
        If CRK_OW IsNot Nothing Then
            For Each DuoiChuoi As String In CRK_OW.GetValueNames
                Dim keyCMDComOW As RegistryKey = RegistryHelper.CreateRegKey(RegistryHelper2.AllUsers & "Classes\" & DuoiChuoi, False)
                If keyCMDComOW Is Nothing Then Continue For
                Dim Command As String = ""
                Dim VerbName As String = ""
                If DetectOpenWithVerb(keyCMDComOW, VerbName, Command) Then
                    Dim OpenWith As FileVersionInfo = FileVersionInfo.GetVersionInfo(Command)
                    Dim itmOW2 As ListViewItem = LVowrp.Items.Add(OpenWith.FileDescription)
                    itmOW2.SubItems.Add(CRK_OW.Name)
                    itmOW2.SubItems.Add(DuoiChuoi)

                    'tim icon cho phan mo rong
                    Dim Ic As Icon = IconProvider.GetIconFromString(Command)
                    If Ic IsNot Nothing Then
                        Try
                            ILinvisible.Images.Add(DuoiChuoi, Ic)
                            itmOW2.ImageKey = DuoiChuoi
                        Catch
                        End Try
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Deletes the whole key for rows with an empty column 2. Other rows lose only the value named
    ''' in column 2, under the key path in column 1.
    ''' </summary>
    Private Sub Butowrpdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowrpdel.Click
        Dim itmOW As ListViewItem
        For Each itmOW In LVowrp.SelectedItems
            If itmOW.SubItems(2).Text.Length = 0 Then
                RegistryHelper2.DeleteKey(itmOW.SubItems(1).Text)
                itmOW.Remove()
            Else
                RegistryHelper2.DeleteValue(itmOW.SubItems(1).Text, itmOW.SubItems(2).Text)
                itmOW.Remove()
            End If
        Next
    End Sub

#End Region

    ''' <summary>
    ''' Lists the Classes subkeys whose names start with a dot that ContextMenuEntry reports as
    ''' present in any state. Each row is checked when the entry shows in the New menu. The type is
    ''' shown as the CbBNewType text at index Status.Type, and the entry object is kept in Tag for
    ''' the edit buttons.
    ''' </summary>
    Private Sub LoadNew()
        LoadingNew = True
        LVnew.BeginUpdate()
        LVnew.Items.Clear()
        ILnew.Images.Clear()
        Dim KeyNew As RegistryKey = RegistryHelper.CreateRegKey(RegistryHelper2.AllUsers & "Classes", False)
        If KeyNew IsNot Nothing Then
            For Each ghutmamay As String In KeyNew.GetSubKeyNames
                If ghutmamay.Length = 0 Then Continue For
                ' The subkey list is treated as sorted. Names below "." are skipped, and the loop
                ' stops at the first name above ".", so only names beginning with a dot are
                ' examined.
                If ghutmamay(0) < "." Then Continue For
                If ghutmamay(0) > "." Then Exit For
                Dim ExtInfo As New RegistryClassEntry(ghutmamay, True, True)
                Dim Status As ContextMenuEntry = ExtInfo.GetStatus
                If Not Status.Status = ContextMenuEntry.Stat.NotExist Then
                    Dim itm As ListViewItem = LVnew.Items.Add(ghutmamay)
                    itm.SubItems.Add(ExtInfo.DescriptionString)
                    itm.Checked = Status.Status = ContextMenuEntry.Stat.ShowInNew
                    ' Status.Type must be a valid index into CbBNewType.Items. The same index is
                    ' passed back as SelectedIndex when entries are added or changed.
                    itm.SubItems.Add(CbBNewType.Items(Status.Type))
                    itm.SubItems.Add(Status.Data)

                    'tim icon cho phan mo rong
                    Dim Ic As Icon = IconProvider.GetIconFromString(ExtInfo.GetDefaultIconString, True)
                    If Ic IsNot Nothing Then
                        Try
                            ILnew.Images.Add(ghutmamay, Ic)
                            itm.ImageKey = ghutmamay
                        Catch
                        End Try
                    End If
                    itm.Tag = Status
                End If
            Next
        End If
        LVnew.EndUpdate()
        LoadingNew = False
    End Sub

    ''' <summary>
    ''' With several rows selected, the editor fields keep their current contents.
    ''' </summary>
    Private Sub LVnew_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVnew.SelectedIndexChanged
        Select Case LVnew.SelectedItems.Count
            Case 0
                TBnew.Clear()
                TBNewData.Clear()
            Case 1
                Dim Item As ListViewItem = LVnew.SelectedItems(0)
                TBnew.Text = Item.Text
                CbBNewType.Text = Item.SubItems(2).Text
                TBNewData.Text = Item.SubItems(3).Text
        End Select
    End Sub

    ''' <summary>
    ''' Acts only when exactly one row is selected. It passes the entry's key name and status to
    ''' ExplorerLauncher.OpenRegistry.
    ''' </summary>
    Private Sub ButNewGoto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNewGoto.Click
        If LVnew.SelectedItems.Count <> 1 Then Exit Sub
        Dim Item As ListViewItem = LVnew.SelectedItems(0)
        Dim Status As ContextMenuEntry = CType(Item.Tag, ContextMenuEntry)
        ExplorerLauncher.OpenRegistry(Status.Key.Name, Status.Status)
    End Sub

    ''' <summary>
    ''' Each selected entry deletes its own key through its ContextMenuEntry. The whole list is then
    ''' reloaded instead of removing rows one by one.
    ''' </summary>
    Private Sub ButNewDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNewDel.Click
        Dim Item As ListViewItem
        For Each Item In LVnew.SelectedItems
            CType(Item.Tag, ContextMenuEntry).DeleteKey()
        Next
        LoadNew()
    End Sub

    ''' <summary>
    ''' Every type except "NullFile" needs data. An error mark is shown on the first field that is
    ''' missing, and nothing is written.
    ''' </summary>
    Private Sub ButNewAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNewAdd.Click
        If TBnew.TextLength = 0 Then
            AppSettings.ErrorMarker.ShowError(TBnew, 0)
            Exit Sub
        End If
        If CbBNewType.Text <> "NullFile" Then
            If TBNewData.TextLength = 0 Then
                AppSettings.ErrorMarker.ShowError(TBNewData, 0)
                Exit Sub
            End If
        End If
        AppSettings.ErrorMarker.Clear()
        Dim DuoiFileMoi As New ContextMenuEntry(TBnew.Text)
        DuoiFileMoi.AddKey(CbBNewType.SelectedIndex, TBNewData.Text)
        LoadNew()
    End Sub

    ''' <summary>
    ''' The same type and data are applied to every selected entry. Each row is then refreshed from
    ''' the entry's new status.
    ''' </summary>
    Private Sub ButNewChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNewChange.Click
        Dim Item As ListViewItem
        For Each Item In LVnew.SelectedItems
            CType(Item.Tag, ContextMenuEntry).ChangeKey(CbBNewType.SelectedIndex, TBNewData.Text)
            ChangeNewItem(Item)
        Next
    End Sub

    ''' <summary>
    ''' Setting ShowInNew changes the entry. ChangeNewItem then reads the status back, so the
    ''' checkbox shows what was actually stored.
    ''' </summary>
    Private Sub LVnew_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LVnew.ItemChecked
        If LoadingNew Then Exit Sub
        Dim Item As ListViewItem = e.Item
        CType(Item.Tag, ContextMenuEntry).ShowInNew = Item.Checked
        ChangeNewItem(Item)
    End Sub

    ''' <summary>
    ''' LoadingNew is raised while the row is rewritten. Without it, setting Checked would run
    ''' LVnew_ItemChecked again.
    ''' </summary>
    Private Sub ChangeNewItem(ByVal Item As ListViewItem)
        LoadingNew = True
        Dim Status As ContextMenuEntry = CType(Item.Tag, ContextMenuEntry)
        Status.UpdateStatus()
        Item.Checked = Status.Status = ContextMenuEntry.Stat.ShowInNew
        Item.SubItems(2).Text = CStr(CbBNewType.Items(Status.Type))
        Item.SubItems(3).Text = Status.Data
        LoadingNew = False
    End Sub

    ''' <summary>
    ''' Type index 0 stores the chosen file's path. Index 1 stores a quoted command line, so
    ''' C:\Tools\ed.exe becomes "C:\Tools\ed.exe" "%1". Other types have no browse action.
    ''' </summary>
    Private Sub ButNewData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButNewData.Click
        Select Case CbBNewType.SelectedIndex
            Case 0
                OpenFileDialog1.Filter = "*.*|*.*"
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then TBNewData.Text = OpenFileDialog1.FileName
            Case 1
                OpenFileDialog1.Filter = "*.exe|*.exe|*.*|*.*"
                If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then TBNewData.Text = """" & OpenFileDialog1.FileName & """ ""%1"""
        End Select
    End Sub

    ''' <summary>
    ''' Opens the common templates folder, the user templates folder, and the ShellNew folder under
    ''' Windows. Each one has its own Try, so a folder that fails to open does not stop the others.
    ''' </summary>
    Private Sub ButNewTmpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButNewTmpl.Click
        Try
            Process.Start(AppSettings.GetShellFolder(AppSettings.ShellFolder.Common_Templates))
        Catch

        End Try
        Try
            Process.Start(AppSettings.GetShellFolder(AppSettings.ShellFolder.Templates))
        Catch

        End Try
        Try
            Process.Start(RegistryHelper2.WindowsFolder & "\ShellNew")
        Catch

        End Try
    End Sub

    ''' <summary>
    ''' The page takes no action on activation or on state save and load. Its lists are refreshed
    ''' only through tab selection and ResetDetection.
    ''' </summary>
    Private Sub SetActive(ByVal active As Boolean) Implements IActivatable.SetActive
    End Sub

    Private Sub SaveState(ByVal state As PanelState) Implements IOptionsPage.SaveState
    End Sub

    Private Sub LoadState(ByVal state As PanelState) Implements IOptionsPage.LoadState
    End Sub

    ''' <summary>
    ''' A fixed identifier for this page.
    ''' </summary>
    Private Function GetPageName() As String Implements IOptionsPage.GetPageName
        Return "WellaLor.PanelContextMenu"
    End Function
End Class
