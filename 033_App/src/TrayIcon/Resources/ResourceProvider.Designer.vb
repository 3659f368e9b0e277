Namespace TrayIcon.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module ResourceProvider

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '<summary>
        '  Returns the cached ResourceManager instance used by this class.
        '</summary>
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TrayIconManager.Resources", GetType(ResourceProvider).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '<summary>
        '  Returns the culture used for resource lookups.
        '</summary>
        Friend Function GetCulture() As Global.System.Globalization.CultureInfo
            Return resourceCulture
        End Function

        '<summary>
        '  Overrides the current thread's CurrentUICulture property for all
        '  resource lookups using this strongly typed resource class.
        '</summary>
        Friend Sub SetCulture(ByVal A_0 As Global.System.Globalization.CultureInfo)
            resourceCulture = A_0
        End Sub
    End Module
End Namespace
