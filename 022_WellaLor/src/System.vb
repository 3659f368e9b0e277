' Crash and debugger tweaks mapping single registry values to Booleans. CtrlScrollCrashTweak reads
' a numeric flag from the keyboard port driver parameters. AutoDebugTweak compares a string and
' inverts its meaning.
Imports WellaLor.Tweaks

#If False Then
Friend NotInheritable Class AutoRebootTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\CrashControl", "AutoReboot", 0) > 0
        End Get
        Set(ByVal Value As Boolean)

            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\CrashControl", "AutoReboot", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
#End If

Friend NotInheritable Class CtrlScrollCrashTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Only positive numbers read True; the setter's pair is 1 and 0 with KeepOldSettings.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\i8042prt\Parameters", "CrashOnCtrlScroll", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Services\i8042prt\Parameters", "CrashOnCtrlScroll", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class AutoDebugTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' True only when Auto holds the string "0". The third argument "1", or any other
            ' string, reads False, so the property is the inverse of the stored flag.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "1") = "0"
        End Get
        Set(ByVal Value As Boolean)
            'HKLM\Software\Microsoft\Windows NT\CurrentVersion\AeDebug\Auto="0"
            '"1"
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Windows NT\CurrentVersion\AeDebug", "Auto", "0", "1", RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
