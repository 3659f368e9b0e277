' Sealed, assembly-internal panel class whose construction consists solely of one
' InitializeComponent call.
Partial Friend NotInheritable Class ClosingOptionPanel

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
