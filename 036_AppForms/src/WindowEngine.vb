Imports System.Runtime.CompilerServices
Imports System.Runtime.InteropServices

' The messages, styles, codes and helpers of user32 that the window engine (ShellWindow) uses.

Friend Enum WindowMessage As Integer
    WM_ACTIVATE = &H6
    WM_ENABLE = &HA
    WM_SETTEXT = &HC
    WM_CLOSE = &H10
    WM_SETTINGCHANGE = &H1A
    WM_WINDOWPOSCHANGING = &H46
    WM_WINDOWPOSCHANGED = &H47
    WM_STYLECHANGING = &H7C
    WM_STYLECHANGED = &H7D
    WM_DISPLAYCHANGE = &H7E
    WM_SETICON = &H80
    WM_NCDESTROY = &H82
    WM_NCCALCSIZE = &H83
    WM_NCHITTEST = &H84
    WM_NCPAINT = &H85
    WM_NCACTIVATE = &H86
    WM_NCMOUSEMOVE = &HA0
    WM_NCLBUTTONDOWN = &HA1
    WM_NCLBUTTONDBLCLK = &HA3
    WM_NCRBUTTONDOWN = &HA4
    WM_NCRBUTTONUP = &HA5
    WM_SYSCOMMAND = &H112
    WM_INITMENUPOPUP = &H117
    WM_LBUTTONUP = &H202
    WM_RBUTTONUP = &H205
    WM_ENTERSIZEMOVE = &H231
    WM_EXITSIZEMOVE = &H232
    WM_NCMOUSELEAVE = &H2A2
    WM_HOTKEY = &H312
    WM_THEMECHANGED = &H31A
    WM_USER = &H400
End Enum

''' <summary>
''' The SPI_ action a WM_SETTINGCHANGE names in its wParam.
''' </summary>
Friend Enum NotifyCode As Integer
    SPI_SETBORDER = &H6
    SPI_SETDESKWALLPAPER = &H14
    SPI_SETNONCLIENTMETRICS = &H2A
    SPI_SETICONMETRICS = &H2E
End Enum

''' <summary>
''' What a shell notification (the registered "SHELLHOOK" message) tells in its wParam.
''' </summary>
Friend Enum ShellEvent As Integer
    HSHELL_WINDOWCREATED = 1
    HSHELL_WINDOWDESTROYED = 2
End Enum

Friend Enum SystemMetric As Integer
    SM_CXSIZE = 30
    SM_CYSIZE = 31
    SM_CXSMSIZE = 52
    SM_CYSMSIZE = 53
End Enum

<Flags()>
Friend Enum WindowFrameStyle As Integer
    WS_MAXIMIZEBOX = &H10000
    WS_MINIMIZEBOX = &H20000
    WS_THICKFRAME = &H40000
    WS_SYSMENU = &H80000
    WS_CAPTION = &HC00000
End Enum

<Flags()>
Friend Enum WindowExStyle As Integer
    WS_EX_TOPMOST = &H8
    WS_EX_TRANSPARENT = &H20
    WS_EX_TOOLWINDOW = &H80
    WS_EX_CONTEXTHELP = &H400
    WS_EX_APPWINDOW = &H40000
    WS_EX_LAYERED = &H80000
End Enum

Friend Enum HitTestResult As Integer
    HTNOWHERE = 0
    HTCAPTION = 2
    HTCLOSE = 20
End Enum

Friend Enum ActivateState As Integer
    WA_INACTIVE = 0
    WA_ACTIVE = 1
    WA_CLICKACTIVE = 2
End Enum

''' <summary>
''' Which style a WM_STYLECHANGING or WM_STYLECHANGED is about (its wParam).
''' </summary>
Friend Enum CommandId As Integer
    GWL_EXSTYLE = -20
    GWL_STYLE = -16
End Enum

''' <summary>
''' STYLESTRUCT: the style before and after the change.
''' </summary>
<StructLayout(LayoutKind.Sequential)>
Friend Structure NativePoint
    Public OldStyle As Integer
    Public NewStyle As Integer
End Structure

''' <summary>
''' What a shell window asks its host window to do through the registered manager message.
''' </summary>
Friend Enum ManagerCommand As Integer
    Register = 1
    Unregister = 2
End Enum

Friend Enum CloseMode
    UserRequest
    Shutdown
    Destroyed
    NotifyOnly
    RemoveOnly
    All
End Enum

''' <summary>
''' Metrics recomputes the title button sizes and the edge offset; Position only places them.
''' </summary>
Friend Enum LayoutLevel
    Metrics
    Position
End Enum

''' <summary>
''' The "ButtonSkin" setting (SkinSelector): Classic forces the built-in images, Flat picks their
''' flat style.
''' </summary>
<Flags()>
Friend Enum ButtonSkin
    Auto = 0
    Classic = 1
    Flat = 2
End Enum

Friend Enum CaptureMode
    Window
    ClientArea
    ApplicationWindows
End Enum

Friend Enum CaptureWindowMode
    Screen
    Print
End Enum

Friend Enum SnapshotSaving
    Clipboard
    File
End Enum

Friend Enum ResizeItem
    Size
    Restore
End Enum

Friend Delegate Sub WindowChangedEventHandler(ByVal e As WindowChangedEventArgs)
Friend Delegate Sub WindowCallback(ByVal window As WindowInfo)
Friend Delegate Sub ShellItemCallback(Of T)(ByVal item As T)
Friend Delegate Sub ItemsChangedEventHandler()
Friend Delegate Sub VisibilityChangedEventHandler(ByVal visible As Boolean)
Friend Delegate Sub SelectionChangedEventHandler()
Friend Delegate Sub MenuOpenedEventHandler()
Friend Delegate Sub MenuRequestedEventHandler()
Friend Delegate Sub HoverStartedEventHandler()
Friend Delegate Sub HoverEndedEventHandler()
Friend Delegate Sub ButtonPressedEventHandler()
Friend Delegate Sub ButtonReleasedEventHandler()
Friend Delegate Sub IconChangedEventHandler()
Friend Delegate Sub TooltipRequestedEventHandler()
Friend Delegate Sub ThemeChangedEventHandler()
Friend Delegate Sub ScrollRequestedEventHandler()
Friend Delegate Sub DisplayChangedEventHandler()
Friend Delegate Sub DragStartedEventHandler()
Friend Delegate Sub DragEndedEventHandler()
Friend Delegate Sub ItemDroppedEventHandler()
Friend Delegate Sub ItemMovedEventHandler()
Friend Delegate Sub ForegroundLostEventHandler()
Friend Delegate Sub SizeChangedEventHandler()
Friend Delegate Sub ContextMenuPreparedEventHandler(ByVal result As IntPtr)
Friend Delegate Sub MouseMovedEventHandler(ByVal hitTest As HitTestResult, ByVal position As Point)
Friend Delegate Sub KeyPressedEventHandler(ByVal command As CommandId, ByRef style As NativePoint, ByRef changed As Boolean)
Friend Delegate Sub LayoutChangedEventHandler()
Friend Delegate Sub TextReceivedEventHandler(ByVal text As String)
Friend Delegate Sub RefreshedEventHandler()
Friend Delegate Sub WindowMessageHandler(ByRef m As Message)

Friend NotInheritable Class WindowChangedEventArgs
    Inherits EventArgs

    Public ReadOnly Window As WindowInfo
    ''' <summary>
    ''' True when the window joined the hidden windows, False when it left them.
    ''' </summary>
    Public ReadOnly Added As Boolean

    Public Sub New(ByVal window As WindowInfo, ByVal added As Boolean)
        Me.Window = window
        Me.Added = added
    End Sub
End Class

''' <summary>
''' The shell windows the manager runs, one per managed window.
''' </summary>
Friend NotInheritable Class ShellWindowList
    Inherits List(Of ShellWindow)

    Public Function FindByWindow(ByVal window As WindowInfo) As ShellWindow
        Return GetWindow(window.Handle)
    End Function

    Public Function GetWindow(ByVal handle As IntPtr) As ShellWindow
        For Each shell As ShellWindow In Me
            If shell.GetTargetWindow.Handle = handle Then Return shell
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' A new list of the shells of another list, less the ones skipped by their index.
    ''' </summary>
    Public NotInheritable Class Builder
        Private ReadOnly _source As ShellWindowList
        Private ReadOnly _skipped As New HashSet(Of Integer)

        Public Sub New(ByVal source As ShellWindowList)
            _source = source
        End Sub

        Public Sub Skip(ByVal index As Integer)
            _skipped.Add(index)
        End Sub

        Public Function Build() As ShellWindowList
            Dim list As New ShellWindowList()
            For index As Integer = 0 To _source.Count - 1
                If Not _skipped.Contains(index) Then list.Add(_source(index))
            Next
            Return list
        End Function
    End Class
End Class

''' <summary>
''' The images of the title buttons in their states (normal, hot, pressed, inactive, ...), cut
''' from one strip of frames or drawn in a built-in style.
''' </summary>
Friend NotInheritable Class ButtonImageSet
    Implements ICloneable, IDisposable

    Public Enum IconStyle
        Classic
        Flat
    End Enum

    Private ReadOnly _frames As List(Of Bitmap)

    Private Sub New(ByVal frames As List(Of Bitmap))
        _frames = frames
    End Sub

    ''' <summary>
    ''' strip holds count frames one under the other; states names the frame of each state in
    ''' their order.
    ''' </summary>
    Public Sub New(ByVal strip As Bitmap, ByVal count As Integer, ByVal ParamArray states As Integer())
        _frames = New List(Of Bitmap)
        Dim height As Integer = strip.Height \ count
        For Each index As Integer In states
            _frames.Add(strip.Clone(New Rectangle(0, index * height, strip.Width, height), strip.PixelFormat))
        Next
    End Sub

    Public Shared Function FromStyle(ByVal style As IconStyle) As ButtonImageSet
        Dim frames As New List(Of Bitmap)
        For Each state As ButtonState In New ButtonState() {ButtonState.Normal, ButtonState.Normal, ButtonState.Pushed, ButtonState.Inactive}
            Dim frame As New Bitmap(16, 16)
            Using g As Graphics = Graphics.FromImage(frame)
                ControlPaint.DrawButton(g, New Rectangle(0, 0, 16, 16), state Or If(style = IconStyle.Flat, ButtonState.Flat, ButtonState.Normal))
            End Using
            frames.Add(frame)
        Next
        Return New ButtonImageSet(frames)
    End Function

    Public Sub SetSize(ByVal size As Size)
        For index As Integer = 0 To _frames.Count - 1
            Dim old As Bitmap = _frames(index)
            _frames(index) = New Bitmap(old, size)
            old.Dispose()
        Next
    End Sub

    ''' <summary>
    ''' The frame of a state: 0 normal, 1 hot, 2 pressed, 3 inactive.
    ''' </summary>
    Public Sub Draw(ByVal g As Graphics, ByVal bounds As Rectangle, ByVal state As Integer)
        g.DrawImage(_frames(Math.Min(state, _frames.Count - 1)), bounds)
    End Sub

    Public Function Clone() As Object Implements ICloneable.Clone
        Return New ButtonImageSet(_frames.Select(Function(frame) DirectCast(frame.Clone(), Bitmap)).ToList())
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each frame As Bitmap In _frames
            frame.Dispose()
        Next
    End Sub
End Class

''' <summary>
''' The tips of the title buttons and of the screen icons.
''' </summary>
Friend NotInheritable Class PopupController
    Inherits ToolTip

    Private _shown As IWin32Window

    ''' <summary>
    ''' Shows the text beside the cursor, over the window under it.
    ''' </summary>
    Public Sub ShowTip(ByVal text As String)
        Dim window As Form = Form.ActiveForm
        If window Is Nothing OrElse String.IsNullOrEmpty(text) Then Return
        _shown = window
        Show(text, window, window.PointToClient(Control.MousePosition + New Size(16, 16)))
    End Sub

    Public Sub Hide()
        If _shown IsNot Nothing Then MyBase.Hide(_shown)
        _shown = Nothing
    End Sub

    Public Sub Close()
        Hide()
        Dispose()
    End Sub
End Class

''' <summary>
''' Belongs to the thread that made it, the thread of a message loop: calls Invoked on it run
''' there, and Shutdown ends that loop. Its window is a hidden top-level one, which the system's
''' broadcasts reach; MessageReceived hands on each message of it.
''' </summary>
Friend NotInheritable Class UiDispatcher
    Inherits Control

    Public Event MessageReceived As WindowMessageHandler

    Public Sub New()
        Visible = False
        SetTopLevel(True)
        If Not IsHandleCreated Then CreateHandle()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        RaiseEvent MessageReceived(m)
        MyBase.WndProc(m)
    End Sub

    Public Sub Shutdown()
        BeginInvoke(New MethodInvoker(AddressOf Application.ExitThread))
    End Sub
End Class

''' <summary>
''' The engine's global hot keys (user32 RegisterHotKey): each one calls its callback with the
''' foreground window when it is pressed.
''' </summary>
Friend NotInheritable Class ShellSubscriber
    Inherits Control

    Private ReadOnly _callbacks As New List(Of WindowCallback)
    Private ReadOnly _keys As New List(Of ShellItem)

    Public Sub Start()
        If Not IsHandleCreated Then
            Visible = False
            CreateHandle()
        End If
        For index As Integer = 0 To _keys.Count - 1
            Register(index)
        Next
    End Sub

    Public Sub [Stop]()
        If Not IsHandleCreated Then Return
        For index As Integer = 0 To _keys.Count - 1
            NativeMethods.UnregisterHotKey(Handle, index + 1)
        Next
        DestroyHandle()
    End Sub

    Public Sub Subscribe(ByVal key As ShellItem, ByVal callback As WindowCallback)
        _keys.Add(key)
        _callbacks.Add(callback)
        If IsHandleCreated Then Register(_keys.Count - 1)
    End Sub

    Private Sub Register(ByVal index As Integer)
        NativeMethods.RegisterHotKey(Handle, index + 1, CInt(_keys(index).Modifiers), CInt(_keys(index).Key))
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = WindowMessage.WM_HOTKEY Then
            Dim index As Integer = m.WParam.ToInt32() - 1
            Dim window As WindowInfo = NativeHelpers.GetForeground()
            If index >= 0 AndAlso index < _callbacks.Count AndAlso window IsNot Nothing Then _callbacks(index).Invoke(window)
        Else
            MyBase.WndProc(m)
        End If
    End Sub
End Class

''' <summary>
''' Takes pictures of windows: from the screen where they show, or drawn by the window itself.
''' </summary>
Friend NotInheritable Class WindowCapturer
    Public WindowMode As CaptureWindowMode

    ''' <summary>
    ''' The windows, each at its place, on one picture as large as their bounds together.
    ''' </summary>
    Public Function Capture(ByVal windows As WindowInfo()) As Bitmap
        Dim area As Rectangle = Rectangle.Empty
        For Each window As WindowInfo In windows
            area = If(area.IsEmpty, window.GetBounds().ToRectangle(), Rectangle.Union(area, window.GetBounds().ToRectangle()))
        Next
        If area.Width <= 0 OrElse area.Height <= 0 Then Return Nothing
        Dim image As New Bitmap(area.Width, area.Height)
        Using g As Graphics = Graphics.FromImage(image)
            For Each window As WindowInfo In windows
                Dim bounds As Rectangle = window.GetBounds().ToRectangle()
                If WindowMode = CaptureWindowMode.Print Then
                    Using part As New Bitmap(bounds.Width, bounds.Height)
                        Using pg As Graphics = Graphics.FromImage(part)
                            Dim hdc As IntPtr = pg.GetHdc()
                            NativeMethods.PrintWindow(window.Handle, hdc, 0)
                            pg.ReleaseHdc(hdc)
                        End Using
                        g.DrawImage(part, bounds.X - area.X, bounds.Y - area.Y)
                    End Using
                Else
                    g.CopyFromScreen(bounds.Location, New Point(bounds.X - area.X, bounds.Y - area.Y), bounds.Size)
                End If
            Next
        End Using
        Return image
    End Function

    ''' <summary>
    ''' The window's client area alone.
    ''' </summary>
    Public Function CaptureClientArea(ByVal window As WindowInfo) As Bitmap
        Dim whole As Bitmap = Capture(New WindowInfo() {window})
        If whole Is Nothing Then Return Nothing
        Dim client As NativeRect
        NativeMethods.GetClientRect(window.Handle, client)
        Dim frame As Size = window.GetFrameSize()
        Dim caption As Integer = If(window.HasCaption(), SystemInformation.CaptionHeight, 0)
        Dim part As New Rectangle(frame.Width, frame.Height + caption, Math.Min(client.Right, whole.Width - frame.Width), Math.Min(client.Bottom, whole.Height - frame.Height - caption))
        If part.Width <= 0 OrElse part.Height <= 0 Then Return whole
        Dim image As Bitmap = whole.Clone(part, whole.PixelFormat)
        whole.Dispose()
        Return image
    End Function

    ''' <summary>
    ''' Every visible top-level window of the window's program.
    ''' </summary>
    Public Function CaptureApplication(ByVal window As WindowInfo) As Bitmap
        Dim processId As Integer = window.ProcessId
        Dim windows As New WindowList(IntPtr.Zero, True, False, True)
        Return Capture(windows.Where(Function(w) w.ProcessId = processId).ToArray())
    End Function
End Class

''' <summary>
''' uxtheme: the visual style in use.
''' </summary>
Friend NotInheritable Class ThemeNativeMethods
    Private Sub New()
    End Sub

    Public Declare Unicode Function GetCurrentThemeName Lib "uxtheme" (ByVal themeFileName As String, ByVal maxNameChars As Integer, ByVal colorBuffer As String, ByVal maxColorChars As Integer, ByVal sizeBuffer As String, ByVal maxSizeChars As Integer) As Integer
End Class

Friend NotInheritable Class NativeHelpers
    Private Sub New()
    End Sub

    ''' <summary>
    ''' HWND_MESSAGE: the parent of a message-only window.
    ''' </summary>
    Public Shared ReadOnly MessageParent As New IntPtr(-3)

    Public Shared Function LowWord(ByVal value As Integer) As Integer
        Return value And &HFFFF
    End Function

    Public Shared Function HighWord(ByVal value As Integer) As Integer
        Return (value >> 16) And &HFFFF
    End Function

    ''' <summary>
    ''' A screen point as a message's lParam: x in the low word, y in the high word.
    ''' </summary>
    Public Shared Function ToLParam(ByVal point As Point) As IntPtr
        Return New IntPtr((point.Y << 16) Or (point.X And &HFFFF))
    End Function

    ''' <summary>
    ''' The point a mouse message carries in its lParam.
    ''' </summary>
    Public Shared Function ToPoint(ByVal lParam As IntPtr) As Point
        Return Global.Shell.a.PointConverter.GetCurrentPositionFromMessage(lParam)
    End Function

    ''' <summary>
    ''' The window the user works in, or Nothing when there is none.
    ''' </summary>
    Public Shared Function GetForeground() As WindowInfo
        Dim handle As IntPtr = NativeMethods.GetForegroundWindow()
        If handle = IntPtr.Zero Then Return Nothing
        Return New WindowInfo(handle)
    End Function
End Class

Friend NotInheritable Class PointHitTester
    Private Sub New()
    End Sub

    ''' <summary>
    ''' inclusive counts the right and bottom edges as inside.
    ''' </summary>
    Public Shared Function HitTest(ByVal point As Point, ByVal bounds As Rectangle, ByVal inclusive As Boolean) As Boolean
        If inclusive Then Return point.X >= bounds.Left AndAlso point.X <= bounds.Right AndAlso point.Y >= bounds.Top AndAlso point.Y <= bounds.Bottom
        Return bounds.Contains(point)
    End Function

    Public Shared Function IsInside(ByVal point As Point, ByVal bounds As Rectangle, ByVal inclusive As Boolean) As Boolean
        Return HitTest(point, bounds, inclusive)
    End Function
End Class

Friend NotInheritable Class CursorHelper
    Private Sub New()
    End Sub

    ''' <summary>
    ''' True while a mouse button other than the left one is held, as during a drag.
    ''' </summary>
    Public Shared Function IsDragging() As Boolean
        Return (Control.MouseButtons And (MouseButtons.Right Or MouseButtons.Middle)) <> MouseButtons.None
    End Function
End Class

''' <summary>
''' The calls the engine makes on a window of another program (user32).
''' </summary>
Friend Module WindowInfoExtensions
    Private Const GWL_STYLE As Integer = -16
    Private Const GWL_EXSTYLE As Integer = -20
    Private Const GW_OWNER As Integer = 4
    Private Const SWP_NOZORDER As Integer = &H4
    Private Const SWP_NOACTIVATE As Integer = &H10
    Private Const SWP_FRAMECHANGED As Integer = &H20
    Private Const SWP_NOMOVE_NOSIZE As Integer = &H3

    ''' <summary>
    ''' Lets go of the window: a highlight drawn round it is taken away.
    ''' </summary>
    <Extension()>
    Public Sub Release(ByVal window As WindowInfo)
        window.RemoveHighlight()
    End Sub

    <Extension()>
    Public Function IsValid(ByVal window As WindowInfo) As Boolean
        Return NativeMethods.IsWindow(window.Handle)
    End Function

    <Extension()>
    Public Function GetBounds(ByVal window As WindowInfo) As NativeRect
        Dim rect As NativeRect
        NativeMethods.GetWindowRect(window.Handle, rect)
        Return rect
    End Function

    <Extension()>
    Public Sub SetBounds(ByVal window As WindowInfo, ByVal rect As NativeRect)
        NativeMethods.SetWindowPos(window.Handle, IntPtr.Zero, rect.Left, rect.Top, rect.Right - rect.Left, rect.Bottom - rect.Top, SWP_NOZORDER Or SWP_NOACTIVATE)
    End Sub

    <Extension()>
    Public Function GetStyle(ByVal window As WindowInfo) As WindowFrameStyle
        Return CType(NativeMethods.GetWindowLong(window.Handle, GWL_STYLE), WindowFrameStyle)
    End Function

    <Extension()>
    Public Function GetExStyle(ByVal window As WindowInfo) As WindowExStyle
        Return CType(NativeMethods.GetWindowLong(window.Handle, GWL_EXSTYLE), WindowExStyle)
    End Function

    <Extension()>
    Public Sub SetStyle(ByVal window As WindowInfo, ByVal style As WindowFrameStyle, ByVal value As Boolean)
        Dim styles As Integer = NativeMethods.GetWindowLong(window.Handle, GWL_STYLE)
        NativeMethods.SetWindowLong(window.Handle, GWL_STYLE, If(value, styles Or style, styles And Not style))
        NativeMethods.SetWindowPos(window.Handle, IntPtr.Zero, 0, 0, 0, 0, SWP_NOMOVE_NOSIZE Or SWP_NOZORDER Or SWP_NOACTIVATE Or SWP_FRAMECHANGED)
    End Sub

    <Extension()>
    Public Sub SetExStyle(ByVal window As WindowInfo, ByVal style As WindowExStyle, ByVal value As Boolean)
        Dim styles As Integer = NativeMethods.GetWindowLong(window.Handle, GWL_EXSTYLE)
        NativeMethods.SetWindowLong(window.Handle, GWL_EXSTYLE, If(value, styles Or style, styles And Not style))
    End Sub

    <Extension()>
    Public Function HasCaption(ByVal window As WindowInfo) As Boolean
        Return (window.GetStyle() And WindowFrameStyle.WS_CAPTION) = WindowFrameStyle.WS_CAPTION
    End Function

    <Extension()>
    Public Function GetSystemMenu(ByVal window As WindowInfo) As IntPtr
        Return App.Shell.a.NativeMenuApi.GetSystemMenu(window.Handle, False)
    End Function

    <Extension()>
    Public Function SendMessage(ByVal window As WindowInfo, ByVal msg As WindowMessage, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        Return NativeMethods.SendMessage(window.Handle, CUInt(msg), wParam, lParam)
    End Function

    ''' <summary>
    ''' Sends without waiting more than a second on a window that does not answer.
    ''' </summary>
    <Extension()>
    Public Function TrySendMessage(ByVal window As WindowInfo, ByVal msg As WindowMessage, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As Boolean
        Return NativeMethods.SendMessageTimeout(window.Handle, CUInt(msg), wParam, lParam, 2, 1000, IntPtr.Zero) <> IntPtr.Zero
    End Function

    <Extension()>
    Public Function GetFrameSize(ByVal window As WindowInfo) As Size
        Return If((window.GetStyle() And WindowFrameStyle.WS_THICKFRAME) <> 0, SystemInformation.FrameBorderSize, SystemInformation.FixedFrameBorderSize)
    End Function

    <Extension()>
    Public Function GetWindowSize(ByVal window As WindowInfo) As Size
        Return window.GetBounds().ToRectangle().Size
    End Function

    <Extension()>
    Public Function GetWindowDC(ByVal window As WindowInfo) As IntPtr
        Return NativeMethods.GetWindowDC(window.Handle)
    End Function

    <Extension()>
    Public Sub ReleaseDC(ByVal window As WindowInfo, ByVal hdc As IntPtr)
        If hdc <> IntPtr.Zero Then NativeMethods.ReleaseDC(window.Handle, hdc)
    End Sub

    ''' <summary>
    ''' The window at the end of the owner chain, the window itself when it has no owner.
    ''' </summary>
    <Extension()>
    Public Function GetRootOwner(ByVal window As WindowInfo) As WindowInfo
        Dim handle As IntPtr = window.Handle
        Do
            Dim owner As IntPtr = NativeMethods.GetWindow(handle, GW_OWNER)
            If owner = IntPtr.Zero Then Exit Do
            handle = owner
        Loop
        Return New WindowInfo(handle)
    End Function

    ''' <summary>
    ''' The full path of the program that shows the window.
    ''' </summary>
    <Extension()>
    Public Function ProgramPath(ByVal window As WindowInfo) As String
        Return Process.GetProcessById(window.ProcessId).MainModule.FileName
    End Function

    <Extension()>
    Public Sub Activate(ByVal window As WindowInfo)
        NativeMethods.SetForegroundWindow(window.Handle)
    End Sub

    ''' <summary>
    ''' Moves the window to the monitor at the same place relative to its working area; scale makes
    ''' it take the same share of the new working area, keeping its aspect ratio.
    ''' </summary>
    <Extension()>
    Public Sub MoveToMonitor(ByVal window As WindowInfo, ByVal monitor As ScreenRegion, ByVal scale As Boolean)
        Dim bounds As Rectangle = window.GetBounds().ToRectangle()
        Dim source As ScreenRegion = ScreenRegion.FromWindow(window.Handle, MonitorDefault.DefaultToNearest)
        If source Is Nothing OrElse monitor Is Nothing Then Return
        Dim from As Rectangle = source.WorkingArea, target As Rectangle = monitor.WorkingArea
        Dim size As Size = bounds.Size
        If scale Then
            Dim factor As Double = Math.Min(target.Width / from.Width, target.Height / from.Height)
            size = New Size(CInt(size.Width * factor), CInt(size.Height * factor))
        End If
        Dim x As Integer = target.X + CInt((bounds.X - from.X) * target.Width / from.Width)
        Dim y As Integer = target.Y + CInt((bounds.Y - from.Y) * target.Height / from.Height)
        window.SetBounds(NativeRect.FromRectangle(New Rectangle(New Point(x, y), size)))
    End Sub
End Module
