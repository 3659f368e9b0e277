Imports System.Runtime.InteropServices

''' <summary>
''' user32: key state, message boxes and messages to other windows.
''' </summary>
Friend NotInheritable Class MessageNative
    Private Sub New()
    End Sub

    <DllImport("user32")>
    Public Shared Function GetKeyState(ByVal key As Keys) As Short
    End Function

    <DllImport("user32", CharSet:=CharSet.Unicode, EntryPoint:="MessageBoxExW")>
    Public Shared Function MessageBoxEx(ByVal owner As IntPtr, ByVal text As String, ByVal caption As String, ByVal type As Integer, ByVal language As Short) As Integer
    End Function

    <DllImport("user32", EntryPoint:="SendMessageW")>
    Public Shared Function SendMessage(ByVal window As IntPtr, ByVal message As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    <DllImport("user32", EntryPoint:="SendMessageW")>
    Public Shared Function SendMessage(ByVal window As IntPtr, ByVal message As Integer, ByVal wParam As IntPtr, ByRef lParam As ListViewHelper.ListItemState) As IntPtr
    End Function

    <DllImport("user32")>
    Public Shared Function GetFocus() As IntPtr
    End Function
End Class
