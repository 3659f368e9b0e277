Imports WellaLor.Tweaks

''' <summary>
''' Boolean tweak for LargeSystemCache under Memory Management, using the same 1/0 pattern as the
''' NTFS flag tweaks.
''' </summary>
Friend NotInheritable Class LargeSystemCacheTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' True when LargeSystemCache is above 0; the setter writes 1 or 0.
            Return RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "LargeSystemCache", 0) > 0
        End Get
        Set(ByVal Value As Boolean)
            ' A stored 2 also reads checked through the > 0 test, but saving True passes 1, so a
            ' round trip through this class turns 2 into 1.
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "LargeSystemCache", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
