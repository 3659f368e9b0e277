''' <summary>
''' Draws a scrolling line graph of sample values. AddSample appends a value, moves the vertical
''' grid one pixel and repaints, and OnPaint plots the newest samples ending at the right edge.
''' Samples live in a buffer twice the capacity, so appending only copies data once per capacity
''' additions. The min and max values scale samples to the control height, and the grid spacing sets
''' both grid line intervals and the scroll period. The color properties rebuild the pens that
''' painting uses, and the constructor sets Capacity so the buffer exists before any sample arrives.
''' </summary>
Public Class GraphControl
    Inherits Control

    Dim _ValueCount As Integer
    Dim _RangeMax As Single = 100
    Dim _RangeMin As Single
    Dim GridXSpacing As Integer = 15
    ''' <summary>
    ''' Holds Capacity * 2 entries, and the valid samples run from index 0 to NextValueIndex - 1,
    ''' oldest first.
    ''' </summary>
    Private Values() As Single

    Dim NextValueIndex As Integer
    Dim CurrentOffset As Integer
    Dim _GridLineColor, _ValueLineColor As Color
    Dim GridPen, ValuePen As Pen

    Sub New()
        Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.Opaque Or _
        ControlStyles.ResizeRedraw, True)
        ' Setting Capacity allocates the sample buffer, so it must run before AddSample or
        ' SetSample can store anything.
        Me.Capacity = 100
        Me.GridColor = Color.FromArgb(0, 128, 64)
        Me.LineColor = Color.Lime
    End Sub


    Public Sub SetSample(ByVal ValueIndex As Integer, ByVal value As Single)
        If value < Me.MinValue Or value > Me.MaxValue _
        Then Throw New ArgumentException
        Values(ValueIndex) = value
        Me.Invalidate()
    End Sub

    Public Sub AddSample(ByVal value As Single)
        If value < Me.MinValue Or value > Me.MaxValue _
        Then Throw New ArgumentException
        ' Once the buffer is full, its newer half moves down to the front, keeping the last
        ' Capacity samples. With Capacity 100, index 200 triggers the copy and writing resumes at
        ' 100.
        If NextValueIndex = _ValueCount * 2 Then
            Dim I As Integer
            For I = 0 To _ValueCount - 1
                Values(I) = Values(I + _ValueCount)
            Next I
            NextValueIndex = _ValueCount
        End If
        Values(NextValueIndex) = value
        NextValueIndex += 1
        CurrentOffset += 1
        ' CurrentOffset cycles from 0 to GridXSpacing - 1, so the vertical grid shifts one pixel
        ' per sample and wraps back to its start.
        If CurrentOffset Mod Me.GridXSpacing = 0 Then CurrentOffset = 0
        Me.Invalidate()
    End Sub
    Public Property Capacity() As Integer
        Get
            Return _ValueCount
        End Get
        Set(ByVal value As Integer)
            If value <= 0 Then Throw New ArgumentException
            If _ValueCount = value Then Exit Property
            If _ValueCount < value Then
                _ValueCount = value
                ' ReDim Preserve keeps existing samples at their indexes, so NextValueIndex stays
                ' valid.
                ReDim Preserve Values(_ValueCount * 2 - 1)
            Else
                Dim NewValues(value * 2 - 1) As Single
                ' Shrinking keeps only the newest value samples. For example, going from 100 to 50
                ' with NextValueIndex 130 copies indexes 80..129 to 0..49, and NextValueIndex
                ' becomes 50.
                Dim MinIndex As Integer = _
                Math.Max(NextValueIndex - value, 0)
                Dim I As Integer
                For I = MinIndex To NextValueIndex - 1
                    NewValues(I - MinIndex) = Values(I)
                Next I
                NextValueIndex -= MinIndex
                _ValueCount = value
                Values = NewValues
            End If
        End Set
    End Property
    Public Property MaxValue() As Single
        Get
            Return _RangeMax
        End Get
        Set(ByVal Value As Single)
            If _RangeMax = Value Then Exit Property
            _RangeMax = Value
            Me.Invalidate()
        End Set
    End Property
    Public Property MinValue() As Single
        Get
            Return _RangeMin
        End Get
        Set(ByVal Value As Single)
            If _RangeMin = Value Then Exit Property
            _RangeMin = Value
            Me.Invalidate()
        End Set
    End Property
    Public Property GridSpacing() As Integer
        Get
            Return GridXSpacing
        End Get
        Set(ByVal Value As Integer)
            GridXSpacing = Value
            Me.Invalidate()
        End Set
    End Property
    Public Property GridColor() As Color
        Get
            Return _GridLineColor
        End Get
        Set(ByVal Value As Color)
            _GridLineColor = Value
            If GridPen IsNot Nothing Then GridPen.Dispose()
            GridPen = New Pen(_GridLineColor, 1.0!)
            Me.Invalidate()
        End Set
    End Property
    Public Property LineColor() As Color
        Get
            Return _ValueLineColor
        End Get
        Set(ByVal Value As Color)
            _ValueLineColor = Value
            If ValuePen IsNot Nothing Then ValuePen.Dispose()
            ValuePen = New Pen(_ValueLineColor, 1.0!)
            Me.Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Dim G As Graphics = e.Graphics
        Dim I, J, XMax As Integer
        Dim X, RangeDelta, YBase As Single
        ' Opaque leaves the background unpainted, so each frame starts from the black of the scale
        ' behind the graph; the moving grid would otherwise leave trails.
        G.Clear(Color.Black)
        ' Vertical lines are laid out leftward from the right edge and shifted left by
        ' CurrentOffset, which makes them scroll along with the trace.
        For I = Me.Width To 0 Step -GridXSpacing
            G.DrawLine(GridPen, I - CurrentOffset, 0, I - CurrentOffset, Me.Height)
        Next I
        For J = 0 To Me.Height Step GridXSpacing
            G.DrawLine(GridPen, 0, J, Me.Width, J)
        Next J
        ' Aligns the newest sample with the right edge. With Width 200 and NextValueIndex 30, X
        ' runs from 170 to 198 and reads sample pairs 0..28 and 1..29.
        YBase = Me.Width - NextValueIndex
        XMax = Me.Width - 2
        ' Maps MinValue to the bottom and MaxValue to the top. With Height 100 and a range of 0 to
        ' 100, a sample of 25 is drawn at y 75.
        RangeDelta = Me.Height / (MaxValue - MinValue)
        For X = Math.Max(YBase, 0) To XMax
            G.DrawLine(ValuePen, X, _
            Me.Height - (Values(CInt(X - YBase)) - MinValue) _
            * RangeDelta, X + 1.0!, _
            Me.Height - (Values(CInt(X - YBase + 1.0!)) - _
            MinValue) * RangeDelta)
        Next X
        MyBase.OnPaint(e)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            ' The pens are owned by this control, created by the color setters, and released only
            ' here.
            If GridPen IsNot Nothing Then GridPen.Dispose()
            If ValuePen IsNot Nothing Then ValuePen.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class
