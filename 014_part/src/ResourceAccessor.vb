Option Strict On
Option Explicit On

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
 Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
Friend Module ResourceAccessor
    
    Private resourceMan As Global.System.Resources.ResourceManager
    
    ''' <summary>
    ''' Stays Nothing until Culture is set; nothing in this module assigns it otherwise.
    ''' </summary>
    Private resourceCulture As Global.System.Globalization.CultureInfo
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                ' The manager is built on first access and then reused, so every lookup shares one
                ' instance.
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("MemoryCleaner.Resources", GetType(ResourceAccessor).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    Friend Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            ' Only stores the culture; resource lookups that pass this value get the override.
            resourceCulture = value
        End Set
    End Property
End Module
