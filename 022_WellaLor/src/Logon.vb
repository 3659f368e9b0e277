' Maps a set of Windows settings onto typed tweak objects: logon screen and auto logon, status
' messages, legal notice, file protection, temporary and program folders, shell host, console,
' font smoothing, UAC and several policies. Each class overrides Value, so reading it pulls the
' current setting and assigning it writes the setting back, mostly through
' RegistryHelper2.SmartGetvalue and SmartSetvalue or Shell.RegistryHelper. Key paths are built
' from the shared RegistryHelper2 prefixes softwarekey, logonkey, controlsetkey, currentuserkey
' and ntfskey, so a change to a prefix moves every tweak built on it. Boolean setters mostly pass
' a value pair plus a RegistryHiveKind mode, and their getters compare or convert the stored
' number in the same terms. The few classes with constructors assign the descriptor fields and
' only then call Init.
Imports WellaLor.Tweaks

''' <summary>
''' Change default logo, more commonly known as the OEM logo
''' </summary>
Friend NotInheritable Class OemLogoTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Every descriptor field is assigned before Init is called, so Init sees the final Name,
    ''' Scope, Target and Action. Classes without a constructor keep whatever the Tweak base gives
    ''' them. Action is Immediate here, unlike the LogOff and Restart chosen by later constructors.
    ''' </summary>
    Public Sub New()
        Name = "OEMLogo"
        LocalizationKey = String.Empty
        Scope = RegistryScope.Logon
        Target = RegistryTarget.Standard
        Action = ActionKind.Immediate
        VisibleOnVistaOrHigher = False
        IsHidden = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' Reads Logo under OEMInformation below softwarekey, with the empty string as the
            ' fallback argument. The Object result is cast to String, so a missing value surfaces
            ' as "" rather than Nothing.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\OEMInformation", "Logo", ""), String)
        End Get
        Set(ByVal value As String)
            ' This setter uses the four-argument overload with an empty string last, while most
            ' string tweaks further down pass False and Nothing instead.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\OEMInformation", "Logo", value, "")
        End Set
    End Property
End Class 'OemLogoTweak


''' <summary>
''' Allow shut down without logon
''' </summary>
Friend NotInheritable Class ShutdownWithoutLogonTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The read goes through Shell.RegistryHelper.GetBoolValue with False as fallback,
            ' while the write goes through RegistryHelper2. Both use logonkey and the same value
            ' name, so they address one setting.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.logonkey, "ShutdownWithoutLogon", False)
        End Get
        Set(ByVal value As Boolean)
            ' The pair 1 and 0 is the number stored for True and for False, matching what
            ' GetBoolValue reads back. DeleteWhenOff is handed through as the hive mode, and the
            ' same shape recurs in many Boolean tweaks below.
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "ShutdownWithoutLogon", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'ShutdownWithoutLogonTweak


''' <summary>
''' Do not display the last user name at logon
''' </summary>
Friend NotInheritable Class HideLastUserNameTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Registry value names are case-insensitive, so the lower-case name read here and the
            ' mixed-case name written by the setter refer to the same value.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\policies\system", "dontdisplaylastusername", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\policies\system", "DontDisplayLastUserName", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'HideLastUserNameTweak


#Region "auto logon"
''' <summary>
''' Logon automatically, pass logon screen
''' </summary>
Friend NotInheritable Class AutoAdminLogonTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' AutoAdminLogon is read with GetFlagValue and True as third argument rather than
            ' GetBoolValue, and the setter stores the strings "1" and "0" instead of numbers. A
            ' change to the stored type on one side needs the matching change on the other.
            Return Shell.RegistryHelper.GetFlagValue(RegistryHelper2.logonkey, "AutoAdminLogon", True)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "AutoAdminLogon", "1", "0", RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'AutoAdminLogonTweak

''' <summary>
''' DefaultUserNameTweak is a plain string tweak: the getter returns the logonkey value or "", and
''' the setter writes the assigned text with False and Nothing as the trailing arguments.
''' </summary>
Friend NotInheritable Class DefaultUserNameTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "DefaultUserName", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "DefaultUserName", value, False, Nothing)
        End Set
    End Property
End Class 'DefaultUserNameTweak

''' <summary>
''' Same read/write pair as DefaultUserNameTweak, on the DefaultPassword value; the text is passed
''' through without any change in this class.
''' </summary>
Friend NotInheritable Class DefaultPasswordTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "DefaultPassword", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "DefaultPassword", value, False, Nothing)
        End Set
    End Property
End Class 'DefaultPasswordTweak

''' <summary>
''' DefaultDomainName completes the auto logon set with the user name and password tweaks. Each is
''' its own class and is assigned independently, so nothing here orders the three writes.
''' </summary>
Friend NotInheritable Class DefaultDomainTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "DefaultDomainName", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "DefaultDomainName", value, False, Nothing)
        End Set
    End Property
End Class 'DefaultDomainTweak

''' <summary>
''' Follows the AutoAdminLogon shape exactly: GetFlagValue with True to read, and the strings
''' "1"/"0" with DeleteWhenOff to write.
''' </summary>
Friend NotInheritable Class ForceAutoLogonTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetFlagValue(RegistryHelper2.logonkey, "ForceAutoLogon", True)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "ForceAutoLogon", "1", "0", RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'ForceAutoLogonTweak

Friend NotInheritable Class IgnoreShiftOverrideTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Same GetFlagValue/string-pair shape as AutoAdminLogon, on IgnoreShiftOverride.
            Return Shell.RegistryHelper.GetFlagValue(RegistryHelper2.logonkey, "IgnoreShiftOverride", True)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "IgnoreShiftOverride", "1", "0", RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'IgnoreShiftOverrideTweak

Friend NotInheritable Class AutoLogonCountTweak
    Inherits Tweak(Of Int32)

    ''' <summary>
    ''' AutoLogonCount takes effect at LogOff, so its Action differs from the Immediate OEM logo
    ''' tweak while the other descriptor fields match.
    ''' </summary>
    Public Sub New()
        Name = "AutoLogonCount"
        LocalizationKey = String.Empty
        Scope = RegistryScope.Logon
        Target = RegistryTarget.Standard
        Action = ActionKind.LogOff
        VisibleOnVistaOrHigher = False
        IsHidden = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As Int32
        Get
            ' The fallback is -1, so a missing value reads as -1, distinct from a stored count of
            ' 0. The setter's trailing argument uses the same -1.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "AutoLogonCount", -1), Int32)
        End Get
        Set(ByVal value As Int32)
            ' The four-argument overload is used here with -1 as its last argument, mirroring the
            ' getter's fallback.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "AutoLogonCount", value, -1)
        End Set
    End Property
End Class 'AutoLogonCountTweak

#End Region


Friend NotInheritable Class AllowMultipleTsSessionsTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The fallback 1 makes an absent value read as True. Only an exact 1 counts, so a
            ' stored 2 reads False; the Object result is compared with = through late binding.
            Return RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "AllowMultipleTSSessions", 1) = 1
        End Get
        Set(ByVal value As Boolean)
            ' WriteBoth is passed here, where the policy-style tweaks above pass DeleteWhenOff.
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "AllowMultipleTSSessions", 1, 0, RegistryHelper2.RegistryHiveKind.WriteBoth)
        End Set
    End Property
End Class 'AllowMultipleTsSessionsTweak

Friend NotInheritable Class LogonTypeTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Uses > 0 rather than = 1, so any positive number reads True. For example, a stored 2
            ' reads True here but False in AllowMultipleTsSessionsTweak; with the fallback 0, a
            ' missing value reads False.
            Return RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "LogonType", 0) > 0
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "LogonType", 1, 0, RegistryHelper2.RegistryHiveKind.WriteBoth)
        End Set
    End Property
End Class 'LogonTypeTweak


Friend NotInheritable Class WelcomeTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' Welcome text under logonkey, with the usual "" fallback and a False, Nothing write.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "Welcome", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "Welcome", value, False, Nothing)
        End Set
    End Property
End Class 'WelcomeTweak

Friend NotInheritable Class LogonPromptTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' LogonPrompt text, handled the same way as Welcome.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "LogonPrompt", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "LogonPrompt", value, False, Nothing)
        End Set
    End Property
End Class 'LogonPromptTweak

Friend NotInheritable Class ShutdownReasonUiTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' ShutdownReasonUI lives under the Reliability key, not logonkey; it is read with
            ' GetBoolValue and written with WriteBoth.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Reliability", "ShutdownReasonUI", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Reliability", "ShutdownReasonUI", 1, 0, RegistryHelper2.RegistryHiveKind.WriteBoth)
        End Set
    End Property
End Class 'ShutdownReasonUiTweak

Friend NotInheritable Class DefaultWallpaperTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' The path is the literal HKEY_USERS\.DEFAULT hive rather than one of the
            ' RegistryHelper2 prefixes, so this reads the .DEFAULT profile's Wallpaper and not the
            ' current user's.
            Return CType(RegistryHelper2.SmartGetvalue("HKEY_USERS\.DEFAULT\Control Panel\Desktop", "Wallpaper", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue("HKEY_USERS\.DEFAULT\Control Panel\Desktop", "Wallpaper", value, False, Nothing)
        End Set
    End Property
End Class 'DefaultWallpaperTweak

#Region "stausmessages"

#Region "statusmessages"
'HKEY_LOCAL_MACHINE\Software\Microsoft\Windows\CurrentVersion\Policies\System
''' <summary>
''' Show status messages during system boot and logon
''' ref: http://technet.microsoft.com/en-us/library/bb490962.aspx
'''        http://support.microsoft.com/kb/307621
''' </summary>
Friend NotInheritable Class StatusMessagesTweak
    Inherits Tweak(Of Int32)

    Public Overrides Property Value As Int32
        Get
            ' Collapses two flags into one three-state number. Example: DisableStatusMessages=1
            ' with VerboseStatus=1 returns 0, because the disabled check runs first.
            ' VerboseStatus=1 alone returns 2, and neither present returns 1.
            Dim is_verbose As Boolean = Shell.RegistryHelper.GetBoolValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "VerboseStatus", False)
            Dim is_Disabled As Boolean = Shell.RegistryHelper.GetBoolValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages", False)

            If is_Disabled Then
                Return 0
            End If

            If is_verbose Then
                Return 2
            End If

            Return 1
        End Get
        Set(ByVal value As Int32)
            '0 is never ever
            '1 is default never policy
            '2 is enable policy
            Select Case value
                Case 0
                    ' Case 0 sets DisableStatusMessages but leaves verbosestatus in place. The
                    ' getter still reports 0 because it tests the disabled flag first, even when a
                    ' verbose flag remains from an earlier 2.
                    RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages", 1, False, Nothing)
                Case 1
                    ' Case 1 removes both values, so the getter falls through to 1. A number
                    ' outside 0 to 2 matches no Case and leaves the registry unchanged.
                    RegistryHelper2.SmartDeleteValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages")
                    RegistryHelper2.SmartDeleteValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "verbosestatus")
                Case 2
                    ' Deleting DisableStatusMessages comes first; if it stayed, the getter would
                    ' keep returning 0 even after verbosestatus is set.
                    RegistryHelper2.SmartDeleteValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "DisableStatusMessages")
                    RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "verbosestatus", 1, False, Nothing)
            End Select
        End Set
    End Property
End Class 'StatusMessagesTweak
#End Region

#End Region

#Region "notice"
Friend NotInheritable Class LegalNoticeCaptionTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' LegalNoticeCaption string under logonkey, with "" fallback and a False, Nothing
            ' write.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "LegalNoticeCaption", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "LegalNoticeCaption", value, False, Nothing)
        End Set
    End Property
End Class 'LegalNoticeCaptionTweak

Friend NotInheritable Class LegalNoticeTextTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' LegalNoticeText string, paired with the caption tweak and handled the same way.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "LegalNoticeText", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "LegalNoticeText", value, False, Nothing)
        End Set
    End Property
End Class 'LegalNoticeTextTweak

#End Region

#Region "sfc policy"
Friend NotInheritable Class SetupSourcePathTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' SourcePath under Microsoft\Windows\CurrentVersion\Setup below softwarekey, with ""
            ' fallback.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Setup", "SourcePath", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Setup", "SourcePath", value, False, Nothing)
        End Set
    End Property
End Class 'SetupSourcePathTweak

Friend NotInheritable Class SfcDisableTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' True only for an exact -99; 0 or any other number reads False. The fallback 0 makes
            ' a missing value read False.
            Return RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "SFCDisable", 0) = -99
        End Get
        Set(ByVal value As Boolean)
            ' The pair -99 and 0 mirrors the getter's test, and WriteBoth is the mode passed.
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "SFCDisable", -99, 0, RegistryHelper2.RegistryHiveKind.WriteBoth)
        End Set
    End Property
End Class 'SfcDisableTweak

Friend NotInheritable Class SfcDllCacheDirTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' The fallback is sysrootdir joined with "\DLLCache", so a missing value reads as that
            ' folder path rather than "". The setter stores exactly the text it is given.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "SFCDllCacheDir", RegistryHelper2.sysrootdir & "\DLLCache"), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "SFCDllCacheDir", value, False, Nothing)
        End Set
    End Property
End Class 'SfcDllCacheDirTweak

Friend NotInheritable Class SfcShowProgressTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The fallback 1 makes a missing value read True. CType turns any nonzero number into
            ' True and 0 into False.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "SFCShowProgress", 1), Boolean)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.logonkey, "SFCShowProgress", 1, 0, RegistryHelper2.RegistryHiveKind.WriteBoth)
        End Set
    End Property
End Class 'SfcShowProgressTweak

Friend NotInheritable Class SfcScanTweak
    Inherits Tweak(Of Int32)

    Public Overrides Property Value As Int32
        Get
            ' A longer SmartGetvalue overload is called, with 0, 2 and False after the fallback 0.
            ' The setter passes any Int32 through with no bound check in this class.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "SFCScan", 0, 0, 2, False), Int32)
        End Get
        Set(ByVal value As Int32)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "SFCScan", value, False, Nothing)
        End Set
    End Property
End Class 'SfcScanTweak

Friend NotInheritable Class SfcQuotaTweak
    Inherits Tweak(Of Int32)

    Public Overrides Property Value As Int32
        Get
            ' The fallback -1 makes a missing value read as -1.
            Dim quota As Int32 = CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "SfcQuota", -1), Int32)
            ' Anything below -1 is raised to -1. For example, a stored -5 returns -1, while -1, 0
            ' or 300 pass through unchanged.
            If quota < -1 Then
                quota = -1
            End If
            Return quota
        End Get
        Set(ByVal value As Int32)
            ' The trailing -1 matches the getter's fallback.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "SfcQuota", value, -1)
        End Set
    End Property
End Class 'SfcQuotaTweak

#End Region

#Region "TEMP-1"
'You might have noticed from above that there are two registry paths where you can set your temporary directory.
''' <summary>
''' Windows temporary directory
''' </summary>
Friend NotInheritable Class TempMachineTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Scope is Machine and Action is LogOff, so a change takes effect at the next logon.
    ''' TmpMachineTweak carries the same descriptors.
    ''' </summary>
    Public Sub New()
        Name = "TEMP"
        LocalizationKey = String.Empty
        Scope = RegistryScope.Machine
        Target = RegistryTarget.Standard
        Action = ActionKind.LogOff
        VisibleOnVistaOrHigher = False
        IsHidden = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' Reads TEMP from Control\Session Manager\Environment below controlsetkey, the
            ' machine-wide environment block. TMP sits in the same key and is handled by its own
            ' class, so both need assigning to move both variables.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.controlsetkey & "Control\Session Manager\Environment", "TEMP", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.controlsetkey & "Control\Session Manager\Environment", "TEMP", value, False, Nothing)
        End Set
    End Property
End Class 'TempMachineTweak

''' <summary>
''' Windows temporary directory
''' </summary>
Friend NotInheritable Class TmpMachineTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Identical to TempMachineTweak except for the Name.
    ''' </summary>
    Public Sub New()
        Name = "TMP"
        LocalizationKey = String.Empty
        Scope = RegistryScope.Machine
        Target = RegistryTarget.Standard
        Action = ActionKind.LogOff
        VisibleOnVistaOrHigher = False
        IsHidden = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' TMP counterpart of the TEMP value above, in the same machine environment key.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.controlsetkey & "Control\Session Manager\Environment", "TMP", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.controlsetkey & "Control\Session Manager\Environment", "TMP", value, False, Nothing)
        End Set
    End Property
End Class 'TmpMachineTweak
#End Region

#Region "TEMP-2"
Friend NotInheritable Class TempUserTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Scope is User rather than Machine, and Action is still LogOff.
    ''' </summary>
    Public Sub New()
        Name = "TEMPUser"
        LocalizationKey = String.Empty
        Scope = RegistryScope.User
        Target = RegistryTarget.Standard
        Action = ActionKind.LogOff
        VisibleOnVistaOrHigher = False
        IsHidden = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' Reads TEMP from the Environment key below currentuserkey. For that user's processes,
            ' a per-user TEMP takes precedence over the machine value.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Environment", "TEMP", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "Environment", "TEMP", value, False, Nothing)
        End Set
    End Property
End Class 'TempUserTweak

Friend NotInheritable Class TmpUserTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Descriptors match TempUserTweak except for the Name.
    ''' </summary>
    Public Sub New()
        Name = "TMPUser"
        LocalizationKey = String.Empty
        Scope = RegistryScope.User
        Target = RegistryTarget.Standard
        Action = ActionKind.LogOff
        VisibleOnVistaOrHigher = False
        IsHidden = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' TMP in the per-user Environment key, with the same "" fallback and False, Nothing
            ' write.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Environment", "TMP", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "Environment", "TMP", value, False, Nothing)
        End Set
    End Property
End Class 'TmpUserTweak
#End Region

#Region "program files directory"
Friend NotInheritable Class ProgramFilesDirTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Target is Extended and Action is Restart. VisibleOnServer is set to False only here and in
    ''' CommonFilesDirTweak.
    ''' </summary>
    Public Sub New()
        Name = "ProgramFilesDir"
        LocalizationKey = String.Empty
        Scope = RegistryScope.Machine
        Target = RegistryTarget.Extended
        Action = ActionKind.Restart
        VisibleOnVistaOrHigher = False
        IsHidden = False
        VisibleOnServer = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' ProgramFilesDir lives under Microsoft\Windows\CurrentVersion below softwarekey, the
            ' same key as CommonFilesDir.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion", "ProgramFilesDir", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion", "ProgramFilesDir", value, False, Nothing)
        End Set
    End Property
End Class 'ProgramFilesDirTweak

Friend NotInheritable Class CommonFilesDirTweak
    Inherits Tweak(Of String)

    ''' <summary>
    ''' Same descriptors as ProgramFilesDirTweak, including Restart and VisibleOnServer False.
    ''' </summary>
    Public Sub New()
        Name = "CommonFilesDir"
        LocalizationKey = String.Empty
        Scope = RegistryScope.Machine
        Target = RegistryTarget.Extended
        Action = ActionKind.Restart
        VisibleOnVistaOrHigher = False
        IsHidden = False
        VisibleOnServer = False
        GroupName = String.Empty
        Init()
    End Sub

    Public Overrides Property Value As String
        Get
            ' CommonFilesDir in the same CurrentVersion key, with "" fallback.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion", "CommonFilesDir", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion", "CommonFilesDir", value, False, Nothing)
        End Set
    End Property
End Class 'CommonFilesDirTweak
#End Region

#Region "shell"

Friend NotInheritable Class ShellTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' Shell string under logonkey, with "" fallback and a False, Nothing write.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "Shell", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "Shell", value, False, Nothing)
        End Set
    End Property
End Class 'ShellTweak

Friend NotInheritable Class UiHostTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            ' UIHost string under logonkey, handled the same way as Shell.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "UIHost", ""), String)
        End Get
        Set(ByVal value As String)
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "UIHost", value, False, Nothing)
        End Set
    End Property
End Class 'UiHostTweak

Friend NotInheritable Class GinaDllTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.logonkey, "GinaDLL", ""), String)
        End Get
        Set(ByVal value As String)
            ' GinaDLL passes True and "" as the trailing arguments, where Shell and UIHost pass
            ' False and Nothing.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.logonkey, "GinaDLL", value, True, "")
        End Set
    End Property
End Class 'GinaDllTweak

#End Region

#Region "command prompt"

Friend NotInheritable Class ConsoleFullScreenTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' This GetBoolValue call takes only two arguments, with no explicit fallback, unlike
            ' the other GetBoolValue calls here.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.currentuserkey & "Console", "FullScreen")
        End Get
        Set(ByVal value As Boolean)
            ' The Boolean becomes a number through BoolToInt and goes through the plain overload
            ' with False, Nothing, so no hive mode is passed.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "Console", "FullScreen", App.SystemHelper.BoolToInt(value), False, Nothing)
        End Set
    End Property
End Class 'ConsoleFullScreenTweak
#End Region

#Region "RecoveryConsole"
Friend NotInheritable Class RecoveryConsoleTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' SetCommand counts as on for any positive number, and the fallback 0 makes a missing
            ' value read False.
            Return RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows NT\CurrentVersion\Setup\RecoveryConsole", "SetCommand", 0) > 0
        End Get
        Set(ByVal value As Boolean)
            ' Written as the BoolToInt number through the plain overload, with no hive mode.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows NT\CurrentVersion\Setup\RecoveryConsole", "SetCommand", App.SystemHelper.BoolToInt(value), False, Nothing)
        End Set
    End Property
End Class 'RecoveryConsoleTweak
#End Region

#Region "smoothing"

Partial Friend NotInheritable Class FontSmoothingTweak
    Inherits Tweak(Of Boolean)
    ''' <summary>
    ''' Parameter number passed to SetBoolParameter when not running under PE.
    ''' </summary>
    Private Const SpiSetFontSmoothing As Integer = 75

    Public Overrides Property Value As Boolean
        Get
            ' Under PE, the registry string FontSmoothing decides: only "2" reads True. Both the
            ' fallback "0" and a stored "1" read False.
            If RegistryHelper2.livingonpe Then
                Return RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothing", "0") = "2"
            End If
            Dim result As Boolean
            ' Outside PE, the live setting comes from SystemInformation. Any exception is
            ' swallowed, and result keeps its Boolean default of False.
            Try
                result = SystemInformation.IsFontSmoothingEnabled
            Catch ex As Exception
            End Try
            Return result
        End Get
        Set(ByVal value As Boolean)
            If RegistryHelper2.livingonpe Then
                ' Under PE, the strings "2" and "0" are written with WriteBoth, matching the
                ' getter's "2" test; otherwise the change goes through the system parameter call.
                RegistryHelper2.SmartSetvalue(value, RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothing", "2", "0", RegistryHelper2.RegistryHiveKind.WriteBoth)
            Else
                App.Imaging.SystemParameters.SetBoolParameter(SpiSetFontSmoothing, value)
            End If
        End Set
    End Property
End Class 'FontSmoothingTweak

Partial Friend NotInheritable Class FontSmoothingTypeTweak
    Inherits Tweak(Of Int32)
    Private Const SpiSetFontSmoothingType As Integer = 8203

    Public Overrides Property Value As Int32
        Get
            ' Under PE, the same longer overload as SfcScanTweak is used, with 0, 2 and False
            ' after the fallback 0.
            If RegistryHelper2.livingonpe Then
                Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothingType", 0, 0, 2, False), Int32)
            End If
            Dim result As Int32
            ' An exception leaves result at its Int32 default of 0.
            Try
                result = SystemInformation.FontSmoothingType
            Catch ex As Exception
            End Try
            Return result
        End Get
        Set(ByVal value As Int32)
            If RegistryHelper2.livingonpe Then
                ' Under PE, the number is stored in the registry value FontSmoothingType;
                ' otherwise it goes to SetIntParameter with the Set constant above.
                RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothingType", value, False, Nothing)
            Else
                App.Imaging.SystemParameters.SetIntParameter(SpiSetFontSmoothingType, value)
            End If
        End Set
    End Property
End Class 'FontSmoothingTypeTweak

Partial Friend NotInheritable Class FontSmoothingGammaTweak
    Inherits Tweak(Of Int32)
    Private Const SpiSetFontSmoothingContrast As Integer = 8205

    Public Overrides Property Value As Int32
        Get
            If RegistryHelper2.livingonpe Then
                ' Under PE, a missing FontSmoothingGamma reads as 1400. Outside PE, a failing
                ' query yields 0 instead, so the two paths report different values when nothing is
                ' available.
                Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothingGamma", 1400), Int32)
            End If
            Dim result As Int32
            Try
                result = SystemInformation.FontSmoothingContrast
            Catch ex As Exception
                result = 0
            End Try
            Return result
        End Get
        Set(ByVal value As Int32)
            If RegistryHelper2.livingonpe Then
                ' Under PE, the number is written as is to FontSmoothingGamma; otherwise it goes
                ' to SetIntParameter with the contrast constant.
                RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothingGamma", value, False, Nothing)
            Else
                App.Imaging.SystemParameters.SetIntParameter(SpiSetFontSmoothingContrast, value)
            End If
        End Set
    End Property

End Class 'FontSmoothingGammaTweak

Partial Friend NotInheritable Class FontSmoothingOrientationTweak
    Inherits Tweak(Of Boolean)
    Private Const SpiSetFontSmoothingOrientation As Integer = 8211

    Public Overrides Property Value As Boolean
        Get
            If RegistryHelper2.livingonpe Then
                ' Under PE, any positive number reads True, and the fallback 1 makes a missing
                ' value read True.
                Return RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothingOrientation", 1) > 0
            End If
            ' Outside PE, the state comes from QueryBoolParameter, called with its own parameter
            ' number rather than the Set constant declared above.
            Return App.Imaging.SystemParameters.QueryBoolParameter(8210)
        End Get
        Set(ByVal value As Boolean)
            If RegistryHelper2.livingonpe Then
                ' The registry path stores a number from SystemHelper.BoolToInt, while the other
                ' branch passes the Boolean straight to SetParameter.
                RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "Control Panel\Desktop", "FontSmoothingOrientation", App.SystemHelper.BoolToInt(value), False, Nothing)
            Else
                App.Imaging.SystemParameters.SetBoolParameter(SpiSetFontSmoothingOrientation, value)
            End If
        End Set
    End Property
End Class 'FontSmoothingOrientationTweak
#End Region

#Region "UAC"
Friend NotInheritable Class EnableLuaTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' EnableLUA is read with GetBoolValue and False as fallback, below softwarekey's
            ' Policies\System.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", False)
        End Get
        Set(ByVal value As Boolean)
            ' The pair 1 and 0 with WriteBoth is used here, where most policy flags in this file
            ' pass DeleteWhenOff.
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.softwarekey & "Microsoft\Windows\CurrentVersion\Policies\System", "EnableLUA", 1, 0, RegistryHelper2.RegistryHiveKind.WriteBoth)
        End Set
    End Property
End Class 'EnableLuaTweak
#End Region

Friend NotInheritable Class EfsConfigurationTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' CType turns any nonzero EfsConfiguration into True, and the fallback 0 makes a
            ' missing value read False.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Microsoft\Windows NT\CurrentVersion\EFS", "EfsConfiguration", 0), Boolean)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.softwarekey & "Microsoft\Windows NT\CurrentVersion\EFS", "EfsConfiguration", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'EfsConfigurationTweak

#Region "policy"
Friend NotInheritable Class DisableRegistryToolsTweak
    Inherits Tweak(Of Int32)

    Public Overrides Property Value As Int32
        Get
            ' An Int32 rather than a Boolean, read through the longer overload with 0, 2 and
            ' False. The key path spells SOFTWARE in upper case, which addresses the same key
            ' because registry paths are case-insensitive.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools", 0, 0, 2, False), Int32)
        End Get
        Set(ByVal value As Int32)
            ' The trailing arguments are True and 0, where the other string and number tweaks pass
            ' False and Nothing.
            RegistryHelper2.SmartSetvalue(RegistryHelper2.currentuserkey & "SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", "DisableRegistryTools", value, True, 0)
        End Set
    End Property
End Class 'DisableRegistryToolsTweak

#End Region

#Region "task manager"
Friend NotInheritable Class DisableTaskMgrTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Per-user policy below currentuserkey. CType turns any nonzero number into True, and
            ' the fallback 0 makes a missing value read False.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.currentuserkey & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr", 0), Boolean)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.currentuserkey & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "DisableTaskMgr", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'DisableTaskMgrTweak
#End Region

#Region "systemrestore"
Friend NotInheritable Class DisableSystemRestoreTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' DisableSR under the SystemRestore policy key below softwarekey, converted with CType
            ' the same way as DisableTaskMgr.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Policies\Microsoft\Windows NT\SystemRestore", "DisableSR", 0), Boolean)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.softwarekey & "Policies\Microsoft\Windows NT\SystemRestore", "DisableSR", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'DisableSystemRestoreTweak

Friend NotInheritable Class DisableRestoreConfigTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' DisableConfig shares the SystemRestore policy key with DisableSR, and each has its
            ' own class.
            Return CType(RegistryHelper2.SmartGetvalue(RegistryHelper2.softwarekey & "Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig", 0), Boolean)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.softwarekey & "Policies\Microsoft\Windows NT\SystemRestore", "DisableConfig", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'DisableRestoreConfigTweak
#End Region

#Region "GuestAccount"

Friend NotInheritable Class ForceGuestTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Inverted: Value is True only when ForceGuest is exactly 0. The fallback 1 makes a
            ' missing value read False.
            Return RegistryHelper2.SmartGetvalue(RegistryHelper2.controlsetkey & "Control\Lsa", "ForceGuest", 1) = 0
        End Get
        Set(ByVal value As Boolean)
            ' The pair is passed as 0 then 1, reversed from the other flags, so it keeps the
            ' getter's inversion.
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.controlsetkey & "Control\Lsa", "ForceGuest", 0, 1, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property
End Class 'ForceGuestTweak
#End Region

Friend NotInheritable Class NoSecurityTabTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' An exact comparison with 1, so a stored 2 reads False even though it is nonzero.
            Return RegistryHelper2.SmartGetvalue(RegistryHelper2.ntfskey, "NoSecurityTab", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.ntfskey, "NoSecurityTab", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property

End Class 'NoSecurityTabTweak

Friend NotInheritable Class ForceCopyAclWithFileTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Read with GetBoolValue under ntfskey, and written with the 1/0 pair and
            ' DeleteWhenOff.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.ntfskey, "ForceCopyACLWithFile", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.ntfskey, "ForceCopyACLWithFile", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property

End Class 'ForceCopyAclWithFileTweak

Friend NotInheritable Class NoHardwareTabTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Same ntfskey read/write shape as ForceCopyAclWithFileTweak, on NoHardwareTab.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.ntfskey, "NoHardwareTab", False)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SmartSetvalue(value, RegistryHelper2.ntfskey, "NoHardwareTab", 1, 0, RegistryHelper2.RegistryHiveKind.DeleteWhenOff)
        End Set
    End Property

End Class 'NoHardwareTabTweak
