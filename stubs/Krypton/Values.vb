' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): the Values objects of the controls.

''' <summary>
''' Text, extra text and image of a label-like or button-like control. Text is the control's own
''' Text; the image becomes the control's Image where the base control has one.
''' </summary>
Public Class ContentValues
    Private ReadOnly _owner As Control
    Private _extraText As String = ""
    Private _image As Image

    Public Sub New(ByVal owner As Control)
        _owner = owner
    End Sub

    Public Property Text() As String
        Get
            Return _owner.Text
        End Get
        Set(ByVal value As String)
            _owner.Text = value
        End Set
    End Property

    Public Property ExtraText() As String
        Get
            Return _extraText
        End Get
        Set(ByVal value As String)
            _extraText = value
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
            If TypeOf _owner Is ButtonBase Then
                Dim button As ButtonBase = DirectCast(_owner, ButtonBase)
                button.Image = value
                If value Is Nothing Then
                    button.TextImageRelation = TextImageRelation.Overlay
                Else
                    button.TextImageRelation = TextImageRelation.ImageBeforeText
                End If
            ElseIf TypeOf _owner Is Label Then
                Dim label As Label = DirectCast(_owner, Label)
                label.Image = value
                label.ImageAlign = ContentAlignment.MiddleLeft
            End If
        End Set
    End Property
End Class

''' <summary>Values of a button: the content values plus the images of the checked states.</summary>
Public Class ButtonValues
    Inherits ContentValues

    Private ReadOnly _imageStates As New ButtonImageStates()

    Public Sub New(ByVal owner As Control)
        MyBase.New(owner)
    End Sub

    Public ReadOnly Property ImageStates() As ButtonImageStates
        Get
            Return _imageStates
        End Get
    End Property
End Class

''' <summary>Images of a button's checked states; kept, not drawn.</summary>
Public Class ButtonImageStates
    Public Property ImageCheckedNormal() As Image
    Public Property ImageCheckedPressed() As Image
    Public Property ImageCheckedTracking() As Image
End Class

''' <summary>
''' Heading, description and image of a header. When it belongs to a control's main header the
''' heading is the control's Text. Every change repaints the owner.
''' </summary>
Public Class HeaderValues
    Private ReadOnly _owner As Control
    Private ReadOnly _headingIsText As Boolean
    Private _heading As String = ""
    Private _description As String = ""
    Private _image As Image

    Public Sub New(ByVal owner As Control, ByVal headingIsText As Boolean)
        _owner = owner
        _headingIsText = headingIsText
    End Sub

    Public Property Heading() As String
        Get
            If _headingIsText Then Return _owner.Text
            Return _heading
        End Get
        Set(ByVal value As String)
            If _headingIsText Then
                _owner.Text = value
            Else
                _heading = value
            End If
            Changed()
        End Set
    End Property

    Public Property Description() As String
        Get
            Return _description
        End Get
        Set(ByVal value As String)
            _description = value
            Changed()
        End Set
    End Property

    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
            Changed()
        End Set
    End Property

    Private Sub Changed()
        _owner.PerformLayout()
        _owner.Invalidate()
    End Sub
End Class
