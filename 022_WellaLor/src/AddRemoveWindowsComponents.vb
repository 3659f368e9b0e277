' Six on/off switches for the add-and-remove program pages. Each reads through
' Shell.RegistryHelper.GetBoolValue and writes through RegistryHelper2.a, both under the key in
' RegistryHelper2.s. The classes keep no state, so each read of Value calls the helper again
' instead of using a stored copy.
Imports WellaLor.Tweaks

#Region "Zugriffsverschluss 'NoAddRemovePrograms'"

''' <summary>
''' Verbietet Programme anzufügen oder zu entfernen.
''' </summary>
Friend NotInheritable Class NoAddRemovePrograms
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' The getter and setter go through two different helpers, and only the matching key and
    ''' value-name strings tie them together. Renaming the value in one call without the other
    ''' splits reading from writing.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            ' The False passed last is the fallback handed to GetBoolValue.
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoAddRemovePrograms", False)
        End Get
        Set(value As Boolean)
            ' The Boolean is passed with the pair 1, 0 and RegistryHiveKind.b, the same argument
            ' pattern most plain switches in these files use.
            RegistryHelper2.a(value, RegistryHelper2.s, "NoAddRemovePrograms", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

''' <summary>
''' Outside the region above but built the same way; only the value name "NoRemovePage" differs.
''' </summary>
Friend NotInheritable Class NoRemovePage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoRemovePage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoRemovePage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoAddPage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoAddPage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoAddPage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoWindowsSetupPage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoWindowsSetupPage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoWindowsSetupPage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoChooseProgramsPage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoChooseProgramsPage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoChooseProgramsPage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' The last switch here also uses RegistryHelper2.s for both the read and the write.
''' </summary>
Friend NotInheritable Class NoSupportInfo
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.s, "NoSupportInfo", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.s, "NoSupportInfo", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class
