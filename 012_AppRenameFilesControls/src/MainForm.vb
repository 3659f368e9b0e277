' Hosts the batch rename window: paths added from the command line, a file dialog or drag and drop
' become items of LV, where subitem 1 holds the current name and subitem 2 the proposed name. The
' selected name area slices each current name into curOldNames, and the selected RenameRule turns
' those slices into curNewNames. PasteNewValue then writes the results back into subitem 2. Apply
' pushes the current names onto each item's ExtraNames stack so the undo drop-down can pop them,
' and Rename commits names on disk, optionally logging each rename to a backup file that Restore
' reloads. The name arrays are matched to LV.Items by index, so every change to the items or their
' order is followed by LoadName_from_ListView before a new preview is computed.
Imports System.IO

''' <summary>
''' The main form for the application.
''' </summary>
Friend NotInheritable Class MainForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Name area chosen in CbBNameArea, cast from its index; it decides which slice of each name
    ''' LoadName_from_ListView extracts and how PasteNewValue rebuilds the full name.
    ''' </summary>
    Private curActionType As NameAreaKind
    ''' <summary>
    ''' Rules are listed in the same order as the CbBAction entries the constructor adds, so
    ''' CbBAction.SelectedIndex indexes this array directly and the saved ActionIndex depends on
    ''' this order.
    ''' </summary>
    Private allActionObjects As RenameRule() = {New ReplaceRule, New NumberingRule, New SubstringOperation, New TrimRule, New ReverseOperation, New ReplaceOperation}
    ''' <summary>
    ''' Rule selected in CbBAction; it is Nothing until the first selection change, and
    ''' ProcessAndDisplayNewName does nothing while it is Nothing.
    ''' </summary>
    Private curILanguageAction As RenameRule
    ''' <summary>
    ''' Slices of the current names (subitem 1), one per item of LV in display order; index i refers
    ''' to LV.Items(i), so the array must be rebuilt after any add, remove, sort or apply.
    ''' </summary>
    Private curOldNames As String() = {}
    ''' <summary>
    ''' Output of the current rule, kept at the same length and order as curOldNames; it is
    ''' reallocated only when the lengths differ.
    ''' </summary>
    Private curNewNames As String() = {}
    ''' <summary>
    ''' Count of Apply steps that can still be undone: SaveNewName raises it, RecoverOldColume
    ''' lowers it, and a rename, reset or backup load sets it to zero. ButRename_Click reads it to
    ''' choose which subitem holds the target name.
    ''' </summary>
    Private Ngansep As Integer
    Private LVSorter As New ColumnSorter
    ''' <summary>
    ''' Labels of the common extra columns; an entry's index is also its column's Tag, the position
    ''' of its menu item in ButColumn and its bit in the CommonColumns setting.
    ''' </summary>
    Private AOTofEF As String() = {"Thư mục", "Là thư mục", "Kích thước", "Ngày thay đổi", "Ngày tạo", "Thuộc tính", "Tựa đề", "Nghệ sĩ", "Album", "Track", "Năm", "Thể loại", "Thời lượng", "Bit rate", "Loại Camera", "Ngày chụp", "Độ phân giải", "Chú thích", "Mô tả", "Bản quyền"}
    Private NumberOfAOT As Integer = AOTofEF.Length
    ''' <summary>
    ''' One reusable ColumnHeader per AOTofEF entry; the same objects are inserted into and removed
    ''' from LV.Columns as columns are toggled.
    ''' </summary>
    Private ArrayOfColumnObject As ColumnHeader()
    ''' <summary>
    ''' Macro recorder window, created with the form; its HideRequested event unchecks ButMacro.
    ''' </summary>
    Private ClipFormShow As New MacroForm
    ''' <summary>
    ''' This dialog and the two below are created on first use and then reused.
    ''' </summary>
    Private manualRenameForm As RenameDialog
    Private CorrectRuleSettingForm As OptionsDialog
    Private ColumnSelectorDialog As ColumnSelectorForm

    Public Sub New()
        ' The array must have its slots before initExtendColumnHeader fills them.
        ReDim ArrayOfColumnObject(NumberOfAOT - 1)
        InitializeComponent()
        LV.EndUpdate()
        LV.ListViewItemSorter = LVSorter
        AddHandler ClipFormShow.HideRequested, AddressOf ClipFormShow_OnOKClick
        Me.SuspendLayout()
        ' Each rule's settings control is placed just under CbBAction in SC.Panel1 and hidden, so
        ' all controls share one spot; OnCbActionChanged shows only the selected rule's control.
        For Each LanguageAction As RenameRule In allActionObjects
            CbBAction.Items.Add(LanguageAction.GetDescription())
            If (LanguageAction.GetControl IsNot Nothing) Then
                LanguageAction.GetControl.Location = New Point(5, CbBAction.Bottom + CbBAction.Margin.Bottom + LanguageAction.GetControl.Margin.Top)
                SC.Panel1.Controls.Add(LanguageAction.GetControl)
                LanguageAction.GetControl.Visible = False
                LanguageAction.GetControl.BringToFront()
            End If
            ' Every rule reports setting edits through UpdateSetting, and OnRuleSettingChanged
            ' ignores all but the selected one.
            AddHandler LanguageAction.UpdateSetting, AddressOf Me.OnRuleSettingChanged
        Next LanguageAction
        Me.ResumeLayout()
        ' Column headers and their menu items must exist before FillColumnsOption checks menu
        ' items by index.
        initExtendColumnHeader()
        AddHandler ButColumn.DropDown.Closing, AddressOf ButColumn_DropDownClosing
        FormRegistry.RegisterStrings(AOTofEF, "RenameFiles.CommonColumnsStrings")
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        ' Restoring the combo selections fires OnNameAreaChangde and OnCbActionChanged, which pick
        ' the starting area and rule.
        FillColumnsOption()
        RenewTime()
        ' Command-line paths are loaded last, once an area and a rule are in place.
        ProceedMergeFile(Startup.GetApplication().CommandLine)
    End Sub

    ''' <summary>
    ''' Restores saved UI state. CommonColumns is a bit mask in which bit i means AOTofEF column i
    ''' was shown, so a value of 5 (binary 101) checks menu items 0 and 2. The mask is ignored while
    ''' Explorer columns are in use. Each rule then loads its own settings from the application's
    ''' settings key.
    ''' </summary>
    Private Sub FillColumnsOption()
        CbBNameArea.SelectedIndex = FileRenamerSettings.NameArea
        CbBAction.SelectedIndex = FileRenamerSettings.ActionIndex
        ButAutoCorrect.Checked = FileRenamerSettings.AutoCorrect
        ButAutoBackup.Checked = FileRenamerSettings.AutoBackup
        TSBAutoRefresh.Checked = FileRenamerSettings.AutoRefresh
        TSMIViewExplorerColumns.Checked = FileRenamerSettings.UseExplorerColumns
        If (Not FileRenamerSettings.UseExplorerColumns) AndAlso (FileRenamerSettings.CommonColumns > 0) Then
            Dim checkPos As Integer = 1
            For i As Integer = 0 To AOTofEF.Length - 1
                If ((FileRenamerSettings.CommonColumns And checkPos) <> 0) Then
                    Dim myItem As ToolStripMenuItem = CType(ButColumn.DropDownItems(i), ToolStripMenuItem)
                    myItem.Checked = True
                End If
                ' Doubling moves the test one bit per column: 1, 2, 4, 8 and so on.
                checkPos = checkPos * 2
            Next
            onClickTsmiExpandColumnHeader()
        End If
        For Each curObj As RenameRule In allActionObjects
            curObj.LoadSettings(Startup.GetApplication().Settings.Key)
        Next
    End Sub

    ''' <summary>
    ''' Adds the files and folders given on the command line.
    ''' </summary>
    Public Sub ProceedMergeFile(ByVal args As String())

        ' An empty argument list leaves LV untouched.
        If (args.Length = 0) Then
            Return
        End If

        Dim curIdx As Integer = 0

        ' A leading /A appends to the existing items. Without it, LV is cleared and the first
        ' argument is read as a switch or a path like any other.
        If (args(curIdx) <> "/A") Then
            LV.Items.Clear()
        Else
            curIdx += 1
        End If

        ' /S, after an optional /A, adds each following path and, for a directory, every file and
        ' folder below it. Example: /A /S C:\Docs keeps the current items, adds C:\Docs, then
        ' everything GetAllSubElement finds under it.
        If (args(curIdx) = "/S") Then
            For curIdx = curIdx + 1 To args.Length - 1
                Dim mStr As String = args(curIdx)
                addStringToList(mStr)
                If PathNative.PathIsDirectory(mStr) Then
                    For Each subDirName As String In GetAllSubElement(args(curIdx))
                        Dim item3 As ListViewItem = addStringToList(subDirName)
                        item3.Checked = True
                    Next
                End If
            Next
        Else
            ' Without /S, each argument becomes one item; a directory is added alone, without its
            ' contents.
            For curIdx = curIdx To args.Length - 1
                Dim spath As String = args(curIdx)
                addStringToList(spath)
            Next
        End If
        LoadName_from_ListView()
        AutoProcessNewName()
    End Sub

    ''' <summary>
    ''' Depth-first walk: the files of csDir come first, then each subdirectory followed at once by
    ''' its own contents. An exception ends only the call it occurs in, which returns what it has
    ''' collected so far, and the caller carries on with the remaining siblings.
    ''' </summary>
    Private Shared Function GetAllSubElement(ByVal csDir As String) As List(Of String)
        Dim output As New List(Of String)
        Try
            For Each miniFName As String In Directory.GetFiles(csDir)
                output.Add(miniFName)
            Next
            For Each subDir As String In Directory.GetDirectories(csDir)
                output.Add(subDir)
                output.AddRange(GetAllSubElement(subDir))
            Next
        Catch
        End Try

        Return output
    End Function

    ''' <summary>
    ''' Persists UI state on close. The column mask is rebuilt from zero: each checked menu item i
    ''' adds 2^i, so checked items 1 and 3 give 2 + 8 = 10, the value FillColumnsOption decodes.
    ''' Rule settings are stored before FileRenamerSettings.SaveSettings is called.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(ByVal e As System.Windows.Forms.FormClosedEventArgs)
        ' Auto save Settings
        FileRenamerSettings.NameArea = CbBNameArea.SelectedIndex
        FileRenamerSettings.ActionIndex = CbBAction.SelectedIndex
        FileRenamerSettings.AutoCorrect = ButAutoCorrect.Checked
        FileRenamerSettings.AutoBackup = ButAutoBackup.Checked
        FileRenamerSettings.AutoRefresh = TSBAutoRefresh.Checked
        FileRenamerSettings.CommonColumns = 0
        For i As Integer = 0 To AOTofEF.Length - 1
            Dim myItem As ToolStripMenuItem = CType(ButColumn.DropDownItems(i), ToolStripMenuItem)
            If (myItem.Checked) Then
                FileRenamerSettings.CommonColumns = CInt(FileRenamerSettings.CommonColumns + Math.Pow(2, i))
            End If
        Next

        For Each curObj As RenameRule In allActionObjects
            curObj.SaveSettings(Startup.GetApplication().Settings.Key)
        Next

        FileRenamerSettings.SaveSettings()

        MyBase.OnFormClosed(e)
    End Sub

    ''' <summary>
    ''' A new area changes how names are sliced, so curOldNames is rebuilt before previewing. The
    ''' Nothing check skips the preview during start-up, before any rule is selected.
    ''' </summary>
    Private Sub OnNameAreaChangde(ByVal sender As Object, ByVal e As EventArgs) Handles CbBNameArea.SelectedIndexChanged
        curActionType = CType(CbBNameArea.SelectedIndex, NameAreaKind)
        LoadName_from_ListView()
        If Not curILanguageAction Is Nothing Then
            AutoProcessNewName()
        End If
    End Sub

    ''' <summary>
    ''' Hides the previous rule's control and shows the new one's; rules without a control have
    ''' nothing to show. The new rule previews at once if auto refresh is on.
    ''' </summary>
    Private Sub OnCbActionChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CbBAction.SelectedIndexChanged
        If (Not curILanguageAction Is Nothing) AndAlso (Not curILanguageAction.GetControl Is Nothing) Then
            curILanguageAction.GetControl.Hide()
        End If
        curILanguageAction = allActionObjects(CbBAction.SelectedIndex)
        If curILanguageAction.GetControl Is Nothing = False Then
            curILanguageAction.GetControl.Show()
        End If

        AutoProcessNewName()
    End Sub

    Private Sub ButAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIAdd.Click, ButAdd.Click
        ' The filter text serves as both description and pattern, so typing *.jpg yields the
        ' filter *.jpg|*.jpg.
        OpenFileDialog.Filter = TBfilter.Text & "|" & TBfilter.Text
        OpenFileDialog.Multiselect = True
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            For Each stringName As String In (OpenFileDialog.FileNames)
                addStringToList(stringName)
            Next
            LoadName_from_ListView()
            AutoProcessNewName()
        End If
    End Sub

    ''' <summary>
    ''' Renames every checked item on disk. The target comes from subitem 2 (the preview) while no
    ''' step has been applied, and from subitem 1 once Apply has copied the preview there.
    ''' </summary>
    Private Sub ButRename_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButRename.Click
        Dim localO As String

        ' With auto backup, each successful rename is written as ParentFolder|old name|new name to
        ' the path in TBbkup, creating its folder first; LoadBackUpFile reads this layout back.
        If ButAutoBackup.Checked Then
            Dim patb As String = TBbkup.Text
            Dim parStringDirectory As String = IO.Path.GetDirectoryName(patb)

            If (PathNative.PathIsDirectory(parStringDirectory) = False) Then
                Directory.CreateDirectory(IO.Path.GetDirectoryName(patb))
            End If

            ' File.CreateText overwrites any existing file at that path.
            Dim sw As StreamWriter = File.CreateText(patb)

            For Each Litem As ListViewItem In LV.CheckedItems
                Dim mMyobject As ShellItemInfo = CType(Litem.Tag, ShellItemInfo)
                If (Ngansep = 0) Then
                    localO = Litem.SubItems(2).Text
                Else : localO = Litem.SubItems(1).Text
                End If
                ' A failed rename turns the item DodgerBlue, writes no log line and leaves its
                ' names and path unchanged; the loop goes on with the next item.
                Try
                    BackupRenameFile(mMyobject.ParentFolder, Litem.Text, localO, mMyobject.IsDirectory)
                    sw.WriteLine(mMyobject.ParentFolder & "|" & Litem.Text & "|" & localO)
                    ' After success, both the item text and subitem 1 hold the new name, and
                    ' FullPath follows the renamed item.
                    Litem.Text = localO
                    Litem.SubItems(1).Text = localO
                    mMyobject.FullPath = mMyobject.ParentFolder & "\" & localO
                Catch
                    Litem.BackColor = Color.DodgerBlue
                End Try
            Next

            sw.Close()
        Else
            ' Same steps as the backup branch, without logging.
            For Each Litem As ListViewItem In LV.CheckedItems
                Dim mMyobject As ShellItemInfo = CType(Litem.Tag, ShellItemInfo)
                If (Ngansep = 0) Then
                    localO = Litem.SubItems(2).Text
                Else : localO = Litem.SubItems(1).Text
                End If
                Try
                    BackupRenameFile(mMyobject.ParentFolder, Litem.Text, localO, mMyobject.IsDirectory)
                    Litem.Text = localO
                    Litem.SubItems(1).Text = localO
                    mMyobject.FullPath = mMyobject.ParentFolder & "\" & localO
                Catch
                    Litem.BackColor = Color.DodgerBlue
                End Try
            Next
        End If

        ' A fresh time stamp keeps the next backup from overwriting this one. Resetting the undo
        ' counter to zero makes the next rename read subitem 2 again.
        RenewTime()
        ClearCanUndoSystemInfo()
        LoadName_from_ListView()
    End Sub

    ''' <summary>
    ''' Builds the default backup path in AppDataPaths.DataFolder from the current time to the
    ''' second, using hyphens because colons are not allowed in Windows file names. The name ends in
    ''' .RFbak.txt, the pattern ButRestore_Click filters on.
    ''' </summary>
    Private Sub RenewTime()
        Dim NgayHienTai As String = DateTime.Now.ToString("yy-MM-dd , HH-mm-ss")
        TBbkup.Text = String.Format("{0}\{1}.RFbak.txt", AppDataPaths.DataFolder, NgayHienTai)
    End Sub

    Private Sub ButCheck_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButCheck.Click
        CheckConflicts()
    End Sub

    ''' <summary>
    ''' Drops all preview and applied changes. Each item's undo stack is emptied, and both name
    ''' subitems return to the item text, which is the name on disk as of the last add or rename.
    ''' </summary>
    Private Sub ButReset_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButReset.Click
        For Each ElmetItem As ListViewItem In LV.Items
            With CType(ElmetItem.Tag, ShellItemInfo)
                .ExtraNames.Clear()
                ElmetItem.SubItems(1).Text = ElmetItem.Text
                ElmetItem.SubItems(2).Text = ElmetItem.Text
            End With
        Next
        ClearCanUndoSystemInfo()
        LoadName_from_ListView()
    End Sub

    Private Sub ButRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButRefresh.Click
        ProcessAndDisplayNewName()
    End Sub

    ''' <summary>
    ''' Commits the preview as the new current names. While macro recording is on, it also records
    ''' the area, the rule's name and its serialized settings so ApplyMacroItem can replay the step.
    ''' </summary>
    Private Sub ButApply_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButApply.Click
        SaveNewName()
        If ButMacro.Checked Then
            ClipFormShow.AddRecordedItem(New NameSpec(curActionType, curILanguageAction.GetName(), curILanguageAction.SerializeSettings()))
        End If
    End Sub

    ''' <summary>
    ''' Lets the user edit the proposed names of the selected items by hand. The dialog gets the
    ''' subitem 2 values, and the results are auto-corrected against subitem 1. They are written
    ''' back by position, so the dialog must return one name per selected item in the same order.
    ''' </summary>
    Private Sub TSMIManually_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMIManually.Click
        If LV.SelectedItems.Count = 0 Then
            Return
        End If
        If manualRenameForm Is Nothing Then
            manualRenameForm = New RenameDialog
        End If
        If manualRenameForm.ShowNames(ListViewHelper.GetColumnValues(LV, ListViewScope.Selected, 2)) = DialogResult.OK Then
            Dim newNames As String() = manualRenameForm.GetNewNames()
            AutoCorrectNewName(newNames, ListViewHelper.GetColumnValues(LV, ListViewScope.Selected, 1))
            For i As Integer = 0 To newNames.Length - 1
                LV.SelectedItems(i).SubItems(2).Text = newNames(i)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Rules raise UpdateSetting even while hidden; only changes to the selected rule trigger a new
    ''' preview.
    ''' </summary>
    Private Sub OnRuleSettingChanged(ByVal sender As Object, ByVal e As EventArgs)
        If sender Is curILanguageAction Then
            AutoProcessNewName()
        End If
    End Sub

    ''' <summary>
    ''' Applies a recorded macro step.
    ''' </summary>
    Public Sub ApplyMacroItem(ByVal item As NameSpec)
        ' The rule is found by a case-insensitive name match, and an unknown name throws before
        ' any state changes.
        Dim actionIdx As Integer = -1
        Dim i As Integer
        Dim oldAutoRefresh As Boolean
        For i = 0 To allActionObjects.Length - 1
            If String.Compare(allActionObjects(i).GetName(), item.GetBaseName(), True) = 0 Then
                actionIdx = i
                Exit For
            End If
        Next
        If actionIdx < 0 Then
            Throw New Exception("Action doesn't exist")
        End If
        ' Setting both combos fires their handlers, which switch area and rule and rebuild
        ' curOldNames.
        CbBNameArea.SelectedIndex = CInt(item.GetArea())
        CbBAction.SelectedIndex = actionIdx
        oldAutoRefresh = TSBAutoRefresh.Checked
        ' Auto refresh is off while ApplySetting runs, so its UpdateSetting events do not each
        ' trigger a preview. One explicit preview follows, SaveNewName commits it as an undoable
        ' step, and the user's auto refresh choice is restored.
        TSBAutoRefresh.Checked = False
        curILanguageAction.ApplySetting(item.GetSuffix())
        ProcessAndDisplayNewName()
        SaveNewName()
        TSBAutoRefresh.Checked = oldAutoRefresh
    End Sub

    ' Select a backup file to restore from.
    Private Sub ButRestore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButRestore.Click
        OpenFileDialog.Filter = "RenameFiles backup (*.RFbak.txt)|*.RFbak.txt"
        OpenFileDialog.Multiselect = False
        If OpenFileDialog.ShowDialog() = DialogResult.OK Then
            LoadBackUpFile(OpenFileDialog.FileName)
        End If
    End Sub

    'Clear everything.
    Private Sub ClearAll()
        ' Also sets Ngansep to zero, so a rename right after a backup load reads subitem 2.
        LV.Items.Clear()
        ClearCanUndoSystemInfo()
    End Sub

    ''' <summary>
    ''' Extracts the item names according to the selected name area.
    ''' </summary>
    Private Sub LoadName_from_ListView()
        ' When LV is empty, ReDim to -1 gives a zero-length array.
        ReDim curOldNames(LV.Items.Count - 1)
        ' Each area takes a different slice of subitem 1, and PasteNewValue reassembles it the
        ' same way. For report.txt: FileName gives report.txt, Extension gives report, FullName
        ' gives .txt, and Folder gives txt.
        Select Case curActionType

            Case NameAreaKind.FileName
                For i As Integer = 0 To curOldNames.Length - 1
                    curOldNames(i) = Path.GetFileName(LV.Items(i).SubItems(1).Text)
                Next
            Case NameAreaKind.Extension
                For i As Integer = 0 To curOldNames.Length - 1
                    curOldNames(i) = Path.GetFileNameWithoutExtension(LV.Items(i).SubItems(1).Text)
                Next
            Case NameAreaKind.FullName
                For i As Integer = 0 To curOldNames.Length - 1
                    curOldNames(i) = Path.GetExtension(LV.Items(i).SubItems(1).Text)
                Next
            Case NameAreaKind.Folder
                For i As Integer = 0 To curOldNames.Length - 1
                    Dim mystr As String = Path.GetExtension(LV.Items(i).SubItems(1).Text)
                    ' A name without an extension gives an empty string; otherwise the leading dot
                    ' is dropped.
                    curOldNames(i) = If(mystr.Length = 0, mystr, mystr.Substring(1))
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Loads the saved backup file.
    ''' </summary>
    '''<param name="PPath">The absolute path and backup file name.</param>
    Private Sub LoadBackUpFile(ByVal PPath As String)
        ClearAll()
        Using SR As StreamReader = New StreamReader(PPath)

            Do While (Not SR.EndOfStream)

                Dim gTxtread As String = SR.ReadLine()

                ' Each line has the layout ButRename_Click writes: ParentFolder|old name|new name.
                ' A line with fewer than three fields raises an index error.
                Dim CovUser As String() = gTxtread.Split("|"c)

                Dim spath1 As String = CovUser(0)
                Dim spath2 As String = CovUser(2)
                Dim stname1 As String = CovUser(1)
                Dim objName As String = spath1 & "\" & spath2

                ' The item text is the new name, which is the name on disk after that rename,
                ' while subitems 1 and 2 hold the old name, so Rename turns each item back.
                ' Example: C:\A|x.txt|y.txt shows y.txt with target x.txt.
                Dim Litem As ListViewItem = LV.Items.Add(spath2)
                Litem.SubItems.Add(stname1)
                Litem.SubItems.Add(stname1)

                Dim itemInfo As New ShellItemInfo(objName)
                itemInfo.ParentFolder = spath1
                Litem.Tag = itemInfo
                If itemInfo.IsDirectory Then
                    Litem.ForeColor = Color.Blue
                End If

                ' Only entries still present on disk are checked. Missing ones turn red and stay
                ' unchecked, so Rename skips them.
                If File.Exists(objName) OrElse Directory.Exists(objName) Then
                    Litem.Checked = True
                Else : Litem.ForeColor = Color.Red
                End If

            Loop
            SR.Close()
        End Using
        LoadName_from_ListView()
        UpdateNewColumnInfoToAllItems()
    End Sub

    ''' <summary>
    ''' Previews only while auto refresh is on; ButRefresh_Click calls ProcessAndDisplayNewName
    ''' directly.
    ''' </summary>
    Private Sub AutoProcessNewName()
        If TSBAutoRefresh.Checked Then
            ProcessAndDisplayNewName()
        End If
    End Sub

    ''' <summary>
    ''' Process and display new names.
    ''' </summary>
    Private Sub ProcessAndDisplayNewName()
        If Not curILanguageAction Is Nothing Then
            If (curOldNames.Length = 0) Then
                Return
            End If

            ' Reallocated only when the count changes; every entry is overwritten below either
            ' way.
            If curNewNames.Length <> curOldNames.Length Then
                ReDim curNewNames(curOldNames.Length - 1)
            End If

            ' Prepare and Finish bracket one pass over all names, so a rule can set up and release
            ' state for the whole pass.
            curILanguageAction.Prepare()
            Dim maxIndex As Integer = curOldNames.Length - 1
            Dim processor As RenameEntry
            Dim curIdx As Integer

            ' A multi-file rule receives a RenameEntry carrying the item's ShellItemInfo and its
            ' index along with the text; the one entry object is overwritten for each item. Other
            ' rules see only the text.
            If curILanguageAction.Is_Muti_File_Action Then
                processor = New RenameEntry()
                For curIdx = 0 To maxIndex
                    processor.Source = CType(LV.Items(curIdx).Tag, ShellItemInfo)
                    processor.Text = curOldNames(curIdx)
                    processor.Index = curIdx
                    curNewNames(curIdx) = curILanguageAction.Transform(processor)
                Next
            Else
                For curIdx = 0 To maxIndex
                    curNewNames(curIdx) = curILanguageAction.Transform(curOldNames(curIdx))
                Next
            End If

            curILanguageAction.Finish()
            ' Correction runs before display, so the preview already shows the corrected names.
            AutoCorrectNewName(curNewNames, curOldNames)
            PasteNewValue()
        End If
    End Sub

    ''' <summary>
    ''' Automatic correction when the new name is empty or invalid.
    ''' </summary>
    Private Sub AutoCorrectNewName(ByVal newNames As String(), ByVal oldNames As String())
        ' Works in place on newNames; with both sub-options off nothing changes. An empty new name
        ' reverts to the old one only when AutoRevert is on and the area is FileName or Extension;
        ' in the other two areas it stays empty. Non-empty names go through ReplaceInvalidChars
        ' when AutoReplace is on. The loop runs over oldNames' length, so newNames must be at
        ' least as long.
        If FileRenamerSettings.AutoCorrect Then
            If (Not FileRenamerSettings.AutoRevert) AndAlso (Not FileRenamerSettings.AutoReplace) Then
                Exit Sub
            End If
            Dim range As Integer = oldNames.Length - 1
            Dim i As Integer = 0
            Dim maxi As Integer = range
            Do While (i <= maxi)
                If (newNames(i).Length = 0) Then
                    If FileRenamerSettings.AutoRevert Then
                        If (curActionType = NameAreaKind.FileName OrElse curActionType = NameAreaKind.Extension) Then
                            newNames(i) = oldNames(i)
                        End If
                    End If
                ElseIf FileRenamerSettings.AutoReplace Then
                    FileRenamerSettings.ReplaceInvalidChars(newNames(i))
                End If
                i = i + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds subitem 2 from the new slice plus the parts of subitem 1 outside the area, using
    ''' one curNewNames entry per item. For report.txt and a new value X: FileName gives X,
    ''' Extension gives X.txt, FullName gives reportX, and Folder gives report.X.
    ''' </summary>
    Private Sub PasteNewValue()
        Dim maxi As Integer = LV.Items.Count - 1

        Select Case curActionType

            Case NameAreaKind.FileName
                Dim i As Integer = 0
                Dim maxi2 As Integer = maxi
                Do While (i <= maxi2)
                    LV.Items(i).SubItems(2).Text = curNewNames(i)
                    i = i + 1
                Loop
            Case NameAreaKind.Extension
                Dim i As Integer = 0
                Dim maxi2 As Integer = maxi
                Do While (i <= maxi2)
                    LV.Items(i).SubItems(2).Text = (curNewNames(i) & Path.GetExtension(LV.Items(i).SubItems(1).Text))
                    i = i + 1
                Loop
            Case NameAreaKind.FullName
                Dim i As Integer = 0
                Dim maxi2 As Integer = maxi
                Do While (i <= maxi2)
                    LV.Items(i).SubItems(2).Text = (Path.GetFileNameWithoutExtension(LV.Items(i).SubItems(1).Text) & curNewNames(i))
                    i = i + 1
                Loop
            Case NameAreaKind.Folder
                Dim i As Integer = 0
                Dim maxi2 As Integer = maxi
                Do While (i <= maxi2)
                    LV.Items(i).SubItems(2).Text = (Path.GetFileNameWithoutExtension(LV.Items(i).SubItems(1).Text) & "." & curNewNames(i))
                    i = i + 1
                Loop
        End Select

    End Sub

    ''' <summary>
    ''' Tick all items, then untick and mark those whose names collide.
    ''' </summary>
    Private Sub CheckConflicts()
        Dim allItem As ListViewItem
        ' Every item starts checked with the default background, which clears marks left by an
        ' earlier check.
        For Each allItem In LV.Items
            allItem.Checked = True
            allItem.BackColor = SystemColors.Window
        Next

        ' Take the 2 column into array.
        Dim allObject As String() = ListViewHelper.GetColumnValues(LV, ListViewScope.All, 1)
        ' Check for duplicate column 2 items.
        Dim lastIdx As Integer = allObject.Length - 1
        ' Each still-checked item is compared case-insensitively with every later item, and all
        ' matches plus the item itself are unchecked and turned red. An item already unchecked as
        ' a duplicate is not used as a starting point again. Example: a.txt, B.txt, A.TXT leaves
        ' only B.txt checked.
        For i As Integer = 0 To lastIdx
            If LV.Items(i).Checked Then
                Dim CurString As String = allObject(i)
                Dim newElement As Boolean = False
                For j As Integer = i + 1 To lastIdx
                    If (String.Compare(allObject(j), CurString, StringComparison.CurrentCultureIgnoreCase) = 0) Then
                        LV.Items(j).Checked = False
                        LV.Items(j).BackColor = Color.Red
                        newElement = True
                    End If
                Next
                If (newElement) Then
                    LV.Items(i).Checked = False
                    LV.Items(i).BackColor = Color.Red
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Apply the new name to the item concerned.
    ''' </summary>
    Private Sub SaveNewName()
        ' Pushes each item's current name onto its ExtraNames stack and promotes the preview to
        ' current, so every item gains exactly one stack entry per Apply.
        For Each dtmyo As ListViewItem In LV.Items
            Dim myMyobject As ShellItemInfo = CType(dtmyo.Tag, ShellItemInfo)
            myMyobject.ExtraNames.Add(dtmyo.SubItems(1).Text)
            dtmyo.SubItems(1).Text = dtmyo.SubItems(2).Text
        Next
        LoadName_from_ListView()
        ' New menu entries go on top, so the undo menu reads newest first and entry k undoes k + 1
        ' steps.
        Ngansep += 1
        ButUndo.Enabled = Ngansep > 0

        Dim MiUdl As New ToolStripMenuItem(String.Concat(CbBAction.Text, " - ", CbBNameArea.Items(CInt(curActionType)).ToString))
        ButUndo.DropDownItems.Insert(0, MiUdl)
        AddHandler MiUdl.MouseEnter, AddressOf MiUdl_Enter
        AddHandler MiUdl.Click, AddressOf MiUdl_Click
    End Sub

    ''' <summary>
    ''' Clears the marks MiUdl_Enter set while hovering.
    ''' </summary>
    Private Sub ButUndo_DropDownClosed(ByVal sender As Object, ByVal e As EventArgs) Handles ButUndo.DropDownClosed
        Dim item4 As ToolStripMenuItem
        For Each item4 In ButUndo.DropDownItems
            item4.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' Checks every entry from the newest down to the hovered one and unchecks the rest, showing
    ''' which steps a click would undo.
    ''' </summary>
    Private Sub MiUdl_Enter(ByVal sender As Object, ByVal e As EventArgs)
        Dim curIdx As Integer
        Dim myItem As ToolStripMenuItem
        Dim lastIdx As Integer = ButUndo.DropDownItems.Count - 1
        For curIdx = 0 To lastIdx
            myItem = CType(ButUndo.DropDownItems.Item(curIdx), ToolStripMenuItem)
            myItem.Checked = True
            If (myItem Is sender) Then
                Exit For
            End If
        Next

        For curIdx = curIdx + 1 To lastIdx
            myItem = CType(ButUndo.DropDownItems.Item(curIdx), ToolStripMenuItem)
            myItem.Checked = False
        Next
    End Sub

    ''' <summary>
    ''' The clicked entry's position in the newest-first menu gives the step count. After three
    ''' applies the menu reads step 3, step 2, step 1; clicking step 2 stops at index 1 and undoes 2
    ''' steps.
    ''' </summary>
    Private Sub MiUdl_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim curIdx As Integer
        Dim myItem As ToolStripMenuItem
        Dim lastIdx As Integer = ButUndo.DropDownItems.Count - 1
        For curIdx = 0 To lastIdx
            myItem = CType(ButUndo.DropDownItems.Item(curIdx), ToolStripMenuItem)
            myItem.Checked = True
            If (myItem Is sender) Then
                Exit For
            End If
        Next

        RecoverOldColume(curIdx + 1)
    End Sub

    Private Sub ButUndo_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles ButUndo.ButtonClick
        RecoverOldColume(1)
    End Sub

    ''' <summary>
    ''' Undoes Sol steps. Each step pops the top of every item's ExtraNames into subitem 1, lowers
    ''' Ngansep and removes the newest menu entry. Items with an empty stack keep their name. Sol
    ''' must not exceed the number of menu entries, or RemoveAt(0) fails.
    ''' </summary>
    Private Sub RecoverOldColume(ByVal Sol As Integer)
        Dim i As Integer = 1

        Do While (i <= Sol)
            Dim allitem As ListViewItem
            For Each allitem In LV.Items
                Dim myMyobject As ShellItemInfo = CType(allitem.Tag, ShellItemInfo)
                Dim j As Integer = myMyobject.ExtraNames.Count - 1

                If (j >= 0) Then
                    allitem.SubItems(1).Text = myMyobject.ExtraNames(j)
                    myMyobject.ExtraNames.RemoveAt(j)
                End If
            Next
            Ngansep -= 1
            ButUndo.Enabled = Ngansep > 0
            ButUndo.DropDownItems.RemoveAt(0)
            i += 1
        Loop

        LoadName_from_ListView()
    End Sub

    ''' <summary>
    ''' Resets the counter and the menu but leaves each item's ExtraNames as they are.
    ''' </summary>
    Private Sub ClearCanUndoSystemInfo()
        Ngansep = 0
        ButUndo.DropDownItems.Clear()
        ButUndo.Enabled = False
    End Sub

    ''' <summary>
    ''' Renames folder\tentruoc to tensau. Identical names do nothing. Names differing only in
    ''' letter case pass through an intermediate name with .RTtemp appended: photo.jpg becomes
    ''' photo.jpg.RTtemp, then Photo.JPG, because a case-insensitive file system treats the two
    ''' spellings as one name. Any other change is one direct rename, and exceptions reach
    ''' ButRename_Click.
    ''' </summary>
    Private Sub BackupRenameFile(ByVal folder As String, ByVal tentruoc As String, ByVal tensau As String, ByVal bisForder As Boolean)
        Dim spath1 As String = folder & "\" & tentruoc
        If String.Compare(tentruoc, tensau, StringComparison.CurrentCultureIgnoreCase) = 0 Then
            If String.Compare(tentruoc, tensau) = 0 Then
                Exit Sub
            End If
            If bisForder Then
                FileOps.RenameFolder(spath1, tentruoc & ".RTtemp")
                FileOps.RenameFolder(spath1 & ".RTtemp", tensau)
            Else
                FileOps.RenameFile(spath1, tentruoc & ".RTtemp")
                FileOps.RenameFile(spath1 & ".RTtemp", tensau)
            End If
        Else
            If bisForder Then
                FileOps.RenameFolder(spath1, tensau)
            Else
                FileOps.RenameFile(spath1, tensau)
            End If
        End If
    End Sub

    Private Sub ButMacro_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ButMacro.CheckedChanged
        ClipFormShow.Visible = ButMacro.Checked
    End Sub

    ''' <summary>
    ''' Unchecking ButMacro in turn hides the recorder through ButMacro_CheckedChanged.
    ''' </summary>
    Private Sub ClipFormShow_OnOKClick(ByVal sender As Object, ByVal e As EventArgs)
        ButMacro.Checked = False
    End Sub

    Private Sub TSBAutoCorrectOption_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSBAutoCorrectOption.Click
        If CorrectRuleSettingForm Is Nothing Then
            CorrectRuleSettingForm = New OptionsDialog
        End If
        ' The dialog instance is reused, so its texts are reloaded before each showing.
        CorrectRuleSettingForm.ReLoadChangedLanguageDependentResource()
        CorrectRuleSettingForm.ShowDialog()
        ' With both correction options off, auto-correct would change nothing, so its button is
        ' unchecked; that also stores AutoCorrect as False through ButAutoCorrect_CheckChanged.
        If (Not FileRenamerSettings.AutoRevert) AndAlso (Not FileRenamerSettings.AutoReplace) Then
            ButAutoCorrect.Checked = False
        End If
        AutoProcessNewName()
    End Sub

    Private Sub ButAutoCorrect_CheckChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ButAutoCorrect.CheckedChanged
        ' The setting follows the button at once because AutoCorrectNewName reads the setting, not
        ' the button.
        FileRenamerSettings.AutoCorrect = ButAutoCorrect.Checked
        AutoProcessNewName()
    End Sub

    Private Sub Butbkupsl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Butbkupsl.Click
        Dim dataFolder As String = AppDataPaths.DataFolder
        If PathNative.PathIsDirectory(dataFolder) Then
            SaveFileDialog.InitialDirectory = AppDataPaths.DataFolder
        End If

        If SaveFileDialog.ShowDialog() = DialogResult.OK Then
            TBbkup.Text = SaveFileDialog.FileName
        End If
    End Sub

    Private Sub ProcessPreventDropPicture(ByVal sender As Object, ByVal e As DragEventArgs) Handles LV.DragEnter
        ' Only file drops are accepted, and they are shown as a copy.
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            e.Effect = DragDropEffects.Copy
        Else : e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Each dropped path becomes one item; dropped folders are added without their contents.
    ''' </summary>
    Private Sub ProcessPictureSecure(ByVal sender As Object, ByVal e As DragEventArgs) Handles LV.DragDrop
        Dim dtstr As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
        For Each nchuoi As String In dtstr
            addStringToList(nchuoi)
        Next

        LoadName_from_ListView()
        AutoProcessNewName()
    End Sub

    ''' <summary>
    ''' Sorts by the clicked column. A common column picks the comparison from its Tag, the AOTofEF
    ''' index: 1 compares as Boolean, 2 and 9 as numbers, 3 and 4 as dates, and the listed others as
    ''' text. Tags matching no case (10, 14 and 16 to 19) keep the previously set type, and Explorer
    ''' columns always sort as text.
    ''' </summary>
    Private Sub LV_ColumnClick(ByVal sender As Object, ByVal e As ColumnClickEventArgs) Handles LV.ColumnClick
        LVSorter.SetColumn(e.Column)
        If FileRenamerSettings.UseExplorerColumns Then
            LVSorter.ValueType = ColumnSorter.ColumnKind.Text
        Else
            Select Case CInt(LV.Columns.Item(e.Column).Tag)
                Case -1, 0, 5, 6, 7, 8, 11, 12, 13, 15
                    LVSorter.ValueType = ColumnSorter.ColumnKind.Text
                Case 1
                    LVSorter.ValueType = ColumnSorter.ColumnKind.Boolean
                Case 2, 9
                    LVSorter.ValueType = ColumnSorter.ColumnKind.Number
                Case 3, 4
                    LVSorter.ValueType = ColumnSorter.ColumnKind.DateTime
                Case Else
            End Select
        End If

        ' Sorting changes item order, so the name arrays are rebuilt to stay aligned.
        LV.Sort()
        LoadName_from_ListView()
        AutoProcessNewName()
    End Sub

    Private Sub MIsla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIsla.Click
        ListViewHelper.SelectItems(LV, ListViewHelper.SelectAction.SelectAll)
    End Sub

    Private Sub MIdsla_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIdsla.Click
        ListViewHelper.SelectItems(LV, ListViewHelper.SelectAction.DeselectAll)
    End Sub

    Private Sub MIbrowse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIbrowse.Click
        ' Acts only with exactly one selected item, whose full path is passed to the shell to be
        ' selected in its folder.
        If LV.SelectedItems.Count = 1 Then
            Dim csdMyobject As ShellItemInfo = CType(LV.SelectedItems(0).Tag, ShellItemInfo)
            Dim sarraystring As String() = New String(0) {csdMyobject.FullPath}
            ShellOperations.SelectItemsInFolder(sarraystring)
        End If
    End Sub

    ''' <summary>
    ''' Each removed item's ShellItemInfo is disposed, and the names are rebuilt afterwards because
    ''' the indexes shift.
    ''' </summary>
    Private Sub MIDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MIDel.Click
        If LV.SelectedItems.Count = 0 Then
            Return
        End If
        For Each Litem As ListViewItem In LV.SelectedItems
            Dim mMyobject As ShellItemInfo = CType(Litem.Tag, ShellItemInfo)
            mMyobject.Dispose()
            Litem.Remove()
        Next
        LoadName_from_ListView()
        AutoProcessNewName()
    End Sub

    Private Sub LV_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles LV.PreviewKeyDown
        ' Same removal as MIDel_Click, started with the Delete key.
        If e.KeyCode = Keys.Delete AndAlso (LV.SelectedItems.Count > 0) Then
            For Each Litem As ListViewItem In LV.SelectedItems
                Dim myMyobject As ShellItemInfo = CType(Litem.Tag, ShellItemInfo)
                myMyobject.Dispose()
                Litem.Remove()
            Next
            LoadName_from_ListView()
            AutoProcessNewName()
        End If
    End Sub

    Private Sub TSMISelectExplorerColumns_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TSMISelectExplorerColumns.Click
        If ColumnSelectorDialog Is Nothing Then
            ColumnSelectorDialog = New ColumnSelectorForm
        End If
        ' The reused dialog is refreshed from settings each time, and the new choices are applied
        ' only while Explorer columns are in use.
        ColumnSelectorDialog.CheckItemsFromSettings()
        If ColumnSelectorDialog.ShowDialog() = DialogResult.OK AndAlso FileRenamerSettings.UseExplorerColumns Then
            onClickTsmiExpandColumnHeader()
            UpdateNewColumnInfoToAllItems()
        End If
    End Sub

    ''' <summary>
    ''' Switching column mode rebuilds the extra headers and refills every item's cells.
    ''' </summary>
    Private Sub TSMIViewExplorerColumns_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TSMIViewExplorerColumns.CheckedChanged
        FileRenamerSettings.UseExplorerColumns = TSMIViewExplorerColumns.Checked
        onClickTsmiExpandColumnHeader()
        UpdateNewColumnInfoToAllItems()
    End Sub

    Private Sub initExtendColumnHeader()
        ' INITALIZE extended Columns.
        For i As Integer = 0 To NumberOfAOT - 1
            ArrayOfColumnObject(i) = New ColumnHeader
            With ArrayOfColumnObject(i)
                .Text = AOTofEF(i)
                .Tag = i
            End With
            ' Inserting at i puts these entries ahead of any items already in the drop-down, so
            ' DropDownItems(i) and ArrayOfColumnObject(i) describe the same column.
            ButColumn.DropDownItems.Insert(i, New ToolStripMenuItem(AOTofEF(i)) With {.Tag = i, .CheckOnClick = True})
        Next
    End Sub

    ''' <summary>
    ''' Checks menu items from the CommonColumns mask as FillColumnsOption does, but without the
    ''' Explorer-mode condition and without rebuilding columns.
    ''' </summary>
    Private Sub loadExtendColumnHeader()
        Dim selectedColumnPostion As Integer = FileRenamerSettings.CommonColumns
        If selectedColumnPostion > 0 Then
            Dim checkPos As Integer = 1
            For i As Integer = 0 To NumberOfAOT - 1
                If ((selectedColumnPostion And checkPos) <> 0) Then
                    Dim myItem As ToolStripMenuItem = CType(ButColumn.DropDownItems(i), ToolStripMenuItem)
                    myItem.Checked = True
                End If
                checkPos = checkPos * 2
            Next
        End If
        TSMIViewExplorerColumns.Checked = FileRenamerSettings.UseExplorerColumns
    End Sub

    ''' <summary>
    ''' Keeps the drop-down open when an item is clicked, so several columns can be toggled in one
    ''' visit.
    ''' </summary>
    Private Sub ButColumn_DropDownClosing(ByVal sender As Object, ByVal e As ToolStripDropDownClosingEventArgs)
        If (e.CloseReason = ToolStripDropDownCloseReason.ItemClicked) Then
            e.Cancel = True
        End If
    End Sub

    Private Sub ButColumn_MenuItemCLick(ByVal sender As Object, ByVal e As ToolStripItemClickedEventArgs) Handles ButColumn.DropDownItemClicked
        ' Only the first NumberOfAOT entries are column toggles, and their Tag gives the column
        ' index.
        If ButColumn.DropDownItems.IndexOf(e.ClickedItem) < NumberOfAOT Then
            OnMenuItemCLick(DirectCast(e.ClickedItem.Tag, Integer))
        End If
    End Sub

    ''' <summary>
    ''' Toggles one common column. Subitem positions match column positions, so each item gains or
    ''' loses a cell at the same place as the header.
    ''' </summary>
    Private Sub OnMenuItemCLick(ByVal idxSelectedColumn As Integer)
        Dim clickObject As ColumnHeader = ArrayOfColumnObject(idxSelectedColumn)
        Dim ColumnPosition As Integer = CalcuColumnPostion(idxSelectedColumn)
        If LV.Columns.Contains(clickObject) Then
            LV.Columns.Remove(clickObject)
            For Each Listelement As ListViewItem In LV.Items
                ' For a shown column, CalcuColumnPostion returns the place after it, because its
                ' own Tag is not greater, so one less is its own place. With tags 0, 3, 5 at
                ' positions 3, 4, 5, removing tag 3 gives 5 - 1 = 4.
                Listelement.SubItems.RemoveAt(ColumnPosition - 1)
            Next
        Else
            LV.Columns.Insert(ColumnPosition, clickObject)
            For Each Listelement As ListViewItem In LV.Items
                ExpandItem(Listelement, ColumnPosition)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Extra columns start at position 3, after the three name columns, and are kept in Tag order.
    ''' A new column goes before the first one with a larger Tag, or at the end. With tags 0 and 5
    ''' at positions 3 and 4, inserting tag 2 returns 4.
    ''' </summary>
    Private Function CalcuColumnPostion(ByVal indexOfClickedColumn As Integer) As Integer
        For i As Integer = 3 To LV.Columns.Count - 1
            If DirectCast(LV.Columns.Item(i).Tag, Integer) > indexOfClickedColumn Then
                Return i
            End If
        Next
        Return LV.Columns.Count
    End Function

    Private Sub onClickTsmiExpandColumnHeader()
        ' Delete All expand column.
        For i As Integer = LV.Columns.Count - 1 To 3 Step -1
            LV.Columns.RemoveAt(i)
            For Each Listelement As ListViewItem In LV.Items
                Listelement.SubItems.RemoveAt(i)
            Next
        Next

        ' In Explorer mode the common menu items are disabled and the configured Explorer columns
        ' are appended, each tagged with its index; their cells are filled later by
        ' UpdateNewColumnInfoToAllItems.
        If FileRenamerSettings.UseExplorerColumns Then
            For i As Integer = 0 To NumberOfAOT - 1
                CType(ButColumn.DropDownItems(i), ToolStripMenuItem).Enabled = False
            Next
            For Each Lelement As Integer In FileRenamerSettings.ExplorerColumnIndexes
                LV.Columns.Add(FileRenamerSettings.SpecialFolders(Lelement)).Tag = Lelement
            Next
        Else
            ' Otherwise each checked common column is re-added through OnMenuItemCLick, which
            ' inserts it because all extra columns were just removed.
            For i As Integer = 0 To NumberOfAOT - 1
                Dim mItem As ToolStripMenuItem = CType(ButColumn.DropDownItems(i), ToolStripMenuItem)
                mItem.Enabled = True
                If mItem.Checked Then
                    OnMenuItemCLick(CType(mItem.Tag, Integer))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Creates a checked item whose text and both name subitems start as the file or folder name,
    ''' with the full path held in its ShellItemInfo tag. Directories are drawn blue, and extra
    ''' column cells are filled at once.
    ''' </summary>
    Private Function addStringToList(ByVal str As String) As ListViewItem
        Dim objname As String = Path.GetFileName(str)
        Dim Litem As ListViewItem = LV.Items.Add(objname)
        Litem.SubItems.Add(objname)
        Litem.SubItems.Add(objname)
        Litem.Tag = CObj(New ShellItemInfo(str))
        If PathNative.PathIsDirectory(str) Then
            Litem.ForeColor = Color.Blue
        End If
        Litem.Checked = True
        ExpandItem(Litem)
        Return Litem
    End Function

    Private Sub UpdateNewColumnInfoToAllItems()
        For Each Litem As ListViewItem In LV.Items
            ExpandItem(Litem)
        Next
    End Sub

    ''' <summary>
    ''' Fills every extra cell from position 3, adding empty subitems where the item has fewer cells
    ''' than there are headers, so it serves both new items and newly added columns.
    ''' </summary>
    Private Sub ExpandItem(ByVal litem As ListViewItem)
        Dim mMyobject As ShellItemInfo = CType(litem.Tag, ShellItemInfo)

        For j As Integer = 3 To LV.Columns.Count - 1
            If litem.SubItems.Count <= j Then
                litem.SubItems.Add(String.Empty)
            End If
            Dim subitem As ListViewItem.ListViewSubItem = litem.SubItems(j)
            SetTextForItem(mMyobject, j, subitem)

        Next
    End Sub

    ''' <summary>
    ''' Creates the single cell for a column just placed at insertPos, appending when that position
    ''' is the end and inserting otherwise.
    ''' </summary>
    Private Sub ExpandItem(ByVal litem As ListViewItem, ByVal insertPos As Integer)
        Dim mMyobject As ShellItemInfo = CType(litem.Tag, ShellItemInfo)
        Dim subItem As ListViewItem.ListViewSubItem
        If insertPos = litem.SubItems.Count Then
            subItem = litem.SubItems.Add(String.Empty)
        Else
            subItem = New ListViewItem.ListViewSubItem(litem, String.Empty)
            litem.SubItems.Insert(insertPos, subItem)
        End If

        If (FileRenamerSettings.UseExplorerColumns) Then
            subItem.Text = mMyobject.GetColumnTitle(CInt(LV.Columns.Item(insertPos).Tag))
        Else
            SetTextByIndex(mMyobject, CInt(LV.Columns.Item(insertPos).Tag), subItem)
        End If
    End Sub

    ''' <summary>
    ''' Explorer columns ask the ShellItemInfo for a value by the column's Tag; common columns map
    ''' the Tag to a property in SetTextByIndex.
    ''' </summary>
    Private Sub SetTextForItem(ByVal csMyobject As ShellItemInfo, ByVal VColum As Integer, ByVal csItem As ListViewItem.ListViewSubItem)
        If FileRenamerSettings.UseExplorerColumns Then
            csItem.Text = csMyobject.GetColumnTitle(CInt(LV.Columns.Item(VColum).Tag))
        Else
            SetTextByIndex(csMyobject, CInt(LV.Columns.Item(VColum).Tag), csItem)
        End If
    End Sub

    ''' <summary>
    ''' Tags 0 to 19 each pick one ShellItemInfo property, and any other tag leaves the text
    ''' unchanged. Sizes, dates and flags are turned into text with CStr.
    ''' </summary>
    Private Sub SetTextByIndex(ByVal myo As ShellItemInfo, ByVal idx As Integer, ByVal itm As ListViewItem.ListViewSubItem)
        Select Case idx
            Case 0
                itm.Text = myo.ParentFolder
            Case 1
                itm.Text = CStr(myo.IsDirectory)
            Case 2
                itm.Text = CStr(myo.Size)
            Case 3
                itm.Text = CStr(myo.DateModified)
            Case 4
                itm.Text = CStr(myo.DateCreated)
            Case 5
                itm.Text = myo.Name()
            Case 6
                itm.Text = myo.musicTitle
            Case 7
                itm.Text = myo.musicArtist
            Case 8
                itm.Text = myo.Comment()
            Case 9
                itm.Text = CStr(myo.musicTrackno)
            Case 10
                itm.Text = myo.Keywords()
            Case 11
                itm.Text = myo.Author()
            Case 12
                itm.Text = CStr(myo.Duration)
            Case 13
                itm.Text = CStr(myo.bitRate)
            Case 14
                itm.Text = myo.Subject()
            Case 15
                itm.Text = CStr(myo.pcitureTaken)
            Case 16
                itm.Text = myo.pictureDimension
            Case 17
                itm.Text = myo.Title()
            Case 18
                itm.Text = myo.Company()
            Case 19
                itm.Text = myo.Copyright()
        End Select
    End Sub

    ''' <summary>
    ''' Copies rule descriptions back into CbBAction, skipping descriptions that are Nothing. It
    ''' also copies the current AOTofEF texts into both the headers and the menu items, then has
    ''' FormRegistry apply texts to CbBNameArea.
    ''' </summary>
    Private Sub DoEvent3(ByVal args As ConfigNode) Implements IMenuVisitor.Leave

        Dim i As Integer
        For i = 0 To CbBAction.Items.Count - 1
            If allActionObjects(i).GetDescription IsNot Nothing Then
                CbBAction.Items(i) = allActionObjects(i).GetDescription
            End If
        Next

        For i = 0 To NumberOfAOT - 1
            ArrayOfColumnObject(i).Text = AOTofEF(i)
            ButColumn.DropDownItems(i).Text = AOTofEF(i)
        Next

        FormRegistry.ApplyTexts(args, New Control() {CbBNameArea})

    End Sub

    Private Sub Do_When_Language_Change(ByVal args As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    ''' <summary>
    ''' Key under which FormRegistry looks up this form's texts.
    ''' </summary>
    Private Function GetResourceKey() As String Implements IMenuVisitor.GetName
        Return "RenameFiles.MainForm"
    End Function

End Class
