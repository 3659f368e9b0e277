' Wraps a native popup menu around a list of MenuItem objects. The native handle is created
' lazily, on the first Handle read that finds at least one item. Native items are built only by
' Expand, which the isExpanded flag tracks. Add and Insert set each item's parent and, once the
' menu is expanded, create its native item at once. After expansion, Remove and RemoveAt drop a
' list item only when the native delete succeeds. Lookups by id, by handle or by reference search
' submenus depth-first.
Imports App.Shell.a
Imports App.Shell.a.a

Namespace App.Menus

    Partial Public Class PopupMenu
        Implements IDisposable, IEnumerable(Of MenuItem)

        Public Sub New()
        End Sub

        Public Sub New(ByVal handle As IntPtr)
            Me.New(handle, MenuDefaults.None)
        End Sub

        ''' <summary>
        ''' Returns IntPtr.Zero while the menu has no items. Otherwise it creates the native menu
        ''' once and keeps it until Reset or Destroy.
        ''' </summary>
        Public ReadOnly Property Handle As IntPtr
            Get
                If Me.menuHandle = IntPtr.Zero AndAlso Me.menuItems.Count > 0 Then
                    Me.menuHandle = NativeMenuApi.CreatePopupMenu()
                End If
                Return Me.menuHandle
            End Get
        End Property

        Public ReadOnly Property Items As List(Of MenuItem)
            Get
                Return Me.menuItems
            End Get
        End Property

        ''' <summary>
        ''' Parent is set before the item is listed. When the menu is already expanded, the native
        ''' item is created at the same index, so list positions and native positions match.
        ''' </summary>
        Public Sub Insert(ByVal item As MenuItem, ByVal index As Integer)
            item.Parent = Me
            Me.menuItems.Insert(index, item)
            If Me.isExpanded Then
                item.Create(index)
            End If
        End Sub

        Public Sub Add(ByVal item As MenuItem)
            item.Parent = Me
            Me.menuItems.Add(item)
            If Me.isExpanded Then
                item.Create()
            End If
        End Sub

        Public Sub AddRange(ByVal items As IEnumerable(Of MenuItem))
            Dim item As MenuItem
            For Each item In items
                Me.Add(item)
            Next
        End Sub

        ''' <summary>
        ''' Creates native items in list order only once, and later calls do nothing until Reset.
        ''' </summary>
        Public Sub Expand()
            Dim item As MenuItem
            If Not Me.isExpanded Then
                For Each item In Me.menuItems
                    item.Create()
                Next
                Me.isExpanded = True
            End If
        End Sub

        ''' <summary>
        ''' Forgets the handle without freeing it, whereas Destroy frees it first.
        ''' </summary>
        Public Sub Reset()
            Me.isExpanded = False
            Me.menuHandle = IntPtr.Zero
        End Sub

        ''' <summary>
        ''' Frees the native menu; the items stay, and the next Handle read makes a new one.
        ''' </summary>
        Public Sub Destroy()
            If Me.menuHandle <> IntPtr.Zero Then NativeMenuApi.DestroyMenu(Me.menuHandle)
            Me.Reset()
        End Sub

        ''' <summary>
        ''' Reads the native item id at that position from menuHandle directly, so it does not
        ''' create the menu, then searches this menu and its submenus for that id.
        ''' </summary>
        Public Function GetItemAt(ByVal position As Integer) As MenuItem
            Return Me.FindById(NativeMenuApi.GetMenuItemID(Me.menuHandle, position))
        End Function

        ''' <summary>
        ''' Searches depth-first, checking each item and then its submenu before moving on. Each
        ''' visited item's SubMenu is dereferenced, so it must not be Nothing.
        ''' </summary>
        Public Function FindById(ByVal id As Integer) As MenuItem
            For Each item As MenuItem In Me.menuItems
                If item.Id = id Then
                    Return item
                End If
                Dim found As MenuItem = item.SubMenu.FindById(id)
                If found IsNot Nothing Then
                    Return found
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Reading a submenu's Handle here can create that submenu's native menu if it has items.
        ''' </summary>
        Public Function FindByHandle(ByVal handle As IntPtr) As MenuItem
            For i As Integer = 0 To Me.menuItems.Count - 1
                Dim item As MenuItem = Me.menuItems(i)
                If item.SubMenu.Handle = handle Then
                    Return item
                End If
                item = item.SubMenu.FindByHandle(handle)
                If item IsNot Nothing Then
                    Return item
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' Matches by reference and searches submenus too.
        ''' </summary>
        Public Function Contains(ByVal target As MenuItem) As Boolean
            For Each item As MenuItem In Me.menuItems
                If item Is target Then
                    Return True
                ElseIf item.SubMenu.Contains(target) Then
                    Return True
                End If
            Next
            Return False
        End Function

        Public Sub Remove(ByVal item As MenuItem)
            ' Before Expand no native item exists; after it, the item leaves the list only if the
            ' native delete succeeds, keeping list and menu positions aligned.
            If Not Me.isExpanded OrElse NativeMenuApi.DeleteMenu(Me.menuHandle, item.Index, MenuFlags.ByPosition) Then
                Me.menuItems.Remove(item)
            End If
        End Sub

        ''' <summary>
        ''' Follows the same rule as Remove, passing the position straight to the native delete.
        ''' </summary>
        Public Sub RemoveAt(ByVal index As Integer)
            If Not Me.isExpanded OrElse NativeMenuApi.DeleteMenu(Me.menuHandle, index, MenuFlags.ByPosition) Then
                Me.menuItems.Remove(Me.menuItems(index))
            End If
        End Sub

        Public Function Show(ByVal owner As IntPtr, ByVal location As Point) As Boolean
            Return NativeMenuApi.TrackPopupMenuEx(Me.Handle, TrackFlags.None, location.X, location.Y, owner, Nothing) <> 0
        End Function

        ''' <summary>
        ''' Adds NoNotify and ReturnCommand to the caller's flags and returns the native call's
        ''' result as it is.
        ''' </summary>
        Public Function ShowAndGetCommand(ByVal owner As IntPtr, ByVal flags As TrackFlags, ByVal location As Point) As Integer
            Return NativeMenuApi.TrackPopupMenuEx(Me.Handle, flags Or TrackFlags.NoNotify Or TrackFlags.ReturnCommand, location.X, location.Y, owner, Nothing)
        End Function

        ''' <summary>
        ''' Disposes items from last to first and skips empty slots. The flag keeps a second call
        ''' from disposing them again.
        ''' </summary>
        Protected Sub Dispose3(ByVal disposing As Boolean)
            If Not Me.disposed Then
                If disposing Then
                    For i As Integer = Me.menuItems.Count - 1 To 0 Step -1
                        If Me.menuItems(i) IsNot Nothing Then
                            Me.menuItems(i).Dispose()
                        End If
                    Next
                End If
            End If
            Me.disposed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.Dispose3(True)
            GC.SuppressFinalize(Me)
        End Sub

        Private Function GetGenericEnumerator() As IEnumerator(Of MenuItem) Implements IEnumerable(Of MenuItem).GetEnumerator
            Return Me.menuItems.GetEnumerator()
        End Function

        Private Function GetNonGenericEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.menuItems.GetEnumerator()
        End Function

        Private menuHandle As IntPtr
        Private menuItems As List(Of MenuItem) = New List(Of MenuItem)()
        Private isExpanded As Boolean
        Private disposed As Boolean = False
    End Class

End Namespace
