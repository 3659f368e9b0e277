Imports System

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ServiceResources
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            ' Created on first use only; with no lock, two threads may each build one, and the
            ' later assignment is the one kept.
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                ' This name must match the embedded resource's root name, or the first lookup
                ' throws MissingManifestResourceException.
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ServiceManager.Resources", GetType(ServiceResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Property Culture() As Global.System.Globalization.CultureInfo
        Get
            ' Nothing here means each lookup uses the calling thread's CurrentUICulture.
            Return resourceCulture
        End Get
        Set
            ' Setting this affects every later lookup in this module, on all threads.
            resourceCulture = value
        End Set
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property _auto() As System.Drawing.Bitmap
        Get
            ' GetObject returns Nothing for a missing key, so this property then returns Nothing
            ' rather than throwing.
            Dim obj As Object = ResourceManager.GetObject("_auto", resourceCulture)
            ' A resource of another type under this key makes CType throw InvalidCastException.
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.Drawing.Bitmap.
    '''</summary>
    Friend ReadOnly Property Manual() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Manual", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.String.
    '''</summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend ReadOnly Property ServiceVista() As String
        Get
            ' Returns Nothing when the key is absent from every culture in the fallback chain.
            Return ResourceManager.GetString("ServiceVista", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.String.
    '''</summary>
    Friend ReadOnly Property ServiceXP() As String
        Get
            Return ResourceManager.GetString("ServiceXP", resourceCulture)
        End Get
    End Property
    
    '''<summary>
    '''  Looks up a localized resource of type System.String.
    '''</summary>
    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend ReadOnly Property ServiceXPRcm() As String
        Get
            Return ResourceManager.GetString("ServiceXPRcm", resourceCulture)
        End Get
    End Property
End Module
