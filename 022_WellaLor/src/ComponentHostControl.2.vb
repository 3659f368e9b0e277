' Backs an options page that edits Explorer and shell tweaks: the constructor and Load handler
' fill lists and bind each tweak setting to its controls, and Activate then reloads the live state
' of five areas (places bar, shell folders, autorun masks, drive letters, colours). Most buttons
' share DispatchControlAction, which routes by control name to save or reset routines, while the
' other handlers are wired one per control. The shell-folder key stays open in a field between
' loading and applying an edit. The drive-letter lists and the cached Run value names are kept in
' memory and updated after each map or unmap instead of being rescanned.
Imports Microsoft.Win32

Friend NotInheritable Class ComponentHostControl
    Implements IActivatable, IOptionsPage

    ''' <summary>
    ''' Passed to OpenKeyWithAccess when the shell-folder key is opened; after that call it decides
    ''' whether the apply and browse buttons for shell folders are enabled.
    ''' </summary>
    Private shellFoldersWritable As Boolean = False
    ''' <summary>
    ''' Matched index-for-index with the PlaceCombo entries: index k of this array is the number
    ''' stored in the registry for combo entry k. Entry 13 is -1, which pairs with the combo's
    ''' "none" entry and with the -1 default used when a place value is absent.
    ''' </summary>
    Private placeNumbers As Integer() = {0, 6, 5, 13, 14, 17, 18, 34, 39, 8, 46, 53, 55, -1}
    ''' <summary>
    ''' The five registry value names of the places bar, in row order; PlacesList is assumed to hold
    ''' exactly five rows in the same order.
    ''' </summary>
    Private placeValueNames As String() = {"Place0", "Place1", "Place2", "Place3", "Place4"}

    Public Sub New()
        InitializeComponent()
        ' DriveTypeList must end up with at least eight items, because LoadAutoRunState and
        ' SaveAutoRunMask index items 0 to 7 directly.
        DriveTypeList.InitColumns()
        DriveTypeList.InitItems()

        Dim i As Integer
        ' Adds the letters A to Z (character codes 65 to 90) so that item index j is drive letter
        ' j. The hidden-drive mask relies on this, with bit 0 standing for A.
        For i = 0 To 25
            Dim c As Char = Convert.ToChar(i + 65)
            HiddenDriveList.Items.Add(CStr(c))
        Next
    End Sub

    Private Sub HandleLoad(sender As Object, e As System.EventArgs) Handles MyBase.Load

        ' Binds each tweak to its editor control. Where a reset button is given it is passed along
        ' with the editor, and the trailing array carries related labels; an empty array means
        ' there are none.
        TweakBinder.Bind(AppSettings.HardwareTweaks.ToolbarBackBitmap, ToolbarBitmapText, ToolbarBitmapResetButton, New Control() {ColumnZeroLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.EnableWin8Panels, cbEnableWin8Panels, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.GrayCommondlg32, cbGrayCommondlg32, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.LinksFolderName, LinksFolderText, LinksFolderResetButton, New Control() {LinksFolderLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.DetectVideoDescription, cbDetectVideoDescription, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.CustomPlacesBar, CustomPlacesCheck, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.EnableSpeechRecognition, cbEnableSpeechRecognition, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.CopyShellFolderData, CopyDataCheck, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.DriveLetterOrder, DriveLetterOrderCombo, DriveLetterOrderResetButton, New Control() {DriveLetterOrderLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.ThumbnailSize, ThumbnailSizeInput, ThumbnailSizeResetButton, New Control() {ThumbnailLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.ThumbnailQuality, ThumbnailQualityInput, ThumbnailQualityResetButton, New Control() {ThumbnailLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.PlaceIsFolder, PlaceFolderCheck, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.BagMruSize, BagMruSizeInput, BagMruSizeResetButton, New Control() {BagMruSizeLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.EnableShowFileExtensions, cbShowFileExt, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.Explorer, cbExplorer, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.HideIcons, cbHideIcons, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisplayCloseButton, cbDisplayCloseButton, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.HideItem, cbHideItem, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.NotebookNodes, nudNotebookNodes, btnResetNotebook, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.GrayHideItem, cbGrayHideItem, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.MoveShellFolderData, MoveDataCheck, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.VirtualDrive, cbVd, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.WallpaperDirectory, WallpaperDirectoryText, WallpaperDirectoryResetButton, New Control() {WallpaperDirectoryLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.MediaPlayerTitleBar, MediaPlayerTitleText, MediaPlayerTitleResetButton, New Control() {MediaPlayerTitleLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.InternetExplorerWindowTitle, InternetExplorerTitleText, InternetExplorerTitleResetButton, New Control() {InternetExplorerTitleLabel})
        TweakBinder.Bind(AppSettings.HardwareTweaks.Dwm, cbDwm, New Control() {})
        TweakBinder.Bind(AppSettings.HardwareTweaks.AutoSpeech, cbAutoSpeech, New Control() {})

    End Sub

    Private Sub Activate() Implements IActivatable.Activate
        ' Each loader re-reads the current state and clears its lists first, so calling Activate
        ' again refreshes the page. Status is updated to the step name before each step starts.
        AppSettings.Status = "LoadPlaceBar" : LoadPlacesBar()
        AppSettings.Status = "LoadShellFolder" : LoadShellFolders()
        AppSettings.Status = "LoadAutoRun" : LoadAutoRunState()
        AppSettings.Status = "DetectVD" : LoadDriveState()
        AppSettings.Status = "DetectColor" : LoadColors()
    End Sub

    ''' <summary>
    ''' One shared click handler for several buttons; it picks the action by comparing the sender's
    ''' Name with each known button's Name. A sender that matches none of them still updates Status
    ''' but does nothing else.
    ''' </summary>
    Private Sub DispatchControlAction(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim ctl As Control = CType(sender, Control)
        AppSettings.Status = ctl.Name
        Select Case ctl.Name
            Case ColorOneButton.Name
                PickColorOne()
            Case ColorTwoButton.Name
                PickColorTwo()
            Case ColorThreeButton.Name
                PickColor()
            Case DefaultsButton.Name
                ApplyDefaults()
            Case ResetPlacesButton.Name
                ResetComdlgPolicy()
            Case ApplyPlacesButton.Name
                SavePlacesBar()
            Case ApplyShellFolderButton.Name
                ApplyShellFolderEdit()
            Case ApplyAutoRunButton.Name
                SaveAutoRunMask()
            Case ApplyHiddenDrivesButton.Name
                SaveHiddenDriveMask()
        End Select
    End Sub

    Private Sub UnregisterShmedia(ByVal sender As Object, ByVal e As System.EventArgs)
        ' regsvr32 with /u unregisters and with /s suppresses its message boxes. The DLL path is
        ' quoted because the system directory may contain spaces.
        Process.Start("regsvr32.exe", "/u /s """ & RegistryHelper2.SystemDirectory & "\shmedia.dll""")
    End Sub

    Private Sub RegisterShmedia(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("regsvr32.exe", "/s """ & RegistryHelper2.SystemDirectory & "\shmedia.dll""")
    End Sub

    Private Sub UnregisterShimgvw(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("regsvr32.exe", "/u /s """ & RegistryHelper2.SystemDirectory & "\shimgvw.dll""")
    End Sub

    Private Sub RegisterShimgvw(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("regsvr32.exe", "/s """ & RegistryHelper2.SystemDirectory & "\shimgvw.dll""")
    End Sub

    Private Sub UnregisterZipfldr(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("regsvr32.exe", "/u /s """ & RegistryHelper2.SystemDirectory & "\zipfldr.dll""")
    End Sub

    Private Sub RegisterZipfldr(ByVal sender As Object, ByVal e As System.EventArgs)
        Process.Start("regsvr32.exe", "/s """ & RegistryHelper2.SystemDirectory & "\zipfldr.dll""")
    End Sub

    Private Sub BrowseFolder2(ByVal sender As Object, ByVal e As System.EventArgs)
        If FolderDialog.ShowDialog <> DialogResult.Cancel Then WallpaperDirectoryText.Text = FolderDialog.SelectedPath
    End Sub

    Private Sub BrowseBitmap(ByVal sender As Object, ByVal e As System.EventArgs)
        ' FileDialog is shared with BrowseForPlace, which clears this filter again before using
        ' it.
        FileDialog.Filter = "*.bmp|*.bmp"
        If FileDialog.ShowDialog <> DialogResult.Cancel Then ToolbarBitmapText.Text = FileDialog.FileName
    End Sub

#Region "Shell Folder"

    Private shellFoldersKey As RegistryKey

    ''' <summary>
    ''' Lists every value under the Explorer "Shell Folders" key as a name and path row, with the
    ''' folder's icon when the path exists and red text when it does not.
    ''' </summary>
    Private Sub LoadShellFolders()
        ShellFolderList.Items.Clear()

        ' The previous key is closed before it is reopened, because the handle is kept in a field
        ' for ApplyShellFolderEdit to write through later.
        If shellFoldersKey IsNot Nothing Then shellFoldersKey.Close()
        shellFoldersKey = RegistryHelper.OpenKeyWithAccess(RegistryHelper2.ExplorerKeyPath & "\Shell Folders", shellFoldersWritable)
        ApplyShellFolderButton.Enabled = shellFoldersWritable
        BrowseShellFolderButton.Enabled = shellFoldersWritable
        If shellFoldersKey IsNot Nothing Then

            Dim imgList As ImageList
            ' The image list is created once and reused on later reloads; each icon is stored
            ' under the value name, and the row refers to it through ImageKey.
            If ShellFolderList.SmallImageList Is Nothing Then
                imgList = New ImageList()
                imgList.ColorDepth = ColorDepth.Depth32Bit
                ShellFolderList.SmallImageList = imgList
            Else
                imgList = ShellFolderList.SmallImageList
            End If

            For Each Key As String In shellFoldersKey.GetValueNames
                Dim item As ListViewItem
                Dim val As String = CStr(shellFoldersKey.GetValue(Key))
                Dim img As FolderIconLoader

                item = ShellFolderList.Items.Add(Key)
                item.SubItems.Add(val)

                If IO.Directory.Exists(val) Then
                    img = New FolderIconLoader(val)
                    Try
                        imgList.Images.Add(Key, img.GetBitmap(True))
                        item.ImageKey = Key
                    Catch
                    End Try
                Else
                    item.ForeColor = Color.Red
                End If
            Next
        End If

        ' Resets the detail labels to the bare column headers, since the list was rebuilt and no
        ' row is selected.
        ShellFolderNameLabel.Text = ShellFolderList.Columns(0).Text & " : "
        ShellFolderPathLabel.Text = ShellFolderList.Columns(1).Text & " : "
    End Sub

    Private Sub BrowseTargetFolder(ByVal sender As Object, ByVal e As System.EventArgs)
        If FolderDialog.ShowDialog <> DialogResult.Cancel Then ShellFolderPathText.Text = FolderDialog.SelectedPath
    End Sub

    ''' <summary>
    ''' Does nothing without a selected row; an empty path shows an input error instead. Otherwise
    ''' it updates the row, writes the new path under the row's value name, and only then copies or
    ''' moves the old folder's contents.
    ''' </summary>
    Private Sub ApplyShellFolderEdit()
        If ShellFolderList.SelectedItems.Count = 0 Then Exit Sub
        If ShellFolderPathText.TextLength = 0 Then AppSettings.InputErrors.ShowError(ShellFolderPathText, ErrorKind.EmptyText) : Exit Sub

        ' The old path is captured before the row text is overwritten, because it is the source
        ' for the copy or move below.
        Dim LastPath As String = ShellFolderList.SelectedItems(0).SubItems(1).Text
        ShellFolderList.SelectedItems(0).SubItems(1).Text = ShellFolderPathText.Text
        RegistryHelper2.WriteValue(shellFoldersKey, ShellFolderList.SelectedItems(0).Text, ShellFolderPathText.Text)
        ' If both boxes are checked, the data is first copied and then moved, each time
        ' overwriting existing files at the target.
        If CopyDataCheck.Checked = True Then
            FileIO.FileSystem.CopyDirectory(LastPath, ShellFolderPathText.Text, True)
        End If
        If MoveDataCheck.Checked = True Then
            FileIO.FileSystem.MoveDirectory(LastPath, ShellFolderPathText.Text, True)
        End If
    End Sub

    Private Sub UpdateColumnLabels(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)
        ShellFolderNameLabel.Text = ShellFolderList.Columns(0).Text & " : " & e.Item.Text
        ShellFolderPathLabel.Text = ShellFolderList.Columns(1).Text & " : " & e.Item.SubItems(1).Text
    End Sub

    Private Sub OpenSelectedFolder(ByVal sender As Object, ByVal e As System.EventArgs)
        If ShellFolderList.SelectedItems.Count = 1 Then
            Try
                ' Opens the selected path through the shell; a missing folder or any other failure
                ' is shown as a message instead of being thrown.
                Process.Start(ShellFolderList.SelectedItems(0).SubItems(1).Text)
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub
#End Region

#Region "AutoRun"

    ''' <summary>
    ''' Turns two stored masks into check marks. A set bit means unchecked, and a clear bit means
    ''' checked, so the inverted form is what gets shown.
    ''' </summary>
    Private Sub LoadAutoRunState()
        Dim autoRunBits, driveBits As String
        Dim autoRunBytes As Byte()
        Dim i, hiddenMask As Integer
        Dim driveBytes As Byte()
        Dim j As Integer

        ' The setting may hold a number or a byte array. If the numeric conversion throws, the
        ' first byte of the array is used. Either way the result is an eight-character binary
        ' string with the most significant bit first.
        Try
            autoRunBits = Convert.ToString(AppSettings.HardwareTweaks.DriveTypeAutoRun.Value, 2).ToString().PadLeft(8, "0"c)
        Catch
            autoRunBytes = CType(AppSettings.HardwareTweaks.DriveTypeAutoRun.Value, Byte())
            autoRunBits = Convert.ToString(autoRunBytes(0), 2).ToString().PadLeft(8, "0"c)
        End Try
        For i = 0 To 7
            ' Character 7 - i is bit i. For example, 254 gives "11111110", so only item 0 (bit 0)
            ' reads "0" and is checked.
            DriveTypeList.Items(i).Checked = CStr(autoRunBits(7 - i)) = "0"
        Next

        Try
            hiddenMask = CInt(AppSettings.HardwareTweaks.HiddenDrives.Value)
            driveBits = Convert.ToString(hiddenMask, 2).PadLeft(26, "0"c)
        Catch
            driveBytes = CType(AppSettings.HardwareTweaks.HiddenDrives.Value, Byte())
            ' The little-endian bytes are joined from high to low. The top byte gives two bits and
            ' the other three give eight each, making the 26 characters that cover A to Z.
            driveBits = Convert.ToString(driveBytes(3), 2).PadLeft(2, "0"c) & Convert.ToString(driveBytes(2), 2).PadLeft(8, "0"c) & Convert.ToString(driveBytes(1), 2).PadLeft(8, "0"c) & Convert.ToString(driveBytes(0), 2).PadLeft(8, "0"c)
        End Try
        For j = 0 To 25
            ' Character 25 - j is bit j, so drive A (item 0) maps to the lowest bit.
            HiddenDriveList.Items(j).Checked = CStr(driveBits(25 - j)) = "0"
        Next
    End Sub

    ''' <summary>
    ''' Builds the mask from item 7 down to item 0, so the first character becomes the most
    ''' significant bit.
    ''' </summary>
    Private Sub SaveAutoRunMask()
        Dim bits As String = ""
        Dim i As Integer
        For i = 7 To 0 Step -1
            ' CInt(True) is -1 and CInt(False) is 0, so the string holds "-1" for each checked
            ' item and "0" for each unchecked one.
            bits &= CInt(DriveTypeList.Items(i).Checked).ToString()
        Next
        ' Zeros are turned into ones first, and the "-1" runs are then collapsed to "0". For
        ' example, only item 0 checked gives "0000000-1", then "1111111-1", then "11111110", which
        ' is 254, the same inverted form LoadAutoRunState reads.
        bits = bits.Replace("0", "1").Replace("-1", "0")
        AppSettings.HardwareTweaks.DriveTypeAutoRun.Value = Convert.ToInt32(bits, 2)
    End Sub

    Private Sub SaveHiddenDriveMask()
        Dim bits As String = ""
        Dim i As Integer
        ' Same inverted encoding over 26 items, from Z down to A. With no item checked the result
        ' is 26 ones, which is 67108863.
        For i = 25 To 0 Step -1
            bits &= CInt(HiddenDriveList.Items(i).Checked).ToString()
        Next
        bits = bits.Replace("0", "1").Replace("-1", "0")
        AppSettings.HardwareTweaks.HiddenDrives.Value = Convert.ToInt32(bits, 2)
    End Sub

    ''' <summary>
    ''' Despite its name, this handler and the two after it act on the hidden-drive list. They
    ''' change only the check marks, and nothing is stored until the hidden-drive apply button runs
    ''' SaveHiddenDriveMask.
    ''' </summary>
    Private Sub CheckAllPlaces(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In HiddenDriveList.Items
            item.Checked = True
        Next
    End Sub

    Private Sub UncheckAllPlaces(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In HiddenDriveList.Items
            item.Checked = False
        Next
    End Sub

    Private Sub InvertPlaceChecks(ByVal sender As Object, ByVal e As System.EventArgs)
        For Each item As ListViewItem In HiddenDriveList.Items
            item.Checked = Not item.Checked
        Next
    End Sub

#End Region

#Region "Runtime VirtualDrive"

    ''' <summary>
    ''' Names of the values under the machine Run key, cached so IsAutoMountEnabled can check for a
    ''' startup entry without reopening the key. It is refreshed after every add or delete made
    ''' here.
    ''' </summary>
    Private runValueNames As String()
    ''' <summary>
    ''' Letters A to Z that are not logical drives. Kept in the same order as FreeLetterCombo,
    ''' because MapDrive removes a letter by the combo's selected index.
    ''' </summary>
    Private freeLetters As List(Of Char)
    ''' <summary>
    ''' Letters of existing logical drives, in the same order as MappedLetterCombo, for the same
    ''' reason.
    ''' </summary>
    Private usedLetters As List(Of Char)

    Private Sub LoadDriveState()
        ScanDriveLetters()
        RefreshDriveLists()
        runValueNames = RegistryHelper.GetValueNames(RegistryHelper2.LocalMachineCurrentVersion & "\Run")
    End Sub

    Private Sub ScanDriveLetters()
        'Alphabet
        freeLetters = New List(Of Char)
        usedLetters = New List(Of Char)

        ' Each entry is a root such as "C:\", so its first character is the drive letter.
        Dim ListDrive As String() = Environment.GetLogicalDrives()

        Dim alphabet As Integer
        For alphabet = 65 To 90
            freeLetters.Add(Convert.ToChar(alphabet))
        Next
        For Each value As String In ListDrive
            usedLetters.Add(value(0))
            freeLetters.Remove(value(0))
        Next
    End Sub

    Private Sub RefreshDriveLists()
        FreeLetterCombo.Items.Clear()
        MappedLetterCombo.Items.Clear()

        For Each chr As Char In freeLetters
            FreeLetterCombo.Items.Add(chr)
        Next

        For Each chr As Char In usedLetters
            MappedLetterCombo.Items.Add(chr)
        Next
        ' Selects the first letter when there is one, so the map and unmap handlers have a letter
        ' in the combo text.
        If FreeLetterCombo.Items.Count > 0 Then FreeLetterCombo.SelectedIndex = 0
        If MappedLetterCombo.Items.Count > 0 Then MappedLetterCombo.SelectedIndex = 0
    End Sub

    Private Sub BrowseMappedFolder(ByVal sender As Object, ByVal e As System.EventArgs)
        If FolderDialog.ShowDialog = DialogResult.OK Then MapFolderText.Text = FolderDialog.SelectedPath
    End Sub

    Private Sub MapDrive(ByVal sender As Object, ByVal e As System.EventArgs)
        If FreeLetterCombo.Text.Length = 0 Then AppSettings.InputErrors.ShowError(FreeLetterCombo, ErrorKind.NoSelection) : Exit Sub
        If MapFolderText.TextLength = 0 Then AppSettings.InputErrors.ShowError(MapFolderText, ErrorKind.EmptyText) : Exit Sub
        AppSettings.InputErrors.Clear()
        ' Quotes are removed from the typed path because the command line wraps the folder in
        ' quotes itself.
        Dim folder As String = MapFolderText.Text.Replace("""", "")
        Process.Start("subst.exe", FreeLetterCombo.Text & ": """ & folder & """")

        ' The optional Run entry is named with a fixed prefix plus the drive letter.
        ' IsAutoMountEnabled and UnmapDrive look for the same name, so all three must use the same
        ' format.
        If RestoreAfterRebootCheck.Checked = True Then
            RegistryHelper2.WriteValue(RegistryHelper2.LocalMachineCurrentVersion & "\Run", "WellaLor-VirtualDrive" & FreeLetterCombo.Text, "subst " & FreeLetterCombo.Text & ": """ & folder & """", False, Nothing)
            runValueNames = RegistryHelper.GetValueNames(RegistryHelper2.LocalMachineCurrentVersion & "\Run")
        End If

        ' The lists are updated in memory rather than rescanned; the used list is sorted, and the
        ' letter leaves the free list at the combo's selected index, which matches because
        ' RefreshDriveLists fills the combo from this list in order.
        usedLetters.Add(CChar(FreeLetterCombo.Text))
        usedLetters.Sort()

        freeLetters.RemoveAt(FreeLetterCombo.SelectedIndex)

        RefreshDriveLists()
    End Sub

    Private Sub UnmapDrive(ByVal sender As Object, ByVal e As System.EventArgs)
        If MappedLetterCombo.Text.Length = 0 Then AppSettings.InputErrors.ShowError(MappedLetterCombo, ErrorKind.NoSelection) : Exit Sub
        AppSettings.InputErrors.Clear()
        Process.Start("subst.exe", MappedLetterCombo.Text & ": /d")

        ' The Run entry is deleted only when the check box is both enabled and checked.
        ' UpdateDriveCheck enables it only when a matching entry exists in the cache.
        If RemoveAutoStartCheck.Enabled = True And RemoveAutoStartCheck.Checked = True Then
            RegistryHelper2.DeleteValue(RegistryHelper2.LocalMachineCurrentVersion & "\Run", "WellaLor-VirtualDrive" & MappedLetterCombo.Text)
            runValueNames = RegistryHelper.GetValueNames(RegistryHelper2.LocalMachineCurrentVersion & "\Run")
        End If

        freeLetters.Add(CChar(MappedLetterCombo.Text))
        freeLetters.Sort()

        usedLetters.RemoveAt(MappedLetterCombo.SelectedIndex)

        RefreshDriveLists()
    End Sub

    Private Sub UpdateDriveCheck(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Expects a letter in the combo text; CChar on an empty string would throw.
        RemoveAutoStartCheck.Enabled = IsAutoMountEnabled(CChar(MappedLetterCombo.Text))
    End Sub

    Private Function IsAutoMountEnabled(ByVal Drive As Char) As Boolean
        ' Before LoadDriveState has run there is no cache, so no drive counts as auto-mounted.
        If runValueNames Is Nothing Then Return False

        For Each RegVirtualDrive As String In runValueNames
            If RegVirtualDrive = "WellaLor-VirtualDrive" & CStr(Drive) Then Return True
        Next
        Return False
    End Function
#End Region

#Region "Places Bar"

    ''' <summary>
    ''' Fills the five places-bar rows, each with the same text in both columns; the second column
    ''' is the one that is edited and saved.
    ''' </summary>
    Private Sub LoadPlacesBar()
        PlacesList.Items.Clear()
        Dim OpenPlacesBarKey As RegistryKey = RegistryHelper.OpenKey(RegistryHelper2.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\comdlg32\PlacesBar", False)

        Dim table As Integer()
        If OpenPlacesBarKey Is Nothing Then
            ' When the policy key is absent, five fixed PlaceCombo positions are shown as the
            ' default rows.
            table = {9, 0, 2, 5, 6}
            For i = 0 To 4
                Dim itemString As String = CStr(PlaceCombo.Items(table(i)))
                Dim item As ListViewItem = PlacesList.Items.Add(itemString)
                item.SubItems.Add(itemString)
            Next i
        Else
            For i = 0 To 4
                ' A missing value yields the default -1, which placeNumbers holds at index 13, so
                ' it shows as combo entry 13. A string value is shown as a path. A numeric value
                ' shows the combo entry at its index in placeNumbers, or entry 13 if not found,
                ' and any other value type shows as empty text.
                Dim placesBarKeyValue As Object = OpenPlacesBarKey.GetValue(placeValueNames(i), -1)
                Dim itemString As String = ""
                If TypeOf (placesBarKeyValue) Is [String] Then
                    itemString = CStr(placesBarKeyValue)
                ElseIf TypeOf (placesBarKeyValue) Is Int32 Then
                    Dim index As Integer = Array.IndexOf(placeNumbers, placesBarKeyValue)
                    If index = -1 Then
                        itemString = CStr(PlaceCombo.Items(13))
                    Else
                        itemString = CStr(PlaceCombo.Items(index))
                    End If
                End If
                Dim item As ListViewItem = PlacesList.Items.Add(itemString)
                item.SubItems.Add(itemString)
            Next i
        End If
        If OpenPlacesBarKey IsNot Nothing Then OpenPlacesBarKey.Close()
    End Sub

    Private Sub TogglePlacesEnabled(ByVal sender As Object, ByVal e As System.EventArgs)
        PlacesList.Enabled = CustomPlacesCheck.Checked
        ' With the custom check set, a row takes its text from PlaceCombo; otherwise from the path
        ' box. Turning the option on or off immediately copies the matching source into the
        ' selected row.
        PlacePathText.Enabled = Not CustomPlacesCheck.Checked
        PlaceBrowseButton.Enabled = Not CustomPlacesCheck.Checked
        If CustomPlacesCheck.Checked = True Then
            CopyPlaceFromList(Nothing, Nothing)
        Else
            CopyPlaceFromText(Nothing, Nothing)
        End If
    End Sub

    Private Sub BrowseForPlace(ByVal sender As Object, ByVal e As System.EventArgs)
        If PlaceFolderCheck.Checked Then
            If FolderDialog.ShowDialog <> DialogResult.Cancel Then
                PlacePathText.Text = FolderDialog.SelectedPath
            End If
        Else
            ' The filter is cleared because BrowseBitmap leaves a bitmap-only filter on the same
            ' dialog.
            FileDialog.Filter = ""
            If FileDialog.ShowDialog <> DialogResult.Cancel Then
                PlacePathText.Text = FileDialog.FileName
            End If
        End If
    End Sub

    Private Sub CopyPlaceFromList(ByVal sender As Object, ByVal e As System.EventArgs)
        If PlacesList.SelectedItems.Count > 0 Then
            PlacesList.SelectedItems(0).SubItems(1).Text = CStr(PlaceCombo.SelectedItem)
        End If
    End Sub

    Private Sub CopyPlaceFromText(ByVal sender As Object, ByVal e As System.EventArgs)
        If PlacesList.SelectedItems.Count > 0 Then
            PlacesList.SelectedItems(0).SubItems(1).Text = PlacePathText.Text
        End If
    End Sub

    Private Sub ResetComdlgPolicy()
        ' Removing the whole comdlg32 policy key also removes the PlacesBar subkey, so the reload
        ' that follows shows the default rows.
        RegistryHelper2.DeleteKey(RegistryHelper2.CurrentUserPolicies & "\comdlg32")
        LoadPlacesBar()
    End Sub

    Private Sub SavePlacesBar()
        Const noneSelectedIndex As Integer = 13
        Dim selectedPlacesIndex As Integer
        Dim hkComdlg32PlacesBar As RegistryKey = RegistryHelper2.CreateKey(RegistryHelper2.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\comdlg32\PlacesBar", False)
        ' For each row, the text is looked up as an exact combo entry. Entry 13 deletes the value;
        ' any other match writes its number from placeNumbers at the same index, and text that
        ' matches no entry is written as a string path.
        For i = 0 To 4
            selectedPlacesIndex = PlaceCombo.FindStringExact(PlacesList.Items(i).SubItems(1).Text)
            If selectedPlacesIndex = noneSelectedIndex Then
                RegistryHelper2.DeleteValue(hkComdlg32PlacesBar, placeValueNames(i))
            ElseIf selectedPlacesIndex > -1 Then
                RegistryHelper2.WriteValue(hkComdlg32PlacesBar, placeValueNames(i), placeNumbers(selectedPlacesIndex))
            Else
                RegistryHelper2.WriteValue(hkComdlg32PlacesBar, placeValueNames(i), PlacesList.Items(i).SubItems(1).Text)
            End If
        Next
        If hkComdlg32PlacesBar IsNot Nothing Then hkComdlg32PlacesBar.Close()
        ' Reloads from the registry so the rows show what was actually stored.
        LoadPlacesBar()
    End Sub

#End Region

#Region "Color"

    ''' <summary>
    ''' Swaps the low and high bytes of a 24-bit value. For example, 255 (&amp;HFF) becomes
    ''' &amp;HFF0000, which Color.FromArgb shows as pure red. The stored low byte is therefore red,
    ''' the same layout PickColorOne writes.
    ''' </summary>
    Private Function ToBgrColor(ByVal value As Integer) As UInteger
        Dim red, green As Integer
        Dim blue As Integer = value Mod 256
        green = CInt(value Mod 65536) \ 256
        red = CInt(value Mod 16777216) \ 65536
        Return CUInt(blue << 16 Or green << 8 Or red)
    End Function

    Private Sub LoadColors()
        ' Or-ing with &HFF000000 sets full alpha, because the swapped value carries only the RGB
        ' bytes.
        ColorOneButton.BackColor = Color.FromArgb(&HFF000000 Or CInt(ToBgrColor(AppSettings.HardwareTweaks.ColorOne.Value)))
        ColorTwoButton.BackColor = Color.FromArgb(&HFF000000 Or CInt(ToBgrColor(AppSettings.HardwareTweaks.ColorTwo.Value)))
        Dim arrColor As String() = BinaryFlagReader.SplitRgb(AppSettings.HardwareTweaks.ColorThree.Value)
        ' This colour comes in as three text parts, taken in order as red, green and blue, and
        ' shifted into place directly with no byte swap.
        ColorThreeButton.BackColor = Color.FromArgb(&HFF000000 Or CInt(arrColor(0)) << 16 Or CInt(arrColor(1)) << 8 Or CInt(arrColor(2)))
    End Sub

    Private Sub PickColorOne()
        If ColorPicker.ShowDialog = DialogResult.OK Then
            Dim pickedColor As Color = ColorPicker.Color
            ' Stores the colour with blue in the high byte and red in the low byte, the reverse of
            ' Color's ARGB order, which ToBgrColor undoes when loading.
            AppSettings.HardwareTweaks.ColorOne.Value = CInt(pickedColor.B) << 16 Or CInt(pickedColor.G) << 8 Or pickedColor.R : ColorOneButton.BackColor = pickedColor
        End If
    End Sub

    Private Sub PickColorTwo()
        If ColorPicker.ShowDialog = DialogResult.OK Then
            Dim pickedColor As Color = ColorPicker.Color
            AppSettings.HardwareTweaks.ColorTwo.Value = CInt(pickedColor.B) << 16 Or CInt(pickedColor.G) << 8 Or pickedColor.R : ColorTwoButton.BackColor = pickedColor
        End If
    End Sub

#End Region

End Class
