' Shutdown and hang timeouts kept as numbers inside registry strings. Each getter converts the
' stored text with CInt, and each setter writes the Integer back with RegistryValueKind.String. So
' a value of 5000 is stored as the text "5000" and reads back as 5000.
Imports Microsoft.Win32
Imports WellaLor.Tweaks

Friend NotInheritable Class HungAppTimeoutTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' The "0" third argument converts to 0, while CInt throws InvalidCastException on
            ' stored text that is not numeric.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "HungAppTimeout", "0"))
        End Get
        Set(ByVal Value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "HungAppTimeout", Value, RegistryValueKind.String)
        End Set
    End Property

End Class

Friend NotInheritable Class WaitToKillAppTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' Uses the same Desktop key and string-to-Integer round trip as HungAppTimeoutTweak,
            ' only with a different value name.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "WaitToKillAppTimeout", "0"))
        End Get
        Set(ByVal Value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentUserKey & "Control Panel\Desktop", "WaitToKillAppTimeout", Value, RegistryValueKind.String)
        End Set
    End Property

End Class

Friend NotInheritable Class WaitToKillServiceTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value() As Integer
        Get
            ' This one sits under the machine's current control set, not under the current user's
            ' Desktop key.
            Return CInt(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control", "WaitToKillServiceTimeout", "0"))
        End Get
        Set(ByVal Value As Integer)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Control", "WaitToKillServiceTimeout", Value, RegistryValueKind.String)
        End Set
    End Property

End Class
