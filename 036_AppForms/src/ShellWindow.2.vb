' Subclasses a host window through NativeWindow and routes its messages to handlers or private
' events: activation, non-client painting and mouse input, sizing, system commands and metric
' changes. Messages with a Case arm are consumed, and only Case Else and a WM_NCDESTROY for
' another window reach the base WndProc. A copy of the host's system menu is built lazily, given
' entries from menu-capable features, and rebuilt whenever the host's menu handle changes. New
' command IDs are allocated downward below &HF000 so they reach HandleCommand rather than
' HandleSysCommand. Caption items are laid out right to left from the frame edge, and the
' _hoverItem/_pressedItem pair turns a non-client press and release into an item click, an item
' menu or a close.
Imports System.Runtime.InteropServices
Imports c
Imports c.a
Imports c.a.a
Imports c.a.b
Imports c.c

Partial Friend NotInheritable Class ShellWindow
    Inherits NativeWindow
    Implements IDisposable

    ''' <summary>
    ''' Because no handled arm calls MyBase.WndProc, moving a message from Case Else into its own
    ''' arm also removes the default handling for that message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Select Case CType(m.Msg, WindowMessage)
            Case WindowMessage.WM_ACTIVATE
                ' The low word of wParam carries the activation state, so the high word is dropped
                ' before the cast.
                Me.OnActivate(CType(NativeHelpers.LowWord(CInt(m.WParam)), ActivateState))
            Case WindowMessage.WM_ENABLE
                RaiseEvent VisibilityChanged(m.WParam <> IntPtr.Zero)
            Case WindowMessage.WM_ENTERSIZEMOVE
                Me.BeginSizeMove()
            Case WindowMessage.WM_EXITSIZEMOVE
                Me.EndSizeMove()
            Case WindowMessage.WM_INITMENUPOPUP
                ' The high word of lParam is nonzero only when the popup being opened is the
                ' window menu, so other popups never trigger a menu rebuild.
                If NativeHelpers.HighWord(CInt(m.LParam)) <> 0 Then
                    Me.EnsureMenu(m.Result)
                End If
            Case WindowMessage.WM_NCACTIVATE
                If Me._canShowButtons Then
                    Me.HandleNcActivate(m.WParam <> IntPtr.Zero)
                End If
            Case WindowMessage.WM_NCCALCSIZE
                If Me._hasCaption Then
                    Me.LayoutItems(LayoutLevel.Position)
                End If
            Case WindowMessage.WM_NCDESTROY
                ' WM_NCDESTROY messages are closed on only when lParam equals the host handle; any
                ' other value is passed on to the base procedure.
                If m.LParam = Me._hostWindow.Handle Then
                    Me.Close(CloseMode.Destroyed)
                Else
                    MyBase.WndProc(m)
                End If
            Case WindowMessage.WM_NCPAINT
                If Me._canShowButtons Then
                    Me.PaintFrame(m.WParam)
                End If
            Case WindowMessage.WM_NCMOUSELEAVE
                Me.CheckForeground()
            Case WindowMessage.WM_NCMOUSEMOVE
                Me.HandleNcMouseMove(NativeHelpers.ToPoint(m.LParam))
            Case WindowMessage.WM_NCLBUTTONDBLCLK
                RaiseEvent ContextMenuPrepared(m.Result)
            Case WindowMessage.WM_NCLBUTTONDOWN
                Me.TryStartHover(m.Result)
            Case WindowMessage.WM_NCRBUTTONUP
                Me.RaiseMouseUp(m.WParam, NativeHelpers.ToPoint(m.LParam))
            Case WindowMessage.WM_NCRBUTTONDOWN
                Me.BeginMouseDown(m.WParam, m.Result)
            Case WindowMessage.WM_LBUTTONUP
                If Me._hasCaption Then
                    Me.EndHover(m.Result)
                End If
            Case WindowMessage.WM_RBUTTONUP
                Me.CompleteDrag(m.Result)
            Case WindowMessage.WM_WINDOWPOSCHANGING
                ' The handler receives the structure by reference, and it is copied back into the
                ' message buffer only when the handler reports a change, so the system sees the
                ' adjusted values.
                Dim rect As NativeRect = DirectCast(Marshal.PtrToStructure(m.LParam, GetType(NativeRect)), NativeRect)
                Dim changed As Boolean
                Me.OnPositionChanging(rect, changed)
                If changed Then
                    Marshal.StructureToPtr(rect, m.LParam, True)
                End If
            Case WindowMessage.WM_WINDOWPOSCHANGED
                Dim rect As NativeRect = DirectCast(Marshal.PtrToStructure(m.LParam, GetType(NativeRect)), NativeRect)
                Me.OnPositionChanged(rect)
            Case WindowMessage.WM_SETTEXT
                If Me._canShowButtons Then
                    Me.NotifyItemsReset()
                End If
                RaiseEvent TextReceived(Marshal.PtrToStringAuto(m.LParam))
            Case WindowMessage.WM_SETICON
                If Me._canShowButtons Then
                    Me.NotifyItemsReset()
                End If
                RaiseEvent Refreshed()
            Case WindowMessage.WM_STYLECHANGING
                Dim position As NativePoint = DirectCast(Marshal.PtrToStructure(m.LParam, GetType(NativePoint)), NativePoint)
                Dim changed As Boolean
                RaiseEvent KeyPressed(CType(CInt(m.WParam), CommandId), position, changed)
                If changed Then
                    Marshal.StructureToPtr(position, m.LParam, True)
                End If
            Case WindowMessage.WM_STYLECHANGED
                Me.OnStyleChanged(CType(CInt(m.WParam), CommandId))
            Case WindowMessage.WM_SYSCOMMAND
                Dim command As Integer = m.WParam.ToInt32()
                ' Values above &HF000 are system commands, and the mask &HFFF0 (65520) clears the
                ' low four bits, so &HF012 is dispatched as &HF010. Values from 1 up to &HF000
                ' itself go to HandleCommand, and zero is ignored, which covers a dismissed menu
                ' forwarded by ShowContextMenu.
                If command > &HF000 Then
                    Me.HandleSysCommand(CType(command And 65520, SysCommand), m.LParam, m.Result)
                ElseIf command > 0 Then
                    Me.HandleCommand(command)
                End If
            Case WindowMessage.WM_SETTINGCHANGE
                Select Case CType(CInt(m.WParam), NotifyCode)
                    ' Only border, non-client and icon metric changes alter item sizes, so every
                    ' other setting is ignored here.
                    Case NotifyCode.SPI_SETBORDER, NotifyCode.SPI_SETNONCLIENTMETRICS, NotifyCode.SPI_SETICONMETRICS
                        Me.LayoutItems(LayoutLevel.Metrics)
                End Select
            Case WindowMessage.WM_USER
                ' wParam selects the close mode: 0 is a user request and 1 is a shutdown. Any
                ' other value is ignored.
                Select Case CInt(m.WParam)
                    Case 0
                        Me.Close(CloseMode.UserRequest)
                    Case 1
                        Me.Close(CloseMode.Shutdown)
                End Select
            Case Else
                MyBase.WndProc(m)
        End Select
    End Sub

    ''' <summary>
    ''' Records every ID of the menu and, recursively, of its submenus in _messageIds, so that
    ''' AllocateMenuId never reuses one. It then resets _nextFreeId to 61439 (&amp;HEFFF), the top
    ''' of the range that WndProc sends to HandleCommand.
    ''' </summary>
    Private Sub RebuildMenu(ByVal menu As PopupMenu)
        For Each entry As MenuEntry In menu.Items
            Me._messageIds.Add(entry.Id)
            Me.RebuildMenu(entry.SubMenu)
        Next
        Me._nextFreeId = 61439
    End Sub

    ''' <summary>
    ''' Walks down from _nextFreeId past taken IDs and reserves the first free one. For example, if
    ''' 61439 and 61438 are taken, it returns 61437, and the next call starts there, finds it taken,
    ''' and returns 61436.
    ''' </summary>
    Private Function AllocateMenuId() As Integer
        Do While Me._messageIds.Contains(Me._nextFreeId)
            Me._nextFreeId = Me._nextFreeId - 1
        Loop
        Me._messageIds.Add(Me._nextFreeId)
        Return Me._nextFreeId
    End Function

    ''' <summary>
    ''' Wraps the host's system menu, or a new empty menu when the host has none. Feature entries
    ''' are added only when _hasMenuItems is set, and only a wrapped host menu has its IDs
    ''' re-collected before insertion.
    ''' </summary>
    Private Sub CreateMenu()
        Dim menuHandle As IntPtr = Me._hostWindow.GetSystemMenu()
        If Me._hasMenuItems Then
            If menuHandle = IntPtr.Zero Then
                Me._contextMenu = New PopupMenu()
            Else
                Me._contextMenu = New PopupMenu(menuHandle)
                Me._messageIds.Clear()
                Me.RebuildMenu(Me._contextMenu)
            End If
            ' Insertion starts two items before the end so the last two original items stay last.
            ' With 7 items, a separator goes at 5 and features at 6, 7 and so on. With 2 or fewer
            ' items the index is 0, so no separator is added and features go on top.
            Dim index As Integer = If(Me._contextMenu.Items.Count > 1, Me._contextMenu.Items.Count - 2, 0)
            If index > 0 Then
                Me._contextMenu.Insert(New MenuEntry() With {.IsSeparator = True}, index)
                index = index + 1
            End If
            For Each item As Feature In Me._features
                If item.Has(Feature.Capability.Menu) Then
                    ' A menu-capable feature may return Nothing, and it then takes no slot.
                    Dim entry As MenuEntry = item.GetMenuEntry()
                    If entry IsNot Nothing Then
                        Me._contextMenu.Insert(entry, index)
                        index = index + 1
                    End If
                End If
            Next
            Me._contextMenu.Expand()
        ElseIf menuHandle = IntPtr.Zero Then
            Me._contextMenu = New PopupMenu()
        Else
            Me._contextMenu = New PopupMenu(menuHandle)
        End If
    End Sub

    Private Sub DisposeMenu()
        If Me._contextMenu IsNot Nothing Then
            Me._contextMenu.Destroy()
        End If
    End Sub

    ''' <summary>
    ''' Creates the menu on first use, since _contextMenu is dereferenced unconditionally below.
    ''' </summary>
    Public Sub ShowContextMenu(ByVal ownerHandle As IntPtr)
        If Me._contextMenu Is Nothing Then
            Me.EnsureMenu(False)
        End If
        ' The owner is brought to the foreground before tracking so that the menu closes when the
        ' user clicks elsewhere.
        NativeMethods.SetForegroundWindow(ownerHandle)
        ' With NoNotify and ReturnCommand, the chosen ID is returned instead of posted, and it is
        ' 0 when nothing was chosen.
        Dim menuItemId As Integer = Me._contextMenu.ShowAndGetCommand(ownerHandle, TrackFlags.NoNotify Or TrackFlags.ReturnCommand, Control.MousePosition)
        ' The choice, including 0, is forwarded to the host as WM_SYSCOMMAND, which takes the same
        ' command path as a native menu pick.
        Me._hostWindow.SendMessage(WindowMessage.WM_SYSCOMMAND, New IntPtr(menuItemId), IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' The first menu-capable feature that claims the ID stops the search, and an unclaimed ID is
    ''' dropped silently.
    ''' </summary>
    Private Sub HandleCommand(ByVal commandId As Integer)
        For Each item As Feature In Me._features
            If item.Has(Feature.Capability.Menu) AndAlso item.HandleCommand(commandId) Then
                Return
            End If
        Next
    End Sub

    ''' <summary>
    ''' Works like EnsureMenu, but updates entries whenever a menu exists and then notifies the host
    ''' with RefreshMessage, passing wParam 3 and the menu handle.
    ''' </summary>
    Private Sub RefreshMenu()
        If Me._contextMenu Is Nothing Then
            Me.CreateMenu()
        ElseIf Me._hostWindow.GetSystemMenu() <> Me._contextMenu.Handle Then
            Me._contextMenu.Destroy()
            Me.CreateMenu()
        End If
        If Me._contextMenu IsNot Nothing Then
            If Me._hasMenuItems Then
                For Each item As Feature In Me._features
                    item.UpdateMenuEntry()
                Next
            End If
            Me._hostWindow.SendMessage(CType(RefreshMessage, WindowMessage), New IntPtr(3), Me._contextMenu.Handle)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the menu when none exists or when the host's system menu handle no longer matches
    ''' the wrapped one. It only ever sets created to True, so callers must start it at False to
    ''' detect a rebuild.
    ''' </summary>
    Private Sub EnsureMenu(ByRef created As Boolean)
        If Me._contextMenu Is Nothing Then
            Me.CreateMenu()
            created = True
        ElseIf Me._hostWindow.GetSystemMenu() <> Me._contextMenu.Handle Then
            Me._contextMenu.Destroy()
            Me.CreateMenu()
            created = True
        End If
        If Me._contextMenu IsNot Nothing AndAlso Me._hasMenuItems Then
            For Each item As Feature In Me._features
                item.UpdateMenuEntry()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Metrics recomputes item size, levels below Position also recompute the edge offset, and
    ''' every level ends by repositioning items. Nothing happens when there are no active features.
    ''' </summary>
    Private Sub LayoutItems(ByVal level As LayoutLevel)
        If Me._activeFeatures.Count = 0 Then
            Return
        End If
        If level = LayoutLevel.Metrics Then
            If Me._isHorizontal Then
                Me._itemWidth = _captionButtonWidth
                Me._itemHeight = _captionButtonHeight
            Else
                Me._itemWidth = _smallItemWidth
                Me._itemHeight = _smallItemHeight
            End If
            Me._lastBounds.Height = Me._itemHeight
            Me._lastBounds.Width = 0
            Me._layoutReady = True
        End If
        If level < LayoutLevel.Position Then
            Me._edgeOffset = 0
            ' The reserved width covers the native caption buttons. With an item width of 18, a
            ' system menu and a minimize or maximize box on a non-horizontal frame give 18 + 36 =
            ' 54, and context help instead gives 36.
            If (Me._titleInfo And WindowFrameStyle.WS_SYSMENU) <> 0 Then
                Me._edgeOffset = Me._edgeOffset + Me._itemWidth
                If Not Me._isHorizontal Then
                    If (Me._extendedStyle And WindowExStyle.WS_EX_CONTEXTHELP) <> 0 Then
                        Me._edgeOffset = Me._edgeOffset + Me._itemWidth
                    ElseIf (Me._titleInfo And WindowFrameStyle.WS_MINIMIZEBOX) <> 0 OrElse (Me._titleInfo And WindowFrameStyle.WS_MAXIMIZEBOX) <> 0 Then
                        Me._edgeOffset = Me._edgeOffset + Me._itemWidth * 2
                    End If
                End If
            End If
        End If
        ' If sizes were never computed, the method recurses once at Metrics level, which sets
        ' _layoutReady and then lays out. This avoids positioning with zero sizes.
        If Not Me._layoutReady Then
            Me.LayoutItems(LayoutLevel.Metrics)
        Else
            Dim frameSize As Size = Me._hostWindow.GetFrameSize()
            Me._lastBounds.Y = frameSize.Height
            Dim windowSize As Size = Me._hostWindow.GetWindowSize()
            ' Each item steps left by one width before it is placed, so the first active feature
            ' is rightmost. With a window width of 800, frame 8, offset 54 and width 18, the start
            ' is 738, items go at 720 and then 702, and _lastBounds becomes X 702 with width 36.
            Dim rectangle As Rectangle = New Rectangle(windowSize.Width - frameSize.Width - Me._edgeOffset, Me._lastBounds.Y, Me._itemWidth, Me._itemHeight)
            For Each item As Feature In Me._activeFeatures
                rectangle.X = rectangle.X - Me._itemWidth
                item.SetBounds(rectangle)
            Next
            Me._lastBounds.X = rectangle.X
            Me._lastBounds.Width = Me._activeFeatures.Count * Me._itemWidth
        End If
    End Sub

    ''' <summary>
    ''' Replaces the captured window DC and the Graphics drawn through it together, so _canvas
    ''' always targets the current _captureHandle.
    ''' </summary>
    Private Sub RecreateCanvas()
        Me._hostWindow.ReleaseDC(Me._captureHandle)
        If Me._canvas IsNot Nothing Then
            Me._canvas.Dispose()
        End If
        Me._captureHandle = Me._hostWindow.GetWindowDC()
        Me._canvas = Graphics.FromHdc(Me._captureHandle)
    End Sub

    ''' <summary>
    ''' Runs after a caption text or icon change, so that each active item drops its cached state
    ''' before the next paint.
    ''' </summary>
    Private Sub NotifyItemsReset()
        For Each item As Feature In Me._activeFeatures
            item.ResetState()
        Next
    End Sub

    ''' <summary>
    ''' Descends one level into FeatureGroups, where the group itself is not tested for ShellItem
    ''' capability, and appends to _pendingItems without removing duplicates.
    ''' </summary>
    Private Sub CollectAppBarItems()
        For Each item As Feature In Me._features
            If TypeOf item Is FeatureGroup Then
                Dim groupItems As FeatureCollection = CType(item, FeatureGroup).GetItems()
                For Each child As Feature In groupItems
                    If child.Has(Feature.Capability.ShellItem) Then
                        _pendingItems.Add(child.GetShellItem())
                    End If
                Next
            ElseIf item.Has(Feature.Capability.ShellItem) Then
                _pendingItems.Add(item.GetShellItem())
            End If
        Next
    End Sub

    ''' <summary>
    ''' Marshals HandleShellItem through _layoutCache.Invoke only while _hotKeyEnabled is set, and
    ''' returns False on both paths.
    ''' </summary>
    Private Function InvokeOnUi(ByVal shellItem As ShellItem) As Boolean
        If Not Me._hotKeyEnabled Then
            Return False
        End If
        _layoutCache.Invoke(New ShellItemCallback(Of ShellItem)(AddressOf Me.HandleShellItem), New Object() {shellItem})
        Return False
    End Function

    ''' <summary>
    ''' Unloads every feature, including one level into groups, whose shell item equals the
    ''' argument, not just the first match. It always returns False.
    ''' </summary>
    Private Function RemoveItemsMatching(ByVal shellItem As ShellItem) As Boolean
        If Not Me._hotKeyEnabled Then
            Return False
        End If
        For Each item As Feature In Me._features
            If TypeOf item Is FeatureGroup Then
                Dim groupItems As FeatureCollection = CType(item, FeatureGroup).GetItems()
                For Each child As Feature In groupItems
                    If child.Has(Feature.Capability.ShellItem) AndAlso ShellItem.AreEqual(child.GetShellItem(), shellItem) Then
                        child.Unload()
                    End If
                Next
            ElseIf item.Has(Feature.Capability.ShellItem) AndAlso ShellItem.AreEqual(item.GetShellItem(), shellItem) Then
                item.Unload()
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' These events are Private, so only code inside this class can subscribe to them.
    ''' </summary>
    Private Event ItemsChanged As ItemsChangedEventHandler
    Private Event VisibilityChanged As VisibilityChangedEventHandler
    Private Event SelectionChanged As SelectionChangedEventHandler
    Private Event MenuOpened As MenuOpenedEventHandler
    Private Event MenuRequested As MenuRequestedEventHandler
    Private Event HoverStarted As HoverStartedEventHandler
    Private Event HoverEnded As HoverEndedEventHandler
    Private Event ButtonPressed As ButtonPressedEventHandler
    Private Event ButtonReleased As ButtonReleasedEventHandler
    Private Event IconChanged As IconChangedEventHandler
    Private Event TooltipRequested As TooltipRequestedEventHandler
    Private Event ThemeChanged As ThemeChangedEventHandler
    Private Event ScrollRequested As ScrollRequestedEventHandler
    Private Event DisplayChanged As DisplayChangedEventHandler
    Private Event DragStarted As DragStartedEventHandler
    Private Event DragEnded As DragEndedEventHandler
    Private Event ItemDropped As ItemDroppedEventHandler
    Private Event ItemMoved As ItemMovedEventHandler
    Private Event ForegroundLost As ForegroundLostEventHandler
    Private Event SizeChanged As SizeChangedEventHandler
    Private Event ContextMenuPrepared As ContextMenuPreparedEventHandler
    Private Event MouseMoved As MouseMovedEventHandler
    Private Event KeyPressed As KeyPressedEventHandler
    Private Event LayoutChanged As LayoutChangedEventHandler
    Private Event TextReceived As TextReceivedEventHandler
    Private Event Refreshed As RefreshedEventHandler

    ''' <summary>
    ''' Applies only in compact mode. Foreground is lost when no window is in front or the root
    ''' owner of the front window is not the host, and the flag is cleared before raising so
    ''' ForegroundLost fires once.
    ''' </summary>
    Private Sub CheckForeground()
        Dim lost As Boolean
        If Me._isCompact Then
            Dim foreground As WindowInfo = NativeHelpers.GetForeground()
            If foreground Is Nothing Then
                lost = True
            Else
                foreground = foreground.GetRootOwner()
                If foreground.Handle <> Me._hostWindow.Handle Then
                    lost = True
                End If
            End If
            If lost Then
                Me._isCompact = False
                RaiseEvent ForegroundLost()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Presses the hovered item unless a drag is in progress, and marks the message handled so
    ''' default caption processing is skipped.
    ''' </summary>
    Private Sub TryStartHover(ByRef handled As Boolean)
        If Me._hoverItem IsNot Nothing AndAlso Not CursorHelper.IsDragging() Then
            Me._pressedItem = Me._hoverItem
            Me._hoverItem.SetPressed(True)
            handled = True
        End If
    End Sub

    ''' <summary>
    ''' The click fires only if the release point lies inside the pressed item, so pressing and then
    ''' moving off cancels it. Screen coordinates are made window-relative, so cursor (1010, 215)
    ''' with _bounds at (1000, 200) becomes (10, 15). Any popup is hidden and the timer stopped
    ''' before the click runs.
    ''' </summary>
    Private Sub EndHover(ByRef handled As Boolean)
        If Me._pressedItem IsNot Nothing Then
            Me._hoverItem.SetPressed(False)
            Me._pressedItem.SetPressed(False)
            Dim pos As Point = Control.MousePosition
            Dim location As Point = Me._bounds.Location
            pos.Offset(-location.X, -Me._bounds.Location.Y)
            If PointHitTester.HitTest(pos, Me._pressedItem.GetBounds(), True) Then
                If Me._pressedItem.HasPopup() Then
                    _tickTimer.Stop()
                    _popupController.Hide()
                End If
                Me._pressedItem.PerformClick()
            End If
            Me._pressedItem = Nothing
            Me._hoverItem = Nothing
            handled = True
        End If
    End Sub

    ''' <summary>
    ''' Sets _dragPending for RaiseMouseUp. A press on the close button is deferred as _clickPending
    ''' only when clicks are enabled and no item took the press.
    ''' </summary>
    Private Sub BeginMouseDown(ByRef hitTest As HitTestResult, ByRef handled As Boolean)
        Me._dragPending = True
        If Me._hoverItem IsNot Nothing Then
            Me._pressedItem = Me._hoverItem
            Me._hoverItem.SetPressed(True)
            handled = True
        End If
        If Me._clickEnabled AndAlso Not handled AndAlso hitTest = HitTestResult.HTCLOSE Then
            Me._clickPending = True
            handled = True
        End If
    End Sub

    Private Sub RaiseMouseUp(ByRef hitTest As HitTestResult, ByRef pos As Point)
        ' Cleared before raising, so MouseMoved fires at most once per press and release pair.
        If Me._dragPending Then
            Me._dragPending = False
            RaiseEvent MouseMoved(hitTest, pos)
        End If
    End Sub

    ''' <summary>
    ''' A pressed item takes priority and opens its menu, creating the context menu first if needed.
    ''' Otherwise a pending close click is confirmed by hit-testing the current cursor.
    ''' </summary>
    Private Sub CompleteDrag(ByRef handled As Boolean)
        Me._dragPending = False
        If Me._pressedItem IsNot Nothing Then
            _popupController.Hide()
            Me._hoverItem.SetPressed(False)
            Me._pressedItem.SetPressed(False)
            Dim pos As Point = Control.MousePosition
            Dim location As Point = Me._bounds.Location
            pos.Offset(-location.X, -Me._bounds.Location.Y)
            If PointHitTester.HitTest(pos, Me._pressedItem.GetBounds(), True) Then
                If Me._contextMenu Is Nothing Then
                    Me.CreateMenu()
                End If
                Me._pressedItem.ShowMenu()
            End If
            Me._hoverItem = Nothing
            Me._pressedItem = Nothing
            handled = True
        End If
        If Me._clickEnabled AndAlso Not handled AndAlso Me._clickPending Then
            Me._clickPending = False
            Dim cursorPos As Point = Control.MousePosition
            Dim hit As HitTestResult = CType(CInt(Me._hostWindow.SendMessage(WindowMessage.WM_NCHITTEST, IntPtr.Zero, NativeHelpers.ToLParam(cursorPos))), HitTestResult)
            ' Only a release that is still over the close button raises MenuRequested and sends
            ' WM_CLOSE. Releasing elsewhere cancels it, but the message is still marked handled.
            If hit = HitTestResult.HTCLOSE Then
                RaiseEvent MenuRequested()
                Me._hostWindow.SendMessage(WindowMessage.WM_CLOSE, IntPtr.Zero, IntPtr.Zero)
            End If
            handled = True
        End If
    End Sub
End Class
