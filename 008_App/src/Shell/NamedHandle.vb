' Holds a text and a window handle, both fixed at construction, with no way to change either
' afterwards.
Namespace Shell

Public Class NamedHandle

    Private m_name As String
    Private m_handle As IntPtr

    Public Sub New(ByVal text As String, ByVal hwnd As IntPtr)
        m_name = text
        m_handle = hwnd
    End Sub

    Public ReadOnly Property Name() As String
        Get
            Return m_name
        End Get
    End Property

    Public ReadOnly Property Handle() As IntPtr
        Get
            Return m_handle
        End Get
    End Property

End Class
End Namespace
