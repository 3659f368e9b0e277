' Two Explorer switches under RegistryHelper2.bml, each read with a False fallback and written
' with the pair 1, 0.
Imports WellaLor.Tweaks

Friend NotInheritable Class NoSetTaskbar
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoSetTaskbar", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoSetTaskbar", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#Region "Menüleiste anpassen"

''' <summary>
''' Placed in the region for customizing the menu bar, though it only sets the "NoThemesTab" value.
''' </summary>
Friend NotInheritable Class NoThemesTab
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoThemesTab", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoThemesTab", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region
