' Shows a tray menu as a ToolStrip hosted in a drop-down container, with a dark custom-painted
' background. The constructor creates the strip, sets it as the container's content and fixes its
' flow layout, padding and renderer. On opening, the window is brought to the foreground and the
' strip is resized to its preferred size. The nested renderer paints a top gradient, a solid body
' and a bottom gradient band. The nested strip shows its own tooltip through ToolTipHelper when
' the pointer reaches a different item.
Imports System.Drawing.Drawing2D
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit

Namespace App
Friend Class TrayMenuDropDown
    Inherits DropDownContainer

    Private Class TrayMenuRenderer
        Inherits ToolStripRenderer


        Private Shared ReadOnly BorderDarkColor As Color = Color.FromArgb(84, 84, 84)
        Private Shared ReadOnly BorderLightColor As Color = Color.FromArgb(181, 181, 181)
        Private Shared ReadOnly BorderDarkPen As New Pen(BorderDarkColor)
        Private Shared ReadOnly BorderLightPen As New Pen(BorderLightColor)
        Private Shared ReadOnly TopGradientStartColor As Color = Color.FromArgb(139, 140, 140)
        Private Shared ReadOnly TopGradientEndColor As Color = Color.FromArgb(72, 73, 74)
        Private Shared ReadOnly BodyColor As Color = Color.FromArgb(27, 29, 31)
        Private Shared ReadOnly BottomGradientEndColor As Color = Color.FromArgb(19, 20, 21)
        Private Const GradientHeight As Integer = 15
        ''' <summary>
        ''' The brush covers the 15 pixels from y=0, matching the top band filled in
        ''' OnRenderToolStripBackground.
        ''' </summary>
        Private Shared ReadOnly TopGradientBrush As LinearGradientBrush = New LinearGradientBrush(New Rectangle(0, 0, 1, 15), TopGradientStartColor, TopGradientEndColor, LinearGradientMode.Vertical)
        Private Shared ReadOnly BodyBrush As SolidBrush = New SolidBrush(BodyColor)

        Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
            Dim bounds As New Rectangle(System.Drawing.Point.Empty, e.ToolStrip.Size)
            With e.Graphics
                .FillRectangle(TopGradientBrush, 0, 0, bounds.Width, 15)
                ' This is the height left after the two 15-pixel bands. For example, a 100-pixel
                ' strip gets a 70-pixel body from y=15, and a strip 30 pixels or shorter gets
                ' none.
                Dim middleHeight As Integer = bounds.Height - 30
                If middleHeight > 0 Then
                    .FillRectangle(BodyBrush, 0, 15, bounds.Width, middleHeight)
                End If
                Dim rect As Rectangle = bounds
                rect.Y = bounds.Bottom - 15
                rect.Height = 15
                ' The bottom band starts at the body colour, so it joins the body without a seam.
                ' It is created and disposed on each paint.
                Using bottomBrush As New LinearGradientBrush(rect, BodyColor, BottomGradientEndColor, LinearGradientMode.Vertical)
                    .FillRectangle(bottomBrush, rect)
                End Using
                ' Two one-pixel lines, dark then light, are drawn over the first rows of the top
                ' gradient.
                .DrawLine(BorderDarkPen, 0, 0, bounds.Width, 0)
                .DrawLine(BorderLightPen, 0, 1, bounds.Width, 1)
            End With
        End Sub 'OnRenderToolStripBackground

    End Class
    Public ReadOnly MenuStrip As System.Windows.Forms.ToolStrip


    Protected Overrides Sub OnOpening(ByVal e As System.ComponentModel.CancelEventArgs)
        NativeWindowHelper.SetForegroundWindow(Me.Handle)
        ' AutoSize is off, so the strip is sized here before each opening, using a 300 by 300
        ' proposed size.
        Me.MenuStrip.Size = Me.MenuStrip.GetPreferredSize(New Size(300, 300))
        MyBase.OnOpening(e)
    End Sub

    Public Sub New()
        Me.MenuStrip = New TrayMenuStrip()
        Me.ApplyStyle(DropDownStyle.Flat)
        MyBase.SetContent(Me.MenuStrip)
        Me.FocusOnOpen = False
        Me.MenuStrip.AutoSize = False
        Me.MenuStrip.Renderer = New TrayMenuRenderer()
        Me.MenuStrip.LayoutStyle = ToolStripLayoutStyle.Flow
        Me.MenuStrip.Padding = New Padding(0, 4, 0, 3)
    End Sub

    Private Class TrayMenuStrip
        Inherits ToolStrip

        Private tipHelper As New ToolTipHelper()
        Private hoveredItem As ToolStripItem

        Public Sub New()
            MyBase.New()
            ' Built-in item tooltips are off, so OnMouseMove can show ToolTipText through
            ' tipHelper instead.
            Me.ShowItemToolTips = False
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            Dim itemAt As ToolStripItem = Me.GetItemAt(e.Location)
            If itemAt Is Nothing Then
                Me.hoveredItem = Nothing
                Me.tipHelper.Hide()
            Else
                ' The tooltip is shown only when the pointer enters a new item, so moving within
                ' one item does not show it again.
                If Me.hoveredItem Is Nothing OrElse Me.hoveredItem IsNot itemAt Then
                    Me.hoveredItem = itemAt
                    Me.tipHelper.Show(itemAt.ToolTipText, ToolTipIcon.None)
                End If
            End If
            MyBase.OnMouseMove(e)
        End Sub 'OnMouseMove

    End Class


End Class
End Namespace
