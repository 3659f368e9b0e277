' Defines the scanner types behind a disk-cleanup tool: a shared scanner base, a generic
' list-backed layer, and concrete scanners for duplicate files, empty folders and junk files. A
' scan runs through Scan or ReplaceItems into RunScan, which clears the stored results, calls the
' subclass's SortItems and resets the busy and cancel flags. RefreshView then builds ListView rows
' from the stored array. Deletion runs through ApplyToView or ApplyIndexes, which delete by index
' and shrink the stored array and the view together. Cancel, _IsCancel and the scanning loops
' share the cancel flag, and each scanner loads, resets and saves its options under a registry
' key.
Namespace DiskCleaner

    Partial Friend MustInherit Class ItemListBase(Of T)
        Inherits ScannerBase

        ''' <summary>
        ''' Built with the capacity from InitialCapacity, which is 1000 unless a subclass overrides
        ''' it.
        ''' </summary>
        Private ReadOnly _Search As New ItemList(Of T)(Me.InitialCapacity())

        ''' <summary>
        ''' Stored scan results. Row i of the view built by CreateListViewItems corresponds to
        ''' element i, so both must be shrunk with the same index set.
        ''' </summary>
        Private Shadows _Paths As T()

#Region " constructor "

        Public Sub New()
            ' ReDim to -1 gives an empty array rather than Nothing, so Length and the loops below
            ' work before the first scan.
            ReDim Me._Paths(-1)
        End Sub

#End Region

        Public ReadOnly Property Items() As T()
            Get
                Return Me._Paths
            End Get
        End Property

        Public Overrides ReadOnly Property ItemCount() As Integer
            Get
                Return Me._Paths.Length
            End Get
        End Property

        ''' <summary>
        ''' Builds one view row for a stored item. CreateListViewItems calls it in array order.
        ''' </summary>
        Protected MustOverride Function CreateItem(ByVal item As T) As Windows.Forms.ListViewItem
        ''' <summary>
        ''' Deletes the item at the given index. Throwing marks that index as not removed in
        ''' ApplyIndexes and ApplyToView.
        ''' </summary>
        Protected MustOverride Sub DeleteAt(ByVal index As Integer)
        Protected MustOverride Sub ScanFiles(ByVal paths() As String)

#Region " func "

        ''' <summary>
        ''' Maps each stored item through CreateItem, keeping its index. With no items, xi is -1, so
        ''' the result is an empty array and the loop body never runs.
        ''' </summary>
        Protected NotOverridable Overrides Function CreateListViewItems() As Windows.Forms.ListViewItem()
            Dim xi As Integer = Me._Paths.Length - 1
            Dim item(xi) As Windows.Forms.ListViewItem
            Dim i As Integer = 0

            For i = 0 To xi
                item(i) = Me.CreateItem(Me._Paths(i))
            Next

            Return item
        End Function

#Region " remove list "

        ''' <summary>
        ''' Deletes the items at the given indexes without touching the view, then rebuilds _Paths
        ''' from the index set when at least one deletion succeeded.
        ''' </summary>
        Public Overrides Sub ApplyIndexes(ByVal v As System.Collections.IEnumerable)
            ' Nothing to delete, so the enumeration is not even read.
            If Me._Paths.Length = 0 Then
                Exit Sub
            End If

            ' Sized to the current item count, so the indexes in v are expected to lie between 0
            ' and Length - 1.
            Dim ok As New IndexSet(Me.Items.Length)

            For Each i As Integer In v
                ' Cancel sets this flag only while busy or removing. Remaining indexes are
                ' skipped, but deletions already done are still applied below.
                If Me._IsCancel = True Then
                    Exit For
                End If
                ' A failing DeleteAt is swallowed and its index is not recorded, so that item
                ' stays in both the array and the view.
                Try
                    Me.DeleteAt(i)
                    ok.a(i)
                Catch
                End Try
            Next

            ' Skipping the rebuild when nothing was recorded leaves the array untouched after
            ' total failure or immediate cancel.
            If ok.a() > 0 Then
                Me._Paths = ok.a(Of T)(Me._Paths)
            End If
        End Sub

        ''' <summary>
        ''' Like ApplyIndexes, but also rebuilds the ListView from a snapshot of its current rows
        ''' filtered by the same index set. This requires view row i to match _Paths(i), as
        ''' RefreshView produces.
        ''' </summary>
        Public Overrides Sub ApplyToView(ByVal v As System.Collections.IEnumerable)
            ' The snapshot is taken before any deletion, so row positions still match the indexes
            ' passed in v.
            Dim xi(Me.ResultView.Items.Count - 1) As Windows.Forms.ListViewItem
            Me.ResultView.Items.CopyTo(xi, 0)
            Dim ok As New IndexSet(Me.Items.Length)

            For Each i As Integer In v
                If Me._IsCancel = True Then
                    Exit For
                End If
                Try
                    Me.DeleteAt(i)
                    ok.a(i)
                Catch
                End Try
            Next

            If ok.a() > 0 Then
                Me._Paths = ok.a(Of T)(Me._Paths)
                ' Filtering rows and paths with one index set keeps them aligned. For example,
                ' with 5 items and indexes 1 and 3 deleted, both arrays keep their positions 0, 2
                ' and 4.
                xi = ok.a(Of Windows.Forms.ListViewItem)(xi)

                ' Repopulating inside BeginUpdate and EndUpdate avoids a repaint per added row.
                Me.ResultView.BeginUpdate()
                Me.ResultView.Items.Clear()
                Me.ResultView.Items.AddRange(xi)
                Me.ResultView.EndUpdate()
            End If
        End Sub

#End Region

        ''' <summary>
        ''' Called from ResetState at the start of each scan, so results never carry over between
        ''' runs.
        ''' </summary>
        Protected Overrides Sub ClearItems()
            ReDim Me._Paths(-1)
        End Sub

#End Region

        ''' <summary>
        ''' Overridable so a scanner expecting many results can start the internal list larger.
        ''' </summary>
        Protected Overridable Function InitialCapacity() As Integer
            Return 1000
        End Function

    End Class

    ''' <summary>
    ''' Holds what every scanner shares: the lazily created view control, busy, removing and cancel
    ''' flags, the byte total, the title and tip text, the skip rules, and the scan entry points
    ''' that drive the abstract hooks.
    ''' </summary>
    Friend MustInherit Class ScannerBase
        Implements IScanView

        Public Event Updated As EventHandler
        Public Event ScanCompleted As EventHandler

        ''' <summary>
        ''' When True, file names are tested against _SkippedFiles in ShouldSkipFile. It defaults to
        ''' True and is persisted as "SkipFile".
        ''' </summary>
        Private _SkipFile As Boolean
        Private _SkippedFiles() As String
        Private _Container As Windows.Forms.Control
        Private _IsBusy As Boolean
        Private _Is_RemoveItem As Boolean
        ''' <summary>
        ''' Read by the deletion loops and subclass scans to stop early. It is cleared after each
        ''' scan and after RaiseScanCompleted.
        ''' </summary>
        Protected _IsCancel As Boolean
        Protected _Total_bytes As Long
        Private _Description As String
        Private _Tip As String

#Region " constructor "

        Public Sub New()
            Me._SkipFile = True
            Me._SkippedFiles = New String() {}
            ' These are overridable members called from the base constructor, so overrides run
            ' before the subclass constructor body and must not rely on subclass fields.
            Me._Description = Me.DefaultTitle
            Me._Tip = Me.DefaultDescription
        End Sub

#End Region

        Public MustOverride ReadOnly Property ResultView() As Windows.Forms.ListView
        Public MustOverride ReadOnly Property ScannerName() As String
        Public MustOverride ReadOnly Property ItemCount() As Integer
        Protected MustOverride ReadOnly Property DefaultTitle() As String
        Protected MustOverride Function CreateViewControl() As Windows.Forms.Control
        Protected MustOverride Function CreateListViewItems() As Windows.Forms.ListViewItem()
        Protected MustOverride Sub ClearItems()
        Protected MustOverride Sub SortItems(ByVal paths() As String)
        Public MustOverride Sub ApplyToView(ByVal v As System.Collections.IEnumerable)
        Public MustOverride Sub ApplyIndexes(ByVal v As System.Collections.IEnumerable)

#Region " property "

        ''' <summary>
        ''' Creates the control on first access and reuses it afterwards. The subclasses' ResultView
        ''' and Initialize read the container field set here, so ViewControl must be read before
        ''' them.
        ''' </summary>
        Public ReadOnly Property ViewControl() As Windows.Forms.Control
            Get
                If Me._Container Is Nothing Then
                    Me._Container = Me.CreateViewControl()
                End If
                Return Me._Container
            End Get
        End Property

        Public ReadOnly Property IsBusy() As Boolean
            Get
                Return Me._IsBusy
            End Get
        End Property
        Public ReadOnly Property IsRemoving() As Boolean
            Get
                Return Me._Is_RemoveItem
            End Get
        End Property
        Public ReadOnly Property IsCancelled() As Boolean
            Get
                Return Me._IsCancel
            End Get
        End Property
        Public ReadOnly Property TotalBytes() As Long
            Get
                Return Me._Total_bytes
            End Get
        End Property
        ''' <summary>
        ''' The setter is private and is only used by IScanView_Apply. Otherwise the value set in
        ''' the constructor from DefaultTitle stays.
        ''' </summary>
        Public Property Title() As String
            Get
                Return Me._Description
            End Get
            Private Set(ByVal v As String)
                Me._Description = v
            End Set
        End Property
        Public Property Description() As String
            Get
                Return Me._Tip
            End Get
            Private Set(ByVal v As String)
                Me._Tip = v
            End Set
        End Property

        ''' <summary>
        ''' Empty unless overridden. It becomes the initial Description.
        ''' </summary>
        Protected Overridable ReadOnly Property DefaultDescription() As String
            Get
                Return String.Empty
            End Get
        End Property
        Protected Overridable ReadOnly Property DefaultSkippedFiles() As String()
            Get
                Return New String() {}
            End Get
        End Property

        ''' <summary>
        ''' Clears stored results and the byte counter together so a new scan starts from zero.
        ''' </summary>
        Public Sub ResetState()
            Me.ClearItems()
            Me._Total_bytes = 0
        End Sub

#End Region

#Region " protected func "

        ''' <summary>
        ''' Sends the path to Logger.a instead of deleting when dr.af is True; otherwise it calls
        ''' FileDeleter.e with the path alone. DeleteItemPermanently below differs only by passing
        ''' True as a second argument.
        ''' </summary>
        Protected Sub DeleteItem(ByVal dir As String)
            If dr.af = True Then
                Logger.a(dir, True)
            Else
                FileDeleter.e(dir)
            End If
        End Sub
        Protected Sub DeleteItemPermanently(ByVal dir As String)
            If dr.af = True Then
                Logger.a(dir, True)
            Else
                FileDeleter.e(dir, True)
            End If
        End Sub

#End Region

#Region " remove_every_item_is_checked "

        ''' <summary>
        ''' Deletes whatever is checked in the view, then signals completion. The removing flag is
        ''' raised around the work so Cancel can interrupt it.
        ''' </summary>
        Public Overridable Sub RaiseScanCompleted()
            Me._Is_RemoveItem = True
            Me.ApplyToView(Me.ResultView.CheckedIndices)
            Me._Is_RemoveItem = False
            ' Clears any cancel request made during removal so it does not stop the next scan.
            Me._IsCancel = False
            RaiseEvent ScanCompleted(Me, EventArgs.Empty)
        End Sub

#End Region

#Region " save setting when close app form "

        ''' <summary>
        ''' Missing values fall back to True for SkipFile and to DefaultSkippedFiles for the pattern
        ''' list.
        ''' </summary>
        Public Overridable Sub LoadSettings(ByVal key As Microsoft.Win32.RegistryKey)
            Me._SkipFile = RegistryReader.a(Of Boolean)(key, "SkipFile", True)
            Me._SkippedFiles = RegistryReader.a(Of String())(key, "SkippedFiles", Me.DefaultSkippedFiles)
        End Sub
        Public Overridable Sub Initialize()

        End Sub
        ''' <summary>
        ''' Rebuilds every row from the stored items. Subclasses with a different layout override
        ''' it.
        ''' </summary>
        Public Overridable Sub RefreshView()
            Dim list As Windows.Forms.ListView = Me.ResultView
            list.BeginUpdate()
            list.Items.Clear()
            list.Items.AddRange(Me.CreateListViewItems())
            list.EndUpdate()

            list = Nothing
        End Sub

#End Region

#Region " reset to default "

        ''' <summary>
        ''' These defaults differ from the ones LoadSettings uses: the pattern list here is emptied
        ''' rather than set to DefaultSkippedFiles.
        ''' </summary>
        Public Overridable Sub ResetDefaults()
            Me._SkipFile = True
            Me._SkippedFiles = New String() {}
        End Sub
        ''' <summary>
        ''' Writes the same two values LoadSettings reads, under the same names.
        ''' </summary>
        Public Overridable Sub SaveSettings(ByVal key As Microsoft.Win32.RegistryKey)
            key.SetValue("SkipFile", Me._SkipFile)
            key.SetValue("SkippedFiles", Me._SkippedFiles)
        End Sub

#End Region

#Region " scan "

        ''' <summary>
        ''' Clears results, marks the scanner busy, runs SortItems with the chosen paths, and always
        ''' clears both flags afterwards. Other exceptions are passed with the scanner name to
        ''' Utilities.a instead of propagating.
        ''' </summary>
        Private Sub RunScan(ByVal value() As String)
            Me.ResetState()

            Me._IsBusy = True

            Try
                ' A ThreadAbortException is caught without further handling, but the runtime
                ' raises it again at the end of the catch block, so on abort the flag resets below
                ' do not run.
                Me.SortItems(value)

            Catch ex As Threading.ThreadAbortException
            Catch ex As Exception
                Utilities.a(System.Reflection.Assembly.GetExecutingAssembly, Me.ScannerName & Environment.NewLine & ex.ToString)
            End Try

            Me._IsBusy = False
            Me._IsCancel = False
        End Sub
        ''' <summary>
        ''' Scans without touching the view; listeners to Updated decide when to redraw.
        ''' </summary>
        Public Sub Scan(ByVal path_values() As String)
            Me.RunScan(path_values)
            RaiseEvent Updated(Me, EventArgs.Empty)
        End Sub
        ''' <summary>
        ''' Empties the view first, then lets the subclass read view options in Initialize before
        ''' scanning, and finally rebuilds the rows from the new results.
        ''' </summary>
        Public Sub ReplaceItems(ByVal path_values() As String)
            With Me.ResultView
                .BeginUpdate()
                .Items.Clear()
                .EndUpdate()
            End With

            ' Must run before RunScan; EmptyFolderScanner reads its tree option here.
            Me.Initialize()

            Me.RunScan(path_values)

            Me.RefreshView()
            RaiseEvent Updated(Me, EventArgs.Empty)
        End Sub

#End Region

        Public Sub Cancel()
            ' Cancel requests outside a scan or removal are ignored, so a stray click cannot stop
            ' the next run before it starts.
            If Me._IsBusy = True Or Me._Is_RemoveItem = True Then
                Me._IsCancel = True
            End If
        End Sub

#Region " Skip_File "

        ''' <summary>
        ''' Returns True when the file should be left out. Falling through returns False, the
        ''' default for a Boolean function.
        ''' </summary>
        Protected Function ShouldSkipFile(ByVal item As String) As Boolean
            ' Attributes are read only when one of the two attribute tests is enabled.
            ' GetAttributes throws for a missing or inaccessible file, and the scan loops' Try
            ' blocks catch it.
            If dr.ak = True Or dr.ai = True Then
                Dim attrib As IO.FileAttributes = IO.File.GetAttributes(item)

                If dr.ak = True Then
                    If (attrib And IO.FileAttributes.System) <> 0 Then
                        Return True
                    End If
                End If
                If dr.ai = True Then
                    If (attrib And IO.FileAttributes.ReadOnly) <> 0 Then
                        Return True
                    End If
                End If
            End If

            If Me._SkipFile = True Then
                If Me._SkippedFiles.Length > 0 Then
                    ' The name is lowercased before matching, and Like compares case-sensitively
                    ' unless Option Compare Text is set, so patterns written in lowercase match.
                    ' For example, "Thumbs.db" becomes "thumbs.db" and matches the entry
                    ' "thumbs.db".
                    Dim value0 As String = IO.Path.GetFileName(item).ToLower

                    Dim v As String
                    For Each v In Me._SkippedFiles
                        If value0 Like v = True Then Return True
                    Next
                End If
            End If
        End Function
        ''' <summary>
        ''' Returns True for folders with the System or ReadOnly attribute when those tests are
        ''' enabled, or whose path starts with an entry of dr.ah.
        ''' </summary>
        Protected Function ShouldSkipFolder(ByVal item As String) As Boolean
            If dr.ak = True Or dr.ai = True Then
                Dim info As New IO.DirectoryInfo(item)
                Dim attrib As IO.FileAttributes = info.Attributes

                If dr.ak = True Then
                    If (attrib And IO.FileAttributes.System) <> 0 Then
                        Return True
                    End If
                End If
                If dr.ai = True Then
                    If (attrib And IO.FileAttributes.ReadOnly) <> 0 Then
                        Return True
                    End If
                End If
            End If

            If dr.ah.Length > 0 Then
                item = item.ToLower

                Dim s As String
                For Each s In dr.ah
                    ' This is a prefix test, so the entry "c:\windows" excludes
                    ' "C:\Windows\System32" and also "C:\WindowsApps". Case is ignored, so the
                    ' ToLower above does not change the outcome.
                    If item.StartsWith(s, StringComparison.CurrentCultureIgnoreCase) = True Then Return True
                Next
            End If

        End Function

#End Region

#Region " IBar "

        Private Sub IScanView_Reset(ByVal item As ScanProgressArgs) Implements IScanView.b

        End Sub

        ''' <summary>
        ''' Overrides Title and Description from the config section only when ConfigReader.a reports
        ''' that the key exists. The same variable is reused for both lookups.
        ''' </summary>
        Private Sub IScanView_Apply(ByVal item As ScanProgressArgs) Implements IScanView.a
            Dim value As String = Nothing

            If ConfigReader.a(item, "Text", value) = True Then
                Me.Title = value
            End If
            If ConfigReader.a(item, "Tip", value) = True Then
                Me.Description = value
            End If
        End Sub
        ''' <summary>
        ''' Produces keys such as "DiskCleaner.Scanner.DuplicateFile", built from ScannerName.
        ''' </summary>
        Private Function IScanView_Key() As String Implements IScanView.a
            Return "DiskCleaner.Scanner." & Me.ScannerName
        End Function

#End Region

    End Class

#Region " duplicate_file "

    Partial Friend Class DuplicateFileScanner
        Inherits ItemListBase(Of l)

        ''' <summary>
        ''' One parser is shared by all instances. LoadSettings and ResetDefaults use it to turn
        ''' stored text into Config, and SaveSettings uses it to turn Config back into text.
        ''' </summary>
        Private Shared ReadOnly _Parser As New FileTypeParser(CType(195, ParseMode))

        ''' <summary>
        ''' Persisted as "ScanAllfile"; defaults to False.
        ''' </summary>
        Public ScanAllFiles As Boolean

#Region " constructor "

        ''' <summary>
        ''' All three match criteria start enabled; LoadSettings later replaces them from the
        ''' registry.
        ''' </summary>
        Public Sub New()
            Me._Same_date = True
            Me._Same_name = True
            Me._Same_size = True
            Me._Child_count_limit = New ItemList(Of ShortcutItem)
        End Sub

#End Region

#Region " property "

        Private _Container As ac
        Public Overrides ReadOnly Property ResultView() As System.Windows.Forms.ListView
            Get
                Return Me._Container.a
            End Get
        End Property

        Public Overrides ReadOnly Property ScannerName() As String
            Get
                Return "DuplicateFile"
            End Get
        End Property

        Private _Data As ScanProgressArgs
        ''' <summary>
        ''' Setting a non-Nothing value rebuilds _File_ext, the list used by HasSelectedExtension.
        ''' Setting Nothing leaves the previous list in place.
        ''' </summary>
        Public Property Config() As ScanProgressArgs
            Get
                Return Me._Data
            End Get
            Set(ByVal value As ScanProgressArgs)
                Me._Data = value
                If value Is Nothing Then Exit Property

                Dim file_ext As New List(Of String)
                Dim obj As ScanProgressArgs
                Dim obj2 As ConfigEntry
                Dim stt As Integer

                For Each obj In Me.Config.a
                    For Each obj2 In obj.a
                        If String.IsNullOrEmpty(obj2.a) = False Then
                            ' Entries without "=" are skipped. The text after "=" must parse as a
                            ' Boolean, or Boolean.Parse throws a FormatException out of the
                            ' setter.
                            stt = DirectCast(obj2.a, String).IndexOf("="c)
                            If stt >= 0 Then
                                If Boolean.Parse(DirectCast(obj2.a, String).Substring(stt + 1)) = True Then
                                    file_ext.Add(obj2.a.ToLower)
                                End If
                            End If
                        End If
                    Next
                Next

                ' The list is replaced as a whole rather than appended, so turning a type off
                ' takes effect on the next assignment.
                Me._File_ext = file_ext.ToArray
            End Set
        End Property

        Protected Overrides ReadOnly Property DefaultTitle() As String
            Get
                Return "Tập tin trùng nhau"
            End Get
        End Property
        Protected Overrides ReadOnly Property DefaultDescription() As String
            Get
                Return "Sẽ mất nhiều thời gian , tùy vào số lượng tập tin trong các thư mục được chọn và cách tìm" & Environment.NewLine & _
                               "Nếu thấy quá lâu , bạn tắt chương trình và thử tìm theo kiểu khác"
            End Get
        End Property
        ''' <summary>
        ''' A new array is returned on each call, so callers cannot change the defaults through it.
        ''' </summary>
        Protected Overrides ReadOnly Property DefaultSkippedFiles() As String()
            Get
                Dim values(3) As String
                values(0) = "desktop.ini"
                values(1) = "ntuser.dat"
                values(2) = "install.log"
                values(3) = "thumbs.db"
                Return values
            End Get
        End Property

        ''' <summary>
        ''' Raw text kept between LoadSettings or ResetDefaults and the parse into Config.
        ''' </summary>
        Private _FileTypesIni() As String

#Region " overloads - SkippedFiles "

        Public Overrides Sub LoadSettings(ByVal key As Microsoft.Win32.RegistryKey)
            MyBase.LoadSettings(key)

            ' A missing value falls back to the built-in type list, so Config is always assigned
            ' from non-Nothing text here.
            Me._FileTypesIni = RegistryReader.a(Of String())(key, "FileTypesIniContent", Nothing)
            If Me._FileTypesIni Is Nothing Then
                Me._FileTypesIni = DuplicateFileScanner.DefaultFileTypes()
            End If
            Me.Config = _Parser.a(Me._FileTypesIni)

            Me._Same_name = RegistryReader.a(Of Boolean)(key, "SameName", True)
            Me._Same_size = RegistryReader.a(Of Boolean)(key, "SameSize", True)
            Me._Same_date = RegistryReader.a(Of Boolean)(key, "SameDate", True)

            Me.ScanAllFiles = RegistryReader.a(Of Boolean)(key, "ScanAllfile", False)
        End Sub
        ''' <summary>
        ''' Shows results grouped: each stored entry becomes one ListViewGroup, tagged with its
        ''' entry, holding one row per contained file. The inherited CreateListViewItems path is not
        ''' used, since CreateItem throws.
        ''' </summary>
        Public Overrides Sub RefreshView()
            Dim groups() As Windows.Forms.ListViewGroup
            Dim group_item As l
            Dim i As Integer
            Dim items() As Windows.Forms.ListViewItem
            Dim i2 As Integer
            Dim list As Windows.Forms.ListView = Me.ResultView
            list.BeginUpdate()
            list.Items.Clear()
            list.Groups.Clear()

            ' Sized to the result count, so an empty result produces an empty group array and a
            ' cleared list.
            groups = New Windows.Forms.ListViewGroup(Me.Items.Length - 1) {}
            For i = 0 To groups.Length - 1
                group_item = Me.Items(i)
                groups(i) = New Windows.Forms.ListViewGroup(group_item.eh)
                groups(i).Tag = group_item

                ' Each row holds three columns: its text, the value formatted by Utilities.a, and
                ' the value of eb as text.
                items = New Windows.Forms.ListViewItem(group_item.ed.Length - 1) {}
                For i2 = 0 To items.Length - 1
                    With group_item.ed(i2)
                        items(i2) = New Windows.Forms.ListViewItem(.a)
                        items(i2).SubItems.Add(Utilities.a(.ec))
                        items(i2).SubItems.Add(.eb.ToString)
                    End With
                Next

                ' Rows are added to both the group and the list; a ListView shows grouped rows
                ' only when they belong to its Items as well.
                groups(i).Items.AddRange(items)
                list.Items.AddRange(items)
            Next

            list.Groups.AddRange(groups)
            list.EndUpdate()

            list = Nothing
        End Sub
        Public Overrides Sub SaveSettings(ByVal key As Microsoft.Win32.RegistryKey)
            MyBase.SaveSettings(key)

            ' Config is turned back into text through the shared parser and FileTypeSerializer, so
            ' saved content follows the current Config rather than the text last loaded.
            key.SetValue("FileTypesIniContent", FileTypeSerializer.a(_Parser.a(Me.Config, False)))
            key.SetValue("SameName", Me._Same_name)
            key.SetValue("SameSize", Me._Same_size)
            key.SetValue("SameDate", Me._Same_date)

            key.SetValue("ScanAllfile", Me.ScanAllFiles)
        End Sub

#End Region

#End Region

        ''' <summary>
        ''' Restores the match criteria, the scan mode and the type list, then reparses the type
        ''' list so _File_ext follows it.
        ''' </summary>
        Public Overrides Sub ResetDefaults()
            MyBase.ResetDefaults()
            Me._Same_name = True
            Me._Same_size = True
            Me._Same_date = True

            Me.ScanAllFiles = False
            Me._FileTypesIni = DuplicateFileScanner.DefaultFileTypes()
            Me.Config = _Parser.a(Me._FileTypesIni)
        End Sub
        Protected Overrides Function CreateViewControl() As System.Windows.Forms.Control
            Me._Container = New ac(Me)
            Return Me._Container
        End Function
        ''' <summary>
        ''' Rows come from RefreshView instead, so this path always throws.
        ''' </summary>
        Protected Overrides Function CreateItem(ByVal key As l) As System.Windows.Forms.ListViewItem
            Throw New InvalidOperationException
        End Function
        ''' <summary>
        ''' Ignores v and deletes the checked rows directly. A row's group is removed with its last
        ''' row, and failures leave the row in place.
        ''' </summary>
        Public Overrides Sub ApplyToView(ByVal v As System.Collections.IEnumerable)
            Me.ResultView.BeginUpdate()

            For Each at As Windows.Forms.ListViewItem In Me.ResultView.CheckedItems
                If Me._IsCancel = True Then
                    Exit For
                End If
                Try
                    Me.DeleteItem(at.Text)

                    ' Checked before removing the row, so a count of 1 means the group is about to
                    ' become empty.
                    If at.Group.Items.Count = 1 Then
                        Me.ResultView.Groups.Remove(at.Group)
                    End If
                    at.Remove()
                Catch
                End Try
            Next

            Me.ResultView.EndUpdate()
        End Sub
        ''' <summary>
        ''' Always throws. The inherited ApplyIndexes therefore deletes nothing here, because each
        ''' DeleteAt failure is swallowed and its index not recorded.
        ''' </summary>
        Protected Overrides Sub DeleteAt(ByVal value As Integer)
            Throw New InvalidOperationException
        End Sub
        Protected Overrides Sub SortItems(ByVal value() As String)
            MyBase.SortItems(value)

            ' Sorts the result groups in place with comparer e, built from the same three flags
            ' that decide matching.
            Array.Sort(Of l)(Me.Items, New e(Me._Same_name, Me._Same_size, Me._Same_date))
        End Sub

        Private _File_ext() As String

        Private _Same_name As Boolean
        Private _Same_size As Boolean
        Private _Same_date As Boolean

        ''' <summary>
        ''' Two files match when every enabled criterion is equal. With all three criteria turned
        ''' off, any two files match.
        ''' </summary>
        Private Function IsSameFile(ByVal item1 As o, ByVal item2 As o) As Boolean
            If Me._Same_name = True Then
                If item1.b <> item2.b Then Return False
            End If
            If Me._Same_size = True Then
                If item1.ec <> item2.ec Then Return False
            End If
            If Me._Same_date = True Then
                If item1.eb <> item2.eb Then Return False
            End If
            Return True
        End Function
        ''' <summary>
        ''' Orders by the enabled criteria in turn: name, then size, then date. If every enabled key
        ''' is equal, or none is enabled, control falls off the end and the function returns 0.
        ''' </summary>
        Private Function CompareGroups(ByVal item1 As l, ByVal item2 As l) As Integer
            Dim i As Integer
            If Me._Same_name = True Then
                i = item1.ee.CompareTo(item2.ee)
                If i <> 0 Then Return i
            End If

            If Me._Same_size = True Then
                i = item1.eg.CompareTo(item2.eg)
                If i <> 0 Then Return i
            End If

            If Me._Same_date = True Then
                i = item1.ef.CompareTo(item2.ef)
                If i <> 0 Then Return i

            End If

        End Function

#Region " scan "

        Private _Child_count_limit As ItemList(Of ShortcutItem)

        ''' <summary>
        ''' Recursively collects every file under dir that passes ShouldSkipFile. Cancellation and
        ''' folder exclusions are checked once per folder, on entry.
        ''' </summary>
        Private Sub ScanAll(ByVal dir As String, ByVal value As ItemList(Of o))
            If Me._IsCancel = True Then Exit Sub
            If Me.ShouldSkipFolder(dir) = True Then Return

            ' One Try covers the whole folder, so an error on any file or subfolder listing
            ' silently drops the rest of that folder, including its remaining subfolders.
            Try
                Dim item As String
                For Each item In IO.Directory.GetFiles(dir)
                    If Me.ShouldSkipFile(item) = True Then Continue For

                    value.a(New o(item))
                Next

                For Each item In IO.Directory.GetDirectories(dir)
                    Me.ScanAll(item, value)
                Next
            Catch
            End Try

        End Sub

        ''' <summary>
        ''' Same walk as ScanAll, but only files whose extension is in _File_ext are kept.
        ''' </summary>
        Private Sub ScanByType(ByVal dir As String, ByVal value As ItemList(Of o))
            If Me._IsCancel = True Then Exit Sub
            If Me.ShouldSkipFolder(dir) = True Then Return

            Try
                Dim item As String
                For Each item In IO.Directory.GetFiles(dir)
                    ' The extension test runs before ShouldSkipFile, so attributes are read only
                    ' for files of a selected type.
                    If Me.HasSelectedExtension(item) = False Then Continue For
                    If Me.ShouldSkipFile(item) = True Then Continue For

                    value.a(New o(item))
                Next

                For Each item In IO.Directory.GetDirectories(dir)
                    Me.ScanByType(item, value)
                Next
            Catch
            End Try
        End Sub

        Private Shared Function DefaultFileTypes() As String()
            Return FileTypeSerializer.a(DefaultLists.b())
        End Function

        ''' <summary>
        ''' Compares the extension without its dot and in lowercase with each selected entry. A file
        ''' without an extension gives an empty key, and no match returns the default False.
        ''' </summary>
        Private Function HasSelectedExtension(ByVal value As String) As Boolean
            ' For example, "Photo.JPG" gives the key "jpg".
            Dim key As String = IO.Path.GetExtension(value).TrimStart(New Char() {"."c}).ToLower
            Dim obj As String

            For Each obj In Me._File_ext
                If key = obj Then
                    Return True
                End If

            Next
        End Function

#End Region

    End Class

#End Region

#Region " Empty Folder "

    Partial Friend Class EmptyFolderScanner
        Inherits ItemListBase(Of r)

#Region " property "

        ''' <summary>
        ''' Taken from the view control in Initialize. ScanFiles uses it to choose between the tree
        ''' build and the per-path call.
        ''' </summary>
        Private _TreeMode As Boolean

        Private _Container As EmptyFolderScannerControl
        ''' <summary>
        ''' Throws NullReferenceException until ViewControl has created the container.
        ''' </summary>
        Public Overrides ReadOnly Property ResultView() As System.Windows.Forms.ListView
            Get
                Return Me._Container.a
            End Get
        End Property

        Public Overrides ReadOnly Property ScannerName() As String
            Get
                Return "EmptyFolder"
            End Get
        End Property
        Protected Overrides ReadOnly Property DefaultTitle() As String
            Get
                Return "Xóa thư mục rỗng"
            End Get
        End Property
        Protected Overrides ReadOnly Property DefaultDescription() As String
            Get
                Return "Có nhiều thư mục nếu xóa có thể gây lỗi"
            End Get
        End Property

        Public Overrides Sub Initialize()
            MyBase.Initialize()
            ' Runs from ReplaceItems before RunScan, so the mode in effect is the one shown when
            ' the scan starts.
            Me._TreeMode = Me._Container.a
        End Sub

#End Region

        Protected Overrides Function CreateViewControl() As System.Windows.Forms.Control
            Me._Container = New EmptyFolderScannerControl(Me)
            Return Me._Container
        End Function
        Protected Overrides Function CreateItem(ByVal item As r) As System.Windows.Forms.ListViewItem
            Return New Windows.Forms.ListViewItem(item.a)
        End Function

        ''' <summary>
        ''' Removes the folder with DeleteItemPermanently, unlike the junk scanner, which uses
        ''' DeleteItem.
        ''' </summary>
        Protected Overrides Sub DeleteAt(ByVal value As Integer)
            Me.DeleteItemPermanently(Me.Items(value).a)
        End Sub

        Protected Overrides Sub ScanFiles(ByVal value() As String)
            If Me._TreeMode = True Then
                ' The tree builder finds its scanner through this shared field, so it must be set
                ' before any BuildTree call.
                FolderNode.Owner = Me
                Dim s1 As String
                For Each s1 In value
                    Me.a(FolderNode.BuildTree(s1))
                Next
            Else
                Dim xi As String
                For Each xi In value
                    Me.a(xi)
                Next
            End If

        End Sub

#Region " scan folder "

        ''' <summary>
        ''' One node per visited folder, holding its path, its children and whether the whole
        ''' subtree counts as empty.
        ''' </summary>
        Private Class FolderNode
            Private Sub New()

            End Sub

            ''' <summary>
            ''' Shared by all scanners. Building trees for two scanners at once would make both
            ''' builds read whichever scanner set it last.
            ''' </summary>
            Public Shared Owner As EmptyFolderScanner

            Friend Children() As FolderNode
            Friend IsEmpty As Boolean
            Friend FolderPath As String

            ''' <summary>
            ''' Builds the node for dir and, recursively, its subfolders. A node counts as empty
            ''' only when FileDeleter.a returns False for it and every child subtree is also empty.
            ''' </summary>
            Public Shared Function BuildTree(ByVal dir As String) As FolderNode
                Dim k1 As New FolderNode
                k1.FolderPath = dir

                ' A cancelled or excluded folder gets a node with no children and IsEmpty left
                ' False, so neither it nor any ancestor is treated as empty.
                If FolderNode.Owner._IsCancel = False AndAlso FolderNode.Owner.ShouldSkipFolder(dir) = False Then
                    Try
                        If FileDeleter.a(dir) = False Then
                            k1.IsEmpty = True
                        End If

                        ' Each child is built even after the node is known to be non-empty, so the
                        ' full tree is always returned.
                        Dim value() As String = IO.Directory.GetDirectories(dir)
                        k1.Children = New FolderNode(value.Length - 1) {}
                        Dim value_i As Integer = value.Length - 1
                        Dim i As Integer
                        For i = 0 To value_i
                            k1.Children(i) = FolderNode.BuildTree(value(i))
                            ' Example: folder A holds an empty B and a non-empty C. The loop keeps
                            ' A empty after B, then clears the flag at C.
                            If k1.IsEmpty = True Then
                                If k1.Children(i).IsEmpty = False Then
                                    k1.IsEmpty = False
                                End If
                            End If
                        Next
                    Catch
                        ' An unreadable folder counts as non-empty, which keeps it and its parents
                        ' out of the empty set.
                        k1.IsEmpty = False
                    End Try
                End If

                Return k1
            End Function

        End Class

#End Region

    End Class

#End Region

#Region " junk file "

    Partial Friend Class JunkFileScanner
        Inherits ItemListBase(Of f)

        ''' <summary>
        ''' Like the other scanners, this requires ViewControl to have been read first so that
        ''' _Container exists.
        ''' </summary>
        Public Overrides ReadOnly Property ResultView() As System.Windows.Forms.ListView
            Get
                Return Me._Container.a
            End Get
        End Property

        Public Overrides ReadOnly Property ScannerName() As String
            Get
                Return "JunkFile"
            End Get
        End Property
        Protected Overrides ReadOnly Property DefaultTitle() As String
            Get
                Return "Xóa tập tin rác"
            End Get
        End Property

        ''' <summary>
        ''' Persisted as "ScanZeroFile"; defaults to False in both LoadSettings and ResetDefaults.
        ''' </summary>
        Private _ScanZeroFile As Boolean

        Private _File_ext() As String
        Private _Files_ext() As String
        ''' <summary>
        ''' Stores the raw entries and derives _File_ext, the patterns IsJunkFile tests. An entry is
        ''' kept when the text after its last "=" parses as True, and the text before its last ":"
        ''' is lowercased.
        ''' </summary>
        Public Property FileTypes() As String()
            Get
                Return Me._Files_ext
            End Get
            Set(ByVal value As String())
                Me._Files_ext = value

                ' Nothing gives an empty pattern list, so IsJunkFile then matches nothing.
                If value Is Nothing Then
                    Me._File_ext = New String() {}
                Else
                    Dim kkkk As New List(Of String)(Me.FileTypes.Length)

                    Dim value3 As String
                    For Each value3 In Me.FileTypes
                        ' For example, "*.tmp:Temp=True" yields "*.tmp". An entry without ":"
                        ' makes Substring throw ArgumentOutOfRangeException, and text after "="
                        ' that is not a Boolean makes Boolean.Parse throw.
                        If Boolean.Parse(value3.Substring(value3.LastIndexOf("=") + 1)) = True Then
                            kkkk.Add(value3.Substring(0, value3.LastIndexOf(":")).ToLower)
                        End If

                    Next

                    Me._File_ext = kkkk.ToArray
                End If
            End Set
        End Property

        Public Overrides Sub LoadSettings(ByVal key As Microsoft.Win32.RegistryKey)
            MyBase.LoadSettings(key)

            ' Assigning a possibly Nothing value first lets the getter report whether the key
            ' existed, and the defaults are applied only in that case.
            Me.FileTypes = RegistryReader.a(Of String())(key, "FileTypes", Nothing)
            If Me.FileTypes Is Nothing Then
                Me.FileTypes = JunkFileScanner.DefaultFileTypes()
            End If
            Me._ScanZeroFile = RegistryReader.a(Of Boolean)(key, "ScanZeroFile", False)
        End Sub
        Public Overrides Sub ResetDefaults()
            MyBase.ResetDefaults()
            Me._ScanZeroFile = False

            Me.FileTypes = JunkFileScanner.DefaultFileTypes()
        End Sub
        Public Overrides Sub SaveSettings(ByVal key As Microsoft.Win32.RegistryKey)
            MyBase.SaveSettings(key)
            key.SetValue("FileTypes", Me.FileTypes)
            key.SetValue("ScanZeroFile", Me._ScanZeroFile)
        End Sub

#Region " control "

        Private _Container As p
        Protected Overrides Function CreateViewControl() As System.Windows.Forms.Control
            Me._Container = New p(Me)
            Return Me._Container
        End Function

#End Region

        ''' <summary>
        ''' Each row shows its text and one sub-item from Utilities.a.
        ''' </summary>
        Protected Overrides Function CreateItem(ByVal item As f) As System.Windows.Forms.ListViewItem
            Dim xi As New Windows.Forms.ListViewItem(item.a)
            xi.SubItems.Add(Utilities.a(item.ey))
            Return xi
        End Function

        ''' <summary>
        ''' The total drops only after DeleteItem returns. If it throws, the byte count stays and
        ''' the base loop leaves the item in place.
        ''' </summary>
        Protected Overrides Sub DeleteAt(ByVal value As Integer)
            Me.DeleteItem(Me.Items(value).a)
            Me._Total_bytes -= Me.Items(value).ey
        End Sub

        Protected Overrides Sub ScanFiles(ByVal value() As String)
            Dim xi As String
            For Each xi In value
                Me.jm(xi)
            Next

        End Sub

        Private Shared Function DefaultFileTypes() As String()
            Return Utilities.a(DefaultLists.iv(), vbCrLf)
        End Function

        Private Function IsJunkFile(ByVal value As String) As Boolean

            Dim v As String
            For Each v In Me._File_ext
                ' Each name is matched with Like against the lowercased patterns, and no match
                ' returns the default False.
                If value Like v = True Then
                    Return True

                End If

            Next

        End Function

    End Class

#End Region

End Namespace
