' Keeps a snapshot of a list view control reached through its window handle: the item count, the
' item texts, and which items carry the selected state bit, exposed as "checked" flags and
' indices. The constructor calls Refresh, which first sends the count queries and then the
' per-item state and text queries. The getters return the cached arrays themselves, so callers
' share them and see old values until Refresh runs again. SetAllChecked and SetItemChecked send
' LVM_SETITEMSTATE with only the selected bit in the mask, where index -1 applies it to every
' item. Neither updates the cache. With five items and items 1 and 4 selected, the flags are
' {False, True, False, False, True} and the indices {1, 4}. An empty list leaves zero-length
' arrays. When nothing is selected, Refresh skips the state queries and every flag stays False.
Partial Public NotInheritable Class ListViewHelper
    Private Const LVIS_SELECTED As Integer = 2
    Private Const LVIS_FOCUSED As Integer = 1

    Private m_handle As IntPtr
    Private m_itemCount As Integer
    Private m_checked() As Boolean
    Private m_texts() As String
    Private m_checkedIndices() As Integer

    Public Sub New(ByVal handle As IntPtr)
        m_handle = handle
        Refresh()
    End Sub

    Public Function GetHandle() As IntPtr
        Return m_handle
    End Function

    Public Function GetItemCount() As Integer
        Return m_itemCount
    End Function

    Public Function GetCheckedFlags() As Boolean()
        Return m_checked
    End Function

    Public Function GetCheckedIndices() As Integer()
        Return m_checkedIndices
    End Function

    Public Function GetTexts() As String()
        Return m_texts
    End Function

    Public Sub Refresh()
        m_itemCount = QueryItemCount()
        Dim checkedCount As Integer = QueryCheckedCount()
        ReDim m_checked(m_itemCount - 1), m_texts(m_itemCount - 1)
        ReDim m_checkedIndices(checkedCount - 1)

        If checkedCount = 0 Then
            For index As Integer = 0 To m_itemCount - 1
                m_texts(index) = GetItemText(index)
            Next
        Else
            checkedCount = 0
            For index As Integer = 0 To m_itemCount - 1
                If IsItemChecked(index) Then
                    m_checked(index) = True
                    m_checkedIndices(checkedCount) = index
                    checkedCount += 1
                End If
                m_texts(index) = GetItemText(index)
            Next
        End If
    End Sub

    Public Sub SetAllChecked(ByVal checked As Boolean)
        Dim item As ListItemState
        item = Nothing
        If checked Then
            ' Selecting and deselecting both touch only the selected bit.
            item.State = 2
            item.StateMask = 2
        Else
            item.State = 0
            item.StateMask = 2
        End If
        MessageNative.SendMessage(m_handle, 4139, CType(-1, IntPtr), item) 'LVM_SETITEMSTATE
    End Sub

    Public Sub SetItemChecked(ByVal index As Integer, ByVal checked As Boolean)
        Dim item As ListItemState
        item = Nothing
        If checked Then
            item.State = 2
            item.StateMask = 2
        Else
            item.State = 0
            item.StateMask = 2
        End If
        MessageNative.SendMessage(m_handle, 4139, CType(index, IntPtr), item) 'LVM_SETITEMSTATE
    End Sub

    Private Function QueryItemCount() As Integer
        Return MessageNative.SendMessage(m_handle, NativeEventSource.LVM_GETITEMCOUNT, IntPtr.Zero, IntPtr.Zero).ToInt32()
    End Function

    Private Function QueryCheckedCount() As Integer
        Return CInt(MessageNative.SendMessage(m_handle, NativeEventSource.LVM_GETSELECTEDCOUNT, IntPtr.Zero, IntPtr.Zero))
    End Function

    Private Function IsItemChecked(ByVal index As Integer) As Boolean
        Return MessageNative.SendMessage(m_handle, NativeEventSource.LVM_GETITEMSTATE, CType(index, IntPtr), CType(LVIS_SELECTED, IntPtr)) <> IntPtr.Zero
    End Function
End Class
