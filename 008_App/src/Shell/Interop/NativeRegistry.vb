Imports Shell.a.b

Namespace Shell.Interop
    ''' <summary>
    ''' advapi32: registry keys by handle, hive files, services and token privileges.
    ''' </summary>
    Public NotInheritable Class NativeRegistry
        Private Sub New()
        End Sub

        Public Declare Unicode Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExW" (ByVal hKey As IntPtr, ByVal subKey As String, ByVal options As Integer, ByVal access As RegistryRights, ByRef result As IntPtr) As Integer
        Public Declare Unicode Function RegCreateKeyEx Lib "advapi32" Alias "RegCreateKeyExW" (ByVal hKey As IntPtr, ByVal subKey As String, ByVal reserved As Integer, ByVal keyClass As IntPtr, ByVal options As Integer, ByVal access As RegistryRights, ByVal security As IntPtr, ByRef result As IntPtr, ByVal disposition As IntPtr) As Integer
        Public Declare Unicode Function RegSetValueEx Lib "advapi32" Alias "RegSetValueExW" (ByVal hKey As IntPtr, ByVal valueName As String, ByVal reserved As Integer, ByVal kind As Microsoft.Win32.RegistryValueKind, ByVal data As Byte(), ByVal size As Integer) As Integer
        Public Declare Unicode Function RegSaveKey Lib "advapi32" Alias "RegSaveKeyW" (ByVal hKey As IntPtr, ByVal fileName As String, ByVal security As IntPtr) As Integer
        Public Declare Unicode Function RegReplaceKey Lib "advapi32" Alias "RegReplaceKeyW" (ByVal hKey As IntPtr, ByVal subKey As String, ByVal newFile As String, ByVal oldFile As String) As Integer
        Public Declare Unicode Function RegLoadKey Lib "advapi32" Alias "RegLoadKeyW" (ByVal hKey As IntPtr, ByVal subKey As String, ByVal fileName As String) As Integer
        Public Declare Unicode Function RegUnLoadKey Lib "advapi32" Alias "RegUnLoadKeyW" (ByVal hKey As IntPtr, ByVal subKey As String) As Integer
        Public Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As IntPtr) As Integer

        Public Declare Unicode Function OpenSCManager Lib "advapi32" Alias "OpenSCManagerW" (ByVal machineName As String, ByVal databaseName As String, ByVal access As Integer) As IntPtr
        Public Declare Unicode Function OpenService Lib "advapi32" Alias "OpenServiceW" (ByVal manager As IntPtr, ByVal serviceName As String, ByVal access As Integer) As IntPtr
        Public Declare Function DeleteService Lib "advapi32" (ByVal service As IntPtr) As Integer

        Public Declare Function OpenProcessToken Lib "advapi32" (ByVal process As IntPtr, ByVal access As Integer, ByRef token As IntPtr) As Boolean
        Public Declare Unicode Function LookupPrivilegeValue Lib "advapi32" Alias "LookupPrivilegeValueW" (ByVal systemName As String, ByVal name As String, ByRef luid As Long) As Boolean
        Public Declare Function AdjustTokenPrivileges Lib "advapi32" (ByVal token As IntPtr, ByVal disableAll As Boolean, ByRef newState As TokenPrivileges, ByVal length As Integer, ByVal previousState As IntPtr, ByVal returnLength As IntPtr) As Boolean
    End Class
End Namespace
