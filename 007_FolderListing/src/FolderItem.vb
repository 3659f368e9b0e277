Imports System.IO
Imports MineLor.Interop.Enums

''' <summary>
''' An item of the folder tree: a folder or file on disk, or the computer, which holds the drives
''' and has no folder of its own. Its columns are those of a folder's details view.
''' </summary>
Friend Class FolderItem
    Private Shared ReadOnly ColumnNames As String() = {"Name", "Size", "Type", "Date modified", "Date created", "Date accessed", "Attributes"}

    Private ReadOnly _path As String
    Private ReadOnly _isFolder As Boolean

    ''' <summary>
    ''' A file or folder; a path that is neither counts as a file with nothing in it.
    ''' </summary>
    Public Sub New(ByVal path As String)
        _path = path
        _isFolder = Directory.Exists(path)
    End Sub

    ''' <summary>
    ''' A special folder (one that is not on disk, as a user's missing Desktop, holds nothing);
    ''' one with no path (the computer) lists the drives.
    ''' </summary>
    Public Sub New(ByVal folder As CSIDL)
        _path = Environment.GetFolderPath(CType(folder, Environment.SpecialFolder))
        _isFolder = True
    End Sub

    Public ReadOnly Property IsFileSystem As Boolean
        Get
            Return _path.Length > 0
        End Get
    End Property

    Public ReadOnly Property IsFolder As Boolean
        Get
            Return _isFolder
        End Get
    End Property

    Public ReadOnly Property Path As String
        Get
            Return _path
        End Get
    End Property

    ''' <summary>
    ''' The name on disk ("notes.txt"); a drive or other top folder gives its path.
    ''' </summary>
    Public ReadOnly Property Name As String
        Get
            If Not IsFileSystem Then Return "Computer"
            Dim own As String = IO.Path.GetFileName(_path.TrimEnd(IO.Path.DirectorySeparatorChar))
            Return If(own.Length = 0, _path, own)
        End Get
    End Property

    ''' <summary>
    ''' The name as a folder view shows it: files without their extension ("notes").
    ''' </summary>
    Public ReadOnly Property DisplayName As String
        Get
            If _isFolder Then Return Name
            Return IO.Path.GetFileNameWithoutExtension(_path)
        End Get
    End Property

    Public ReadOnly Property IsHidden As Boolean
        Get
            Return IsFileSystem AndAlso (File.GetAttributes(_path) And FileAttributes.Hidden) = FileAttributes.Hidden
        End Get
    End Property

    ''' <summary>
    ''' The names of the details columns, in the order GetColumnText numbers them.
    ''' </summary>
    Public Function GetColumnNames() As List(Of String)
        Return New List(Of String)(ColumnNames)
    End Function

    ''' <summary>
    ''' Column n of the details view: 0 name, 1 size, 2 type, 3 modified, 4 created, 5 accessed,
    ''' 6 attributes; empty for any other number and for the computer.
    ''' </summary>
    Public Function GetColumnText(ByVal column As Integer) As String
        If Not IsFileSystem OrElse Not (_isFolder OrElse File.Exists(_path)) Then Return ""
        Dim info As FileSystemInfo = If(_isFolder, CType(New DirectoryInfo(_path), FileSystemInfo), New FileInfo(_path))
        Select Case column
            Case 0 : Return Name
            Case 1
                If _isFolder Then Return ""
                Return Math.Ceiling(DirectCast(info, FileInfo).Length / 1024).ToString("N0") & " KB"
            Case 2 : Return If(_isFolder, "File folder", (info.Extension.TrimStart("."c).ToUpper() & " File").Trim())
            Case 3 : Return info.LastWriteTime.ToString("g")
            Case 4 : Return info.CreationTime.ToString("g")
            Case 5 : Return info.LastAccessTime.ToString("g")
            Case 6
                Dim attributes As String = ""
                For Each flag As FileAttributes In New FileAttributes() {FileAttributes.ReadOnly, FileAttributes.Hidden, FileAttributes.System, FileAttributes.Archive}
                    If (info.Attributes And flag) = flag Then attributes &= flag.ToString()(0)
                Next
                Return attributes
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' The folders inside, by name; the computer gives its drives.
    ''' </summary>
    Public Function GetFolder(ByVal includeHidden As Boolean) As List(Of FolderItem)
        If Not IsFileSystem Then Return (From drive In DriveInfo.GetDrives() Where drive.IsReady Select New FolderItem(drive.RootDirectory.FullName)).ToList()
        If Not Directory.Exists(_path) Then Return New List(Of FolderItem)
        Return Children(Directory.GetDirectories(_path), includeHidden)
    End Function

    ''' <summary>
    ''' The files inside, by name; patterns such as "*.mp3;*.wma" keep only the files that match one.
    ''' </summary>
    Public Function GetFile(ByVal includeHidden As Boolean, Optional ByVal patterns As String = "*") As List(Of FolderItem)
        If Not Directory.Exists(_path) Then Return New List(Of FolderItem)
        Dim files As New HashSet(Of String)
        For Each pattern As String In patterns.Split(New Char() {";"c}, StringSplitOptions.RemoveEmptyEntries)
            files.UnionWith(Directory.GetFiles(_path, pattern.Trim()))
        Next
        Return Children(files, includeHidden)
    End Function

    Private Shared Function Children(ByVal paths As IEnumerable(Of String), ByVal includeHidden As Boolean) As List(Of FolderItem)
        Return (From p In paths Order By p Select item = New FolderItem(p) Where includeHidden OrElse Not item.IsHidden).ToList()
    End Function
End Class
