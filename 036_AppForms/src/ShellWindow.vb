' Attaches a hidden native window, a ShellWindow, to top-level desktop windows and gives each one
' a set of features (buttons, menu entries, hot keys), chosen by rules kept in skin stores.
' StartManager starts a background thread whose dispatcher window (RunMessageLoop) hears setting
' changes and shell hook notices. A created window goes through TrackWindow, ProcessWindow and
' CreateAndShowWindow to become a new ShellWindow in ActiveWindows, while a destroyed one makes
' PruneWindows drop shells whose host is gone. All shells share the rule lists, the button image
' sets and the metrics, which UpdateMetrics rebuilds. Each shell reads its options and host
' geometry in Refresh, and Close tears it down in a fixed order.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Windows.Forms.VisualStyles
Imports Core
Imports Core.Native
Imports Core.Native.Constants
Imports Core.UI
Imports Core.Collections

Partial Friend NotInheritable Class ShellWindow
    Inherits NativeWindow
    Implements IDisposable

    ''' <summary>
    ''' Raised by AddWindowEntry with True and by RemoveWindowEntry with False, after _openWindows
    ''' has already changed.
    ''' </summary>
    Public Shared Event WindowChanged As WindowChangedEventHandler

    ''' <summary>
    ''' While True, TrackWindow ignores new windows; the TurnOnOff hot key flips it.
    ''' </summary>
    Public Shared Suspended As Boolean
    ''' <summary>
    ''' Registered message id that SendWindowMessage and TrySendWindowMessage send to host windows,
    ''' with a ManagerCommand in wParam.
    ''' </summary>
    Public Shared RefreshMessage As Integer
    ''' <summary>
    ''' Registered "SHELLHOOK" id that HandleWindowMessage compares incoming messages with.
    ''' </summary>
    Private Shared _shellHookMessage As Integer
    Public Shared ProgramStore As SkinSource
    Public Shared SettingsStore As SkinSource
    Public Shared TaskbarStore As SkinSource
    Public Shared StartMenuStore As SkinSource
    Private Shared _defaultTheme As OptionReader
    ''' <summary>
    ''' Windows added and removed through AddWindowEntry and RemoveWindowEntry.
    ''' </summary>
    Public Shared ReadOnly _openWindows As List(Of WindowInfo)
    ''' <summary>
    ''' Rules rebuilt by ReloadWindows from StartMenuStore's children; the first one matching a new
    ''' window gives its shell its own store and options.
    ''' </summary>
    Public Shared ReadOnly _hookedWindows As List(Of StoredWindowRule)
    ''' <summary>
    ''' Rules rebuilt by ReloadHooks from TaskbarStore's children; a window matching any of them
    ''' gets no shell.
    ''' </summary>
    Public Shared ReadOnly _pendingHooks As List(Of StoredWindowRule)
    ''' <summary>
    ''' One LiveWindowRule per shell created while TipsEnabled is set.
    ''' </summary>
    Public Shared ReadOnly _messageProxies As List(Of LiveWindowRule)
    ''' <summary>
    ''' The live shells; PruneWindows, CloseAllWindows and Close lock it while changing it.
    ''' </summary>
    Public Shared ReadOnly ActiveWindows As ShellWindowList
    Private Shared _themeSubscriber As ShellSubscriber
    Private Shared _pendingItems As List(Of ShellItem)
    Private Shared _isStarted As Boolean
    Private Shared _isInitialized As Boolean
    Private Shared _isRefreshing As Boolean
    Private Shared _normalState As ShellItem
    Private Shared _hotState As ShellItem
    Private Shared _pressedState As ShellItem
    Public Shared TipsEnabled As Boolean
    Public Shared ExtendedStyles As Boolean
    Private Shared _buttonSkin As ButtonSkin
    Private Shared _showTip As Boolean
    Private Shared _themeFileName As String
    ''' <summary>
    ''' Full-size and tool-window-size copies of the same button images, both made by UpdateMetrics.
    ''' </summary>
    Private Shared _normalButtons As ButtonImageSet
    Private Shared _smallButtons As ButtonImageSet
    ''' <summary>
    ''' Filled by UpdateMetrics from the system metrics.
    ''' </summary>
    Private Shared _captionButtonWidth As Integer
    Private Shared _captionButtonHeight As Integer
    Private Shared _smallItemWidth As Integer
    Private Shared _smallItemHeight As Integer
    Private Shared ReadOnly _zeroHandle As IntPtr
    Private Shared _popupController As PopupController
    Private Shared _systemWatcher As PopupController
    Private Shared WithEvents _tickTimer As Timer
    Private Shared _themeMonitor As Display
    Private Shared _progmanWindow As WindowInfo
    Private Shared _defaultRenderer As UiDispatcher
    ''' <summary>
    ''' True only for shells made by CreateForSettings; such a shell keeps disabled features and
    ''' never initializes or updates them.
    ''' </summary>
    Private _isAttached As Boolean
    Private _hasTheme As Boolean
    Private _themeStore As SkinSource
    Private _themeResources As OptionReader
    Private _hostWindow As WindowInfo
    Private _contextMenu As PopupMenu
    Private _activeButtons As ButtonImageSet
    Private _canvas As Graphics
    Private _captureHandle As IntPtr
    Private _bounds As Rectangle
    Private _isActive As Boolean = True
    ''' <summary>
    ''' True when the host has WS_EX_TOOLWINDOW; UpdateButtonSet then picks the small buttons.
    ''' </summary>
    Private _isHorizontal As Boolean
    Private _clickEnabled As Boolean
    Private _titleInfo As WindowFrameStyle
    Private _lastTitleInfo As WindowFrameStyle
    Private _extendedStyle As WindowExStyle
    Private _extendedStyle2 As WindowExStyle
    Private _hasCaption As Boolean
    Private _buttonsEnabled As Boolean
    Private _canShowButtons As Boolean
    Private _hasMenuItems As Boolean
    Private _hotKeyEnabled As Boolean
    Private _features As FeatureCollection = New FeatureCollection()
    Private Shared _layoutCache As UiDispatcher
    Private _isDisposed As Boolean
    Private _messageIds As List(Of Integer) = New List(Of Integer)()
    Private _nextFreeId As Integer = 61439
    Private _activeFeatures As List(Of Feature) = New List(Of Feature)()
    Private _lastBounds As Rectangle
    Private _itemWidth As Integer
    Private _itemHeight As Integer
    Private _edgeOffset As Integer
    Private _layoutReady As Boolean
    Private _isCompact As Boolean
    Private _hoverItem As Feature
    Private _pressedItem As Feature
    Private _clickPending As Boolean
    Private _dragPending As Boolean
    Private _isFrozen As Boolean
    Private _frameBounds As Rectangle
    Private _captionInfo As WindowFrameStyle
    Private _captionStyle As WindowExStyle
    Private _parentWindow As OptionPanel
    Private _hostControl As Control

    ''' <summary>
    ''' Shared setup. RefreshMessage is registered before the existing windows are processed,
    ''' because CreateAndShowWindow sends it to every new host.
    ''' </summary>
    Public Shared Sub StartManager()
        _layoutCache = New UiDispatcher()
        ' The thread creates _defaultRenderer itself, so that window belongs to it; StartManager
        ' goes on without waiting for it.
        Dim worker As New Threading.Thread(AddressOf RunMessageLoop)
        ' It ends with the program at the latest.
        worker.IsBackground = True
        worker.Start()
        ' The special hot keys: TurnOnOff stops and resumes attaching to new windows; ShowMenu and
        ' ShowMenuEx show the window menu of the active window or of the window under the pointer.
        SubscribeSpecialKey("TurnOnOff", Sub(target) Suspended = Not Suspended)
        ' ShowMenu looks only at the foreground window and ShowMenuEx only at the window under the
        ' pointer.
        SubscribeSpecialKey("ShowMenu", Sub(target) ShowWindowMenu(FindWindow(True, False)))
        SubscribeSpecialKey("ShowMenuEx", Sub(target) ShowWindowMenu(FindWindow(False, True)))
        _themeSubscriber.Start()
        RefreshMessage = NativeMethods.RegisterWindowMessage("KNWindowManagerMessage")
        ' The Program Manager window, found by its title and class, is taken out of the list so it
        ' gets no shell; every other window is processed with notify False, so no ItemsChanged is
        ' raised for them.
        Dim windows As New WindowList(IntPtr.Zero, True, True, True)
        _progmanWindow = windows.FindByNames("Program Manager", "Progman")
        If _progmanWindow IsNot Nothing Then
            windows.Remove(_progmanWindow)
        End If
        Dim window As WindowInfo
        For Each window In windows
            ProcessWindow(window, False)
        Next
        ' Runs a loop on the calling thread only if it has none yet; Application.Run blocks until
        ' that loop ends.
        If Not Application.MessageLoop Then
            Application.Run()
        End If
    End Sub

    ''' <summary>
    ''' Body of the background thread from StartManager.
    ''' </summary>
    Public Shared Sub RunMessageLoop()
        _defaultRenderer = New UiDispatcher()
        ' Its window hears the system's changes, and the shell tells it of the top-level windows
        ' made and destroyed.
        _shellHookMessage = NativeMethods.RegisterWindowMessage("SHELLHOOK")
        AddHandler _defaultRenderer.MessageReceived, AddressOf HandleWindowMessage
        ' Without this registration the _shellHookMessage notices handled in HandleWindowMessage
        ' would never arrive.
        NativeMethods.RegisterShellHookWindow(_defaultRenderer.Handle)
        ' Under Mono every message loop reads the one X connection: a second loop takes the events
        ' that Mono's ScrollWindow waits for on the window's thread, which then hangs. No window
        ' of this thread needs the loop there.
        If Type.GetType("Mono.Runtime") Is Nothing Then Application.Run()
    End Sub

    ''' <summary>
    ''' Sends WM_USER with wParam 0 to every shell under the lock, empties the list, then shuts the
    ''' dispatcher down.
    ''' </summary>
    Public Shared Sub CloseAllWindows()
        _themeSubscriber.Stop()
        Dim last, index As Integer
        SyncLock ActiveWindows
            last = ActiveWindows.Count - 1
            For index = 0 To last
                ActiveWindows(index).SendUserMessage()
            Next
            ActiveWindows.Clear()
        End SyncLock
        _defaultRenderer.Shutdown()
    End Sub

    ''' <summary>
    ''' SendMessage waits until the shell's window has handled the message, so the caller goes on
    ''' only after that.
    ''' </summary>
    Public Sub SendUserMessage()
        NativeMethods.SendMessage(Handle, WindowMessage.WM_USER, CType(0, IntPtr), IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Rebuilds ActiveWindows without the shells whose host is no longer valid. With shells A, B, C
    ''' and B's host gone, B gets WM_USER with wParam 1, index 1 is skipped, and the list becomes A,
    ''' C.
    ''' </summary>
    Public Shared Sub PruneWindows()
        Dim last As Integer
        Dim builder As ShellWindowList.Builder
        Dim index As Integer
        SyncLock ActiveWindows
            builder = New ShellWindowList.Builder(ActiveWindows)
            last = ActiveWindows.Count - 1
            For index = 0 To last
                If Not ActiveWindows(index).GetTargetWindow.IsValid() Then
                    ' wParam 1 here, where CloseAllWindows sends 0.
                    NativeMethods.SendMessage(ActiveWindows(index).Handle, WindowMessage.WM_USER, CType(1, IntPtr), IntPtr.Zero)
                    builder.Skip(index)
                End If
            Next
            Dim kept As ShellWindowList = builder.Build()
            ActiveWindows.Clear()
            ActiveWindows.AddRange(kept)
        End SyncLock
    End Sub

    Public Shared Sub DisposeWatchers()
        _popupController.Close()
        _systemWatcher.Close()
    End Sub

    ''' <summary>
    ''' Handler of the dispatcher window. A theme change and a change of the non-client metrics both
    ''' rebuild the buttons through UpdateMetrics.
    ''' </summary>
    Private Shared Sub HandleWindowMessage(ByRef m As Message)
        Dim msg As WindowMessage = CType(m.Msg, WindowMessage)
        If msg = WindowMessage.WM_THEMECHANGED Then
            UpdateMetrics()
        ElseIf msg = WindowMessage.WM_DISPLAYCHANGE Then
            _themeMonitor.Refresh()
        ElseIf msg = WindowMessage.WM_SETTINGCHANGE Then
            Dim code As NotifyCode = CType(CInt(m.WParam), NotifyCode)
            If code = NotifyCode.SPI_SETNONCLIENTMETRICS Then
                UpdateMetrics()
            End If
        ElseIf m.Msg = _shellHookMessage Then
            ' A shell notification: wParam tells what happened to the window in lParam.
            Select Case CType(CInt(m.WParam), ShellEvent)
                Case ShellEvent.HSHELL_WINDOWCREATED
                    TrackWindow(m.LParam, True)
                Case ShellEvent.HSHELL_WINDOWDESTROYED
                    PruneWindows()
            End Select
        End If
    End Sub

    ''' <summary>
    ''' notify is passed on to Refresh, which raises ItemsChanged only when it is True.
    ''' </summary>
    Public Shared Sub TrackWindow(handle As IntPtr, notify As Boolean)
        If Suspended Then
            Return
        End If
        ProcessWindow(New WindowInfo(handle), notify)
    End Sub

    ''' <summary>
    ''' An excluded window's WindowInfo is released here because no shell will own it; otherwise the
    ''' new shell owns it and Close releases it.
    ''' </summary>
    Private Shared Sub ProcessWindow(window As WindowInfo, notify As Boolean)
        If IsExcludedWindow(window) Then
            window.Release()
        Else
            CreateAndShowWindow(New Object() {window, notify})
        End If
    End Sub

    ''' <summary>
    ''' state is an Object array holding the WindowInfo and the notify flag.
    ''' </summary>
    Private Shared Sub CreateAndShowWindow(state As Object)
        ' A Static local in a Shared method, so the hot-key setup below runs for the first shell
        ' of the process only.
        Static _themeHooked As Boolean
        Dim args As Object() = DirectCast(state, Object())
        Dim window As WindowInfo = DirectCast(args(0), WindowInfo)
        Dim shell As ShellWindow
        Dim rule As StoredWindowRule
        Dim notify As Boolean
        Dim item As ShellItem
        shell = New ShellWindow() With {._hostWindow = window}
        ' The first matching rule wins; with no match the shell uses SettingsStore and
        ' _defaultTheme.
        For Each rule In _hookedWindows
            If rule.Matches(window) Then
                shell._hasTheme = True
                shell._themeStore = rule.Source
                shell._themeResources = rule.Definition
                Exit For
            End If
        Next
        If Not shell._hasTheme Then
            shell._themeStore = SettingsStore
            shell._themeResources = _defaultTheme
        End If
        ' The handle must exist before Register, since it is sent to the host as lParam.
        shell.CreateHiddenHandle()
        shell.SendWindowMessage(ManagerCommand.Register, shell.Handle)
        ' Exceptions from Refresh are logged, so the shell is still added to ActiveWindows.
        Try
            notify = DirectCast(args(1), Boolean)
            shell.Refresh(notify)
        Catch ex As Exception
            ListViewHelper2.LogError(ex)
        End Try
        If Not _themeHooked Then
            _themeHooked = True
            shell.CollectAppBarItems()
            For Each item In _pendingItems
                ' item is declared for the whole method and shared by every pass of the loop, so
                ' each lambda captures its own copy in key; capturing item would leave every hot
                ' key with the last value.
                Dim key As ShellItem = item
                _themeSubscriber.Subscribe(item, Sub(target) RunHotKey(target, key))
            Next
        End If
        ActiveWindows.Add(shell)
        If TipsEnabled Then
            _messageProxies.Add(New LiveWindowRule(window))
        End If
    End Sub

    ''' <summary>
    ''' True for any window of the tooltip class (the name is compared ignoring case) and for any
    ''' window matching one of _pendingHooks.
    ''' </summary>
    Private Shared Function IsExcludedWindow(window As WindowInfo) As Boolean
        Dim result As Boolean
        If String.Compare(window.Name, "tooltips_class32", True) = 0 Then
            Return True
        End If
        Dim rule As WindowRule
        SyncLock _pendingHooks
            For Each rule In _pendingHooks
                Try
                    If rule.Matches(window) Then
                        result = True
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next
        End SyncLock
        Return result
    End Function

    ''' <summary>
    ''' Old rules are disposed before the list is rebuilt from TaskbarStore.
    ''' </summary>
    Private Shared Sub ReloadHooks()
        Dim rule As WindowRule
        Dim node As SkinSource
        For Each rule In _pendingHooks
            rule.Dispose()
        Next
        _pendingHooks.Clear()
        For Each node In TaskbarStore.Childs
            _pendingHooks.Add(New StoredWindowRule(node))
        Next
    End Sub

    ''' <summary>
    ''' Saves the rules to TaskbarStore and reloads _pendingHooks from it, so these rules decide
    ''' which windows get no shell.
    ''' </summary>
    Public Shared Sub SetHookedWindows(rules As ICollection(Of WindowRule))
        TaskbarStore.Childs.Clear()
        Dim rule As WindowRule
        For Each rule In rules
            rule.SaveTo(TaskbarStore)
        Next
        ReloadHooks()
    End Sub

    Private Shared Sub ReloadWindows()
        Dim rule As WindowRule
        Dim node As SkinSource
        For Each rule In _hookedWindows
            rule.Dispose()
        Next
        _hookedWindows.Clear()
        For Each node In StartMenuStore.Childs
            _hookedWindows.Add(New StoredWindowRule(node))
        Next
    End Sub

    ''' <summary>
    ''' Saves the rules to StartMenuStore and reloads _hookedWindows, the rules that give a window
    ''' its own settings.
    ''' </summary>
    Public Shared Sub SetTaskbarWindows(rules As ICollection(Of WindowRule))
        StartMenuStore.Childs.Clear()
        Dim rule As WindowRule
        For Each rule In rules
            rule.SaveTo(StartMenuStore)
        Next
        ReloadWindows()
    End Sub

    Public Shared Sub DisposeMessageProxies()
        Dim proxy As LiveWindowRule
        For Each proxy In _messageProxies
            proxy.Dispose()
        Next
        _messageProxies.Clear()
    End Sub

    ''' <summary>
    ''' ButtonSkin defaults to 0; the buttons are rebuilt only when the value differs from the
    ''' current one.
    ''' </summary>
    Private Shared Sub LoadSettings()
        Dim skin As ButtonSkin = CType(SettingsStore.GetValueAs(Of Integer)("ButtonSkin", 0), ButtonSkin)
        If _buttonSkin <> skin Then
            _buttonSkin = skin
            UpdateMetrics()
        End If
        _showTip = SettingsStore.GetValueAs(Of Boolean)("ShowTip", True)
    End Sub

    ''' <summary>
    ''' Rebuilds both button sets. Theme images are used only when the Classic bit is clear and
    ''' visual styles are supported and enabled; an exception or a Nothing result falls back to
    ''' UseDefaultButtons.
    ''' </summary>
    Private Shared Sub UpdateMetrics()
        _captionButtonWidth = NativeMethods.GetSystemMetrics(SystemMetric.SM_CXSMSIZE)
        _captionButtonHeight = NativeMethods.GetSystemMetrics(SystemMetric.SM_CYSMSIZE)
        _smallItemWidth = NativeMethods.GetSystemMetrics(SystemMetric.SM_CXSIZE)
        _smallItemHeight = NativeMethods.GetSystemMetrics(SystemMetric.SM_CYSIZE)
        If _normalButtons IsNot Nothing Then
            _normalButtons.Dispose()
            _normalButtons = Nothing
        End If
        If _smallButtons IsNot Nothing Then
            _smallButtons.Dispose()
            _smallButtons = Nothing
        End If
        If (_buttonSkin And ButtonSkin.Classic) = 0 AndAlso VisualStyleInformation.IsSupportedByOS AndAlso VisualStyleInformation.IsEnabledByUser Then
            Try
                _normalButtons = LoadThemeButtons()
            Catch ex As Exception
                UseDefaultButtons()
            End Try
            If _normalButtons Is Nothing Then
                UseDefaultButtons()
            End If
        Else
            UseDefaultButtons()
        End If
        ' The small set is cloned before either set is sized, so each copy gets its own size.
        _smallButtons = DirectCast(_normalButtons.Clone(), ButtonImageSet)
        _normalButtons.SetSize(SystemInformation.CaptionButtonSize)
        _smallButtons.SetSize(SystemInformation.ToolWindowCaptionButtonSize)
        ' Shells already showing buttons drop their reference to the disposed sets and take the
        ' new ones.
        For Each window As ShellWindow In ActiveWindows
            If window._canShowButtons Then
                window.UpdateButtonSet()
            End If
        Next
    End Sub

    Private Shared Sub UseDefaultButtons()
        ' The Flat bit picks flat icons and everything else picks classic ones.
        If (_buttonSkin And ButtonSkin.Flat) <> 0 Then
            _normalButtons = ButtonImageSet.FromStyle(ButtonImageSet.IconStyle.Flat)
        Else
            _normalButtons = ButtonImageSet.FromStyle(ButtonImageSet.IconStyle.Classic)
        End If
    End Sub

    Private Shared Function LoadThemeButtons() As ButtonImageSet
        ' A 1024-character buffer filled by the API; the name ends at its first NUL, which the
        ' Remove below cuts at.
        Dim themeName As String = New String(ChrW(0), 1024)
        Dim maxLength As Integer = 1024
        Dim data As Byte()
        Dim resources As IconResource
        Dim resource As IntPtr
        Dim size As Integer
        Dim colorName As String = Nothing
        Dim colorLength As Integer = 0
        Dim sizeName As String = Nothing
        ThemeNativeMethods.GetCurrentThemeName(themeName, maxLength, colorName, colorLength, sizeName, 0)
        themeName = themeName.Remove(themeName.IndexOf(Convert.ToChar(0)))
        ' Older systems, by this enum comparison, look up the images through the theme's ini files
        ' instead.
        If CInt(SystemInfo.CurrentWindowsVersion) < 4 Then
            Return FindThemeButtons(themeName, VisualStyleInformation.ColorScheme, VisualStyleInformation.Size)
        End If
        resources = New IconResource(themeName)
        ' size is set by FindResourceData and gives the length of the copy into the managed array.
        resource = resources.FindResourceData("#835", "IMAGE", size)
        data = New Byte(size - 1) {}
        Marshal.Copy(resource, data, 0, size)
        ' The first argument stands where FindThemeButtons passes the ImageCount read from the
        ' theme ini.
        Return New ButtonImageSet(New Bitmap(New MemoryStream(data)), 8, 2, 3, 0, 0, 1, 2, 4, 5, 6, 7)
    End Function

    ''' <summary>
    ''' Parses the theme's THEMES_INI with nested sections and trimmed keys and values, then takes
    ''' the first File entry whose ColorSchemes matches the scheme (case sensitive) and whose Sizes
    ''' matches the size (ignoring case). Returns Nothing when no entry matches.
    ''' </summary>
    Private Shared Function FindThemeButtons(fileName As String, colorScheme As String, sizeName As String) As ButtonImageSet
        Dim resources As New IconResource(fileName)
        Dim parser As SkinSource.IniParser
        parser = New SkinSource.IniParser()
        parser._options = SkinSource.IniParser.IniOptions.NestedSections Or SkinSource.IniParser.IniOptions.TrimKeys Or SkinSource.IniParser.IniOptions.TrimValues
        Dim files As SkinSource
        Dim themeIni As SkinSource = parser.ParseFile(Marshal.PtrToStringAuto(resources.FindResourceData("THEMES_INI", "TEXTFILE")))
        files = themeIni.GetChild("File")
        For Each entry As SkinSource In files.Childs
            If String.Compare(entry.GetValueAs(Of String)("ColorSchemes", ""), colorScheme, StringComparison.CurrentCulture) = 0 AndAlso String.Compare(entry.GetValueAs(Of String)("Sizes", ""), sizeName, StringComparison.CurrentCultureIgnoreCase) = 0 Then
                Dim image As Bitmap
                Dim imageFile As String
                Dim imageCount As Integer
                Dim section As SkinSource
                Dim schemeIni As SkinSource = parser.ParseFile(Marshal.PtrToStringAuto(resources.FindResourceData(entry.Name & "_INI", "TEXTFILE")))
                section = schemeIni.GetChildByPath(New String() {"Window", "MinButton"})
                imageFile = CStr(section.GetValue("ImageFile"))
                ' The resource name is the file path with backslashes and dots turned into
                ' underscores, so "Blue\Min.bmp" becomes "Blue_Min_bmp".
                image = resources.LoadBitmap(imageFile.Replace("\", "_").Replace(".", "_"))
                ' A format with any bit other than Alpha is copied to 32bpp ARGB, and magenta is
                ' then made transparent.
                If (image.PixelFormat And Not PixelFormat.Alpha) <> 0 Then
                    image = image.Clone(New Rectangle(0, 0, image.Width, image.Height), PixelFormat.Format32bppArgb)
                    image.MakeTransparent(Color.Magenta)
                End If
                imageCount = CInt(section.GetValue("ImageCount"))
                Return New ButtonImageSet(image, imageCount, 2, 3, 0, 0, 1, 2, 4, 5, 6, 7)
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Tries the foreground window first, then the top-level window under the pointer, each only
    ''' when asked. Returns Nothing when neither has a shell.
    ''' </summary>
    Private Shared Function FindWindow(fromForeground As Boolean, fromCursor As Boolean) As ShellWindow
        Dim window As WindowInfo
        Dim result As ShellWindow = Nothing
        If fromForeground Then
            window = NativeHelpers.GetForeground()
            If window IsNot Nothing Then
                result = ActiveWindows.FindByWindow(window)
            End If
            If result IsNot Nothing Then
                Return result
            End If
        End If
        If fromCursor Then
            window = WindowInfo.FromPoint(Control.MousePosition)
            If window IsNot Nothing Then
                window = window.TopLevelWindow
                result = ActiveWindows.FindByWindow(window)
            End If
            If result IsNot Nothing Then
                Return result
            End If
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' A feature's hot key: the features of that key run on the shell of the window, where the
    ''' window has one.
    ''' </summary>
    Private Shared Sub RunHotKey(window As WindowInfo, key As ShellItem)
        Dim shell As ShellWindow = ActiveWindows.FindByWindow(window)
        If shell IsNot Nothing Then shell.InvokeOnUi(key)
    End Sub

    ''' <summary>
    ''' A special hot key of the global settings, subscribed when its check box is on.
    ''' </summary>
    Private Shared Sub SubscribeSpecialKey(name As String, callback As WindowCallback)
        ' The key code is stored under the name plus "HotKey", for example "TurnOnOffHotKey", and
        ' the on/off flag under the plain name.
        Dim key As New ShellItem(SettingsStore.GetValueAs(Of Integer)(name & "HotKey", 0))
        If SettingsStore.GetValueAs(Of Boolean)(name, False) AndAlso key.IsValid() Then
            _themeSubscriber.Subscribe(key, callback)
        End If
    End Sub

    Private Shared Sub ShowWindowMenu(shell As ShellWindow)
        If shell IsNot Nothing Then shell.ShowContextMenu(shell._hostWindow.Handle)
    End Sub

    ''' <summary>
    ''' Stops the timer first, so the tip shows once each time the timer is started.
    ''' </summary>
    Private Shared Sub OnTickStop(sender As Object, e As EventArgs) Handles _tickTimer.Tick
        _tickTimer.Stop()
        _popupController.ShowTip(_themeFileName)
    End Sub

    ''' <summary>
    ''' A shell with no handle and no host, used to edit a set of settings. _isAttached makes every
    ''' feature attach, even disabled ones, without being initialized, and _hasTheme is set for any
    ''' store other than SettingsStore.
    ''' </summary>
    Public Shared Function CreateForSettings(settings As SkinSource) As ShellWindow
        Dim window As New ShellWindow()
        If settings Is SettingsStore Then
            window._themeStore = SettingsStore
            window._themeResources = New OptionReader(SettingsStore)
        Else
            window._themeStore = settings
            window._themeResources = New OptionReader(settings)
            window._hasTheme = True
        End If
        window._isAttached = True
        window.RegisterFeatures()
        Return window
    End Function

    Private Shared Sub AddWindowEntry(window As WindowInfo)
        _openWindows.Add(window)
        RaiseEvent WindowChanged(New WindowChangedEventArgs(window, True))
    End Sub

    Private Shared Sub RemoveWindowEntry(window As WindowInfo)
        _openWindows.Remove(window)
        RaiseEvent WindowChanged(New WindowChangedEventArgs(window, False))
    End Sub

    Public ReadOnly Property GetTargetWindow As WindowInfo
        Get
            Return _hostWindow
        End Get
    End Property

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The handle is created with NativeHelpers.MessageParent as its parent.
    ''' </summary>
    Private Sub CreateHiddenHandle()
        Dim params As New CreateParams()
        params.Parent = NativeHelpers.MessageParent
        MyBase.CreateHandle(params)
    End Sub

    ''' <summary>
    ''' Options default to True when missing. The caption test must run before RegisterFeatures,
    ''' because RegisterFeatures reads _canShowButtons to pick the button features.
    ''' </summary>
    Private Sub Refresh(notify As Boolean)
        _buttonsEnabled = _themeResources.Read(Of Boolean)("EnableButton", True)
        _hasMenuItems = _themeResources.Read(Of Boolean)("EnableMenu", True)
        _hotKeyEnabled = _themeResources.Read(Of Boolean)("EnableHotKey", True)
        _bounds = _hostWindow.GetBounds().ToRectangle()
        _titleInfo = _hostWindow.GetStyle()
        _extendedStyle = _hostWindow.GetExStyle()
        _isHorizontal = (_extendedStyle And WindowExStyle.WS_EX_TOOLWINDOW) <> 0
        ' True when the pointer is inside the host's bounds at this moment.
        _isCompact = PointHitTester.IsInside(Control.MousePosition, _hostWindow.GetBounds().ToRectangle(), True)
        _hasCaption = _hostWindow.HasCaption()
        _canShowButtons = _buttonsEnabled And _hasCaption
        RegisterFeatures()
        ' Button sets, canvas and layout are built in this order, each using the one before; a
        ' host without a caption or with buttons disabled skips them all.
        If _canShowButtons Then
            UpdateButtonSet()
            RecreateCanvas()
            LayoutItems(LayoutLevel.Metrics)
            NotifyItemsReset()
        End If
        Dim item As Feature
        If Not _isAttached Then
            For Each item In _features
                item.Update()
            Next
        End If
        If notify Then
            RaiseEvent ItemsChanged()
        End If
    End Sub

    ''' <summary>
    ''' Features enter _features in this order. Only live shells initialize them, and only shells
    ''' able to show buttons mark the button-capable ones active.
    ''' </summary>
    Private Sub RegisterFeatures()
        Attach(New MinimizePlugin(Me))
        Attach(New MaximizePlugin(Me))
        Attach(New MinimizeToTrayPlugin(Me))
        Attach(New StayOnTopPlugin(Me))
        Attach(New RollUpPlugin(Me))
        Attach(New SendToMonitorPlugin(Me))
        Attach(New TransparencyPlugin(Me))
        Attach(New ScreenIconPlugin(Me))
        Attach(New TakeSnapshotPlugin(Me))
        Attach(New AlignPlugin(Me))
        Attach(New ResizePlugin(Me))
        Attach(New PriorityPlugin(Me))
        Attach(New GhostPlugin(Me))
        Attach(New CopyTitlePlugin(Me))
        Attach(New OpenFolderPlugin(Me))
        Attach(New NewInstancePlugin(Me))
        Attach(New PinPlugin(Me))
        Attach(New ClickThroughPlugin(Me))
        Attach(New FlashPlugin(Me))
        Attach(New ExitPlugin(Me))
        Attach(New KillProcessPlugin(Me))
        Attach(New HelpPlugin(Me))
        Attach(New MenuPlugin(Me))
        Attach(New KeyboardPlugin(Me))
        Attach(New MousePlugin(Me))
        Attach(New HotKeyPlugin(Me))
        Attach(New TitleBarPlugin(Me))
        Attach(New CustomPlugin(Me))
        Dim item, buttonItem As Feature
        If Not _isAttached Then
            For Each item In _features
                item.Initialize()
            Next
        End If
        If Not _isAttached AndAlso _canShowButtons Then
            For Each buttonItem In _features
                If buttonItem.Supports(Feature.Capability.Button) Then
                    _activeFeatures.Add(buttonItem)
                    buttonItem.IsActive = True
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' A feature without a group name goes straight into _features. Grouped features share a
    ''' FeatureGroup that is found by name or else created, and a new group is attached through this
    ''' same method before the feature joins it. Live shells skip disabled features at the start.
    ''' </summary>
    Private Function Attach(item As Feature) As Boolean
        ' A Static local in an instance method, so each shell keeps its own list of groups.
        Static _dynamicFeatures As List(Of FeatureGroup)
        Dim result As Boolean
        If Not _isAttached AndAlso Not item.IsEnabled() Then
            Return False
        End If
        Dim groupName As String = item.GetGroupName()
        If String.IsNullOrEmpty(groupName) Then
            _features.AddFeature(item)
            Return True
        End If
        If _dynamicFeatures Is Nothing Then
            _dynamicFeatures = New List(Of FeatureGroup)()
        End If
        Dim group As FeatureGroup = Nothing
        For Each candidate As FeatureGroup In _dynamicFeatures
            If candidate.Name = groupName Then
                group = candidate
                Exit For
            End If
        Next
        If group Is Nothing Then
            group = New FeatureGroup(Me, groupName)
            _dynamicFeatures.Add(group)
            If Attach(group) Then
                group.AddFeature(item)
            End If
        ElseIf _isAttached Then
            group.AddFeature(item)
        ElseIf item.IsEnabled() Then
            group.AddFeature(item)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Keeps a reference to one of the shared sets; UpdateMetrics replaces those sets and calls
    ''' this again.
    ''' </summary>
    Private Sub UpdateButtonSet()
        If _isHorizontal Then
            _activeButtons = _smallButtons
        Else
            _activeButtons = _normalButtons
        End If
    End Sub

    ''' <summary>
    ''' Synchronous send to the host with the command in wParam; the Try form below returns whether
    ''' the send succeeded.
    ''' </summary>
    Private Function SendWindowMessage(command As ManagerCommand, param As IntPtr) As IntPtr
        Return _hostWindow.SendMessage(CType(RefreshMessage, WindowMessage), CType(CInt(command), IntPtr), param)
    End Function

    Private Function TrySendWindowMessage(command As ManagerCommand, param As IntPtr) As Boolean
        Return _hostWindow.TrySendMessage(CType(RefreshMessage, WindowMessage), CType(CInt(command), IntPtr), param)
    End Function

    ''' <summary>
    ''' _isDisposed makes any further call do nothing. Features are disposed and the menu removed
    ''' before the handle is destroyed. Unregister is sent for NotifyOnly and All, and the shell
    ''' leaves ActiveWindows for RemoveOnly and All. The host's WindowInfo is released last.
    ''' </summary>
    Private Sub Close(mode As CloseMode)
        Dim item As Feature
        If Not _isDisposed Then
            _isDisposed = True
            _activeFeatures.Clear()
            For Each item In _features
                item.Dispose()
            Next
            DisposeMenu()
            If mode = CloseMode.NotifyOnly Or mode = CloseMode.All Then
                SendWindowMessage(ManagerCommand.Unregister, IntPtr.Zero)
            End If
            MyBase.DestroyHandle()
            _features.Clear()
            If _canvas IsNot Nothing Then
                _canvas.Dispose()
            End If
            If mode = CloseMode.RemoveOnly Or mode = CloseMode.All Then
                SyncLock ActiveWindows
                    ActiveWindows.Remove(Me)
                End SyncLock
            End If
            _hostWindow.Release()
        End If
    End Sub

    ''' <summary>
    ''' Disposing does the full close: the host gets Unregister and the shell leaves ActiveWindows.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Close(CloseMode.All)
    End Sub
End Class
