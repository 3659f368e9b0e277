' Draws a TabControl in the style of the current Krypton global palette, rendering the control
' back, each tab back and each tab's text through the palette's ribbon renderer. Palette objects,
' the text format and the page back color live in shared fields. The shared constructor builds
' them and rebuilds them on every global palette change, so all instances paint alike. Each
' instance that tracks the palette also subscribes to recolor its pages, and unsubscribes when
' tracking is switched off or it is disposed.
Imports System.Drawing.Drawing2D
Imports ComponentFactory.Krypton.Toolkit
Imports System.Windows.Forms.VisualStyles


Namespace App.Controls
Public Class RibbonTabControl
    Inherits TabControl

    Private Shared m_renderer As IRenderer
    Private Shared m_palette As IPalette
    Private Shared m_tabPalette As PaletteRibbonBackInheritRedirect
    Private Shared m_textPalette As PaletteRibbonTextInheritRedirect
    Private Shared m_backPalette As PaletteRibbonBackInheritRedirect
    ''' <summary>
    ''' Both state objects are returned by DrawRibbonBack and handed back to it on the next call,
    ''' shared by all instances; one serves the control back, the other every tab.
    ''' </summary>
    Private Shared defaultSelectedTabState As IDisposable
    Private Shared defaultBackgroundState As IDisposable
    Private Shared controlLinearBrushBack As System.Drawing.Color
    Private Shared tabstringformat As StringFormat
    Private Shared SupportsTheme As Boolean
    Const TabTextMargin = 4
    Private m_tracksGlobalPalette As Boolean

    Shared Sub New()
        ' Evaluated once per process, so OnPaintBackground does not follow later changes to visual
        ' styles.
        SupportsTheme = VisualStyleInformation.IsSupportedByOS And VisualStyleInformation.IsEnabledByUser
        tabstringformat = New StringFormat(StringFormatFlags.NoWrap)
        tabstringformat.Alignment = StringAlignment.Center
        tabstringformat.LineAlignment = StringAlignment.Center

        UpdateGlobalPalette()
        ' This handler is added before any instance subscribes, so it runs before each instance's
        ' ThemeChanged and controlLinearBrushBack is already current when pages are recolored.
        AddHandler KryptonManager.GlobalPaletteChanged, AddressOf OnGlobalPaletteChanged
    End Sub

    Private Shared Sub OnGlobalPaletteChanged(ByVal sender As Object, ByVal e As EventArgs)
        UpdateGlobalPalette()
    End Sub

    Private Shared Sub UpdateGlobalPalette()

        m_palette = KryptonManager.CurrentGlobalPalette
        m_renderer = m_palette.GetRenderer()

        Dim basepalette = New PaletteRedirect(m_palette)
        m_tabPalette = New PaletteRibbonBackInheritRedirect(basepalette, PaletteRibbonBackStyle.RibbonTab)
        m_textPalette = New PaletteRibbonTextInheritRedirect(basepalette, CType(6, PaletteRibbonTextStyle))
        m_backPalette = New PaletteRibbonBackInheritRedirect(basepalette, PaletteRibbonBackStyle.RibbonGroupArea)
        controlLinearBrushBack = KryptonManager.CurrentGlobalPalette.GetBackColor1(CType(50, PaletteBackStyle), PaletteState.Normal)
    End Sub

    Public Sub New()
        SetStyle(ControlStyles.UserPaint Or ControlStyles.ResizeRedraw Or _
        ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        ' Tracking starts as False, so this call takes the full path and subscribes the instance.
        SetTracksGlobalPalette(True)
    End Sub

    Protected Overrides Sub OnPaint(e As Windows.Forms.PaintEventArgs)

        Dim backRect As Rectangle = DisplayRectangle
        ' Inflating by the 4 px margin extends the back past the page area: a display rectangle at
        ' (4, 26) of 192 by 70 becomes (0, 22) of 200 by 78.
        backRect.Inflate(TabTextMargin, TabTextMargin)
        Using context As New RenderContext(Me, e.Graphics, e.ClipRectangle, m_renderer)
            ' Let the global renderer draw the back of the entire tab control
            defaultBackgroundState = m_renderer.RenderRibbon.DrawRibbonBack(context, backRect, PaletteState.Normal, m_backPalette, Alignment, True, defaultBackgroundState)

            For index As Integer = 0 To TabCount - 1
                DrawTab(index, context)
            Next
        End Using
    End Sub
    Protected Overrides Sub OnPaintBackground(ByVal pevent As PaintEventArgs)
        If SupportsTheme Then
            ButtonRenderer.DrawParentBackground(pevent.Graphics, pevent.ClipRectangle, Me)
        Else
            pevent.Graphics.Clear([Parent].BackColor)
        End If
    End Sub

    Private Sub DrawTab(index As Integer, context As RenderContext)
        Dim tabrect As Rectangle = GetTabRect(index)
        Dim state As PaletteState

        ' Checked is combined as a flag with Tracking or Normal, so a hovered selected tab paints
        ' as both; when disabled, hover is ignored.
        If Enabled Then
            state = If(tabrect.Contains(PointToClient(MousePosition)), PaletteState.Tracking, PaletteState.Normal)
            If SelectedIndex = index Then
                state = state Or PaletteState.Checked
            End If
        Else
            state = PaletteState.Normal
            If SelectedIndex = index Then
                state = state Or PaletteState.Checked
            End If
        End If

        ' The tab back is raised 2 px and grown 1 px, so a tab at Y 2 with height 20 is drawn from
        ' Y 0 to 21.
        tabrect.Y -= 2
        tabrect.Height += 1
        defaultSelectedTabState = m_renderer.RenderRibbon.DrawRibbonBack(context, tabrect, state, m_tabPalette, Alignment, True, defaultSelectedTabState)

        ' Draw text in the tab area
        Using textBrush As New SolidBrush(m_textPalette.GetRibbonTextColor(state))
            ' Text is centred without wrapping in the adjusted rectangle, using the palette's font
            ' and color for the same state.
            context.Graphics.DrawString(TabPages(index).Text, m_palette.GetRibbonTextFont(state), textBrush, tabrect, tabstringformat)
        End Using
    End Sub

    Public Function GetTracksGlobalPalette() As Boolean
        Return m_tracksGlobalPalette
    End Function

    Public Sub SetTracksGlobalPalette(value As Boolean)
        ' Exiting on an unchanged value keeps the handler from being added twice or removed when
        ' absent.
        If m_tracksGlobalPalette = value Then Exit Sub
        m_tracksGlobalPalette = value
        If value Then
            If Not Me.DesignMode Then
                AllSetBackColor()
            End If
            ' The static event keeps a reference to this control until
            ' SetTracksGlobalPalette(False) or Dispose removes the handler.
            AddHandler ComponentFactory.Krypton.Toolkit.KryptonManager.GlobalPaletteChanged, AddressOf ThemeChanged
        Else
            RemoveHandler ComponentFactory.Krypton.Toolkit.KryptonManager.GlobalPaletteChanged, AddressOf ThemeChanged
        End If
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then
            SetTracksGlobalPalette(False)
        End If
        MyBase.Dispose(disposing)
    End Sub

    Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
        ' Only tracking instances at run time color new pages; Padding is cleared for every added
        ' control in any mode.
        If Not Me.DesignMode And m_tracksGlobalPalette Then
            e.Control.BackColor = controlLinearBrushBack
        End If
        e.Control.Padding = System.Windows.Forms.Padding.Empty
        MyBase.OnControlAdded(e)
    End Sub
    Private Sub ThemeChanged(sender As Object, e As EventArgs)
        If Not Me.DesignMode Then
            AllSetBackColor()
        End If
    End Sub
    Private Sub AllSetBackColor()
        For Each tab As TabPage In Me.TabPages
            tab.BackColor = controlLinearBrushBack
        Next
    End Sub
End Class
End Namespace
