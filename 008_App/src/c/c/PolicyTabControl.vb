Namespace c.c
    ''' <summary>
    ''' The tab control of the tweak panels' pages.
    ''' </summary>
    Public Class PolicyTabControl
        Inherits TabControl
    End Class
End Namespace
