Imports WellaLor.Tweaks

''' <summary>
''' NoDefaultAdminOwner - Objekte, die von Administratoren erstellt werden, gehören dem Ersteller statt der Administratorengruppe.
''' </summary>
Friend NotInheritable Class NoDefaultAdminOwner
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            ' Compares with > 0, so a negative stored number reads as False, unlike the CBool
            ' flags where any nonzero number is True.
            Return RegistryHelper2.a(RegistryHelper2.bmi & "Control\Lsa", "NoDefaultAdminOwner", 0) > 0
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmi & "Control\Lsa", "NoDefaultAdminOwner", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' DisableCMD - Sperrt die Eingabeaufforderung. 0: Nicht gesperrt, 1: Gesperrt, Skripte erlaubt, 2: Vollständig gesperrt
''' </summary>
''' <value>0|1|2 als Int</value>
Friend NotInheritable Class DisableCmd
    Inherits Tweak(Of Integer)

    Public Overrides Property Value As Integer
        Get
            ' 0 and 2 bound the three levels in the summary, the same pattern as DisableMSI.
            Return CInt(RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\Windows\System", "DisableCMD", 0, 0, 2, False))
        End Get
        Set(value As Integer)
            RegistryHelper2.a(RegistryHelper2.bme & "Software\Policies\Microsoft\Windows\System", "DisableCMD", value, True, 0)
        End Set
    End Property
End Class
