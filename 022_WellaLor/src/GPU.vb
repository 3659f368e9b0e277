' Graphics tweaks, each a Boolean bound to one registry value under the local-machine software
' root. Getters turn the stored number into True or False. Setters hand RegistryHelper2 the
' Boolean together with an on/off pair, mostly 1 and 0 with KeepOldSettings. Most classes share
' the DirectDrawKey root and the rest point at other software keys. Whether True means enabled or
' disabled follows the value name, not the class name: for the Disable values, True reports that
' the feature is switched off.
Imports WellaLor.Tweaks

Friend NotInheritable Class CoolBitsTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Only an exact 3 counts as on, so a stored 1 or 2 reads False even though it is
            ' nonzero; the setter's pair is likewise 3 and 0.
            Return (RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "NVIDIA Corporation\Global\NVTweak", "CoolBits", 0) = 3)
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.LocalMachineSoftwareKey & "NVIDIA Corporation\Global\NVTweak", "CoolBits", 3, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class

Friend NotInheritable Class CompleteRegistrationTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Compares with = 1 rather than using CBool, so a stored 2 reads False here, while the
            ' CBool getters below would read it as True.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "3dfx Interactive\3dfx Tools\Installed\Tools\{AB040305-8AA1-11D2-8DD1-00104BB5EAD6}", "CompleteRegistration", 0) = 1
        End Get
        Set(ByVal value As Boolean)
            ' Unlike CoolBitsTweak, this setter uses KeepOldSettings, with the pair 1 and 0.
            RegistryHelper2.SetRegValue(value, RegistryHelper2.LocalMachineSoftwareKey & "3dfx Interactive\3dfx Tools\Installed\Tools\{AB040305-8AA1-11D2-8DD1-00104BB5EAD6}", "CompleteRegistration", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class


#If False Then
Friend NotInheritable Class DisableMmxTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "DisableMMX", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "DisableMMX", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class
#End If

Friend NotInheritable Class AgpSupportTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' CBool maps any nonzero number to True, so the property is True when
            ' DisableAGPSupport is set; a stored 0, or the third argument 0, gives False.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "DisableAGPSupport", 0))
        End Get
        Set(ByVal value As Boolean)
            ' The pair 1 and 0 with KeepOldSettings is shared by every enabled DirectDraw class in
            ' this file.
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "DisableAGPSupport", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class WiderSurfacesTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' As with AgpSupportTweak, True here reports that DisableWiderSurfaces is set, not
            ' that wider surfaces are available.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "DisableWiderSurfaces", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "DisableWiderSurfaces", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class InactivateTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' True means the DisableInactivate value is nonzero.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "DisableInactivate", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "DisableInactivate", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class PrintScreenTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' This value name is an enable flag, so True reads as the feature being on; a stored 5
            ' would also read True through CBool.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "EnablePrintScreen", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "EnablePrintScreen", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class FrameRateTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Uses the same CBool reading as the other DirectDraw flags: 0 gives False and
            ' anything else gives True.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "ShowFrameRate", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "ShowFrameRate", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

#If False Then
Friend NotInheritable Class DisableNoSysLockTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "DisableNoSysLock", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "DisableNoSysLock", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class
#End If

Friend NotInheritable Class ForceNoSysLockTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' ForceNoSysLock is read directly, so True means the force flag is set.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "ForceNoSysLock", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "ForceNoSysLock", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class EmulationOnlyTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' True means EmulationOnly holds a nonzero value.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.DirectDrawKey, "EmulationOnly", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.DirectDrawKey, "EmulationOnly", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class Dp2Tweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' Reads the Direct3D key rather than DirectDrawKey; True means DisableDP2 is set.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Direct3D", "DisableDP2", 0))
        End Get
        Set(ByVal value As Boolean)
            ' Writes back to the same Direct3D key the getter reads, with the pair 1 and 0.
            RegistryHelper2.SetRegValue(value, RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Direct3D", "DisableDP2", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class

Friend NotInheritable Class SoftwareOnlyTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' This value lives one level deeper, under Direct3D\Drivers, and True means
            ' SoftwareOnly is nonzero.
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Direct3D\Drivers", "SoftwareOnly", 0))
        End Get
        Set(ByVal value As Boolean)
            RegistryHelper2.SetRegValue(value, RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Direct3D\Drivers", "SoftwareOnly", 1, 0, RegistryHelper2.RegistryHiveKind.KeepOldSettings)
        End Set
    End Property

End Class
