' Stand-in for the Krypton toolkit (ComponentFactory.Krypton.Toolkit): palette, renderer and KryptonManager.
Imports System.ComponentModel

''' <summary>Colours and fonts of a theme.</summary>
Public Interface IPalette
    Function GetBackColor1(ByVal style As PaletteBackStyle, ByVal state As PaletteState) As Color
    Function GetContentShortTextColor1(ByVal style As PaletteContentStyle, ByVal state As PaletteState) As Color
    Function GetRibbonTextFont(ByVal state As PaletteState) As Font
    Function GetRenderer() As IRenderer
End Interface

''' <summary>The only palette of the stand-in: system colours and the default control font.</summary>
Friend Class SystemPalette
    Implements IPalette

    Private ReadOnly _renderer As New PlainRenderer()

    Public Function GetBackColor1(ByVal style As PaletteBackStyle, ByVal state As PaletteState) As Color Implements IPalette.GetBackColor1
        If style = PaletteBackStyle.PanelAlternate Then Return SystemColors.ControlLight
        Return SystemColors.Control
    End Function

    Public Function GetContentShortTextColor1(ByVal style As PaletteContentStyle, ByVal state As PaletteState) As Color Implements IPalette.GetContentShortTextColor1
        Return SystemColors.ControlText
    End Function

    Public Function GetRibbonTextFont(ByVal state As PaletteState) As Font Implements IPalette.GetRibbonTextFont
        Return Control.DefaultFont
    End Function

    Public Function GetRenderer() As IRenderer Implements IPalette.GetRenderer
        Return _renderer
    End Function
End Class

''' <summary>A palette that passes every question to another one (the system palette when none is given).</summary>
Public Class PaletteRedirect
    Implements IPalette

    Private ReadOnly _target As IPalette

    Public Sub New(ByVal target As IPalette)
        If target Is Nothing Then target = KryptonManager.CurrentGlobalPalette
        _target = target
    End Sub

    Public Function GetBackColor1(ByVal style As PaletteBackStyle, ByVal state As PaletteState) As Color Implements IPalette.GetBackColor1
        Return _target.GetBackColor1(style, state)
    End Function

    Public Function GetContentShortTextColor1(ByVal style As PaletteContentStyle, ByVal state As PaletteState) As Color Implements IPalette.GetContentShortTextColor1
        Return _target.GetContentShortTextColor1(style, state)
    End Function

    Public Function GetRibbonTextFont(ByVal state As PaletteState) As Font Implements IPalette.GetRibbonTextFont
        Return _target.GetRibbonTextFont(state)
    End Function

    Public Function GetRenderer() As IRenderer Implements IPalette.GetRenderer
        Return _target.GetRenderer()
    End Function
End Class

''' <summary>Background colours of one back style, asked of a redirect.</summary>
Public Class PaletteBackInheritRedirect
    Private ReadOnly _redirect As PaletteRedirect

    Public Sub New(ByVal redirect As PaletteRedirect)
        _redirect = redirect
    End Sub

    Public Property Style() As PaletteBackStyle = PaletteBackStyle.PanelClient

    Public Function GetBackColor1(ByVal state As PaletteState) As Color
        Return _redirect.GetBackColor1(Style, state)
    End Function
End Class

''' <summary>Background of a ribbon part: a selected tab is light, a hovered one lighter than the rest.</summary>
Public Class PaletteRibbonBackInheritRedirect
    Private ReadOnly _redirect As PaletteRedirect
    Private ReadOnly _style As PaletteRibbonBackStyle

    Public Sub New(ByVal redirect As PaletteRedirect, ByVal style As PaletteRibbonBackStyle)
        _redirect = redirect
        _style = style
    End Sub

    Friend Function BackColor(ByVal state As PaletteState) As Color
        If _style = PaletteRibbonBackStyle.RibbonTab Then
            If (state And PaletteState.Checked) <> 0 Then Return SystemColors.Window
            If (state And PaletteState.Tracking) <> 0 Then Return SystemColors.ControlLightLight
        End If
        Return SystemColors.Control
    End Function
End Class

''' <summary>Text colour of a ribbon part.</summary>
Public Class PaletteRibbonTextInheritRedirect
    Private ReadOnly _redirect As PaletteRedirect
    Private ReadOnly _style As PaletteRibbonTextStyle

    Public Sub New(ByVal redirect As PaletteRedirect, ByVal style As PaletteRibbonTextStyle)
        _redirect = redirect
        _style = style
    End Sub

    Public Function GetRibbonTextColor(ByVal state As PaletteState) As Color
        Return _redirect.GetContentShortTextColor1(PaletteContentStyle.LabelNormalPanel, state)
    End Function
End Class

Public Interface IRenderer
    ReadOnly Property RenderRibbon() As IRenderRibbon
End Interface

Public Interface IRenderRibbon
    ''' <summary>Draws the back of a ribbon part in rect; returns the memento to pass to the next call.</summary>
    Function DrawRibbonBack(ByVal context As RenderContext, ByVal rect As Rectangle, ByVal state As PaletteState, _
                            ByVal palette As PaletteRibbonBackInheritRedirect, ByVal orientation As TabAlignment, _
                            ByVal composition As Boolean, ByVal memento As IDisposable) As IDisposable
End Interface

''' <summary>The renderer of the stand-in: a plain fill with a thin border.</summary>
Friend Class PlainRenderer
    Implements IRenderer, IRenderRibbon

    Public ReadOnly Property RenderRibbon() As IRenderRibbon Implements IRenderer.RenderRibbon
        Get
            Return Me
        End Get
    End Property

    Public Function DrawRibbonBack(ByVal context As RenderContext, ByVal rect As Rectangle, ByVal state As PaletteState, _
                                   ByVal palette As PaletteRibbonBackInheritRedirect, ByVal orientation As TabAlignment, _
                                   ByVal composition As Boolean, ByVal memento As IDisposable) As IDisposable Implements IRenderRibbon.DrawRibbonBack
        If rect.Width <= 0 OrElse rect.Height <= 0 Then Return memento
        Using brush As New SolidBrush(palette.BackColor(state))
            context.Graphics.FillRectangle(brush, rect)
        End Using
        Using pen As New Pen(SystemColors.ControlDark)
            context.Graphics.DrawRectangle(pen, rect.X, rect.Y, rect.Width - 1, rect.Height - 1)
        End Using
        Return memento
    End Function
End Class

''' <summary>What a renderer draws on: the control, its Graphics and the area to draw.</summary>
Public Class RenderContext
    Implements IDisposable

    Private ReadOnly _control As Control
    Private ReadOnly _graphics As Graphics
    Private ReadOnly _clipRect As Rectangle
    Private ReadOnly _renderer As IRenderer

    Public Sub New(ByVal control As Control, ByVal graphics As Graphics, ByVal clipRect As Rectangle, ByVal renderer As IRenderer)
        _control = control
        _graphics = graphics
        _clipRect = clipRect
        _renderer = renderer
    End Sub

    Public ReadOnly Property Graphics() As Graphics
        Get
            Return _graphics
        End Get
    End Property

    ''' <summary>The Graphics belongs to the caller's paint event; nothing to free.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
    End Sub
End Class

''' <summary>Holds the global palette. Setting GlobalPaletteMode to a new value raises GlobalPaletteChanged.</summary>
Public Class KryptonManager
    Inherits Component

    Private Shared ReadOnly _palette As IPalette = New SystemPalette()
    Private Shared _mode As PaletteModeManager = PaletteModeManager.Office2007Blue

    Public Shared Event GlobalPaletteChanged As EventHandler

    ''' <summary>Kept only; forms keep the system's window frame.</summary>
    Public Shared Property AllowFormChrome() As Boolean = True

    Public Shared ReadOnly Property CurrentGlobalPalette() As IPalette
        Get
            Return _palette
        End Get
    End Property

    Public Property GlobalPaletteMode() As PaletteModeManager
        Get
            Return _mode
        End Get
        Set(ByVal value As PaletteModeManager)
            If value = _mode Then Return
            _mode = value
            RaiseEvent GlobalPaletteChanged(Me, EventArgs.Empty)
        End Set
    End Property
End Class
