' Shows a fixed 16 by 16 icon chosen from a Selection value. While the mouse hovers over it, a
' tooltip form displays the control's Text. All InfoIcon instances on a thread share one
' ToolTipForm, which is created on first hover and hidden on mouse leave.
Imports Shell
Imports My.Resources

Namespace App.Controls
Public Class InfoIcon
    Inherits Control
    Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.SupportsTransparentBackColor, True)
        BackColor = Color.Transparent
        Size = New Size(16, 16)
    End Sub
    Public Overrides Property Text As String
        Get
            Return MyBase.Text
        End Get
        Set(value As String)
            MyBase.Text = value
        End Set
    End Property
    Public Function GetIconKind() As Selection
        Return _img
    End Function
    Public Sub SetIconKind(value As Selection)
        ' Returning early on an unchanged value avoids reloading the image and repainting.
        If _img = value Then Exit Sub
        _img = value
        _imgi = GetKindImage(_img)
        Invalidate()
    End Sub
    Dim _img As Selection = Selection.None
    ''' <summary>
    ''' Field initialisers run in declaration order, so _img is already None here and the icon
    ''' starts with the None image.
    ''' </summary>
    Dim _imgi As Image = GetKindImage(_img)
    Public Overrides Function GetPreferredSize(proposedSize As Size) As Size
        Return New Size(16, 16)
    End Function
    ''' <summary>
    ''' None and Multiple both map to the information image; any other value yields Nothing, which
    ''' OnPaint skips.
    ''' </summary>
    Shared Function GetKindImage(img As Selection) As Image
        Select Case img
            Case Selection.None
                Return ImageResources.Information
            Case Selection.Single
                Return ImageResources.Question
            Case Selection.Multiple
                Return ImageResources.Information
            Case Selection.All
                Return ImageResources.Warning
            Case Else
                Return Nothing
        End Select
    End Function
    ''' <summary>
    ''' ThreadStatic gives each UI thread its own lazily created tooltip form, since a form must be
    ''' used on the thread that created it.
    ''' </summary>
    <ThreadStatic>
    Shared ctp As ToolTipForm
    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        If _imgi IsNot Nothing Then
            e.Graphics.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            GraphicsHelper.DrawControlImage(e.Graphics, Me, _imgi)
        End If
        MyBase.OnPaint(e)
    End Sub
    Protected Overrides Sub OnMouseHover(e As EventArgs)
        If ctp Is Nothing Then ctp = New ToolTipForm
        ' The body is refreshed on every hover because the form is shared among icons with
        ' different Text.
        ctp.GetContent().Body = Text
        ctp.ShowNear(Me)
        MyBase.OnMouseHover(e)
    End Sub
    Protected Overrides Sub OnMouseLeave(e As EventArgs)
        If ctp IsNot Nothing Then ctp.Hide()
        MyBase.OnMouseLeave(e)
    End Sub
End Class
End Namespace
