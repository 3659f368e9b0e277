Imports App.Shell.a.a

Namespace App.Menus
    Partial Public Class PopupMenu
        ''' <summary>
        ''' Wraps a native menu that already exists, such as a window's system menu; its own
        ''' native items are not listed in Items.
        ''' </summary>
        Public Sub New(ByVal handle As IntPtr, ByVal flags As MenuDefaults)
            Me.menuHandle = handle
        End Sub
    End Class
End Namespace
