''' <summary>
''' A size picker that pairs a number (NUD) with a unit choice (CbB) and turns them into pixels.
''' CalculatePixels reads Unit, PointSize and the two flags when called, and scales the number
''' against the whole display or against the region nearest a given window. Changes to either
''' control are raised as this class's own SizeChanged. When code sets Unit, the IsInMe flag stops
''' that event, but setting PointSize from code still raises it.
''' </summary>
Friend NotInheritable Class PointSizeSelector
    Public Shadows Event SizeChanged As EventHandler
    ''' <summary>
    ''' True only while the Unit setter changes CbB, so the selection handler can tell a change made
    ''' by code from a user's pick.
    ''' </summary>
    Private IsInMe As Boolean
    Public Sub New()
        InitializeComponent()
        CbB.SelectedIndex = 0
    End Sub
    Public Enum SizeUnit
        Pixel = 0
        PercentOfDesktop = 1
        PercentOfRegion = 2
    End Enum

    Public Property Unit() As SizeUnit
        Get
            ' The enum values equal CbB item positions, so the items must stay in Pixel, desktop,
            ' region order.
            Return CbB.SelectedIndex
        End Get
        Set(ByVal Value As SizeUnit)
            IsInMe = True
            CbB.SelectedIndex = Value
            IsInMe = False
        End Set
    End Property

    Public Property PointSize() As Integer
        Get
            Return CInt(NUD.Value)
        End Get
        Set(ByVal Value As Integer)
            NUD.Value = Value
        End Set
    End Property

    Public Property UseRegionOrigin() As Boolean
    Public Property UseWidth() As Boolean

    Public Function CalculatePixels(ByVal MonitorHostingIt As WindowInfo) As Integer
        ' With no CbB selection (index -1), no case matches and the function returns 0.
        Select Case Unit
            Case Is = SizeUnit.Pixel
                Return PointSize

            Case Is = SizeUnit.PercentOfDesktop
                If UseWidth Then
                    Return CInt(Display.Instance.Bounds.Width * PointSize / 100)
                Else
                    Return CInt(Display.Instance.Bounds.Height * PointSize / 100)
                End If
            Case Is = SizeUnit.PercentOfRegion
                Dim bg As ScreenRegion = ScreenRegion.FromWindow(MonitorHostingIt.Handle, MonitorDefault.DefaultToNearest)
                Dim br As Rectangle = bg.Bounds
                If UseRegionOrigin Then
                    If UseWidth Then
                        ' Gives a coordinate, not a length: X 1920, Width 1280 and PointSize 50
                        ' return 1920 + 640 = 2560.
                        Return CInt(br.X + br.Width * PointSize / 100)
                    Else
                        Return CInt(br.Y + br.Height * PointSize / 100)
                    End If
                Else
                    If UseWidth Then
                        Return CInt(br.Width * PointSize / 100)
                    Else
                        Return CInt(br.Height * PointSize / 100)
                    End If
                End If
        End Select
    End Function

    Private Sub Forwarder(ByVal sender As Object, ByVal e As EventArgs) Handles NUD.ValueChanged
        RaiseEvent SizeChanged(Me, e)
    End Sub

    Private Sub CbB_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbB.SelectedIndexChanged
        If Not IsInMe Then RaiseEvent SizeChanged(Me, e)
    End Sub
End Class
