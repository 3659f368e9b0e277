Imports System.IO
Imports System.Text
Imports Microsoft.Win32

Friend NotInheritable Class CopyPathForm
    Implements IMenuVisitor

    ''' <summary>
    ''' The key is opened or created once and is used by both _LoadValue and LLbdf_LinkClicked.
    ''' </summary>
    Private CopyPathKey As RegistryKey = HandlerKeys.ContextMenuHandlerKey.CreateSubKey("CopyPath")
    Public Sub New()

        ' Hàm này quy định cho form
        InitializeComponent()
    End Sub

    '' Biến dùng để chặn đệ quy
    Private _RBCF As Boolean

    ' Theo dõi thay đổi cột của danh sách đường dẫn
    Private WithEvents Notifier As ColumnSorter

    ''' <summary>
    ''' Hàm đọc các giá trị từ registry
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub _LoadValue()
        ' Khóa _RBCF để chặn đệ quy
        _RBCF = True
        '' Nếu thực sự tồn tại registry
        If Not CopyPathKey Is Nothing Then
            ' A missing value reads as an empty string. The value names must match the ones
            ' written in LLbdf_LinkClicked, including "Subfix".
            Me.TBchar.Text = CStr(CopyPathKey.GetValue("Separator", ""))
            Me.TBpre.Text = CStr(CopyPathKey.GetValue("Prefix", ""))
            Me.TBsub.Text = CStr(CopyPathKey.GetValue("Subfix", ""))
        End If
        ' These are set while _RBCF is True, so the handlers skip rebuilding and the text is built
        ' once after unlocking. The newline option is always selected on load, and a stored
        ' separator only fills TBchar.
        Me.RB1.Checked = True
        Me.CbB.SelectedIndex = 0

        ' Mở khóa
        _RBCF = False

        ' Thực hiện đổi giá trị
        Me.TBchar_TextChanged(Nothing, Nothing)
    End Sub


    Protected Overrides Sub OnLoad( _
                    ByVal e As EventArgs)
        ' Thay đổi text cho các đối tượng trên giao diện
        Me.ToolTip.ApplyTexts()

        ' Thêm các đối tượng chấp nhận sự kiện cho chuỗi đa ngữ
        Me.ItemsChanged.Arrange()

        Me.Notifier = ColumnSorter.Attach(Me.LV, New ColumnSorter.ColumnKind() { _
                    ColumnSorter.ColumnKind.Text, ColumnSorter.ColumnKind.Boolean})
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        ' Lấy đường dẫn từ hàm tiền xử lý
        Dim Arg() As String = Program.GetCmdLine()

        ' Nếu đối số vượt quá 1 (cũng chính là đường dẫn của tệp .exe)
        If Arg.Length > 1 Then
            ' Thực hiện add tất cả đường dẫn vào
            For i As Integer = 1 To Arg.Length - 1
                ' Lưu giá trị vào listviewitem
                Dim Doi As ListViewItem = Me.LV.Items.Add(Arg(i))

                ' Biến IsDirectory cho biết đó có là thư mục hay không
                Dim IsDirectory As Boolean = PathNative.PathIsDirectory(Arg(i))
                ' Lưu giá trị
                Doi.SubItems.Add(IsDirectory)

                ' Thực ra đây cũng là cách phán đoán khác để xác định đó là thư
                ' mục hay không , folder thì có màu xanh còn file thì màu đen
                If IsDirectory = True Then Doi.ForeColor = Color.Blue
            Next
        End If

        ' Thực hiện thi đọc giá trị từ registry
        _LoadValue()
        ' Called last, so Load handlers see the filled list and the loaded values.
        MyBase.OnLoad(e)
    End Sub

    Private Sub _XoaLvsel( _
    ByVal sender As Object, ByVal e As EventArgs) Handles MIdel.Click
        For Each xoa As ListViewItem In Me.LV.SelectedItems
            xoa.Remove()
        Next
        ' The text is rebuilt so the removed paths drop out of it.
        TBchar_TextChanged(Nothing, Nothing)
    End Sub


    Private Sub TBchar_TextChanged( _
        ByVal sender As Object, ByVal e As EventArgs) Handles CbB.SelectedIndexChanged, _
        TBchar.TextChanged, TBpre.TextChanged, TBsub.TextChanged, RB1.CheckedChanged, RB2.CheckedChanged
        ' Trường hợp chặn đệ quy thì thoát sub
        If _RBCF = True Then Exit Sub
        ' Xóa text thông báo
        Me.TB.Clear()
        ' Khai báo biến điều phối , số lần phần tử của listview sẽ xuất hiện
        Dim Build As New StringBuilder

        Dim dxd As String
        If RB1.Checked = True Then
            dxd = ControlChars.NewLine
        Else : dxd = TBchar.Text
        End If

        For Each cac As ListViewItem In Me.LV.Items
            Dim Doi As String = cac.Text
            ' The case numbers follow the order of the CbB items in the designer. Index 0 keeps
            ' the full path unchanged.
            Select Case Me.CbB.SelectedIndex
                Case 1 ' name with extension
                    Doi = Path.GetFileName(Doi)
                Case 2 ' name without extension
                    Doi = Path.GetFileNameWithoutExtension(Doi)
                Case 3 ' extension only
                    Dim _Ex As String = Path.GetExtension(Doi)
                    ' Path.GetExtension keeps the leading dot, so ".txt" becomes "txt". A path
                    ' with no extension yields an empty string.
                    If _Ex.Length > 0 Then
                        Doi = _Ex.Remove(0, 1)
                    Else : Doi = "" : End If
            End Select
            Build.Append(String.Concat(Me.TBpre.Text, Doi, Me.TBsub.Text, dxd))
        Next
        Dim Result As String = Build.ToString
        ' Every item is followed by dxd, so the last one is cut off. For example, "a" and "b" with
        ' ";" give "a;b;", which becomes "a;b". An empty separator leaves nothing to trim.
        If dxd.Length > 0 AndAlso Result.EndsWith(dxd, StringComparison.Ordinal) Then Result = Result.Remove(Result.Length - dxd.Length)
        Me.TB.AppendText(Result)
    End Sub

    Private Sub Butcopy_Click( _
        ByVal sender As Object, ByVal e As EventArgs) Handles Butcopy.Click
        ' Clipboard.SetText throws on an empty string, so it is skipped then. The form still
        ' closes.
        If TB.Text.Length > 0 Then Clipboard.SetText(TB.Text)
        Me.Close()
    End Sub

    Private Sub Buthelp_Click( _
        ByVal sender As Object, ByVal e As EventArgs) Handles Buthelp.Click
        HelpLauncher.ShowHelp("MenuItems")
    End Sub

    Private Sub LLbdf_LinkClicked( _
    ByVal sender As Object, ByVal e As EventArgs) Handles LLbdf.LinkClicked
        If Me.RB1.Checked = True Then
            ' With newline chosen the stored separator is removed, so the next load leaves TBchar
            ' empty. False means a missing value raises no error.
            CopyPathKey.DeleteValue("Separator", False)
        Else : CopyPathKey.SetValue("Separator", Me.TBchar.Text, RegistryValueKind.String)
        End If
        CopyPathKey.SetValue("Prefix", Me.TBpre.Text, RegistryValueKind.String)
        CopyPathKey.SetValue("Subfix", Me.TBsub.Text, RegistryValueKind.String)
    End Sub

    Private Sub CopyPathForm_ColumnChanged( _
    ByVal sender As Object, ByVal e As ColumnSorter.SortChangedEventArgs) Handles Notifier.SortChanged
        Me.TBchar_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub LV_DragEnterEvent( _
        ByVal sender As Object, ByVal e As DragEventArgs) Handles LV.DragEnter
        If e.Data.GetDataPresent(DataFormats.FileDrop, True) Then
            e.Effect = DragDropEffects.Copy

        Else : e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub LV_DragDropEvent( _
        ByVal sender As Object, ByVal e As DragEventArgs) Handles LV.DragDrop
        For Each Doi As String In CType(e.Data.GetData(DataFormats.FileDrop), String())
            Dim item As ListViewItem = Me.LV.Items.Add(Doi)
            Dim IsDirectory As Boolean = PathNative.PathIsDirectory(Doi)
            item.SubItems.Add(IsDirectory)
            If IsDirectory = True Then item.ForeColor = Color.Blue
        Next
        ' The text is rebuilt so the dropped paths appear in it.
        TBchar_TextChanged(Nothing, Nothing)
    End Sub

    Private Sub ApplyChange(ByVal args As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub RevertChange(ByVal args As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetSelectorName() As String Implements IMenuVisitor.GetName
        Return "ShellExtension.CopyPathForm"
    End Function
End Class
