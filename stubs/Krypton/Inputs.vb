' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): text box, combo box and numeric up-down.
Imports System.ComponentModel

''' <summary>
''' A text box. Its ButtonSpecs show as small buttons over its right end; they stand beside it in
''' its parent (Mono does not show controls placed inside a TextBox) and follow its bounds.
''' </summary>
Public Class KryptonTextBox
    Inherits System.Windows.Forms.TextBox

    Private ReadOnly _buttonSpecs As New ButtonSpecCollection(Of ButtonSpecAny)()
    Private ReadOnly _stateCommon As InputStateCommon
    Private ReadOnly _shown As New List(Of ButtonSpecButton)()

    Public Sub New()
        _stateCommon = New InputStateCommon(Me)
        AddHandler _buttonSpecs.Changed, AddressOf OnButtonSpecsChanged
    End Sub

    Public ReadOnly Property ButtonSpecs() As ButtonSpecCollection(Of ButtonSpecAny)
        Get
            Return _buttonSpecs
        End Get
    End Property

    Public ReadOnly Property StateCommon() As InputStateCommon
        Get
            Return _stateCommon
        End Get
    End Property

    ''' <summary>The text box itself.</summary>
    Public ReadOnly Property TextBox() As System.Windows.Forms.TextBox
        Get
            Return Me
        End Get
    End Property

    Private Sub OnButtonSpecsChanged(ByVal sender As Object, ByVal e As EventArgs)
        For Each button As ButtonSpecButton In _shown
            RemoveHandler button.Resize, AddressOf OnButtonResize
            button.Dispose()
        Next
        _shown.Clear()
        For Each spec As ButtonSpecAny In _buttonSpecs
            Dim button As New ButtonSpecButton(spec)
            AddHandler button.Resize, AddressOf OnButtonResize
            _shown.Add(button)
        Next
        FollowParent()
    End Sub

    Private Sub OnButtonResize(ByVal sender As Object, ByVal e As EventArgs)
        PlaceButtons()
    End Sub

    ''' <summary>Puts the buttons into the text box's parent, above it.</summary>
    Private Sub FollowParent()
        For Each button As ButtonSpecButton In _shown
            If button.Parent IsNot Parent Then
                If button.Parent IsNot Nothing Then button.Parent.Controls.Remove(button)
                If Parent IsNot Nothing Then Parent.Controls.Add(button)
            End If
            button.BringToFront()
        Next
        PlaceButtons()
    End Sub

    Private Sub PlaceButtons()
        Dim x As Integer = Right - 2
        For Each button As ButtonSpecButton In _shown
            x -= button.Width
            button.Location = New Point(x, Top + 2)
            button.Height = Math.Max(0, Height - 4)
            button.Enabled = Enabled
        Next
    End Sub

    Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
        MyBase.OnParentChanged(e)
        FollowParent()
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
        MyBase.OnLocationChanged(e)
        PlaceButtons()
    End Sub

    Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
        MyBase.OnSizeChanged(e)
        PlaceButtons()
    End Sub

    Protected Overrides Sub OnEnabledChanged(ByVal e As EventArgs)
        MyBase.OnEnabledChanged(e)
        PlaceButtons()
    End Sub

    Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
        MyBase.SetVisibleCore(value)
        For Each button As ButtonSpecButton In _shown
            button.Visible = value
        Next
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            For Each button As ButtonSpecButton In _shown
                button.Dispose()
            Next
            _shown.Clear()
        End If
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>The button a ButtonSpecAny shows on a text box; it follows the spec's text and image.</summary>
Friend Class ButtonSpecButton
    Inherits Button

    Private ReadOnly _spec As ButtonSpec
    Private _pressed As Boolean

    Public Sub New(ByVal spec As ButtonSpec)
        _spec = spec
        Cursor = Cursors.Default
        Padding = Padding.Empty
        TabStop = False
        AddHandler spec.Changed, AddressOf OnSpecChanged
        OnSpecChanged(spec, EventArgs.Empty)
    End Sub

    Private Sub OnSpecChanged(ByVal sender As Object, ByVal e As EventArgs)
        Text = _spec.Text
        Dim w As Integer = 8
        If Not String.IsNullOrEmpty(_spec.Text) Then w += TextRenderer.MeasureText(_spec.Text, Font).Width
        If _spec.Image IsNot Nothing Then w += _spec.Image.Width + 2
        Width = Math.Max(w, 18)
    End Sub

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        MyBase.OnClick(e)
        _spec.PerformClick()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        _pressed = True
        Invalidate()
        MyBase.OnMouseDown(e)
    End Sub

    Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
        _pressed = False
        Invalidate()
        MyBase.OnMouseUp(e)
    End Sub

    ''' <summary>Drawn here: the base button leaves out its text when it is as low as a text box line.</summary>
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ControlPaint.DrawButton(e.Graphics, ClientRectangle, If(_pressed, ButtonState.Pushed, ButtonState.Normal))
        Dim x As Integer = 4
        If _spec.Image IsNot Nothing Then
            e.Graphics.DrawImage(_spec.Image, x, (Height - _spec.Image.Height) \ 2, _spec.Image.Width, _spec.Image.Height)
            x += _spec.Image.Width + 2
        End If
        Dim color As Color = If(Enabled, ForeColor, SystemColors.GrayText)
        TextRenderer.DrawText(e.Graphics, _spec.Text, Font, New Rectangle(x, 0, Width - x - 2, Height), color, _
                              TextFormatFlags.HorizontalCenter Or TextFormatFlags.VerticalCenter Or TextFormatFlags.SingleLine Or TextFormatFlags.NoPadding)
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then RemoveHandler _spec.Changed, AddressOf OnSpecChanged
        MyBase.Dispose(disposing)
    End Sub
End Class

''' <summary>StateCommon of an input control: only Content.Font, which is the control's font.</summary>
Public Class InputStateCommon
    Private ReadOnly _content As ContentState

    Friend Sub New(ByVal owner As Control)
        _content = New ContentState(owner)
    End Sub

    Public ReadOnly Property Content() As ContentState
        Get
            Return _content
        End Get
    End Property
End Class

Public Class ContentState
    Private ReadOnly _owner As Control

    Friend Sub New(ByVal owner As Control)
        _owner = owner
    End Sub

    Public Property Font() As Font
        Get
            Return _owner.Font
        End Get
        Set(ByVal value As Font)
            _owner.Font = value
        End Set
    End Property
End Class

Public Class KryptonComboBox
    Inherits System.Windows.Forms.ComboBox
    Implements ISupportInitialize

    ''' <summary>The combo box itself.</summary>
    Public ReadOnly Property ComboBox() As System.Windows.Forms.ComboBox
        Get
            Return Me
        End Get
    End Property

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
    End Sub
End Class

''' <summary>NumericUpDown already implements ISupportInitialize.</summary>
Public Class KryptonNumericUpDown
    Inherits NumericUpDown
End Class
