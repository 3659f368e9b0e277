' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): KryptonHeader and the header strip drawing.

''' <summary>A header strip showing heading (the control's Text), description and image.</summary>
Public Class KryptonHeader
    Inherits Control

    Private ReadOnly _values As HeaderValues
    Private _headerStyle As HeaderStyle = HeaderStyle.Primary

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        _values = New HeaderValues(Me, True)
        Size = New Size(200, 30)
    End Sub

    Public ReadOnly Property Values() As HeaderValues
        Get
            Return _values
        End Get
    End Property

    Public Property HeaderStyle() As HeaderStyle
        Get
            Return _headerStyle
        End Get
        Set(ByVal value As HeaderStyle)
            _headerStyle = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        HeaderPainter.Draw(e.Graphics, ClientRectangle, _headerStyle, _values, Font, 0, 0)
    End Sub
End Class

''' <summary>Draws a header strip: a plain fill, the image, the heading and the description.</summary>
Friend Module HeaderPainter
    Friend Function Height(ByVal values As HeaderValues, ByVal font As Font) As Integer
        Dim h As Integer = font.Height + 8
        If values.Image IsNot Nothing Then h = Math.Max(h, values.Image.Height + 6)
        Return h
    End Function

    Friend Function MinWidth(ByVal values As HeaderValues, ByVal font As Font) As Integer
        Dim w As Integer = 8
        If values.Image IsNot Nothing Then w += values.Image.Width + 4
        Using bold As New Font(font, FontStyle.Bold)
            w += TextRenderer.MeasureText(If(values.Heading, ""), bold).Width
        End Using
        If Not String.IsNullOrEmpty(values.Description) Then
            w += 8 + TextRenderer.MeasureText(values.Description, font).Width
        End If
        Return w
    End Function

    Friend Function BackColor(ByVal style As HeaderStyle) As Color
        If style = HeaderStyle.Primary Then Return SystemColors.ActiveCaption
        Return SystemColors.ControlLight
    End Function

    Friend Function TextColor(ByVal style As HeaderStyle) As Color
        If style = HeaderStyle.Primary Then Return SystemColors.ActiveCaptionText
        Return SystemColors.ControlText
    End Function

    ''' <summary>Draws the strip in rect; leftInset / rightInset keep room for header buttons.</summary>
    Friend Sub Draw(ByVal g As Graphics, ByVal rect As Rectangle, ByVal style As HeaderStyle, _
                    ByVal values As HeaderValues, ByVal font As Font, _
                    ByVal leftInset As Integer, ByVal rightInset As Integer)
        If rect.Width <= 0 OrElse rect.Height <= 0 Then Return
        Using back As New SolidBrush(BackColor(style))
            g.FillRectangle(back, rect)
        End Using
        Using border As New Pen(SystemColors.ControlDark)
            g.DrawRectangle(border, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
        End Using

        Dim x As Integer = rect.X + 4 + leftInset
        Dim right As Integer = rect.Right - 4 - rightInset
        If values.Image IsNot Nothing Then
            g.DrawImage(values.Image, x, rect.Y + (rect.Height - values.Image.Height) \ 2, values.Image.Width, values.Image.Height)
            x += values.Image.Width + 4
        End If

        Dim color As Color = TextColor(style)
        Dim flags As TextFormatFlags = TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or _
                                       TextFormatFlags.EndEllipsis Or TextFormatFlags.NoPrefix
        Dim heading As String = If(values.Heading, "")
        Using bold As New Font(font, FontStyle.Bold)
            Dim textWidth As Integer = Math.Min(TextRenderer.MeasureText(heading, bold).Width, Math.Max(0, right - x))
            TextRenderer.DrawText(g, heading, bold, New Rectangle(x, rect.Y, textWidth, rect.Height), color, flags)
            x += textWidth + 8
        End Using
        If Not String.IsNullOrEmpty(values.Description) AndAlso right > x Then
            TextRenderer.DrawText(g, values.Description, font, New Rectangle(x, rect.Y, right - x, rect.Height), color, flags)
        End If
    End Sub
End Module
