''' <summary>
''' A topmost tool popup that hides instead of closing and keeps itself on screen.
''' </summary>
Public Class PopupForm
    Inherits c.c.ah

    Protected Window As c.WindowInfo

    Public Property TargetWindow() As c.WindowInfo
        Get
            Return Window
        End Get
        Set(ByVal value As c.WindowInfo)
            Window = value
        End Set
    End Property

    Public Sub New()
        Me.ShowInTaskbar = False
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.None
        Me.StartPosition = FormStartPosition.Manual
        ' Starts with zero size and manual placement; Reposition sets the position each time it is
        ' shown.
        Me.Size = Size.Empty

        MyBase.a(c.c.ah.a.ToolWindow)

        Me.TopMost = True
    End Sub

    Protected Overrides ReadOnly Property a() As Boolean
        Get
            Return True
        End Get
    End Property

    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)

        Dim win As New c.WindowInfo(Handle)
        win.d(False)
        win.b(True)
    End Sub
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Visible Then
            ' Runs before the base handler, so the form is already clamped when VisibleChanged is
            ' raised.
            Reposition(False)
        End If

        MyBase.OnVisibleChanged(e)
    End Sub

    ''' <summary>
    ''' Clamps to the monitor's working area, or to the whole virtual screen when virtualScreen is
    ''' True.
    ''' </summary>
    Public Sub Reposition(Optional ByVal virtualScreen As Boolean = False)
        Dim win As New c.WindowInfo(Me)

        Dim rect As Rectangle = c.a.b.af.a(win.a())
        Dim screen As Rectangle
        If virtualScreen Then
            screen = c.ScreenRegion.a().a()
        Else
            screen = win.a(c.a.a.RegionKind.WorkingArea).a()
        End If

        ' Right and bottom are fixed before left and top, so an oversized popup keeps its top-left
        ' visible; e.g. area 0–1920, width 2000: X becomes -80, then 0.
        If rect.Right > screen.Right Then rect.X = screen.Right - rect.Width
        If rect.X < screen.X Then rect.X = screen.X
        If rect.Bottom > screen.Bottom Then rect.Y = screen.Bottom - rect.Height
        If rect.Y < screen.Y Then rect.Y = screen.Y

        ' Moves only when the rectangle changed.
        If win.a().a() <> rect Then
            win.a(c.a.b.af.b(rect))
        End If
    End Sub

    Protected Overrides Sub OnClosing(ByVal e As System.ComponentModel.CancelEventArgs)
        MyBase.OnClosing(e)

        ' Cancelling keeps the form and its handle for the next Show.
        e.Cancel = True
        Hide()

        If Window IsNot Nothing Then
            Window.k()
        End If
    End Sub

    Protected Overrides Sub b()
        MyBase.b()
        If MyBase.a IsNot Nothing Then
            AddHandler MyBase.a.Deactivate, AddressOf Owner_Deactivate
        End If
    End Sub
    ''' <summary>
    ''' Hides the popup whenever MyBase.a raises Deactivate.
    ''' </summary>
    Private Sub Owner_Deactivate(ByVal sender As Object, ByVal e As EventArgs)
        If Window IsNot Nothing Then
            Window.k()
        End If

        Hide()
    End Sub
End Class
