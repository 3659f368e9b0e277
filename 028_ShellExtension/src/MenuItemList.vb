''' <summary>
''' Holds menu items and tracks one custom item, the ShellMenuItem marked active. That item is kept
''' after the other items and left out of VisibleCount and CheckedCount. SetCustomEnabled(True)
''' creates it once, marks it active and visible and appends it; later calls move it back to the
''' end. SetCustomEnabled(False) detaches it and forgets it. After items are loaded,
''' RestoreCustomItem finds it again by scanning for an active item, and the last active one wins.
''' FindItemById checks each top-level ShellMenuItem's MenuId, then asks that item's
''' SubItems.FindItem with the id as an integer, returning the first hit or Nothing.
''' </summary>
Friend NotInheritable Class MenuItemList
    Inherits IMenuItemCollection

    Private m_customItem As ShellMenuItem
    Public IsCustomEnabled As Boolean

    Public Sub New()
    End Sub

    Public Sub New(ByVal handle As IntPtr)
        MyBase.New(handle)
    End Sub

    Public Function HasCustomItem() As Boolean
        Return Not GetCustomItem() Is Nothing
    End Function

    Public Sub SetCustomEnabled(ByVal enabled As Boolean)
        If enabled Then
            If m_customItem Is Nothing Then
                m_customItem = New ShellMenuItem
                m_customItem.SetActive(True)
                m_customItem.SetVisible(True)
                Add(m_customItem)
            Else
                MoveCustomItemToEnd()
            End If
        ElseIf Not m_customItem Is Nothing Then
            m_customItem.Detach()
            m_customItem = Nothing
        End If
    End Sub

    Public Function GetCustomItem() As ShellMenuItem
        Return m_customItem
    End Function

    Public Function VisibleCount() As Integer
        If m_customItem Is Nothing Then
            Return Items.Count
        Else
            Return Items.Count - 1
        End If
    End Function

    Public Function CheckedCount() As Integer
        Dim count As Integer
        For Each item As IMenuItem In Items
            If item.Checked Then count += 1
        Next
        If m_customItem Is Nothing OrElse Not m_customItem.Checked Then Return count
        Return count - 1
    End Function

    Public Sub MoveCustomItemToEnd()
        If Not m_customItem Is Nothing Then
            Dim index As Integer = m_customItem.GetIndex()
            If index > -1 AndAlso index < Items.Count - 1 Then
                Items.RemoveAt(index)
                Items.Add(m_customItem)
            End If
        End If
    End Sub

    Public Sub RestoreCustomItem()
        For Each item As ShellMenuItem In Items
            If item.IsActive() Then m_customItem = item
        Next
    End Sub

    Public Function FindItemById(ByVal id As BelvaNia.MenuID) As ShellMenuItem
        For Each item As IMenuItem In Items
            If TypeOf item Is ShellMenuItem Then
                If DirectCast(item, ShellMenuItem).MenuId = id Then Return DirectCast(item, ShellMenuItem)
                item = item.SubItems.FindItem(CInt(id))
                If Not item Is Nothing Then Return DirectCast(item, ShellMenuItem)
            End If
        Next
        Return Nothing
    End Function
End Class
