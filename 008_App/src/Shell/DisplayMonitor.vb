' Wraps a native monitor handle. The shared From* factories get a handle from
' NativeMethods.MonitorFromPoint, MonitorFromRect or MonitorFromWindow using a MonitorDefault
' flag, then pass it to FromHandle, which returns Nothing for a zero handle and otherwise builds
' an instance. Each constructor stores the handle, creates the MonitorDetails holder and then
' calls LoadInfo. RelativeBounds and ToDesktopPoint convert between monitor and virtual-screen
' positions using ScreenLayout.Instance.Bounds, and the equality operators compare handles.
Imports Shell.a
Imports Shell.a.a
Imports Shell.a.b

Namespace Shell
Partial Public NotInheritable Class DisplayMonitor
    Private _handle As IntPtr
    ''' <summary>
    ''' Only the two-argument constructor sets this; the one-argument constructor leaves it at 0.
    ''' </summary>
    Private _index As Int32
    Private _details As MonitorDetails
    Private _isPrimary As Boolean
    Private _bounds As Rectangle
    Private _workingArea As Rectangle

    Shared Function FromMousePosition() As DisplayMonitor
        ' DefaultToNull is fixed here, so a cursor outside every monitor yields Nothing rather
        ' than a nearby monitor.
        Dim hMonitor = NativeMethods.MonitorFromPoint(PointConverter.ToNative(System.Windows.Forms.Control.MousePosition), MonitorDefault.DefaultToNull)
        Return DisplayMonitor.FromHandle(hMonitor)
    End Function

    ''' <summary>
    ''' The flag defaults to DefaultToNull; other MonitorDefault values let Windows pick a monitor
    ''' instead of returning a zero handle.
    ''' </summary>
    Shared Function FromPoint(ByVal point As Point, Optional ByVal flags As MonitorDefault = MonitorDefault.DefaultToNull) As DisplayMonitor
        Dim hMonitor = NativeMethods.MonitorFromPoint(PointConverter.ToNative(point), flags)
        Return DisplayMonitor.FromHandle(hMonitor)
    End Function

    Shared Function FromRect(ByVal rect As Rectangle, Optional ByVal flags As MonitorDefault = MonitorDefault.DefaultToNull) As DisplayMonitor
        ' With DefaultToNull, a rectangle that touches no monitor gives Nothing.
        Dim hMonitor = NativeMethods.MonitorFromRect(Global.Shell.a.b.MenuItem.FromRectangle(rect), flags)
        Return DisplayMonitor.FromHandle(hMonitor)
    End Function

    ''' <summary>
    ''' Behaves like the two-argument overload with DefaultToNull.
    ''' </summary>
    Shared Function FromWindow(ByVal hWnd As IntPtr) As DisplayMonitor
        Dim hMonitor = NativeMethods.MonitorFromWindow(hWnd, MonitorDefault.DefaultToNull)
        Return DisplayMonitor.FromHandle(hMonitor)
    End Function

    Shared Function FromWindow(ByVal hWnd As IntPtr, ByVal flags As MonitorDefault) As DisplayMonitor
        Dim hMonitor = NativeMethods.MonitorFromWindow(hWnd, flags)
        Return DisplayMonitor.FromHandle(hMonitor)
    End Function

    Private Shared Function FromHandle(ByVal hMonitor As IntPtr) As DisplayMonitor
        ' A zero handle is the native calls' "no monitor" result, and it is turned into Nothing so
        ' callers test for Nothing instead of holding an empty handle.
        If hMonitor = IntPtr.Zero Then
            Return Nothing
        End If
        Return New DisplayMonitor(hMonitor)
    End Function

    ''' <summary>
    ''' Shifts a point by the virtual screen's origin. With Bounds at (-1920, 0), point (100,
    ''' 50) becomes (-1820, 50).
    ''' </summary>
    Public Shared Function ToDesktopPoint(ByVal point As Point) As Point
        Return New Point(point.X + ScreenLayout.Instance.Bounds.X, point.Y + ScreenLayout.Instance.Bounds.Y)
    End Function

    Public Sub New(ByVal hMonitor As IntPtr)
        Me._handle = hMonitor
        ' _details is created before LoadInfo runs, so it is available to LoadInfo.
        Me._details = New MonitorDetails
        LoadInfo()
    End Sub

    Public Sub New(ByVal hMonitor As IntPtr, ByVal index As Int32)
        Me._handle = hMonitor
        Me._index = index
        Me._details = New MonitorDetails
        LoadInfo()
    End Sub

    Public ReadOnly Property Handle As IntPtr
        Get
            Return Me._handle
        End Get
    End Property

    Public ReadOnly Property Index As Int32
        Get
            Return Me._index
        End Get
    End Property

    Public ReadOnly Property IsPrimary As Boolean
        Get
            Return Me._isPrimary
        End Get
    End Property

    Public ReadOnly Property Bounds As Rectangle
        Get
            Return Me._bounds
        End Get
    End Property

    Public ReadOnly Property WorkingArea As Rectangle
        Get
            Return Me._workingArea
        End Get
    End Property

    ''' <summary>
    ''' Bounds moved so the virtual screen's top-left is (0, 0), the reverse of ToDesktopPoint.
    ''' Bounds at (0, 0) with the layout's Bounds at (-1920, 0) give X = 1920.
    ''' </summary>
    Public ReadOnly Property RelativeBounds As Rectangle
        Get
            ' Rectangle is a structure, so rcWork is a copy and _bounds is left unchanged.
            Dim rcWork = Me._bounds
            rcWork.X -= ScreenLayout.Instance.Bounds.X
            rcWork.Y -= ScreenLayout.Instance.Bounds.Y
            Return rcWork
        End Get
    End Property

    Public Shared Operator =(ByVal left As DisplayMonitor, ByVal right As DisplayMonitor) As Boolean
        ' Two Nothing operands are equal, and Nothing is never equal to an instance. Otherwise,
        ' instances built separately for the same monitor compare equal, because only their
        ' handles are compared.
        If left Is Nothing OrElse right Is Nothing Then
            Return left Is right
        End If
        Return left._handle = right._handle
    End Operator

    Public Shared Operator <>(ByVal left As DisplayMonitor, ByVal right As DisplayMonitor) As Boolean
        If left Is Nothing OrElse right Is Nothing Then
            Return left IsNot right
        End If
        Return left._handle <> right._handle
    End Operator

End Class

End Namespace
