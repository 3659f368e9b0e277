' Lists the loaded registry hives, writes rebuilt copies of the checked ones, compares their sizes
' with the originals, and then swaps those copies in. The constructor fills Items once, deletes
' leftover .bak files and fills the list view. Each list item's Tag carries its LoadedHive so the
' later steps can read it back. The build button starts a BackgroundWorker that exports each
' checked hive to a .tmp file, sends every control change back through Invoke, and enables the
' accept button when it finishes. Accepting replaces each hive from its .tmp file and leaves a
' .bak beside it; closing the form deletes any .tmp files still present.
Option Strict On
Option Explicit On
Option Infer On

Imports System.ComponentModel
Imports System.IO
Imports System.Security.Principal

Friend NotInheritable Class MainForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Suffixes appended to a hive's full file path, so each hive's temporary and backup files sit
    ''' next to it, as in path &amp; ".tmp".
    ''' </summary>
    Private Const TempExtension As String = ".tmp"
    Private Const BackupExtension As String = ".bak"
    ''' <summary>
    ''' The order matches the subitems added in AddItemToListView, so NewSize, Percent and Status
    ''' equal the literal indices 3, 4 and 5 used below.
    ''' </summary>
    Private Enum ColumnIndex As Integer
        Name
        Path
        CurrentSize
        NewSize
        Percent
        Status
    End Enum
    Private ReadOnly Strg() As String
    Private ReadOnly Items() As LoadedHive

    Sub New()
        Strg = New String() _
        { _
            "Bạn nên đóng tất cả các chương trình khác trước khi tiếp tục , cũng đừng làm gì trong lúc chương trình đang chạy", _
            "Đang tạo mới tập tin" & ControlChars.NewLine & "{0}", _
            "Xong rồi , có thể giảm được tất cả {0} KB" & ControlChars.NewLine & "Chọn những tập tin bạn muốn dùng và bấm 'chấp nhận ...'", _
            "Xong rồi , bạn cần khởi động lại", _
            "Bạn cần khởi động lại sau khi tạo mới tập tin" & ControlChars.NewLine & "{0}", _
            "Bạn chưa tạo mới tập tin {0}" _
        }
        Me.InitializeComponent()
        Me.LV.InitializeStyle()
        FormRegistry.RegisterStrings(Strg, "RenewRegistry.Strings")
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        'check for privilege
        Try
            ' A failure here only shows a message and construction goes on, so later file and hive
            ' calls may still fail.
            ListViewHelper.EnablePrivilege("SeRestorePrivilege")
            ListViewHelper.EnablePrivilege("SeBackupPrivilege")
        Catch ex As Exception
            MessageBox.Show("You don't have required privilege to use this program , make sure that you run this program as a member of administrator group", "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        'get available registry files
        Items = LoadedHive.GetLoadedHives
        'remove backup 
        RemoveAllBackupFile()
        ' Items must already be loaded here, because both removal of backups and filling the list
        ' walk it.
        AddItemToListView()
    End Sub

    Protected Overrides Sub OnClosed(e As EventArgs)
        ' Deletes the .tmp copies that were built but never used for a replacement.
        Call Me.RemoveAllTempFile()
        MyBase.OnClosed(e)
    End Sub

    Private Sub RemoveAllTempFile()
        For Each item As LoadedHive In Items
            Try
                If System.IO.File.Exists(item.FilePath & TempExtension) Then
                    System.IO.File.Delete(item.FilePath & TempExtension)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub

    Private Sub RemoveAllBackupFile()
        For Each item As LoadedHive In Items
            Try
                If System.IO.File.Exists(item.FilePath & BackupExtension) Then
                    System.IO.File.Delete(item.FilePath & BackupExtension)
                End If
            Catch ex As Exception
                ' Only a failed delete is reported; the loop moves on to the next hive.
                MessageBox.Show(Strg(4).Replace("{0}", item.FilePath))
            End Try
        Next
    End Sub

    Private Sub AddItemToListView()
        Dim LVI As ListViewItem
        For Each item As LoadedHive In Items
            LVI = LV.Items.Add(item.HiveName)
            LVI.SubItems.Add(item.FilePath)
            ' Only hives whose file exists start checked, and missing ones are also drawn red.
            LVI.Checked = item.FileExists
            ' Integer division gives whole KB, so 5,000,000 bytes shows as 4882.
            LVI.SubItems.Add((item.FileSize \ 1024).ToString)
            If Not item.FileExists Then LVI.ForeColor = Color.Red
            LVI.SubItems.Add((item.FileSize \ 1024).ToString) 'New Size
            LVI.SubItems.Add(100.ToString)
            LVI.SubItems.Add("")
            LVI.Tag = item
        Next
    End Sub

    Private Sub Talk_To_User_Dialog(ByVal sender As Object, ByVal e As EventArgs) Handles ButBuild.Click
        ' Nothing starts when no item is checked or the user cancels the prompt.
        If LV.CheckedItems.Count > 0 AndAlso MessageBox.Show(Strg(0), "", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.OK Then
            Dim BGW As New BackgroundWorker
            AddHandler BGW.DoWork, AddressOf Build_RegNewFile
            BGW.RunWorkerAsync()
        End If
    End Sub

    Private Sub Build_RegNewFile(ByVal sender As Object, ByVal e As DoWorkEventArgs)
        Dim SizeOnDisk As Long
        Dim SizeGot As Long
        ' The build runs on the worker's thread, so the controls are changed on the window's.
        Invoke(New MethodInvoker(Sub()
        PB.Value = 0
        ' One step per checked item, matching the PerformStep call at the end of each loop pass.
        PB.ProgressBar.Maximum = LV.CheckedItems.Count
        Me.TopMost = True
                                 End Sub))
        Call Build_RegNewFile(SizeOnDisk, SizeGot)
        Invoke(New MethodInvoker(Sub()
        Me.TopMost = False
        ' The bytes saved are turned into whole KB: 10,485,760 on disk minus 8,388,608 built gives
        ' 2,097,152, shown as 2048.
        Slb.Text = Strg(2).Replace("{0}", ((SizeOnDisk - SizeGot) \ 1024).ToString)
        ButOK.Enabled = True
                                 End Sub))
    End Sub

    ''' <summary>
    ''' Both totals start at zero and add up every hive that exported without error, including those
    ''' with no change in size.
    ''' </summary>
    Private Sub Build_RegNewFile(ByRef SizeOnDisk As Long, ByRef SizeGot As Long)
        Dim tempfile As String
        SizeOnDisk = 0
        SizeGot = 0
        For Each i As ListViewItem In LV.CheckedItems
            With DirectCast(i.Tag, LoadedHive)
                tempfile = .FilePath & TempExtension
                ' The text is built outside the lambda, so each Invoke shows the path for its own
                ' pass.
                Dim status As String = Strg(1).Replace("{0}", .FilePath)
                Invoke(New MethodInvoker(Sub() Slb.Text = status))
                Try
                    Dim newFileSize As Long = 0
                    .ExportHive(tempfile, newFileSize)
                    SizeOnDisk += .FileSize
                    SizeGot += newFileSize
                    ' A hive with no size change is unchecked, so Replace_RegFile will skip it;
                    ' Exit Try leaves its size columns unchanged.
                    If newFileSize = .FileSize Then
                        'no gain
                        Invoke(New MethodInvoker(Sub() i.Checked = False))
                        Exit Try
                    End If
                    Dim size As Long = .FileSize
                    Invoke(New MethodInvoker(Sub()
                    ' This is floating-point division, so the new size may show a fractional KB
                    ' value.
                    i.SubItems(3).Text = CStr(newFileSize / 1024)
                    ' For example, 6,000,000 of 8,000,000 bytes gives 75, rounded to one decimal
                    ' place.
                    i.SubItems(4).Text = CStr(Math.Round(newFileSize / size * 100, 1))
                                             End Sub))
                Catch ex As Win32Exception
                    Invoke(New MethodInvoker(Sub()
                    i.SubItems(5).Text = ex.Message
                    i.Checked = False
                                             End Sub))
                End Try
            End With
            ' The bar advances for every item, whether it failed or not.
            Invoke(New MethodInvoker(AddressOf PB.PerformStep))
        Next i
    End Sub

    ''' <summary>
    ''' Runs on the window's thread, so it changes controls directly and the form stays blocked
    ''' until every checked hive is handled.
    ''' </summary>
    Private Sub Replace_RegFile(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click
        If LV.CheckedItems.Count > 0 Then
            PB.Value = 0
            PB.ProgressBar.Maximum = LV.CheckedItems.Count
            For Each i As ListViewItem In LV.CheckedItems
                With DirectCast(i.Tag, LoadedHive)
                    Dim tempfile As String = .FilePath & TempExtension
                    If System.IO.File.Exists(tempfile) Then
                        Dim BackupFile As String = .FilePath & BackupExtension
                        Try
                            ' Each hive keeps a .bak copy, which the next start-up deletes through
                            ' RemoveAllBackupFile.
                            .ReplaceSubKey(tempfile, BackupFile)
                        Catch ex As Win32Exception
                            i.SubItems(5).Text = ex.Message
                        End Try
                    Else
                        ' A hive that has no built copy is reported and skipped, and the loop goes
                        ' on.
                        MessageBox.Show(Strg(5).Replace("{0}", .FilePath))
                    End If
                End With
                PB.PerformStep()
            Next i
            ' The finish message is shown even when some items failed; their errors stay in the
            ' Status column.
            Slb.Text = Strg(3)
            MessageBox.Show(Strg(3), "", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub ILocalizedForm_BeforeLocalize(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub ILocalizedForm_AfterLocalize(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function ILocalizedForm_GetFormKey() As String Implements IMenuVisitor.GetName
        ' Returns the fixed key that identifies this form.
        Return "RenewRegistry.MainForm"
    End Function

End Class
