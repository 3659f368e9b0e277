' Exposes the desktop wallpaper path and its display style as tweak values, each read from and
' written to the Policies\System registry key, with the key path prefixed by RegistryHelper2.bme.
Imports WellaLor.Tweaks

'---------------------------------------------
'
'   Desktop Wallpaper
'
'---------------------------------------------
Friend NotInheritable Class WallpaperTweak
    Inherits Tweak(Of String)

    Public Overrides Property Value As String
        Get
            Return CStr(RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "Wallpaper", ""))
        End Get
        Set(value As String)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "Wallpaper", value, True, "")
        End Set
    End Property

End Class

Friend NotInheritable Class WallpaperStyleTweak
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            ' The style is read through a different helper than the one the setter uses, with -1
            ' passed as the fallback value.
            Return Shell.RegistryHelper.GetIntValue(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "WallpaperStyle", -1)
        End Get
        Set(value As Integer)
            ' The integer is written as its string form; the "-1" passed here matches the getter's
            ' fallback.
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "WallpaperStyle", value.ToString(), "-1")
        End Set
    End Property

End Class
