''' <summary>
''' Holds full registry paths under the current user's hive for one context-menu key and its
''' Appearance, Settings and Custom subkeys, each spelled out from the hive name.
''' </summary>
Friend NotInheritable Class ContextMenuRegistryPaths

#Region " Variables "

    Public Const ContextMenuKey As String = "HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ContextMenu"
    Public Const AppearanceKey As String = "HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ContextMenu\Appearance"
    Public Const SettingsKey As String = "HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ContextMenu\Settings"
    Public Const CustomKey As String = "HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ContextMenu\Custom"

#End Region

End Class
