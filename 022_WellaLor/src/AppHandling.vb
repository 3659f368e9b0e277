' Two Boolean tweaks that mirror flags in the registry. One reads the Winlogon AutoRestartShell
' number, the other the current user's Desktop AutoEndTasks value, and each setter writes a
' matching on/off pair back through RegistryHelper2.
Imports WellaLor.Tweaks

Friend NotInheritable Class AutoRestartShellTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Any value above zero counts as on, so a stored 2 reads True while 0 or -1 reads
            ' False.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.WinlogonKey, "AutoRestartShell", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.WinlogonKey, "AutoRestartShell", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class

Friend NotInheritable Class AutoEndTasksTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return RegistryHelper.GetBoolValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "AutoEndTasks")
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "AutoEndTasks", "1", "0", RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class
