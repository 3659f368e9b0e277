Imports System.Drawing.Imaging
Imports Shell

Namespace App.Controls
    <Flags()>
    Public Enum PopupFlags
        None = 0
        Checked = 1
        Disabled = 2
    End Enum
    Public Enum MenuSide
        Left
        Center
        Right
    End Enum
    Public Enum Selection
        None
        [Single]
        Multiple
        All
    End Enum
    Public Enum Spacing
        Tight
        Normal
        Loose
    End Enum
    ' A repeat of App.Menus.PopupMenu whose item type is a wrong class (TreeNodeChangeEventArgs);
    ' left out of the build, App.Menus.PopupMenu is the one built.
#If False Then
    Partial Public Class PopupMenu
        Implements IDisposable, IEnumerable(Of TreeNodeChangeEventArgs)

        Public Sub New()
        End Sub

        Public Sub New(ByVal hMenu As IntPtr)
            Me.New(hMenu, PopupFlags.None)
        End Sub

        Public ReadOnly Property Handle As IntPtr
            Get
                ' The native menu is created on first read, and only when there are items. An
                ' empty menu returns IntPtr.Zero. The handle is kept until Reset.
                If menuHandle = IntPtr.Zero AndAlso menuItems.Count > 0 Then
                    menuHandle = Global.c.a.NativeMethods.CreatePopupMenu()
                End If
                Return menuHandle
            End Get
        End Property

        Public ReadOnly Property Items As List(Of TreeNodeChangeEventArgs)
            Get
                Return menuItems
            End Get
        End Property

        Public Sub InsertAt(ByVal item As TreeNodeChangeEventArgs, ByVal index As Integer)
            item.SetOwner(Me)
            menuItems.Insert(index, item)
        End Sub

        Public Sub Add(ByVal item As TreeNodeChangeEventArgs)
            item.SetOwner(Me)
            menuItems.Add(item)
            ' After Realize has run, it will not run again, so a new item must be created here.
            If isRealized Then item.Create()
        End Sub

        Public Sub AddRange(ByVal newItems As IEnumerable(Of TreeNodeChangeEventArgs))
            Dim item As TreeNodeChangeEventArgs
            For Each item In newItems
                Me.Add(item)
            Next
        End Sub

        ''' <summary>
        ''' Runs only once. Items are created in list order.
        ''' </summary>
        Public Sub Realize()
            Dim item As TreeNodeChangeEventArgs
            If Not isRealized Then
                For Each item In menuItems
                    item.Create()
                Next

                isRealized = True
            End If
        End Sub

        ''' <summary>
        ''' Only clears the handle and the realized state; items and the native menu are not
        ''' released. The next Realize creates every item again.
        ''' </summary>
        Public Sub Reset()
            isRealized = False
            menuHandle = IntPtr.Zero
        End Sub

        Public Function GetItemByPosition(ByVal position As Integer) As TreeNodeChangeEventArgs
            Return Me.FindById(Global.c.a.NativeMethods.GetMenuItemID(menuHandle, position))
        End Function

        ''' <summary>
        ''' Searches depth-first and checks an item before its submenu. Every item must have a
        ''' non-null SubMenu, because it is read for each one.
        ''' </summary>
        Public Function FindById(ByVal id As Integer) As TreeNodeChangeEventArgs
            For Each item As TreeNodeChangeEventArgs In menuItems
                If item.GetNode() = id Then Return item
                Dim found As TreeNodeChangeEventArgs = item.SubMenu.FindById(id)
                If Not (found Is Nothing) Then Return found
            Next

            Return Nothing
        End Function

        Public Function FindByHandle(ByVal hMenu As IntPtr) As TreeNodeChangeEventArgs
            For index As Integer = 0 To menuItems.Count - 1
                Dim item As TreeNodeChangeEventArgs = menuItems(index)
                ' Reading Handle creates the submenu's native menu if it has items. A submenu with
                ' no items has a zero handle, so searching for IntPtr.Zero matches the first such
                ' item.
                If item.SubMenu.Handle = hMenu Then Return item
                item = item.SubMenu.FindByHandle(hMenu)
                If Not (item Is Nothing) Then Return item
            Next

            Return Nothing
        End Function

        Public Function ContainsItem(ByVal target As TreeNodeChangeEventArgs) As Boolean
            For Each item As TreeNodeChangeEventArgs In menuItems
                ' Matches by reference, not by value equality.
                If item Is target Then Return True
                If item.SubMenu.ContainsItem(target) Then Return True
            Next

            Return False
        End Function

        Public Sub Remove(ByVal item As TreeNodeChangeEventArgs)
            ' item.OtherNode is passed as a position. The list changes only when the native delete
            ' succeeds, so a zero menu handle leaves both unchanged.
            If Global.c.a.NativeMethods.DeleteMenu(menuHandle, item.OtherNode, Global.c.a.a.MenuItemFlags.ByPosition) Then menuItems.Remove(item)
        End Sub

        Public Sub RemoveAt(ByVal position As Integer)
            ' position must index both the native menu and menuItems, so both must keep the same
            ' order.
            If Global.c.a.NativeMethods.DeleteMenu(menuHandle, position, Global.c.a.a.MenuItemFlags.ByPosition) Then menuItems.Remove(menuItems.Item(position))
        End Sub

        Public Function Show(ByVal owner As IntPtr, ByVal position As System.Drawing.Point) As Boolean
            Return Not (Global.c.a.NativeMethods.TrackPopupMenuEx(Me.Handle, Global.c.a.a.TrackPopupFlags.LeftAlign, position.X, position.Y, owner, Nothing) = 0)
        End Function

        Public Function TrackSelection(ByVal owner As IntPtr, ByVal flags As Global.c.a.a.TrackPopupFlags, ByVal position As System.Drawing.Point) As Integer
            ' The caller's flags are kept, and NoNotify and ReturnCmd are always added.
            Return Global.c.a.NativeMethods.TrackPopupMenuEx(Me.Handle, flags Or Global.c.a.a.TrackPopupFlags.NoNotify Or Global.c.a.a.TrackPopupFlags.ReturnCmd, position.X, position.Y, owner, Nothing)
        End Function

        Protected Sub ReleaseItems(ByVal disposing As Boolean)
            Dim index As Integer
            If Not isDisposed Then
                If disposing Then
                    ' Items are disposed in reverse order, and Nothing entries are skipped. The
                    ' list itself is not cleared.
                    For index = menuItems.Count - 1 To 0 Step -1
                        If Not (menuItems(index) Is Nothing) Then menuItems(index).Dispose()
                    Next
                End If
            End If

            ' Set even when disposing is False, so a later call disposes nothing.
            isDisposed = True
        End Sub

        Public Overloads Sub Dispose() Implements IDisposable.Dispose
            Me.ReleaseItems(True)
            GC.SuppressFinalize(Me)
        End Sub

        Private Function GetEnumerator() As IEnumerator(Of TreeNodeChangeEventArgs) Implements IEnumerable(Of TreeNodeChangeEventArgs).GetEnumerator
            Return menuItems.GetEnumerator()
        End Function

        Private Function GetNonGenericEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return menuItems.GetEnumerator()
        End Function
        Private menuHandle As IntPtr
        Private menuItems As New List(Of TreeNodeChangeEventArgs)
        Private isRealized As Boolean
        Private isDisposed As Boolean = False
    End Class
#End If
    <Flags()>
    Public Enum ExtendedFlags
        None = 0         'Chưa chỉ định
        Alpha = &H200000
        Beta = &H400000
        Gamma = &H800000
        Delta = &H1000000
        Epsilon = &H2000000
        Zeta = &H8000000
        Eta = &H10000000
        Theta = &H40000000
        ''' <summary>
        ''' As an Integer this literal is the sign bit, -2147483648.
        ''' </summary>
        Iota = &H80000000
    End Enum
End Namespace

Namespace Shell
    Partial Public NotInheritable Class ScreenLayout
        Implements IEnumerable(Of DisplayMonitor)
        ''' <summary>
        ''' The single instance is built once, when the type is first used, and loads the monitors
        ''' then.
        ''' </summary>
        Shared Sub New()
            defaultInstance = New ScreenLayout
        End Sub

        Private Sub New()
            LoadMonitors()
        End Sub
        ''' <summary>
        ''' Each monitor's index is the count so far, so monitors are numbered from 0 in enumeration
        ''' order. minLeft and minTop start at 0 and only decrease; a monitor at left -1920 sets
        ''' minLeft to -1920. Returning True continues the enumeration.
        ''' </summary>
        Private Function MonitorEnumProc(ByVal hMonitor As IntPtr, ByVal hdc As IntPtr, ByRef rect As Global.Shell.a.b.MenuItem, ByVal data As IntPtr) As Boolean
            Dim monitor As New DisplayMonitor(hMonitor, monitors.Count)
            If monitor.IsPrimary Then primary = monitor
            monitors.Add(monitor)
            If minLeft > monitor.Bounds.Left Then minLeft = monitor.Bounds.Left
            If minTop > monitor.Bounds.Top Then minTop = monitor.Bounds.Top
            Return True
        End Function
        Public ReadOnly Property Count As Integer
            Get
                Return monitors.Count
            End Get
        End Property
        Default Public ReadOnly Property Item(ByVal index As Integer) As DisplayMonitor
            Get
                Return monitors.Item(index)
            End Get
        End Property
        Private Function GetNonGenericEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return monitors.GetEnumerator
        End Function
        Private Function GetEnumerator() As IEnumerator(Of DisplayMonitor) Implements IEnumerable(Of DisplayMonitor).GetEnumerator
            Return monitors.GetEnumerator
        End Function
        Public ReadOnly Property TotalSize As System.Drawing.Size
            Get
                Return screenSize
            End Get
        End Property
        Public ReadOnly Property Bounds As System.Drawing.Rectangle
            Get
                ' The origin is the smallest left and top seen, which is 0 or negative.
                Return New System.Drawing.Rectangle(minLeft, minTop, Me.TotalSize.Width, Me.TotalSize.Height)
            End Get
        End Property
        Public ReadOnly Property PrimaryMonitor As DisplayMonitor
            Get
                Return primary
            End Get
        End Property
        Public Function CaptureScreen() As Bitmap
            With Me.TotalSize
                Dim screenImage As New Bitmap(.Width, Me.TotalSize.Height, PixelFormat.Format32bppArgb)
                Dim g As Graphics = Graphics.FromImage(screenImage)
                ' The copy starts at the desktop origin (minLeft, minTop), and its size comes from TotalSize.
                g.CopyFromScreen(minLeft, minTop, 0, 0, screenImage.Size)
                g.Dispose()
                Return screenImage
            End With
        End Function
        Public Function CaptureScreen(ByVal backColor As System.Drawing.Color) As Bitmap
            With Me.TotalSize
                Dim screenImage As New Bitmap(.Width, Me.TotalSize.Height, PixelFormat.Format32bppArgb)
                Dim g As Graphics = Graphics.FromImage(screenImage)
                ' Clearing first fills any pixels the copy leaves unset. Otherwise a new 32bpp
                ' ARGB bitmap stays transparent black there.
                g.Clear(backColor)
                g.CopyFromScreen(minLeft, minTop, 0, 0, screenImage.Size)
                g.Dispose()
                Return screenImage
            End With
        End Function

        Public Function CaptureScreen(ByVal width As Integer, ByVal height As Integer) As Bitmap
            With Me.TotalSize
                Dim screenImage As New Bitmap(.Width, Me.TotalSize.Height, PixelFormat.Format32bppArgb)
                Dim g As Graphics = Graphics.FromImage(screenImage)
                g.CopyFromScreen(minLeft, minTop, 0, 0, screenImage.Size)
                g.Dispose()

                ' Scales the full capture to width by height without keeping the aspect ratio.
                ' Both must be positive. The full-size image is disposed afterwards.
                Dim scaledImage As New Bitmap(screenImage, width, height)
                screenImage.Dispose()
                Return scaledImage
            End With
        End Function

        Private monitors As New List(Of DisplayMonitor)
        Private screenSize As Drawing.Size
        Private minLeft As Integer
        Private minTop As Integer
        Private primary As DisplayMonitor
        Private Shared defaultInstance As ScreenLayout
    End Class
End Namespace
