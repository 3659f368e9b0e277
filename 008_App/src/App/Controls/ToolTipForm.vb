' Implements a tooltip form that lays out an optional bold heading, image, body and footer from a
' ToolTipContent. It paints them over a rounded gradient background and appears near the mouse
' without taking focus or mouse input. UpdateLayout measures each part into a RectangleF field and
' sizes the form, and OnPaint draws from those fields. Layout must therefore rerun whenever the
' content or width changes, which SetMaxWidth and the property-change handler do. ShowNear places
' the form using its current size.
Imports System.Drawing.Drawing2D
Imports Shell
Imports Shell.a
Imports Shell.a.a

Namespace App.Controls
Partial Public NotInheritable Class ToolTipForm

#Region "Declarations"

    'SuperTip
    Private _SuperTip As ToolTipContent
    Private _fixedWidth As Integer
    Private _customForeColor As Color

    'consts
    Private Const shadowSize As Integer = 5
    Private Const oneThirdSize As Integer = 6
    Private Const maxImageWidth As Integer = 200

    'RectangleFs
    Private _heading As RectangleF
    Private _image As RectangleF
    Private _body As RectangleF
    Private _footer As RectangleF

#End Region

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)

        If value Then
            ' Showing goes through ShowWindow with ProcessPriority.SW_SHOWNOACTIVATE so the
            ' tooltip appears without stealing activation; hiding takes the normal path.
            NativeMethods.ShowWindow(Me.Handle, ProcessPriority.SW_SHOWNOACTIVATE)
        Else
            MyBase.SetVisibleCore(value)
        End If

    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base result is overwritten for two messages: HTTRANSPARENT makes hit tests fall
        ' through to the window underneath, and MA_NOACTIVATE stops a click from activating the
        ' form.
        MyBase.WndProc(m)
        Const WM_NCHITTEST As Integer = &H84
        Const WM_MOUSEACTIVATE As Integer = &H21
        Const HTTRANSPARENT As Integer = (-1)
        Const MA_NOACTIVATE As Integer = 3
        Select Case m.Msg
            Case WM_NCHITTEST
                m.Result = New IntPtr(HTTRANSPARENT)
            Case WM_MOUSEACTIVATE
                m.Result = New IntPtr(MA_NOACTIVATE)
        End Select
    End Sub

#Region " SuperTip "

    Public Function GetMaxWidth() As Integer
        Return _fixedWidth
    End Function

    Public Sub SetMaxWidth(ByVal value As Integer)
        _fixedWidth = value
        UpdateLayout()
    End Sub

    Public Function GetContent() As ToolTipContent
        Return _SuperTip
    End Function

#End Region

    Private Sub SuperTip_PropertyChanged(sender As Object, e As System.ComponentModel.PropertyChangedEventArgs)
        UpdateLayout()
        Me.Invalidate()
    End Sub

#Region "Backgrounds"

    Public Function GetBorderColor() As Color
        Return _customForeColor
    End Function

    Public Sub SetBorderColor(ByVal value As Color)
        _customForeColor = value
        Me.Invalidate()
    End Sub

    Public Overrides Property BackColor As Color
        Get
            Return MyBase.BackColor
        End Get
        Set(value As Color)
            MyBase.BackColor = value
            ' White, with brightness 1.0, gets black text, while (60, 60, 60), with brightness
            ' about 0.24, gets light gray.
            If value.GetBrightness() > 0.5 Then
                MyBase.ForeColor = Color.Black
            Else
                MyBase.ForeColor = Color.FromArgb(220, 220, 220)
            End If
        End Set
    End Property

#End Region

#Region " Methods "

#Region " OnPaint "

    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
        Dim textBrush As Brush
        Dim G As Graphics = e.Graphics

        Using rectPath As GraphicsPath = GraphicsHelper.CreateRoundRectangle(Me.ClientRectangle, shadowSize)
            Try
                Dim BrushBackColor As Brush
                'Draw on those back colors with gradiant
                If Me.BackColor.GetBrightness > 0.5 Then
                    BrushBackColor = New LinearGradientBrush(Me.ClientRectangle, Color.White, Me.BackColor, LinearGradientMode.Vertical)
                Else
                    BrushBackColor = New LinearGradientBrush(Me.ClientRectangle, Me.BackColor, Color.FromArgb(60, 60, 60), LinearGradientMode.Vertical)
                End If
                e.Graphics.FillPath(BrushBackColor, rectPath)
                BrushBackColor.Dispose()
                Exit Try
            Catch
            End Try
        End Using

        ' Draw outline
        Dim rect As Rectangle = Me.ClientRectangle

        ' Shrinking by 1 px keeps the pen's right and bottom edges inside the client area instead
        ' of being cut off.
        rect.Width = rect.Width - 1
        rect.Height = rect.Height - 1

        Using outlinePath As GraphicsPath = GraphicsHelper.CreateRoundRectangle(rect, shadowSize)
            Using outlinePen As New Pen(_customForeColor)
                e.Graphics.DrawPath(outlinePen, outlinePath)
            End Using
        End Using

        ' Initialize the text brush
        textBrush = New SolidBrush(Me.ForeColor)

        ' Draw heading
        If Not String.IsNullOrEmpty(_SuperTip.Heading) Then
            Using headingFont As New Font(Me.Font, System.Drawing.FontStyle.Bold)
                G.DrawString(_SuperTip.Heading, headingFont, textBrush, _heading)
            End Using
        End If

        ' Draw image
        If Not _SuperTip.Image Is Nothing Then
            G.DrawImage(_SuperTip.Image, _image)
        End If

        ' Draw body
        If Not String.IsNullOrEmpty(_SuperTip.Body) Then
            G.DrawString(_SuperTip.Body, Font, textBrush, _body)
        End If

        ' Draw footer
        If Not String.IsNullOrEmpty(_SuperTip.Footer) Then
            Using separatorPen As New Pen(Me.BackColor)
                G.DrawLine(separatorPen, _footer.X, _footer.Y - oneThirdSize, _footer.Right, _footer.Y - oneThirdSize)
            End Using
            Using highlightPen As New Pen(Color.White)
                G.DrawLine(highlightPen, _footer.X, (_footer.Y - oneThirdSize) - 1, _footer.Right, (_footer.Y - oneThirdSize) - 1)
            End Using
            G.DrawString(_SuperTip.Footer, Font, textBrush, _footer)
        End If

        textBrush.Dispose()
        MyBase.OnPaint(e)
    End Sub

#End Region

#Region "Update Layout"

    Private Sub UpdateLayout()
        Dim g As Graphics = Me.CreateGraphics()

        ' Heading
        If String.IsNullOrEmpty(_SuperTip.Heading) Then
            _heading.Size = System.Drawing.Size.Empty
        Else
            Using headingFont As New Font(Me.Font, FontStyle.Bold)
                _heading.Size = g.MeasureString(_SuperTip.Heading, headingFont, _fixedWidth - 12)
            End Using
        End If

        ' Image
        _image.Y = _heading.Bottom + 12
        _body.Y = _image.Y
        If _SuperTip.Image Is Nothing Then
            _image.Size = System.Drawing.Size.Empty
            _body.X = 12
        Else
            _image.Size = GraphicsHelper.ScaleSize(_SuperTip.Image.Size, maxImageWidth)
            _body.X = _image.Right + 12
        End If

        ' Body
        If String.IsNullOrEmpty(_SuperTip.Body) Then
            _body.Size = System.Drawing.Size.Empty
        Else
            ' The body's width limit subtracts its own left edge, so with _fixedWidth 300 and no
            ' image (X 12) the text wraps at 264 px.
            _body.Size = g.MeasureString(_SuperTip.Body, Me.Font, CInt(_fixedWidth - 24 - _body.X))
        End If

        ' Footer
        _footer.Y = Math.Max(_image.Bottom, _body.Bottom)
        If String.IsNullOrEmpty(_SuperTip.Footer) Then
            _footer.Height = 0
            _footer.Width = ArrayMath.Max(New Single() {_heading.Right, _body.Right}) - _footer.X
        Else
            _footer.Y += 24
            _footer.Size = g.MeasureString(_SuperTip.Footer, Me.Font, _fixedWidth - 12)
            _footer.Width = ArrayMath.Max(New Single() {_heading.Right, _body.Right, _footer.Right}) - _footer.X
        End If
        g.Dispose()

        ' The form is 12 px wider than the widest part and 12 px taller than the footer, so a 15
        ' px footer at 91 gives height 118.
        Me.Size = New Size(CInt(ArrayMath.Max(New Single() {_heading.Right, _body.Right, _footer.Right}) + 12), CInt(_footer.Bottom + 12))
    End Sub

#End Region

#Region " Show "

    Public Sub ShowNear(ByVal target As System.Windows.Forms.Control)
        'get the right location
        'get the screen under the cursor
        Dim currentScreen As Screen = Screen.FromPoint(System.Windows.Forms.Cursor.Position)

        ' Width and Height are the size UpdateLayout last set, so the content must be laid out
        ' before this call.
        Dim pos As Point = MousePosition

        pos.X -= 16

        ' Make sure the form is fully contained in the screen
        If pos.X + Width > currentScreen.WorkingArea.Right Then

            ' On overflow the form is pushed left to end at the working area's right edge, but
            ' never past its left edge.
            pos.X = Math.Max(currentScreen.WorkingArea.X, currentScreen.WorkingArea.Right - Width)
        End If

        ' The form flips above the cursor with an 8 px gap only if the bottom would overflow and
        ' there is room above. With the bottom at 1040, cursor Y 1000 and height 118, Y becomes
        ' 874; otherwise the form sits 16 px below the cursor.
        If pos.Y + Height > currentScreen.WorkingArea.Bottom AndAlso pos.Y - Height > currentScreen.WorkingArea.Y Then
            pos.Y -= Height + 8
        Else
            pos.Y += 16
        End If

        Me.Location = pos

        ' Show tool tip
        Me.Show()
    End Sub

#End Region

#End Region

End Class
End Namespace
