' Finds junk files by matching paths against Like patterns chosen in a type list, and keeps a
' running size total. Setting FileTypes turns the entries whose flag is on into lowercase
' patterns. Settings load, reset and save that list through the registry.
Imports Microsoft.Win32

Namespace BrokenShortcuts
    ''' <summary>
    ''' Loại bỏ tập tin không cần thiết
    ''' </summary>
    Partial Friend Class JunkFileScanner : Inherits ResultScanner(Of FilePathSize)

#Region "Properties"
        Public Property FileTypes As String()
            Get
                Return Me.fileTypeList
            End Get
            Set(value As String())
                Me.fileTypeList = value
                If value Is Nothing Then
                    ' Nothing clears the patterns, so no file is matched.
                    Me.scanPatterns = New String() {}
                Else
                    Dim et As New List(Of String)(Me.FileTypes.Length)
                    For Each e As String In Me.FileTypes
                        ' An entry such as "*.tmp:Temp=True" keeps "*.tmp", the text before the
                        ' last ":", when the text after the last "=" is True. An entry without
                        ' ":", or with a flag other than True or False, throws.
                        If Boolean.Parse(e.Substring(e.LastIndexOf("=") + 1)) Then
                            et.Add(e.Substring(0, e.LastIndexOf(":")).ToLower)
                        End If
                    Next
                    Me.scanPatterns = et.ToArray
                End If
            End Set
        End Property
        Public Overrides ReadOnly Property ListView As ListView
            Get
                Return Me.junkView.ListView
            End Get
        End Property
        Public Overrides ReadOnly Property Id As String
            Get
                Return "JunkFile"
            End Get
        End Property
#End Region

#Region "Common"
        Protected Overrides ReadOnly Property DisplayTitle As String
            Get
                Return "Xóa tập tin rác"
            End Get
        End Property
        Public Overrides Sub LoadSettings(ByVal settings As RegistryKey)
            MyBase.LoadSettings(settings)
            Me.FileTypes = RegistryValueReader.GetValue(Of String())(settings, "FileTypes", Nothing)
            ' This reads the getter back, so a missing registry value falls through to the
            ' localized defaults and runs the setter a second time.
            If Me.FileTypes Is Nothing Then
                Me.FileTypes = LoadDefaultFileTypes()
            End If
            Me.scanZeroFiles = RegistryValueReader.GetValue(Of Boolean)(settings, "ScanZeroFile", False)
        End Sub
        Public Overrides Sub ResetSettings()
            MyBase.ResetSettings()
            Me.scanZeroFiles = False
            Me.FileTypes = LoadDefaultFileTypes()
        End Sub
        Public Overrides Sub SaveSettings(ByVal Settings As RegistryKey)
            MyBase.SaveSettings(Settings)
            Settings.SetValue("FileTypes", Me.FileTypes)
            Settings.SetValue("ScanZeroFile", Me.scanZeroFiles)
        End Sub
        Private Shared Function LoadDefaultFileTypes() As String()
            Return ListViewHelper.SplitString(Global.Scanning.Localization.Strings.JunkFileTypes, vbCrLf)
        End Function
#End Region

#Region "Control"
        Protected Overrides Function CreateView() As Control
            Me.junkView = New JunkFileView(Me)
            Return Me.junkView
        End Function
        Protected Overrides Function CreateItem(ByVal item As FilePathSize) As ListViewItem
            Dim li As New ListViewItem(item.Path)
            li.SubItems.Add(AppUtilities.FormatSize(item.Size))
            Return li
        End Function
        Protected Overrides Sub RemoveAt(ByVal index As Integer)
            Me.DeleteItem(Me.Items(index).Path)
            ' The running total reported by CountFile drops by this file's size only after the
            ' delete returns; if DeleteItem throws, the total is left as it was.
            Me.totalSize -= Me.Items(index).Size
        End Sub
        Protected Overrides Sub ScanFolders(ByVal paths As String())
            For Each dir As String In paths
                Me.ScanFolder(dir)
            Next
        End Sub
#End Region

#Region "Dectect Junk"
        'Xóa theo đuôi tập tin
        Private Function IsScanExtension(ByVal FilePath As String) As Boolean
            ' The whole path is tested with Like against each pattern; for example, "C:\x\a.tmp"
            ' matches "*.tmp". Returns False when none matches.
            For Each e As String In Me.scanPatterns
                If FilePath Like e Then Return True
            Next
        End Function
#End Region

    End Class
End Namespace
