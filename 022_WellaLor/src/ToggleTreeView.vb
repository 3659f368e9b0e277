''' <summary>
''' A tree of settings as the Advanced page of Folder Options shows them: groups with their picture,
''' check boxes and radio buttons. A click on an enabled node changes it, which raises BeforeCheck and
''' AfterCheck as the tree's own check boxes do.
''' </summary>
Friend Class ToggleTreeView
    Inherits TreeView

    Public Enum NodeKind
        Group
        CheckBox
        RadioButton
    End Enum

    ''' <summary>
    ''' How a node is drawn, and whether a click changes it.
    ''' </summary>
    Public Class TreeNodeState
        Public Type As NodeKind
        Public Image As Image
        Public Enabled As Boolean = True
    End Class

    Private ReadOnly _states As New Dictionary(Of TreeNode, TreeNodeState)

    Public Sub SetExtendSource(ByVal node As TreeNode, ByVal state As TreeNodeState)
        _states(node) = state
    End Sub

    ''' <summary>
    ''' A node that was given no state is a group.
    ''' </summary>
    Public Function GetExtendSource(ByVal node As TreeNode) As TreeNodeState
        Dim state As TreeNodeState = Nothing
        If Not _states.TryGetValue(node, state) Then state = New TreeNodeState
        Return state
    End Function

    ''' <summary>
    ''' A check box turns over; a radio button is set and the radio buttons beside it are cleared.
    ''' </summary>
    Protected Overrides Sub OnNodeMouseClick(ByVal e As TreeNodeMouseClickEventArgs)
        MyBase.OnNodeMouseClick(e)
        Dim state As TreeNodeState = GetExtendSource(e.Node)
        If e.Button <> MouseButtons.Left OrElse Not state.Enabled Then Return
        Select Case state.Type
            Case NodeKind.CheckBox
                e.Node.Checked = Not e.Node.Checked
            Case NodeKind.RadioButton
                If e.Node.Checked Then Return
                e.Node.Checked = True
                For Each sibling As TreeNode In If(e.Node.Parent Is Nothing, Nodes, e.Node.Parent.Nodes)
                    If sibling IsNot e.Node AndAlso GetExtendSource(sibling).Type = NodeKind.RadioButton Then sibling.Checked = False
                Next
        End Select
        Invalidate()
    End Sub

    Protected Overrides Sub OnDrawNode(ByVal e As DrawTreeNodeEventArgs)
        Dim state As TreeNodeState = GetExtendSource(e.Node)
        Dim x As Integer = e.Node.Level * Indent + 2
        Dim glyph As New Rectangle(x, e.Bounds.Y + (e.Bounds.Height - 13) \ 2, 13, 13)
        e.Graphics.FillRectangle(SystemBrushes.Window, 0, e.Bounds.Y, Width, e.Bounds.Height)
        Select Case state.Type
            Case NodeKind.CheckBox
                ControlPaint.DrawCheckBox(e.Graphics, glyph, If(e.Node.Checked, ButtonState.Checked, ButtonState.Normal) Or If(state.Enabled, ButtonState.Normal, ButtonState.Inactive))
            Case NodeKind.RadioButton
                ControlPaint.DrawRadioButton(e.Graphics, glyph, If(e.Node.Checked, ButtonState.Checked, ButtonState.Normal) Or If(state.Enabled, ButtonState.Normal, ButtonState.Inactive))
            Case Else
                If state.Image IsNot Nothing Then e.Graphics.DrawImage(state.Image, x, e.Bounds.Y + (e.Bounds.Height - 16) \ 2, 16, 16)
        End Select
        TextRenderer.DrawText(e.Graphics, e.Node.Text, Font, New Point(x + 18, e.Bounds.Y + 1), If(state.Enabled, ForeColor, SystemColors.GrayText))
    End Sub
End Class
