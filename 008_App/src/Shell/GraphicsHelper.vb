Imports System.Drawing.Drawing2D

Namespace Shell
    Public NotInheritable Class GraphicsHelper
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The outline of the rectangle with its corners rounded by radius.
        ''' </summary>
        Public Shared Function CreateRoundRectangle(ByVal rect As Rectangle, ByVal radius As Integer) As GraphicsPath
            Dim path As New GraphicsPath()
            Dim d As Integer = radius * 2
            If d <= 0 OrElse d > rect.Width OrElse d > rect.Height Then
                path.AddRectangle(rect)
                Return path
            End If
            path.AddArc(rect.X, rect.Y, d, d, 180, 90)
            path.AddArc(rect.Right - d, rect.Y, d, d, 270, 90)
            path.AddArc(rect.Right - d, rect.Bottom - d, d, d, 0, 90)
            path.AddArc(rect.X, rect.Bottom - d, d, d, 90, 90)
            path.CloseFigure()
            Return path
        End Function

        ''' <summary>
        ''' The size shrunk to maxWidth wide, keeping its proportions; a narrower size stays.
        ''' </summary>
        Public Shared Function ScaleSize(ByVal size As Size, ByVal maxWidth As Integer) As Size
            If size.Width <= maxWidth Then Return size
            Return New Size(maxWidth, CInt(size.Height * maxWidth / size.Width))
        End Function

        ''' <summary>
        ''' Draws the image over the control's client area.
        ''' </summary>
        Public Shared Sub DrawControlImage(ByVal g As Graphics, ByVal control As Control, ByVal image As Image)
            g.DrawImage(image, control.ClientRectangle)
        End Sub
    End Class
End Namespace
