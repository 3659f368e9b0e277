Imports System.ComponentModel

Namespace App.Controls
    ''' <summary>
    ''' What a ToolTipForm shows: a bold heading, an image beside the body text, and a footer.
    ''' Each change is announced, so the popup lays itself out again.
    ''' </summary>
    Public Class ToolTipContent
        Implements INotifyPropertyChanged

        Public Event PropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged

        Private _heading, _body, _footer As String
        Private _image As Image

        Public Property Heading As String
            Get
                Return _heading
            End Get
            Set(ByVal value As String)
                _heading = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Heading"))
            End Set
        End Property

        Public Property Body As String
            Get
                Return _body
            End Get
            Set(ByVal value As String)
                _body = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Body"))
            End Set
        End Property

        Public Property Footer As String
            Get
                Return _footer
            End Get
            Set(ByVal value As String)
                _footer = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Footer"))
            End Set
        End Property

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(ByVal value As Image)
                _image = value
                RaiseEvent PropertyChanged(Me, New PropertyChangedEventArgs("Image"))
            End Set
        End Property
    End Class
End Namespace
