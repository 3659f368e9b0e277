''' <summary>
''' Returns a class-wide SharedService field through a read-only property; the private constructor
''' prevents creating holder instances.
''' </summary>
Friend NotInheritable Class SharedInstanceHolder

    Private Shared x As SharedService

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property GetShared() As SharedService
        Get
            Return x
        End Get
    End Property
End Class
