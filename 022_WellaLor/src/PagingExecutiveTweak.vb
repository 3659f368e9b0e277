' Maps DisablePagingExecutive under Memory Management to a Boolean. CBool reads any nonzero value
' as True, and the setter passes the Boolean with the pair 1 and 0 and the Normal hive kind.
Imports WellaLor.Tweaks

Friend NotInheritable Class PagingExecutiveTweak
    Inherits Tweak(Of Boolean)

    Public Overrides Property Value() As Boolean
        Get
            Return CBool(RegistryHelper2.GetRegValue(RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "DisablePagingExecutive", 0))
        End Get
        Set(ByVal Value As Boolean)
            RegistryHelper2.SetRegValue(Value, RegistryHelper2.CurrentControlSetKey & "Control\Session Manager\Memory Management", "DisablePagingExecutive", 1, 0, RegistryHelper2.RegistryHiveKind.Normal)
        End Set
    End Property

End Class
