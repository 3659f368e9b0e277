' Sealed, assembly-internal panel class whose constructor does nothing beyond calling
' InitializeComponent.
Partial Friend NotInheritable Class CloseButtonOptionPanel

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
