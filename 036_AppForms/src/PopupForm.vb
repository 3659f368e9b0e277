''' <summary>
''' A topmost tool popup that hides instead of closing (an application exit or Windows shutdown
''' closes it) and keeps itself on screen.
''' </summary>
Public Class PopupForm
    Inherits PopupFormBase

    ''' <summary>
    ''' The window that gets activated when the popup hides, either on a cancelled close or when the
    ''' owner deactivates; read and written through TargetWindow.
    ''' </summary>
    Protected Window As WindowInfo

    Public Property TargetWindow() As WindowInfo
        Get
            Return Window
        End Get
        Set(ByVal value As WindowInfo)
            Window = value
        End Set
    End Property

    ''' <summary>
    ''' Manual start position with an empty size leaves placement to Reposition. The tool-window
    ''' style and TopMost keep the popup above other windows and out of the taskbar.
    ''' </summary>
    Public Sub New()
        Me.ShowInTaskbar = False
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.None
        Me.StartPosition = FormStartPosition.Manual
        Me.Size = Size.Empty

        MyBase.SetWindowStyle(PopupFormBase.WindowStyle.ToolWindow)

        Me.TopMost = True
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The extended styles need a handle, so they are applied here and applied again whenever the
    ''' handle is recreated. Clearing WS_EX_APPWINDOW and setting WS_EX_TOOLWINDOW keeps the popup
    ''' out of the taskbar and Alt+Tab.
    ''' </summary>
    Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
        MyBase.OnHandleCreated(e)

        Dim win As New WindowInfo(Handle)
        win.SetExStyle(WindowExStyle.WS_EX_APPWINDOW, False)
        win.SetExStyle(WindowExStyle.WS_EX_TOOLWINDOW, True)
    End Sub
    Protected Overrides Sub OnVisibleChanged(ByVal e As EventArgs)
        If Visible Then
            ' Clamping runs before the base raises VisibleChanged, so handlers already see the
            ' on-screen position.
            Reposition(False)
        End If

        MyBase.OnVisibleChanged(e)
    End Sub

    Public Sub Reposition(Optional ByVal virtualScreen As Boolean = False)
        Dim win As New WindowInfo(Me)

        Dim rect As Rectangle = win.GetBounds().ToRectangle()
        Dim screen As Rectangle
        If virtualScreen Then
            screen = Display.Instance.Bounds
        Else
            screen = ScreenRegion.FromWindow(win.Handle, MonitorDefault.DefaultToNearest).WorkingArea
        End If

        ' Right and bottom are clamped before left and top, so a popup larger than the area is
        ' pinned to its left or top edge. Example: area 0 to 1920, X 1800 and width 300 gives X
        ' 1620; width 2000 gives -80, then 0.
        If rect.Right > screen.Right Then rect.X = screen.Right - rect.Width
        If rect.X < screen.X Then rect.X = screen.X
        If rect.Bottom > screen.Bottom Then rect.Y = screen.Bottom - rect.Height
        If rect.Y < screen.Y Then rect.Y = screen.Y

        If win.GetBounds().ToRectangle() <> rect Then
            win.SetBounds(NativeRect.FromRectangle(rect))
        End If
    End Sub

    Protected Overrides Sub OnFormClosing(ByVal e As FormClosingEventArgs)
        MyBase.OnFormClosing(e)
        ' Any close other than application exit or shutdown is cancelled and turned into a hide,
        ' so the same instance can be shown again.
        If e.CloseReason = CloseReason.ApplicationExitCall OrElse e.CloseReason = CloseReason.WindowsShutDown Then Return

        e.Cancel = True
        Hide()

        If Window IsNot Nothing Then
            Window.Activate()
        End If
    End Sub

    Protected Overrides Sub OnOwnerAssigned()
        MyBase.OnOwnerAssigned()
        If MyBase.Owner IsNot Nothing Then
            AddHandler MyBase.Owner.Deactivate, AddressOf Owner_Deactivate
        End If
    End Sub
    ''' <summary>
    ''' Hides the popup whenever MyBase.Owner raises Deactivate.
    ''' </summary>
    Private Sub Owner_Deactivate(ByVal sender As Object, ByVal e As EventArgs)
        If Window IsNot Nothing Then
            Window.Activate()
        End If

        Hide()
    End Sub
End Class
