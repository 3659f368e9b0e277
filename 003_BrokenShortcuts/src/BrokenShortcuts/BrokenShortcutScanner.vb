Imports System.IO

Namespace BrokenShortcuts
    ''' <summary>
    ''' Finds shortcuts (.lnk) whose target is gone, in the chosen folders or, with the view's
    ''' "common folders" box, in the desktops and start menus.
    ''' </summary>
    Friend NotInheritable Class BrokenShortcutScanner : Inherits ResultScanner(Of ShortcutItem)

        Private ReadOnly host As MainForm
        Private shortcutView As BrokenShortcutScannerControl
        Private commonPath As Boolean

        Public Sub New(ByVal host As MainForm)
            Me.host = host
        End Sub

        Public Overrides ReadOnly Property ListView As ListView
            Get
                Return Me.shortcutView.ListView
            End Get
        End Property
        Public Overrides ReadOnly Property Id As String
            Get
                Return "BrokenShortcut"
            End Get
        End Property
        Protected Overrides ReadOnly Property DisplayTitle As String
            Get
                Return "Xóa lối tắt hỏng"
            End Get
        End Property
        Public Overrides Sub Initialize()
            MyBase.Initialize()
            Me.commonPath = Me.shortcutView.CommonPath
        End Sub

        Protected Overrides Function CreateView() As Control
            Me.shortcutView = New BrokenShortcutScannerControl(Me.host)
            Return Me.shortcutView
        End Function
        Protected Overrides Function CreateItem(ByVal item As ShortcutItem) As ListViewItem
            Return New ListViewItem(New String() {item.FullPath, item.TargetPath})
        End Function
        Protected Overrides Sub RemoveAt(ByVal index As Integer)
            Me.DeleteItem(Me.Items(index).FullPath)
        End Sub
        Protected Overrides Sub ScanFolders(ByVal paths As String())
            If Me.commonPath Then
                paths = New String() {Environment.GetFolderPath(Environment.SpecialFolder.Desktop), Environment.GetFolderPath(Environment.SpecialFolder.CommonDesktopDirectory), Environment.GetFolderPath(Environment.SpecialFolder.StartMenu), Environment.GetFolderPath(Environment.SpecialFolder.CommonStartMenu)}
            End If
            For Each dir As String In paths
                If dir.Length > 0 Then Me.ScanFolder(dir)
            Next
        End Sub

        Private Sub ScanFolder(ByVal dir As String)
            If Me.isCancelled OrElse Me.ShouldSkipFolder(dir) Then Return
            Try
                For Each link As String In Directory.GetFiles(dir, "*.lnk")
                    If Me.ShouldSkipFile(link) Then Continue For
                    ' A file that is no readable shortcut is left alone.
                    Try
                        Dim target As String = New c.ShellLink(link).TargetPath
                        If Not String.IsNullOrEmpty(target) AndAlso Not File.Exists(target) AndAlso Not Directory.Exists(target) Then
                            Me.AddResult(New ShortcutItem(link, target))
                        End If
                    Catch
                    End Try
                Next
                For Each subfolder As String In Directory.GetDirectories(dir)
                    Me.ScanFolder(subfolder)
                Next
            Catch
            End Try
        End Sub
    End Class

    ''' <summary>
    ''' A shortcut and the path it points to.
    ''' </summary>
    Friend NotInheritable Class ShortcutItem
        Public ReadOnly FullPath As String
        Public ReadOnly TargetPath As String

        Public Sub New(ByVal fullPath As String, ByVal targetPath As String)
            Me.FullPath = fullPath
            Me.TargetPath = targetPath
        End Sub
    End Class
End Namespace
