Namespace App
''' <summary>
''' The program's global hot keys (user32 RegisterHotKey): Windows posts WM_HOTKEY with a
''' registered key's id to this hidden window, which calls the key's callback.
''' </summary>
Friend Class HotKeyRegistry
    Inherits NativeWindow

    Private Const WM_HOTKEY As Integer = &H312

    Private Declare Function RegisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer, ByVal modifiers As Integer, ByVal key As Integer) As Boolean
    Private Declare Function UnregisterHotKey Lib "user32" (ByVal hWnd As IntPtr, ByVal id As Integer) As Boolean

    Private ReadOnly m_HotKeys As New Dictionary(Of Integer, HotKeyCombination)
    Private ReadOnly m_Callbacks As New Dictionary(Of Integer, Action)
    Private m_LastID As Integer

    Public Sub New()
        CreateHandle(New CreateParams With {.Caption = ""})
    End Sub

    Public ReadOnly Property Count As Integer
        Get
            Return m_HotKeys.Count
        End Get
    End Property

    ''' <summary>
    ''' Returns the key's id, or -1 when Windows refuses the key (another program holds it).
    ''' </summary>
    Public Function Register(ByVal hotKey As HotKeyCombination, ByVal callback As Action) As Integer
        m_LastID += 1
        If Not RegisterHotKey(Handle, m_LastID, hotKey.Modifiers, hotKey.Key) Then Return -1
        m_HotKeys.Add(m_LastID, hotKey)
        m_Callbacks.Add(m_LastID, callback)
        Return m_LastID
    End Function

    Public Sub Unregister(ByVal id As Integer)
        If m_HotKeys.Remove(id) Then
            m_Callbacks.Remove(id)
            UnregisterHotKey(Handle, id)
        End If
    End Sub

    Public Function GetHotKey(ByVal id As Integer) As HotKeyCombination
        Return m_HotKeys(id)
    End Function

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WM_HOTKEY AndAlso m_Callbacks.ContainsKey(m.WParam.ToInt32()) Then
            m_Callbacks(m.WParam.ToInt32())()
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class
End Namespace
