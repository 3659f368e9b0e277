' A fixed-size control shows a picker image that the user drags onto another window to choose it.
' A left-button press starts picking: it swaps in a custom cursor, calls HideWindow on a wrapper
' of the form that hosts the control, and highlights the window under the mouse. Each move while
' picking updates the highlight. Release calls RestoreWindow, clears the highlight and raises
' WindowSelected with the last highlighted window. The isPicking flag links the mouse handlers and
' also keeps the image from being painted during a pick.
Imports System.ComponentModel
Imports Shell
Imports My.Resources

Namespace App.Controls
<DefaultEvent("WindowSelected")>
Public NotInheritable Class WindowPickerControl
    Inherits Control

    Public Delegate Sub WindowSelectedHandler(window As IconLoader)

    Public Event WindowSelected As WindowSelectedHandler
    ''' <summary>
    ''' The shared constructor sets this once from GetDC with a zero handle, which in Win32 gives
    ''' the device context of the whole screen.
    ''' </summary>
    Private Shared screenDc As IntPtr
    Private Shared ReadOnly pickerImage As Bitmap
    Public Property IgnoreOwnWindow As Boolean = True
    Public Property SelectTopLevel As Boolean = True
    Private isPicking As Boolean
    Private hoveredWindow As IconLoader
    ''' <summary>
    ''' True only while hoveredWindow has a highlight drawn, so a window whose highlight was removed
    ''' gets highlighted again.
    ''' </summary>
    Private hoveredHighlighted As Boolean
    Private ownWindow As IconLoader
    Private pickCursor As Cursor
    Shared Sub New()
        screenDc = NativeMethods.GetDC(IntPtr.Zero)
        pickerImage = ImageResources.PickerImage
    End Sub
    Public Sub New()
        SetStyle(ControlStyles.SupportsTransparentBackColor, True)
        ' Minimum and maximum are both the image size, so the control cannot be resized away from
        ' the picker image.
        Me.MinimumSize = pickerImage.Size
        Me.MaximumSize = Me.MinimumSize
    End Sub
    
    Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button = MouseButtons.Left Then
            Me.isPicking = True
            ' The cursor file is loaded on the first press only and reused on later presses.
            If Me.pickCursor Is Nothing Then
                Dim cursorHandle As IntPtr = NativeMethods.LoadCursorFromFile(AppPaths.ApplicationFolder & "\Resource\Wizard.cur")
                Me.pickCursor = New Cursor(cursorHandle)
            End If
            Cursor.Current = Me.pickCursor
            ' A new wrapper of the hosting form is made on each press, and OnMouseUp restores this
            ' same wrapper.
            Me.ownWindow = New IconLoader(Me.FindForm)
            Me.ownWindow.HideWindow()
            ' The repaint lets OnPaintBackground, now seeing isPicking True, skip the image, and
            ' the first hover update runs at once instead of waiting for a mouse move.
            Invalidate()
            UpdateHoveredWindow()
        End If
    End Sub
    
    Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
        MyBase.OnMouseUp(e)
        If e.Button = MouseButtons.Left Then
            Me.isPicking = False
            If Me.ownWindow IsNot Nothing Then Me.ownWindow.RestoreWindow()
            If Me.hoveredWindow IsNot Nothing Then
                Me.hoveredWindow.RemoveHighlight()
                ' Releasing over no highlighted window raises no event, and clearing the field
                ' afterwards keeps the next pick from starting with an old target.
                RaiseEvent WindowSelected(Me.hoveredWindow)
                Me.hoveredWindow = Nothing
            End If
            Invalidate()
        End If
    End Sub
    
    Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If Me.isPicking Then UpdateHoveredWindow()
    End Sub
    Private Sub UpdateHoveredWindow()
        Dim window As IconLoader = IconLoader.FromPoint(Control.MousePosition)
        ' This test looks at the window directly under the cursor, before any top-level lookup,
        ' and returning here leaves any earlier highlight as it was.
        If Me.IgnoreOwnWindow AndAlso window.ProcessId = AppPaths.CurrentProcessId Then Return
        If Me.SelectTopLevel Then window = window.TopLevelWindow
        ' When TopLevelWindow gives Nothing, the highlight is removed but hoveredWindow is kept,
        ' so a release at this point still selects it.
        If window Is Nothing Then
            If Me.hoveredWindow IsNot Nothing Then Me.hoveredWindow.RemoveHighlight()
            Me.hoveredHighlighted = False
            Return
        End If
        ' Windows are compared by Handle, so a new wrapper for the same window does not highlight
        ' it again unless its highlight was removed.
        If Me.hoveredWindow Is Nothing OrElse Me.hoveredWindow.Handle <> window.Handle OrElse Not Me.hoveredHighlighted Then
            If Me.hoveredWindow IsNot Nothing Then Me.hoveredWindow.RemoveHighlight()
            Me.hoveredWindow = window
            Me.hoveredWindow.Highlight()
            Me.hoveredHighlighted = True
        End If
    End Sub
    
    Protected Overrides Sub OnPaintBackground(e As PaintEventArgs)
        MyBase.OnPaintBackground(e)
        ' While picking, only the base background is painted, so the image is gone from the
        ' control until the button is released.
        If Me.isPicking Then Return
        e.Graphics.DrawImage(pickerImage, 0, 0, pickerImage.Width, pickerImage.Height)
    End Sub

End Class
End Namespace
