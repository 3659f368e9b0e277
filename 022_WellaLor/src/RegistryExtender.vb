Imports WellaLor.Tweaks

#Region "Windows NT Schreibzugriff"

''' <summary>
''' WriteProtect - Gibt an, ob USB-Speichergeräte nur gelesen oder auch beschrieben werden können.
''' </summary>
Friend NotInheritable Class DisableWriteProtect
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' CBool turns any nonzero stored number into True, so a value other than 1 written by
            ' another tool still reads as on. The setter only passes the numbers 1 and 0.
            Return CBool(RegistryHelper2.a(RegistryHelper2.bmi & "Control\StorageDevicePolicies", "WriteProtect", 0))
        End Get
        Set(value As Boolean)
            ' The 1, 0 order here is shared by every flag setter in these files except
            ' ScreenSaveActive, which swaps them.
            RegistryHelper2.a(value, RegistryHelper2.bmi & "Control\StorageDevicePolicies", "WriteProtect", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "CD- oder DVD brennen"

''' <summary>
''' NoCDBurning - Bestimmt, ob die Brennfunktion für CDs ausgeblendet wird.
''' </summary>
Friend NotInheritable Class NoCdBurning
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoCDBurning", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoCDBurning", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Installation und Update"

''' <summary>
''' DisableMSI - Gibt an, ob der Windows Installer verwendet werden kann. 0: Nicht ausschalten, 1: Ausschalten außer für Systembetrieb, 2: Immer ausschalten
''' </summary>
''' <value>0|1|2 als Int</value>
Friend NotInheritable Class DisableMsi
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            ' The 0 and 2 after the first 0 bound the three levels in the summary. The setter
            ' passes no such bounds, so callers have to keep to 0 to 2.
            Return CInt(RegistryHelper2.a(RegistryHelper2.bmf & "Policies\Microsoft\Windows\Installer", "DisableMSI", 0, 0, 2, False))
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.bmf & "Policies\Microsoft\Windows\Installer", "DisableMSI", value, True, 0)
        End Set
    End Property
End Class

''' <summary>
''' NoWindowsUpdate - Sperrt den Zugriff auf Windows Update.
''' </summary>
Friend NotInheritable Class NoWindowsUpdate
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoWindowsUpdate", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoWindowsUpdate", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Deaktivierung von Laufwerken im Explorer"

''' <summary>
''' Unterdrückt alle Laufwerke oder blendet einzelne im Arbeitsplatz aus.
''' </summary>
Friend NotInheritable Class NoDrives
    Inherits Tweak(Of Object)

    ''' <summary>
    ''' Typed as Object, so the setter converts with CInt. Nothing becomes 0, a numeric string is
    ''' parsed, and a fractional number is rounded to even. Text that is not a number throws
    ''' InvalidCastException.
    ''' </summary>
    Public Overrides Property Value As Object
        Get
            ' Each bit stands for one drive letter from A upward. For example, 4 (bit 2) covers
            ' C:, 12 covers C: and D:, and 67108863 (the low 26 bits) covers A: to Z:.
            Return RegistryHelper2.a(RegistryHelper2.bml, "NoDrives", 0)
        End Get
        Set(value As Object)
            RegistryHelper2.a(RegistryHelper2.bml, "NoDrives", CInt(value), True, 0)
        End Set
    End Property
End Class

''' <summary>
''' Sperrt den Zugriff auf einzelne Laufwerke im Arbeitsplatz.
''' </summary>
Friend NotInheritable Class NoViewOnDrive
    Inherits Tweak(Of Object)

    ''' <summary>
    ''' Same mask layout and CInt conversion as NoDrives. A number beyond Integer range, such as
    ''' 4294967295 held in a Long, makes CInt throw OverflowException.
    ''' </summary>
    Public Overrides Property Value As Object
        Get
            Return RegistryHelper2.a(RegistryHelper2.bml, "NoViewOnDrive", 0)
        End Get
        Set(value As Object)
            RegistryHelper2.a(RegistryHelper2.bml, "NoViewOnDrive", CInt(value), True, 0)
        End Set
    End Property
End Class

#End Region

#Region "Windows Aktiver Desktop"

''' <summary>
''' Deaktiviert den Active Desktop
''' </summary>
Friend NotInheritable Class NoActiveDesktop
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoActiveDesktop", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoActiveDesktop", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Erzwingt die Nutzung des Active Desktop
''' </summary>
Friend NotInheritable Class ForceActiveDesktopOn
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' Nothing here stops NoActiveDesktop and ForceActiveDesktopOn from both being set. Each setter
    ''' touches only its own value name.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "ForceActiveDesktopOn", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "ForceActiveDesktopOn", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Verhindert weitere Änderungen am Active Desktop
''' </summary>
Friend NotInheritable Class NoActiveDesktopChanges
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoActiveDesktopChanges", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoActiveDesktopChanges", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Verbindungseinstellungen"

''' <summary>
''' Deaktiviert die Schaltfläche "Einstellungen" auf der Registerkarte "Verbindungen" in den Internetoptionen.
''' </summary>
Friend NotInheritable Class ConnectionSettings
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Read through CBool like WriteProtect, so any nonzero stored number reads as set.
            Return CBool(RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\Internet Explorer\Control Panel", "Connection Settings", 0))
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bme & "Software\Policies\Microsoft\Internet Explorer\Control Panel", "Connection Settings", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Verlauf"

''' <summary>
''' Verhindert, dass zuletzt verwendete Dokumente gespeichert werden.
''' </summary>
Friend NotInheritable Class NoRecentDocsHistory
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoRecentDocsHistory", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoRecentDocsHistory", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Löscht die Liste der zuletzt verwendeten Dokumente beim Abmelden.
''' </summary>
Friend NotInheritable Class ClearRecentDocsOnExit
    Inherits Tweak(Of Boolean)

    ''' <summary>
    ''' This flag and NoRecentDocsHistory are separate values. Setting one leaves the other as it
    ''' is.
    ''' </summary>
    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "ClearRecentDocsOnExit", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "ClearRecentDocsOnExit", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region
