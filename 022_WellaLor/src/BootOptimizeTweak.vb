Imports WellaLor.Tweaks

''' <summary>
''' Maps a yes/no string value under the Dfrg Bootoptimizefunction key to a checkbox state, reading
''' and writing the registry on each access.
''' </summary>
Friend NotInheritable Class BootOptimizeTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            ' ToUpper lets "y" count as enabled. A missing value reads as "N".
            Return CStr(RegistryHelper2.GetRegValue(RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "N")).ToUpper = "Y"
        End Get
        Set(ByVal Value As Boolean)
            ' Passes "Y" and "N" after the value name, the same letter the getter compares
            ' against, so a stored "yes" (upper-cased to "YES") would read False.
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.LocalMachineSoftwareKey & "Microsoft\Dfrg\Bootoptimizefunction", "Enable", "Y", "N", RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
