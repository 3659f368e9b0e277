' Abstract base that registers one named window message and delivers it to windows. It sends the
' message synchronously to a handle or posts it through an IconLoader. Derived classes supply
' ResolveWindow and FreeResources, and Dispose runs FreeResources once.
Namespace Shell
Partial Public MustInherit Class WindowMessenger
Implements IDisposable

    Public MessageId As UInteger
    Public MustOverride Function ResolveWindow(ByVal id As UInteger) As IntPtr
    Public Sub New()
        ' Registering the same string returns the same id in every process of the session, so
        ' cooperating processes agree on MessageId. A result of zero means registration failed.
        MessageId = CUInt(Interop.NativeMethods.RegisterWindowMessage(PostName & "Message"))
    End Sub

    Public Sub SendToWindow(ByVal item As IconLoader, ByVal wParam As IntPtr)
        SendToHandle(item.Handle, wParam)
    End Sub
    Public Sub SendToHandle(ByVal hwd As IntPtr, ByVal wParam As IntPtr)
        ' SendMessage waits until the target window has handled the message, and lParam is always
        ' zero.
        Interop.NativeMethods.SendMessage(hwd, MessageId, wParam, IntPtr.Zero)
    End Sub

    Public Sub NotifyWindow(ByVal item As IconLoader)
        ' The post returns without waiting, and wParam is fixed at 1.
        item.PostMessage(MessageId, New IntPtr(1), IntPtr.Zero)
    End Sub

    Private m_Dispose As Boolean = False

    Protected Overridable Sub ReleaseResources(ByVal disposing As Boolean)
        ' The flag limits FreeResources to one run even if Dispose is called repeatedly, and
        ' disposing is not consulted.
        If Not m_Dispose Then
            FreeResources()
        End If
        m_Dispose = True
    End Sub
    Public Sub Dispose() Implements IDisposable.Dispose
        Me.ReleaseResources(True)
        GC.SuppressFinalize(Me)
    End Sub
End Class
End Namespace
