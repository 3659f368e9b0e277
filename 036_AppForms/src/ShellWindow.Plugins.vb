Imports System.IO
Imports Options.Config.Images

' The window actions that RegisterFeatures attaches, with the halves of ScreenIconPlugin,
' TakeSnapshotPlugin, SendToMonitorPlugin and ResizePlugin that ShellWindow.3.vb leaves out. Each
' works on the window through user32.
Partial Friend NotInheritable Class ShellWindow

    Private Const SW_MAXIMIZE As Integer = 3
    Private Const SW_MINIMIZE As Integer = 6
    Private Const SW_RESTORE As Integer = 9
    Private Shared ReadOnly HWND_TOPMOST As New IntPtr(-1)
    Private Shared ReadOnly HWND_NOTOPMOST As New IntPtr(-2)
    Private Shared ReadOnly HWND_BOTTOM As New IntPtr(1)
    Private Const SWP_NOSIZE_NOMOVE_NOACTIVATE As Integer = &H13
    Private Const LWA_ALPHA As Integer = 2

    ''' <summary>
    ''' True when the window has the style.
    ''' </summary>
    Public Function HasStyle(ByVal style As WindowFrameStyle) As Boolean
        Return (_titleInfo And style) = style
    End Function

    Private NotInheritable Class MinimizePlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Minimize"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.MinimizeButton
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            ShowWindow(SW_MINIMIZE)
        End Sub
    End Class

    Private NotInheritable Class MaximizePlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Maximize"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.MaximizeButton
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            ShowWindow(If(NativeMethods.IsZoomed(Window.Handle), SW_RESTORE, SW_MAXIMIZE))
        End Sub
    End Class

    ''' <summary>
    ''' Hides the window behind an icon in the notification area; clicking the icon shows it again.
    ''' </summary>
    Private NotInheritable Class MinimizeToTrayPlugin
        Inherits Feature

        Private _panel As MinimizeToTrayPanel
        Private _trayIcon As NotifyIcon
        Private _permanent, _balloon As Boolean

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "MinimizeToTray"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Minimize to Tray"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.MinimizeToTray
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New MinimizeToTrayPanel()
                    BindTriggers(_panel.EnableTitleButtonCheckBox, _panel.MenuCheckBox, _panel.HotkeyCheckBox, _panel.SHK)
                    BindStartup(_panel.CBStartup)
                    Settings.BindCheckBox(_panel.CloseButtonClickCheckBox, "CloseButtonClick", Defaults.CloseButtonClick, False)
                    Settings.BindCheckBox(_panel.PermanentCheckBox, "Permanent", False, False)
                    Settings.BindCheckBox(_panel.UseMenuToRemoveCheckBox, "UseMenuToRemove", False, False)
                    Settings.BindCheckBox(_panel.ShowBalloonTipCheckBox, "ShowBalloonTip", False, False)
                    Settings.BindCheckBox(_panel.CBInactivate, "Inactivate", Defaults.Inactivate, False)
                    Settings.BindSetting(_panel.SDInactivate, "InactivateDelay", Defaults.InactivateDelay)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            MyBase.LoadSettings()
            _permanent = Settings.Read(Of Boolean)("Permanent", False)
            _balloon = Settings.Read(Of Boolean)("ShowBalloonTip", False)
        End Sub

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            If _trayIcon Is Nothing Then
                _trayIcon = New NotifyIcon With {.Icon = WindowIcon(), .Text = Left(Window.Text, 63)}
                AddHandler _trayIcon.MouseClick, AddressOf RestoreWindow
            End If
            Window.HideWindow()
            AddWindowEntry(Window)
            _trayIcon.Visible = True
            If _balloon Then _trayIcon.ShowBalloonTip(3000, Window.Text, "Minimized to Tray", ToolTipIcon.Info)
        End Sub

        Private Sub RestoreWindow(ByVal sender As Object, ByVal e As MouseEventArgs)
            Window.RestoreWindow()
            Window.Activate()
            RemoveWindowEntry(Window)
            If Not _permanent Then _trayIcon.Visible = False
        End Sub

        Public Overrides Sub Dispose()
            MyBase.Dispose()
            If _trayIcon IsNot Nothing Then _trayIcon.Dispose()
        End Sub
    End Class

    ''' <summary>
    ''' Keeps the window above the others (WS_EX_TOPMOST).
    ''' </summary>
    Private NotInheritable Class StayOnTopPlugin
        Inherits Feature

        Private _panel As FreezeSupportOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "StayOnTop"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Stay on top"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.TopMost
            End Get
        End Property

        Protected Overrides ReadOnly Property PluginKind As FeatureKind
            Get
                Return FeatureKind.Toggle
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New FreezeSupportOptionPanel()
                    BindTriggers(_panel.CBButton, _panel.CBMenu, _panel.CBHotKey, _panel.SHK)
                    BindStartup(_panel.CBStartup)
                    Settings.BindSetting(_panel.SWSStartup, "StartupStyle", True)
                    Settings.BindCheckBox(_panel.CBFreeze, "Freeze", False, False)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim onTop As Boolean = (Window.GetExStyle() And WindowExStyle.WS_EX_TOPMOST) = 0
            If menuItemClickType = Trigger.Startup Then onTop = Settings.Read(Of Boolean)("StartupStyle", True)
            NativeMethods.SetWindowPos(Window.Handle, If(onTop, HWND_TOPMOST, HWND_NOTOPMOST), 0, 0, 0, 0, SWP_NOSIZE_NOMOVE_NOACTIVATE)
        End Sub
    End Class

    ''' <summary>
    ''' Rolls the window up to its title bar and down again.
    ''' </summary>
    Private NotInheritable Class RollUpPlugin
        Inherits Feature

        Private _panel As RollUpOptionPanel
        Private _height As Integer

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "RollUp"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Roll up"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.RollUp
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New RollUpOptionPanel()
                    BindTriggers(_panel.TitleButtonCheckBox, _panel.MenuCheckBox, _panel.HotKeyCheckBox, _panel.HotKeyBox)
                    Settings.BindCheckBox(_panel.TitleBarDoubleClickCheckBox, "TitleBarDoubleClick", False, False)
                    Settings.BindCheckBox(_panel.InactivateCheckBox, "Inactivate", Defaults.Inactivate, False)
                    Settings.BindSetting(_panel.InactivateSpinBox, "InactivateDelay", Defaults.InactivateDelay)
                    Settings.BindCheckBox(_panel.ActivateCheckBox, "Activate", False, False)
                    Settings.BindSetting(_panel.ActivateSpinBox, "ActivateDelay", 0)
                    Settings.BindCheckBox(_panel.MouseLeaveCheckBox, "MouseLeave", False, False)
                    Settings.BindSetting(_panel.MouseLeaveSpinBox, "MouseLeaveDelay", 0)
                    Settings.BindCheckBox(_panel.MouseEnterCheckBox, "MouseEnter", False, False)
                    Settings.BindSetting(_panel.MouseEnterSpinBox, "MouseEnterDelay", 0)
                    Settings.BindCheckBox(_panel.OnlyIfInactiveCheckBox, "OnlyIfInactive", True, False)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim bounds As Rectangle = Window.GetBounds().ToRectangle()
            If _height = 0 Then
                _height = bounds.Height
                bounds.Height = SystemInformation.CaptionHeight + Window.GetFrameSize().Height * 2
            Else
                bounds.Height = _height
                _height = 0
            End If
            Window.SetBounds(NativeRect.FromRectangle(bounds))
        End Sub
    End Class

    ''' <summary>
    ''' Makes the window see-through (a layered window's alpha).
    ''' </summary>
    Private NotInheritable Class TransparencyPlugin
        Inherits Feature

        Private _panel As OpacityOptionPanel
        Private _transparent As Boolean

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Transparency"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Opacity
            End Get
        End Property

        Protected Overrides ReadOnly Property HasMenuChecks As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New OpacityOptionPanel()
                    BindTriggers(_panel.EnableTitleButtonCheck, _panel.EnableWindowMenuCheck, _panel.EnableHotKeyCheck, _panel.HotKeyBox)
                    Settings.BindSetting(_panel.DefaultOpacityPreview, "DefaultOpacity", "80%")
                    Settings.BindList(_panel.MenuListView, "MenuItems", MenuItems)
                    Settings.BindCheckBox(_panel.TitleBarDoubleClickCheck, "TitleBarDoubleClick", False, False)
                    Settings.BindSetting(_panel.TitleBarDoubleClickPreview, "TitleBarDoubleClickOpacity", "50%")
                    Settings.BindCheckBox(_panel.ChangeOnInactivateCheck, "Inactivate", Defaults.Inactivate, False)
                    Settings.BindSetting(_panel.InactivatePreview, "InactivateOpacity", "70%")
                    Settings.BindSetting(_panel.InactivateOpacityBox, "InactivateDelay", Defaults.InactivateDelay)
                    Settings.BindCheckBox(_panel.RestoreOnActivateCheck, "Activate", False, False)
                    Settings.BindSetting(_panel.ActivateOpacityBox, "ActivateDelay", 0)
                    Settings.BindCheckBox(_panel.ChangeOnMouseLeaveCheck, "MouseLeave", False, False)
                    Settings.BindSetting(_panel.MouseLeavePreview, "MouseLeaveOpacity", "70%")
                    Settings.BindSetting(_panel.MouseLeaveOpacityBox, "MouseLeaveDelay", 0)
                    Settings.BindCheckBox(_panel.RestoreOnMouseEnterCheck, "MouseEnter", False, False)
                    Settings.BindSetting(_panel.MouseEnterOpacityBox, "MouseEnterDelay", 0)
                    Settings.BindCheckBox(_panel.OnlyIfInactiveCheck, "OnlyIfInactive", True, False)
                    Settings.BindCheckBox(_panel.MoveResizeCheck, "MoveResize", False, False)
                    Settings.BindSetting(_panel.MoveResizePreview, "MoveResizeOpacity", "50%")
                    BindStartup(_panel.StartupCheck)
                    Settings.BindSetting(_panel.StartupPreview, "StartupOpacity", "80%")
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Private Shared ReadOnly Property MenuItems As String()
            Get
                Return New String() {"25%", "50%", "75%", "100%"}
            End Get
        End Property

        Protected Overrides Sub BuildMenu()
            SubMenu = New PopupMenu()
            For Each text As String In Settings.Read(Of String())("MenuItems", MenuItems)
                SubMenu.Add(New MenuEntry(text, Owner.AllocateMenuId()) With {.Tag = text})
            Next
        End Sub

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Select Case menuItemClickType
                Case Trigger.MenuItem
                    SetOpacity(CStr(CType(param, MenuEntry).Tag))
                Case Trigger.Startup
                    SetOpacity(Settings.Read(Of String)("StartupOpacity", "80%"))
                Case Trigger.Inactivate
                    SetOpacity(Settings.Read(Of String)("InactivateOpacity", "70%"))
                Case Else
                    SetOpacity(If(_transparent, "100%", Settings.Read(Of String)("DefaultOpacity", "80%")))
            End Select
        End Sub

        Private Sub SetOpacity(ByVal opacity As String)
            Dim alpha As Byte = ToAlpha(opacity)
            _transparent = alpha < 255
            Window.SetExStyle(WindowExStyle.WS_EX_LAYERED, True)
            NativeMethods.SetLayeredWindowAttributes(Window.Handle, 0, alpha, LWA_ALPHA)
        End Sub
    End Class

    ''' <summary>
    ''' Places the window at one of nine places of its monitor's working area.
    ''' </summary>
    Private NotInheritable Class AlignPlugin
        Inherits Feature

        Public Shared ReadOnly Alignments As String() = {"Top left", "Top center", "Top right", "Middle left", "Center", "Middle right", "Bottom left", "Bottom center", "Bottom right"}
        Private _panel As AlignOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Align"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Align5
            End Get
        End Property

        Protected Overrides ReadOnly Property HasMenuChecks As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New AlignOptionPanel()
                    BindTriggers(_panel.CbButton, _panel.CbMenu, _panel.CbHotKey, _panel.HotKeyBox)
                    Settings.BindComboBox(_panel.DefaultAlignComboBox.ComboBox, "DefaultAlign", 4, False)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub BuildMenu()
            SubMenu = New PopupMenu()
            For index As Integer = 0 To Alignments.Length - 1
                SubMenu.Add(New MenuEntry(Alignments(index), Owner.AllocateMenuId()) With {.Tag = index})
            Next
        End Sub

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim place As Integer = Settings.Read(Of Integer)("DefaultAlign", 4)
            If menuItemClickType = Trigger.MenuItem Then
                place = CInt(CType(param, MenuEntry).Tag)
                ' A menu choice becomes the default of the button and the hot key.
                Settings.Read("DefaultAlign", CObj(place))
            End If
            Dim area As Rectangle = ScreenRegion.FromWindow(Window.Handle, MonitorDefault.DefaultToNearest).WorkingArea
            Dim bounds As Rectangle = Window.GetBounds().ToRectangle()
            bounds.X = area.X + (area.Width - bounds.Width) * (place Mod 3) \ 2
            bounds.Y = area.Y + (area.Height - bounds.Height) * (place \ 3) \ 2
            Window.SetBounds(NativeRect.FromRectangle(bounds))
        End Sub
    End Class

    ''' <summary>
    ''' Sets the priority of the window's program.
    ''' </summary>
    Private NotInheritable Class PriorityPlugin
        Inherits Feature

        Private Shared ReadOnly Priorities As ProcessPriorityClass() = {ProcessPriorityClass.RealTime, ProcessPriorityClass.High, ProcessPriorityClass.AboveNormal, ProcessPriorityClass.Normal, ProcessPriorityClass.BelowNormal, ProcessPriorityClass.Idle}
        Private Shared ReadOnly Texts As String() = {"Real time", "High", "Above normal", "Normal", "Below normal", "Low"}
        Private _panel As PriorityOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Priority"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Priority3
            End Get
        End Property

        Protected Overrides ReadOnly Property HasMenuChecks As Boolean
            Get
                Return True
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New PriorityOptionPanel()
                    BindTriggers(_panel.TitleButtonCheckBox, _panel.WindowMenuCheckBox, _panel.HotkeyCheckBox, _panel.HotKeyBox)
                    Settings.BindSetting(_panel.DefaultPanel, "DefaultPriority", CInt(ProcessPriorityClass.BelowNormal))
                    Settings.BindCheckBox(_panel.MinimizeCheckBox, "Minimize", False, False)
                    Settings.BindSetting(_panel.MinimizePanel, "MinimizePriority", CInt(ProcessPriorityClass.Idle))
                    Settings.BindCheckBox(_panel.InactivateCheckBox, "Inactivate", Defaults.Inactivate, False)
                    Settings.BindSetting(_panel.InactivatePanel, "InactivatePriority", CInt(ProcessPriorityClass.BelowNormal))
                    BindStartup(_panel.StartupCheckBox)
                    Settings.BindSetting(_panel.StartupPanel, "StartupPriority", CInt(ProcessPriorityClass.Normal))
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub BuildMenu()
            SubMenu = New PopupMenu()
            For index As Integer = 0 To Priorities.Length - 1
                SubMenu.Add(New MenuEntry(Texts(index), Owner.AllocateMenuId()) With {.Tag = Priorities(index), .RadioCheck = True})
            Next
        End Sub

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim priority As ProcessPriorityClass
            Select Case menuItemClickType
                Case Trigger.MenuItem
                    priority = CType(CType(param, MenuEntry).Tag, ProcessPriorityClass)
                    Settings.Read("DefaultPriority", CObj(CInt(priority)))
                Case Trigger.Inactivate
                    priority = CType(Settings.Read(Of Integer)("InactivatePriority", ProcessPriorityClass.BelowNormal), ProcessPriorityClass)
                Case Trigger.Startup
                    priority = CType(Settings.Read(Of Integer)("StartupPriority", ProcessPriorityClass.Normal), ProcessPriorityClass)
                Case Else
                    priority = CType(Settings.Read(Of Integer)("DefaultPriority", ProcessPriorityClass.BelowNormal), ProcessPriorityClass)
            End Select
            Process.GetProcessById(Window.ProcessId).PriorityClass = priority
        End Sub
    End Class

    ''' <summary>
    ''' Makes the window faint and lets clicks pass through it, and back.
    ''' </summary>
    Private NotInheritable Class GhostPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Ghost"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Ghost
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim ghost As Boolean = (Window.GetExStyle() And WindowExStyle.WS_EX_TRANSPARENT) = 0
            Window.SetExStyle(WindowExStyle.WS_EX_LAYERED, True)
            Window.SetExStyle(WindowExStyle.WS_EX_TRANSPARENT, ghost)
            NativeMethods.SetLayeredWindowAttributes(Window.Handle, 0, If(ghost, CByte(96), CByte(255)), LWA_ALPHA)
            If ghost Then NativeMethods.SetWindowPos(Window.Handle, HWND_TOPMOST, 0, 0, 0, 0, SWP_NOSIZE_NOMOVE_NOACTIVATE)
        End Sub
    End Class

    Private NotInheritable Class CopyTitlePlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "CopyTitle"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Copy title"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Copy
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Clipboard.SetText(Window.Text)
        End Sub
    End Class

    ''' <summary>
    ''' Opens the folder of the window's program.
    ''' </summary>
    Private NotInheritable Class OpenFolderPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "OpenFolder"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Open program folder"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Properties
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            FileOpener.Open(New String() {Path.GetDirectoryName(Window.ProgramPath())})
        End Sub
    End Class

    ''' <summary>
    ''' Starts the window's program once more.
    ''' </summary>
    Private NotInheritable Class NewInstancePlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "NewInstance"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "New instance"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Paste
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Process.Start(Window.ProgramPath())
        End Sub
    End Class

    ''' <summary>
    ''' Pins the window to the desktop: below every other window, and back.
    ''' </summary>
    Private NotInheritable Class PinPlugin
        Inherits Feature

        Private _pinned As Boolean

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Pin"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Pin to desktop"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.PinToDesktop
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            _pinned = Not _pinned
            NativeMethods.SetWindowPos(Window.Handle, If(_pinned, HWND_BOTTOM, HWND_NOTOPMOST), 0, 0, 0, 0, SWP_NOSIZE_NOMOVE_NOACTIVATE)
        End Sub
    End Class

    ''' <summary>
    ''' Lets mouse clicks pass through the window to the one below, and back.
    ''' </summary>
    Private NotInheritable Class ClickThroughPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "ClickThrough"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Click through"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.HideCursor
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim through As Boolean = (Window.GetExStyle() And WindowExStyle.WS_EX_TRANSPARENT) = 0
            Window.SetExStyle(WindowExStyle.WS_EX_LAYERED Or WindowExStyle.WS_EX_TRANSPARENT, through)
        End Sub
    End Class

    Private NotInheritable Class FlashPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Flash"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Misc
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            NativeMethods.FlashWindow(Window.Handle, True)
        End Sub
    End Class

    ''' <summary>
    ''' Closes the window; guards its Close button (ignore or confirm) and closes it by itself when
    ''' inactivated or at startup.
    ''' </summary>
    Private NotInheritable Class ExitPlugin
        Inherits Feature

        Private _panel As ClosingOptionPanel
        Private _closeMode As Integer

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Exit"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.CloseButton
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New ClosingOptionPanel()
                    Settings.BindCheckBox(_panel.CloseViaRightClickCheckBox, "CloseViaRightClick", False, False)
                    Settings.BindSetting(_panel.ClosingMethodPanel, "CloseMode", 0)
                    Settings.BindCheckBox(_panel.InactivateCheckBox, "Inactivate", Defaults.Inactivate, False)
                    Settings.BindSetting(_panel.InactivateDelayBox, "InactivateDelay", Defaults.InactivateDelay)
                    BindStartup(_panel.StartupCheckBox)
                    Settings.BindSetting(_panel.StartupDelayBox, "StartupDelay", 0)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            MyBase.LoadSettings()
            _closeMode = Settings.Read(Of Integer)("CloseMode", 0)
        End Sub

        Public Overrides Sub Initialize()
            ' The shell closes the window on a right-click of its Close button.
            Owner._clickEnabled = Settings.Read(Of Boolean)("CloseViaRightClick", False)
            MyBase.Initialize()
        End Sub

        ''' <summary>
        ''' A left-click of the Close button is guarded by the close mode: 1 ignores it, 2 asks.
        ''' </summary>
        Public Overrides Function TakesCloseButton() As Boolean
            Return _closeMode <> 0
        End Function

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            If menuItemClickType = Trigger.CloseButton Then
                If _closeMode = 1 Then Return
                If _closeMode = 2 AndAlso MessageBox.Show("Close """ & Window.Text & """?", "Window Manager", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Return
            End If
            If menuItemClickType = Trigger.Startup Then Threading.Thread.Sleep(Settings.Read(Of Integer)("StartupDelay", 0) * 1000)
            Window.SendMessage(WindowMessage.WM_CLOSE, IntPtr.Zero, IntPtr.Zero)
        End Sub
    End Class

    Private NotInheritable Class KillProcessPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "KillProcess"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Kill process"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.RemoveTaskbarEntry
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Process.GetProcessById(Window.ProcessId).Kill()
        End Sub
    End Class

    ''' <summary>
    ''' The window's own help pointer (SC_CONTEXTHELP).
    ''' </summary>
    Private NotInheritable Class HelpPlugin
        Inherits Feature

        Private Const SC_CONTEXTHELP As Integer = &HF180

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Help"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Properties
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Window.SendMessage(WindowMessage.WM_SYSCOMMAND, New IntPtr(SC_CONTEXTHELP), IntPtr.Zero)
        End Sub
    End Class

    ''' <summary>
    ''' Shows the window menu with the actions.
    ''' </summary>
    Private NotInheritable Class MenuPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Menu"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Window menu"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.SystemMenu
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Owner.ShowContextMenu(Window.Handle)
        End Sub
    End Class

    ''' <summary>
    ''' Locks the window against keyboard and mouse input, and back.
    ''' </summary>
    Private NotInheritable Class KeyboardPlugin
        Inherits Feature

        Private _locked As Boolean

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Keyboard"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Lock input"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Lock
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            _locked = Not _locked
            NativeMethods.EnableWindow(Window.Handle, Not _locked)
        End Sub
    End Class

    ''' <summary>
    ''' Moving and sizing with the mouse: snapping to the working area's edges and a tip of the
    ''' bounds (GeneralOptionPanel). It has no action of its own.
    ''' </summary>
    Private NotInheritable Class MousePlugin
        Inherits Feature

        Private _panel As GeneralOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Mouse"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Move and size"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.Resizable
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New GeneralOptionPanel()
                    Settings.BindCheckBox(_panel.CBSnap, "Snap", True, False)
                    Settings.BindNumeric(_panel.NUDSnapOffset, "SnapOffset", 10, False)
                    Settings.BindCheckBox(_panel.CBShowTipOnSizeMove, "ShowBoundsTip", False, False)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            Defaults.Menu = False
            MyBase.LoadSettings()
        End Sub

        ''' <summary>
        ''' Moves edges within the snapping offset of the working area's edges onto them; True when
        ''' it moved one.
        ''' </summary>
        Public Function Snap(ByRef bounds As Rectangle) As Boolean
            If Not Settings.Read(Of Boolean)("Snap", True) Then Return False
            Dim offset As Integer = Settings.Read(Of Integer)("SnapOffset", 10)
            Dim area As Rectangle = ScreenRegion.FromWindow(Window.Handle, MonitorDefault.DefaultToNearest).WorkingArea
            Dim moved As Rectangle = bounds
            If Math.Abs(moved.Left - area.Left) <= offset Then moved.X = area.Left
            If Math.Abs(moved.Top - area.Top) <= offset Then moved.Y = area.Top
            If Math.Abs(area.Right - moved.Right) <= offset Then moved.X = area.Right - moved.Width
            If Math.Abs(area.Bottom - moved.Bottom) <= offset Then moved.Y = area.Bottom - moved.Height
            If moved = bounds Then Return False
            bounds = moved
            Return True
        End Function
    End Class

    ''' <summary>
    ''' Brings the window to the front, by its hot key from anywhere.
    ''' </summary>
    Private NotInheritable Class HotKeyPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "HotKey"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Activate"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.SendToBack
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            If NativeMethods.IsIconic(Window.Handle) Then ShowWindow(SW_RESTORE)
            Window.Activate()
        End Sub
    End Class

    ''' <summary>
    ''' Hides or shows the window's title bar (WS_CAPTION).
    ''' </summary>
    Private NotInheritable Class TitleBarPlugin
        Inherits Feature

        Private _panel As CloseButtonOptionPanel

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "TitleBar"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Title bar"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.TitleBar
            End Get
        End Property

        Protected Overrides ReadOnly Property PluginKind As FeatureKind
            Get
                Return FeatureKind.Toggle
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New CloseButtonOptionPanel()
                    BindTriggers(_panel.TitleButtonCheckBox, _panel.WindowMenuCheckBox, _panel.HotKeyCheckBox, _panel.HotkeyInput)
                    BindStartup(_panel.StartupCheckBox)
                    Settings.BindSetting(_panel.StartupSwitch, "StartupStyle", True)
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            Dim show As Boolean = Not Window.HasCaption()
            If menuItemClickType = Trigger.Startup Then show = Settings.Read(Of Boolean)("StartupStyle", True)
            Window.SetStyle(WindowFrameStyle.WS_CAPTION, show)
        End Sub
    End Class

    ''' <summary>
    ''' The window's own layout: keeps its place and size and puts it back there.
    ''' </summary>
    Private NotInheritable Class CustomPlugin
        Inherits Feature

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "Custom"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Custom layout"
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return ImageResources.CustomLayout
            End Get
        End Property

        Protected Overrides ReadOnly Property HasSubmenu As Boolean
            Get
                Return True
            End Get
        End Property

        Protected Overrides Sub BuildMenu()
            SubMenu = New PopupMenu()
            SubMenu.Add(New MenuEntry("Keep place and size", Owner.AllocateMenuId()) With {.Tag = True})
            SubMenu.Add(New MenuEntry("Restore place and size", Owner.AllocateMenuId()) With {.Tag = False})
        End Sub

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            If menuItemClickType = Trigger.MenuItem AndAlso CBool(CType(param, MenuEntry).Tag) Then
                Dim bounds As Rectangle = Window.GetBounds().ToRectangle()
                Settings.Read("Layout", CObj(String.Join(",", bounds.X, bounds.Y, bounds.Width, bounds.Height)))
                SaveStores()
                Return
            End If
            Dim layout As String() = Settings.Read(Of String)("Layout", "").Split(","c)
            If layout.Length <> 4 Then Return
            Window.SetBounds(NativeRect.FromRectangle(New Rectangle(CInt(layout(0)), CInt(layout(1)), CInt(layout(2)), CInt(layout(3)))))
        End Sub
    End Class

    Partial Private NotInheritable Class ScreenIconPlugin
        Private _floating As FloatingIcon

        Shared Sub New()
            _icon = ImageResources.MinimizeToScreen
        End Sub

        Public Sub New(ByVal owner As ShellWindow)
            MyBase.New(owner)
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return "ScreenIcon"
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return "Minimize to Screen"
            End Get
        End Property

        Protected Overrides Sub LoadSettings()
            MyBase.LoadSettings()
            _permanent = Settings.Read(Of Boolean)("Permanent", False)
            _useMenuToRemove = Settings.Read(Of Boolean)("UseMenuToRemove", False)
            _screenIconTopMost = Settings.Read(Of Boolean)("ScreenIconTopMost", True)
            _screenIconLargeIcon = Settings.Read(Of Boolean)("ScreenIconLargeIcon", True)
        End Sub

        ''' <summary>
        ''' Hides the window behind a small icon on the desktop at the cursor; a double-click of the
        ''' icon shows the window again.
        ''' </summary>
        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            If _floating Is Nothing OrElse _floating.IsDisposed Then
                _floating = New FloatingIcon() With {.Icon = WindowIcon(), .Title = Window.Text, ._allowToggle = _useMenuToRemove}
                AddHandler _floating.DoubleClick, AddressOf RestoreWindow
            End If
            _floating.IsLarge = _screenIconLargeIcon
            _floating.TopMost = _screenIconTopMost
            _floating.Location = Control.MousePosition
            Window.HideWindow()
            AddWindowEntry(Window)
            _floating.Show()
        End Sub

        Private Sub RestoreWindow(ByVal sender As Object, ByVal e As EventArgs)
            Window.RestoreWindow()
            Window.Activate()
            RemoveWindowEntry(Window)
            If Not _permanent Then _floating.Hide()
        End Sub

        Public Overrides Sub Dispose()
            MyBase.Dispose()
            If _floating IsNot Nothing Then _floating.Dispose()
        End Sub
    End Class

    Partial Private NotInheritable Class TakeSnapshotPlugin
        Shared Sub New()
            _captureModeLabels = New String() {"Window", "Window's client area", "Application's windows"}
            _captureWindowLabels = New String() {"Capture the screen area", "Ask window to self-draw"}
            _savingModeLabels = New String() {"Copy to clipboard", "Save to file"}
            _capturer = New WindowCapturer()
            _icon = ImageResources.Capture
        End Sub
    End Class

    Partial Private NotInheritable Class SendToMonitorPlugin
        Shared Sub New()
            _renderer = New OptionReader(SettingsStore.GetSection("SendToMonitor"))
            _popupRatio = _renderer.Read(Of Integer)("PopupRatio", 15)
            _printScreenMode = _renderer.Read(Of PrintScreenMode)("PrintScreenMode", PrintScreenMode.OnShow)
            _icon = ImageResources.SendToMonitor
            _monitorMap = MonitorMap.Instance
        End Sub

        ''' <summary>
        ''' One item per monitor, numbered as the map's tiles.
        ''' </summary>
        Protected Overrides Sub BuildMenu()
            SubMenu = New PopupMenu()
            For Each region As ScreenRegion In ShellWindow._themeMonitor
                SubMenu.Add(New MenuEntry("Monitor " & (region.Index + 1), Owner.AllocateMenuId()) With {.Tag = region})
            Next
        End Sub

        Partial Private NotInheritable Class MonitorMap
            ''' <summary>
            ''' The picture of the whole screen, scaled, behind the tiles.
            ''' </summary>
            Public Sub CaptureBackground()
                If _overlay.Width <= 0 OrElse _overlay.Height <= 0 OrElse Display.Instance.TotalSize.IsEmpty Then Return
                Dim old As Image = _overlay.BackgroundImage
                _overlay.BackgroundImage = Display.Instance.CaptureScreen(_overlay.Width, _overlay.Height)
                If old IsNot Nothing Then old.Dispose()
            End Sub
        End Class
    End Class

    Partial Private NotInheritable Class ResizePlugin
        Shared Sub New()
            _menuItems = New String() {"640 x 480", "800 x 600", "1024 x 768", "50% x 50%", "100% x 100%"}
            _icon = ImageResources.Resize
        End Sub

        Public Overrides ReadOnly Property Icon As Image
            Get
                Return _icon
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    _panel = New ResizeOptionPanel()
                    BindTriggers(_panel.TitleButtonCheckBox, _panel.MenuCheckBox, _panel.HotkeyCheckBox, _panel.ShortcutPanel)
                    Settings.BindList(_panel.MenuListView, "MenuItems", _menuItems)
                    Settings.BindText(_panel.DefaultSizeTextBox, "DefaultSize", "100% x 100%")
                    BindStartup(_panel.StartupCheckBox)
                    Settings.BindSetting(_panel.StartupSizeSelector, "StartupSize", "100% x 100%")
                    Settings.LoadControls()
                End If
                Return _panel
            End Get
        End Property

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Feature.Trigger, Optional ByVal param As Object = Nothing)
            Select Case menuItemClickType
                Case Trigger.MenuItem
                    Dim item As MenuEntry = CType(param, MenuEntry)
                    If CType(item.Tag, ResizeItem) = ResizeItem.Restore Then
                        SetSize(_originalSize.Width & " x " & _originalSize.Height)
                    Else
                        SetSize(item.Text)
                    End If
                Case Trigger.Startup
                    SetSize(Settings.Read(Of String)("StartupSize", "100% x 100%"))
                Case Else
                    SetSize(_defaultSize)
            End Select
        End Sub

        ''' <summary>
        ''' "W x H": each side in pixels, in percent of the monitor's working area ("50%"), or "-" to
        ''' keep it.
        ''' </summary>
        Private Sub SetSize(ByVal text As String)
            Dim sides As String() = text.Replace(" ", "").Split("x"c)
            If sides.Length <> 2 Then Return
            Dim area As Rectangle = ScreenRegion.FromWindow(Window.Handle, MonitorDefault.DefaultToNearest).WorkingArea
            Dim bounds As Rectangle = Window.GetBounds().ToRectangle()
            bounds.Width = SideLength(sides(0), bounds.Width, area.Width)
            bounds.Height = SideLength(sides(1), bounds.Height, area.Height)
            Window.SetBounds(NativeRect.FromRectangle(bounds))
        End Sub

        Private Shared Function SideLength(ByVal side As String, ByVal current As Integer, ByVal whole As Integer) As Integer
            If side = "-" Then Return current
            If side.EndsWith("%") Then Return whole * CInt(side.TrimEnd("%"c)) \ 100
            Return CInt(side)
        End Function
    End Class
End Class
