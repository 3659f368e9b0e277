' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): KryptonHeaderGroup and its Panel.
Imports System.ComponentModel

''' <summary>
''' A group with a primary header strip at the top, an optional secondary header strip at the
''' bottom and, between them, the Panel that holds the group's controls. The primary heading is
''' the control's Text. Collapsed hides the Panel and leaves the header strip(s); an ArrowUp /
''' ArrowDown button in the header toggles it.
''' </summary>
Public Class KryptonHeaderGroup
    Inherits System.Windows.Forms.Panel
    Implements ISupportInitialize

    Private ReadOnly _panel As KryptonGroupPanel
    Private ReadOnly _valuesPrimary As HeaderValues
    Private ReadOnly _valuesSecondary As HeaderValues
    Private ReadOnly _buttonSpecs As New ButtonSpecCollection(Of ButtonSpecHeaderGroup)()
    Private ReadOnly _watchedSpecs As New List(Of ButtonSpecHeaderGroup)()
    Private _headerStylePrimary As HeaderStyle = HeaderStyle.Primary
    Private _headerVisibleSecondary As Boolean = True
    Private _collapsed As Boolean
    Private _collapseTarget As HeaderGroupCollapsedTarget = HeaderGroupCollapsedTarget.CollapsedToPrimary
    Private _groupBackStyle As PaletteBackStyle = PaletteBackStyle.PanelClient
    Private _expandedHeight As Integer

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or _
                 ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
        _valuesPrimary = New HeaderValues(Me, True)
        _valuesSecondary = New HeaderValues(Me, False)
        AutoSizeMode = AutoSizeMode.GrowAndShrink
        _panel = New KryptonGroupPanel()
        _panel.Dock = DockStyle.Fill
        Controls.Add(_panel)
        AddHandler _buttonSpecs.Changed, AddressOf OnButtonSpecsChanged
        Size = New Size(200, 150)
    End Sub

    ''' <summary>The panel that holds the group's controls.</summary>
    Public ReadOnly Property Panel() As KryptonGroupPanel
        Get
            Return _panel
        End Get
    End Property

    Public ReadOnly Property ValuesPrimary() As HeaderValues
        Get
            Return _valuesPrimary
        End Get
    End Property

    Public ReadOnly Property ValuesSecondary() As HeaderValues
        Get
            Return _valuesSecondary
        End Get
    End Property

    Public ReadOnly Property ButtonSpecs() As ButtonSpecCollection(Of ButtonSpecHeaderGroup)
        Get
            Return _buttonSpecs
        End Get
    End Property

    Public Property HeaderStylePrimary() As HeaderStyle
        Get
            Return _headerStylePrimary
        End Get
        Set(ByVal value As HeaderStyle)
            _headerStylePrimary = value
            Invalidate()
        End Set
    End Property

    Public Property HeaderVisibleSecondary() As Boolean
        Get
            Return _headerVisibleSecondary
        End Get
        Set(ByVal value As Boolean)
            _headerVisibleSecondary = value
            PerformLayout()
            Invalidate()
        End Set
    End Property

    ''' <summary>Kept only; the group shows its BackColor.</summary>
    Public Property GroupBackStyle() As PaletteBackStyle
        Get
            Return _groupBackStyle
        End Get
        Set(ByVal value As PaletteBackStyle)
            _groupBackStyle = value
        End Set
    End Property

    Public Property CollapseTarget() As HeaderGroupCollapsedTarget
        Get
            Return _collapseTarget
        End Get
        Set(ByVal value As HeaderGroupCollapsedTarget)
            _collapseTarget = value
            If _collapsed Then FitHeight()
            Invalidate()
        End Set
    End Property

    Public Property Collapsed() As Boolean
        Get
            Return _collapsed
        End Get
        Set(ByVal value As Boolean)
            If value = _collapsed Then Return
            If value Then _expandedHeight = Height
            _collapsed = value
            _panel.Visible = Not value
            For Each spec As ButtonSpecHeaderGroup In _buttonSpecs
                If IsArrow(spec) Then
                    spec.Type = If(value, PaletteButtonSpecStyle.ArrowDown, PaletteButtonSpecStyle.ArrowUp)
                End If
            Next
            FitHeight()
            PerformLayout()
            Invalidate()
        End Set
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub

    ' ---- layout ----

    Private Function PrimaryHeight() As Integer
        Return Math.Max(HeaderPainter.Height(_valuesPrimary, Font), 20)
    End Function

    Private Function SecondaryHeight() As Integer
        If Not _headerVisibleSecondary Then Return 0
        If _collapsed AndAlso _collapseTarget = HeaderGroupCollapsedTarget.CollapsedToPrimary Then Return 0
        Return HeaderPainter.Height(_valuesSecondary, Font)
    End Function

    ''' <summary>The area between the header strips, inside a 1 px border: the Panel fills it.</summary>
    Public Overrides ReadOnly Property DisplayRectangle() As Rectangle
        Get
            If _valuesPrimary Is Nothing Then Return MyBase.DisplayRectangle
            Dim r As Rectangle = ClientRectangle
            Dim top As Integer = PrimaryHeight() + Padding.Top
            Dim bottom As Integer = SecondaryHeight() + 1 + Padding.Bottom
            Return New Rectangle(r.X + 1 + Padding.Left, r.Y + top, _
                                 Math.Max(0, r.Width - 2 - Padding.Horizontal), Math.Max(0, r.Height - top - bottom))
        End Get
    End Property

    Public Overrides Function GetPreferredSize(ByVal proposedSize As Size) As Size
        Dim w As Integer = HeaderPainter.MinWidth(_valuesPrimary, Font) + ButtonsWidth()
        If SecondaryHeight() > 0 Then w = Math.Max(w, HeaderPainter.MinWidth(_valuesSecondary, Font))
        Dim h As Integer = PrimaryHeight() + SecondaryHeight() + 1
        If Not _collapsed Then
            Dim content As Size = ContentSize()
            w = Math.Max(w, content.Width + 2)
            h += content.Height
        End If
        Return New Size(w + Padding.Horizontal, h + Padding.Vertical)
    End Function

    ''' <summary>The size the Panel needs to show its controls, with its padding.</summary>
    Private Function ContentSize() As Size
        Dim right As Integer = 0
        Dim bottom As Integer = 0
        Dim docked As Integer = 0
        For Each child As Control In _panel.Controls
            Select Case child.Dock
                Case DockStyle.None
                    right = Math.Max(right, child.Right + child.Margin.Right)
                    bottom = Math.Max(bottom, child.Bottom + child.Margin.Bottom)
                Case DockStyle.Top, DockStyle.Bottom
                    docked += child.Height
            End Select
        Next
        Return New Size(right + _panel.Padding.Right, Math.Max(bottom + _panel.Padding.Bottom, docked + _panel.Padding.Vertical))
    End Function

    ''' <summary>After a collapse or an expand: the preferred size when AutoSize, else the header height or the height before collapsing.</summary>
    Private Sub FitHeight()
        If AutoSize Then
            Dim preferred As Size = GetPreferredSize(Size.Empty)
            Select Case Dock
                Case DockStyle.None
                    Size = preferred
                Case DockStyle.Top, DockStyle.Bottom
                    Height = preferred.Height
                Case DockStyle.Left, DockStyle.Right
                    Width = preferred.Width
            End Select
        ElseIf _collapsed Then
            Height = PrimaryHeight() + SecondaryHeight() + 1 + Padding.Vertical
        ElseIf _expandedHeight > 0 Then
            Height = _expandedHeight
        End If
    End Sub

    Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
        MyBase.OnFontChanged(e)
        PerformLayout()
        Invalidate()
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        MyBase.OnTextChanged(e)
        Invalidate()
    End Sub

    ' ---- header buttons ----

    Private Shared Function IsArrow(ByVal spec As ButtonSpecHeaderGroup) As Boolean
        Return spec.Type = PaletteButtonSpecStyle.ArrowUp OrElse spec.Type = PaletteButtonSpecStyle.ArrowDown
    End Function

    Private Sub OnButtonSpecsChanged(ByVal sender As Object, ByVal e As EventArgs)
        For Each spec As ButtonSpecHeaderGroup In _watchedSpecs
            RemoveHandler spec.Changed, AddressOf OnSpecChanged
        Next
        _watchedSpecs.Clear()
        For Each spec As ButtonSpecHeaderGroup In _buttonSpecs
            AddHandler spec.Changed, AddressOf OnSpecChanged
            _watchedSpecs.Add(spec)
        Next
        Invalidate()
    End Sub

    Private Sub OnSpecChanged(ByVal sender As Object, ByVal e As EventArgs)
        Invalidate()
    End Sub

    Private Function ButtonSize() As Integer
        Return PrimaryHeight() - 6
    End Function

    Private Function ButtonsWidth() As Integer
        Return _buttonSpecs.Count * (ButtonSize() + 2)
    End Function

    ''' <summary>Where each header button stands: Near ones from the left end, Far ones from the right end.</summary>
    Private Function ButtonRects() As Dictionary(Of ButtonSpecHeaderGroup, Rectangle)
        Dim rects As New Dictionary(Of ButtonSpecHeaderGroup, Rectangle)()
        Dim s As Integer = ButtonSize()
        Dim nearX As Integer = 3
        Dim farX As Integer = Width - 3 - s
        For Each spec As ButtonSpecHeaderGroup In _buttonSpecs
            If spec.Edge = PaletteRelativeEdgeAlign.Near Then
                rects(spec) = New Rectangle(nearX, 3, s, s)
                nearX += s + 2
            Else
                rects(spec) = New Rectangle(farX, 3, s, s)
                farX -= s + 2
            End If
        Next
        Return rects
    End Function

    Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
        MyBase.OnMouseClick(e)
        If e.Button <> MouseButtons.Left Then Return
        For Each pair As KeyValuePair(Of ButtonSpecHeaderGroup, Rectangle) In ButtonRects()
            If pair.Value.Contains(e.Location) Then
                If IsArrow(pair.Key) Then Collapsed = Not Collapsed
                pair.Key.PerformClick()
                Return
            End If
        Next
    End Sub

    ' ---- painting ----

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        Dim rects As Dictionary(Of ButtonSpecHeaderGroup, Rectangle) = ButtonRects()
        Dim nearInset As Integer = 0
        Dim farInset As Integer = 0
        For Each pair As KeyValuePair(Of ButtonSpecHeaderGroup, Rectangle) In rects
            If pair.Key.Edge = PaletteRelativeEdgeAlign.Near Then
                nearInset = Math.Max(nearInset, pair.Value.Right)
            Else
                farInset = Math.Max(farInset, Width - pair.Value.X)
            End If
        Next

        Dim ph As Integer = PrimaryHeight()
        HeaderPainter.Draw(g, New Rectangle(0, 0, Width, ph), _headerStylePrimary, _valuesPrimary, Font, nearInset, farInset)
        Dim sh As Integer = SecondaryHeight()
        If sh > 0 Then
            HeaderPainter.Draw(g, New Rectangle(0, Height - 1 - sh, Width, sh + 1), HeaderStyle.Secondary, _valuesSecondary, Font, 0, 0)
        End If
        Using border As New Pen(SystemColors.ControlDark)
            g.DrawRectangle(border, 0, 0, Width - 1, Height - 1)
        End Using

        Dim color As Color = HeaderPainter.TextColor(_headerStylePrimary)
        For Each pair As KeyValuePair(Of ButtonSpecHeaderGroup, Rectangle) In rects
            DrawButton(g, pair.Key, pair.Value, color)
        Next
    End Sub

    Private Sub DrawButton(ByVal g As Graphics, ByVal spec As ButtonSpecHeaderGroup, ByVal r As Rectangle, ByVal color As Color)
        Dim cx As Integer = r.X + r.Width \ 2
        Dim cy As Integer = r.Y + r.Height \ 2
        Dim a As Integer = Math.Max(3, r.Width \ 4)
        Using brush As New SolidBrush(color)
            Select Case spec.Type
                Case PaletteButtonSpecStyle.ArrowUp
                    g.FillPolygon(brush, New Point() {New Point(cx - a, cy + a \ 2), New Point(cx + a, cy + a \ 2), New Point(cx, cy - a \ 2 - 1)})
                Case PaletteButtonSpecStyle.ArrowDown
                    g.FillPolygon(brush, New Point() {New Point(cx - a, cy - a \ 2), New Point(cx + a, cy - a \ 2), New Point(cx, cy + a \ 2 + 1)})
                Case Else
                    If spec.Image IsNot Nothing Then
                        g.DrawImage(spec.Image, r)
                    Else
                        TextRenderer.DrawText(g, spec.Text, Font, r, color, TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter)
                    End If
            End Select
        End Using
    End Sub
End Class

''' <summary>The Panel of a header group: a plain panel that fills the space between the header strips.</summary>
Public Class KryptonGroupPanel
    Inherits System.Windows.Forms.Panel
    Implements ISupportInitialize

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class
