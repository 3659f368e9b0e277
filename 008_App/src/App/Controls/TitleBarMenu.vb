Namespace App.Controls
    ''' <summary>
    ''' The menu a form shows when its caption is right-clicked. The form fills its items, and
    ''' SystemMenuHelper adds them to the window's system menu as well.
    ''' </summary>
    Public Class TitleBarMenu
        Inherits ContextMenuStrip
    End Class
End Namespace
