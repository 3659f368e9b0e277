' Holds shell helpers for folders, monitors and configuration trees. DirectoryEntries lists a
' folder's files, its subfolders or both, as names or as full paths. It acts as its own enumerator
' around a native find handle, so each instance is enumerated once and must be disposed to close
' the handle. DesktopWindowList is one shared instance that records each display monitor, the
' primary monitor and the smallest left and top edges, and it captures the desktop into bitmaps.
' ConfigNode's NodeCollection and SettingCollection reject names already present, compared
' ignoring case under the current culture, and find, create or remove entries by name.
Imports System.Drawing.Imaging
Imports System.IO
Imports App.Collections
Imports App.Shell.a
Imports App.Shell.a.b

Namespace App.Shell

    Partial Public NotInheritable Class DirectoryEntries
        Implements IEnumerator(Of String), IEnumerable(Of String)

        ''' <summary>
        ''' Each factory method picks an EntryKind, and each throws DirectoryNotFoundException when
        ''' the folder does not exist.
        ''' </summary>
        Public Shared Function Files(ByVal folder As String, ByVal fullPaths As Boolean) As DirectoryEntries
            Return New DirectoryEntries(folder, fullPaths, EntryKind.Files)
        End Function

        Public Shared Function Directories(ByVal folder As String, ByVal fullPaths As Boolean) As DirectoryEntries
            Return New DirectoryEntries(folder, fullPaths, EntryKind.Directories)
        End Function

        Public Shared Function Entries(ByVal folder As String, ByVal fullPaths As Boolean) As DirectoryEntries
            Return New DirectoryEntries(folder, fullPaths, EntryKind.All)
        End Function

        Private Sub New(ByVal folder As String, ByVal fullPaths As Boolean, ByVal kind As EntryKind)
            If Not Directory.Exists(folder) Then
                Throw New DirectoryNotFoundException()
            End If
            Me.directoryPath = folder
            Me.returnFullPaths = fullPaths
            Me.kind = kind
            Me.current = Nothing
            Me.firstMove = True
        End Sub

        ''' <summary>
        ''' Returns the found name, joined to the folder with Path.Combine when full paths were
        ''' requested.
        ''' </summary>
        Private ReadOnly Property CurrentPath As String Implements IEnumerator(Of String).Current
            Get
                If Me.returnFullPaths Then
                    Return Path.Combine(Me.directoryPath, Me.current.FileName)
                End If
                Return Me.current.FileName
            End Get
        End Property

        Private ReadOnly Property CurrentObject As Object Implements IEnumerator.Current
            Get
                Return DirectCast(Me, IEnumerator(Of String)).Current
            End Get
        End Property

        ''' <summary>
        ''' Reset is not supported, so an instance cannot restart and a new one is needed to
        ''' enumerate again.
        ''' </summary>
        Private Sub Reset() Implements IEnumerator.Reset
            Throw New NotSupportedException()
        End Sub

        ''' <summary>
        ''' Closes the find handle once, and the disposed flag keeps a second Dispose from closing
        ''' it again.
        ''' </summary>
        Protected Sub Dispose2(ByVal disposing As Boolean)
            If Not Me.disposed Then
                FileSearchNative.FindClose(Me.findHandle)
            End If
            Me.disposed = True
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Me.Dispose2(True)
            GC.SuppressFinalize(Me)
        End Sub

        ''' <summary>
        ''' Returns the instance itself, so each loop over it shares one position.
        ''' </summary>
        Public Function GetEnumerator() As IEnumerator(Of String) Implements IEnumerable(Of String).GetEnumerator
            Return Me
        End Function

        Public Function GetNonGenericEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.GetEnumerator()
        End Function

        Private directoryPath As String
        Private returnFullPaths As Boolean
        Private kind As EntryKind
        Private current As FindFileData
        Private findHandle As IntPtr
        Private firstMove As Boolean
        Private disposed As Boolean = False
    End Class

    Partial Public NotInheritable Class DesktopWindowList
        Implements IEnumerable(Of DisplayMonitor)

        ''' <summary>
        ''' The single instance is built here, and its constructor runs LoadScreens, so monitor data
        ''' is gathered when the class is first used.
        ''' </summary>
        Shared Sub New()
            DesktopWindowList.instance = New DesktopWindowList()
        End Sub

        Friend Shared instance As DesktopWindowList

        Private Sub New()
            Me.LoadScreens()
        End Sub

        ''' <summary>
        ''' Handles one monitor per call. Each monitor gets the next index, the primary one is kept
        ''' as ActiveItem, and left and top shrink to the smallest edges seen, so monitors at x 0
        ''' and -1920 leave left at -1920. Returning True lets the enumeration continue.
        ''' </summary>
        Private Function EnumCallback(ByVal handle As IntPtr, ByVal hdc As IntPtr, ByRef area As Global.Shell.a.b.MenuItem, ByVal data As IntPtr) As Boolean
            Dim info As New DisplayMonitor(handle, Me.windows.Count)
            If info.IsPrimary Then
                Me.activeWindow = info
            End If
            Me.windows.Add(info)
            If Me.left > info.Bounds.Left Then
                Me.left = info.Bounds.Left
            End If
            If Me.top > info.Bounds.Top Then
                Me.top = info.Bounds.Top
            End If
            Return True
        End Function

        Public ReadOnly Property Count As Integer
            Get
                Return Me.windows.Count
            End Get
        End Property

        Public ReadOnly Property GetWindow(ByVal index As Integer) As DisplayMonitor
            Get
                Return Me.windows(index)
            End Get
        End Property

        Private Function GetNonGenericEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Me.windows.GetEnumerator()
        End Function

        Private Function GetGenericEnumerator() As IEnumerator(Of DisplayMonitor) Implements IEnumerable(Of DisplayMonitor).GetEnumerator
            Return Me.windows.GetEnumerator()
        End Function

        Public ReadOnly Property ScreenSize As Size
            Get
                Return Me.totalSize
            End Get
        End Property

        ''' <summary>
        ''' Its origin is the smallest left and top edge found, so it is negative when a monitor
        ''' lies left of or above the primary.
        ''' </summary>
        Public ReadOnly Property Bounds As Rectangle
            Get
                Return New Rectangle(Me.left, Me.top, Me.ScreenSize.Width, Me.ScreenSize.Height)
            End Get
        End Property

        Public ReadOnly Property ActiveItem As DisplayMonitor
            Get
                Return Me.activeWindow
            End Get
        End Property

        Public Function CaptureScreen() As Bitmap
            Dim shot As Bitmap
            Dim canvas As Graphics
            ' Copies a ScreenSize area starting at the desktop origin (left, top) into the bitmap's top-left
            ' corner. The caller owns the returned bitmap and must dispose it.
            shot = New Bitmap(Me.ScreenSize.Width, Me.ScreenSize.Height, PixelFormat.Format32bppArgb)
            canvas = Graphics.FromImage(shot)
            canvas.CopyFromScreen(Me.left, Me.top, 0, 0, shot.Size)
            canvas.Dispose()
            Return shot
        End Function

        ''' <summary>
        ''' Clears the bitmap to background before copying, so it starts in that color beneath the
        ''' screen copy. The caller disposes the result.
        ''' </summary>
        Public Function CaptureScreen(ByVal background As Color) As Bitmap
            Dim shot As Bitmap
            Dim canvas As Graphics
            shot = New Bitmap(Me.ScreenSize.Width, Me.ScreenSize.Height, PixelFormat.Format32bppArgb)
            canvas = Graphics.FromImage(shot)
            canvas.Clear(background)
            canvas.CopyFromScreen(Me.left, Me.top, 0, 0, shot.Size)
            canvas.Dispose()
            Return shot
        End Function

        ''' <summary>
        ''' Captures at full size, then resizes into a new width-by-height bitmap and disposes the
        ''' full-size one. The caller owns the result.
        ''' </summary>
        Public Function CaptureScaled(ByVal width As Integer, ByVal height As Integer) As Bitmap
            Dim shot As Bitmap
            Dim canvas As Graphics
            Dim scaled As Bitmap
            shot = New Bitmap(Me.ScreenSize.Width, Me.ScreenSize.Height, PixelFormat.Format32bppArgb)
            canvas = Graphics.FromImage(shot)
            canvas.CopyFromScreen(Me.left, Me.top, 0, 0, shot.Size)
            canvas.Dispose()
            scaled = New Bitmap(shot, width, height)
            shot.Dispose()
            Return scaled
        End Function

        Friend windows As List(Of DisplayMonitor) = New List(Of DisplayMonitor)()
        Friend totalSize As Size
        Friend left As Integer
        Friend top As Integer
        Friend activeWindow As DisplayMonitor
    End Class

    Partial Public NotInheritable Class ConfigNode

        Partial Public NotInheritable Class NodeCollection
            Inherits ResizableList(Of ConfigNode)

            ''' <summary>
            ''' Keeps the owning node so Add can set each child's parent.
            ''' </summary>
            Friend Sub New(ByVal owner As ConfigNode)
                Me.ownerNode = owner
            End Sub

            ''' <summary>
            ''' Shadows the base Owner comparer only for code typed as NodeCollection.
            ''' ResizableList's own IndexOf still uses the comparer.
            ''' </summary>
            Public Shadows ReadOnly Property Owner As ConfigNode
                Get
                    Return Me.ownerNode
                End Get
            End Property

            ''' <summary>
            ''' Scans for a name that is equal ignoring case under the current culture and throws
            ''' IOException on a match. The parent is set only after the base Add succeeds.
            ''' </summary>
            Public Overrides Sub Add(ByVal node As ConfigNode)
                Dim name As String = node.Name
                Dim existing As ConfigNode
                For Each existing In Me
                    If String.Compare(existing.Name, name, StringComparison.CurrentCultureIgnoreCase) = 0 Then
                        Throw New IOException("A node with same name has existed : " & name)
                    End If
                Next
                MyBase.Add(node)
                node.parentNode = Me.ownerNode
            End Sub

            Public Function AddNamed(ByVal name As String) As ConfigNode
                Dim node As New ConfigNode With {.Name = name}
                Me.Add(node)
                Return node
            End Function

            ''' <summary>
            ''' Walks one name per level. For example, ("a","b") finds a here and then b among a's
            ''' children. An empty path or any missing level gives Nothing.
            ''' </summary>
            Public Function FindByPath(ByVal ParamArray path As String()) As ConfigNode
                If path.Length = 0 Then
                    Return Nothing
                End If
                Dim node As ConfigNode = Me.FindByName(path(0))
                For i As Integer = 1 To path.Length - 1
                    If node Is Nothing Then
                        Return Nothing
                    End If
                    node = node.Nodes.FindByName(path(i))
                Next
                Return node
            End Function

            ''' <summary>
            ''' Adds through Add, so a new node gets its parent set and passes the duplicate check.
            ''' </summary>
            Public Function GetOrCreate(ByVal name As String) As ConfigNode
                Dim node As ConfigNode = Me.FindByName(name)
                If node Is Nothing Then
                    node = New ConfigNode()
                    node.Name = name
                    Me.Add(node)
                End If
                Return node
            End Function

            ''' <summary>
            ''' Creates each missing level along the path and returns the deepest node. path needs
            ''' at least one name, because path(0) is read first.
            ''' </summary>
            Public Overloads Function AddRange(ByVal path As String()) As ConfigNode
                Dim node As ConfigNode = Me.GetOrCreate(path(0))
                For i As Integer = 1 To path.Length - 1
                    node = node.Nodes.GetOrCreate(path(i))
                Next
                Return node
            End Function

            Public Function RemoveByName(ByVal name As String) As Boolean
                Dim index As Integer = Me.IndexOfName(name)
                If index >= 0 Then
                    Me.RemoveAt(index)
                    Return True
                End If
                Return False
            End Function

            Private ownerNode As ConfigNode
        End Class

        Public NotInheritable Class SettingCollection
            Inherits ResizableList(Of ConfigSetting)

            ''' <summary>
            ''' Applies the same duplicate-name rule as NodeCollection.Add, with no parent to set.
            ''' </summary>
            Public Overrides Sub Add(ByVal setting As ConfigSetting)
                Dim existing As ConfigSetting
                For Each existing In Me
                    If String.Compare(existing.Name, setting.Name, StringComparison.CurrentCultureIgnoreCase) = 0 Then
                        Throw New IOException("A setting with same name has existed : " & setting.Name)
                    End If
                Next
                MyBase.Add(setting)
            End Sub

            Public Function AddNamed(ByVal name As String) As ConfigSetting
                Dim setting As New ConfigSetting With {.Name = name}
                Me.Add(setting)
                Return setting
            End Function

            Public Function FindByName(ByVal name As String) As ConfigSetting
                For Each setting As ConfigSetting In Me
                    If String.Compare(setting.Name, name, StringComparison.CurrentCultureIgnoreCase) = 0 Then
                        Return setting
                    End If
                Next
                Return Nothing
            End Function

            ''' <summary>
            ''' MyBase.Add skips the duplicate scan, which FindByName has just done under the same
            ''' comparison.
            ''' </summary>
            Public Function GetOrCreate(ByVal name As String) As ConfigSetting
                Dim setting As ConfigSetting = Me.FindByName(name)
                If setting Is Nothing Then
                    setting = New ConfigSetting()
                    setting.Name = name
                    MyBase.Add(setting)
                End If
                Return setting
            End Function

            ''' <summary>
            ''' Stops at the first match, compared ignoring case under the current culture.
            ''' </summary>
            Public Function RemoveByName(ByVal name As String) As Boolean
                For i As Integer = 0 To Me.Count - 1
                    If String.Compare(Me(i).Name, name, StringComparison.CurrentCultureIgnoreCase) = 0 Then
                        Me.RemoveAt(i)
                        Return True
                    End If
                Next
                Return False
            End Function
        End Class

    End Class

End Namespace
