' Paints a control whose background is a linear gradient between two colors, with an optional
' image at the left and text laid out by a shared StringFormat. OnPaintBackground fills the
' display rectangle with the gradient. OnPaint then shrinks that rectangle by Padding and by the
' image width before drawing the text. The alignment and text setters repaint at once. The color
' and gradient-mode setters repaint only in the designer, so at run time their effect appears at
' the next repaint.
Imports System.Drawing.Drawing2D
Namespace App.Controls
<ToolboxBitmap(GetType(Panel))>
Public NotInheritable Class GradientLabel
    Inherits Control
#Region "Constructor"

    Public Sub New()
        ' User painting, painting in WM_PAINT only and double buffering let both paint overrides
        ' draw into one buffer without flicker.
        SetStyle(ControlStyles.UserPaint, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
    End Sub

#End Region

#Region "Text Properties/Methods"

    ''' <summary>
    ''' Holds both text alignments; OnPaint hands it to DrawString.
    ''' </summary>
    Private _textFormat As StringFormat = New StringFormat()

    Public Function GetTextAlignment() As StringAlignment
        Return _textFormat.Alignment
    End Function

    Public Sub SetTextAlignment(ByVal value As StringAlignment)
        _textFormat.Alignment = value
        Invalidate()
    End Sub

    Public Function GetLineAlignment() As StringAlignment
        Return _textFormat.LineAlignment
    End Function

    Public Sub SetLineAlignment(ByVal value As StringAlignment)
        _textFormat.LineAlignment = value
        Invalidate()
    End Sub

#Region "Color Properties & Methods "

    Private _startColor As Color =
        Color.FromArgb(88, 134, 213)

    Public Function GetStartColor() As Color
        Return _startColor
    End Function

    Public Sub SetStartColor(ByVal value As Color)
        _startColor = value

        If DesignMode Then Invalidate()
    End Sub

    Private _endColor As Color =
        Color.FromArgb(5, 58, 148)

    Public Function GetEndColor() As Color
        Return _endColor
    End Function

    Public Sub SetEndColor(ByVal value As Color)
        _endColor = value

        If DesignMode Then Invalidate()
    End Sub

    Private _gradientMode As LinearGradientMode =
        LinearGradientMode.Vertical

    Public Function GetGradientMode() As LinearGradientMode
        Return _gradientMode
    End Function

    Public Sub SetGradientMode(ByVal value As LinearGradientMode)
        _gradientMode = value
        If DesignMode Then Invalidate()
    End Sub

#End Region

#Region "Text "

    Public Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get

        Set(ByVal value As String)
            MyBase.Text = value

            ' Without this the new text would appear only at the next repaint.
            Invalidate()
        End Set
    End Property
    Private _Image As Image

    Public Function GetImage() As Image
        Return _Image
    End Function

    ''' <summary>
    ''' No repaint is requested here, so a new image shows at the next paint.
    ''' </summary>
    Public Sub SetImage(ByVal value As Image)
        _Image = value
    End Sub
#End Region

#Region "Paint"

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        MyBase.OnPaintBackground(e)

        'make a graphic to draw gradient
        Dim G As Graphics =
            e.Graphics
        G.SmoothingMode =
            System.Drawing.Drawing2D.SmoothingMode.AntiAlias

        Dim ControlRect As _
            Rectangle = Me.DisplayRectangle

        ' The brush spans the whole display rectangle, so the gradient runs edge to edge
        ' regardless of Padding; it is disposed right after the fill.
        Dim br As _
                LinearGradientBrush = New LinearGradientBrush(ControlRect, _startColor, _endColor, _gradientMode)

        G.FillRectangle(br, ControlRect)

        br.Dispose()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim G As _
                Graphics = e.Graphics

        Dim ControlRect As _
            Rectangle = Me.DisplayRectangle
        ' Padding shrinks only the text area; for example a 200 px wide control with Padding 5 on
        ' each side gives X 5 and width 190.
        ControlRect.X += Me.Padding.Left
        ControlRect.Y += Me.Padding.Top

        ControlRect.Width -= (Me.Padding.Left + Me.Padding.Right)
        ControlRect.Height -= (Me.Padding.Top + Me.Padding.Bottom)
        If Me._Image Is Nothing = False Then
            ' The image sits 3 px from the left edge, ignoring Padding, and is centred vertically
            ' with integer division: a 16 px image in a 30 px tall control lands at Y 7.
            G.DrawImage(Me._Image, 3,
                        (Me.Height - Me._Image.Height) \ 2,
                        Me._Image.Width, Me._Image.Height)

            ' Continuing the example with a 16 px image, the text starts at X 24 with width 171.
            ControlRect.X += 3 + Me._Image.Width
            ControlRect.Width -= 3 + Me._Image.Width
        End If
        If Me.Text.Length > 0 Then
            Using textBrush As New SolidBrush(Me.ForeColor)
                G.DrawString(Me.Text, Me.Font, textBrush,
                         ControlRect, Me._textFormat)
            End Using
        End If
        MyBase.OnPaint(e)
    End Sub

#End Region

#End Region

End Class
End Namespace
