' Lets the user view and change the creation time, last-write time and Archive, ReadOnly, Hidden
' and System flags of paths given on the command line. On load, DisplayFiles fills the list
' through AddFile and FilesInDir, and ShowTimes reads each path into four subitem columns and sets
' the pickers' ranges. Changing a picker or clicking the attribute button writes to every listed
' row. It marks each row with a success or failure icon and then calls ShowTimes again. The
' True/False text in column 4 is the shared state that decides whether a row is handled as a
' directory or a file.
Imports System.IO

Friend NotInheritable Class DateTimeAttributesForm
    Inherits BaseForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Chosen from the radio buttons: Add sets the checked flags, Remove clears them, and Assign
    ''' makes the four flags equal to the checked set.
    ''' </summary>
    Private Enum ApplyMode
        Add
        Remove
        Assign
    End Enum

    ''' <summary>
    ''' Order matters here: DisplayFiles must fill the list before ShowTimes reads each row. The
    ''' sorter kinds follow the five columns AddFile creates: path, creation, modification,
    ''' attributes and directory flag.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.Icon = ShellUiResources.AppIcon
        ContextHelper1.LoadTexts()
        ContextHelper1.ApplyTexts()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        ColumnSorter.Attach(LV, New ColumnSorter.ColumnKind() {ColumnSorter.ColumnKind.Text, ColumnSorter.ColumnKind.DateTime, _
                            ColumnSorter.ColumnKind.DateTime, ColumnSorter.ColumnKind.Text, ColumnSorter.ColumnKind.Boolean})
        DisplayFiles()
        ShowTimes()
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Copies the captions of columns 1 to 3 onto the three group boxes, so the boxes reuse the
    ''' current column texts.
    ''' </summary>
    Public Sub SaveLanguage(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
        GB1.Text = LV.Columns.Item(1).Text
        GB2.Text = LV.Columns.Item(2).Text
        GB3.Text = LV.Columns.Item(3).Text
    End Sub

    Public Sub RestoreLanguage(ByVal e As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Public Function GetFormName() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.DateTimeAttributesForm"
    End Function

    Private Sub DisplayFiles()
        Dim Args() As String = CommandLineLauncher.Context.CommandLine
        ' Args(0) is skipped throughout, so with only one entry there is nothing to list, and the
        ' image list then stays empty too.
        If Args.Length <= 1 Then
            Exit Sub
        End If
        ' The order of these adds fixes the indices used elsewhere: 0 marks an untouched row, 1 a
        ' successful write and 2 a failed one. Index 3 is not referenced in this form.
        Images.Images.Add(ShellUiResources.AppImage)
        Images.Images.Add(ShellUiResources.GoodBitmap)
        Images.Images.Add(SystemIcons.Error)
        Images.Images.Add(SystemIcons.Warning)
        ' With /S as the first argument, the remaining paths are listed and each directory among
        ' them is expanded recursively. The /S token itself is not added.
        If Args(1) = "/S" Then
            For i = 2 To Args.Length - 1
                Dim strPath As String = Args(i)
                AddFile(strPath)
                If PathNative.PathIsDirectory(strPath) Then
                    Dim strFile As String
                    For Each strFile In FilesInDir(Args(i))
                        AddFile(strFile)
                    Next
                End If
            Next
        Else
            For i = 1 To Args.Length - 1
                AddFile(Args(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds four empty subitems so that indices 1 to 4 exist before ShowTimes writes into them.
    ''' Directories show in blue, and every row starts with image 0.
    ''' </summary>
    Private Function AddFile(ByVal FilePath As String) As ListViewItem
        Dim lvi As ListViewItem
        lvi = LV.Items.Add(FilePath)
        lvi.SubItems.Add("")
        lvi.SubItems.Add("")
        lvi.SubItems.Add("")
        lvi.SubItems.Add("")
        If PathNative.PathIsDirectory(FilePath) Then
            lvi.ForeColor = Color.Blue
        End If
        lvi.ImageIndex = 0
        Return lvi
    End Function

    ''' <summary>
    ''' Works depth-first: a folder's files come first, then each subfolder followed at once by its
    ''' own contents. Any exception ends the current level silently and keeps what was already
    ''' gathered. For example, a folder whose files were listed but whose subfolders cannot be read
    ''' contributes only those files.
    ''' </summary>
    Private Function FilesInDir(ByVal Directory As String) As List(Of String)
        Dim Lst As New List(Of String)
        Try
            For Each File As String In IO.Directory.GetFiles(Directory)
                Lst.Add(File)
            Next
            For Each SubFolder As String In IO.Directory.GetDirectories(Directory)
                Lst.Add(SubFolder)
                Lst.AddRange(FilesInDir(SubFolder))
            Next
        Catch
        End Try
        Return Lst
    End Function

    Private Sub ShowTimes()
        ' Seeding the minimum with MaxValue and the maximum with MinValue lets the first item set
        ' both bounds. With one item, both pickers get a range of exactly that item's own time.
        DMin1 = DateTime.MaxValue : DMax1 = DateTime.MinValue
        DMin2 = DateTime.MaxValue : DMax2 = DateTime.MinValue
        For Each item As ListViewItem In LV.Items
            Dim str As String = item.Text
            Dim Root As New IO.FileInfo(str)
            Dim date1, date2 As DateTime
            date1 = Root.CreationTime
            item.SubItems.Item(1).Text = date1
            If date1 < DMin1 Then
                DMin1 = date1
            End If
            If date1 > DMax1 Then
                DMax1 = date1
            End If
            date2 = Root.LastWriteTime
            item.SubItems(2).Text = date2
            If date2 < DMin2 Then
                DMin2 = date2
            End If
            If date2 > DMax2 Then
                DMax2 = date2
            End If
            Dim attr As IO.FileAttributes = Root.Attributes
            item.SubItems(3).Text = GetString(attr)
            ' Stores the directory flag as the Boolean text True or False, which the write
            ' handlers convert back to choose between DirectoryInfo and FileInfo.
            item.SubItems(4).Text = CType((attr And FileAttributes.Directory), Boolean)
        Next
        ' Resetting the ranges after every write narrows the pickers to the span of the values now
        ' on disk.
        CreatedTime.MinimumDate = DMin1 : CreatedTime.MaximumDate = DMax1
        ModifiedTime.MinimumDate = DMin2 : ModifiedTime.MaximumDate = DMax2
    End Sub
    ''' <summary>
    ''' DMin1/DMax1 span the creation times and DMin2/DMax2 the modification times. ShowTimes
    ''' refreshes them and hands them on to the pickers' Earliest and Latest links.
    ''' </summary>
    Private DMin1, DMax1, DMin2, DMax2 As Date
    ''' <summary>
    ''' Letters are appended in the fixed order A, R, H, S, so Archive plus Hidden gives "AH". Other
    ''' flags such as Directory are not shown.
    ''' </summary>
    Private Function GetString(ByVal e As IO.FileAttributes) As String
        Dim r As String = ""
        If e And FileAttributes.Archive Then r &= "A"
        If e And FileAttributes.ReadOnly Then r &= "R"
        If e And FileAttributes.Hidden Then r &= "H"
        If e And FileAttributes.System Then r &= "S"
        Return r
    End Function

    ''' <summary>
    ''' Runs on every change of the picker, not on a button click. The chosen creation time is
    ''' written to each listed row, and each row gets image 1 on success or image 2 on any
    ''' exception. All rows are then re-read.
    ''' </summary>
    Private Sub Butok1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CreatedTime.ValueChanged
        For Each lsi As ListViewItem In LV.Items
            Try
                ' Column 4's True/False text is converted to Boolean implicitly here.
                If lsi.SubItems.Item(4).Text Then
                    Dim dirInfo As New DirectoryInfo(lsi.Text)
                    dirInfo.CreationTime = CreatedTime.Value
                Else
                    Dim Root As New FileInfo(lsi.Text)
                    Root.CreationTime = CreatedTime.Value
                End If
                lsi.ImageIndex = 1
            Catch
                lsi.ImageIndex = 2
            End Try
        Next
        ShowTimes()
    End Sub

    ''' <summary>
    ''' Follows the same flow as the creation-time handler, but writes the last-write time taken
    ''' from ModifiedTime.
    ''' </summary>
    Private Sub Butok2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ModifiedTime.ValueChanged
        For Each lsi As ListViewItem In LV.Items
            Try
                If lsi.SubItems.Item(4).Text Then
                    Dim dirInfo As New DirectoryInfo(lsi.Text)
                    dirInfo.LastWriteTime = ModifiedTime.Value
                Else
                    Dim Root As New FileInfo(lsi.Text)
                    Root.LastWriteTime = ModifiedTime.Value
                End If
                lsi.ImageIndex = 1
            Catch
                lsi.ImageIndex = 2
            End Try
        Next
        ShowTimes()
    End Sub

    ''' <summary>
    ''' Builds a mask of the four checked flags. With none checked the mask is zero, so Add and
    ''' Remove leave every path unchanged while Assign clears all four flags.
    ''' </summary>
    Private Sub Butok3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok3.Click
        Dim Attr As FileAttributes
        If CB1.Checked Then
            Attr = Attr Or FileAttributes.Archive
        End If
        If CB2.Checked Then
            Attr = Attr Or FileAttributes.ReadOnly
        End If
        If CB3.Checked Then
            Attr = Attr Or FileAttributes.Hidden
        End If
        If CB4.Checked Then
            Attr = Attr Or FileAttributes.System
        End If
        Dim Method As ApplyMode
        ' Any state other than RB1 or RB2 checked falls through to Assign.
        If RB1.Checked Then
            Method = ApplyMode.Add
        ElseIf RB2.Checked Then
            Method = ApplyMode.Remove
        Else
            Method = ApplyMode.Assign
        End If
        For Each lvi As ListViewItem In LV.Items
            Try
                ' Inverts the directory flag to fit ChangeAttribute's IsNotDir parameter. Unlike
                ' the time handlers, a failure here also shows the full exception text.
                ChangeAttribute(Not CType(lvi.SubItems.Item(4).Text, Boolean), lvi.Text, Attr, Method)
                lvi.ImageIndex = 1
            Catch ex As Exception
                MessageBox.Show(ex.ToString)
                lvi.ImageIndex = 2
            End Try
        Next
        ShowTimes()
    End Sub

    ''' <summary>
    ''' Both branches run the same flag arithmetic and differ only in whether FileInfo or
    ''' DirectoryInfo applies it.
    ''' </summary>
    Private Sub ChangeAttribute(ByVal IsNotDir As Boolean, ByVal FileName As String, _
                                ByVal Attr As FileAttributes, ByVal Method As ApplyMode)
        If IsNotDir Then
            Dim Root As New FileInfo(FileName), att As IO.FileAttributes
            att = Root.Attributes
            Select Case Method
                Case ApplyMode.Add
                    Root.Attributes = att Or Attr
                Case ApplyMode.Remove
                    ' att And Attr picks out the requested bits that are set, and the Xor clears
                    ' them. For example, att = Archive|ReadOnly with Attr = ReadOnly|Hidden gives
                    ' Archive.
                    Root.Attributes = att Xor (att And Attr)
                Case ApplyMode.Assign
                    ' And binds tighter than Xor, so this clears each of Archive, ReadOnly, Hidden
                    ' and System that is set, keeps all other bits, then ORs in Attr. For example,
                    ' att = Directory|Hidden with Attr = ReadOnly gives Directory|ReadOnly.
                    Root.Attributes = (att Xor att And FileAttributes.Archive Xor att And _
                    FileAttributes.ReadOnly Xor att And FileAttributes.Hidden Xor _
                    att And FileAttributes.System) Or Attr
            End Select
        Else
            Dim Root As New DirectoryInfo(FileName), att As IO.FileAttributes
            att = Root.Attributes
            Select Case Method
                Case ApplyMode.Add
                    Root.Attributes = att Or Attr
                Case ApplyMode.Remove
                    Root.Attributes = att Xor (att And Attr)
                Case ApplyMode.Assign
                    Root.Attributes = (att Xor att And FileAttributes.Archive Xor att And _
                    FileAttributes.ReadOnly Xor att And FileAttributes.Hidden Xor _
                    att And FileAttributes.System) Or Attr
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Removes the selected rows from the list only; nothing on disk changes. The picker ranges
    ''' keep their old span until ShowTimes next runs.
    ''' </summary>
    Private Sub MIdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MIdel.Click
        For Each lvi As ListViewItem In LV.SelectedItems
            lvi.Remove()
        Next
    End Sub
End Class
