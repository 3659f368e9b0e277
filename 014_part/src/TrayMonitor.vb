''' <summary>
''' The program's global hot keys (user32 RegisterHotKey): each registered combination gets an id,
''' and Windows posts WM_HOTKEY with that id to a hidden window of this class when it is pressed.
''' </summary>
Friend Class TrayMonitor
    Inherits NativeWindow

    Private Const WM_HOTKEY As Integer = &H312

    Private Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal modifiers As Integer, ByVal key As Integer) As Boolean
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean

    Private ReadOnly _hotKeys As New Dictionary(Of Integer, HotKeyCombination)
    Private _lastId As Integer

    Public Event HotKeyPressed(ByVal sender As Object, ByVal e As HotKeyCombination)

    ''' <summary>
    ''' The combination registered under the id; None when the id holds none.
    ''' </summary>
    Public Function GetHotKey(ByVal id As Integer) As HotKeyCombination
        Dim hotKey As HotKeyCombination = Nothing
        If _hotKeys.TryGetValue(id, hotKey) Then Return hotKey
        Return HotKeyCombination.None
    End Function

    ''' <summary>
    ''' Returns the new id, from 1 up, or 0 when Windows refuses the combination (another program
    ''' holds it).
    ''' </summary>
    Public Function Register(ByVal hotKey As HotKeyCombination) As Integer
        If Handle = IntPtr.Zero Then CreateHandle(New CreateParams With {.Caption = ""})
        _lastId += 1
        If Not RegisterHotKey(Handle, _lastId, hotKey.Modifiers, hotKey.Key) Then Return 0
        _hotKeys.Add(_lastId, hotKey)
        Return _lastId
    End Function

    Public Sub Unregister(ByVal id As Integer)
        If _hotKeys.Remove(id) Then UnregisterHotKey(Handle, id)
    End Sub

    Public Sub UnregisterAll()
        For Each id As Integer In _hotKeys.Keys
            UnregisterHotKey(Handle, id)
        Next
        _hotKeys.Clear()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_HOTKEY Then
            RaiseEvent HotKeyPressed(Me, GetHotKey(m.WParam.ToInt32()))
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class
