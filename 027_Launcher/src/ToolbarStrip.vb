Imports System.ComponentModel

''' <summary>
''' The form's text extender, which also keeps each control's theme styles (back style, colour
''' style, font scaling). The suite draws every control in the system colours, so the styles are
''' kept for the theme and change nothing on screen.
''' </summary>
<ProvideProperty("BackStyle", GetType(Control)), ProvideProperty("ColorStyle", GetType(Control)), ProvideProperty("FontScaling", GetType(Control))> _
Friend Class ToolbarStrip
    Inherits MineLor.CommonTextProvider

    Private ReadOnly _backStyles As New Dictionary(Of Control, Integer)
    Private ReadOnly _colorStyles As New Dictionary(Of Control, Integer)
    Private ReadOnly _fixedFonts As New HashSet(Of Control)

    Public Sub SetBackStyle(ByVal target As Control, ByVal style As Integer)
        _backStyles(target) = style
    End Sub

    Public Function GetBackStyle(ByVal target As Control) As Integer
        Dim style As Integer
        _backStyles.TryGetValue(target, style)
        Return style
    End Function

    Public Sub SetColorStyle(ByVal target As Control, ByVal style As Integer)
        _colorStyles(target) = style
    End Sub

    Public Function GetColorStyle(ByVal target As Control) As Integer
        Dim style As Integer
        _colorStyles.TryGetValue(target, style)
        Return style
    End Function

    Public Sub SetFontScaling(ByVal target As Control, ByVal scaling As Boolean)
        If scaling Then _fixedFonts.Remove(target) Else _fixedFonts.Add(target)
    End Sub

    Public Function GetFontScaling(ByVal target As Control) As Boolean
        Return Not _fixedFonts.Contains(target)
    End Function
End Class
