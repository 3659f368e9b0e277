' Shows and edits the queue of paths to remove at restart. The upper list takes paths from the
' command line and schedules each one through MoveFileEx. The lower list mirrors the Session
' Manager PendingFileRenameOperations value and can be pruned and written back. The constructor
' loads the registry list first and the command-line list second, and the registry key opened at
' load stays in Key for the reset and save buttons. Blue text marks a directory in both lists, and
' the scheduling step reads that colour to choose between directory and file attribute handling.
Imports System.IO.Path
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.Win32
Imports ResourceKeys

Public Class DeleteOnRebootForm
    Implements IMenuVisitor

    Dim CoTheDung As Boolean
    'Chìa khóa
    Dim Key As RegistryKey
    ''' <summary>
    ''' Used only as the flags argument to MoveFileEx in OkButton_Click, not as a registry root.
    ''' </summary>
    Const HKEY_LOCAL_MACHINE As Integer = 4

    Public Sub New()
        InitializeComponent()
        LanguageHelper.LoadTexts()
        LanguageHelper.ApplyTexts()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        LoadPendingFileRenameOperations()
        Khaibao()
    End Sub

    Private Sub LoadPendingFileRenameOperations()
        ' The key is opened writable, and CoTheDung as left after this call decides whether the
        ' lower list's edit, save and reset buttons work.
        Key = RegistryHelper.TryOpenOrCreateKey("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Control\Session Manager", CoTheDung, True)
        DeleteTwoButton.Enabled = CoTheDung
        OkButtonTwo.Enabled = CoTheDung
        ResetButton.Enabled = CoTheDung

        ListTwo.Items.Clear()
        ' The value holds source and target pairs: each even index starts a row and the following
        ' odd entry becomes its second column, so {"X", "Y", "Z", "W"} gives two rows, X|Y and
        ' Z|W.
        Dim kqua() As String = CType(Key.GetValue("PendingFileRenameOperations"), String())
        If kqua Is Nothing Then Exit Sub
        If kqua.Length = 0 Then Exit Sub
        Dim itm As ListViewItem = Nothing
        'Chạy vòng lặp duyệt qua các phần tử chẵn
        For Temp As Integer = 0 To kqua.Length - 1
            Dim ElementName As String = kqua(Temp)
            If Temp Mod 2 = 0 Then
                itm = ListTwo.Items.Add(ElementName)
                If PathNative.PathIsDirectory(ElementName) Then itm.ForeColor = Color.Blue
                itm.ImageIndex = 0
            Else
                itm.SubItems.Add(ElementName)
            End If
        Next
    End Sub

    Private Sub Khaibao()
        Dim A() As String = CommandLineLauncher.Context().CommandLine
        ' Index 0 is skipped by the loop below, so a one-element command line means nothing to
        ' queue, and the image list is then left untouched.
        If A.Length = 1 Then Exit Sub

        ' The order of these adds sets the status indexes used later: 0 queued, 1 done, 2 error, 3
        ' warning.
        Icons.Images.Add(ShellUiResources.DeleteOnReboot_Col)
        Icons.Images.Add(ShellUiResources.GoodBitmap)
        Icons.Images.Add(SystemIcons.Error)
        Icons.Images.Add(SystemIcons.Warning)
        Dim item As ListViewItem
        Dim Fold As New List(Of String)
        For Temp As Integer = 1 To A.Length - 1
            Dim s As String = A(Temp)
            If PathNative.PathIsDirectory(s) Then
                ' A folder's contents are listed file by file across all subfolders, and the
                ' folders themselves are added only after every argument is processed, so all
                ' files precede all directories.
                For Each Files As String In System.IO.Directory.GetFiles(s, "*", SearchOption.AllDirectories)
                    item = ListOne.Items.Add(Files)
                    item.ImageIndex = 0
                Next
                Fold.Add(s)
            Else
                item = ListOne.Items.Add(s)
                item.ImageIndex = 0
            End If


        Next
        For Each s As String In Fold
            ' The traversal lists children before parents, so C:\A with subfolder B yields C:\A\B
            ' then C:\A, and each parent is queued after its contents.
            For Each Dirs As String In LayToanBoThuMucTrongThuMucNguon(s)
                item = ListOne.Items.Add(Dirs)
                item.ImageIndex = 0
                item.ForeColor = Color.Blue
            Next
        Next
    End Sub

    Private Sub DeleteOneButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteOneButton.Click
        For Each item As ListViewItem In ListOne.SelectedItems
            item.Remove()
        Next
    End Sub
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.Close()
    End Sub
    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        For Each item As ListViewItem In ListOne.Items
            ' Each entry is scheduled with a null destination, and the calls follow the list's
            ' display order.
            Dim Kqua As Boolean = DriveApi.MoveFileEx(item.Text, Nothing, HKEY_LOCAL_MACHINE)
            If Kqua Then
                If AttributeCheckBox.Checked Then
                    Try
                        ' Blue text is the directory marker set when the lists were filled.
                        pBoMayRoofThuocTinhCuaTapTin(item.ForeColor = Color.Blue, item.Text)
                        item.ImageIndex = 1
                    Catch ex As Exception
                        item.BackColor = Color.OrangeRed
                        item.ImageIndex = 3
                    End Try
                Else
                    item.ImageIndex = 3
                End If

            Else
                item.BackColor = Color.Red
                item.ImageIndex = 2
            End If
        Next

        ' Reloads the lower list so it shows the registry value including the entries just
        ' scheduled.
        LoadPendingFileRenameOperations()
    End Sub
    ' Lấy toàn bộ các thư mục trong thư mục nguồn , đệ qui
    Private Function LayToanBoThuMucTrongThuMucNguon(ByVal ThuMucNguon As String) As String()
        'Mảng chứa các tên thư mục
        Dim d As New List(Of String)
        'Các thư mục con
        For Each Fold As String In Directory.GetDirectories(ThuMucNguon)
            d.AddRange(LayToanBoThuMucTrongThuMucNguon(Fold))
        Next
        'Lưu bản thân thư mục nguồn
        d.Add(ThuMucNguon)
        Return d.ToArray
    End Function
    Private Sub pBoMayRoofThuocTinhCuaTapTin(ByVal aaa As Boolean, ByVal TenTapTinMuonBoThuocTinh As String)
        Const ThuocTinhCanBo As FileAttributes = FileAttributes.ReadOnly Or FileAttributes.Hidden Or FileAttributes.System
        If aaa Then
            ' Thư mục
            With New DirectoryInfo(TenTapTinMuonBoThuocTinh)
                Dim Attr As FileAttributes = .Attributes
                ' Clears only the masked bits: ReadOnly|Archive (33) And 7 gives 1, and 33 Xor 1
                ' leaves 32, Archive alone.
                .Attributes = Attr Xor (Attr And ThuocTinhCanBo)
            End With
        Else
            ' Tập tin
            With New FileInfo(TenTapTinMuonBoThuocTinh)
                Dim Attr As FileAttributes = .Attributes
                .Attributes = Attr Xor (Attr And ThuocTinhCanBo)
            End With

        End If

    End Sub

    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        'Reset lại giá trị
        Try
            ' Passing False keeps a missing value from raising an exception.
            Key.DeleteValue("PendingFileRenameOperations", False)
            ListTwo.Items.Clear()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub DeleteTwoButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteTwoButton.Click
        For Each item As ListViewItem In ListTwo.SelectedItems
            item.Remove()
        Next
    End Sub

    Private Sub OkButtonTwo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButtonTwo.Click
        Dim A As New List(Of String)
        For Each item As ListViewItem In ListTwo.Items
            A.Add(item.Text)
            A.Add(item.SubItems(1).Text)
        Next
        ' Rebuilds the pairs in list order, so removed rows vanish from the value, and an empty
        ' list writes an empty multi-string.
        Key.SetValue("PendingFileRenameOperations", A.ToArray, RegistryValueKind.MultiString)
    End Sub

    ''' <summary>
    ''' Visit and Leave have empty bodies, so this form only supplies its name to the visitor.
    ''' </summary>
    Private Sub HandleBuilder(ByVal e As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub HandleStrings(ByVal e As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    Private Function GetCommonCode() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.DeleteOnRebootForm"
    End Function
End Class
