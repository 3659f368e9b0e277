' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): labels and link labels.

Public Class KryptonLabel
    Inherits Label

    Private ReadOnly _values As ContentValues

    Public Sub New()
        _values = New ContentValues(Me)
        AutoSize = True
    End Sub

    Public ReadOnly Property Values() As ContentValues
        Get
            Return _values
        End Get
    End Property
End Class

Public Class KryptonLinkLabel
    Inherits LinkLabel

    Private ReadOnly _values As ContentValues

    Public Sub New()
        _values = New ContentValues(Me)
        AutoSize = True
    End Sub

    Public ReadOnly Property Values() As ContentValues
        Get
            Return _values
        End Get
    End Property
End Class
