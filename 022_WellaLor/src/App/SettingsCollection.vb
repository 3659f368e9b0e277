' Holds every tweak object in one keyed collection, keyed by each item's Name, and runs bulk
' operations over it. The constructor adds the public tweak fields in a fixed order. ApplyByKind,
' ExportSettings and ImportSettings each split items into three groups by Kind, switch the
' RegistryRedirector machine scope between groups, and restore the entry scope in a Finally block.
' Export writes the groups to an XML file in System, CurrentUser, AllUser order, and import reads
' that layout back, matching elements to items by name and value type. LastbMultiConfig either
' enables every item and control or ties them to each item's per-mode flag, which in turn decides
' what the apply, export and import filters let through; the shared Bind helpers link Windows
' Forms and Krypton controls to a tweak through its Controls list and each control's Tag.
Imports System.Collections.ObjectModel
Imports App.ExplorerPolicies

Namespace App
    Partial Friend NotInheritable Class SettingsCollection
        Inherits KeyedCollection(Of String, TweakBase)

        ''' <summary>
        ''' Backing store for LastbMultiConfig. It stays False until the property is set, and only
        ''' the setter pushes enabled states out to items and controls, so writing this field
        ''' directly would change nothing on screen.
        ''' </summary>
        Private m_MultiConfig As Boolean

        ''' <summary>
        ''' Each public field holds the one instance that the constructor also adds to the
        ''' collection. Reading a tweak through its field or through Me(name) therefore reaches the
        ''' same object, and a change made either way is seen both ways.
        ''' </summary>
        Public DisablePagingExecutiveTweak As New DisablePagingExecutiveTweak
        Public AeDebugAutoTweak As New AeDebugAutoTweak
        Public AutoEndTasksTweak As New AutoEndTasksTweak
        Public AutoRebootTweak As New AutoRebootTweak
        Public AutoRestartShellTweak As New AutoRestartShellTweak
        Public AlwaysUnloadDllTweak As New AlwaysUnloadDllTweak
        Public BootOptimizeTweak As New BootOptimizeTweak
        Public CrashOnCtrlScrollTweak As New CrashOnCtrlScrollTweak
        Public LargeSystemCacheTweak As New LargeSystemCacheTweak
        Public Udma66Tweak As New Udma66Tweak
        Public OptimalLayoutTweak As New OptimalLayoutTweak
        Public PrefetcherTweak As New PrefetcherTweak
        Public SuperfetchTweak As New SuperfetchTweak
        Public Ntfs8dot3NameTweak As New Ntfs8dot3NameTweak
        Public NtfsLastAccessTweak As New NtfsLastAccessTweak
        Public NtfsCompressionTweak As New NtfsCompressionTweak
        Public NtfsEncryptionTweak As New NtfsEncryptionTweak
        Public NtfsEncryptPagingFileTweak As New NtfsEncryptPagingFileTweak
        Public NtfsMftZoneTweak As New NtfsMftZoneTweak
        Public SeparateVdmTweak As New SeparateVdmTweak
        Public SecondLevelDataCacheTweak As New SecondLevelDataCacheTweak
        Public IoPageLockLimitTweak As New IoPageLockLimitTweak
        Public CdfsCacheSizeTweak As New CdfsCacheSizeTweak
        Public CdfsPrefetchTweak As New CdfsPrefetchTweak
        Public NvidiaCoolBitsTweak As New NvidiaCoolBitsTweak
        Public Registration3dfxTweak As New Registration3dfxTweak
        Public DisableMmxTweak As New DisableMmxTweak
        Public DisableAgpSupportTweak As New DisableAgpSupportTweak
        Public DisableWiderSurfacesTweak As New DisableWiderSurfacesTweak
        Public DisableInactivateTweak As New DisableInactivateTweak
        Public EnablePrintScreenTweak As New EnablePrintScreenTweak
        Public ShowFrameRateTweak As New ShowFrameRateTweak
        Public DisableNoSysLockTweak As New DisableNoSysLockTweak
        Public ForceNoSysLockSetting As New ForceNoSysLockSetting
        Public EmulationOnlySetting As New EmulationOnlySetting
        Public DisableDP2Setting As New DisableDP2Setting
        Public SoftwareOnlyDriverSetting As New SoftwareOnlyDriverSetting
        Public CdromAutoRunSetting As New CdromAutoRunSetting
        Public UsbStorAutoRunSetting As New UsbStorAutoRunSetting
        Public BigLbaSetting As New BigLbaSetting
        Public TaskOffloadSetting As New TaskOffloadSetting
        Public AutoCheckTimeoutSetting As New AutoCheckTimeoutSetting
        Public BootExecuteAutoCheckSetting As New BootExecuteAutoCheckSetting
        Public ReportBootOkSetting As New ReportBootOkSetting
        Public HungAppTimeoutSetting As New HungAppTimeoutSetting
        Public WaitToKillAppTimeoutSetting As New WaitToKillAppTimeoutSetting
        Public WaitToKillServiceTimeoutSetting As New WaitToKillServiceTimeoutSetting
        Public NoSaveSettingsSetting As New NoSaveSettingsSetting
        Public ClearPageFileAtShutdownSetting As New ClearPageFileAtShutdownSetting
        Public PowerdownAfterShutdownSetting As New PowerdownAfterShutdownSetting
#If False Then
        Public DelaySetting As New DelaySetting
#End If
        Public BackBitmapShellSetting As New BackBitmapShellSetting
        Public LinksFolderNameSetting As New LinksFolderNameSetting
        Public NoToolbarCustomizeSetting As New NoToolbarCustomizeSetting
        Public NoBandCustomizeSetting As New NoBandCustomizeSetting
        Public InProcServer32Setting As New InProcServer32Setting
        Public NoFileMenuSetting As New NoFileMenuSetting
        Public UseSearchAsstSetting As New UseSearchAsstSetting
        Public ClassicShellSetting As New ClassicShellSetting
        Public ShowDriveLettersFirstSetting As New ShowDriveLettersFirstSetting
        Public ThumbnailQualitySetting As New ThumbnailQualitySetting
        Public ThumbnailSizeSetting As New ThumbnailSizeSetting
        Public DisableThumbnailCacheSetting As New DisableThumbnailCacheSetting
        Public BagMruSizeSetting As New BagMruSizeSetting
#If False Then
        Public ExtraTweak01 As New ExtraTweak01
        Public ExtraTweak02 As New ExtraTweak02
        Public ExtraTweak03 As New ExtraTweak03
#End If
        Public ActiveWindowTrackingSetting As New ActiveWindowTrackingSetting
        Public SystemFlagSetting As New SystemFlagSetting
        Public ActiveWindowTrackingDelaySetting As New ActiveWindowTrackingDelaySetting
        Public BeepSetting As New BeepSetting
        Public NoResolveSearchSetting As New NoResolveSearchSetting
        Public WallPaperDirSetting As New WallPaperDirSetting
        Public WmpTitleBarSetting As New WmpTitleBarSetting
        Public IeWindowTitleSetting As New IeWindowTitleSetting
        Public NoPlacesBarSetting As New NoPlacesBarSetting
        Public NoFileMruSetting As New NoFileMruSetting
        Public AltColorSetting As New AltColorSetting
        Public AltEncryptionColorSetting As New AltEncryptionColorSetting
        Public HotTrackingColorSetting As New HotTrackingColorSetting
        Public NoDriveTypeAutoRunSetting As New NoDriveTypeAutoRunSetting
        Public NoDriveAutoRunSetting As New NoDriveAutoRunSetting
        Public NoViewContextMenuSetting As New NoViewContextMenuSetting
        Public NoManageMyComputerVerbSetting As New NoManageMyComputerVerbSetting
        Public NoPropertiesMyDocumentsSetting As New NoPropertiesMyDocumentsSetting
        Public RecycleBinPropertiesPolicy As New RecycleBinPropertiesPolicy
        Public RunAsVerbPolicy As New RunAsVerbPolicy
        Public SendToMenuHandler As New SendToMenuHandler
        Public CopyToMenuHandler As New CopyToMenuHandler
        Public MoveToMenuHandler As New MoveToMenuHandler
        Public EncryptionMenuPolicy As New EncryptionMenuPolicy
        Public ServerRegistrationVerbs As New ServerRegistrationVerbs
        Public HighPriorityVerb As New HighPriorityVerb
        Public LowPriorityVerb As New LowPriorityVerb
        Public InternetOpenWithPolicy As New InternetOpenWithPolicy
        Public NewMenuHandler As New NewMenuHandler
        Public CommandPromptVerb As New CommandPromptVerb
        Public MenuShowDelay As New MenuShowDelay
        Public SimpleStartMenuPolicy As New SimpleStartMenuPolicy
        Public ChangeStartMenuPolicy As New ChangeStartMenuPolicy
        Public UserNameInStartMenuPolicy As New UserNameInStartMenuPolicy
        Public MorePogramsPolicy As New MorePogramsPolicy
        Public StartMenuLogoffPolicy As New StartMenuLogoffPolicy
        Public CloseMenuPolicy As New CloseMenuPolicy
        Public StartMenuHelpPolicy As New StartMenuHelpPolicy
        Public FindPolicy As New FindPolicy
        Public RunPolicy As New RunPolicy
        Public PinnedListPolicy As New PinnedListPolicy
        Public RecentProgramsListPolicy As New RecentProgramsListPolicy
        Public CommonGroupsPolicy As New CommonGroupsPolicy
        Public StartMenuSubFoldersPolicy As New StartMenuSubFoldersPolicy
        Public MyDocumentsPolicy As New MyDocumentsPolicy
        Public MyPicturesPolicy As New MyPicturesPolicy
        Public MyMusicPolicy As New MyMusicPolicy
        Public RecentDocsMenuPolicy As New RecentDocsMenuPolicy
        Public FavoritesMenuPolicy As New FavoritesMenuPolicy
        Public MyComputerIconPolicy As New MyComputerIconPolicy
        Public NetworkPlacesPolicy As New NetworkPlacesPolicy
        Public ConfigureProgramsPolicy As New ConfigureProgramsPolicy
        Public NetworkConnectionsPolicy As New NetworkConnectionsPolicy
        Public SettingsFoldersPolicy As New SettingsFoldersPolicy
#If False Then
        Public ExtraTweak04 As New ExtraTweak04
        Public ExtraTweak05 As New ExtraTweak05
#End If
        Public RunDialogCheckBoxPolicy As New RunDialogCheckBoxPolicy
        Public BalloonTipsSetting As New BalloonTipsSetting
        Public TaskbarToolbarsPolicy As New TaskbarToolbarsPolicy
        Public TrayItemsPolicy As New TrayItemsPolicy
        Public TaskbarLockPolicy As New TaskbarLockPolicy
        Public TrayContextMenuPolicy As New TrayContextMenuPolicy
        Public ClockPolicy As New ClockPolicy
        Public LowDiskSpaceCheckPolicy As New LowDiskSpaceCheckPolicy
        Public MinWindowWidth As New MinWindowWidth
        Public ShortDateFormat As New ShortDateFormat
        Public LongDateFormat As New LongDateFormat
        Public TimeFormat As New TimeFormat
        Public DesktopPolicy As New DesktopPolicy
        Public DesktopVersionPaintSetting As New DesktopVersionPaintSetting
        Public ShortcutArrowSetting As New ShortcutArrowSetting
        Public ShortcutOverlaySetting As New ShortcutOverlaySetting
        Public NetworkShellFolderAttributes As New NetworkShellFolderAttributes
        Public SortOrderSetting As New SortOrderSetting
        Public MaxCachedIconsSetting As New MaxCachedIconsSetting
        Public ShellIconSizeSetting As New ShellIconSizeSetting
#If False Then
        Public ExtraTweak06 As New ExtraTweak06
        Public ExtraTweak07 As New ExtraTweak07
        Public ExtraTweak08 As New ExtraTweak08
        Public ExtraTweak09 As New ExtraTweak09
        Public CheckBinding As New CheckBinding
#End If
        ''' <summary>
        ''' The field name here differs from its type's name. The collection key, and the element
        ''' name in exported XML, come from the item's Name property, not from this field name.
        ''' </summary>
        Public DefaultColorizationAlphaSetting As New ColorizationAlphaSetting
        Public DefaultColorizationRedSetting As New ColorizationRedSetting
        Public DefaultColorizationGreenSetting As New ColorizationGreenSetting
        Public DefaultColorizationBlueSetting As New ColorizationBlueSetting
        Public RegisteredOwnerSetting As New RegisteredOwnerSetting
        Public RegisteredOrganizationSetting As New RegisteredOrganizationSetting
        Public ProductIdSetting As New ProductIdSetting
        Public OemManufacturerSetting As New OemManufacturerSetting
        Public OemModelSetting As New OemModelSetting
        Public OemSupportUrlSetting As New OemSupportUrlSetting
        Public OemSupportHoursSetting As New OemSupportHoursSetting
        Public OemSupportPhoneSetting As New OemSupportPhoneSetting
        Public OemLogoSetting As New OemLogoTweak
#If False Then
        Public ExtraTweak10 As New ExtraTweak10
#End If
        ''' <summary>
        ''' From here on, fields ending in Setting hold types ending in Tweak. Lookups by key still
        ''' have to use each item's Name, which these field names do not decide.
        ''' </summary>
        Public ShutdownWithoutLogonSetting As New ShutdownWithoutLogonTweak
        Public DontDisplayLastUserNameSetting As New HideLastUserNameTweak
        Public AutoAdminLogonSetting As New AutoAdminLogonTweak
        Public DefaultUserNameSetting As New DefaultUserNameTweak
        Public DefaultPasswordSetting As New DefaultPasswordTweak
        Public DefaultDomainNameSetting As New DefaultDomainTweak
        Public ForceAutoLogonSetting As New ForceAutoLogonTweak
        Public IgnoreShiftOverrideSetting As New IgnoreShiftOverrideTweak
        Public AutoLogonCountSetting As New AutoLogonCountTweak
        Public AllowMultipleTsSessionsSetting As New AllowMultipleTsSessionsTweak
        Public LogonTypeSetting As New LogonTypeTweak
        Public WelcomeSetting As New WelcomeTweak
        Public LogonPromptSetting As New LogonPromptTweak
        Public ShutdownReasonUiSetting As New ShutdownReasonUiTweak
        Public WallpaperPathSetting As New DefaultWallpaperTweak
        Public StatusMessageLevelSetting As New StatusMessagesTweak
        Public LegalNoticeCaptionSetting As New LegalNoticeCaptionTweak
        Public LegalNoticeTextSetting As New LegalNoticeTextTweak
        Public SetupSourcePathSetting As New SetupSourcePathTweak
        Public SfcDisableSetting As New SfcDisableTweak
        Public SfcDllCacheDirSetting As New SfcDllCacheDirTweak
        Public SfcShowProgressSetting As New SfcShowProgressTweak
        Public SfcScanSetting As New SfcScanTweak
        Public SfcQuotaSetting As New SfcQuotaTweak
        Public TempMachineSetting As New TempMachineTweak
        Public TmpMachineSetting As New TmpMachineTweak
        Public TempUserSetting As New TempUserTweak
        Public TmpUserSetting As New TmpUserTweak
        Public ProgramFilesDirSetting As New ProgramFilesDirTweak
        Public CommonFilesDirSetting As New CommonFilesDirTweak
        Public ShellSetting As New ShellTweak
        Public UiHostSetting As New UiHostTweak
        Public GinaDllSetting As New GinaDllTweak
        Public FullScreenConsoleSetting As New ConsoleFullScreenTweak
        Public RecoveryConsoleSetCommandSetting As New RecoveryConsoleTweak
        Public FontSmoothingEnabledPolicy As New FontSmoothingEnabledPolicy
        Public FontSmoothingTypePolicy As New FontSmoothingTypePolicy
        Public FontSmoothingContrastPolicy As New FontSmoothingContrastPolicy
        Public FontSmoothingOrientationPolicy As New FontSmoothingOrientationPolicy
        Public UacEnabledPolicy As New UacEnabledPolicy
        Public EncryptingFileSystemPolicy As New EncryptingFileSystemPolicy
        Public RegistryToolsDisabledPolicy As New RegistryToolsDisabledPolicy
        Public TaskManagerDisabledPolicy As New TaskManagerDisabledPolicy
        Public SystemRestoreDisabledPolicy As New SystemRestoreDisabledPolicy
        Public SystemRestoreConfigDisabledPolicy As New SystemRestoreConfigDisabledPolicy
#If False Then
        Public ExtraTweak11 As New ExtraTweak11
#End If
        Public ForceGuestAccessPolicy As New ForceGuestAccessPolicy
        Public SecurityTabHiddenPolicy As New SecurityTabHiddenPolicy
        Public ForceCopyAclWithFilePolicy As New ForceCopyAclWithFilePolicy
        Public HardwareTabHiddenPolicy As New HardwareTabHiddenPolicy
        Public WriteProtectRemovableStoragePolicy As New WriteProtectRemovableStoragePolicy
        Public CdBurningDisabledPolicy As New CdBurningDisabledPolicy
#If False Then
        Public ExtraTweak12 As New ExtraTweak12
#End If
        Public CommandPromptDisabledPolicy As New CommandPromptDisabledPolicy
        Public WindowsInstallerDisabledPolicy As New WindowsInstallerDisabledPolicy
        Public UndockWithoutLogonPolicy As New UndockWithoutLogonPolicy
        Public SharedDocumentsHiddenPolicy As New SharedDocumentsHiddenPolicy
        Public RecycleBinHiddenPolicy As New RecycleBinHiddenPolicy
        Public WinKeysDisabledPolicy As New WinKeysDisabledPolicy
        Public ScancodeMapKeyboardLayoutPolicy As New ScancodeMapKeyboardLayoutPolicy
        Public WindowsUpdateDisabledPolicy As New WindowsUpdateDisabledPolicy
        Public PersonalDirChangeDisabledPolicy As New PersonalDirChangeDisabledPolicy
        Public DefaultAdminOwnerDisabledPolicy As New DefaultAdminOwnerDisabledPolicy
        Public InternetConnectionSettingsLockedPolicy As New InternetConnectionSettingsLockedPolicy
        Public RecentDocsHistoryDisabledPolicy As New RecentDocsHistoryDisabledPolicy
        Public ClearRecentDocsOnExitPolicy As New ClearRecentDocsOnExitPolicy
        Public NetConnectDisconnectDisabledPolicy As New NetConnectDisconnectDisabledPolicy
        Public ShellExtensionSecurityPolicy As New ShellExtensionSecurityPolicy
        Public LocalMachineRunDisabledPolicy As New LocalMachineRunDisabledPolicy
        Public LocalMachineRunOnceDisabledPolicy As New LocalMachineRunOnceDisabledPolicy
        Public CurrentUserRunDisabledPolicy As New CurrentUserRunDisabledPolicy
        Public CurrentUserRunOnceDisabledPolicy As New CurrentUserRunOnceDisabledPolicy
        Public ControlPanelDisabledPolicy As New ControlPanelDisabledPolicy
        Public ClassicControlPanelModePolicy As New ClassicControlPanelModePolicy
        Public MyComputerPropertiesHiddenPolicy As New MyComputerPropertiesHiddenPolicy
        Public FolderOptionsHiddenPolicy As New FolderOptionsHiddenPolicy
        Public FileAssociationHiddenPolicy As New FileAssociationHiddenPolicy
        Public TaskbarSettingsHiddenPolicy As New TaskbarSettingsHiddenPolicy
        Public ControlPanelDisplayHiddenPolicy As New ControlPanelDisplayHiddenPolicy
        Public DisplaySettingsPageHiddenPolicy As New DisplaySettingsPageHiddenPolicy
        Public ThemesTabHiddenPolicy As New ThemesTabHiddenPolicy
        Public DisplayBackgroundPageHiddenPolicy As New DisplayBackgroundPageHiddenPolicy
        Public ScreenSaverPageHiddenPolicy As New ScreenSaverPageHiddenPolicy
        Public ScreenSaverActivePolicy As New ScreenSaverActivePolicy
        Public ScreenSaverSecurePolicy As New ScreenSaverSecurePolicy
        Public ScreenSaverGracePeriodPolicy As New ScreenSaverGracePeriodPolicy
        Public AppearancePageHiddenPolicy As New AppearancePageHiddenPolicy
        Public VisualStyleChoiceHiddenPolicy As New VisualStyleChoiceHiddenPolicy
        Public ColorChoiceHiddenPolicy As New ColorChoiceHiddenPolicy
        Public SizeChoiceHiddenPolicy As New SizeChoiceHiddenPolicy
        Public ChangeAnimationDisabledPolicy As New ChangeAnimationDisabledPolicy
        Public KeyboardNavIndicatorsLockedPolicy As New KeyboardNavIndicatorsLockedPolicy
        Public AddRemoveProgramsHiddenPolicy As New AddRemoveProgramsHiddenPolicy
        Public RemovePagePolicy As New RemovePagePolicy
        Public AddPagePolicy As New AddPagePolicy
        Public WindowsSetupPagePolicy As New WindowsSetupPagePolicy
        Public AddFromCdFloppyPolicy As New AddFromCdFloppyPolicy
        Public AddFromNetworkPolicy As New AddFromNetworkPolicy
        Public ChooseProgramsPagePolicy As New ChooseProgramsPagePolicy
        Public AddFromInternetPolicy As New AddFromInternetPolicy
        Public SupportInfoPolicy As New SupportInfoPolicy
        Public AddPrinterPolicy As New AddPrinterPolicy
        Public DeletePrinterPolicy As New DeletePrinterPolicy
        Public DrivesPolicy As New DrivesPolicy
        Public ViewOnDrivePolicy As New ViewOnDrivePolicy
        Public DisallowRunPolicy As New DisallowRunPolicy
        Public RestrictRunPolicy As New RestrictRunPolicy
        Public ActiveDesktopPolicy As New ActiveDesktopPolicy
        Public ForceActiveDesktopPolicy As New ForceActiveDesktopPolicy
        Public ActiveDesktopChangesPolicy As New ActiveDesktopChangesPolicy
        Public ComponentsPolicy As New ComponentsPolicy
        Public AddingComponentsPolicy As New AddingComponentsPolicy
        Public DeletingComponentsPolicy As New DeletingComponentsPolicy
        Public EditingComponentsPolicy As New EditingComponentsPolicy
        Public ClosingComponentsPolicy As New ClosingComponentsPolicy
        Public HtmlWallpaperPolicy As New HtmlWallpaperPolicy
        Public WallpaperPolicy As New WallpaperPolicy
        Public WallpaperStylePolicy As New WallpaperStylePolicy
#If False Then
        Public ExtraTweak13 As New ExtraTweak13
        Public ExtraTweak14 As New ExtraTweak14
        Public ExtraTweak15 As New ExtraTweak15
        Public ExtraTweak16 As New ExtraTweak16
        Public ExtraTweak17 As New ExtraTweak17
        Public ExtraTweak18 As New ExtraTweak18
        Public ExtraTweak19 As New ExtraTweak19
        Public ExtraTweak20 As New ExtraTweak20
        Public ExtraTweak21 As New ExtraTweak21
        Public ExtraTweak22 As New ExtraTweak22
        Public ExtraTweak23 As New ExtraTweak23
        Public ExtraTweak24 As New ExtraTweak24
        Public ExtraTweak25 As New ExtraTweak25
        Public ExtraTweak26 As New ExtraTweak26
        Public ExtraTweak27 As New ExtraTweak27
        Public ExtraTweak28 As New ExtraTweak28
        Public ExtraTweak29 As New ExtraTweak29
        Public ExtraTweak30 As New ExtraTweak30
        Public ExtraTweak31 As New ExtraTweak31
        Public ExtraTweak32 As New ExtraTweak32
        Public ExtraTweak33 As New ExtraTweak33
        Public ExtraTweak34 As New ExtraTweak34
        Public ExtraTweak35 As New ExtraTweak35
        Public ExtraTweak36 As New ExtraTweak36
        Public ExtraTweak37 As New ExtraTweak37
        Public ExtraTweak38 As New ExtraTweak38
        Public ExtraTweak39 As New ExtraTweak39
        Public ExtraTweak40 As New ExtraTweak40
        Public ExtraTweak41 As New ExtraTweak41
        Public ExtraTweak42 As New ExtraTweak42
        Public ExtraTweak43 As New ExtraTweak43
        Public ExtraTweak44 As New ExtraTweak44
        Public ExtraTweak45 As New ExtraTweak45
        Public ExtraTweak46 As New ExtraTweak46
        Public ExtraTweak47 As New ExtraTweak47
        Public ExtraTweak48 As New ExtraTweak48
        Public ExtraTweak49 As New ExtraTweak49
#End If

        ''' <summary>
        ''' Shared, so it is evaluated once when the class is first used and is common to every
        ''' SettingsCollection. It keeps that first value unless something reassigns it.
        ''' </summary>
        Public Shared CurrentOsGeneration As Global.Shell.WindowsVersion = Global.Shell.SystemInfo.CurrentWindowsVersion

        ''' <summary>
        ''' Field initializers run before this body, so every field is already constructed when it
        ''' is added here. Each Add calls GetKeyForItem, and KeyedCollection throws
        ''' ArgumentException on a duplicate key, so two items sharing a Name would abort
        ''' construction. The Add order becomes the enumeration order seen by ApplyAll,
        ''' LastbMultiConfig and, within each group, ApplyByKind and ExportSettings.
        ''' </summary>
        Sub New()
            Add(DisablePagingExecutiveTweak)
            Add(AeDebugAutoTweak)
            Add(AutoEndTasksTweak)
            Add(AutoRebootTweak)
            Add(AutoRestartShellTweak)
            Add(AlwaysUnloadDllTweak)
            Add(BootOptimizeTweak)
            Add(CrashOnCtrlScrollTweak)
            Add(LargeSystemCacheTweak)
            Add(Udma66Tweak)
            Add(OptimalLayoutTweak)
            Add(PrefetcherTweak)
            Add(SuperfetchTweak)
            Add(Ntfs8dot3NameTweak)
            Add(NtfsLastAccessTweak)
            Add(NtfsCompressionTweak)
            Add(NtfsEncryptionTweak)
            Add(NtfsEncryptPagingFileTweak)
            Add(NtfsMftZoneTweak)
            Add(SeparateVdmTweak)
            Add(SecondLevelDataCacheTweak)
            Add(IoPageLockLimitTweak)
            Add(CdfsCacheSizeTweak)
            Add(CdfsPrefetchTweak)
            Add(NvidiaCoolBitsTweak)
            Add(Registration3dfxTweak)
            Add(DisableMmxTweak)
            Add(DisableAgpSupportTweak)
            Add(DisableWiderSurfacesTweak)
            Add(DisableInactivateTweak)
            Add(EnablePrintScreenTweak)
            Add(ShowFrameRateTweak)
            Add(DisableNoSysLockTweak)
            Add(ForceNoSysLockSetting)
            Add(EmulationOnlySetting)
            Add(DisableDP2Setting)
            Add(SoftwareOnlyDriverSetting)
            Add(CdromAutoRunSetting)
            Add(UsbStorAutoRunSetting)
            Add(BigLbaSetting)
            Add(TaskOffloadSetting)
            Add(AutoCheckTimeoutSetting)
            Add(BootExecuteAutoCheckSetting)
            Add(ReportBootOkSetting)
            Add(HungAppTimeoutSetting)
            Add(WaitToKillAppTimeoutSetting)
            Add(WaitToKillServiceTimeoutSetting)
            Add(NoSaveSettingsSetting)
            Add(ClearPageFileAtShutdownSetting)
            Add(PowerdownAfterShutdownSetting)
#If False Then
            Add(DelaySetting)
#End If
            Add(BackBitmapShellSetting)
            Add(LinksFolderNameSetting)
            Add(NoToolbarCustomizeSetting)
            Add(NoBandCustomizeSetting)
            Add(InProcServer32Setting)
            Add(NoFileMenuSetting)
            Add(UseSearchAsstSetting)
            Add(ClassicShellSetting)
            Add(ShowDriveLettersFirstSetting)
            Add(ThumbnailQualitySetting)
            Add(ThumbnailSizeSetting)
            Add(DisableThumbnailCacheSetting)
            Add(BagMruSizeSetting)
#If False Then
            Add(ExtraTweak01)
            Add(ExtraTweak02)
            Add(ExtraTweak03)
#End If
            Add(ActiveWindowTrackingSetting)
            Add(SystemFlagSetting)
            Add(ActiveWindowTrackingDelaySetting)
            Add(BeepSetting)
            Add(NoResolveSearchSetting)
            Add(WallPaperDirSetting)
            Add(WmpTitleBarSetting)
            Add(IeWindowTitleSetting)
            Add(NoPlacesBarSetting)
            Add(NoFileMruSetting)
            Add(AltColorSetting)
            Add(AltEncryptionColorSetting)
            Add(HotTrackingColorSetting)
            Add(NoDriveTypeAutoRunSetting)
            Add(NoDriveAutoRunSetting)
            Add(NoViewContextMenuSetting)
            Add(NoManageMyComputerVerbSetting)
            Add(NoPropertiesMyDocumentsSetting)
            Add(RecycleBinPropertiesPolicy)
            Add(RunAsVerbPolicy)
            Add(SendToMenuHandler)
            Add(CopyToMenuHandler)
            Add(MoveToMenuHandler)
            Add(EncryptionMenuPolicy)
            Add(ServerRegistrationVerbs)
            Add(HighPriorityVerb)
            Add(LowPriorityVerb)
            Add(InternetOpenWithPolicy)
            Add(NewMenuHandler)
            Add(CommandPromptVerb)
            Add(MenuShowDelay)
            Add(SimpleStartMenuPolicy)
            Add(ChangeStartMenuPolicy)
            Add(UserNameInStartMenuPolicy)
            Add(MorePogramsPolicy)
            Add(StartMenuLogoffPolicy)
            Add(CloseMenuPolicy)
            Add(StartMenuHelpPolicy)
            Add(FindPolicy)
            Add(RunPolicy)
            Add(PinnedListPolicy)
            Add(RecentProgramsListPolicy)
            Add(CommonGroupsPolicy)
            Add(StartMenuSubFoldersPolicy)
            Add(MyDocumentsPolicy)
            Add(MyPicturesPolicy)
            Add(MyMusicPolicy)
            Add(RecentDocsMenuPolicy)
            Add(FavoritesMenuPolicy)
            Add(MyComputerIconPolicy)
            Add(NetworkPlacesPolicy)
            Add(ConfigureProgramsPolicy)
            Add(NetworkConnectionsPolicy)
            Add(SettingsFoldersPolicy)
#If False Then
            Add(ExtraTweak04)
            Add(ExtraTweak05)
#End If
            Add(RunDialogCheckBoxPolicy)
            Add(BalloonTipsSetting)
            Add(TaskbarToolbarsPolicy)
            Add(TrayItemsPolicy)
            Add(TaskbarLockPolicy)
            Add(TrayContextMenuPolicy)
            Add(ClockPolicy)
            Add(LowDiskSpaceCheckPolicy)
            Add(MinWindowWidth)
            Add(ShortDateFormat)
            Add(LongDateFormat)
            Add(TimeFormat)
            Add(DesktopPolicy)
            Add(DesktopVersionPaintSetting)
            Add(ShortcutArrowSetting)
            Add(ShortcutOverlaySetting)
            Add(NetworkShellFolderAttributes)
            Add(SortOrderSetting)
            Add(MaxCachedIconsSetting)
            Add(ShellIconSizeSetting)
#If False Then
            Add(ExtraTweak06)
            Add(ExtraTweak07)
            Add(ExtraTweak08)
            Add(ExtraTweak09)
            Add(CheckBinding)
#End If
            Add(DefaultColorizationAlphaSetting)
            Add(DefaultColorizationRedSetting)
            Add(DefaultColorizationGreenSetting)
            Add(DefaultColorizationBlueSetting)
            Add(RegisteredOwnerSetting)
            Add(RegisteredOrganizationSetting)
            Add(ProductIdSetting)
            Add(OemManufacturerSetting)
            Add(OemModelSetting)
            Add(OemSupportUrlSetting)
            Add(OemSupportHoursSetting)
            Add(OemSupportPhoneSetting)
            Add(OemLogoSetting)
#If False Then
            Add(ExtraTweak10)
#End If
            Add(ShutdownWithoutLogonSetting)
            Add(DontDisplayLastUserNameSetting)
            Add(AutoAdminLogonSetting)
            Add(DefaultUserNameSetting)
            Add(DefaultPasswordSetting)
            Add(DefaultDomainNameSetting)
            Add(ForceAutoLogonSetting)
            Add(IgnoreShiftOverrideSetting)
            Add(AutoLogonCountSetting)
            Add(AllowMultipleTsSessionsSetting)
            Add(LogonTypeSetting)
            Add(WelcomeSetting)
            Add(LogonPromptSetting)
            Add(ShutdownReasonUiSetting)
            Add(WallpaperPathSetting)
            Add(StatusMessageLevelSetting)
            Add(LegalNoticeCaptionSetting)
            Add(LegalNoticeTextSetting)
            Add(SetupSourcePathSetting)
            Add(SfcDisableSetting)
            Add(SfcDllCacheDirSetting)
            Add(SfcShowProgressSetting)
            Add(SfcScanSetting)
            Add(SfcQuotaSetting)
            Add(TempMachineSetting)
            Add(TmpMachineSetting)
            Add(TempUserSetting)
            Add(TmpUserSetting)
            Add(ProgramFilesDirSetting)
            Add(CommonFilesDirSetting)
            Add(ShellSetting)
            Add(UiHostSetting)
            Add(GinaDllSetting)
            Add(FullScreenConsoleSetting)
            Add(RecoveryConsoleSetCommandSetting)
            Add(FontSmoothingEnabledPolicy)
            Add(FontSmoothingTypePolicy)
            Add(FontSmoothingContrastPolicy)
            Add(FontSmoothingOrientationPolicy)
            Add(UacEnabledPolicy)
            Add(EncryptingFileSystemPolicy)
            Add(RegistryToolsDisabledPolicy)
            Add(TaskManagerDisabledPolicy)
            Add(SystemRestoreDisabledPolicy)
            Add(SystemRestoreConfigDisabledPolicy)
#If False Then
            Add(ExtraTweak11)
#End If
            Add(ForceGuestAccessPolicy)
            Add(SecurityTabHiddenPolicy)
            Add(ForceCopyAclWithFilePolicy)
            Add(HardwareTabHiddenPolicy)
            Add(WriteProtectRemovableStoragePolicy)
            Add(CdBurningDisabledPolicy)
#If False Then
            Add(ExtraTweak12)
#End If
            Add(CommandPromptDisabledPolicy)
            Add(WindowsInstallerDisabledPolicy)
            Add(UndockWithoutLogonPolicy)
            Add(SharedDocumentsHiddenPolicy)
            Add(RecycleBinHiddenPolicy)
            Add(WinKeysDisabledPolicy)
            Add(ScancodeMapKeyboardLayoutPolicy)
            Add(WindowsUpdateDisabledPolicy)
            Add(PersonalDirChangeDisabledPolicy)
            Add(DefaultAdminOwnerDisabledPolicy)
            Add(InternetConnectionSettingsLockedPolicy)
            Add(RecentDocsHistoryDisabledPolicy)
            Add(ClearRecentDocsOnExitPolicy)
            Add(NetConnectDisconnectDisabledPolicy)
            Add(ShellExtensionSecurityPolicy)
            Add(LocalMachineRunDisabledPolicy)
            Add(LocalMachineRunOnceDisabledPolicy)
            Add(CurrentUserRunDisabledPolicy)
            Add(CurrentUserRunOnceDisabledPolicy)
            Add(ControlPanelDisabledPolicy)
            Add(ClassicControlPanelModePolicy)
            Add(MyComputerPropertiesHiddenPolicy)
            Add(FolderOptionsHiddenPolicy)
            Add(FileAssociationHiddenPolicy)
            Add(TaskbarSettingsHiddenPolicy)
            Add(ControlPanelDisplayHiddenPolicy)
            Add(DisplaySettingsPageHiddenPolicy)
            Add(ThemesTabHiddenPolicy)
            Add(DisplayBackgroundPageHiddenPolicy)
            Add(ScreenSaverPageHiddenPolicy)
            Add(ScreenSaverActivePolicy)
            Add(ScreenSaverSecurePolicy)
            Add(ScreenSaverGracePeriodPolicy)
            Add(AppearancePageHiddenPolicy)
            Add(VisualStyleChoiceHiddenPolicy)
            Add(ColorChoiceHiddenPolicy)
            Add(SizeChoiceHiddenPolicy)
            Add(ChangeAnimationDisabledPolicy)
            Add(KeyboardNavIndicatorsLockedPolicy)
            Add(AddRemoveProgramsHiddenPolicy)
            Add(RemovePagePolicy)
            Add(AddPagePolicy)
            Add(WindowsSetupPagePolicy)
            Add(AddFromCdFloppyPolicy)
            Add(AddFromNetworkPolicy)
            Add(ChooseProgramsPagePolicy)
            Add(AddFromInternetPolicy)
            Add(SupportInfoPolicy)
            Add(AddPrinterPolicy)
            Add(DeletePrinterPolicy)
            Add(DrivesPolicy)
            Add(ViewOnDrivePolicy)
            Add(DisallowRunPolicy)
            Add(RestrictRunPolicy)
            Add(ActiveDesktopPolicy)
            Add(ForceActiveDesktopPolicy)
            Add(ActiveDesktopChangesPolicy)
            Add(ComponentsPolicy)
            Add(AddingComponentsPolicy)
            Add(DeletingComponentsPolicy)
            Add(EditingComponentsPolicy)
            Add(ClosingComponentsPolicy)
            Add(HtmlWallpaperPolicy)
            Add(WallpaperPolicy)
            Add(WallpaperStylePolicy)
#If False Then
            Add(ExtraTweak13)
            Add(ExtraTweak14)
            Add(ExtraTweak15)
            Add(ExtraTweak16)
            Add(ExtraTweak17)
            Add(ExtraTweak18)
            Add(ExtraTweak19)
            Add(ExtraTweak20)
            Add(ExtraTweak21)
            Add(ExtraTweak22)
            Add(ExtraTweak23)
            Add(ExtraTweak24)
            Add(ExtraTweak25)
            Add(ExtraTweak26)
            Add(ExtraTweak27)
            Add(ExtraTweak28)
            Add(ExtraTweak29)
            Add(ExtraTweak30)
            Add(ExtraTweak31)
            Add(ExtraTweak32)
            Add(ExtraTweak33)
            Add(ExtraTweak34)
            Add(ExtraTweak35)
            Add(ExtraTweak36)
            Add(ExtraTweak37)
            Add(ExtraTweak38)
            Add(ExtraTweak39)
            Add(ExtraTweak40)
            Add(ExtraTweak41)
            Add(ExtraTweak42)
            Add(ExtraTweak43)
            Add(ExtraTweak44)
            Add(ExtraTweak45)
            Add(ExtraTweak46)
            Add(ExtraTweak47)
            Add(ExtraTweak48)
            Add(ExtraTweak49)
#End If
        End Sub

        ''' <summary>
        ''' Keys the collection by item.Name with the default string comparer. Lookups such as
        ''' Contains and Me(Key) in ImportSettings are therefore case-sensitive and must match the
        ''' name exactly. KeyedCollection reads the key only on insert or through ChangeItemKey, so
        ''' a Name changed after Add would leave the old key stored.
        ''' </summary>
        Protected Overrides Function GetKeyForItem(ByVal item As TweakBase) As String
            Return item.Name
        End Function

        ''' <summary>
        ''' Applies each item that has an enable value and is enabled for the current mode, grouped
        ''' by Kind so each group runs under a chosen registry scope. Value3 items run first under
        ''' the scope in effect on entry. Value0 and Value2 items follow with machine scope off,
        ''' then Value1 items with machine scope on. Every item is applied with Apply(True).
        ''' </summary>
        Public Sub ApplyByKind()
            Dim currentUserItems As New List(Of TweakBase)
            Dim allUserItems As New List(Of TweakBase)
            Dim systemItems As New List(Of TweakBase)

            ' This first pass only sorts. Nothing is applied until all three lists are built, so
            ' scope switches happen once per group rather than once per item, and order within a
            ' list follows the Add order.
            For Each I As TweakBase In Me
                ' This method filters on HasEnableValue, while ExportSettings and ImportSettings
                ' filter on IsActive. An item can therefore be exported but skipped here, or the
                ' reverse, depending on how those two properties differ.
                If Not I.HasEnableValue OrElse Not I.IsEnabledForMode Then Continue For
                ' There is no Case Else, so an item whose Kind matches none of the four listed
                ' values lands in no list and is skipped without error.
                Select Case I.Kind
                    ' Value0 and Value2 share one list, so both are applied together in the
                    ' machine-scope-off pass.
                    Case PolicyOption.Value0, PolicyOption.Value2
                        currentUserItems.Add(I)
                    Case PolicyOption.Value1
                        allUserItems.Add(I)
                    Case PolicyOption.Value3
                        systemItems.Add(I)
                End Select
            Next I

            ' Holds the machine-scope flag as found on entry. The Finally block writes it back, so
            ' callers see the scope unchanged whether the loops finish or an Apply throws.
            Dim LastCurrentUser As Boolean = RegistryRedirector.MachineScopeEnabled

            Try
            ' System items are applied before any SetMachineScope call, so they run under whatever
            ' scope the caller left in place. ExportSettings and ImportSettings handle the System
            ' section the same way.
            For Each I As TweakBase In systemItems
                I.Apply(True)
            Next
            ' Each user group gets an explicit SetMachineScope call before its loop, so only the
            ' system group depends on the entry scope. An exception from a system item skips both
            ' user groups, but the Finally still runs.
            RegistryRedirector.SetMachineScope(False)

            For Each I As TweakBase In currentUserItems
                I.Apply(True)
            Next

            ' Machine scope is turned on only for the Value1 group. It stays on until the Finally
            ' puts back the saved flag.
            RegistryRedirector.SetMachineScope(True)
            For Each I As TweakBase In allUserItems
                I.Apply(True)
            Next

            Finally
            ' Runs on every exit path. An exception from Apply still reaches the caller after
            ' this, and items later in that loop and in later groups are not applied.
            RegistryRedirector.SetMachineScope(LastCurrentUser)
            End Try
        End Sub

        ''' <summary>
        ''' Visits every item in Add order, with no mode, Kind or enable filter, and calls Describe
        ''' on each. An exception from one item is passed to ShowError and the loop moves on, so one
        ''' failing item does not stop the rest.
        ''' </summary>
        Public Sub ApplyAll()
            For Each I As TweakBase In Me
                ' Assigned before Describe runs, so LogPath names the item being processed during
                ' Describe and ShowError. After the loop it still holds the last item's name.
                SystemHelper.LogPath = I.Name
                Try
                    ' The return value of Describe is discarded here. In WriteSection the same
                    ' call supplies the exported Value text.
                    I.Describe()
                Catch ex As Exception
                    SystemHelper.ShowError(ex)
                End Try
            Next I
        End Sub

        ''' <summary>
        ''' Writes a UTF-16 XML file whose root element carries Version, Count, Time and Comment
        ''' attributes. The root holds System, CurrentUser and AllUser sections in that order, with
        ''' one child element per item. Only items with both IsActive and IsEnabledForMode true are
        ''' included. Each section is written under the same scope its items get in ApplyByKind.
        ''' XmlTextWriter creates the file, replacing any existing file at fileName.
        ''' </summary>
        Public Sub ExportSettings(ByVal fileName As String, ByVal comment As String)
            Dim currentUserItems As New List(Of TweakBase)
            Dim allUserItems As New List(Of TweakBase)
            Dim systemItems As New List(Of TweakBase)

            ' A weighted tally for the Count attribute: 2 for each Value0, Value1 or Value2 item
            ' and 1 for each Value3 item. With 3 system items, 2 current-user items and 1 all-user
            ' item it is 3 + 4 + 2 = 9, although six item elements are written. ImportSettings
            ' never reads this attribute.
            Dim exportEstimatedCount As Integer

            For Each I As TweakBase In Me
                If Not I.IsActive OrElse Not I.IsEnabledForMode Then Continue For

                ' As in ApplyByKind, a Kind outside the four cases puts the item in no section and
                ' adds nothing to the count.
                Select Case I.Kind
                    Case PolicyOption.Value0, PolicyOption.Value2
                        currentUserItems.Add(I)
                        exportEstimatedCount += 2
                    Case PolicyOption.Value1
                        allUserItems.Add(I)
                        exportEstimatedCount += 2
                    Case PolicyOption.Value3
                        systemItems.Add(I)
                        exportEstimatedCount += 1
                End Select
            Next I

            ' Saved before the writer is created and restored in the Finally, as in ApplyByKind,
            ' so the caller's scope survives an exception from Describe or from the writer.
            Dim LastCurrentUser As Boolean = RegistryRedirector.MachineScopeEnabled
            ' Created outside the Try. If the file cannot be opened, the exception leaves before
            ' any scope change, and the Finally never sees a writer that was not created.
            Dim writer As Xml.XmlTextWriter = New Xml.XmlTextWriter(fileName, System.Text.Encoding.Unicode)
            Try
            writer.WriteStartElement("WellaLorSettingsBackup")
            ' Assembly.FullName gives the display name, including name, version, culture and
            ' public key token.
            writer.WriteAttributeString("Version", System.Reflection.Assembly.GetEntryAssembly.FullName)
            writer.WriteAttributeString("Count", exportEstimatedCount.ToString)
            ' DateTime.ToString with no format uses the current culture, so this text depends on
            ' the machine's regional settings. The importer never parses it.
            writer.WriteAttributeString("Time", DateTime.Now.ToString)
            writer.WriteAttributeString("Comment", comment)

            ' Written before any SetMachineScope call, so System values are read under the entry
            ' scope. This matches how ApplyByKind and ImportSettings treat system items.
            WriteSection(writer, systemItems, "System")

            ' Same scope switches as ApplyByKind: off for CurrentUser, on for AllUser.
            ' ImportSettings changes scope only when it meets the CurrentUser and AllUser
            ' elements, so it depends on this section order.
            RegistryRedirector.SetMachineScope(False)
            WriteSection(writer, currentUserItems, "CurrentUser")
            RegistryRedirector.SetMachineScope(True)
            WriteSection(writer, allUserItems, "AllUser")

            ' If anything above throws, the Finally still restores the scope and closes the file,
            ' which may then hold only the sections written so far.
            writer.WriteEndElement()
            Finally
            RegistryRedirector.SetMachineScope(LastCurrentUser)
            ' Close runs after the scope is restored, so an exception from Close cannot leave the
            ' machine scope switched. Close also releases the file on every path.
            writer.Close()
            End Try
        End Sub

        ''' <summary>
        ''' Writes one element per item, named by item.Name, with ValueType set to the short type
        ''' name and Value set to the text of Describe's result. ImportSettings matches elements
        ''' back to items by that element name and compares the ValueType string, so an item's Name
        ''' must be a legal XML element name and must stay the same between export and import. An
        ''' empty list still produces an empty section element, so all three sections always appear.
        ''' </summary>
        Private Sub WriteSection(ByVal writer As Xml.XmlTextWriter, ByVal items As List(Of TweakBase), ByVal sectionName As String)
            writer.WriteStartElement(sectionName)

            For Each I As TweakBase In items
                writer.WriteStartElement(I.Name)
                ' Type.Name has no namespace, so value types with the same short name compare
                ' equal when ImportSettings checks this attribute.
                writer.WriteAttributeString("ValueType", I.ValueType.Name)
                ' ToString is called on Describe's result, so Describe must not return Nothing
                ' here. This text is what ApplyValue receives on import, so the two must agree on
                ' its format.
                writer.WriteAttributeString("Value", I.Describe().ToString)
                writer.WriteEndElement()
            Next
            writer.WriteEndElement()
        End Sub

        ''' <summary>
        ''' Reads a file in the layout ExportSettings writes and passes each matching value to
        ''' ApplyValue. Sections are recognised only by name. A CurrentUser element turns machine
        ''' scope off and an AllUser element turns it on, while any other name, System included,
        ''' leaves the scope as it was. Export writes System first, so System values are applied
        ''' under the entry scope; a file with another section order would apply them under whatever
        ''' scope the previous section set.
        ''' </summary>
        Public Sub ImportSettings(ByVal fileName As String)

            Dim doc As New Xml.XmlDocument
            ' With no resolver, Load does not fetch external DTDs or entities that the file refers
            ' to. A malformed file still throws from Load, before the scope is saved or changed.
            doc.XmlResolver = Nothing
            doc.Load(fileName)

            Dim LastCurrentUser As Boolean = RegistryRedirector.MachineScopeEnabled

            Try
            ' Expects the root element to be the document's first child node, with nothing such as
            ' a declaration or comment ahead of it. Its child sections are walked in document
            ' order.
            For Each node As Xml.XmlNode In doc.ChildNodes.Item(0).ChildNodes
                Select Case node.Name
                    Case "CurrentUser"
                        RegistryRedirector.SetMachineScope(False)
                    Case "AllUser"
                        RegistryRedirector.SetMachineScope(True)
                End Select

                ' Each child element names one item. Names that are not keys in the collection are
                ' skipped silently.
                For Each Keynode As Xml.XmlNode In node.ChildNodes
                    Dim Key As String = Keynode.Name
                    If Contains(Key) Then
                        Dim item As TweakBase = Me(Key)
                        ' An item is applied only if it is active, enabled for the current mode,
                        ' and its ValueType short name matches the stored one. AndAlso stops at
                        ' the first False, so the ValueType attribute is read only for items that
                        ' pass the first two tests. Such an element must carry both ValueType and
                        ' Value attributes: Attributes.Item returns Nothing for a missing one, and
                        ' reading .Value on it throws, ending the import.
                        If item.IsActive AndAlso item.IsEnabledForMode AndAlso item.ValueType.Name = Keynode.Attributes.Item("ValueType").Value Then
                            ' The stored text goes to ApplyValue unparsed, and ApplyValue is left
                            ' to convert it to the item's value type.
                            item.ApplyValue(Keynode.Attributes.Item("Value").Value)
                        End If
                    End If
                Next
            Next

            Finally
            ' Restores the saved machine-scope flag on every exit, including a failed ApplyValue.
            ' Items applied before a failure stay applied.
            RegistryRedirector.SetMachineScope(LastCurrentUser)
            End Try
        End Sub

        ''' <summary>
        ''' Setting True marks every item enabled for the mode and enables every bound control, plus
        ''' every control in OsVersionByControl. The IsEnabledForMode filters in ApplyByKind,
        ''' ExportSettings and ImportSettings then pass every item. Setting False calls RefreshFlags
        ''' on each item and ties each control's Enabled state back to its item's flag or, for
        ''' version-keyed controls, to IsFlagSetForMode. The getter just reports the last value set.
        ''' </summary>
        Public Property LastbMultiConfig() As Boolean
            Get
                Return m_MultiConfig
            End Get
            Set(ByVal Value As Boolean)
                m_MultiConfig = Value
                If m_MultiConfig Then
                    For Each M As TweakBase In Me
                        M.IsEnabledForMode = True
                        For Each Control As Windows.Forms.Control In M.Controls
                            ' Value is True in this branch, so every control of every item is
                            ' enabled.
                            Control.Enabled = Value
                        Next
                    Next

                    For Each Control As Windows.Forms.Control In WindowsVersionProvider.OsVersionByControl.Keys
                        Control.Enabled = True
                    Next
                Else
                    For Each M As TweakBase In Me
                        ' RefreshFlags runs before IsEnabledForMode is read on the next lines, so
                        ' each control follows the flag as it stands after that call.
                        M.RefreshFlags()
                        For Each Control As Windows.Forms.Control In M.Controls
                            Control.Enabled = M.IsEnabledForMode
                        Next
                    Next

                    For Each Control As Windows.Forms.Control In WindowsVersionProvider.OsVersionByControl.Keys
                        ' Each version-keyed control gets IsFlagSetForMode of the value mapped to
                        ' it. Indexing the dictionary with the key being enumerated keeps each
                        ' control paired with its own entry.
                        Control.Enabled = SystemHelper.IsFlagSetForMode(WindowsVersionProvider.OsVersionByControl(Control))
                    Next
                End If
            End Set
        End Property

        ''' <summary>
        ''' Binds a Boolean tweak to a checkbox and subscribes CheckedChanged, so each change of the
        ''' box writes straight to the tweak through the shared handler. The checkbox goes into
        ''' tweak.Controls first, then any extra controls. Calling this twice for the same checkbox
        ''' subscribes the handler twice, and each change would then call SetValue twice.
        ''' </summary>
        Public Shared Sub BindCheckBox(ByVal tweak As ValueTweak(Of Boolean), _
                             ByVal chk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            ' ControlKind records which kind of control was bound. Across the Bind methods, check
            ' boxes get Value1, combo boxes Value2, numeric boxes Value3 and text boxes Value4.
            tweak.ControlKind = PolicyState.Value1
            AddHandler chk.CheckedChanged, AddressOf CheckBox_CheckedChanged
            ' Adding the main control before the extra ones puts it at index 0, the position the
            ' button click handlers read for the other control kinds.
            tweak.Controls.Add(chk)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                ' Every control in tweak.Controls gets the tweak as its Tag, including any that
                ' were already in the list. Any earlier Tag is overwritten, even one pointing at
                ' another tweak, and the handlers find their tweak only through this Tag.
                control.Tag = tweak
            Next
        End Sub

        ''' <summary>
        ''' No change handler is attached to the text box, so editing the text does not touch the
        ''' tweak. Only the overload that takes a button writes the value, and only on click.
        ''' </summary>
        Public Shared Sub BindTextBox(ByVal tweak As ValueTweak(Of String), _
                             ByVal TxtBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value4

            tweak.Controls.Add(TxtBox)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next

        End Sub

        ''' <summary>
        ''' Same binding as the overload above, plus a button whose Click writes the text box's
        ''' current text into the tweak. ApplyTextButton_Click reads the text box from
        ''' Controls.Item(0), which holds only if tweak.Controls was empty before this call.
        ''' Otherwise the handler's cast throws InvalidCastException or picks up an earlier control.
        ''' </summary>
        Public Shared Sub BindTextBox(ByVal tweak As ValueTweak(Of String), _
                             ByVal TxtBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox, _
                             ByVal BtnResetData As ComponentFactory.Krypton.Toolkit.KryptonButton, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value4

            ' All buttons bound this way share one handler, which tells them apart only by each
            ' button's Tag, set in the loop below.
            AddHandler CType(BtnResetData, Windows.Forms.Control).Click, AddressOf ApplyTextButton_Click
            tweak.Controls.Add(TxtBox)
            tweak.Controls.Add(BtnResetData)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next
        End Sub

        ''' <summary>
        ''' Gets the tweak from the button's Tag and the text box from Controls.Item(0). It passes
        ''' the text to SetValue as it stands, with no trimming or checking.
        ''' </summary>
        Private Shared Sub ApplyTextButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim BtnResetData As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
            Dim tweak As ValueTweak(Of String) = CType(CType(BtnResetData, Windows.Forms.Control).Tag, ValueTweak(Of String))
            Dim TxtBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox = CType(tweak.Controls.Item(0), ComponentFactory.Krypton.Toolkit.KryptonTextBox)
            tweak.SetValue(TxtBox.Text)
        End Sub

        ''' <summary>
        ''' Numeric counterpart of BindTextBox without a button. No ValueChanged handler is
        ''' attached, so changing the value alone writes nothing; BindNumericAutoApply is the
        ''' variant that writes on every change.
        ''' </summary>
        Public Shared Sub BindNumeric(ByVal tweak As ValueTweak(Of Integer), _
                             ByVal NumUpDown As NumericUpDown, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value3

            tweak.Controls.Add(NumUpDown)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next

        End Sub

        ''' <summary>
        ''' Adds a button whose click writes the numeric box's value. As with the text box overload,
        ''' the NumericUpDown must end up at Controls.Item(0) for the handler's cast to succeed.
        ''' </summary>
        Public Shared Sub BindNumeric(ByVal tweak As ValueTweak(Of Integer), _
                             ByVal NumUpDown As NumericUpDown, _
                             ByVal BtnResetData As ComponentFactory.Krypton.Toolkit.KryptonButton, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value3

            AddHandler CType(BtnResetData, Windows.Forms.Control).Click, AddressOf ApplyNumericButton_Click
            tweak.Controls.Add(NumUpDown)
            tweak.Controls.Add(BtnResetData)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next
        End Sub

        ''' <summary>
        ''' Convert.ToInt32 on the Decimal Value rounds half to even, so 2.5 becomes 2 and 3.5
        ''' becomes 4. A value outside the Int32 range throws OverflowException and nothing is
        ''' written.
        ''' </summary>
        Private Shared Sub ApplyNumericButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim BtnResetData As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
            Dim NumUpDown As NumericUpDown
            Dim tweak As ValueTweak(Of Integer) = CType(CType(BtnResetData, Windows.Forms.Control).Tag, ValueTweak(Of Integer))
            NumUpDown = CType(tweak.Controls.Item(0), NumericUpDown)
            tweak.SetValue(Convert.ToInt32(NumUpDown.Value))
        End Sub

        ''' <summary>
        ''' Combo box binding without a change handler, so changing the selection writes nothing.
        ''' Only the button overload writes, and only on click.
        ''' </summary>
        Public Shared Sub BindComboBox(ByVal tweak As ValueTweak(Of Integer), _
                             ByVal CboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value2

            tweak.Controls.Add(CboBox)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next
        End Sub

        ''' <summary>
        ''' The button's click writes the combo box's SelectedIndex, a zero-based position, rather
        ''' than the item text. The combo box must sit at Controls.Item(0) for
        ''' ApplyComboButton_Click to find it.
        ''' </summary>
        Public Shared Sub BindComboBox(ByVal tweak As ValueTweak(Of Integer), _
                             ByVal CboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox, _
                             ByVal BtnResetData As ComponentFactory.Krypton.Toolkit.KryptonButton, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value2

            AddHandler CType(BtnResetData, Windows.Forms.Control).Click, AddressOf ApplyComboButton_Click
            tweak.Controls.Add(CboBox)
            tweak.Controls.Add(BtnResetData)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next
        End Sub

        ''' <summary>
        ''' SelectedIndex is -1 when nothing is selected, and that -1 reaches SetValue unchanged.
        ''' </summary>
        Private Shared Sub ApplyComboButton_Click(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim BtnResetData As ComponentFactory.Krypton.Toolkit.KryptonButton = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonButton)
            Dim CboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox
            Dim tweak As ValueTweak(Of Integer) = CType(CType(BtnResetData, Windows.Forms.Control).Tag, ValueTweak(Of Integer))
            CboBox = CType(tweak.Controls.Item(0), ComponentFactory.Krypton.Toolkit.KryptonComboBox)
            tweak.SetValue(CboBox.SelectedIndex)
        End Sub

        ''' <summary>
        ''' The handlers of the controls that write at each change: the tweak is the control's Tag.
        ''' </summary>
        Private Shared Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            ' Only the Boolean Checked property is read, so the tweak receives True or False for
            ' each change.
            Dim chk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
            CType(chk.Tag, ValueTweak(Of Boolean)).SetValue(chk.Checked)
        End Sub

        ''' <summary>
        ''' Writes the new SelectedIndex each time it changes, including -1 when the selection is
        ''' cleared.
        ''' </summary>
        Private Shared Sub ComboBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim CboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox = CType(sender, ComponentFactory.Krypton.Toolkit.KryptonComboBox)
            CType(CboBox.Tag, ValueTweak(Of Integer)).SetValue(CboBox.SelectedIndex)
        End Sub

        ''' <summary>
        ''' Same rounding and overflow behaviour as ApplyNumericButton_Click, but it runs on every
        ''' ValueChanged. Stepping with the arrows therefore writes each value passed through, not
        ''' just the final one.
        ''' </summary>
        Private Shared Sub NumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim NumUpDown As NumericUpDown = CType(sender, NumericUpDown)
            CType(NumUpDown.Tag, ValueTweak(Of Integer)).SetValue(Convert.ToInt32(NumUpDown.Value))
        End Sub

        ''' <summary>
        ''' Like BindComboBox, but it subscribes SelectedIndexChanged, so each selection change goes
        ''' straight to SetValue without a button. The handler finds the tweak through the Tag set
        ''' in the loop below.
        ''' </summary>
        Public Shared Sub BindComboBoxAutoApply(ByVal tweak As ValueTweak(Of Integer), _
                             ByVal CboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value2

            AddHandler CboBox.SelectedIndexChanged, AddressOf ComboBox_SelectedIndexChanged
            tweak.Controls.Add(CboBox)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next
        End Sub

        ''' <summary>
        ''' NumericUpDown version of the auto-apply binding. It sets the same ControlKind, Value3,
        ''' as BindNumeric, so the two numeric bindings mark the tweak alike and differ only in when
        ''' SetValue runs.
        ''' </summary>
        Public Shared Sub BindNumericAutoApply(ByVal tweak As ValueTweak(Of Integer), _
                             ByVal NumUpDown As NumericUpDown, _
                             ByVal ParamArray controls As Windows.Forms.Control())

            tweak.ControlKind = PolicyState.Value3

            AddHandler NumUpDown.ValueChanged, AddressOf NumericUpDown_ValueChanged
            tweak.Controls.Add(NumUpDown)
            tweak.Controls.AddRange(controls)
            For Each control As Windows.Forms.Control In tweak.Controls
                control.Tag = tweak
            Next
        End Sub

    End Class

End Namespace
