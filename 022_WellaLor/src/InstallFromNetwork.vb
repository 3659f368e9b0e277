' Three switches for where programs may be added from. Like the add-and-remove page switches, they
' are read and written under RegistryHelper2.s, and each is a Boolean tweak with no state of its
' own.
Imports WellaLor.Tweaks

''' <summary>
''' The stored name is "NoAddFromCDorFloppy", with different casing from the class name. The string
''' in both calls decides which value is used.
''' </summary>
Friend NotInheritable Class NoAddFromCdOrFloppy
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoAddFromCDorFloppy", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoAddFromCDorFloppy", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoAddFromNetwork
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoAddFromNetwork", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoAddFromNetwork", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Same key and pattern as the two classes above; only the value name differs.
''' </summary>
Friend NotInheritable Class NoAddFromInternet
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoAddFromInternet", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoAddFromInternet", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class
