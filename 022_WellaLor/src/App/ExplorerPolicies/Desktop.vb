' Holds desktop and wallpaper settings as ValueTweak subclasses, each of which reads one registry
' value and writes it back. Three Boolean classes use PolicyExplorerKey and six use an
' ActiveDesktop key. The two wallpaper classes address a System policies path under
' CurrentUserRoot, one typed String and one Integer. No class keeps state, and each pair of
' overrides must agree on key and value name for a read to reflect a write.
Namespace App.ExplorerPolicies
Friend NotInheritable Class ActiveDesktopPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoActiveDesktop",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        ' Writes 1 for True and 0 for False, with DeleteWhenFalse passed as the action, matching
        ' the DWORD note on the read.
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoActiveDesktop", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)                                'DWORD
    End Sub
End Class
Friend NotInheritable Class ForceActiveDesktopPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        ' ForceActiveDesktopOn and NoActiveDesktop sit in the same key as separate values; nothing
        ' here stops both from being set at once.
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "ForceActiveDesktopOn",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "ForceActiveDesktopOn", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)                                'DWORD
    End Sub
End Class
Friend NotInheritable Class ActiveDesktopChangesPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PolicyExplorerKey, "NoActiveDesktopChanges",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyExplorerKey, "NoActiveDesktopChanges", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)                                'DWORD
    End Sub
End Class
Friend NotInheritable Class ComponentsPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        ' The read builds its key as PoliciesKey plus "\ActiveDesktop", while the write below uses
        ' PolicyActiveDesktopKey. The two must name the same key, so changing either path means
        ' changing both across these six classes.
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\ActiveDesktop", "NoComponents",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyActiveDesktopKey, "NoComponents", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)  'NoComponents     'DWORD
    End Sub
End Class
Friend NotInheritable Class AddingComponentsPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\ActiveDesktop", "NoAddingComponents",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyActiveDesktopKey, "NoAddingComponents", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class DeletingComponentsPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\ActiveDesktop", "NoDeletingComponents",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyActiveDesktopKey, "NoDeletingComponents", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class EditingComponentsPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\ActiveDesktop", "NoEditingComponents",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyActiveDesktopKey, "NoEditingComponents", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class ClosingComponentsPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\ActiveDesktop", "NoClosingComponents",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyActiveDesktopKey, "NoClosingComponents", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class HtmlWallpaperPolicy
    Inherits ValueTweak(Of Boolean)

    Public Overrides Function ApplyOff() As Boolean
        Return Global.Shell.RegistryHelper.GetBoolValue(RegistryRedirector.PoliciesKey & "\ActiveDesktop", "NoHTMLWallPaper",  False)                    'DWORD
    End Function

    Public Overrides Sub SetValue(value As Boolean)
        RegistryRedirector.WriteConditionalValue(value, RegistryRedirector.PolicyActiveDesktopKey, "NoHTMLWallPaper", 1, 0, RegistryRedirector.DefaultValueAction.DeleteWhenFalse)
    End Sub
End Class
Friend NotInheritable Class WallpaperPolicy
    Inherits ValueTweak(Of String)

    Public Overrides Function ApplyOff() As String
        ' Reads through ReadValueFromPath with an empty-string default and converts the Object
        ' result with CStr, which also turns Nothing into "", so callers get a String either way.
        ' The path is plain concatenation, so CurrentUserRoot must end with a separator for
        ' "Software\..." to join correctly.
        Return CStr(RegistryRedirector.ReadValueFromPath(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "Wallpaper", ""))
    End Function

    Public Overrides Sub SetValue(value As String)
        ' Passes "" as the default to WriteValueUnlessDefault, matching the read's default, so an
        ' empty wallpaper string and the read fallback are the same value.
        RegistryRedirector.WriteValueUnlessDefault(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "Wallpaper", value, True, "")
    End Sub
End Class
Friend NotInheritable Class WallpaperStylePolicy
    Inherits ValueTweak(Of Integer)

    Public Overrides Function ApplyOff() As Integer
        ' Reads with -1 as the default, the same number SetValue compares against, so -1 marks the
        ' unset state on both sides.
        Return Global.Shell.RegistryHelper.GetIntValue(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "WallpaperStyle", -1)
    End Function

    Public Overrides Sub SetValue(value As Integer)
        ' The comparison is textual: value.ToString turns 2 into "2" and -1 into "-1", and only
        ' the latter equals the "-1" passed as the value to compare against.
        RegistryRedirector.WriteValueUnlessEqual(RegistryRedirector.CurrentUserRoot & "Software\Microsoft\Windows\CurrentVersion\Policies\System", "WallpaperStyle", value.ToString, "-1")
    End Sub
End Class
End Namespace
