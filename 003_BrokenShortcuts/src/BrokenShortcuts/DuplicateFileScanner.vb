' Finds files that look like duplicates by walking the chosen folders and comparing name, size and
' modification time. Each of the three criteria can be switched off. Folders are walked either
' fully or only for extensions marked on in a file-type tree. That tree is parsed from registry
' lines or localized defaults, and setting ApplyRootItem turns it into the lowercase extension
' list. Results arrive as FileGroup items ordered by the enabled criteria, and RefreshView shows
' each group as a ListView group with one row per file.
Imports System.IO
Imports Microsoft.Win32

Namespace BrokenShortcuts
    Partial Friend NotInheritable Class DuplicateFileScanner : Inherits ResultScanner(Of FileGroup)

        'Check same : name, size, date
#Region "Constructor"
        ''' <summary>
        ''' One parser, built once with fixed option flags, is shared by every instance for reading
        ''' and writing the file-type lines.
        ''' </summary>
        Shared Sub New()
            fileTypeInfo = New ScanEntry.IniParser(CType(195, ScanEntry.IniParser.IniOptions))
        End Sub
        Public Sub New()
            Me.sameDate = True
            Me.sameName = True
            Me.sameSize = True
            Me.shortcuts = New List(Of ShortcutItem)
        End Sub
#End Region

#Region "Properties"
        ''' <summary>
        ''' duplicateView is assigned only in CreateView, so the View property must have been read
        ''' before this is used.
        ''' </summary>
        Public Overrides ReadOnly Property ListView As ListView
            Get
                Return Me.duplicateView.ListView
            End Get
        End Property
        Public Overrides ReadOnly Property Id As String
            Get
                Return "DuplicateFile"
            End Get
        End Property
        Public Property ApplyRootItem As ScanEntry
            Get
                Return Me.rootItem
            End Get
            Set(ByVal value As ScanEntry)
                ' The tree is stored first because the loop below reads it back through the
                ' getter; Nothing leaves the previous extension list in place.
                Me.rootItem = value
                If value Is Nothing Then
                    Return
                End If
                Dim lstext As New List(Of String)
                For Each child As ScanEntry In Me.ApplyRootItem.Childs
                    For Each opt As ScanEntry.Setting In child.Settings
                        If Not String.IsNullOrEmpty(CStr(opt.Value)) Then
                            ' Only the text after the first "=" is read. For a value such as
                            ' "x=True" the setting's key, lowercased, joins the list, while
                            ' "x=False" or a value without "=" is skipped. Any other text after
                            ' "=" makes Boolean.Parse throw.
                            Dim last As Integer = DirectCast(opt.Value, String).IndexOf("="c)
                            If last >= 0 Then
                                If Boolean.Parse(DirectCast(opt.Value, String).Substring(last + 1)) Then
                                    lstext.Add(opt.Key.ToLower)
                                End If
                            End If
                        End If
                    Next
                Next
                Me.scanExtensions = lstext.ToArray
            End Set
        End Property
#End Region

#Region "Common"
        Protected Overrides ReadOnly Property DisplayTitle As String
            Get
                Return "Tập tin trùng nhau"
            End Get
        End Property
        Protected Overrides ReadOnly Property DisplayDescription As String
            Get
                Return String.Concat("Sẽ mất nhiều thời gian , tùy vào số lượng tập tin trong các thư mục được chọn và cách tìm", Environment.NewLine, "Nếu thấy quá lâu , bạn tắt chương trình và thử tìm theo kiểu khác")
            End Get
        End Property
        Protected Overrides ReadOnly Property DefaultSkipFiles As String()
            Get
                ' These names are lowercase because ShouldSkipFile lowercases the file name before
                ' matching it with Like.
                Return New String() {"desktop.ini", "ntuser.dat", "install.log", "thumbs.db"}
            End Get
        End Property
        Public Overrides Sub LoadSettings(ByVal settings As RegistryKey)
            MyBase.LoadSettings(settings)
            ' A missing registry value falls back to the localized defaults. The lines must be set
            ' before ApplyRootItem parses them, and that assignment rebuilds the extension list.
            Me.fileTypeLines = RegistryValueReader.GetValue(Of String())(settings, "FileTypesIniContent", Nothing)
            If Me.fileTypeLines Is Nothing Then
                Me.fileTypeLines = LoadDefaultFileTypes()
            End If
            Me.ApplyRootItem = fileTypeInfo.ParseLines(Me.fileTypeLines)
            Me.sameName = RegistryValueReader.GetValue(Of Boolean)(settings, "SameName", True)
            Me.sameSize = RegistryValueReader.GetValue(Of Boolean)(settings, "SameSize", True)
            Me.sameDate = RegistryValueReader.GetValue(Of Boolean)(settings, "SameDate", True)
            Me.scanAllFiles = RegistryValueReader.GetValue(Of Boolean)(settings, "ScanAllfile", False)
        End Sub
        Public Overrides Sub RefreshView()
            Dim lst As ListView = Me.ListView
            lst.BeginUpdate()
            lst.Items.Clear()
            lst.Groups.Clear()
            ' There is one ListViewGroup per result, headed by its Tag and carrying the FileGroup
            ' back in Group.Tag; an empty Items array leaves the list empty.
            Dim group(Me.Items.Length - 1) As ListViewGroup
            For i As Integer = 0 To group.Length - 1
                Dim fp As FileGroup = Me.Items(i)
                group(i) = New ListViewGroup(fp.Tag)
                group(i).Tag = fp
                ' The group is put in the list first: Mono's ListView takes items into a group only
                ' once the group is in a list.
                lst.Groups.Add(group(i))
                ' Each row shows path, formatted size and modification time. Rows go into both the
                ' group and the list, since a group only arranges items the list itself holds.
                Dim item(fp.Entries.Length - 1) As ListViewItem
                For j As Integer = 0 To item.Length - 1
                    Dim f As FileInfoEntry = fp.Entries(j)
                    item(j) = New ListViewItem(f.Path)
                    item(j).SubItems.Add(AppUtilities.FormatSize(f.Size))
                    item(j).SubItems.Add(f.Modified.ToString)
                Next
                group(i).Items.AddRange(item)
                lst.Items.AddRange(item)
            Next
            lst.EndUpdate()
        End Sub
        Public Overrides Sub ResetSettings()
            MyBase.ResetSettings()
            Me.sameName = True
            Me.sameSize = True
            Me.sameDate = True
            Me.scanAllFiles = False
            Me.fileTypeLines = LoadDefaultFileTypes()
            Me.ApplyRootItem = fileTypeInfo.ParseLines(Me.fileTypeLines)
        End Sub
        Public Overrides Sub SaveSettings(ByVal Settings As RegistryKey)
            MyBase.SaveSettings(Settings)
            ' The parsed tree, not the loaded lines, is written back, so changes made to the tree
            ' are what persist.
            Settings.SetValue("FileTypesIniContent", TextListCodec.ToLines(fileTypeInfo.ToIniString(Me.ApplyRootItem, False)))
            Settings.SetValue("SameName", Me.sameName)
            Settings.SetValue("SameSize", Me.sameSize)
            Settings.SetValue("SameDate", Me.sameDate)
            Settings.SetValue("ScanAllfile", Me.scanAllFiles)
        End Sub
        Private Shared Function LoadDefaultFileTypes() As String()
            Return TextListCodec.ToLines(Global.Scanning.Localization.Strings.CommonFileTypes)
        End Function
#End Region

#Region "Control"
        Protected Overrides Function CreateView() As Control
            Me.duplicateView = New DuplicateFileView(Me)
            Return Me.duplicateView
        End Function
        Protected Overrides Function CreateItem(ByVal item As FileGroup) As ListViewItem
            ' Rows are built per group in RefreshView, so the one-row-per-result path is not
            ' supported here.
            Throw New InvalidOperationException
        End Function
        Public Overrides Sub RemoveChecked(checkedItems As System.Collections.IEnumerable)
            Me.ListView.BeginUpdate()
            ' Works on the list's checked rows directly. A row that is alone in its group removes
            ' the group too, so no empty headers stay. A failure on one file is swallowed and the
            ' loop goes on, and a cancel requested during checking stops it between files.
            For Each i As ListViewItem In Me.ListView.CheckedItems
                If Me.isCancelled Then Exit For
                Try
                    Me.DeleteItem(i.Text)
                    If i.Group.Items.Count = 1 Then Me.ListView.Groups.Remove(i.Group)
                    i.Remove()
                Catch
                End Try
            Next
            Me.ListView.EndUpdate()
        End Sub
        Protected Overrides Sub RemoveAt(ByVal index As Integer)
            Throw New InvalidOperationException
        End Sub
        Protected Overrides Sub SortResults(paths As String())
            MyBase.SortResults(paths)
            ' After the base step, Items is ordered by a FileGroupComparer built from the current
            ' match flags.
            Array.Sort(Me.Items, New FileGroupComparer(Me.sameName, Me.sameSize, Me.sameDate))
        End Sub
#End Region

#Region "Dectect Duplicate"
        ''' <summary>
        ''' Two entries match when every enabled criterion is equal, so with all three off any two
        ''' files match. Example: with name and size on and date off, two 10-byte a.txt files
        ''' changed on different days match.
        ''' </summary>
        Private Function KiemTraMatGhep(ByVal f1 As FileInfoEntry, ByVal f2 As FileInfoEntry) As Boolean
            If Me.sameName Then 'Same name
                If f1.Name <> f2.Name Then Return False
            End If
            If Me.sameSize Then 'Same size
                If f1.Size <> f2.Size Then Return False
            End If
            If Me.sameDate Then 'Same date
                If f1.Modified <> f2.Modified Then Return False
            End If
            Return True
        End Function
        ''' <summary>
        ''' Orders by name, then size, then modification time, skipping disabled keys. It returns 0,
        ''' the Integer default, when all enabled keys tie. For example, "a.txt" against "b.txt"
        ''' with name on gives a negative result before size is looked at.
        ''' </summary>
        Private Function CompareItem(ByVal item1 As FileGroup, ByVal item2 As FileGroup) As Integer
            Dim ratio As Integer
            If Me.sameName Then
                ratio = item1.Name.CompareTo(item2.Name)
                If ratio <> 0 Then Return ratio
            End If
            If Me.sameSize Then
                ratio = item1.Size.CompareTo(item2.Size)
                If ratio <> 0 Then Return ratio
            End If
            If Me.sameDate Then
                ratio = item1.Modified.CompareTo(item2.Modified)
                If ratio <> 0 Then Return ratio
            End If
        End Function
#End Region

#Region "Scan"
        ''' <summary>
        ''' A depth-first walk appends to one shared list, checking cancellation and folder skip
        ''' rules at each folder. Any exception, such as a denied folder, silently ends the walk of
        ''' that folder, including subfolders not yet reached.
        ''' </summary>
        Private Sub ScanFolder(ByVal dir As String, ByVal result As IList(Of FileInfoEntry))
            If Me.isCancelled Then Return
            If MyBase.ShouldSkipFolder(dir) Then Return
            Try
                'Duyệt toàn bộ tập tin
                For Each filepath As String In Directory.GetFiles(dir)
                    If MyBase.ShouldSkipFile(filepath) Then Continue For
                    result.Add(New FileInfoEntry(filepath))
                Next
                For Each directorypath As String In Directory.GetDirectories(dir)
                    Me.ScanFolder(directorypath, result)
                Next
            Catch
            End Try
        End Sub 'Full scan
        Private Sub ScanFolderByExtension(ByVal dir As String, ByVal result As IList(Of FileInfoEntry))
            If Me.isCancelled Then Return
            If MyBase.ShouldSkipFolder(dir) Then Return
            Try
                ' Same walk as ScanFolder, but the extension test comes first, so ShouldSkipFile
                ' and its attribute reads run only for candidate files.
                For Each filepath As String In Directory.GetFiles(dir)
                    If Me.IsScanExtension(filepath) Then
                        If MyBase.ShouldSkipFile(filepath) Then Continue For
                        result.Add(New FileInfoEntry(filepath))
                    End If
                Next
                For Each directorypath As String In Directory.GetDirectories(dir)
                    Me.ScanFolderByExtension(directorypath, result)
                Next
            Catch
            End Try
        End Sub 'Extension scan
#End Region

#Region "FileTyp"
        Private Function IsScanExtension(ByVal file As String) As Boolean
            ' The extension loses its dot and is lowercased to fit the list from ApplyRootItem, so
            ' "Photo.JPG" gives "jpg". Returns False when nothing matches. scanExtensions must
            ' first be set through LoadSettings or ResetSettings.
            Dim extension As String = Path.GetExtension(file).TrimStart("."c).ToLower
            For Each e As String In Me.scanExtensions
                If extension = e Then
                    Return True
                End If
            Next
        End Function
#End Region

    End Class
End Namespace
