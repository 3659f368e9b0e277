Imports Microsoft.Win32
Namespace App
''' <summary>
''' WriteValue, SavePanelState and LoadPanelState have empty bodies, so changes reach the system
''' only through the bindings and the button handlers.
''' </summary>
Friend NotInheritable Class PanelTaskbarStartmenu
    Implements IPolicy, c.IPanelHost

    Public Sub New()
        InitializeComponent()
        GB_TranslateControl.SetLanguage()
        GB_TranslateControl.TranslateDescriptionControl()
    End Sub
#Region "Option"

    ''' <summary>
    ''' MenuShowDelay and MinWindowWidth bind a numeric box, a button and a label, and the three
    ''' date and time formats bind text boxes. The remaining tweaks each bind a single checkbox.
    ''' </summary>
    Private Sub Loadoptionvalue(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        SettingsCollection.Bind(SystemHelper.Tweaks.MenuShowDelay, NUDmsd, Butmsd, Lbmsd)
        SettingsCollection.Bind(SystemHelper.Tweaks.ForceClassicStartMenu, CBnssm)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoChangeStartMenu, CBncsm)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoUserNameInStartMenu, CBnunism)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoPinnedPrograms, CBnsmpl)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoFrequentPrograms, CBnsmmsupl)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoAllProgramsList, CBnsmmp)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoLogOff, CBsml)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoClose, CBnc)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoHelp, CBnsmh)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoFind, CBnf)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoRun, CBnr)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoCommonGroups, CBncg)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoStartMenuSubFolders, CBnsmsf)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoMyDocuments, CBnsmmd)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoMyPictures, CBnsmmpt)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoMyMusic, CBnsmmm)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoRecentDocsMenu, CBnrdm)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoFavoritesMenu, CBnfm)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoMyComputer, CBsmmc)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoNetworkPlaces, CBnsmnp)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoSetProgramAccess, CBnsmcp)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoNetworkConnections, CBnnc)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoSetFolders, CBnsf)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoGames, CBNsmmg)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoUserFolder, CBNufism)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoToolbarsOnTaskbar, CBntot)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoTrayItemsDisplay, CBntid)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoLockTaskbarMenu, CBltb)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoTrayContextMenu, CBntcm)
        SettingsCollection.Bind(SystemHelper.Tweaks.EnableBalloonTips, CBebt)
        SettingsCollection.Bind(SystemHelper.Tweaks.NoLowDiskSpaceChecks, CBnldsc)
        SettingsCollection.Bind(SystemHelper.Tweaks.HideClock, CBHideClock)
        SettingsCollection.Bind(SystemHelper.Tweaks.MinWindowWidth, NUDmw, Butmw, Lbmw)
        SettingsCollection.Bind(SystemHelper.Tweaks.ShortDate, TBsd)
        SettingsCollection.Bind(SystemHelper.Tweaks.LongDate, TBld)
        SettingsCollection.Bind(SystemHelper.Tweaks.TimeFormat, TBtf)
        SettingsCollection.Bind(SystemHelper.Tweaks.MemCheckBoxInRunDialog, CBmcbird)
    End Sub

    ''' <summary>
    ''' Clearing cLoadRun makes the next selection of the Run tab reload the App Paths list, so the
    ''' list reflects the registry as it is after this read.
    ''' </summary>
    Private Sub showcontrol() Implements IPolicy.ReadValue
        SystemHelper.LogPath = "DetectEM"
        LoadOptions()
        cLoadRun = False
    End Sub
    ''' <summary>
    ''' Guards the Run-tab load so that switching tabs back and forth loads the list only once per
    ''' ReadValue.
    ''' </summary>
    Dim cLoadRun As Boolean = False
    Private Sub SelectedTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles TC.SelectedIndexChanged
        ' ButRun is compared against TC.SelectedTab, so it is the Run tab page itself and not a
        ' button.
        If TC.SelectedTab Is ButRun AndAlso Not cLoadRun Then
            cLoadRun = True
            SystemHelper.LogPath = "DetectAppPaths"
            ' LoadregRunLV runs as the callback of a ConfirmedTask rather than being called
            ' directly from this event.
            Dim _LvRun As New c.c.ConfirmedTask
            _LvRun.SetCallback(New c.c.ConfirmedTask.Callback(AddressOf LoadregRunLV))
            _LvRun.Run()
        End If
    End Sub
    ''' <summary>
    ''' Buttimeok, Butem and Butemdel share this handler, which picks a branch by the sender's Name.
    ''' ResettimeText reuses it by passing Buttimeok as the sender.
    ''' </summary>
    Private Sub EventControl(ByVal sender As Object, ByVal e As EventArgs) Handles Butemdel.Click, Butem.Click, Buttimeok.Click
        Dim _c As Control = CType(sender, Control)
        SystemHelper.LogPath = _c.Name
        Select Case _c.Name
            Case Buttimeok.Name
                SystemHelper.Tweaks.ShortDate.SetValue(TBsd.Text)
                SystemHelper.Tweaks.LongDate.SetValue(TBld.Text)
                SystemHelper.Tweaks.TimeFormat.SetValue(TBtf.Text)
            Case Butem.Name
                SetNewMenuItem()
            Case Butemdel.Name
                ' Removes the whole CLSID key under the machine Classes branch, the same key that
                ' LoadOptions reads and SetNewMenuItem creates.
                RegistryRedirector.DeleteKeyByPath(RegistryRedirector.LocalMachineSoftware & "Classes\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}")
        End Select
    End Sub


#Region "Taskbarmenu"

    Private Sub LoadOptions()
        ' If the class is missing, the SFT fields keep whatever they already held and nothing is
        ' overwritten.
        Dim p As New ShellClass("{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}", False, True)
        If p.IsMissing Then
            Return
        End If
        SFT.NameText = p.DisplayName
        SFT.DescriptionText = p.InfoTip
        SFT.IconText = p.DefaultIcon
        Dim m As ShellClass.ShellVerb = p.DefaultVerb
        ' DefaultVerb can be Nothing, and in that case the command field is left unchanged.
        If m IsNot Nothing Then
            SFT.CommandText = m.Command
        End If
    End Sub

    Private Sub SetNewMenuItem()
        Dim TitleText As String = SFT.NameText
        Dim MenuText As String = SFT.DescriptionText
        Dim FilePathText As String = SFT.CommandText
        Dim IconText As String = SFT.IconText
        ' The name and the command are required. If either is empty, ErrorSetEmpty marks that box
        ' and the method returns before anything is written. The description and the icon are
        ' optional.
        If TitleText.Length = 0 Then
            SystemHelper.ResourceCache.ErrorSetEmpty(SFT.NameBox, 0)
            Return
        End If
        If FilePathText.Length = 0 Then
            SystemHelper.ResourceCache.ErrorSetEmpty(SFT.CommandBox, 0)
            Return
        End If
        Dim _name As String = "{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}"

        ' The class is created from the command text, then its display name and tooltip are set on
        ' the returned object.
        Dim _Rwv As ShellClass = ShellClass.CreateClass(_name, False, FilePathText)
        _Rwv.DisplayName = TitleText
        _Rwv.InfoTip = MenuText
        ' With no icon given, the icon is the command's short path plus ",0" when its extension is
        ' ".exe" in any case, so ".EXE" counts too. Any
        ' exception also falls back to Explorer.exe,0.
        If IconText.Length = 0 Then
            Try
                If String.Equals(IO.Path.GetExtension(c.ControlBinder.ShortPath(FilePathText)), ".exe", StringComparison.OrdinalIgnoreCase) Then
                    SFT.IconText = c.ControlBinder.ShortPath(FilePathText) & ",0"
                Else
                    SFT.IconText = RegistryRedirector.WindowsFolderPath & "\Explorer.exe,0"
                End If
                ' The computed icon is also written back into SFT.IconText, so the field shows
                ' what was stored. In the Catch path only the local value changes.
                IconText = SFT.IconText
            Catch
                IconText = RegistryRedirector.WindowsFolderPath & "\Explorer.exe,0"
            End Try
        End If
        _Rwv.DefaultIcon = IconText
    End Sub

#End Region


#Region "Run"

    ''' <summary>
    ''' Sets the three formats to fixed patterns and then applies them at once. For example, a short
    ''' date comes out as 3/7/2024 under "M/d/yyyy".
    ''' </summary>
    Private Sub ResettimeText(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTimeReset.Click
        TBsd.Text = "M/d/yyyy"
        TBld.Text = "dddd, MMMM dd, yyyy"
        TBtf.Text = "h:mm:ss tt"
        EventControl(Buttimeok, Nothing)
    End Sub

    ''' <summary>
    ''' Held open between calls. Delete, add and apply all use this key without reopening it.
    ''' </summary>
    Dim p_Regrun As RegistryKey
    Private Sub LoadregRunLV()
        Dim RunSubKey As String = RegistryRedirector.LocalMachineSoftware & "Microsoft\Windows\CurrentVersion\App Paths"
        Dim IsNotAccess As Boolean
        ' The earlier handle is closed before the key is reopened, so repeated loads don't pile up
        ' open keys.
        If p_Regrun IsNot Nothing Then p_Regrun.Close()
        p_Regrun = c.RegistryHelper.OpenRegistryKey(RunSubKey, IsNotAccess, True)
        ' The four Run-tab buttons take the flag that OpenRegistryKey returns through IsNotAccess.
        ' They are set before the Nothing check, so they update even when the key fails to open.
        ButRunDel.Enabled = IsNotAccess
        ButRunAdd.Enabled = IsNotAccess
        ButRunApply.Enabled = IsNotAccess
        ButRunSl.Enabled = IsNotAccess
        If p_Regrun Is Nothing Then
            Return
        End If
        ' The image list is cleared along with the items because images are keyed by subkey name,
        ' and a reload would otherwise add the same key again.
        ImageList1.Images.Clear()
        LVRun.Items.Clear()
        LVRun.BeginUpdate()
        Dim nm As String()
        Dim lvi As ListViewItem
        Dim p As String
        nm = p_Regrun.GetSubKeyNames()
        For Each t As String In nm
            lvi = LVRun.Items.Add(t)
            ' The second column shows each subkey's default value, which is read with "" as the
            ' fallback when it is absent.
            p = CStr(RegistryRedirector.ReadSubKeyValue(p_Regrun, t, "", ""))
            lvi.SubItems.Add(p)
            ' The existence check uses the shortened path. Entries whose file is missing are drawn
            ' in red, and icon extraction failures are ignored, leaving that item without an
            ' image.
            p = c.ControlBinder.ShortPath(p)
            If System.IO.File.Exists(p) Then
                Try
                    ImageList1.Images.Add(t, c.ExplorerRestarter.GetIconFromFile(p, True))
                    lvi.ImageKey = t
                Catch
                End Try
            Else
                lvi.ForeColor = Color.Red
            End If
        Next
        LVRun.EndUpdate()
    End Sub
    Private Sub EventRunSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRunSl.Click
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            TBRunPath.Text = OFD.FileName
        End If
    End Sub
    Private Sub EventDelRunSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRunDel.Click
        ' An item leaves the list only if its registry delete did not throw. Failed deletes stay
        ' listed and raise no message.
        For Each item As ListViewItem In LVRun.SelectedItems
            Try
                RegistryRedirector.DeleteSubKeyByName(p_Regrun, item.Text)
                item.Remove()
            Catch
            End Try
        Next
    End Sub

    Private Sub EventAddRunSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRunAdd.Click
        If TBRunPath.TextLength = 0 Then
            SystemHelper.ResourceCache.ErrorSetEmpty(TBRunPath, 0)
            Return
        End If
        ' The cached error state is cleared only after the path has passed the empty check.
        SystemHelper.ResourceCache.Clear()
        Dim _name As String
        Dim value As String = TBRunPath.Text
        _name = TBRunName.Text
        ' The subkey name always ends in .exe. An empty name with path C:\Tools\run.bat gives
        ' "run.exe", "Tool" gives "Tool.exe", and "Tool.EXE" is kept as it is.
        If _name.Length = 0 Then
            _name = IO.Path.GetFileNameWithoutExtension(value) & ".exe"
        ElseIf Not _name.EndsWith(".exe", StringComparison.CurrentCultureIgnoreCase) Then
            _name = _name & ".exe"
        End If
        ' After the default value is written, the whole list is rebuilt, so the new entry gets its
        ' icon or red colour.
        RegistryRedirector.WriteKeySubValue(p_Regrun, _name, "", value)
        LoadregRunLV()
    End Sub
    Private Sub EventKeyUpSelect(ByVal sender As Object, ByVal e As System.EventArgs) Handles LVRun.SelectedIndexChanged
        ' The text boxes are filled only when exactly one item is selected. A multi-selection
        ' leaves them as they were.
        If LVRun.SelectedItems.Count = 1 Then
            TBRunName.Text = LVRun.SelectedItems(0).Text
            TBRunPath.Text = LVRun.SelectedItems(0).SubItems(1).Text
        End If
    End Sub
    Private Sub SetRunPath(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRunApply.Click
        ' The selected subkey's default value is rewritten, and the second column is updated in
        ' place without a reload, so its icon and colour stay as they were.
        If LVRun.SelectedItems.Count = 1 Then
            Dim _LvItem As ListViewItem = LVRun.SelectedItems(0)
            RegistryRedirector.WriteKeySubValue(p_Regrun, _LvItem.Text, "", TBRunPath.Text)
            _LvItem.SubItems(1).Text = TBRunPath.Text
        End If
    End Sub

#End Region

    Private Sub WriteValue(ByVal value As Boolean) Implements IPolicy.WriteValue
    End Sub

    Private Sub SavePanelState(ByVal state As c.PanelState) Implements c.IPanelHost.SavePanelState
    End Sub

    Private Sub LoadPanelState(ByVal state As c.PanelState) Implements c.IPanelHost.LoadPanelState
    End Sub

    ''' <summary>
    ''' The panel identifies itself by this fixed name.
    ''' </summary>
    Private Function PanelName() As String Implements c.IPanelHost.PanelName
        Return "WellaLor.PanelTaskbarStartmenu"
    End Function

#End Region

End Class
End Namespace
