Imports Shell.a
Imports Shell.a.b

Namespace Shell
    ''' <summary>
    ''' A window of any process, by its handle: its owner process, texts, icon and visibility.
    ''' </summary>
    Public Class IconLoader
        Private Const WM_GETICON As UInteger = &H7F
        Private Const GA_ROOT As Integer = 2
        Private ReadOnly hWnd As IntPtr
        Private highlighted As Boolean

        Public Sub New(ByVal handle As IntPtr)
            hWnd = handle
        End Sub

        Public Sub New(ByVal form As Form)
            Me.New(form.Handle)
        End Sub

        ''' <summary>
        ''' The window at a screen point; its Handle is zero where there is none.
        ''' </summary>
        Public Shared Function FromPoint(ByVal point As Point) As IconLoader
            Return New IconLoader(NativeMethods.WindowFromPoint(PointConverter.ToNative(point)))
        End Function

        Public ReadOnly Property Handle As IntPtr
            Get
                Return hWnd
            End Get
        End Property

        Public ReadOnly Property ProcessId As Integer
            Get
                Dim id As Integer
                NativeMethods.GetWindowThreadProcessId(hWnd, id)
                Return id
            End Get
        End Property

        ''' <summary>
        ''' The top-level window that holds this one, or Nothing for no window.
        ''' </summary>
        Public ReadOnly Property TopLevelWindow As IconLoader
            Get
                Dim root As IntPtr = NativeMethods.GetAncestor(hWnd, GA_ROOT)
                If root = IntPtr.Zero Then Return Nothing
                Return New IconLoader(root)
            End Get
        End Property

        ''' <summary>
        ''' Whether the window shows on screen; ChildWindowList's OnlyVisible filter.
        ''' </summary>
        Public ReadOnly Property IsTopLevel As Boolean
            Get
                Return NativeMethods.IsWindowVisible(hWnd)
            End Get
        End Property

        ''' <summary>
        ''' Whether the window takes input; ChildWindowList's OnlyEnabled filter.
        ''' </summary>
        Public ReadOnly Property CanFocus As Boolean
            Get
                Return NativeMethods.IsWindowEnabled(hWnd)
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Dim buffer As String = New String(ChrW(0), 512)
                Dim length As Integer = NativeMethods.GetWindowText(hWnd, buffer, buffer.Length)
                Return buffer.Substring(0, length)
            End Get
        End Property

        ''' <summary>
        ''' The window's class name.
        ''' </summary>
        Public ReadOnly Property Name As String
            Get
                Dim buffer As String = New String(ChrW(0), 256)
                Dim length As Integer = NativeMethods.GetClassName(hWnd, buffer, buffer.Length)
                Return buffer.Substring(0, length)
            End Get
        End Property

        ''' <summary>
        ''' The icon the window shows, large or small; Nothing when it has none.
        ''' </summary>
        Public Function GetIcon(ByVal large As Boolean) As Icon
            Dim icon As IntPtr = NativeMethods.SendMessage(hWnd, WM_GETICON, New IntPtr(If(large, 1, 2)), IntPtr.Zero)
            If icon = IntPtr.Zero Then Return Nothing
            Return System.Drawing.Icon.FromHandle(icon)
        End Function

        ''' <summary>
        ''' Draws a reversible frame round the window; RemoveHighlight draws it again to erase it.
        ''' </summary>
        Public Sub Highlight()
            If highlighted Then Return
            DrawFrame()
            highlighted = True
        End Sub

        Public Sub RemoveHighlight()
            If Not highlighted Then Return
            DrawFrame()
            highlighted = False
        End Sub

        Private Sub DrawFrame()
            Dim rect As MenuItem
            NativeMethods.GetWindowRect(hWnd, rect)
            ControlPaint.DrawReversibleFrame(rect.ToRectangle(), Color.Black, FrameStyle.Thick)
        End Sub

        Public Sub HideWindow()
            NativeMethods.ShowWindow(hWnd, ProcessPriority.SW_HIDE)
        End Sub

        Public Sub RestoreWindow()
            NativeMethods.ShowWindow(hWnd, ProcessPriority.SW_SHOW)
        End Sub

        Public Function PostMessage(ByVal msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
            Return NativeMethods.PostMessage(hWnd, msg, wParam, lParam)
        End Function
    End Class
End Namespace
