Namespace c.c
    ''' <summary>
    ''' The panel that a tweak panel's designer makes beside its controls (its "plugin").
    ''' </summary>
    Public Class ContainerPanel
        Inherits Panel
    End Class
End Namespace
