' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): KryptonForm.

''' <summary>A plain Form that keeps the palette it is given.</summary>
Public Class KryptonForm
    Inherits Form

    Private _palette As IPalette

    ''' <summary>Kept only; the form keeps the system's window frame.</summary>
    Public Property AllowFormChrome() As Boolean = True

    ''' <summary>The caption's second text; the system's window frame shows only Text.</summary>
    Public Property TextExtra() As String

    Public Property Palette() As IPalette
        Get
            Return _palette
        End Get
        Set(ByVal value As IPalette)
            _palette = value
        End Set
    End Property
End Class
