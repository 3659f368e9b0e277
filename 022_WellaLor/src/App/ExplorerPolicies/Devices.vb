' Two Boolean printer settings stored as values under PolicyExplorerKey. Each class reads through
' GetBoolValue with a False default and writes 1 or 0 through WriteConditionalValue with the
' DeleteWhenFalse action.
Namespace App.ExplorerPolicies
Friend NotInheritable Class AddPrinterPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoAddPrinter",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoAddPrinter", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)                                'DWORD
    End Sub
End Class
Friend NotInheritable Class DeletePrinterPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        ' NoDeletePrinter is independent of NoAddPrinter; each class touches only its own value,
        ' so setting one leaves the other unchanged by this code.
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoDeletePrinter",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoDeletePrinter", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)                                'DWORD
    End Sub
End Class
End Namespace
