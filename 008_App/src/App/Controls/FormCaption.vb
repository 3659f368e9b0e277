Namespace App.Controls
    ''' <summary>
    ''' The caption bar of a form.
    ''' </summary>
    Public Class FormCaption
        Private ReadOnly _form As Form

        Public Sub New(ByVal form As Form)
            _form = form
        End Sub

        ''' <summary>
        ''' Whether the caption bar shows its buttons.
        ''' </summary>
        Public Property PanelVisible As Boolean
            Get
                Return _form.ControlBox
            End Get
            Set(ByVal value As Boolean)
                _form.ControlBox = value
            End Set
        End Property
    End Class
End Namespace
