' Lets the user split a file into numbered parts, copy a byte range out of a file, or join a list
' of files into one. A file chosen through the browse button or a /S argument sets filesize, and
' that size bounds every split and copy control. The start buttons run the range copy, the split
' or the join on a worker thread. All three copy through CopyBytes in 1 MiB blocks, calling
' PB.PerformStep once per full block plus once at the end, so each caller first sets PB.Maximum to
' that same count. Workers reach the controls through Invoke, and the stop buttons abort the
' worker threads.
Imports System.IO
Imports System.Text.RegularExpressions
Imports System.Threading

Friend NotInheritable Class MainForm
    Implements IMenuVisitor
    ''' <summary>
    ''' Length in bytes of the file named in TBfile, or 0 when it does not exist.
    ''' RefreshFileSizeInfo sets it, and every bound and part count is derived from it.
    ''' </summary>
    Private filesize As Long
    ''' <summary>
    ''' The placeholders are filled with String.Replace, not String.Format: {1} receives the KB
    ''' value and {2} the MB value.
    ''' </summary>
    Private Const sizeformat As String = "Bytes = {1} KB = {2} MB"
    ''' <summary>
    ''' Worker threads, kept so the stop buttons can abort them. splthread runs the split, thdcopy
    ''' the range copy and jointhread the join.
    ''' </summary>
    Private splthread As System.Threading.Thread = Nothing
    Private thdcopy As System.Threading.Thread = Nothing
    Private jointhread As System.Threading.Thread = Nothing
    Public Sub New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' 1 MiB. It is the block size for CopyBytes, and also the unit used to count progress steps.
    ''' </summary>
    Private Const onemib As Integer = 1048576
    ''' <summary>
    ''' One sorter instance reused for each sort. It is attached only while a sort runs.
    ''' </summary>
    Private ListSorter As New ColumnSorter
    Private Provider As New ErrorNotifier
    ''' <summary>
    ''' The command line is applied before MyBase.OnLoad, so Load event handlers already see the
    ''' chosen file or join list.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        BGW.ApplyTexts()
        EP.Arrange()
        FormRegistry.FormProcessing(Me)
        FormChrome.Apply(Me)
        ApplyCommandLine(Program.GetHost().CommandLine)
        MyBase.OnLoad(e)
    End Sub
    ''' <summary>
    ''' "/S file" selects a file to split. "/J [/A] paths..." fills the join list, where a folder
    ''' adds its top-level files. With /A the paths start at index 2 and are appended to the list;
    ''' without it they start at index 1 and replace the list.
    ''' </summary>
    Public Sub ApplyCommandLine(ByVal Parts() As String)
        If Parts.Length = 0 Then Exit Sub
        If Parts(0) = "/S" Then
            'Split
            TBfile.Text = Parts(1)
            RefreshFileSizeInfo(Parts(1))
            TC.SelectedIndex = 0

        ElseIf Parts(0) = "/J" Then
            ' JoinMode doubles as the Additive flag passed to AddFilesIntoList, so only /A keeps
            ' entries already in the list.
            Dim JoinMode As Boolean = Parts(1) = "/A"

            Dim FPStartAt As Integer
            ' check stays True only while every file name matches the part pattern. After the
            ' first miss, no more names are tested. An empty list leaves it True.
            Dim check As Boolean = True
            FPStartAt = 1

            If JoinMode Then FPStartAt = 2

            Dim FileList As New List(Of String)
            For sonext As Integer = FPStartAt To Parts.Length - 1
                Dim ce As String = Parts(sonext)
                If Directory.Exists(ce) Then
                    For Each fe As String In Directory.GetFiles(ce)
                        FileList.Add(fe)
                        If check Then
                            ' The dots match any character: the name must contain RT and digits,
                            ' with at least two characters before and after. For example,
                            ' "movie.RT3.avi" matches, while "RT3" alone does not.
                            If Not Regex.IsMatch(Path.GetFileName(fe), "(..RT[0-9]+..)") Then
                                check = False
                            End If
                        End If
                    Next
                Else
                    FileList.Add(ce)
                    If check Then
                        If Not Regex.IsMatch(Path.GetFileName(ce), "(..RT[0-9]+..)") Then
                            check = False
                        End If
                    End If
                End If
            Next

            If check Then
                RBJoinFilesByProgram.Checked = True
            Else
                RBJoinAnyFiles.Checked = True
            End If

            ' The tab is shown first: the list sorts only once its window exists.
            TC.SelectedIndex = 1
            ' AddFilesIntoList sorts by path and then numbers the rows, so the join order follows
            ' the path order.
            AddFilesIntoList(FileList.ToArray, JoinMode)

        End If

    End Sub
    Private Sub BrowseFiles(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butslfile.Click
        OFD.Multiselect = False

        OFD.Filter = ""
        If OFD.ShowDialog <> DialogResult.Cancel Then
            TBfile.Text = OFD.FileName
            RefreshFileSizeInfo(TBfile.Text)
        End If
    End Sub
    ''' <summary>
    ''' The default copy target is the source name with _splitted inserted before the extension. For
    ''' example, C:\a\b.zip gives C:\a\b_splitted.zip. The default split destination is the source's
    ''' folder.
    ''' </summary>
    Private Sub RefreshFileSizeInfo(ByVal filename As String)
        If File.Exists(filename) Then
            filesize = New FileInfo(filename).Length
        Else
            filesize = 0
        End If
        LFileSize.Text = String.Format("{0} Bytes", filesize)

        Dim extension As String = Path.GetExtension(filename)
        Dim shortname As String
        Dim foldername As String = Path.GetDirectoryName(filename)
        shortname = Path.GetFileNameWithoutExtension(filename)
        TBCopyTo.Text = foldername & "\" & shortname & "_splitted" & extension
        TBSplitDestination.Text = foldername
        ' With a zero size the split controls are disabled and the bounds are left as they were.
        ' Setting the minimums to 1 needs filesize of at least 1.
        If filesize = 0 Then
            TCSplit.Enabled = False
            ButSplitStart.Enabled = False
        Else
            TCSplit.Enabled = True
            ButSplitStart.Enabled = True
            NUDsize.Maximum = filesize
            NUDcount.Maximum = filesize
            NUDsize.Minimum = 1
            NUDcount.Minimum = 1
            RefreshMaxCopyCount()
        End If
    End Sub
    ''' <summary>
    ''' Reads from the source's current position, so successive calls continue one after another.
    ''' For example, Scount = 2,621,440 runs two full blocks. The loop variable then ends at 3, so i
    ''' = 2,621,440 - 2 * 1,048,576 = 524,288. This gives Scount \ onemib + 1 steps, including a
    ''' zero-length final step when Scount is an exact multiple. The source stream is never closed
    ''' here.
    ''' </summary>
    Private Sub CopyBytes(ByVal sourcestream As IO.FileStream, ByVal deststream As IO.FileStream, ByVal Scount As Long, Optional ByVal closedeststream As Boolean = True)
        Dim buff(onemib - 1) As Byte
        Dim i, DaGhi As Integer

        'Copy  cac file lon , nhieu segment
        For DaGhi = 1 To CInt(Scount \ onemib)
            'Write ra file phan
            sourcestream.Read(buff, 0, onemib)
            deststream.Write(buff, 0, onemib)
            Invoke(New MethodInvoker(AddressOf PB.PerformStep))
        Next
        ' After a VB For loop the counter is one past its end value, and a loop that never runs
        ' leaves it at 1. So DaGhi - 1 is always the number of full blocks.
        i = CInt(Scount - onemib * CLng(DaGhi - 1))
        sourcestream.Read(buff, 0, i)
        deststream.Write(buff, 0, i)
        If closedeststream Then deststream.Close()
        Invoke(New MethodInvoker(AddressOf PB.PerformStep))
    End Sub
    ''' <summary>
    ''' Keeps size and count consistent with whichever input is enabled. Assigning one value raises
    ''' its ValueChanged handler, which calls back here. The result recomputes to the same number,
    ''' so no further event follows. Errors such as a value outside the control's range are
    ''' swallowed.
    ''' </summary>
    Private Sub RefreshMaxPartCount()
        Try
            If NUDcount.Enabled Then
                NUDsize.Value = Math.Ceiling(filesize / NUDcount.Value)
            Else
                NUDcount.Value = Math.Ceiling(filesize / NUDsize.Value)
            End If
        Catch : End Try
    End Sub
    ''' <summary>
    ''' For example, 3,000,000 bytes gives kb = 2929 and mb = 2, because both divisions truncate.
    ''' </summary>
    Private Sub RefreshSizeLabel()
        Dim bytecount As Long = CLng(NUDsize.Value)
        Dim kb As Long = bytecount \ 1024, mb As Long = kb \ 1024
        LSize.Text = sizeformat.Replace("{1}", CStr(kb)).Replace("{2}", CStr(mb))
    End Sub
    Private Sub SelectFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSplitDestination.Click
        If FBD.ShowDialog <> DialogResult.Cancel Then
            TBSplitDestination.Text = FBD.SelectedPath
        End If
    End Sub
    Private Sub RefreshNUPCount(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDsize.ValueChanged
        RefreshSizeLabel()
        RefreshMaxPartCount()
    End Sub
    Private Sub NUDcount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDcount.ValueChanged
        RefreshMaxPartCount()
    End Sub

    Private Sub RBSplitBySize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBSplitBySize.CheckedChanged
        NUDsize.Enabled = RBSplitBySize.Checked
        NUDcount.Enabled = Not RBSplitBySize.Checked
    End Sub
    ''' <summary>
    ''' Acts only when the button becomes checked. The same click unchecks the other button, and
    ''' that is handled by RBSplitBySize_CheckedChanged.
    ''' </summary>
    Private Sub RBSplitCount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBSplitByCount.CheckedChanged
        If sender.Checked Then RefreshMaxPartCount()
    End Sub
    ''' <summary>
    ''' Runs on splthread. It always uses NUDsize as the part size, because RefreshMaxPartCount
    ''' keeps that value in step with the count when splitting by count.
    ''' </summary>
    Private Sub RefreshPartInfo()
        'Split file into parts
        Dim LastFilePartCount, PartCount As Long
        Dim par, ext, fname As String
        Dim source As IO.FileStream
        Dim i As Integer
        Dim FilePath As String
        Dim DiaChiCu As Long
        Try
            source = IO.File.OpenRead(TBfile.Text)
        Catch ex As Exception
            Invoke(New MethodInvoker(Sub()
                                         MessageBox.Show(ex.Message)
                                         ButSplitStart.Enabled = True
                                         ButSplitStop.Enabled = False
                                     End Sub))
            ' If the source cannot be opened, the error is shown and the buttons are reset on the
            ' UI thread. The thread then aborts itself, so the code below never runs.
            splthread.Abort()
            Exit Sub
        End Try
        par = TBSplitDestination.Text
        fname = Path.GetFileNameWithoutExtension(TBfile.Text)
        ext = Path.GetExtension(TBfile.Text)
        DiaChiCu = CLng(NUDsize.Value)
        ' Only the parts that hold data are written: 1000 bytes in 37 parts gives a part size of 28,
        ' so 36 parts.
        PartCount = CLng(Math.Ceiling(filesize / DiaChiCu))

        'Dat progress bar 
        Invoke(New MethodInvoker(Sub() PB.Value = 0))
        ' The last part holds the remainder, between 1 and DiaChiCu bytes. For example, 1000 bytes
        ' with part size 300 gives 4 parts, the last one 100 bytes long.
        LastFilePartCount = filesize - (PartCount - 1) * DiaChiCu

        'chia theo dung kich thuot
        'Bat dau tach file.
        'Copy  cac file byte nho hon 1MB
        If DiaChiCu < onemib Then
            ' Parts smaller than 1 MiB are written whole with WriteAllBytes, one step each, so the
            ' maximum is simply PartCount.
            Invoke(New MethodInvoker(Sub() PB.Maximum = PartCount))
            Dim buffer(CInt(DiaChiCu - 1)) As Byte
            For i = 1 To PartCount - 1
                'Write ra file phan
                source.Read(buffer, 0, CInt(DiaChiCu))
                ' Parts are named name.RT<n>.ext from 1 upward. For example, b.zip gives
                ' b.RT1.zip, b.RT2.zip and so on. These are the names the join pattern recognises.
                FilePath = par & "\" & fname & ".RT" & i & ext
                File.WriteAllBytes(FilePath, buffer)
                Invoke(New MethodInvoker(AddressOf PB.PerformStep))
            Next
            'Copy file part cuoi cung
            ReDim buffer(LastFilePartCount - 1)
            source.Read(buffer, 0, LastFilePartCount)
            FilePath = par & "\" & fname & ".RT" & PartCount & ext
            File.WriteAllBytes(FilePath, buffer)
            Invoke(New MethodInvoker(AddressOf PB.PerformStep))
        Else
            'Copy  cac file lon , nhieu segment
            Invoke(New MethodInvoker(Sub() PB.Maximum = CInt((PartCount - 1) * (DiaChiCu \ onemib + 1) + LastFilePartCount \ onemib + 1)))
            Dim dest As IO.FileStream

            'Binh thuong
            For i = 1 To PartCount - 1
                'Write ra file phan
                FilePath = par & "\" & fname & ".RT" & i & ext
                dest = IO.File.Create(FilePath)
                CopyBytes(source, dest, DiaChiCu)
            Next
            FilePath = par & "\" & fname & ".RT" & PartCount & ext
            dest = IO.File.Create(FilePath)
            CopyBytes(source, dest, LastFilePartCount)
        End If

        source.Close()
        ' Writes a command of the form COPY /B/Y "b.RT1.zip"+"b.RT2.zip" "b.zip". The trailing
        ' plus sign is removed first. The names are relative, so the batch file must run from the
        ' destination folder, which is where it is written.
        If CBCreateBatFile.Checked Then
            Dim content As String = "COPY /B/Y "
            For i = 1 To PartCount
                content &= """" & fname & ".RT" & i & ext & """+"
            Next
            content = content.Remove(content.Length - 1) & " """ & fname & ext & """"
            IO.File.WriteAllText(par & "\MergeFiles.bat", content)
        End If

        Invoke(New MethodInvoker(Sub()
                                     ButSplitStart.Enabled = True
                                     ButSplitStop.Enabled = False
                                     TCSplit.Enabled = True
                                 End Sub))
    End Sub
    ''' <summary>
    ''' Copy positions are 1-based byte numbers. The size maximum stops the range at the last byte.
    ''' For example, a 100-byte file with start 91 allows at most 10 bytes.
    ''' </summary>
    Private Sub RefreshMaxCopyCount()
        NUDcopysize.Minimum = 1
        NUDcopyend.Maximum = filesize
        NUDcopystart.Minimum = 1
        NUDcopystart.Maximum = filesize
        NUDcopysize.Maximum = filesize - NUDcopystart.Value + 1
    End Sub
    Private Sub RBCopyBySize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBCopyBySize.CheckedChanged
        If RBCopyBySize.Checked Then
            NUDcopyend.Enabled = False
            NUDcopysize.Enabled = True
        Else
            NUDcopyend.Enabled = True
            NUDcopysize.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Whichever of end and size is enabled is the input, and the other is recalculated. For
    ''' example, start 10 with size 5 gives end 14, and start 10 with end 14 gives size 5.
    ''' </summary>
    Private Sub NUDcopystart_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDcopystart.ValueChanged
        NUDcopyend.Minimum = NUDcopystart.Value
        NUDcopysize.Maximum = filesize - NUDcopystart.Value + 1
        If NUDcopyend.Enabled Then
            NUDcopysize.Value = NUDcopyend.Value - NUDcopystart.Value + 1
        Else
            NUDcopyend.Value = NUDcopystart.Value + NUDcopysize.Value - 1
        End If
    End Sub
    ''' <summary>
    ''' Only the enabled control drives the other. That stops the value set on the disabled control
    ''' from feeding back into the first.
    ''' </summary>
    Private Sub RefreshFinalLBCopysize(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDcopyend.ValueChanged
        If NUDcopyend.Enabled Then
            NUDcopysize.Value = NUDcopyend.Value - NUDcopystart.Value + 1
        End If
    End Sub
    Private Sub RefreshDisplayedCopySize(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDcopysize.ValueChanged
        If NUDcopysize.Enabled Then
            NUDcopyend.Value = NUDcopystart.Value + NUDcopysize.Value - 1
        End If
        Dim kb As Integer = CInt(CLng(NUDcopysize.Value) \ 1024), mb As Integer = kb \ 1024
        Lbcopysize.Text = sizeformat.Replace("{1}", kb.ToString).Replace("{2}", mb.ToString)
    End Sub

    ''' <summary>
    ''' SFD is also used for the join target in BJoinInto_Click.
    ''' </summary>
    Private Sub BCopyTo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCopyTo.Click
        If SFD.ShowDialog <> DialogResult.Cancel Then
            TBCopyTo.Text = SFD.FileName
        End If
    End Sub
    ''' <summary>
    ''' Runs on thdcopy. The start value is 1-based, so the stream position is start - 1. For
    ''' example, start 1 with size 100 copies stream bytes 0 to 99. CopyBytes closes the
    ''' destination, and this method closes the source.
    ''' </summary>
    Private Sub CopyStreamPart()
        Dim source, dest As FileStream
        Dim part As Long
        Try
            source = File.OpenRead(TBfile.Text)
        Catch ex As Exception
            Invoke(New MethodInvoker(Sub()
                                         MessageBox.Show(ex.Message)
                                         ButSplitStart.Enabled = True
                                         ButSplitStop.Enabled = False
                                     End Sub))
            thdcopy.Abort()
            Exit Sub
        End Try
        part = CLng(NUDcopysize.Value)
        dest = New FileStream(TBCopyTo.Text, FileMode.Create)
        source.Position = CLng(NUDcopystart.Value - 1)
        Invoke(New MethodInvoker(Sub() PB.Value = 0))
        ' Matches the number of CopyBytes steps for a single call.
        Invoke(New MethodInvoker(Sub() PB.Maximum = CInt(part \ onemib + 1)))
        CopyBytes(source, dest, part)
        source.Close()
        Invoke(New MethodInvoker(Sub()
                                     ButSplitStart.Enabled = True
                                     ButSplitStop.Enabled = False
                                     TCSplit.Enabled = True
                                 End Sub))
    End Sub


    Private Sub ButSplitStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSplitStart.Click
        If IO.File.Exists(TBfile.Text) Then
            Provider.Clear()
        Else
            Provider.ShowError(TBfile, ErrorKind.NotFound)
            Exit Sub
        End If
        ' The tab control stays disabled while a worker runs. The worker re-enables it when it
        ' finishes, or the stop button does.
        TCSplit.Enabled = False

        ' The selected tab chooses the job: TPCopy runs the range copy, and any other tab runs the
        ' split. Only the split also needs an existing destination folder.
        If TCSplit.SelectedTab Is TPCopy Then
            ButSplitStart.Enabled = False
            ButSplitStop.Enabled = True
            thdcopy = New Thread(AddressOf CopyStreamPart)
            thdcopy.Start()
        Else
            If IO.Directory.Exists(TBSplitDestination.Text) Then
                Provider.Clear()
            Else
                Provider.ShowError(TBSplitDestination, ErrorKind.NotFound)
                TCSplit.Enabled = True
                Exit Sub
            End If
            ButSplitStart.Enabled = False
            ButSplitStop.Enabled = True
            'Bat dau 
            splthread = New Thread(AddressOf RefreshPartInfo)
            splthread.Start()
        End If

    End Sub

    ''' <summary>
    ''' Aborts whichever worker is still alive. Both are checked, because only the one started last
    ''' can be running.
    ''' </summary>
    Private Sub ButSplitStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSplitStop.Click
        If splthread IsNot Nothing AndAlso splthread.IsAlive Then splthread.Abort()
        If thdcopy IsNot Nothing AndAlso thdcopy.IsAlive Then thdcopy.Abort()
        ButSplitStart.Enabled = True
        ButSplitStop.Enabled = False
        TCSplit.Enabled = True
    End Sub
    Private Sub BrowseFilesToJoin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butadd.Click
        ' In program mode the dialog only lists names containing .RT. Either way the chosen files
        ' are appended to the list.
        OFD.Multiselect = True
        If RBJoinFilesByProgram.Checked Then
            OFD.Filter = "*.RT*.*|*.RT*.*"
        Else
            OFD.Filter = ""
        End If

        If OFD.ShowDialog = DialogResult.OK Then
            AddFilesIntoList(OFD.FileNames, True)
        End If
    End Sub
    ''' <summary>
    ''' Each row holds a blank number column, the full path in subitem 1 and the size in bytes in
    ''' subitem 2. The path is what the join reads. Rows are then re-sorted by path and renumbered.
    ''' </summary>
    Private Sub AddFilesIntoList(ByVal filenames() As String, ByVal Additive As Boolean)
        If Additive = False Then LV.Items.Clear()
        For Each item As String In filenames
            With LV.Items.Add("")
                .SubItems.Add(item)
                .SubItems.Add(CStr(New FileInfo(item).Length))
            End With
        Next
        SortListByColumn(1)
    End Sub

    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        For Each item As ListViewItem In LV.SelectedItems
            item.Remove()
        Next
        UpdateOrder()
    End Sub
    Private Sub Butup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butup.Click
        ' Moving a row changes the join order, so the numbers are rewritten.
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(LV, MoveDirection.Up)
        UpdateOrder()
    End Sub
    Private Sub Butdown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdown.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(LV, MoveDirection.Down)
        UpdateOrder()
    End Sub

    Private Sub LV_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles LV.ColumnClick
        ' Only the path column can be sorted by clicking.
        If e.Column = 1 Then
            SortListByColumn(e.Column)
        End If
    End Sub
    ''' <summary>
    ''' The sorter is removed after sorting. While ListViewItemSorter is set, the ListView re-sorts
    ''' added items itself, which would undo manual moves and drag-drop order.
    ''' </summary>
    Private Sub SortListByColumn(ByVal col As Integer)
        ListSorter.SortColumn = col
        LV.ListViewItemSorter = ListSorter
        LV.Sort()
        LV.ListViewItemSorter = Nothing
        UpdateOrder()
    End Sub

    ''' <summary>
    ''' The number column shows each row's 1-based position, which is the order the join writes the
    ''' files in.
    ''' </summary>
    Private Sub UpdateOrder()
        For i As Integer = 0 To LV.Items.Count - 1
            LV.Items(i).Text = CStr(i + 1)
        Next
    End Sub

    Private Sub Butjoinstart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butjoinstart.Click
        ' Needs at least one file and a target path. Otherwise nothing happens.
        If LV.Items.Count > 0 AndAlso TBJoinInto.TextLength > 0 Then
            Butjoinstart.Enabled = False
            Butjoinstop.Enabled = True
            jointhread = New Thread(AddressOf JoinFilesIntoAFile)
            jointhread.Start()
        End If
    End Sub
    ''' <summary>
    ''' Runs on jointhread. The progress maximum is summed in advance as length \ onemib + 1 per
    ''' file, matching CopyBytes. Each source is copied whole from its start into one destination,
    ''' which stays open across files (closedeststream False) and is closed in Finally. Finally also
    ''' runs on failure or abort.
    ''' </summary>
    Private Sub JoinFilesIntoAFile()
        Dim filejoin As String = TBJoinInto.Text
        Dim dest As IO.FileStream = Nothing
        Try
            Dim sum As Long = 0
            For Each item As ListViewItem In LV.Items
                'theo segment 1MB
                sum += New FileInfo(item.SubItems(1).Text).Length \ onemib + 1
            Next
            Invoke(New MethodInvoker(Sub() PB.Value = 0))
            Invoke(New MethodInvoker(Sub() PB.Maximum = CInt(sum)))
            dest = IO.File.Create(filejoin)
            For Each item As ListViewItem In LV.Items
                Dim sor As New IO.FileStream(item.SubItems(1).Text, IO.FileMode.Open)
                CopyBytes(sor, dest, sor.Length, False)
                sor.Close()
            Next
        Catch ex As Exception
            Invoke(New MethodInvoker(Sub() MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)))
        Finally
            If dest IsNot Nothing Then dest.Close()
            Invoke(New MethodInvoker(Sub()
                                         Butjoinstart.Enabled = True
                                         Butjoinstop.Enabled = False
                                     End Sub))
        End Try
    End Sub
    Private Sub BJoinInto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BJoinInto.Click
        If SFD.ShowDialog <> DialogResult.Cancel Then
            TBJoinInto.Text = SFD.FileName
        End If
    End Sub
    Private Sub Butjoinstop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butjoinstop.Click
        ' Abort raises ThreadAbortException in the worker, so its Finally block still closes the
        ' output file and resets the buttons.
        jointhread.Abort()
        Butjoinstart.Enabled = True
        Butjoinstop.Enabled = False
    End Sub
    ''' <summary>
    ''' In any-files mode every dropped path is added. Otherwise a file is added only if its name
    ''' matches the pattern: at least one character that is not reserved in paths, then any
    ''' character, RT and digits. Dropped rows are numbered by position and are not sorted.
    ''' </summary>
    Private Sub Lib_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV.DragDrop
        Dim temp() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
        If RBJoinAnyFiles.Checked Then
            For Each item As String In temp
                Dim itm As ListViewItem = LV.Items.Add(CType(LV.Items.Count + 1, String))
                itm.SubItems.Add(item)
                itm.SubItems.Add(CStr(New FileInfo(item).Length))
            Next
        Else
            For Each item As String In temp
                Dim filename As String = Path.GetFileName(item)
                If Regex.IsMatch(filename, "([^\\/:*?""<>|]+.RT[0-9]+)") Then
                    Dim itm As ListViewItem = LV.Items.Add(CType(LV.Items.Count + 1, String))
                    itm.SubItems.Add(item)
                    itm.SubItems.Add(CStr(New FileInfo(item).Length))
                End If
            Next
        End If
    End Sub
    Private Sub Lib_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles LV.DragEnter
        ' Only file-drop data is accepted, as a copy. Anything else is refused.
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) = True Then
            e.Effect = DragDropEffects.Copy
        Else : e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Leaving a node copies the label text of LCopyTo into LJoinInto.
    ''' </summary>
    Private Sub MainForm_PropertyChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
        LJoinInto.Text = LCopyTo.Text
    End Sub
    Private Sub MainForm_PropertyChanging(ByVal e As ConfigNode) Implements IMenuVisitor.Visit

    End Sub
    ''' <summary>
    ''' A fixed identifier string returned for this form through IMenuVisitor.GetName.
    ''' </summary>
    Private Function BackGroundID() As String Implements IMenuVisitor.GetName
        Return "FileSplitter.MainForm"
    End Function

End Class
