Partial Friend NotInheritable Class ComponentHostControl2
    Implements IActivatable, IOptionsPage

    Private cpaLoaded As Boolean
    Private historyForm As HistoryDialog

    Public Sub New()
        Me.InitializeComponent()

        ' Both image lists are raised to 32-bit colour so icons keep their alpha channel instead
        ' of the lower default depth.
        Me.itemList.LargeImageList.ColorDepth = ColorDepth.Depth32Bit
        Me.itemList.SmallImageList.ColorDepth = ColorDepth.Depth32Bit

        Dim NewValue As Char
        ' Adds the letters A to Z as character codes 65 to 90, for example 0 + 65 gives "A" and 25
        ' + 65 gives "Z". Both lists get the same letter at the same index.
        For ii = 0 To 25
            NewValue = Convert.ToChar(ii + 65)
            itemList.Items.Add(CStr(NewValue))
            secondItemList.Items.Add(CStr(NewValue))
        Next
    End Sub

    ''' <summary>
    ''' Binding runs on Load, after InitializeComponent has created every control passed here.
    ''' </summary>
    Private Sub OnLoaded(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        TweakBinder.Bind(AppSettings.HardwareTweaks.AutoLogon, autoCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option02, option02CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisableRegistryTools, comboBox, runButton, infoLabel)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option04, option04CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option05, option05CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option06, option06CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option07, option07CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option08, option08CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option09, option09CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option10, option10CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option11, option11CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option12, option12CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option13, option13CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option14, option14CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option15, option15CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisableCmd, disableCmdComboBox, disableCmdButton, detailLabel)
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisableMsi, disableMsiComboBox, disableMsiButton, disableMsiLabel)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option18, option18CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option19, option19CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option20, option20CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option21, option21CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option22, option22CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option23, option23CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option24, option24CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option25, option25CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option26, option26CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option27, option27CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option28, option28CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option29, option29CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.RecentOption, recentCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.SearchOption, searchCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.CpaOption, cpaCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.HistoryOption, historyCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option34, option34CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option35, option35ComboBox, clearButton)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option36, option36CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option37, option37CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option38, option38CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option39, option39CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.DisallowOption, disallowCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option41, option41CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option42, option42CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option43, option43CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option44, option44CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.FirstListOption, firstListCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option46, option46ComboBox, option46Button)
        TweakBinder.Bind(AppSettings.HardwareTweaks.ScreenSaverGracePeriod, gracePeriodUpDown, gracePeriodButton, statusLabel)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option48, option48CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option49, option49CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option50, option50CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option51, option51CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option52, option52CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option53, option53CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option54, option54CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option55, option55CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option56, option56CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option57, option57CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option58, option58CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option59, option59CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option60, option60CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option61, option61CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option62, option62CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option63, option63CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option64, option64CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option65, option65CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option66, option66CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option67, option67CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.RestrictOption, restrictCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option69, option69CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option70, option70CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option71, option71CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option72, option72CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.SecondListOption, secondListCheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Wallpaper, wallpaperTextBox, optionsGroupBox, wallpaperButton)
        ' WallpaperStyle is bound by the combo's selected index, which is the same value
        ' OnOptionChanged writes back with SetValue.
        TweakBinder.BindIndex(AppSettings.HardwareTweaks.WallpaperStyle, wallpaperStyleComboBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option76, option76CheckBox)
        TweakBinder.Bind(AppSettings.HardwareTweaks.Option77, option77CheckBox)
    End Sub

    ''' <summary>
    ''' Resetting cpaLoaded makes the applet list load again the first time the tab is opened after
    ''' each activation. Status is set before each step so it names the step in progress.
    ''' </summary>
    Private Sub Activate() Implements IActivatable.Activate
        cpaLoaded = False
        AppSettings.Status = "LoadDrive"
        LoadFlagsIntoLists()
        AppSettings.Status = "LoadRestrict"
        LoadRestrictionLists()
    End Sub

    ''' <summary>
    ''' The applet scan waits until the tab is first shown and runs through BackgroundRunner. The
    ''' flag is set before the run starts, so changing tabs during the scan does not start a second
    ''' one.
    ''' </summary>
    Private Sub OnTabChanged(sender As System.Object, e As System.EventArgs) Handles tabControl.SelectedIndexChanged
        If tabControl.SelectedTab Is networkTabPage AndAlso Not cpaLoaded Then
            cpaLoaded = True
            AppSettings.Status = "DetectCPA"
            BackgroundRunner.Run(AddressOf LoadControlPanelItems, False)
        End If
    End Sub

    ''' <summary>
    ''' The control's Name picks the save routine, so these control names must stay distinct. Names
    ''' not listed here do nothing apart from updating Status.
    ''' </summary>
    Private Sub OnOptionChanged(sender As Object, e As EventArgs)
        Dim control = DirectCast(sender, Control)
        AppSettings.Status = control.Name
        Select Case control.Name
            Case disallowCheckBox.Name
                SaveDisallowList()
            Case restrictCheckBox.Name
                SaveRestrictList()
            Case firstListCheckBox.Name
                SaveFirstListFlags()
            Case secondListCheckBox.Name
                SaveSecondListFlags()
            Case wallpaperButton.Name
                ' The wallpaper path is written before its style.
                AppSettings.HardwareTweaks.Wallpaper.WriteWallpaper(wallpaperTextBox.Text)
                ' An empty path writes style -1 in place of the combo index. Otherwise the
                ' selected index is written, which is also -1 when nothing is selected.
                If wallpaperTextBox.TextLength = 0 Then
                    AppSettings.HardwareTweaks.WallpaperStyle.SetValue(-1)
                Else
                    AppSettings.HardwareTweaks.WallpaperStyle.SetValue(wallpaperStyleComboBox.SelectedIndex)
                End If
        End Select
    End Sub

End Class
