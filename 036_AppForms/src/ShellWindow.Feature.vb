Imports System.IO

Partial Friend NotInheritable Class ShellWindow

    ''' <summary>
    ''' One action of the window manager on one window: its title button, its item in the window
    ''' menu, its hot key and its automatic triggers. Its settings are the section of its name
    ''' under the shell's settings, and BuildPanel gives the panel that edits them.
    ''' </summary>
    Friend MustInherit Class Feature
        Implements IDisposable

        Public Enum Capability
            Button
            Menu
            ShellItem
        End Enum

        ''' <summary>
        ''' How the action was asked for.
        ''' </summary>
        Public Enum Trigger
            Button
            MenuItem
            HotKey
            Inactivate
            CloseButton
            Startup
        End Enum

        Public Enum FeatureKind
            Action
            Toggle
        End Enum

        ''' <summary>
        ''' The defaults of the settings every action has.
        ''' </summary>
        Public Structure DefaultSettings
            Public Button As Boolean
            Public Menu As Boolean
            Public HotKey As Boolean
            Public HotKeyCode As ShellItem
            Public CloseButtonClick As Boolean
            Public StartUp As Boolean
            Public Inactivate As Boolean
            Public InactivateDelay As Integer
        End Structure

        ''' <summary>
        ''' The actions that show a title button unless the settings say otherwise.
        ''' </summary>
        Private Shared ReadOnly ButtonsByDefault As String() = {"MinimizeToTray", "StayOnTop", "RollUp"}

        Protected Defaults As DefaultSettings
        Protected SubMenu As PopupMenu
        Protected Settings As OptionReader
        Protected Owner As ShellWindow
        Protected Window As WindowInfo
        Public IsActive As Boolean

        Private _bounds As Rectangle
        Private _pressed As Boolean
        Private _entry As MenuEntry
        Private _button, _menu, _hotKey, _startUp, _inactivate, _closeButton As Boolean
        Private _inactivateDelay As Integer
        Private _hotKeyCode As ShellItem
        Private _panel As UserControl

        Public Sub New(ByVal owner As ShellWindow)
            Me.New(owner, Nothing)
        End Sub

        ''' <summary>
        ''' section Nothing: the section of the action's name under the shell's settings.
        ''' </summary>
        Protected Sub New(ByVal owner As ShellWindow, ByVal section As SkinSource)
            Me.Owner = owner
            Window = owner._hostWindow
            Defaults.Button = Array.IndexOf(ButtonsByDefault, Name) >= 0
            Defaults.Menu = True
            Defaults.HotKeyCode = ShellItem.None
            Settings = New OptionReader(If(section, owner._themeStore.GetSection(Name)))
            LoadSettings()
        End Sub

        Public MustOverride ReadOnly Property Name As String

        Public Overridable ReadOnly Property GetDescription As String
            Get
                Return Name
            End Get
        End Property

        Public Overridable ReadOnly Property Icon As Image
            Get
                Return Nothing
            End Get
        End Property

        ''' <summary>
        ''' The manual triggers and the at-startup switch, on an ActionOptionPanel.
        ''' </summary>
        Public Overridable ReadOnly Property BuildPanel As UserControl
            Get
                If _panel Is Nothing Then
                    Dim panel As New ActionOptionPanel()
                    BindTriggers(panel.CbButton, panel.CbMenu, panel.CbHotKey, panel.HotKeyBox)
                    BindStartup(panel.CbStartup)
                    Settings.LoadControls()
                    _panel = panel
                End If
                Return _panel
            End Get
        End Property

        Protected Overridable ReadOnly Property PluginKind As FeatureKind
            Get
                Return FeatureKind.Action
            End Get
        End Property

        ''' <summary>
        ''' The menu item has both the action and a submenu of choices.
        ''' </summary>
        Protected Overridable ReadOnly Property HasMenuChecks As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>
        ''' The menu item is a submenu only.
        ''' </summary>
        Protected Overridable ReadOnly Property HasSubmenu As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overridable ReadOnly Property IsAvailable As Boolean
            Get
                Return True
            End Get
        End Property

        ''' <summary>
        ''' True: the at-startup trigger works for every window, not only for the windows of a
        ''' program rule.
        ''' </summary>
        Public Overridable ReadOnly Property Startup As Boolean
            Get
                Return False
            End Get
        End Property

        Protected Overridable ReadOnly Property ToolTipText As String
            Get
                Return GetDescription
            End Get
        End Property

        ''' <summary>
        ''' Settings every window's action shares, where the action has some.
        ''' </summary>
        Protected Overridable ReadOnly Property SharedSettings As OptionReader
            Get
                Return Nothing
            End Get
        End Property

        Protected Sub BindTriggers(ByVal button As ComponentFactory.Krypton.Toolkit.KryptonCheckBox, ByVal menu As ComponentFactory.Krypton.Toolkit.KryptonCheckBox, ByVal hotKey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox, ByVal hotKeyBox As HotkeyEditor)
            Settings.BindCheckBox(button, "Button", Defaults.Button, False)
            Settings.BindCheckBox(menu, "Menu", Defaults.Menu, False)
            Settings.BindCheckBox(hotKey, "HotKey", Defaults.HotKey, False)
            ' A hot key is the same for every window, so a program rule shows it without changing it.
            Settings.BindSetting(hotKeyBox, "HotKeyCode", Defaults.HotKeyCode.Value, Owner._hasTheme)
            hotKeyBox.Enabled = Not Owner._hasTheme
        End Sub

        Protected Sub BindStartup(ByVal check As ComponentFactory.Krypton.Toolkit.KryptonCheckBox)
            If Owner._hasTheme OrElse Startup Then
                Settings.BindCheckBox(check, "StartUp", Defaults.StartUp, False)
            Else
                check.Enabled = False
            End If
        End Sub

        Protected Overridable Sub LoadSettings()
            _button = Settings.Read(Of Boolean)("Button", Defaults.Button)
            _menu = Settings.Read(Of Boolean)("Menu", Defaults.Menu)
            _hotKey = Settings.Read(Of Boolean)("HotKey", Defaults.HotKey)
            _hotKeyCode = New ShellItem(Settings.Read(Of Integer)("HotKeyCode", Defaults.HotKeyCode.Value))
            _startUp = Settings.Read(Of Boolean)("StartUp", Defaults.StartUp)
            _inactivate = Settings.Read(Of Boolean)("Inactivate", Defaults.Inactivate)
            _inactivateDelay = Settings.Read(Of Integer)("InactivateDelay", Defaults.InactivateDelay)
            _closeButton = Settings.Read(Of Boolean)("CloseButtonClick", Defaults.CloseButtonClick)
        End Sub

        ''' <summary>
        ''' Writes what the action keeps outside its panel.
        ''' </summary>
        Protected Overridable Sub SaveSettings()
        End Sub

        ''' <summary>
        ''' Writes the panel's values to the settings.
        ''' </summary>
        Public Overridable Sub ApplySettings()
            Settings.SaveControls()
        End Sub

        Protected Overridable Sub BuildMenu()
        End Sub

        Public Overridable Sub UpdateMenu()
        End Sub

        Protected Overridable Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
        End Sub

        ''' <summary>
        ''' The action starts on a window: the at-startup trigger runs.
        ''' </summary>
        Public Overridable Sub Initialize()
            If _startUp AndAlso (Startup OrElse Owner._hasTheme) Then OnAction(Trigger.Startup)
        End Sub

        Public Overridable Sub Dispose() Implements IDisposable.Dispose
            If _panel IsNot Nothing Then _panel.Dispose()
        End Sub

        ''' <summary>
        ''' True when a left-click of the window's Close button runs this action instead.
        ''' </summary>
        Public Overridable Function TakesCloseButton() As Boolean
            Return _closeButton
        End Function

        Public Function IsEnabled() As Boolean
            Return IsChecked() AndAlso IsAvailable
        End Function

        ''' <summary>
        ''' The action's check in the options tree.
        ''' </summary>
        Public Function IsChecked() As Boolean
            Return Settings.Read(Of Boolean)("Enabled", True)
        End Function

        Public Function GetGroupName() As String
            Return Settings.Read(Of String)("Group", "")
        End Function

        ''' <summary>
        ''' The place of the action in the tree, as the options saved it.
        ''' </summary>
        Public Function Order() As Integer
            Return Settings.Read(Of Integer)("Index", Integer.MaxValue)
        End Function

        Public Function GetToolTip() As String
            Return ToolTipText
        End Function

        Public Sub Update()
            If SubMenu IsNot Nothing Then UpdateMenu()
        End Sub

        Public Function Supports(ByVal kind As Capability) As Boolean
            Select Case kind
                Case Capability.Button
                    Return _button
                Case Capability.Menu
                    Return _menu
                Case Else
                    Return _hotKey AndAlso _hotKeyCode.IsValid()
            End Select
        End Function

        Public Function Has(ByVal kind As Capability) As Boolean
            Return Supports(kind)
        End Function

        ''' <summary>
        ''' The action's item of the window menu; a submenu holds its choices.
        ''' </summary>
        Public Function GetMenuEntry() As MenuEntry
            _entry = New MenuEntry(GetDescription, Owner.AllocateMenuId())
            If HasSubmenu OrElse HasMenuChecks Then
                BuildMenu()
                If SubMenu IsNot Nothing Then
                    If Not HasSubmenu Then
                        _entry.SubMenu.Add(New MenuEntry(GetDescription, _entry.Id))
                        _entry.SubMenu.Add(New MenuEntry() With {.IsSeparator = True})
                    End If
                    _entry.SubMenu.AddRange(SubMenu.Items.ToArray())
                    UpdateMenu()
                End If
            End If
            Return _entry
        End Function

        Public Sub UpdateMenuEntry()
            If SubMenu IsNot Nothing Then UpdateMenu()
        End Sub

        ''' <summary>
        ''' True when the command is this action's item or one of its submenu.
        ''' </summary>
        Public Overridable Function HandleCommand(ByVal commandId As Integer) As Boolean
            If _entry Is Nothing Then Return False
            If commandId = _entry.Id Then
                OnAction(Trigger.Button)
                Return True
            End If
            Dim item As MenuEntry = _entry.SubMenu.FindById(commandId)
            If item Is Nothing Then Return False
            OnAction(Trigger.MenuItem, item)
            Return True
        End Function

        Public Sub SetBounds(ByVal bounds As Rectangle)
            _bounds = bounds
        End Sub

        Public Function GetBounds() As Rectangle
            Return _bounds
        End Function

        Public Sub ResetState()
            _pressed = False
        End Sub

        Public Function GetShellItem() As ShellItem
            Return _hotKeyCode
        End Function

        Public Sub Unload()
            IsActive = False
        End Sub

        Public Sub SetPressed(ByVal pressed As Boolean)
            _pressed = pressed
        End Sub

        Public Function IsPressed() As Boolean
            Return _pressed
        End Function

        Public Function HasPopup() As Boolean
            Return HasSubmenu
        End Function

        Public Sub PerformClick()
            OnAction(Trigger.Button)
        End Sub

        ''' <summary>
        ''' The action's submenu under the cursor, the chosen item handled.
        ''' </summary>
        Public Sub ShowMenu()
            If _entry Is Nothing Then GetMenuEntry()
            If _entry.SubMenu.Items.Count = 0 Then Return
            _entry.SubMenu.Expand()
            Dim commandId As Integer = _entry.SubMenu.ShowAndGetCommand(Owner.Handle, TrackFlags.None, Control.MousePosition)
            If commandId <> 0 Then HandleCommand(commandId)
        End Sub

        ''' <summary>
        ''' An automatic trigger of the window: runs the action when its setting is on; True when it
        ''' did. An inactivation waits the delay first.
        ''' </summary>
        Public Function RunTrigger(ByVal kind As Trigger) As Boolean
            Select Case kind
                Case Trigger.Inactivate
                    If Not _inactivate Then Return False
                    If _inactivateDelay > 0 Then
                        Dim timer As New Timer With {.Interval = _inactivateDelay * 1000}
                        AddHandler timer.Tick, Sub()
                                                   timer.Dispose()
                                                   If Not Owner._isActive Then OnAction(kind)
                                               End Sub
                        timer.Start()
                        Return True
                    End If
                Case Trigger.CloseButton
                    If Not TakesCloseButton() Then Return False
            End Select
            OnAction(kind)
            Return True
        End Function

        ''' <summary>
        ''' Keeps the state the options tree shows: enabled, group and place, and the panel's values
        ''' when it was shown.
        ''' </summary>
        Public Sub SaveOptions(ByVal enabled As Boolean, ByVal group As String, ByVal index As Integer, ByVal panelShown As Boolean)
            Settings.Read("Enabled", CObj(enabled))
            Settings.Read("Group", CObj(group))
            Settings.Read("Index", CObj(index))
            If panelShown Then ApplySettings()
            LoadSettings()
            SaveSettings()
        End Sub

        ''' <summary>
        ''' The panel's settings back to their defaults.
        ''' </summary>
        Public Sub ResetSettings()
            If BuildPanel IsNot Nothing Then Settings.ResetToDefaults()
        End Sub

        ''' <summary>
        ''' A percentage ("50%") or an alpha value ("128") as an alpha value.
        ''' </summary>
        Protected Shared Function ToAlpha(ByVal opacity As String) As Byte
            If opacity.EndsWith("%") Then Return CByte(Math.Min(100, CInt(opacity.TrimEnd("%"c))) * 255 \ 100)
            Return CByte(Math.Min(255, CInt(opacity)))
        End Function

        Protected Sub ShowWindow(ByVal command As Integer)
            NativeMethods.ShowWindow(Window.Handle, CType(command, ProcessPriority))
        End Sub

        ''' <summary>
        ''' The window's picture for icons: its own icon, or the action's image.
        ''' </summary>
        Protected Function WindowIcon() As System.Drawing.Icon
            Dim own As System.Drawing.Icon = Window.GetIcon(False)
            If own IsNot Nothing Then Return own
            Return System.Drawing.Icon.FromHandle(New Bitmap(If(Icon, New Bitmap(16, 16))).GetHicon())
        End Function
    End Class

    ''' <summary>
    ''' A group of actions, shown as one title button and one submenu, with its own text and icon
    ''' (settings under "Groups").
    ''' </summary>
    Friend NotInheritable Class FeatureGroup
        Inherits Feature

        Private ReadOnly _name As String
        Private ReadOnly _items As New FeatureCollection()
        Private _groupPanel As WindowOptionsPanel

        Public Sub New(ByVal owner As ShellWindow, ByVal name As String)
            MyBase.New(owner, owner._themeStore.GetSection("Groups").GetSection(name))
            _name = name
        End Sub

        Public Overrides ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public Overrides ReadOnly Property GetDescription As String
            Get
                Return Settings.Read(Of String)("Text", _name)
            End Get
        End Property

        Public Overrides ReadOnly Property Icon As Image
            Get
                Dim data As Byte() = Settings.Read(Of Byte())("Icon", Nothing)
                If data Is Nothing OrElse data.Length = 0 Then Return Options.Config.Images.ImageResources.Group
                Return New Bitmap(New MemoryStream(data))
            End Get
        End Property

        Public Overrides ReadOnly Property BuildPanel As UserControl
            Get
                If _groupPanel Is Nothing Then
                    _groupPanel = New WindowOptionsPanel()
                    Settings.BindCheckBox(_groupPanel.EnableTitleCheck, "Button", Defaults.Button, False)
                    Settings.BindCheckBox(_groupPanel.EnableMenuCheck, "Menu", Defaults.Menu, False)
                    Settings.BindText(_groupPanel.TextBox, "Text", _name)
                    Settings.BindSetting(_groupPanel.IconSelector, "Icon", New Byte() {})
                    Settings.LoadControls()
                End If
                Return _groupPanel
            End Get
        End Property

        Protected Overrides ReadOnly Property HasSubmenu As Boolean
            Get
                Return True
            End Get
        End Property

        Public Sub AddFeature(ByVal item As Feature)
            _items.AddFeature(item)
        End Sub

        Public Function GetItems() As FeatureCollection
            Return _items
        End Function

        Protected Overrides Sub BuildMenu()
            SubMenu = New PopupMenu()
            For Each item As Feature In _items
                If item.Has(Capability.Menu) Then SubMenu.Add(item.GetMenuEntry())
            Next
        End Sub

        Public Overrides Function HandleCommand(ByVal commandId As Integer) As Boolean
            For Each item As Feature In _items
                If item.HandleCommand(commandId) Then Return True
            Next
            Return False
        End Function

        Protected Overrides Sub OnAction(ByVal menuItemClickType As Trigger, Optional ByVal param As Object = Nothing)
            ShowMenu()
        End Sub

        Public Overrides Sub Initialize()
            For Each item As Feature In _items
                item.Initialize()
            Next
        End Sub

        Public Overrides Sub Dispose()
            MyBase.Dispose()
            If _groupPanel IsNot Nothing Then _groupPanel.Dispose()
            For Each item As Feature In _items
                item.Dispose()
            Next
        End Sub
    End Class

    ''' <summary>
    ''' The actions of a window in the order the options gave them.
    ''' </summary>
    Friend NotInheritable Class FeatureCollection
        Inherits List(Of Feature)

        ''' <summary>
        ''' Keeps the saved order; actions never placed go last, in the order they come.
        ''' </summary>
        Public Sub AddFeature(ByVal item As Feature)
            Dim index As Integer = Count
            While index > 0 AndAlso Me(index - 1).Order() > item.Order()
                index -= 1
            End While
            Insert(index, item)
        End Sub
    End Class
End Class
