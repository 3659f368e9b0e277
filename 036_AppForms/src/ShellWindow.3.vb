' Adds four window features to ShellWindow, each a nested Feature subclass: a draggable floating
' icon, a window snapshot to the clipboard or a file, moving a window to another monitor through a
' scaled monitor map, and a resize submenu. Each plugin builds its options panel once, on first
' request, and pairs its controls with setting keys. The plugin then reacts in OnAction to a title
' button, hotkey, menu item or startup trigger. BuildMenu and BuildPanel read fields that
' LoadSettings fills, so settings must be loaded before either runs. The snapshot plugins share
' one capturer and one save dialog. The monitor plugins share one map popup, its ratio and its
' background-capture mode.
Imports c
Imports c.a.a
Imports c.c

Partial Friend NotInheritable Class ShellWindow
    Inherits NativeWindow

    Partial Private NotInheritable Class ScreenIconPlugin
        Inherits Feature

        ''' <summary>
        ''' SaveSettings passes these two fields and the two screen-icon flags below under the keys
        ''' "Permanent", "UseMenuToRemove", "ScreenIconTopMost" and "ScreenIconLargeIcon".
        ''' BuildPanel binds its check boxes to those same keys.
        ''' </summary>
        Private _permanent As Boolean
        Private _useMenuToRemove As Boolean

        Private _screenIconTopMost As Boolean
        Private _screenIconLargeIcon As Boolean

        ''' <summary>
        ''' Shared by every ScreenIconPlugin instance and returned as-is by the Icon property.
        ''' </summary>
        Private Shared _icon As Bitmap

        Private _settingsPanel As MinimizeToScreenOptionPanel

        ''' <summary>
        ''' Built on the first read and reused afterwards, so the Settings.a pairings below run only once
        ''' per plugin instance.
        ''' </summary>
        Public Overrides ReadOnly Property BuildPanel() As UserControl
            Get
                If _settingsPanel Is Nothing Then
                    _settingsPanel = New MinimizeToScreenOptionPanel()

                    ' Each Settings.a call pairs a panel control with a setting key and a default. The
                    ' keys "Button", "Menu", "HotKey" and "HotKeyCode" are the same in every
                    ' plugin panel here.
                    Settings.BindCheckBox(_settingsPanel.TitleButtonCheck, "Button", Me.Defaults.Button, False)
                    Settings.BindCheckBox(_settingsPanel.MenuCheck, "Menu", Me.Defaults.Menu, False)
                    Settings.BindCheckBox(_settingsPanel.HotkeyCheck, "HotKey", Me.Defaults.HotKey, False)
                    ' The hotkey control is disabled whenever Owner._hasTheme is set, and the same
                    ' flag is passed as the last argument.
                    Settings.BindSetting(_settingsPanel.HotkeyHost, "HotKeyCode", Me.Defaults.HotKeyCode.Value, Owner._hasTheme)
                    _settingsPanel.HotkeyHost.Enabled = Not Owner._hasTheme

                    Settings.BindCheckBox(_settingsPanel.CloseButtonCheck, "CloseButtonClick", Me.Defaults.CloseButtonClick, False)

                    ' The startup option is offered only with Owner._hasTheme. Otherwise the check
                    ' box stays visible but disabled.
                    If Owner._hasTheme Then
                        Settings.BindCheckBox(_settingsPanel.StartupCheck, "StartUp", Me.Defaults.StartUp, False)
                    Else
                        _settingsPanel.StartupCheck.Enabled = False
                    End If

                    Settings.BindCheckBox(_settingsPanel.InactivateCheck, "Inactivate", Me.Defaults.Inactivate, False)
                    Settings.BindSetting(_settingsPanel.InactivateDelay, "InactivateDelay", Me.Defaults.InactivateDelay)

                    ' These four keys use fixed defaults instead of Me.Defaults values: unchecked
                    ' for permanent and for menu removal, checked for top-most and for large icon.
                    Settings.BindCheckBox(_settingsPanel.PermanentCheck, "Permanent", False)
                    Settings.BindCheckBox(_settingsPanel.UseMenuToRemoveCheck, "UseMenuToRemove", False)
                    Settings.BindCheckBox(_settingsPanel.TopMostCheck, "ScreenIconTopMost", True)
                    Settings.BindCheckBox(_settingsPanel.LargeIconCheck, "ScreenIconLargeIcon", True)

                    ' Called only after every control above has been paired with its key.
                    Settings.LoadControls()
                End If

                Return _settingsPanel
            End Get
        End Property

        ''' <summary>
        ''' Passes each field under the same key that BuildPanel binds, so the panel and these
        ''' fields refer to one stored value per option.
        ''' </summary>
        Protected Overrides Sub SaveSettings()
            Settings.Read("Permanent", CObj(_permanent))
            Settings.Read("UseMenuToRemove", CObj(_useMenuToRemove))
            Settings.Read("ScreenIconTopMost", CObj(_screenIconTopMost))
            Settings.Read("ScreenIconLargeIcon", CObj(_screenIconLargeIcon))
        End Sub

        Public Overrides ReadOnly Property Icon() As Image
            Get
                Return _icon
            End Get
        End Property

        Private Enum PointerState
            Idle
            Hover
            Pressed
        End Enum

        Private Enum PaletteIndex
            Off
            [Dim]
            Normal
            Bright
            Full
        End Enum

        ''' <summary>
        ''' A borderless form with no taskbar entry that paints a themed button frame around the
        ''' form's icon. The user can drag it with the left button, and it works as an on/off toggle
        ''' when _allowToggle is set.
        ''' </summary>
        Private NotInheritable Class FloatingIcon
            Inherits Form

            ''' <summary>
            ''' Pointer state used by OnPaint when the icon is not locked. While locked, the icon
            ''' always paints as Down whatever this holds.
            ''' </summary>
            Private _state As PointerState = PointerState.Idle
            Private _locked As Boolean
            Private _large As Boolean

            ''' <summary>
            ''' When True, a left click that was not a drag flips _locked. When False, a click only
            ''' drops a Pressed state back to Idle.
            ''' </summary>
            Public _allowToggle As Boolean

            ''' <summary>
            ''' Drawn behind the icon in OnPaint. The draw state is picked from Enabled, _locked,
            ''' _state and focus.
            ''' </summary>
            Private _frame As ThemeSource = ThemeSource.FromMode(ThemeSource.PaletteMode.Normal)
            ''' <summary>
            ''' The 4-pixel border and the icon drawn in OnPaint fill the form exactly: 4 + 16 + 4 =
            ''' 24 for the small size, 4 + 32 + 4 = 40 for the large one.
            ''' </summary>
            Private Const _borderWidth As Integer = 4
            Private Const _smallIconSize As Integer = 24
            Private Const _largeIconSize As Integer = 40

            ''' <summary>
            ''' _dragger stores the tooltip text behind Title. The two points record the screen
            ''' cursor and the form location at the last left press, and they drive both dragging
            ''' and click detection.
            ''' </summary>
            Private _dragger As New PopupController
            Private _dragStartCursor As Point
            Private _dragStartLocation As Point

            Public Sub New()
                ' The form paints itself completely in OnPaint, double buffered, so the frame does
                ' not flicker while it is dragged.
                SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserMouse, True)

                Me.BackColor = Color.White

                Me.ShowInTaskbar = False
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

                ' Starts at the small size. IsLarge switches between 24 and 40 pixels later.
                Me.MinimumSize = New Size(_smallIconSize, _smallIconSize)
                Me.Size = New Size(_smallIconSize, _smallIconSize)

                ' Manual positioning keeps whatever Location the caller sets instead of letting
                ' Windows place the form.
                Me.StartPosition = FormStartPosition.Manual

                _dragger.ShowAlways = True
            End Sub

            ''' <summary>
            ''' Returning True lets the icon appear without taking focus from the window that is
            ''' currently active.
            ''' </summary>
            Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
                Get
                    Return True
                End Get
            End Property

            Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
                ' A locked icon keeps its pressed look, so hover changes are ignored while locked.
                If Me._locked = True Then Exit Sub

                _state = PointerState.Hover
                Me.Invalidate()
                MyBase.OnMouseEnter(e)
            End Sub

            Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
                If Me._locked = True Then Exit Sub

                _state = PointerState.Idle
                Me.Invalidate()
                MyBase.OnMouseLeave(e)
            End Sub

            Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Both values are in screen coordinates. OnMouseMove offsets the form from
                    ' them, and OnMouseClick compares the location to tell a click from a drag.
                    _dragStartCursor = MousePosition
                    _dragStartLocation = Me.Location

                    _state = PointerState.Pressed
                    Me.Invalidate()
                End If
                MyBase.OnMouseDown(e)
            End Sub

            Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    _state = PointerState.Hover
                    Me.Invalidate()
                End If
                MyBase.OnMouseUp(e)
            End Sub

            Protected Overrides Sub OnMouseMove(ByVal mevent As MouseEventArgs)
                If mevent.Button = Windows.Forms.MouseButtons.Left Then

                    ' Moves the form by the cursor's travel since the press. Example: a press at
                    ' cursor (100,100) with the form at (500,300), then the cursor at (110,105),
                    ' puts the form at (510,305). Screen coordinates are used because the form
                    ' itself moves under the pointer.
                    Me.Location = MousePosition - CType(_dragStartCursor, Size) + CType(_dragStartLocation, Size)

                    If Me._locked = False Then
                        ' Like a push button, leaving DisplayRectangle with the button held shows
                        ' Hover and coming back shows Pressed. Only Pressed and Hover are
                        ' switched, and only while unlocked.
                        If _state = PointerState.Pressed AndAlso Not PointHitTester.HitTest(mevent.Location, Me.DisplayRectangle, True) Then
                            _state = PointerState.Hover
                            Me.Invalidate()
                        ElseIf _state = PointerState.Hover AndAlso PointHitTester.HitTest(mevent.Location, Me.DisplayRectangle, True) Then
                            _state = PointerState.Pressed
                            Me.Invalidate()
                        End If
                    End If
                End If
                MyBase.OnMouseMove(mevent)
            End Sub

            Protected Overrides Sub OnMouseClick(ByVal e As MouseEventArgs)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Any movement since the press counts as a drag, not a click. In the example
                    ' above the form sits at (510,305) instead of (500,300), so this click is
                    ' dropped.
                    If _dragStartLocation <> Me.Location Then Exit Sub

                    If _allowToggle = True Then
                        ' Locking forces the Pressed state. Unlocking leaves _state unchanged, and
                        ' OnPaint then draws from it again.
                        _locked = Not _locked
                        If _locked = True Then
                            _state = PointerState.Pressed
                        End If
                    ElseIf _state = PointerState.Pressed Then
                        _state = PointerState.Idle
                    End If
                End If
                MyBase.OnMouseClick(e)
            End Sub

            ''' <summary>
            ''' Reports only the pointer state. A locked icon paints as Down whatever this returns.
            ''' </summary>
            Public ReadOnly Property GetState() As PointerState
                Get
                    Return _state
                End Get
            End Property

            Public Property IsLocked() As Boolean
                Get
                    Return _locked
                End Get
                Set(ByVal value As Boolean)
                    ' Setting the current value returns early and skips the repaint.
                    If _locked = value Then Exit Property
                    _locked = value

                    Me.Invalidate()
                End Set
            End Property

            Public Property IsLarge() As Boolean
                Get
                    Return _large
                End Get
                Set(ByVal value As Boolean)
                    If _large = value Then Exit Property
                    _large = value

                    If _large = True Then
                        ' MinimumSize changes before Size. Shrinking from 40 to 24 would otherwise
                        ' be held back by the old 40-pixel minimum.
                        Me.MinimumSize = New Size(_largeIconSize, _largeIconSize)
                        Me.Size = New Size(_largeIconSize, _largeIconSize)
                    Else
                        Me.MinimumSize = New Size(_smallIconSize, _smallIconSize)
                        Me.Size = New Size(_smallIconSize, _smallIconSize)
                    End If

                    Me.Invalidate()
                End Set
            End Property

            Public Property Title() As String
                Get
                    ' The title is kept only as this form's tooltip text on _dragger, so reading
                    ' it returns the last tooltip that was set.
                    Return _dragger.GetToolTip(Me)
                End Get
                Set(ByVal value As String)
                    _dragger.SetToolTip(Me, value)
                End Set
            End Property

            Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
                Dim g As Graphics
                Dim paintState As ThemeSource.ButtonDrawState

                g = e.Graphics

                ' Precedence is disabled first, then locked (always Down), then the pointer state.
                ' Idle shows Focused only when the form has focus.
                If Me.Enabled = True Then
                    If _locked = True Then
                        paintState = ThemeSource.ButtonDrawState.Down
                    Else
                        Select Case _state
                            Case PointerState.Idle
                                If Me.Focused = True Then
                                    paintState = ThemeSource.ButtonDrawState.Focused
                                Else
                                    paintState = ThemeSource.ButtonDrawState.Normal
                                End If
                            Case PointerState.Hover
                                paintState = ThemeSource.ButtonDrawState.Hover
                            Case PointerState.Pressed
                                paintState = ThemeSource.ButtonDrawState.Down
                        End Select
                    End If
                Else
                    paintState = ThemeSource.ButtonDrawState.Disabled
                End If
                _frame.Draw(g, Me.DisplayRectangle, paintState)

                ' Draws the form's Icon inset by the 4-pixel border: 32x32 when large, 16x16 when
                ' small. With no icon, only the frame is painted.
                If Me.Icon IsNot Nothing Then
                    If _large = True Then
                        g.DrawIcon(Me.Icon, New Rectangle(4, 4, 4 * 8, 4 * 8))
                    Else
                        g.DrawIcon(Me.Icon, New Rectangle(4, 4, 4 * 4, 4 * 4))
                    End If
                End If
            End Sub
        End Class

    End Class

    Partial Private NotInheritable Class TakeSnapshotPlugin
        Inherits Feature

        Private Shared _snapshotKind As Feature.FeatureKind

        ''' <summary>
        ''' BuildMenu indexes these label arrays by enum value. Each array therefore needs an entry
        ''' for every value in the range that BuildMenu loops over.
        ''' </summary>
        Private Shared ReadOnly _captureModeLabels() As String

        Private Shared ReadOnly _captureWindowLabels() As String

        Private Shared ReadOnly _savingModeLabels() As String

        ''' <summary>
        ''' One capturer and one save dialog serve every snapshot plugin instance. CaptureAndSave
        ''' sets the capturer's WindowMode before each capture, so another instance's choice never
        ''' carries over.
        ''' </summary>
        Private Shared _capturer As WindowCapturer

        Private Shared _saveDialog As SaveFileDialog
        ''' <summary>
        ''' Per-instance choices. LoadSettings fills them, and OnAction and ApplySettings change
        ''' them. BuildMenu and BuildPanel read them to preselect items.
        ''' </summary>
        Private _captureMode As CaptureMode
        Private _captureWindowMode As CaptureWindowMode
        Private _savingMode As SnapshotSaving

        Private Shared _icon As Bitmap

        Private _snapshotPanel As TakeSnapshotOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Protected Overrides ReadOnly Property PluginKind() As Feature.FeatureKind
            Get
                Return _snapshotKind
            End Get
        End Property

        Public Overrides ReadOnly Property Name() As String
            Get
                Return "TakeSnapshot"
            End Get
        End Property
        Public Overrides ReadOnly Property GetDescription() As String
            Get
                Return "Take Snapshot"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon() As Image
            Get
                Return _icon
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            MyBase.LoadSettings()

            ' With no stored values, the defaults are Window capture, Screen window mode and
            ' Clipboard saving.
            Me._captureMode = Settings.Read(Of CaptureMode)("CaptureMode", CaptureMode.Window)

            Me._captureWindowMode = Settings.Read(Of CaptureWindowMode)("CaptureWindowMode", CaptureWindowMode.Screen)
            Me._savingMode = Settings.Read(Of SnapshotSaving)("SnapshotSavingMode", SnapshotSaving.Clipboard)
        End Sub

        Protected Overrides Sub SaveSettings()
            MyBase.SaveSettings()

            ' Each enum is passed as its Integer value, the same form that OnAction and
            ' ApplySettings use for these keys.
            Settings.Read("CaptureMode", CObj(CInt(Me._captureMode)))
            Settings.Read("CaptureWindowMode", CObj(CInt(Me._captureWindowMode)))
            Settings.Read("SnapshotSavingMode", CObj(CInt(Me._savingMode)))
        End Sub

        Protected Overrides Sub BuildMenu()
            ' Builds three radio groups separated by separators: capture modes, then window modes,
            ' then saving modes. Each item's Tag holds its enum value, and the item matching the
            ' current field starts checked.
            Me.SubMenu = New PopupMenu
            Dim count As Integer

            For mode As CaptureMode = CaptureMode.Window To CaptureMode.ApplicationWindows
                ' Every item takes a fresh menu id from the owner, so ids never collide with other
                ' features' items.
                Dim item As New MenuEntry(_captureModeLabels(mode), Owner.AllocateMenuId())
                item.Tag = mode
                item.RadioCheck = True
                item.Checked = mode = Me._captureMode
                Me.SubMenu.Add(item)
                count += 1
            Next

            Dim separator As New MenuEntry()
            separator.IsSeparator = True
            Me.SubMenu.Add(separator)

            For windowMode As CaptureWindowMode = CaptureWindowMode.Screen To CaptureWindowMode.Print
                Dim item As New MenuEntry(_captureWindowLabels(CInt(windowMode)), Owner.AllocateMenuId())
                item.Tag = windowMode
                item.RadioCheck = True
                item.Checked = windowMode = Me._captureWindowMode
                Me.SubMenu.Add(item)
                count += 1
            Next

            separator = New MenuEntry()
            separator.IsSeparator = True
            Me.SubMenu.Add(separator)

            For saving As SnapshotSaving = SnapshotSaving.Clipboard To SnapshotSaving.File
                Dim item As New MenuEntry(_savingModeLabels(CInt(saving)), Owner.AllocateMenuId())
                item.Tag = saving
                item.RadioCheck = True
                item.Checked = saving = Me._savingMode
                Me.SubMenu.Add(item)
                count += 1
            Next
        End Sub

        Protected Overrides ReadOnly Property HasMenuChecks() As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Feature.Trigger, Optional ByVal param As Object = Nothing)
            Select Case menuItemClickType
                ' Both the title button and the hotkey capture at once with the current choices. A
                ' menu item only changes one choice.
                Case Feature.Trigger.Button, Feature.Trigger.HotKey
                    Me.CaptureAndSave()

                Case Feature.Trigger.MenuItem
                    Dim item As MenuEntry = CType(param, MenuEntry)

                    ' Clicking an item that is already checked does nothing, so no setting is
                    ' passed again.
                    If item.Checked = True Then Exit Sub

                    item.Checked = True

                    ' The Tag's type decides which group the item belongs to. The new value is
                    ' passed under its key right away, without waiting for SaveSettings.
                    If TypeOf item.Tag Is CaptureMode Then
                        Me._captureMode = CType(item.Tag, CaptureMode)
                        Settings.Read("CaptureMode", CObj(CInt(Me._captureMode)))

                    ElseIf TypeOf item.Tag Is CaptureWindowMode Then
                        Me._captureWindowMode = CType(item.Tag, CaptureWindowMode)
                        Settings.Read("CaptureWindowMode", CObj(CInt(Me._captureWindowMode)))

                    ElseIf TypeOf item.Tag Is SnapshotSaving Then
                        Me._savingMode = CType(item.Tag, SnapshotSaving)
                        Settings.Read("SnapshotSavingMode", CObj(CInt(Me._savingMode)))
                    End If
            End Select
        End Sub

        Private Sub CaptureAndSave()
            Dim image As Bitmap = Nothing

            _capturer.WindowMode = Me._captureWindowMode

            ' A _captureMode outside these three cases leaves image as Nothing, and the method
            ' returns without saving anything.
            Select Case Me._captureMode
                Case CaptureMode.Window
                    image = _capturer.Capture(New WindowInfo() {Window})
                Case CaptureMode.ClientArea
                    image = _capturer.CaptureClientArea(Window)
                Case CaptureMode.ApplicationWindows
                    image = _capturer.CaptureApplication(Window)
            End Select

            ' Returning here, before the Try, means Finally never runs Dispose on a Nothing image.
            If image Is Nothing Then Exit Sub

            ' Exceptions from the clipboard, the dialog or the file save are caught and dropped.
            ' Finally disposes the bitmap in every case, including after it has been put on the
            ' clipboard.
            Try
                Select Case Me._savingMode
                    Case SnapshotSaving.Clipboard
                        Clipboard.SetImage(image)

                    Case SnapshotSaving.File
                        ' The dialog and its image filter are created at the first file save only.
                        ' The same shared instance is reused afterwards, so its previous FileName
                        ' is still set.
                        If _saveDialog Is Nothing Then
                            _saveDialog = New SaveFileDialog
                            _saveDialog.Filter = ListViewHelper2.ImageFilter(True)
                        End If

                        ' Example: for a window titled Notepad the dialog title reads Save
                        ' snapshot of "Notepad" followed by a space.
                        _saveDialog.Title = "Save snapshot of """ & Window.Text & """ "

                        ' Cancelling the dialog skips the save, and the image is still disposed.
                        If _saveDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            ListViewHelper2.SaveImage(image, _saveDialog.FileName)
                        End If
                End Select

            Catch ex As Exception
            Finally
                image.Dispose()
            End Try
        End Sub

        Public Overrides ReadOnly Property BuildPanel() As UserControl
            Get
                ' Built once. The two radio pairs are not bound to keys; they are set from the
                ' current fields after LoadControls, and ApplySettings reads them back.
                If _snapshotPanel Is Nothing Then
                    _snapshotPanel = New TakeSnapshotOptionPanel()

                    Settings.BindCheckBox(_snapshotPanel.TitleCheckBox, "Button", Me.Defaults.Button, False)
                    Settings.BindCheckBox(_snapshotPanel.MenuCheckBox, "Menu", Me.Defaults.Menu, False)
                    Settings.BindCheckBox(_snapshotPanel.HotkeyCheckBox, "HotKey", Me.Defaults.HotKey, False)

                    Settings.BindSetting(_snapshotPanel.HotkeyPanel, "HotKeyCode", Me.Defaults.HotKeyCode.Value, Owner._hasTheme)
                    _snapshotPanel.HotkeyPanel.Enabled = Not Owner._hasTheme

                    ' The capture mode combo box is paired with the "CaptureMode" key, with 0 as
                    ' its default.
                    Settings.BindComboBox(_snapshotPanel.CaptureModeComboBox.ComboBox, "CaptureMode", 0, False)

                    Settings.LoadControls()

                    ' Region maps to a0.a and clipboard maps to SnapshotSaving.Clipboard here. ApplySettings writes 0
                    ' for those same buttons, so both places must change together.
                    If Me._captureWindowMode = CaptureWindowMode.Screen Then
                        _snapshotPanel.RegionRadioButton.Checked = True
                    Else
                        _snapshotPanel.PrintRadioButton.Checked = True
                    End If

                    If Me._savingMode = SnapshotSaving.Clipboard Then
                        _snapshotPanel.ClipboardRadioButton.Checked = True
                    Else
                        _snapshotPanel.FileRadioButton.Checked = True
                    End If
                End If

                Return _snapshotPanel
            End Get
        End Property

        Public Overrides Sub ApplySettings()
            ' Reads _snapshotPanel directly, so BuildPanel must already have created the panel.
            MyBase.ApplySettings()

            ' Writes 0 for the region or clipboard choice and 1 for the other; LoadSettings reads
            ' these back as the a0 and SnapshotSaving enums.
            Settings.Read("CaptureWindowMode", CObj(If(_snapshotPanel.RegionRadioButton.Checked, 0, 1)))
            Settings.Read("SnapshotSavingMode", CObj(If(_snapshotPanel.ClipboardRadioButton.Checked, 0, 1)))
        End Sub

        Public Overrides Sub Dispose()
            MyBase.Dispose()
            ' Only a dialog that some earlier file save created is disposed.
            If _saveDialog IsNot Nothing Then _saveDialog.Dispose()
        End Sub
    End Class

    Partial Private NotInheritable Class SendToMonitorPlugin
        Inherits Feature

        ''' <summary>
        ''' The shared settings source returned by SharedSettings. ApplySettings reads the popup
        ''' ratio and print mode from it, and every instance and the map use those values.
        ''' </summary>
        Private Shared _renderer As OptionReader
        Private Shared _popupRatio As Integer

        Private Shared _printScreenMode As PrintScreenMode

        Private Shared _pluginKind As Feature.FeatureKind
        ''' <summary>
        ''' One map popup serves every instance. Its SelectHandler is reassigned each time the map
        ''' is shown, so the last caller decides what a tile click does.
        ''' </summary>
        Private Shared _monitorMap As MonitorMap

        ''' <summary>
        ''' A 1-based monitor number, read with default 1, so the first monitor is used unless
        ''' another is stored.
        ''' </summary>
        Private _startupMonitor As Integer
        Private _keepRatio As Boolean

        Private _monitorPanel As SendToMonitorOptionPanel

        Private Shared _icon As Bitmap

        ''' <summary>
        ''' Only two messages matter. WM_DISPLAYCHANGE rebuilds the map layout. WM_SETTINGCHANGE refreshes the map
        ''' only when its WParam is NotifyCode.SPI_SETDESKWALLPAPER and the mode is OnWallpaperChange.
        ''' </summary>
        Private Shared Sub OnWindowMessage(ByRef m As Message)
            Select Case CType(m.Msg, WindowMessage)
                Case WindowMessage.WM_DISPLAYCHANGE
                    ' A display change can alter the monitor count or bounds, so the tiles are
                    ' rebuilt at the current ratio.
                    _monitorMap.UpdateLayout()
                Case WindowMessage.WM_SETTINGCHANGE
                    Select Case CType(CInt(m.WParam), NotifyCode)
                        Case NotifyCode.SPI_SETDESKWALLPAPER
                            If _printScreenMode = PrintScreenMode.OnWallpaperChange Then
                                _monitorMap.CaptureBackground()
                            End If
                    End Select
            End Select
        End Sub

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name() As String
            Get
                Return "SendToMonitor"
            End Get
        End Property

        Protected Overrides ReadOnly Property IsAvailable() As Boolean
            Get
                ' The feature is offered only when _themeMonitor holds two or more monitors.
                Return (ShellWindow._themeMonitor.Count > 1)
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            MyBase.LoadSettings()
            Me._startupMonitor = Settings.Read(Of Integer)("StartupMonitor", 1)
            Me._keepRatio = Settings.Read(Of Boolean)("KeepRatio", False)
        End Sub

        Public Overrides Sub ApplySettings()
            MyBase.ApplySettings()

            ' Defaults: a ratio of 15 draws the map at 15% of real size, and the mode is OnShow.
            _popupRatio = _renderer.Read(Of Integer)("PopupRatio", 15)
            _printScreenMode = _renderer.Read(Of PrintScreenMode)("PrintScreenMode", PrintScreenMode.OnShow)

            ' OnApply takes the background snapshot once, here, instead of on every show.
            If _printScreenMode = PrintScreenMode.OnApply Then
                _monitorMap.CaptureBackground()
            End If

            ' Rebuilt on every apply so a new ratio takes effect. With OnWallpaperChange,
            ' UpdateLayout also recaptures the background.
            _monitorMap.UpdateLayout()
        End Sub

        Protected Overrides ReadOnly Property HasSubmenu() As Boolean
            Get
                Return True
            End Get
        End Property

        Private Sub ShowMonitorMap()
            ' An open map is hidden first, so it is reset and moved to the cursor instead of
            ' staying where it was.
            If _monitorMap.Visible = True Then _monitorMap.Hide()

            _monitorMap.Location = Control.MousePosition

            If _printScreenMode = PrintScreenMode.OnShow Then
                _monitorMap.CaptureBackground()
            End If

            ' A tile click will move this plugin's window.
            _monitorMap.SelectHandler = New MonitorMap.MonitorSelectHandler(AddressOf MoveToMonitor)
            ' Highlights the tile whose region matches ScreenRegion.FromWindow(Window.Handle, MonitorDefault.DefaultToNearest).
            _monitorMap.CurrentMonitor = ScreenRegion.FromWindow(Window.Handle, MonitorDefault.DefaultToNearest)
            _monitorMap.Show()

            ' Repositioned only after Show. The startup-monitor picker shows the map without this
            ' call.
            _monitorMap.Reposition(True)
        End Sub

        Private Sub MoveToMonitor(ByVal region As ScreenRegion)
            ' Mode d is used only when keep-ratio is on and Owner.HasStyle reports the WS_THICKFRAME style;
            ' otherwise mode c. OnAction repeats the same rule.
            If Me._keepRatio = True AndAlso Owner.HasStyle(WindowFrameStyle.WS_THICKFRAME) = True Then
                ' Passes True only when keep-ratio is on and the window has a resizable frame. Any
                ' other case passes False.
                Window.MoveToMonitor(region, True)
            Else
                Window.MoveToMonitor(region, False)
            End If
        End Sub

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Feature.Trigger, Optional ByVal param As Object = Nothing)
            Select Case menuItemClickType
                Case Feature.Trigger.MenuItem
                    ' Monitor menu items carry their ScreenRegion in Tag.
                    Dim region As ScreenRegion = CType(CType(param, MenuEntry).Tag, ScreenRegion)
                    If Me._keepRatio = True AndAlso Owner.HasStyle(WindowFrameStyle.WS_THICKFRAME) = True Then
                        Window.MoveToMonitor(region, True)
                    Else
                        Window.MoveToMonitor(region, False)
                    End If

                Case Feature.Trigger.Button, Feature.Trigger.HotKey
                    Me.ShowMonitorMap()

                Case Feature.Trigger.Startup
                    ' Example: with StartupMonitor 2 and two monitors, region _themeMonitor(1) is
                    ' used. A number above the monitor count leaves the window where it is. The
                    ' startup move always passes False.
                    If Me._startupMonitor > ShellWindow._themeMonitor.Count Then Exit Sub

                    Dim region As ScreenRegion = ShellWindow._themeMonitor(Me._startupMonitor - 1)
                    Window.MoveToMonitor(region, False)

            End Select
        End Sub

        Public Overrides ReadOnly Property Startup() As Boolean
            Get
                Return True
            End Get
        End Property
        Protected Overrides ReadOnly Property ToolTipText() As String
            Get
                Return "Send window to a different monitor"
            End Get
        End Property
        Protected Overrides ReadOnly Property PluginKind() As Feature.FeatureKind
            Get
                Return _pluginKind
            End Get
        End Property
        Protected Overrides ReadOnly Property SharedSettings() As OptionReader
            Get
                Return _renderer
            End Get
        End Property
        Public Overrides ReadOnly Property GetDescription() As String
            Get
                Return "Send to monitor"
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel() As UserControl
            Get
                ' Built once, so the button handler below is attached only once.
                If Me._monitorPanel Is Nothing Then
                    Me._monitorPanel = New SendToMonitorOptionPanel

                    Settings.BindCheckBox(Me._monitorPanel.TitleButtonCheck, "Button", Me.Defaults.Button, False)
                    Settings.BindCheckBox(Me._monitorPanel.WindowMenuCheck, "Menu", Me.Defaults.Menu, False)
                    Settings.BindCheckBox(Me._monitorPanel.HotKeyCheck, "HotKey", Me.Defaults.HotKey, False)

                    Settings.BindSetting(Me._monitorPanel.HotKeySection, "HotKeyCode", Me.Defaults.HotKeyCode.Value, Owner._hasTheme)
                    Me._monitorPanel.HotKeySection.Enabled = Not Owner._hasTheme

                    Settings.BindCheckBox(Me._monitorPanel.StartupCheck, "StartUp", Me.Defaults.StartUp, False)

                    ' With Owner._hasTheme, the ratio and mode are shown read-only from the shared
                    ' settings instead of being paired with setting keys.
                    If Owner._hasTheme = True Then
                        Me._monitorPanel.PopupRatioUpDown.Enabled = False
                        Me._monitorPanel.PopupRatioUpDown.Value = _renderer.Read(Of Integer)("PopupRatio", 15)
                        Me._monitorPanel.SelectMonitorPanel.Enabled = False

                        ' The fallbacks 15 and 2 match the defaults ApplySettings uses, and 2 is
                        ' PrintScreenMode.OnShow.
                        Me._monitorPanel.SelectMonitorPanel.SetSelectedMode(_renderer.Read(Of Integer)("PrintScreenMode", 2))
                    Else
                        Settings.BindNumeric(Me._monitorPanel.PopupRatioUpDown, "PopupRatio", 15, False)
                        Settings.BindSetting(Me._monitorPanel.SelectMonitorPanel, "PrintScreenMode", 2)
                    End If

                    ' Holds the same 1-based number that the Startup case in OnAction reads as
                    ' "StartupMonitor".
                    Settings.BindNumeric(Me._monitorPanel.StartupUpDown, "StartupMonitor", 1, False)
                    AddHandler Me._monitorPanel.SelectMonitorButton.Click, AddressOf Me.SelectMonitorButton_Click

                    Settings.BindCheckBox(Me._monitorPanel.KeepRatioCheck, "KeepRatio", False)
                    Settings.LoadControls()
                End If

                Return Me._monitorPanel
            End Get
        End Property

        Private Sub SelectMonitorButton_Click(ByVal sender As Object, ByVal e As EventArgs)
            ' Prepares the map like ShowMonitorMap does, but a tile click fills in the startup
            ' number instead of moving the window, and no tile is marked as current.
            If _monitorMap.Visible = True Then _monitorMap.Hide()

            _monitorMap.Location = Control.MousePosition

            If _printScreenMode = PrintScreenMode.OnShow Then
                _monitorMap.CaptureBackground()
            End If

            _monitorMap.SelectHandler = New MonitorMap.MonitorSelectHandler(AddressOf Me.SetStartupMonitor)
            _monitorMap.Show()
        End Sub

        Private Sub SetStartupMonitor(ByVal region As ScreenRegion)
            ' Converts the region's Index to the 1-based number that OnAction's Startup case turns
            ' back into a list position by subtracting 1. Example: Index 0 shows as 1.
            Me._monitorPanel.StartupUpDown.Value = region.Index + 1
        End Sub

        Public Overrides ReadOnly Property Icon() As Image
            Get
                Return _icon
            End Get
        End Property

        Partial Private NotInheritable Class MonitorMap
            Inherits PopupForm

            ''' <summary>
            ''' _overlay is a black borderless form that holds one MonitorTile per monitor and is
            ''' handed to SetContent. _selectHandler receives the region of a clicked tile.
            ''' </summary>
            Private _selectHandler As MonitorSelectHandler
            Private _overlay As Form

            Private Shared _instance As MonitorMap

            Public Shared ReadOnly Property Instance() As MonitorMap
                Get
                    ' Created lazily on first use. The constructor is private, so every caller
                    ' shares this one map.
                    If _instance Is Nothing Then
                        _instance = New MonitorMap()
                    End If
                    Return _instance
                End Get
            End Property

            Public Property SelectHandler() As MonitorSelectHandler
                Get
                    Return _selectHandler
                End Get
                Set(ByVal value As MonitorSelectHandler)
                    _selectHandler = value
                End Set
            End Property

            Public WriteOnly Property CurrentMonitor() As ScreenRegion
                Set(ByVal value As ScreenRegion)
                    Dim tile As MonitorTile

                    ' Every control in _overlay is a MonitorTile, because UpdateLayout adds
                    ' nothing else. Only tiles whose region Index equals the given one end up
                    ' selected.
                    For Each tile In _overlay.Controls
                        tile.IsSelected = (CType(tile.Tag, ScreenRegion).Index = value.Index)
                    Next
                End Set
            End Property

            Private Sub New()
                Me.TopMost = True

                _overlay = New Form()
                _overlay.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                _overlay.BackColor = Color.Black
                _overlay.TopMost = True

                ' The tiles are laid out at construction, so the map is usable before any display
                ' change or apply.
                Me.UpdateLayout()
            End Sub

            Public Sub UpdateLayout()
                ' Can be reached from outside the UI thread. The method then re-runs itself
                ' through Invoke and returns, so the layout work happens once, on the UI thread.
                If Me.InvokeRequired Then
                    Me.Invoke(New MethodInvoker(AddressOf Me.UpdateLayout))
                    Exit Sub
                End If

                Dim index As Integer
                ' Example: with a ratio of 15 and _themeMonitor bounds of 3840x1080, ratio is 0.15
                ' and the overlay becomes 576x162.
                Dim ratio As Decimal = CDec(_popupRatio / 100)
                Dim tile As MonitorTile

                _overlay.Width = CInt(ShellWindow._themeMonitor.Bounds.Width * ratio)
                _overlay.Height = CInt(ShellWindow._themeMonitor.Bounds.Height * ratio)

                ' Old tiles are disposed and removed before rebuilding, so a changed monitor count
                ' leaves none behind.
                For i As Integer = _overlay.Controls.Count - 1 To 0 Step -1
                    _overlay.Controls(i).Dispose()
                Next
                _overlay.Controls.Clear()

                ' Tiles are numbered from 1 in enumeration order, matching the 1-based
                ' StartupMonitor setting.
                index = 1
                For Each region As ScreenRegion In ShellWindow._themeMonitor
                    tile = New MonitorTile()
                    tile.Text = CStr(index)
                    tile.Size = New Size(CInt(region.Bounds.Size.Width * ratio), CInt(region.Bounds.Size.Height * ratio))
                    ' Each tile keeps its monitor's offset at the same scale. Example: a monitor
                    ' 1920 pixels to the right, at ratio 0.15, gets a tile at X 288.
                    tile.Location = New Point(CInt(region.RelativeBounds.X * ratio), CInt(region.RelativeBounds.Y * ratio))
                    tile.Tag = region
                    AddHandler tile.Click, AddressOf Me.Tile_Click

                    _overlay.Controls.Add(tile)
                    index += 1
                Next

                Me.SetContent(_overlay)

                If _printScreenMode = PrintScreenMode.OnWallpaperChange Then
                    ' OnWallpaperChange refreshes the background here too, because the rebuilt
                    ' tiles may cover a changed desktop.
                    CaptureBackground()
                End If
            End Sub

            Private Sub Tile_Click(ByVal sender As Object, ByVal e As EventArgs)
                ' The map is hidden before the handler runs, so it is gone before the window moves
                ' or the startup number changes.
                Me.Hide()

                If _selectHandler IsNot Nothing Then
                    _selectHandler.Invoke(CType(CType(sender, Control).Tag, ScreenRegion))
                End If
            End Sub

            Private NotInheritable Class MonitorTile
                Inherits Control

                Private Const BorderWidth As Integer = 3
                Private _selected As Boolean

                ''' <summary>
                ''' Label and border brushes use alpha 192. The four fill colors step through alpha
                ''' 0, 64, 128 and 192 for idle, dim, selected and hover.
                ''' </summary>
                Private Shared _textBrush As New SolidBrush(Color.FromArgb(192, Color.White))
                Private Shared _selectedTextBrush As New SolidBrush(Color.FromArgb(192, Color.CornflowerBlue))

                Private Shared _idleColor As Color = Color.FromArgb(0, Color.White)
                Private Shared _dimColor As Color = Color.FromArgb(64, Color.White)
                Private Shared _selectedColor As Color = Color.FromArgb(128, Color.White)
                Private Shared _hoverColor As Color = Color.FromArgb(192, Color.White)

                Private Shared _borderPen As New Pen(Color.FromArgb(192, Color.White), 3.0F)
                Private Shared _labelFont As New Font("Tahoma", 20.0F, FontStyle.Bold)

                Public Sub New()
                    ' Transparent back colors are enabled so the partly transparent fills let the
                    ' captured background show through.
                    SetStyle(ControlStyles.SupportsTransparentBackColor, True)

                    ' The base fill is dim in OnApply mode and fully transparent otherwise.
                    ' IsSelected and OnMouseLeave fall back to this same rule.
                    If _printScreenMode = PrintScreenMode.OnApply Then
                        BackColor = _dimColor
                    Else
                        BackColor = _idleColor
                    End If
                End Sub

                Public Property IsSelected() As Boolean
                    Get
                        Return _selected
                    End Get
                    Set(ByVal value As Boolean)
                        If _selected = value Then Exit Property
                        _selected = value

                        ' A selected tile keeps the 128-alpha fill. Unselecting returns it to the
                        ' dim or transparent base.
                        If _selected Then
                            BackColor = _selectedColor
                        ElseIf _printScreenMode = PrintScreenMode.OnApply Then
                            BackColor = _dimColor
                        Else
                            BackColor = _idleColor
                        End If
                    End Set
                End Property

                Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
                    MyBase.OnMouseEnter(e)
                    ' Hover always shows the strongest fill, even on the selected tile.
                    ' OnMouseLeave restores the selected or base color.
                    BackColor = _hoverColor
                End Sub

                Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
                    MyBase.OnMouseLeave(e)

                    If _selected Then
                        BackColor = _selectedColor
                    ElseIf _printScreenMode = PrintScreenMode.OnApply Then
                        BackColor = _dimColor
                    Else
                        BackColor = _idleColor
                    End If
                End Sub

                Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
                    MyBase.OnPaint(e)

                    ' Subtracting the 3-pixel pen width keeps the right and bottom edges inside
                    ' the tile. Example: a 100x60 tile gets a 97x57 outline.
                    e.Graphics.DrawRectangle(_borderPen, New Rectangle(0, 0, Width - BorderWidth, Height - BorderWidth))

                    If _selected Then
                        ' The monitor number is drawn at the top-left, in blue when the tile is
                        ' selected.
                        e.Graphics.DrawString(Text, _labelFont, _selectedTextBrush, 0, 0)
                    Else
                        e.Graphics.DrawString(Text, _labelFont, _textBrush, 0, 0)
                    End If
                End Sub

                ''' <summary>
                ''' These values equal the alpha values used by the tile colors above.
                ''' </summary>
                Private Enum AlphaLevel As Integer
                    Transparent = 0
                    Low = 64
                    Medium = 128
                    High = 192
                End Enum
            End Class

            ''' <summary>
            ''' The signature for SelectHandler targets such as MoveToMonitor and SetStartupMonitor.
            ''' </summary>
            Public Delegate Sub MonitorSelectHandler(ByVal region As ScreenRegion)
        End Class

        ''' <summary>
        ''' Stored as integers under "PrintScreenMode". OnApply captures the background in
        ''' ApplySettings, OnWallpaperChange on a wallpaper change and after each layout, and OnShow
        ''' each time the map is shown.
        ''' </summary>
        Public Enum PrintScreenMode As Integer
            OnApply = 0
            OnWallpaperChange = 1
            OnShow = 2
        End Enum
    End Class

    Partial Private NotInheritable Class ResizePlugin
        Inherits Feature

        ''' <summary>
        ''' Shared default for the "MenuItems" key when nothing is stored.
        ''' </summary>
        Private Shared _menuItems() As String
        Private Shared _pluginKind As Feature.FeatureKind

        Private _menuItemNames() As String

        ''' <summary>
        ''' Filled in Initialize from Owner._bounds.
        ''' </summary>
        Private _originalSize As Size
        ''' <summary>
        ''' The menu text that starts checked in BuildMenu, "100% x 100%" by default.
        ''' </summary>
        Private _defaultSize As String

        ''' <summary>
        ''' Created by BuildMenu as a disabled entry whose text UpdateMenu rewrites.
        ''' </summary>
        Private _restoreItem As MenuEntry

        Private _sizeItem As NativeRect

        Private _flagA As Boolean
        Private _flagB As Boolean
        Private _flagC As Boolean
        Private _sizeChanged As Boolean

        Private Shared _icon As Bitmap

        Private _panel As ResizeOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)

        End Sub

        Public Overrides Sub Initialize()
            MyBase.Initialize()
            Me._originalSize = Owner._bounds.Size
        End Sub

        Public Overrides ReadOnly Property Name() As String
            Get
                Return "Resize"
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            MyBase.LoadSettings()
            ' Each stored string becomes one entry of the size submenu, in order.
            Me._menuItemNames = Settings.Read(Of String())("MenuItems", _menuItems)
            Me._defaultSize = Settings.Read(Of String)("DefaultSize", "100% x 100%")
        End Sub

        Protected Overrides Sub BuildMenu()
            Me.SubMenu = New PopupMenu
            Dim item As MenuEntry

            For Each text As String In Me._menuItemNames
                item = New MenuEntry(text, Owner.AllocateMenuId())
                item.RadioCheck = True
                ' ResizeItem.Size marks a size entry; the "Restore size" item carries ResizeItem.Restore instead.
                item.Tag = ResizeItem.Size

                ' Only an exact text match starts checked. If no name equals _defaultSize, no size
                ' entry is checked.
                If text = Me._defaultSize Then item.Checked = True

                Me.SubMenu.Add(item)
            Next

            item = New MenuEntry()
            item.IsSeparator = True
            Me.SubMenu.Add(item)

            ' Starts as a single space until UpdateMenu fills in the size. It is disabled, so it
            ' only shows text and cannot be chosen.
            Me._restoreItem = New MenuEntry(" ", Owner.AllocateMenuId())
            Me._restoreItem.Enabled = False
            Me.SubMenu.Add(Me._restoreItem)

            item = New MenuEntry("Restore size", Owner.AllocateMenuId())
            ' Tagged ResizeItem.Restore, which sets it apart from the size entries tagged
            ' ResizeItem.Size.
            item.Tag = ResizeItem.Restore
            Me.SubMenu.Add(item)
        End Sub

        Protected Overrides ReadOnly Property HasSubmenu() As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides Sub UpdateMenu()
            ' Needs BuildMenu to have created _restoreItem first. Example: owner bounds of 800x600
            ' show "Current size : 800,600".
            Me._restoreItem.Text = ("Current size : " & Owner._bounds.Size.Width & "," & Owner._bounds.Size.Height)
        End Sub
    End Class

End Class
