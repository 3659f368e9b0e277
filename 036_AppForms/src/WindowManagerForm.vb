''' <summary>
''' The window manager's main window: the options (for every window and per program), the two rule
''' lists (the windows left alone, and the program rules) and the hidden windows. The engine runs
''' while it is open.
''' </summary>
Friend NotInheritable Class WindowManagerForm
    Inherits BaseForm

    ''' <summary>
    ''' The rules copied from either list, for pasting into either.
    ''' </summary>
    Friend _selectedItems As New List(Of WindowRule)

    Friend WithEvents Tabs As New TabControl With {.Dock = DockStyle.Fill, .Name = "Tabs"}
    Friend WithEvents GlobalOptions As New OptionPanel With {.Dock = DockStyle.Fill, .Name = "GlobalOptions"}
    Friend WithEvents ProgramOptions As New OptionPanel With {.Dock = DockStyle.Fill, .Name = "ProgramOptions"}
    Friend WithEvents ExcludedWindows As New WindowInfoList With {.Dock = DockStyle.Fill, .Name = "ExcludedWindows", .ShowAll = True}
    Friend WithEvents ProgramRules As New WindowInfoList With {.Dock = DockStyle.Fill, .Name = "ProgramRules"}
    Friend WithEvents Strip As New ToolStrip With {.Name = "Strip", .GripStyle = ToolStripGripStyle.Hidden}
    Friend WithEvents HiddenWindowsButton As New ToolStripButton("Hidden windows") With {.Name = "HiddenWindowsButton"}
    Private _hiddenWindows As HiddenWindowsForm

    Public Sub New()
        Text = "Window Manager"
        ClientSize = New Size(620, 560)
        AddPage("Options", GlobalOptions)
        AddPage("Program options", ProgramOptions)
        AddPage("Excluded windows", ExcludedWindows)
        AddPage("Program rules", ProgramRules)
        Strip.Items.Add(HiddenWindowsButton)
        Controls.Add(Tabs)
        Controls.Add(Strip)
    End Sub

    Private Sub AddPage(ByVal text As String, ByVal content As Control)
        Dim page As New TabPage(text) With {.Name = content.Name & "Page"}
        page.Controls.Add(content)
        Tabs.TabPages.Add(page)
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ShellWindow.LoadStores()
        ProgramOptions.IsOpen = True
        GlobalOptions.ReloadEntries()
        ProgramOptions.ReloadEntries()
        ExcludedWindows.RefreshItems()
        ProgramRules.RefreshItems()
        AddHandler ShellWindow.WindowChanged, AddressOf OnWindowChanged
    End Sub

    ''' <summary>
    ''' The engine starts once the window shows, from the running message loop (StartManager runs
    ''' a loop of its own only where the thread has none).
    ''' </summary>
    Protected Overrides Sub OnShown(ByVal e As EventArgs)
        MyBase.OnShown(e)
        BeginInvoke(New MethodInvoker(AddressOf ShellWindow.StartManager))
    End Sub

    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        RemoveHandler ShellWindow.WindowChanged, AddressOf OnWindowChanged
        ShellWindow.CloseAllWindows()
        ShellWindow.DisposeWatchers()
        ShellWindow.DisposeMessageProxies()
        If _hiddenWindows IsNot Nothing Then _hiddenWindows.Dispose()
        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>
    ''' A saved list is written to the registry; the program rules are also the choices of the
    ''' per-program options.
    ''' </summary>
    Private Sub OnListChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ExcludedWindows.ListChanged, ProgramRules.ListChanged
        ShellWindow.SaveStores()
        If sender Is ProgramRules Then ProgramOptions.ReloadEntries()
    End Sub

    Private Sub ShowHiddenWindows(ByVal sender As Object, ByVal e As EventArgs) Handles HiddenWindowsButton.Click
        If _hiddenWindows Is Nothing Then _hiddenWindows = New HiddenWindowsForm()
        _hiddenWindows.RefreshProcessList()
        _hiddenWindows.Show()
    End Sub

    ''' <summary>
    ''' A window was hidden or shown again by an action: an open list of hidden windows follows.
    ''' </summary>
    Private Sub OnWindowChanged(ByVal e As WindowChangedEventArgs)
        If _hiddenWindows IsNot Nothing AndAlso _hiddenWindows.Visible Then _hiddenWindows.BeginInvoke(New MethodInvoker(AddressOf _hiddenWindows.RefreshProcessList))
    End Sub
End Class
