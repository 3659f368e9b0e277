' Storage and network-adapter tweaks, each mapping one registry value under the current control
' set to a Boolean. The two AutoRun classes convert the Boolean with SystemHelper.BoolToInt and
' write it through the plain setter. The others pass the Boolean with an on/off pair and a
' RegistryHiveKind.
Imports WellaLor.Tweaks

Friend NotInheritable Class CdromAutoRunTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Passes 1 as the third argument where the USB class passes 0, and CBool turns any
            ' nonzero number into True.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\Cdrom", "AutoRun", 1))
        End Get
        Set(ByVal value As Boolean)
            ' The Boolean goes through SystemHelper.BoolToInt and the plain setter, not the
            ' on/off-pair overload used elsewhere.
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\Cdrom", "AutoRun", App.SystemHelper.BoolToInt(value), False, Nothing)
        End Set
    End Property
End Class

Friend NotInheritable Class UsbAutoRunTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\usbstor", "AutoRun", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\usbstor", "AutoRun", App.SystemHelper.BoolToInt(value), False, Nothing)
        End Set
    End Property

End Class

Friend NotInheritable Class BigLbaTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' EnableBigLba is read with CBool, so any nonzero value reads True.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\Atapi\Parameters", "EnableBigLba", 0))
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Services\Atapi\Parameters", "EnableBigLba", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property
End Class

Friend NotInheritable Class UdmaTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' The path holds a fixed device-class GUID and the 0000 instance subkey, and only
            ' positive numbers read as True.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000", "EnableUDMA66", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\Class\{4D36E96A-E325-11CE-BFC1-08002BE10318}\0000", "EnableUDMA66", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property
End Class

Friend NotInheritable Class TaskOffloadTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Reads DisableTaskOffload, so True means offload is switched off. The third argument
            ' is 1 here, not 0 as in the other getters, and any value above zero reads True.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Services\Tcpip\Parameters", "DisableTaskOffload", 1) > 0
        End Get
        Set(ByVal Value As Boolean)
            ' This is the only setter in the file that uses SetKeysAsUserSpec.
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Services\Tcpip\Parameters", "DisableTaskOffload", 1, 0, RegistryHelper2.RegistryHiveKind.SetKeysAsUserSpec)
        End Set
    End Property
End Class
