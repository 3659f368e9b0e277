' Two settings under PolicyExplorerKey are typed as Object, read with a default of 0 and written
' as an Integer through WriteValueUnlessDefault, whose default 0 mirrors the read.
Namespace App.ExplorerPolicies
Friend NotInheritable Class DrivesPolicy
    Inherits ValueTweak(Of Object)

    Public Overrides Function ApplyOff() As Object
        Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.PolicyExplorerKey, "NoDrives", 0)
    End Function

    Public Overrides Sub SetValue(value As Object)
        ' CInt accepts numeric strings and rounds fractions to even, so "5" gives 5 and 2.5 gives
        ' 2, while non-numeric text throws InvalidCastException.
        RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.PolicyExplorerKey, "NoDrives", CInt(value), True, 0)
    End Sub
End Class
Friend NotInheritable Class ViewOnDrivePolicy
    Inherits ValueTweak(Of Object)

    Public Overrides Function ApplyOff() As Object
        Return RegistryRedirector.ReadValueFromPath(RegistryRedirector.PolicyExplorerKey, "NoViewOnDrive", 0)
    End Function

    Public Overrides Sub SetValue(value As Object)
        RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.PolicyExplorerKey, "NoViewOnDrive", CInt(value), True, 0)
    End Sub
End Class
End Namespace
