' Shows the sizes of several temporary and history folders and clears the ones the user ticks.
' OnLoad restores each row's checkbox from a settings registry key, shows the form, and then
' starts SS on a background thread to fill each row's second column in megabytes. OnClosed saves
' the checkboxes back. Clicking BOK passes each checked row's Tag to the shared Clean, which maps
' the Tag to a folder or to a set of registry entries, and then SS runs again to refresh the
' sizes.
Imports Microsoft.Win32
Imports System.IO, System.Environment

''' <summary>
''' Row indexes in LV are tied to SS, and each row's Tag names its saved checkbox value and its
''' action in Clean, so reordering designer rows means updating SS.
''' </summary>
Public NotInheritable Class FastCleanupForm
    Implements IMenuVisitor

#Region "Fields"
    ''' <summary>
    ''' OnClosed writes the checkbox states back only when this is True. It is handed to the key
    ''' helper in OnLoad along with the subkey path.
    ''' </summary>
    Private Settings As Boolean

    ''' <summary>
    ''' The settings subkey is opened in OnLoad and closed in OnClosed. If the helper returns
    ''' Nothing, the checkboxes keep their designer values.
    ''' </summary>
    Private key As RegistryKey
#End Region

#Region "Constuctor"
    Public Sub New()
        Me.InitializeComponent()

        ' The texts are loaded before they are applied. Afterwards the form hands itself to
        ' FormRegistry as an IMenuVisitor.
        Me.BW.LoadTexts()
        Me.BW.ApplyTexts()

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
    End Sub
#End Region

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        ' Gives every row a second column, so SS can write SubItems(1) without going out of range.
        For Each lsv As ListViewItem In LV.Items
            lsv.SubItems.Add(String.Empty)
        Next

        key = RegistryHelper.TryOpenOrCreateKey(ContextMenuRegistryPaths.SettingsKey & "\FastCleanup", Settings, True)
        If key IsNot Nothing Then
            For Each item As ListViewItem In LV.Items
                ' A missing value defaults to the string "True", so a row with no saved state
                ' starts checked.
                item.Checked = CBool(key.GetValue(CStr(item.Tag), "True"))
            Next
        End If

        MyBase.OnLoad(e)
        ' The form is shown before the size scan starts, so the list appears while the background
        ' thread is still walking the folders.
        Me.Show()

        Dim worker As New Threading.Thread(AddressOf SS)
        worker.IsBackground = True
        worker.Start()
    End Sub
    Protected Overrides Sub OnClosed(ByVal e As System.EventArgs)
        ' The key is written only when Settings is True. Each row's Tag is the value name, which
        ' matches the read in OnLoad.
        If Settings Then
            For Each item As ListViewItem In LV.Items
                key.SetValue(CStr(item.Tag), item.Checked)
            Next
        End If
        If key IsNot Nothing Then key.Close()

        MyBase.OnClosed(e)
    End Sub
    ''' <summary>
    ''' Fills the size column by fixed row index, and row 6 gets no size. Each folder here is the
    ''' one Clean empties for the matching Tag, so this order must follow the designer rows.
    ''' </summary>
    Private Sub SS()
        LV.Items.Item(0).SubItems(1).Text = Me._size(System.IO.Path.GetTempPath, "*")
        ' Mode 0 is SearchOption.TopDirectoryOnly, so only the *.log files directly in the Windows
        ' folder are counted, as Clean deletes them. The wbem Logs folder is counted recursively,
        ' and the two sums are added.
        LV.Items.Item(1).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.Windows), "*.log", 0) + Me._size(SystemDirectory & "\wbem\Logs")
        LV.Items.Item(2).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.Recent), "*")
        LV.Items.Item(3).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.History), "*")
        LV.Items.Item(4).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.InternetCache), "*")
        LV.Items.Item(5).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.Cookies), "*")

        LV.Items.Item(7).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.CommonApplicationData) & "\Microsoft\Windows\WER", "*")
        LV.Items.Item(8).SubItems(1).Text = Me._size(GetFolderPath(SpecialFolder.LocalApplicationData) & "\Microsoft\Windows\WER", "*")
    End Sub
    ''' <summary>
    ''' Sums the file lengths and returns megabytes rounded to three places; for example, 1,572,864
    ''' bytes / 1024 / 1024 = 1.5. A missing folder gives 0. Recursion is used only when mode equals
    ''' AllDirectories.
    ''' </summary>
    Private Function _size(ByVal folder As String, Optional ByVal pattern As String = "*", Optional ByVal mode As Integer = System.IO.SearchOption.AllDirectories) As Double
        If System.IO.Directory.Exists(folder) Then
            Dim LongFileInDir As Long = 0L
            Dim FD As String
            Dim files As New List(Of String)
            _files(folder, pattern, mode = System.IO.SearchOption.AllDirectories, files)
            For Each FD In files
                LongFileInDir = LongFileInDir + (New System.IO.FileInfo(FD)).Length
            Next FD
            Return Math.Round(((LongFileInDir / 1024) / 1024), 3)
        End If

        Return 0.0R
    End Function
    ''' <summary>
    ''' Collects matching file paths into list and walks subfolders when recurse is set. An
    ''' UnauthorizedAccessException skips the rest of that folder and its unvisited subfolders, but
    ''' keeps the paths already added.
    ''' </summary>
    Private Shared Sub _files(ByVal folder As String, ByVal pattern As String, ByVal recurse As Boolean, ByVal list As List(Of String))
        Try
            list.AddRange(System.IO.Directory.GetFiles(folder, pattern))
            If recurse Then
                For Each sub_ As String In System.IO.Directory.GetDirectories(folder)
                    _files(sub_, pattern, True, list)
                Next
            End If
        Catch ex As UnauthorizedAccessException
        End Try
    End Sub

#Region "Event Handles"
    Private Sub BOK_Clicked(ByVal sender As Object, ByVal e As EventArgs) Handles BOK.Click
        For Each item As ListViewItem In LV.Items
            If item.Checked Then Clean(CStr(item.Tag))
        Next

        ' Recomputes the sizes on the window's thread, so the column shows what is left after
        ' cleaning.
        Me.SS()
    End Sub

    ''' <summary>
    ''' Cleans what the row of this Tag stands for; the quick cleaner runs its items through it too.
    ''' </summary>
    Public Shared Sub Clean(ByVal row As String)
        Select Case row
            Case "Temp" : _clean(System.IO.Path.GetTempPath)
            Case "Log"
                ' Only the top-level *.log files in the Windows folder are deleted, and each
                ' failed delete is ignored. An exception from GetFiles itself leaves this Sub.
                For Each File As String In System.IO.Directory.GetFiles(GetFolderPath(SpecialFolder.Windows), "*.log")
                    Try
                        System.IO.File.Delete(File)
                    Catch
                    End Try
                Next File
                _clean(SystemDirectory & "\wbem\Logs")
            Case "Recent" : _clean(GetFolderPath(SpecialFolder.Recent))
            Case "History" : _clean(GetFolderPath(SpecialFolder.History))
            Case "InternetCache" : _clean(GetFolderPath(SpecialFolder.InternetCache))
            Case "Cookie" : _clean(GetFolderPath(SpecialFolder.Cookies))
            Case "Registry"
                ' Each entry under HKEY_CURRENT_USER either removes a whole key or removes a named
                ' value from a key. RegistryHelper does the actual work.
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\RunMRU")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Search Assistant\ACMru")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\RecentDocs")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\TrayNotify", "IconStreams")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\TrayNotify", "PastIconsStream")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\ComDlg32\LastVisitedMRU")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\ComDlg32\OpenSaveMRU")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\CopyMoveTo", "LastFolder")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Applets\Regedit", "LastKey")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\StreamMRU")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Wallpaper\MRU")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\UserAssist\{75048700-EF1F-11D0-9888-006097DEACF9}\Count")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Office\8.0\Word\Data", "Settings")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Office\9.0\Word\Data", "Settings")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Office\10.0\Word\Data", "Settings")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Office\11.0\Word\Data", "Settings")
                RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\Microsoft\Office\12.0\Word\Data", "Settings")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\MediaPlayer\Player\RecentFileList")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Applets\Paint\Recent File List")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Applets\Wordpad\Recent File List")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Internet Explorer\TypedURLs")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Conferencing\UI\CallMRU")
                RegistryHelper.DeleteKey("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Map Network Drive MRU")

            Case "WER" : _clean(GetFolderPath(SpecialFolder.CommonApplicationData) & "\Microsoft\Windows\WER")
            Case "WERU" : _clean(GetFolderPath(SpecialFolder.LocalApplicationData) & "\Microsoft\Windows\WER")
        End Select
    End Sub

    ''' <summary>
    ''' Empties the folder, removes it and recreates it empty. Any exception is swallowed, so a
    ''' failure in one folder does not stop the caller's other rows.
    ''' </summary>
    Private Shared Sub _clean(ByVal folder As String)
        Try
            _clr(folder, False)

            System.IO.Directory.CreateDirectory(folder)
        Catch
        End Try
    End Sub
    Private Shared Sub _clr(ByVal folder As String, Optional ByVal keepRoot As Boolean = False)
        Dim files As New List(Of String)
        _files(folder, "*", True, files)
        ' Files are deleted first, so the non-recursive Directory.Delete below can remove folders
        ' that are now empty. Locked files are skipped and left in place.
        For Each FD As String In files
            Try
                System.IO.File.Delete(FD)
            Catch
            End Try
        Next FD

        ' A folder that still holds something fails to delete and is skipped. When keepRoot is
        ' False, the recursive delete of the root then removes what it can. An exception from
        ' GetDirectories itself reaches the caller.
        For Each FD As String In System.IO.Directory.GetDirectories(folder, "*", System.IO.SearchOption.AllDirectories)
            Try
                System.IO.Directory.Delete(FD)
            Catch
            End Try
        Next FD

        If keepRoot = False Then
            Try
                System.IO.Directory.Delete(folder, True)
            Catch
            End Try
        End If
    End Sub

#End Region

#Region "Interface"
    ''' <summary>
    ''' Visit and Leave do nothing for this form.
    ''' </summary>
    Private Sub First_Event(ByVal e As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub Latest_Event(ByVal e As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    ''' <summary>
    ''' This is the name the form reports through IMenuVisitor.GetName.
    ''' </summary>
    Private Function FormName() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.FastCleanup"
    End Function
#End Region

End Class
