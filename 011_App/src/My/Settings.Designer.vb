Option Strict On
Option Explicit On


Namespace My
    
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0")>  _
    Partial Friend NotInheritable Class MySettings
        Inherits Global.System.Configuration.ApplicationSettingsBase
        
        Private Shared instance As MySettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New MySettings()),MySettings)
        
        Public Shared ReadOnly Property GetInstance() As MySettings
            Get
                Return instance
            End Get
        End Property
    End Class
End Namespace

Namespace My
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module SettingsAccessor
        
        Friend ReadOnly Property GetSettings() As Global.App.My.MySettings
            Get
                Return Global.App.My.MySettings.GetInstance
            End Get
        End Property
    End Module
End Namespace
