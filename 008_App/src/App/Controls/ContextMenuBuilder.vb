Namespace App.Controls
    ''' <summary>
    ''' A context menu that repeats a tool strip: one menu item per button (with its drop-down
    ''' items), each click passed on to the button; as the menu opens each item takes its
    ''' button's enabled state.
    ''' </summary>
    Public Class ContextMenuBuilder
        Public Function Build(ByVal strip As ToolStrip) As ContextMenuStrip
            Dim menu As New ContextMenuStrip()
            AddItems(menu, menu.Items, strip.Items)
            Return menu
        End Function

        Private Shared Sub AddItems(ByVal menu As ContextMenuStrip, ByVal target As ToolStripItemCollection, ByVal source As ToolStripItemCollection)
            For Each item As ToolStripItem In source
                If TypeOf item Is ToolStripSeparator Then
                    target.Add(New ToolStripSeparator())
                ElseIf TypeOf item Is ToolStripButton OrElse TypeOf item Is ToolStripDropDownItem Then
                    Dim button As ToolStripItem = item
                    Dim menuItem As New ToolStripMenuItem(button.Text, button.Image, Sub()
                                                                                          If TypeOf button Is ToolStripSplitButton Then DirectCast(button, ToolStripSplitButton).PerformButtonClick() Else button.PerformClick()
                                                                                      End Sub)
                    If TypeOf item Is ToolStripMenuItem Then menuItem.Checked = DirectCast(item, ToolStripMenuItem).Checked
                    If TypeOf item Is ToolStripDropDownItem Then AddItems(menu, menuItem.DropDownItems, DirectCast(item, ToolStripDropDownItem).DropDownItems)
                    AddHandler menu.Opening, Sub(sender, e) menuItem.Enabled = button.Enabled
                    target.Add(menuItem)
                End If
            Next
        End Sub
    End Class
End Namespace
