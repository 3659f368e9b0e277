' Lists empty folders under the chosen roots and deletes them permanently. With the view's
' zero-files option on, each root is first built into a FolderTreeBuilder tree that marks which
' folders hold no files at any depth, and that tree goes to ScanDirectory. Otherwise each root
' path goes to ScanDirectory as it is.
Imports System.IO

Namespace BrokenShortcuts
    Partial Friend Class EmptyFolderScanner : Inherits ResultScanner(Of FileNameHolder)

#Region "Properties"
        Public Overrides ReadOnly Property ListView As ListView
            Get
                Return Me.folderView.ResultsView
            End Get
        End Property
        Public Overrides ReadOnly Property Id As String
            Get
                Return "EmptyFolder"
            End Get
        End Property
#End Region

#Region "Common"
        Protected Overrides ReadOnly Property DisplayTitle As String
            Get
                Return "Xóa thư mục rỗng"
            End Get
        End Property
        Protected Overrides ReadOnly Property DisplayDescription As String
            Get
                Return "Có nhiều thư mục nếu xóa có thể gây lỗi"
            End Get
        End Property
        Public Overrides Sub Initialize()
            MyBase.Initialize()
            ' This is read on every Initialize, which Rescan calls before scanning, so a change in
            ' the view takes effect on the next rescan.
            Me.autoScan = Me.folderView.ZeroFilesOnly
        End Sub
#End Region

#Region "Control"
        Protected Overrides Function CreateView() As Control
            Me.folderView = New EmptyFolderView(Me)
            Return Me.folderView
        End Function
        Protected Overrides Function CreateItem(ByVal item As FileNameHolder) As ListViewItem
            Return New ListViewItem(item.FileName)
        End Function
        Protected Overrides Sub RemoveAt(ByVal index As Integer)
            Me.DeleteItemPermanently(Me.Items(index).FileName)
        End Sub
        Protected Overrides Sub ScanFolders(ByVal paths As String())
            If Me.autoScan Then
                ' BuildTree reads cancellation and skip rules through this shared field, so it
                ' must be set before building, and only one scanner can build at a time.
                FolderTreeBuilder.EmptyFolder = Me
                For Each dir As String In paths
                    Me.ScanDirectory(FolderTreeBuilder.BuildTree(dir))
                Next
            Else
                For Each dir As String In paths
                    Me.ScanDirectory(dir)
                Next
            End If
        End Sub
        Partial Private Class FolderTreeBuilder
            Private Sub New()

            End Sub
            Public Shared Function BuildTree(ByVal dir As String) As FolderTreeBuilder
                Dim result As New FolderTreeBuilder
                result.path = dir
                ' A cancelled or skipped folder comes back with no children and Empty left False,
                ' so it never counts as empty.
                If Not EmptyFolder.isCancelled AndAlso Not EmptyFolder.ShouldSkipFolder(dir) Then
                    Try
                        If Not FileSystemHelper.HasFiles(dir) Then
                            result.Empty = True
                        End If
                        Dim sfd As String() = Directory.GetDirectories(dir)
                        result.Children = New FolderTreeBuilder(sfd.Length - 1) {}
                        For i As Integer = 0 To sfd.Length - 1
                            result.Children(i) = BuildTree(sfd(i))
                            ' A folder stays empty only if it has no files and every subfolder is
                            ' empty. If A has no files but child B holds one, B.Empty is False, so
                            ' A.Empty becomes False. Every child is still built, so the whole tree
                            ' is there.
                            If result.Empty Then
                                If Not result.Children(i).Empty Then
                                    result.Empty = False
                                End If
                            End If
                        Next
                    Catch
                        ' An unreadable folder is marked not empty, so it is never offered for
                        ' deletion.
                        result.Empty = False
                    End Try
                End If
                Return result
            End Function
        End Class
#End Region

    End Class 'Remove empty folder
End Namespace
