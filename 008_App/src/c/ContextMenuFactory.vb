Namespace c
    ''' <summary>
    ''' Builds context menus that repeat the commands of a tool strip.
    ''' </summary>
    Public Class ContextMenuFactory
        ''' <summary>
        ''' One menu item per button of the strip, with its text and image, and a separator per
        ''' separator; clicking an item clicks its button. As the menu opens each item takes its
        ''' button's enabled state.
        ''' </summary>
        Public Function InitMenu(ByVal strip As ToolStrip) As ContextMenuStrip
            Dim menu As New ContextMenuStrip
            For Each item As ToolStripItem In strip.Items
                If TypeOf item Is ToolStripSeparator Then
                    menu.Items.Add(New ToolStripSeparator)
                ElseIf TypeOf item Is ToolStripButton Then
                    Dim button As ToolStripItem = item
                    Dim entry As ToolStripItem = menu.Items.Add(button.Text, button.Image, Sub(sender, e) button.PerformClick())
                    AddHandler menu.Opening, Sub(sender, e) entry.Enabled = button.Enabled
                End If
            Next
            Return menu
        End Function
    End Class
End Namespace
