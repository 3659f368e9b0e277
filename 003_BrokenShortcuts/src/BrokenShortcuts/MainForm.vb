Imports System.Threading

Namespace BrokenShortcuts
    ''' <summary>
    ''' The disk cleaner's window: the folders to search, a tab per scanner with its results, and
    ''' the buttons that search, stop, delete the checked results and open the options and the
    ''' error log. Searches and deletes run on a thread of their own.
    ''' </summary>
    Friend NotInheritable Class MainForm
        Inherits Form

        Friend ReadOnly Scanners As ScannerBase()
        Private ReadOnly folders As New ListBox With {.Name = "Folders", .Dock = DockStyle.Fill, .SelectionMode = SelectionMode.MultiExtended}
        Private ReadOnly tabs As New TabControl With {.Name = "Tabs", .Dock = DockStyle.Fill}
        Private ReadOnly status As New Label With {.Name = "Status", .AutoSize = True, .Margin = New Padding(8, 8, 3, 3)}
        Private WithEvents AddFolder As New Button With {.Name = "AddFolder", .Text = "Add folder...", .AutoSize = True}
        Private WithEvents RemoveFolder As New Button With {.Name = "RemoveFolder", .Text = "Remove", .AutoSize = True}
        Private WithEvents Scan As New Button With {.Name = "Scan", .Text = "Scan", .AutoSize = True}
        Private WithEvents [Stop] As New Button With {.Name = "Stop", .Text = "Stop", .AutoSize = True, .Enabled = False}
        Private WithEvents DeleteChecked As New Button With {.Name = "DeleteChecked", .Text = "Delete checked", .AutoSize = True}
        Private WithEvents ShowOptions As New Button With {.Name = "ShowOptions", .Text = "Options...", .AutoSize = True}
        Private WithEvents ShowLog As New Button With {.Name = "ShowLog", .Text = "Error log", .AutoSize = True}
        ''' <summary>
        ''' The scanner of the search or delete that runs, which Stop cancels.
        ''' </summary>
        Private running As ScannerBase

        Public Sub New()
            Me.Name = "MainForm"
            Me.Text = "Disk Cleaner"
            Me.ClientSize = New Size(760, 520)
            Me.Scanners = New ScannerBase() {New DuplicateFileScanner, New EmptyFolderScanner, New JunkFileScanner, New BrokenShortcutScanner(Me)}
            Dim key As Microsoft.Win32.RegistryKey = CleanerHost.GetContext().Settings.Key
            For Each scanner As ScannerBase In Me.Scanners
                scanner.LoadSettings(key.CreateSubKey(scanner.Id))
                Dim page As New TabPage(scanner.Title) With {.Name = scanner.Id, .ToolTipText = scanner.Description}
                scanner.View.Dock = DockStyle.Fill
                page.Controls.Add(scanner.View)
                Me.tabs.TabPages.Add(page)
                AddHandler scanner.ScanCompleted, AddressOf Me.OnScannerDone
                AddHandler scanner.SelectionChanged, AddressOf Me.OnScannerDone
            Next
            Me.tabs.ShowToolTips = True
            Dim folderPanel As New Panel With {.Dock = DockStyle.Top, .Height = 110, .Padding = New Padding(6)}
            Dim folderButtons As New FlowLayoutPanel With {.Dock = DockStyle.Right, .FlowDirection = FlowDirection.TopDown, .Width = 110}
            folderButtons.Controls.AddRange(New Control() {Me.AddFolder, Me.RemoveFolder})
            folderPanel.Controls.AddRange(New Control() {Me.folders, folderButtons})
            Dim commands As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .AutoSize = True}
            commands.Controls.AddRange(New Control() {Me.Scan, Me.Stop, Me.DeleteChecked, Me.ShowOptions, Me.ShowLog, Me.status})
            Me.Controls.AddRange(New Control() {Me.tabs, folderPanel, commands})
        End Sub

        Private ReadOnly Property Current As ScannerBase
            Get
                Return Me.Scanners(Me.tabs.SelectedIndex)
            End Get
        End Property

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            Dim key As Microsoft.Win32.RegistryKey = CleanerHost.GetContext().Settings.Key
            For Each scanner As ScannerBase In Me.Scanners
                scanner.SaveSettings(key.CreateSubKey(scanner.Id))
            Next
            MyBase.OnFormClosed(e)
        End Sub

        Private Sub AddFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddFolder.Click
            Using dialog As New FolderBrowserDialog
                If dialog.ShowDialog(Me) = DialogResult.OK AndAlso Not Me.folders.Items.Contains(dialog.SelectedPath) Then Me.folders.Items.Add(dialog.SelectedPath)
            End Using
        End Sub

        Private Sub RemoveFolder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveFolder.Click
            For Each folder As String In Me.folders.SelectedItems.Cast(Of String)().ToArray()
                Me.folders.Items.Remove(folder)
            Next
        End Sub

        Private Sub Scan_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Scan.Click
            Dim scanner As ScannerBase = Me.Current
            Dim paths As String() = Me.folders.Items.Cast(Of String)().ToArray()
            Me.Run(scanner, Sub() scanner.Rescan(paths))
        End Sub

        Private Sub DeleteChecked_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteChecked.Click
            Me.Run(Me.Current, AddressOf Me.Current.NotifySelectionChanged)
        End Sub

        Private Sub Stop_Click(ByVal sender As Object, ByVal e As EventArgs) Handles [Stop].Click
            Me.running.RequestCancel()
        End Sub

        Private Sub ShowOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowOptions.Click
            Using options As New OptionsForm(Me.Scanners)
                options.ShowDialog(Me)
            End Using
        End Sub

        Private Sub ShowLog_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ShowLog.Click
            Dim file As String = AppUtilities.LogFile(GetType(MainForm).Assembly)
            Using log As New Form With {.Name = "ErrorLog", .Text = "Error log", .ClientSize = New Size(600, 400), .StartPosition = FormStartPosition.CenterParent, .ShowInTaskbar = False}
                log.Controls.Add(New TextBox With {.Name = "Log", .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Dock = DockStyle.Fill, .Text = If(IO.File.Exists(file), IO.File.ReadAllText(file), "")})
                log.ShowDialog(Me)
            End Using
        End Sub

        ''' <summary>
        ''' The scanner fills and empties its list from the worker's thread, so the list is hidden
        ''' meanwhile: Mono's Windows Forms breaks down when another thread changes a list on screen.
        ''' </summary>
        Private Sub Run(ByVal scanner As ScannerBase, ByVal work As ThreadStart)
            Me.running = scanner
            scanner.ListView.Visible = False
            Me.SetBusy(True)
            Dim worker As New Thread(work) With {.IsBackground = True}
            worker.Start()
        End Sub

        ''' <summary>
        ''' Raised on the worker's thread when its search or delete is over.
        ''' </summary>
        Private Sub OnScannerDone(ByVal sender As Object, ByVal e As EventArgs)
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.ShowDone))
        End Sub

        Private Sub ShowDone()
            Me.running.ListView.Visible = True
            Me.SetBusy(False)
            Me.status.Text = Me.running.Title & ": " & Me.running.ListView.Items.Count & If(Me.running.CountFile > 0, ", " & AppUtilities.FormatSize(Me.running.CountFile), "")
        End Sub

        Private Sub SetBusy(ByVal busy As Boolean)
            Me.Scan.Enabled = Not busy
            Me.DeleteChecked.Enabled = Not busy
            Me.ShowOptions.Enabled = Not busy
            Me.Stop.Enabled = busy
        End Sub
    End Class
End Namespace
