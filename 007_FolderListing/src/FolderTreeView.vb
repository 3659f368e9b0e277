Imports System.ComponentModel
Imports MineLor.Interop.Enums

''' <summary>
''' The folder tree: the start folder, its folders and, when asked, its files, each node's Tag its
''' FolderItem and its image the item's index in IconRenderer's list. A folder's items are read
''' when it is first expanded.
''' </summary>
Friend Class FolderTreeView
    Inherits TreeView
    Implements ISupportInitialize

    ''' <summary>
    ''' The start folders offered by name, each the special folder of the same number.
    ''' </summary>
    Public Enum StartDir
        Desktop = Environment.SpecialFolder.Desktop
        MyDocuments = Environment.SpecialFolder.Personal
        MyComputer = Environment.SpecialFolder.MyComputer
    End Enum

    Private _initializing As Boolean
    Private _startDir As StartDir
    Private _startDirectory As String = ""
    Private _fileFilter As String = "*.*"
    Private _showHidden As Boolean
    Private _showFiles As Boolean
    Private _hideSpecialFolders As Boolean
    Private _hideRoot As Boolean
    Private _showRealName As Boolean
    Private _root As TreeNode

    Public Sub New()
        ImageList = IconRenderer.SmallImages
    End Sub

    Public Property TheStartDir As StartDir
        Get
            Return _startDir
        End Get
        Set(ByVal value As StartDir)
            _startDir = value
            _startDirectory = ""
            Reload(Nothing)
        End Set
    End Property

    ''' <summary>
    ''' A folder path to start from instead of TheStartDir; empty leaves TheStartDir in use.
    ''' </summary>
    Public Property StartDirectory As String
        Get
            Return _startDirectory
        End Get
        Set(ByVal value As String)
            _startDirectory = value
            If value.Length > 0 Then Reload(Nothing)
        End Set
    End Property

    ''' <summary>
    ''' Which files show, as "*.mp3;*.wma"; a new filter that keeps files out reloads the tree.
    ''' </summary>
    Public Property FileFilter As String
        Get
            Return _fileFilter
        End Get
        Set(ByVal value As String)
            If String.Compare(_fileFilter, value, True) = 0 Then Return
            _fileFilter = value
            If IsFiltered Then Reload(Nothing)
        End Set
    End Property

    Public ReadOnly Property IsFiltered As Boolean
        Get
            Return _fileFilter.Trim().Length > 0 AndAlso _fileFilter.Trim() <> "*" AndAlso _fileFilter.Trim() <> "*.*"
        End Get
    End Property

    Public Property ShowHidden As Boolean
        Get
            Return _showHidden
        End Get
        Set(ByVal value As Boolean)
            _showHidden = value
        End Set
    End Property

    Public Property ShowFiles As Boolean
        Get
            Return _showFiles
        End Get
        Set(ByVal value As Boolean)
            _showFiles = value
        End Set
    End Property

    ''' <summary>
    ''' Leaves out the places that are no folder on disk (the computer under the desktop).
    ''' </summary>
    Public Property HideSpecialFolders As Boolean
        Get
            Return _hideSpecialFolders
        End Get
        Set(ByVal value As Boolean)
            _hideSpecialFolders = value
        End Set
    End Property

    Public Property ShowRealName As Boolean
        Get
            Return _showRealName
        End Get
        Set(ByVal value As Boolean)
            _showRealName = value
        End Set
    End Property

    ''' <summary>
    ''' Each node's tooltip tells the item's size and dates (read when the nodes are made).
    ''' </summary>
    Public Property ShowInfoTip As Boolean
        Get
            Return ShowNodeToolTips
        End Get
        Set(ByVal value As Boolean)
            ShowNodeToolTips = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the start folder's items at the top instead of the start folder, at once.
    ''' </summary>
    Public Property HideRoot As Boolean
        Get
            Return _hideRoot
        End Get
        Set(ByVal value As Boolean)
            If _hideRoot = value Then Return
            _hideRoot = value
            If _root Is Nothing Then Return
            BeginUpdate()
            If value Then
                Nodes.Clear()
                For Each child As TreeNode In _root.Nodes.Cast(Of TreeNode)().ToArray()
                    child.Remove()
                    Nodes.Add(child)
                Next
            Else
                For Each child As TreeNode In Nodes.Cast(Of TreeNode)().ToArray()
                    child.Remove()
                    _root.Nodes.Add(child)
                Next
                Nodes.Add(_root)
                _root.Expand()
            End If
            EndUpdate()
        End Set
    End Property

    ''' <summary>
    ''' The start folder's node; while HideRoot is on it is not in the tree.
    ''' </summary>
    Public ReadOnly Property RootNode As TreeNode
        Get
            Return _root
        End Get
    End Property

    ''' <summary>
    ''' Reads the tree anew from the start folder (node Nothing), or a node's items anew.
    ''' </summary>
    Public Sub Reload(ByVal node As TreeNode)
        If _initializing Then Return
        If node IsNot Nothing Then
            LoadItems(node)
            Return
        End If
        BeginUpdate()
        Nodes.Clear()
        If _startDirectory.Length > 0 Then
            _root = CreateNode(New FolderItem(_startDirectory))
        Else
            _root = CreateNode(New FolderItem(CType(_startDir, CSIDL)))
        End If
        LoadItems(_root)
        If _hideRoot Then
            For Each child As TreeNode In _root.Nodes.Cast(Of TreeNode)().ToArray()
                child.Remove()
                Nodes.Add(child)
            Next
        Else
            Nodes.Add(_root)
            _root.Expand()
        End If
        EndUpdate()
    End Sub

    Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
        ' A node not yet read holds one empty placeholder node.
        If e.Node.Nodes.Count = 1 AndAlso e.Node.Nodes(0).Tag Is Nothing Then LoadItems(e.Node)
        MyBase.OnBeforeExpand(e)
    End Sub

    Private Sub LoadItems(ByVal node As TreeNode)
        Dim item As FolderItem = DirectCast(node.Tag, FolderItem)
        node.Nodes.Clear()
        ' The desktop holds the computer as well as its own folder's items.
        If item.IsFileSystem AndAlso _startDirectory.Length = 0 AndAlso _startDir = StartDir.Desktop AndAlso node Is _root AndAlso Not _hideSpecialFolders Then
            node.Nodes.Add(CreateNode(New FolderItem(CType(StartDir.MyComputer, CSIDL))))
        End If
        For Each folder As FolderItem In item.GetFolder(_showHidden)
            node.Nodes.Add(CreateNode(folder))
        Next
        If _showFiles Then
            For Each file As FolderItem In item.GetFile(_showHidden, If(IsFiltered, _fileFilter, "*"))
                node.Nodes.Add(CreateNode(file))
            Next
        End If
    End Sub

    Private Function CreateNode(ByVal item As FolderItem) As TreeNode
        Dim node As New TreeNode(If(_showRealName, item.Name, item.DisplayName)) With {.Tag = item}
        node.ImageIndex = If(item.IsFolder, IconRenderer.FolderIndex, IconRenderer.FileIndex)
        node.SelectedImageIndex = node.ImageIndex
        If ShowInfoTip Then node.ToolTipText = InfoTip(item)
        If item.IsFolder Then node.Nodes.Add(New TreeNode())
        Return node
    End Function

    ''' <summary>
    ''' "Size: 1 KB", a line break and "Date modified: ..." for a file; a folder gives its date.
    ''' </summary>
    Private Shared Function InfoTip(ByVal item As FolderItem) As String
        If Not item.IsFileSystem Then Return item.Name
        Dim modified As String = "Date modified: " & item.GetColumnText(3)
        If item.IsFolder Then Return modified
        Return "Size: " & item.GetColumnText(1) & vbCrLf & modified
    End Function

    Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        _initializing = True
    End Sub

    Public Sub EndInit() Implements ISupportInitialize.EndInit
        _initializing = False
        Reload(Nothing)
    End Sub
End Class
