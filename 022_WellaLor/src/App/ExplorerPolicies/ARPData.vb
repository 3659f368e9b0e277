' Maps eight on/off settings onto named values under the UninstallPolicyKey registry key, with one
' sealed class per value name. Each class derives from ValueTweak(Of Boolean) and pairs a reader,
' ApplyOff, with a writer, SetValue. Both use the same key and value name, so renaming one side
' without the other would leave a written setting unreadable. Reads go through
' Shell.RegistryHelper.GetBoolValue and writes through RegistryRedirector.WriteConditionalValue.
' The classes hold no state of their own, so the two calls can come in any order.
Namespace App.ExplorerPolicies
''' <summary>
''' Sealed and stateless; the whole setting is the value name passed to both overrides.
''' </summary>
Friend NotInheritable Class RemovePagePolicy
    Inherits ValueTweak(Of Boolean)

    ''' <summary>
    ''' Reads the setting through GetBoolValue with False as the default argument; Global anchors
    ''' the lookup at the root namespace, so Shell is not resolved against a name inside App.
    ''' </summary>
    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoRemovePage", False)
    End Function

    ''' <summary>
    ''' Converts nothing itself: it passes the flag along with the pair 1 (for True) and 0 (for
    ''' False) and the DeleteWhenFalse action, leaving the choice of what to store to
    ''' WriteConditionalValue.
    ''' </summary>
    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoRemovePage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
''' <summary>
''' Same read/write pattern as the class above, bound to the NoAddPage value.
''' </summary>
Friend NotInheritable Class AddPagePolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoAddPage", False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoAddPage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class WindowsSetupPagePolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoWindowsSetupPage", False)
    End Function

    'NoWindowsSetupPage
    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoWindowsSetupPage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
''' <summary>
''' The value name NoAddFromCDorFloppy mixes case; it is passed identically to reader and writer,
''' and any change must keep both strings equal.
''' </summary>
Friend NotInheritable Class AddFromCdFloppyPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoAddFromCDorFloppy", False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoAddFromCDorFloppy", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class AddFromNetworkPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoAddFromNetwork", False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoAddFromNetwork", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class ChooseProgramsPagePolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoChooseProgramsPage", False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoChooseProgramsPage", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class AddFromInternetPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoAddFromInternet", False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoAddFromInternet", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
''' <summary>
''' Last of the eight; adding another setting means a new sealed class with its own value name in
''' both overrides.
''' </summary>
Friend NotInheritable Class SupportInfoPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.UninstallPolicyKey, "NoSupportInfo", False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.UninstallPolicyKey, "NoSupportInfo", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
End Namespace
