Imports System.Runtime.InteropServices

Namespace Shell.Interop
    ''' <summary>
    ''' kernel32: handles, processes, power, modules, INI files, device names and locale formats.
    ''' </summary>
    Public NotInheritable Class KernelNative
        Private Sub New()
        End Sub

        Public Delegate Function DateFormatCallback(<MarshalAs(UnmanagedType.LPWStr)> ByVal format As String, ByVal calendarId As Integer) As Boolean
        Public Delegate Function TimeFormatCallback(<MarshalAs(UnmanagedType.LPWStr)> ByVal format As String) As Boolean

        Public Declare Function CloseHandle Lib "kernel32" (ByVal handle As IntPtr) As Boolean
        Public Declare Function OpenProcess Lib "kernel32" (ByVal access As ProcessAccess, ByVal inherit As Boolean, ByVal processId As Integer) As IntPtr
        Public Declare Function GetCurrentProcess Lib "kernel32" () As IntPtr
        Public Declare Function SetProcessWorkingSetSize Lib "kernel32" (ByVal process As IntPtr, ByVal minimumSize As IntPtr, ByVal maximumSize As IntPtr) As Boolean
        Public Declare Unicode Function QueryFullProcessImageName Lib "kernel32" Alias "QueryFullProcessImageNameW" (ByVal process As IntPtr, ByVal flags As Integer, ByVal buffer As String, ByRef size As Integer) As Boolean
        Public Declare Function SetSystemPowerState Lib "kernel32" (ByVal suspend As Boolean, ByVal force As Boolean) As Boolean

        Public Declare Unicode Function LoadLibraryEx Lib "kernel32" Alias "LoadLibraryExW" (ByVal fileName As String, ByVal reserved As IntPtr, ByVal flags As Integer) As IntPtr
        Public Declare Unicode Function GetModuleHandle Lib "kernel32" Alias "GetModuleHandleW" (ByVal moduleName As String) As IntPtr
        Public Declare Ansi Function GetProcAddress Lib "kernel32" (ByVal hModule As IntPtr, ByVal name As String) As IntPtr
        Public Declare Function FreeLibrary Lib "kernel32" (ByVal hModule As IntPtr) As Boolean
        Public Declare Unicode Function FindResource Lib "kernel32" Alias "FindResourceW" (ByVal hModule As IntPtr, ByVal name As String, ByVal type As String) As IntPtr
        Public Declare Function LoadResource Lib "kernel32" (ByVal hModule As IntPtr, ByVal hResInfo As IntPtr) As IntPtr
        Public Declare Function SizeofResource Lib "kernel32" (ByVal hModule As IntPtr, ByVal hResInfo As IntPtr) As Integer
        Public Declare Function LockResource Lib "kernel32" (ByVal hResData As IntPtr) As IntPtr

        Public Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal section As String, ByVal key As String, ByVal [default] As String, ByVal buffer As String, ByVal size As Integer, ByVal fileName As String) As Integer
        Public Declare Unicode Function GetPrivateProfileInt Lib "kernel32" Alias "GetPrivateProfileIntW" (ByVal section As String, ByVal key As String, ByVal [default] As Integer, ByVal fileName As String) As Integer
        Public Declare Unicode Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringW" (ByVal section As String, ByVal key As String, ByVal value As String, ByVal fileName As String) As Boolean

        Public Declare Unicode Function QueryDosDevice Lib "kernel32" Alias "QueryDosDeviceW" (ByVal deviceName As String, ByVal buffer As String, ByVal size As Integer) As Integer
        <DllImport("kernel32", CharSet:=CharSet.Unicode, EntryPoint:="QueryDosDeviceW")>
        Public Shared Function QueryDosDevice(ByVal deviceName As String, ByVal buffer As Text.StringBuilder, ByVal size As Integer) As Integer
        End Function
        <DllImport("kernel32", CharSet:=CharSet.Unicode, EntryPoint:="DefineDosDeviceW")>
        Public Shared Function DefineDosDevice(ByVal flags As Integer, ByVal deviceName As String, ByVal targetPath As String) As Boolean
        End Function
        Public Declare Function GetLogicalDrives Lib "kernel32" () As Integer

        Public Declare Unicode Function EnumDateFormatsEx Lib "kernel32" Alias "EnumDateFormatsExW" (ByVal callback As DateFormatCallback, ByVal locale As Integer, ByVal flags As DateFormatFlags) As Boolean
        Public Declare Unicode Function EnumTimeFormats Lib "kernel32" Alias "EnumTimeFormatsW" (ByVal callback As TimeFormatCallback, ByVal locale As Integer, ByVal flags As Integer) As Boolean
    End Class
End Namespace
