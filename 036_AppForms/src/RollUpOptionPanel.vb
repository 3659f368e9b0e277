''' <summary>
''' Sealed class whose constructor only calls InitializeComponent, so its setup happens there.
''' </summary>
Friend NotInheritable Class RollUpOptionPanel

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
