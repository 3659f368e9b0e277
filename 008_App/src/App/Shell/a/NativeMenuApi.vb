Imports App.Shell.a.a

Namespace App.Shell.a
    ''' <summary>
    ''' user32's menu functions.
    ''' </summary>
    Public NotInheritable Class NativeMenuApi
        Private Sub New()
        End Sub

        Public Declare Function CreatePopupMenu Lib "user32" () As IntPtr
        Public Declare Function DestroyMenu Lib "user32" (ByVal hMenu As IntPtr) As Boolean
        Public Declare Function GetMenuItemID Lib "user32" (ByVal hMenu As IntPtr, ByVal position As Integer) As Integer
        Public Declare Function DeleteMenu Lib "user32" (ByVal hMenu As IntPtr, ByVal position As Integer, ByVal flags As MenuFlags) As Boolean
        Public Declare Function TrackPopupMenuEx Lib "user32" (ByVal hMenu As IntPtr, ByVal flags As TrackFlags, ByVal x As Integer, ByVal y As Integer, ByVal owner As IntPtr, ByVal parameters As IntPtr) As Integer
        Public Declare Unicode Function AppendMenu Lib "user32" Alias "AppendMenuW" (ByVal hMenu As IntPtr, ByVal flags As MenuFlags, ByVal idOrSubMenu As IntPtr, ByVal text As String) As Boolean
        Public Declare Unicode Function InsertMenu Lib "user32" Alias "InsertMenuW" (ByVal hMenu As IntPtr, ByVal position As Integer, ByVal flags As MenuFlags, ByVal idOrSubMenu As IntPtr, ByVal text As String) As Boolean
        Public Declare Function GetSystemMenu Lib "user32" (ByVal hWnd As IntPtr, ByVal revert As Boolean) As IntPtr
    End Class
End Namespace
