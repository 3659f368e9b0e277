' Screensaver, visual-style and display-page policies, each wrapped as a Tweak class that reads
' and writes one value on every access of Value. Boolean switches pair
' Shell.RegistryHelper.GetBoolValue for reading with RegistryHelper2.a for writing. The Integer
' tweaks call RegistryHelper2.a with extra numbers that match the ranges and defaults named in
' their summaries. ScreenSaveActive is inverted: its True state is a stored 0. Keys come from
' RegistryHelper2.bme, RegistryHelper2.an, RegistryHelper2.bmn and RegistryHelper2.bml.
Imports WellaLor.Tweaks

#Region "Screensaver"

''' <summary>
''' ScreenSaveActive - True, wenn der Bildschirmschoner per Richtlinie deaktiviert ist (Wert 0).
''' </summary>
''' <value>An|Aus als Boolean</value>
Friend NotInheritable Class ScreenSaveActive
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' The read falls back to 1, so a missing value compares unequal to 0 and reports
            ' False. Only a stored 0 makes this True.
            Return RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive", 1) = 0
        End Get
        Set(value As Boolean)
            ' The pair is 0, 1 here, the reverse of the 1, 0 the plain switches pass, in line with
            ' the getter treating 0 as the True state.
            RegistryHelper2.a(value, RegistryHelper2.bme & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaveActive", 0, 1, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' ScreenSaverIsSecure - Gibt an, ob der Bildschirmschoner beim Beenden sperren soll.
''' </summary>
''' <value>0|1|2 als Int, 2 = Standard</value>
Friend NotInheritable Class ScreenSaverIsSecure
    Inherits Tweak(Of Integer)

    ''' <summary>
    ''' Integer-valued rather than Boolean, so callers set 0, 1 or 2 instead of a flag.
    ''' </summary>
    Public Overrides Property Value As Integer
        Get
            ' The trailing 2, 0, 2, 2 line up with the summary: 0 and 2 as the ends of the range
            ' and 2 as the default. CInt turns whatever the helper returns into the Integer this
            ' property exposes.
            Return CInt(RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", 2, 0, 2, 2))
        End Get
        Set(value As Integer)
            ' The setter passes the same 2 as its last argument that the getter passes as its
            ' default.
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\Windows\Control Panel\Desktop", "ScreenSaverIsSecure", value, 2)
        End Set
    End Property
End Class

''' <summary>
''' ScreenSaverGracePeriod - Verzögerung in Sekunden, -1 entfernt den Eintrag.
''' </summary>
''' <value>-1|1-86400 als Int</value>
Friend NotInheritable Class ScreenSaverGracePeriod
    Inherits Tweak(Of Integer)

    ''' <summary>
    ''' Seconds are stored as a plain Integer; the summary's upper end of 86400 is 24 × 60 × 60, one
    ''' day.
    ''' </summary>
    Public Overrides Property Value As Integer
        Get
            ' The getter passes -1 first and last, with 1 and 86400 between them. These are the
            ' same numbers the summary gives: -1 for a removed entry and 1 to 86400 for a delay.
            Return CInt(RegistryHelper2.a(RegistryHelper2.an, "ScreenSaverGracePeriod", -1, 1, 86400, -1))
        End Get
        Set(value As Integer)
            ' The setter passes the value, True and -1. The -1 matches the number the summary says
            ' removes the entry.
            RegistryHelper2.a(RegistryHelper2.an, "ScreenSaverGracePeriod", value, True, -1)
        End Set
    End Property
End Class

#End Region

#Region "Styles"

''' <summary>
''' NoVisualStyleChoice - Verhindert die Auswahl eines visuellen Stils.
''' </summary>
Friend NotInheritable Class NoVisualStyleChoice
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' The first three style switches use RegistryHelper2.bmn; the animation and keyboard-indicator
    ''' switches below use RegistryHelper2.bml. Moving a switch to another key means changing both
    ''' the getter and the setter.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoVisualStyleChoice", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoVisualStyleChoice", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' NoColorChoice - Verhindert die Auswahl des Farbschemas.
''' </summary>
Friend NotInheritable Class NoColorChoice
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoColorChoice", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoColorChoice", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' NoSizeChoice - Verhindert die Auswahl der Schriftgröße.
''' </summary>
Friend NotInheritable Class NoSizeChoice
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoSizeChoice", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoSizeChoice", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' NoChangeAnimation - Verhindert das Ändern der Animationseinstellungen.
''' </summary>
Friend NotInheritable Class NoChangeAnimation
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' Unlike the three switches above, this one reads and writes under RegistryHelper2.bml.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoChangeAnimation", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoChangeAnimation", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' NoChangeKeyboardNavigationIndicators - Verhindert das Ändern der Tastaturnavigationsanzeige.
''' </summary>
Friend NotInheritable Class NoChangeKeyboardNavigationIndicators
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' Same key as NoChangeAnimation; only the value name differs.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoChangeKeyboardNavigationIndicators", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoChangeKeyboardNavigationIndicators", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Anzeige"

''' <summary>
''' NoDispCPL - Sperrt die Anzeigeeinstellungen in der Systemsteuerung.
''' </summary>
Friend NotInheritable Class NoDispCpl
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' The stored name is "NoDispCPL", with CPL in upper case, which differs from the class name.
    ''' The string in the calls, not the class name, selects the value.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoDispCPL", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoDispCPL", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' The display-page switches below all use RegistryHelper2.bmn, and their value names match their
''' class names exactly.
''' </summary>
Friend NotInheritable Class NoDispSettingsPage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoDispSettingsPage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoDispSettingsPage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoDispBackgroundPage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoDispBackgroundPage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoDispBackgroundPage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class NoDispScrSavPage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoDispScrSavPage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoDispScrSavPage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Last of the display-page switches, same key and pattern as the ones above it.
''' </summary>
Friend NotInheritable Class NoDispAppearancePage
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "NoDispAppearancePage", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "NoDispAppearancePage", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region
