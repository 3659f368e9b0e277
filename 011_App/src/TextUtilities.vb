''' <summary>
''' Helpers for config data: one turns each "{ET}" marker in a setting's string value into a CR-LF
''' line break, and the other uses ListHelpers.MoveItemAt to place named child nodes at the front in
''' the given order.
''' </summary>
Friend NotInheritable Class TextUtilities
    Public Shared ReadOnly DefaultOptions As New ConfigNode.IniParser() With {._encoding = System.Text.Encoding.UTF8}

    Public Shared Function ReadExpandedText(ByVal setting As ConfigNode.Setting) As String
        If (setting.Value IsNot Nothing) Then
            Return DirectCast(setting.Value, String).Replace("{ET}", vbCrLf)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Sub ReorderItems(ByVal node As ConfigNode, ByVal names As IEnumerable(Of String))
        Dim l_index As Integer
        Dim l_itemId As Integer
        For Each l_name As String In names
            l_itemId = node.Childs.IndexOfNode(l_name)
            If (l_itemId >= 0) Then
                ' Found names take target slots 0, 1, 2 in order, and names not found are skipped
                ' without using up a slot.
                ListHelpers.MoveItemAt(Of ConfigNode)(node.Childs, l_itemId, l_index)
                l_index += 1
            End If
        Next
    End Sub
End Class
