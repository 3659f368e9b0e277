' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): buttons, check boxes and radio buttons.

Public Class KryptonButton
    Inherits Button

    Private ReadOnly _values As ButtonValues

    Public Sub New()
        _values = New ButtonValues(Me)
    End Sub

    Public ReadOnly Property Values() As ButtonValues
        Get
            Return _values
        End Get
    End Property
End Class

''' <summary>A button that picks a colour: a click opens a colour dialog; the colour shows as a strip under the text.</summary>
Public Class KryptonColorButton
    Inherits KryptonButton

    Private _selectedColor As Color = Color.Red

    Public Property SelectedColor() As Color
        Get
            Return _selectedColor
        End Get
        Set(ByVal value As Color)
            _selectedColor = value
            Invalidate()
        End Set
    End Property

    ''' <summary>Kept only; the stand-in has no split drop-down part.</summary>
    Public Property Splitter() As Boolean = True

    Protected Overrides Sub OnClick(ByVal e As EventArgs)
        Using dialog As New ColorDialog()
            dialog.Color = _selectedColor
            If dialog.ShowDialog(FindForm()) = DialogResult.OK Then SelectedColor = dialog.Color
        End Using
        MyBase.OnClick(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Using brush As New SolidBrush(_selectedColor)
            e.Graphics.FillRectangle(brush, 4, Height - 8, Math.Max(0, Width - 8), 4)
        End Using
    End Sub
End Class

''' <summary>A button whose drop-down is its ContextMenuStrip, shown under it by PerformDropDown.</summary>
Public Class KryptonDropButton
    Inherits KryptonButton

    Public Sub PerformDropDown()
        If ContextMenuStrip IsNot Nothing Then ContextMenuStrip.Show(Me, New Point(0, Height))
    End Sub
End Class

Public Class KryptonCheckBox
    Inherits CheckBox

    Private ReadOnly _values As ContentValues
    Private _labelStyle As LabelStyle = LabelStyle.Normal

    Public Sub New()
        _values = New ContentValues(Me)
        AutoSize = True
    End Sub

    Public ReadOnly Property Values() As ContentValues
        Get
            Return _values
        End Get
    End Property

    ''' <summary>Kept only; the text is drawn in the control's font.</summary>
    Public Property LabelStyle() As LabelStyle
        Get
            Return _labelStyle
        End Get
        Set(ByVal value As LabelStyle)
            _labelStyle = value
        End Set
    End Property
End Class

Public Class KryptonRadioButton
    Inherits RadioButton

    Private ReadOnly _values As ContentValues

    Public Sub New()
        _values = New ContentValues(Me)
        AutoSize = True
    End Sub

    Public ReadOnly Property Values() As ContentValues
        Get
            Return _values
        End Get
    End Property
End Class
