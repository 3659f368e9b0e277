Imports System.Runtime.InteropServices
Imports App.Shell.a

''' <summary>
''' The items of a menu and the native menu they are built into: a menu of the shell that exists
''' already (items go in at the places asked for), or a submenu made for them.
''' </summary>
Friend Class IMenuItemCollection
    Implements IEnumerable

    Private ReadOnly m_items As New List(Of IMenuItem)
    Private ReadOnly m_positions As New Dictionary(Of IMenuItem, Integer)
    Private ReadOnly m_owned As Boolean
    Private m_handle As IntPtr

    Public Sub New()
        m_owned = True
    End Sub

    Public Sub New(ByVal handle As IntPtr)
        m_handle = handle
    End Sub

    Public ReadOnly Property Items As List(Of IMenuItem)
        Get
            Return m_items
        End Get
    End Property

    ''' <summary>
    ''' The native menu; IntPtr.Zero for a submenu not built yet.
    ''' </summary>
    Public ReadOnly Property Handle As IntPtr
        Get
            Return m_handle
        End Get
    End Property

    Public Sub Add(ByVal item As IMenuItem)
        item.Parent = Me
        m_items.Add(item)
    End Sub

    Public Sub AddRange(ByVal items As IEnumerable(Of IMenuItem))
        For Each item As IMenuItem In items
            Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Adds the item to go in at the position of the native menu (items added without one go at
    ''' its end).
    ''' </summary>
    Public Sub Insert(ByVal item As IMenuItem, ByVal position As Integer)
        Add(item)
        m_positions(item) = position
    End Sub

    ''' <summary>
    ''' The item of the command id, in this menu or its submenus.
    ''' </summary>
    Public Function FindItem(ByVal commandId As Integer) As IMenuItem
        For Each item As IMenuItem In m_items
            If item.CommandId = commandId AndAlso item.IsVisible() Then Return item
            Dim found As IMenuItem = item.SubItems.FindItem(commandId)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' The item whose submenu has the native handle.
    ''' </summary>
    Public Function FindSubMenu(ByVal handle As IntPtr) As IMenuItem
        For Each item As IMenuItem In m_items
            If item.SubItems.Handle = handle AndAlso handle <> IntPtr.Zero Then Return item
            Dim found As IMenuItem = item.SubItems.FindSubMenu(handle)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the visible items into the native menu, in their order; an item with sub-items
    ''' gets a submenu built the same way.
    ''' </summary>
    Public Sub Realize()
        If m_handle = IntPtr.Zero Then m_handle = NativeMenuApi.CreatePopupMenu()
        For Each item As IMenuItem In m_items
            If Not item.IsVisible() Then Continue For
            Dim info As MenuItemInfo = item.GetItemInfo()
            If item.SubItems.Items.Count > 0 Then
                item.SubItems.Realize()
                info.Mask = info.Mask Or MenuItemInfo.MIIM_SUBMENU
                info.SubMenu = item.SubItems.Handle
            End If
            Dim position As Integer
            If Not m_positions.TryGetValue(item, position) Then position = -1
            InsertMenuItem(m_handle, position, True, info)
        Next
    End Sub

    ''' <summary>
    ''' Forgets the native menus built: the shell destroys its menu together with the submenus
    ''' in it.
    ''' </summary>
    Public Sub Destroy()
        For Each item As IMenuItem In m_items
            item.SubItems.Destroy()
        Next
        If m_owned Then m_handle = IntPtr.Zero
    End Sub

    Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
        Return m_items.GetEnumerator()
    End Function

    <DllImport("user32", CharSet:=CharSet.Unicode, EntryPoint:="InsertMenuItemW")>
    Private Shared Function InsertMenuItem(ByVal menu As IntPtr, ByVal item As Integer, ByVal byPosition As Boolean, ByRef info As MenuItemInfo) As Boolean
    End Function
End Class
