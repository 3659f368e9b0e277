Imports System.Runtime.InteropServices
Imports Shell.a.b

Namespace Shell.Interop
    ''' <summary>
    ''' user32: windows, monitors, keyboard, clipboard, messages, resources and system settings.
    ''' A String argument that the call fills is passed as a buffer the caller made long enough.
    ''' </summary>
    Public NotInheritable Class NativeMethods
        Private Sub New()
        End Sub

        Public Delegate Function EnumChildProc(ByVal hWnd As IntPtr, ByVal lParam As IntPtr) As Boolean
        Public Delegate Function MonitorEnumProc(ByVal hMonitor As IntPtr, ByVal hdc As IntPtr, ByRef rect As MenuItem, ByVal data As IntPtr) As Boolean

        Public Declare Function ShowWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal command As ProcessPriority) As Boolean
        Public Declare Unicode Function MapVirtualKey Lib "user32" Alias "MapVirtualKeyW" (ByVal code As VirtualKey, ByVal mapType As KeyMapType) As Integer
        Public Declare Unicode Function GetKeyNameText Lib "user32" Alias "GetKeyNameTextW" (ByVal lParam As Integer, ByVal buffer As String, ByVal size As Integer) As Integer

        ''' <summary>
        ''' The point is a POINT packed into 64 bits, as PointConverter.ToNative makes it.
        ''' </summary>
        Public Declare Function MonitorFromPoint Lib "user32" (ByVal point As Long, ByVal flags As MonitorDefault) As IntPtr
        Public Declare Function MonitorFromRect Lib "user32" (ByRef rect As MenuItem, ByVal flags As MonitorDefault) As IntPtr
        Public Declare Function MonitorFromWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal flags As MonitorDefault) As IntPtr
        Public Declare Unicode Function GetMonitorInfo Lib "user32" Alias "GetMonitorInfoW" (ByVal hMonitor As IntPtr, <[In], Out> ByVal info As MonitorDetails) As Boolean
        Public Declare Function EnumDisplayMonitors Lib "user32" (ByVal hdc As IntPtr, ByVal clip As IntPtr, ByVal callback As MonitorEnumProc, ByVal data As IntPtr) As Boolean

        Public Declare Unicode Function SystemParametersInfo Lib "user32" Alias "SystemParametersInfoW" (ByVal action As Integer, ByVal param As Integer, ByVal value As String, ByVal flags As SystemParameterFlags) As Boolean
        Public Declare Function ExitWindowsEx Lib "user32" (ByVal flags As ShutdownFlags, ByVal reason As Integer) As Boolean

        Public Declare Function OpenClipboard Lib "user32" (ByVal owner As IntPtr) As Boolean
        Public Declare Function CloseClipboard Lib "user32" () As Boolean
        Public Declare Function EmptyClipboard Lib "user32" () As Boolean
        Public Declare Function EnumClipboardFormats Lib "user32" (ByVal format As ClipboardFormat) As ClipboardFormat
        Public Declare Function GetClipboardData Lib "user32" (ByVal format As ClipboardFormat) As IntPtr
        Public Declare Function SetClipboardData Lib "user32" (ByVal format As ClipboardFormat, ByVal data As IntPtr) As IntPtr

        Public Declare Unicode Function RegisterWindowMessage Lib "user32" Alias "RegisterWindowMessageW" (ByVal name As String) As Integer
        Public Declare Function RegisterShellHookWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Unicode Function SendMessage Lib "user32" Alias "SendMessageW" (ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        Public Declare Unicode Function PostMessage Lib "user32" Alias "PostMessageW" (ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
        Public Declare Unicode Function SendMessageTimeout Lib "user32" Alias "SendMessageTimeoutW" (ByVal hWnd As IntPtr, ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr, ByVal flags As Integer, ByVal timeout As Integer, ByVal result As IntPtr) As IntPtr
        Public Declare Function EnumChildWindows Lib "user32" (ByVal parent As IntPtr, ByVal callback As EnumChildProc, ByVal lParam As IntPtr) As Boolean

        Public Declare Function WindowFromPoint Lib "user32" (ByVal point As Long) As IntPtr
        Public Declare Function GetAncestor Lib "user32" (ByVal hWnd As IntPtr, ByVal flags As Integer) As IntPtr
        Public Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As IntPtr, ByRef processId As Integer) As Integer
        Public Declare Function IsWindowVisible Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Function IsWindowEnabled Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Unicode Function GetWindowText Lib "user32" Alias "GetWindowTextW" (ByVal hWnd As IntPtr, ByVal buffer As String, ByVal size As Integer) As Integer
        Public Declare Unicode Function GetClassName Lib "user32" Alias "GetClassNameW" (ByVal hWnd As IntPtr, ByVal buffer As String, ByVal size As Integer) As Integer
        Public Declare Function GetWindowRect Lib "user32" (ByVal hWnd As IntPtr, ByRef rect As MenuItem) As Boolean

        Public Declare Function GetDC Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
        Public Declare Unicode Function LoadCursorFromFile Lib "user32" Alias "LoadCursorFromFileW" (ByVal fileName As String) As IntPtr
        Public Declare Unicode Function LoadString Lib "user32" Alias "LoadStringW" (ByVal hModule As IntPtr, ByVal id As Integer, ByVal buffer As String, ByVal size As Integer) As Integer
        Public Declare Function GetForegroundWindow Lib "user32" () As IntPtr
        Public Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Function IsWindow Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Function IsIconic Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Function IsZoomed Lib "user32" (ByVal hWnd As IntPtr) As Boolean
        Public Declare Function EnableWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal enable As Boolean) As Boolean
        Public Declare Function FlashWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal invert As Boolean) As Boolean
        Public Declare Function GetWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal command As Integer) As IntPtr
        Public Declare Function SetParent Lib "user32" (ByVal hWnd As IntPtr, ByVal parent As IntPtr) As IntPtr
        Public Declare Unicode Function GetWindowLong Lib "user32" Alias "GetWindowLongW" (ByVal hWnd As IntPtr, ByVal index As Integer) As Integer
        Public Declare Unicode Function SetWindowLong Lib "user32" Alias "SetWindowLongW" (ByVal hWnd As IntPtr, ByVal index As Integer, ByVal value As Integer) As Integer
        Public Declare Function SetWindowPos Lib "user32" (ByVal hWnd As IntPtr, ByVal insertAfter As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal flags As Integer) As Boolean
        Public Declare Function GetClientRect Lib "user32" (ByVal hWnd As IntPtr, ByRef rect As MenuItem) As Boolean
        Public Declare Function SetLayeredWindowAttributes Lib "user32" (ByVal hWnd As IntPtr, ByVal key As Integer, ByVal alpha As Byte, ByVal flags As Integer) As Boolean
        Public Declare Function GetSystemMetrics Lib "user32" (ByVal index As Integer) As Integer
        Public Declare Function GetWindowDC Lib "user32" (ByVal hWnd As IntPtr) As IntPtr
        Public Declare Function ReleaseDC Lib "user32" (ByVal hWnd As IntPtr, ByVal hdc As IntPtr) As Integer
        Public Declare Function PrintWindow Lib "user32" (ByVal hWnd As IntPtr, ByVal hdc As IntPtr, ByVal flags As Integer) As Boolean
        Public Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal modifiers As Integer, ByVal key As Integer) As Boolean
        Public Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean
        Public Declare Unicode Function LoadBitmap Lib "user32" Alias "LoadBitmapW" (ByVal hInstance As IntPtr, ByVal name As String) As IntPtr
        Public Declare Unicode Function PrivateExtractIcons Lib "user32" Alias "PrivateExtractIconsW" (ByVal fileName As String, ByVal index As Integer, ByVal width As Integer, ByVal height As Integer, ByRef icon As IntPtr, ByVal iconIds As IntPtr, ByVal count As Integer, ByVal flags As Integer) As Integer
    End Class
End Namespace
