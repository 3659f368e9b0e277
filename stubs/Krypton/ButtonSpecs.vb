' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): the extra buttons of text boxes and header groups.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

''' <summary>An extra button that a control shows beside its content.</summary>
Public MustInherit Class ButtonSpec
    Inherits Component

    Private _text As String = ""
    Private _image As Image

    Public Event Click As EventHandler
    ''' <summary>Raised when Text or Image changes, so the owner can redraw the button.</summary>
    Friend Event Changed As EventHandler

    Public Property Text() As String
        Get
            Return _text
        End Get
        Set(ByVal value As String)
            _text = value
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property ExtraText() As String = ""

    Public Property Image() As Image
        Get
            Return _image
        End Get
        Set(ByVal value As Image)
            _image = value
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Set
    End Property

    Public Property ToolTipImage() As Image

    Public Property UniqueName() As String = ""

    Friend Sub PerformClick()
        RaiseEvent Click(Me, EventArgs.Empty)
    End Sub

    Friend Sub OnChanged()
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub
End Class

''' <summary>A button on a text box; shown at its right end.</summary>
Public Class ButtonSpecAny
    Inherits ButtonSpec
End Class

''' <summary>A button in the primary header of a header group. ArrowUp / ArrowDown collapse and expand the group.</summary>
Public Class ButtonSpecHeaderGroup
    Inherits ButtonSpec

    Private _type As PaletteButtonSpecStyle = PaletteButtonSpecStyle.Generic
    Private _edge As PaletteRelativeEdgeAlign = PaletteRelativeEdgeAlign.Far

    Public Property Type() As PaletteButtonSpecStyle
        Get
            Return _type
        End Get
        Set(ByVal value As PaletteButtonSpecStyle)
            _type = value
            OnChanged()
        End Set
    End Property

    Public Property Edge() As PaletteRelativeEdgeAlign
        Get
            Return _edge
        End Get
        Set(ByVal value As PaletteRelativeEdgeAlign)
            _edge = value
            OnChanged()
        End Set
    End Property
End Class

''' <summary>The ButtonSpecs list of a control; tells the owner about every change.</summary>
Public Class ButtonSpecCollection(Of T As ButtonSpec)
    Inherits Collection(Of T)

    Friend Event Changed As EventHandler

    Public Sub AddRange(ByVal specs As T())
        For Each spec As T In specs
            Add(spec)
        Next
    End Sub

    Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
        MyBase.InsertItem(index, item)
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub RemoveItem(ByVal index As Integer)
        MyBase.RemoveItem(index)
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
        MyBase.SetItem(index, item)
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub ClearItems()
        MyBase.ClearItems()
        RaiseEvent Changed(Me, EventArgs.Empty)
    End Sub
End Class
