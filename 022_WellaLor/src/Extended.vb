' Explorer policy switches for network connect and disconnect, undocking, program-run restrictions
' and the Run and RunOnce values. Each is a stateless Tweak(Of Boolean). Each reads through
' Shell.RegistryHelper.GetBoolValue with a False fallback and writes through RegistryHelper2.a
' with 1, 0 and RegistryHiveKind.b. All use RegistryHelper2.bml except UndockWithoutLogon, which
' uses RegistryHelper2.bmn.
Imports WellaLor.Tweaks

#Region "Netzlaufwerk trennen"

''' <summary>
''' Sits alone in its region and uses RegistryHelper2.bml for both calls.
''' </summary>
Friend NotInheritable Class NoNetConnectDisconnect
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "NoNetConnectDisconnect", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "NoNetConnectDisconnect", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

''' <summary>
''' The only class in this file under RegistryHelper2.bmn. Copying it as a template for the others
''' would move the value to a different key.
''' </summary>
Friend NotInheritable Class UndockWithoutLogon
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bmn, "UndockWithoutLogon", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bmn, "UndockWithoutLogon", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#Region "Programmausführung"

''' <summary>
''' DisallowRun and RestrictRun only store the on/off value. Nothing in these classes reads or
''' writes any list of program names.
''' </summary>
Friend NotInheritable Class DisallowRun
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "DisallowRun", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "DisallowRun", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

''' <summary>
''' Same key as DisallowRun; only the value name "RestrictRun" differs.
''' </summary>
Friend NotInheritable Class RestrictRun
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "RestrictRun", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "RestrictRun", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region

#Region "Auto-ausführende Änderungen"

''' <summary>
''' The four switches in this region differ only in their value names. When renaming one, keep the
''' getter and setter strings identical, because each pair is matched by text alone.
''' </summary>
Friend NotInheritable Class DisableLocalMachineRun
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "DisableLocalMachineRun", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "DisableLocalMachineRun", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class DisableLocalMachineRunOnce
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "DisableLocalMachineRunOnce", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "DisableLocalMachineRunOnce", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class DisableCurrentUserRun
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "DisableCurrentUserRun", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "DisableCurrentUserRun", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

Friend NotInheritable Class DisableCurrentUserRunOnce
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value As Boolean
        Get
            Return Shell.RegistryHelper.GetBoolValue(RegistryHelper2.bml, "DisableCurrentUserRunOnce", False)
        End Get
        Set(value As Boolean)
            RegistryHelper2.a(value, RegistryHelper2.bml, "DisableCurrentUserRunOnce", 1, 0, RegistryHelper2.RegistryHiveKind.b)
        End Set
    End Property
End Class

#End Region
