Imports App.Forms
Namespace Global.Options.Config

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Editors.SettingsDesigner.SettingsSingleFileGenerator", "9.0.0.0"), _
     Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend NotInheritable Class UserSettings
        Inherits Global.System.Configuration.ApplicationSettingsBase

        Private Shared defaultInstance As UserSettings = CType(Global.System.Configuration.ApplicationSettingsBase.Synchronized(New UserSettings), UserSettings)

        Public Shared ReadOnly Property [Default]() As UserSettings
            Get
                Return defaultInstance
            End Get
        End Property
    End Class
End Namespace

Namespace Global.Options.Config
    
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute(),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Module SettingsAccessor
        
        Friend ReadOnly Property Settings() As Global.Options.Config.UserSettings
            Get
                Return Global.Options.Config.UserSettings.Default
            End Get
        End Property
    End Module
End Namespace
