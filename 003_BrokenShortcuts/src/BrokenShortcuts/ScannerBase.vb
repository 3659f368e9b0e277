' Base for each scanner. It owns the lazily built view, the registry settings for file skipping,
' the scan run with its flags, and title text that a localization visitor can replace. Scan and
' Rescan go through RunScan, which calls the subclass's SortResults; Rescan also clears the list,
' calls Initialize and refreshes the view afterward. Both raise ScanCompleted. isScanning and
' isChecking mark when RequestCancel may set isCancelled, which the subclass loops poll, and each
' run clears it at the end.
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading

Namespace BrokenShortcuts
    Partial Friend MustInherit Class ScannerBase
        Implements IScanItem

#Region "Constructor"
        Sub New()
            Me.skipFile = True
            Me.skippedFiles = New String() {}
            ' These overridable properties run before any derived constructor body, so overrides
            ' must not use fields set there; the derived classes return constants.
            Me.titleText = Me.DisplayTitle
            Me.descriptionText = Me.DisplayDescription
        End Sub
#End Region

#Region "Event"
        Public Event ScanCompleted As EventHandler
        Public Event SelectionChanged As EventHandler
#End Region

#Region "Properties"
        Public ReadOnly Property View As Control
            Get
                ' The view is built on first read and then reused. Subclass ListView properties
                ' read control fields set in CreateView, so View must be read first.
                If Me.viewControl Is Nothing Then
                    Me.viewControl = Me.CreateView()
                End If
                Return Me.viewControl
            End Get
        End Property
        Public ReadOnly Property Scanning As Boolean
            Get
                Return Me.isScanning
            End Get
        End Property
        Public ReadOnly Property Checking As Boolean
            Get
                Return Me.isChecking
            End Get
        End Property
        Public ReadOnly Property Cleaning As Boolean
            Get
                Return Me.isCancelled
            End Get
        End Property
        ''' <summary>
        ''' Returns the running size total, which ResetSize zeroes and subclasses adjust.
        ''' </summary>
        Public ReadOnly Property CountFile As Long
            Get
                Return Me.totalSize
            End Get
        End Property
        Public Property Title As String
            Get
                Return Me.titleText
            End Get
            Private Set(ByVal value As String)
                Me.titleText = value
            End Set
        End Property
        Public Property Description As String
            Get
                Return Me.descriptionText
            End Get
            Private Set(ByVal value As String)
                Me.descriptionText = value
            End Set
        End Property
        Protected Overridable ReadOnly Property DisplayDescription As String
            Get
                Return String.Empty
            End Get
        End Property
        Protected Overridable ReadOnly Property DefaultSkipFiles As String()
            Get
                Return New String() {}
            End Get
        End Property
#End Region

#Region "Common"
        Public Sub ResetSize()
            Me.ClearText()
            Me.totalSize = 0
        End Sub
        Protected Sub DeleteItem(ByVal path As String)
            ' With Options.CleanRecycleBin set, both delete helpers pass the path to
            ' ShellOperations.ExploreFolder instead. Otherwise they differ only in the extra True
            ' given to FileSystemHelper.Delete.
            If Options.CleanRecycleBin Then
                ShellOperations.ExploreFolder(path, True)
            Else
                FileSystemHelper.Delete(path)
            End If
        End Sub
        Protected Sub DeleteItemPermanently(ByVal path As String)
            If Options.CleanRecycleBin Then
                ShellOperations.ExploreFolder(path, True)
            Else
                FileSystemHelper.Delete(path, True)
            End If
        End Sub
        Public Overridable Sub NotifySelectionChanged()
            ' isChecking marks the window in which RequestCancel works. The cancel flag is cleared
            ' afterward so the next operation does not start cancelled, and SelectionChanged is
            ' raised even after a cancel.
            Me.isChecking = True
            Me.RemoveChecked(Me.ListView.CheckedIndices)
            Me.isChecking = False
            Me.isCancelled = False
            RaiseEvent SelectionChanged(Me, EventArgs.Empty)
        End Sub
        Public Overridable Sub LoadSettings(ByVal settings As RegistryKey)
            Me.skipFile = RegistryValueReader.GetValue(Of Boolean)(settings, "SkipFile", True)
            ' A missing value falls back to the subclass's DefaultSkipFiles.
            Me.skippedFiles = RegistryValueReader.GetValue(Of String())(settings, "SkippedFiles", Me.DefaultSkipFiles)
        End Sub
        Public Overridable Sub Initialize()
        End Sub
        Public Overridable Sub RefreshView()
            Dim lst As ListView = Me.ListView
            lst.BeginUpdate()
            lst.Items.Clear()
            lst.Items.AddRange(Me.ListViewItems())
            lst.EndUpdate()
        End Sub
        Public Overridable Sub ResetSettings()
            Me.skipFile = True
            Me.skippedFiles = New String() {}
        End Sub
        Public Overridable Sub SaveSettings(ByVal Settings As RegistryKey)
            Settings.SetValue("SkipFile", Me.skipFile)
            Settings.SetValue("SkippedFiles", Me.skippedFiles)
        End Sub
#End Region

#Region "Control"
        Private Sub RunScan(ByVal paths As String())
            ' The size total is cleared before scanning. Any error other than a thread abort is
            ' logged with the scanner Id, and the flags are cleared afterward so the next run
            ' starts fresh.
            Me.ResetSize()
            Me.isScanning = True
            Try
                Me.SortResults(paths)
            Catch ex As ThreadAbortException
            Catch ex As Exception
                AppUtilities.WriteLog(System.Reflection.Assembly.GetExecutingAssembly, Me.Id & Environment.NewLine & ex.ToString)
            End Try
            Me.isScanning = False
            Me.isCancelled = False
        End Sub
        Public Sub Scan(ByVal paths As String())
            Me.RunScan(paths)
            RaiseEvent ScanCompleted(Me, EventArgs.Empty)
        End Sub
        Public Sub Rescan(ByVal paths As String())
            ' The list is emptied before the scan, and RefreshView fills it again from the results
            ' afterward.
            Dim lst As ListView = Me.ListView
            lst.BeginUpdate()
            lst.Items.Clear()
            lst.EndUpdate()
            Me.Initialize()
            Me.RunScan(paths)
            Me.RefreshView()
            RaiseEvent ScanCompleted(Me, EventArgs.Empty)
        End Sub
        Public Sub RequestCancel()
            ' Outside a scan or a check this has no effect, so a stray request cannot cancel a
            ' later run.
            If Me.Scanning Or Me.Checking Then
                Me.isCancelled = True
            End If
        End Sub
#End Region

#Region "Protected Method"
        'Cancel check file by Attributes
        Protected Function ShouldSkipFile(ByVal file As String) As Boolean
            ' Attributes are read only when an option needs them. GetAttributes can throw for a
            ' missing or denied file, and the folder walks catch that.
            If Options.SkipSystem Or Options.SkipReadonly Then
                Dim att As FileAttributes = IO.File.GetAttributes(file)
                If Options.SkipSystem AndAlso (att And FileAttributes.System) <> 0 Then Return True 'Is a system file
                If Options.SkipReadonly AndAlso (att And FileAttributes.ReadOnly) <> 0 Then Return True 'Is a read-only file
            End If
            If Me.skipFile AndAlso Me.skippedFiles.Length > 0 Then
                ' The name is lowercased and tested with Like, so patterns such as "thumbs.db" or
                ' "*.tmp" must be lowercase. Returns False, the default, when no rule applies.
                Dim filename As String = Path.GetFileName(file).ToLower
                For Each sk As String In Me.skippedFiles
                    If filename Like sk Then Return True
                Next
            End If
        End Function
        Protected Function ShouldSkipFolder(ByVal dir As String) As Boolean
            If Options.SkipSystem Or Options.SkipReadonly Then
                Dim di As New DirectoryInfo(dir)
                Dim att As FileAttributes = di.Attributes
                If Options.SkipSystem AndAlso (att And FileAttributes.System) <> 0 Then Return True 'Is a system folder
                If Options.SkipReadonly AndAlso (att And FileAttributes.ReadOnly) <> 0 Then Return True 'Is a read-only folder
            End If
            ' Skipped folders are matched as case-insensitive prefixes, so an entry "C:\Windows"
            ' also skips "c:\windows\temp".
            If Options.SkippedFolders.Length > 0 Then
                dir = dir.ToLower
                For Each sk As String In Options.SkippedFolders
                    If dir.StartsWith(sk, StringComparison.CurrentCultureIgnoreCase) Then Return True
                Next
            End If
        End Function
#End Region

#Region "Interface Implementations"
        Private Sub SaveLanguage(ByVal entry As ScanEntry) Implements IScanItem.Leave
        End Sub
        ''' <summary>
        ''' The entry's Text and Tip attributes replace the title and description; a missing
        ''' attribute keeps the current text.
        ''' </summary>
        Private Sub LoadLanguage(ByVal entry As ScanEntry) Implements IScanItem.Visit
            Dim value As String = Nothing
            If AttributeReader.TryGetValue(entry, "Text", value) Then
                Me.Title = value
            End If
            If AttributeReader.TryGetValue(entry, "Tip", value) Then
                Me.Description = value
            End If
        End Sub
        Private Function GetFullName() As String Implements IScanItem.GetName
            ' The name is the fixed prefix plus Id, for example "DiskCleaner.Scanner.JunkFile".
            Return String.Concat("DiskCleaner.Scanner.", Me.Id)
        End Function
#End Region

    End Class
End Namespace
