Namespace App.Controls
    ''' <summary>
    ''' Draws tool strips and menus in the colours of a ColorTheme: highlighted items with a
    ''' translucent fill and border, pressed ones darker, separators and borders in the theme's
    ''' lines.
    ''' </summary>
    Public Class ThemeRenderer
        Inherits ToolStripProfessionalRenderer

        Public Shared ReadOnly Property Instance As New ThemeRenderer

        Public Property Theme As New ColorTheme

        Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
            If e.Item.Selected AndAlso e.Item.Enabled Then
                DrawHighlight(e.Graphics, New Rectangle(2, 0, e.Item.Width - 4, e.Item.Height - 1), Theme.HighlightFillColor, Theme.HighlightBorderColor)
            Else
                MyBase.OnRenderMenuItemBackground(e)
            End If
        End Sub

        Protected Overrides Sub OnRenderButtonBackground(ByVal e As ToolStripItemRenderEventArgs)
            Dim button As ToolStripButton = TryCast(e.Item, ToolStripButton)
            Dim bounds As New Rectangle(0, 0, e.Item.Width - 1, e.Item.Height - 1)
            If e.Item.Pressed OrElse (button IsNot Nothing AndAlso button.Checked) Then
                DrawHighlight(e.Graphics, bounds, Color.FromArgb(Theme.HighlightFillColor.A * 2, Theme.HighlightFillColor), Theme.PressedBorderColor)
            ElseIf e.Item.Selected Then
                DrawHighlight(e.Graphics, bounds, Theme.HighlightFillColor, Theme.HighlightBorderColor)
            End If
        End Sub

        Protected Overrides Sub OnRenderSeparator(ByVal e As ToolStripSeparatorRenderEventArgs)
            Using pen As New Pen(Theme.SeparatorColor)
                If e.Vertical Then
                    e.Graphics.DrawLine(pen, e.Item.Width \ 2, 3, e.Item.Width \ 2, e.Item.Height - 4)
                Else
                    e.Graphics.DrawLine(pen, 28, e.Item.Height \ 2, e.Item.Width - 2, e.Item.Height \ 2)
                End If
            End Using
        End Sub

        Protected Overrides Sub OnRenderToolStripBorder(ByVal e As ToolStripRenderEventArgs)
            If TypeOf e.ToolStrip Is ToolStripDropDown Then
                Using pen As New Pen(Theme.FrameColor)
                    e.Graphics.DrawRectangle(pen, 0, 0, e.AffectedBounds.Width - 1, e.AffectedBounds.Height - 1)
                End Using
            End If
        End Sub

        Private Shared Sub DrawHighlight(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal fill As Color, ByVal border As Color)
            Using brush As New SolidBrush(fill), pen As New Pen(border)
                g.FillRectangle(brush, bounds)
                g.DrawRectangle(pen, bounds)
            End Using
        End Sub
    End Class
End Namespace
