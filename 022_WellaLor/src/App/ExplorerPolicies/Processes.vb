' Two Boolean settings under PolicyExplorerKey, named DisallowRun and RestrictRun. Each is read
' with a False default and written as 1 or 0 with the DeleteWhenFalse action.
Namespace App.ExplorerPolicies
Friend NotInheritable Class DisallowRunPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "DisallowRun",  False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "DisallowRun", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class RestrictRunPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        ' Both classes only toggle the flag value itself; no list of program names is read or
        ' written here.
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "RestrictRun",  False)
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "RestrictRun", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
End Namespace
