Imports System.IO

Namespace BrokenShortcuts
    ''' <summary>
    ''' The rest of EmptyFolderScanner: its view, its mode and the two searches.
    ''' </summary>
    Partial Friend Class EmptyFolderScanner
        Private folderView As EmptyFolderView
        ''' <summary>
        ''' The view's "no files" choice: folders whose whole tree holds no file.
        ''' </summary>
        Private autoScan As Boolean

        ''' <summary>
        ''' "Empty only": each folder with neither files nor subfolders.
        ''' </summary>
        Private Sub ScanDirectory(ByVal dir As String)
            If Me.isCancelled OrElse Me.ShouldSkipFolder(dir) Then Return
            Try
                Dim subfolders As String() = Directory.GetDirectories(dir)
                If subfolders.Length = 0 AndAlso Not FileSystemHelper.HasFiles(dir) Then
                    Me.AddResult(New FileNameHolder(dir))
                End If
                For Each subfolder As String In subfolders
                    Me.ScanDirectory(subfolder)
                Next
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' "No files": the highest folders of the tree that hold no file at any depth; their
        ''' subfolders go with them.
        ''' </summary>
        Private Sub ScanDirectory(ByVal tree As FolderTreeBuilder)
            If tree.Empty Then
                Me.AddResult(New FileNameHolder(tree.path))
            ElseIf tree.Children IsNot Nothing Then
                For Each child As FolderTreeBuilder In tree.Children
                    Me.ScanDirectory(child)
                Next
            End If
        End Sub

        Partial Private Class FolderTreeBuilder
            ''' <summary>
            ''' The scanner whose cancel and skip rules the tree follows.
            ''' </summary>
            Public Shared EmptyFolder As EmptyFolderScanner
            Public path As String
            ''' <summary>
            ''' No file in this folder nor below it.
            ''' </summary>
            Public Empty As Boolean
            Public Children As FolderTreeBuilder()
        End Class
    End Class
End Namespace
