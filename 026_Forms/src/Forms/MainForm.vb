' Edits the settings of a screen saver randomizer: which .scr files it may pick and in what order,
' the interval, whether picking is random, and whether it is installed as the desktop screen
' saver. ResetContent fills the list view from the settings registry key and from .scr files in
' the Windows and System folders. ButOK writes the list back, and ButCancel reloads it. Rows found
' in those folders are tagged as default; they cannot be deleted and are not stored in
' ScreenSavers, because every reload scans the folders again. Checking CBInstall writes the
' desktop registry value at once, separately from ButOK.
Imports MineLor, MineLor.Interop, Microsoft.Win32
Imports System.Collections.Generic
Imports System.IO
Imports System.Security
Imports ScreenSaverRandomizer

Namespace Forms
    Partial Friend Class MainForm
        Inherits ThemedForm
        Implements IMenuVisitor

        Private Enum Stage
            First
            Second
            Third
            Fourth
            Fifth
        End Enum

        ''' <summary>
        ''' Stored in each ListViewItem.Tag; IsDefault is True for rows found by the folder scan and
        ''' False for rows from the saved list or the Add dialog.
        ''' </summary>
        Private Structure ItemTag
            Public IsDefault As Boolean
        End Structure

        ''' <summary>
        ''' Full hive path, as Registry.SetValue expects, of the key holding the desktop screen
        ''' saver.
        ''' </summary>
        Private Const RegKeyDeskTop As String = "HKEY_CURRENT_USER\Control Panel\Desktop"
        Private Const RegValueScreenSaver As String = "SCRNSAVE.EXE"

        ''' <summary>
        ''' Paths added by the user, without the folder-scanned ones; ApplyChange rebuilds it from
        ''' the non-default rows.
        ''' </summary>
        Private mScreenSaverList As String()
        ''' <summary>
        ''' Despite its name, it holds the saved SelectedScreenSavers paths, which decide each row's
        ''' check state.
        ''' </summary>
        Private mDefaultScreenSaverList As String()
        Private WithEvents mLanguageAwareManager As ColumnSorter


        Public Sub New()
            ' 本コールは、Windows フォーム デザイナで必要です。
            Me.InitializeComponent()

            ' InitializeComponent() 呼び出しの後で初期化を追加します。
            Me.mLanguageAwareManager = ColumnSorter.Attach(Me.LV, New ColumnSorter.ColumnKind() {ColumnSorter.ColumnKind.Checked, ColumnSorter.ColumnKind.Number})
            FormRegistry.RegisterVisitor(Me)
            FormRegistry.FormProcessing(Me)
            ' Runs last, after the controls exist and the sorter is attached, so the first fill is
            ' sortable.
            Me.ResetContent()
        End Sub


        ''' <summary>
        ''' Rebuilds the whole list from the registry and the disk, discarding unsaved edits;
        ''' ButCancel relies on this.
        ''' </summary>
        Private Sub ResetContent()
            Try
                Me.DetermineDefaultSS()
            Catch ex As Exception
                ' The full exception text is shown, and the list is still filled with whatever
                ' lists were set before the failure.
                MessageBox.Show(ex.ToString)
            End Try
            Me.LV.Items.Clear()
            ' Cleared together with the rows, because icons are keyed by path and would otherwise
            ' pile up across reloads.
            Me.ImageList1.Images.Clear()
            Me.AddScreenSaversFromFolder(Constants.WindowsFolder)
            Me.AddScreenSaversFromFolder(Constants.SystemFolder)
            ' Folder rows come first and saved rows follow, so the saved order is kept after the
            ' defaults.
            Me.AddScreenSavers(Me.mScreenSaverList, False)

        End Sub


        Private Sub DetermineDefaultSS()
            ' Assigning Checked raises CheckedChanged when the value differs, which runs
            ' BeScreenSaver and writes the desktop value.
            Me.CBInstall.Checked = String.Compare(CStr(RegistryHelper.GetRawValue(RegKeyDeskTop, RegValueScreenSaver)), Constants.DefaultScreenSaverPath, True) = 0

            Me.mScreenSaverList = New String() {}
            Me.mDefaultScreenSaverList = New String() {}

            Dim tKey As RegistryKey = Program.Host.Settings.Key
            If RegistryKeyChecker.amb(tKey, Setting.ScreenSavers.ToString, RegistryValueKind.MultiString) = True Then
                Dim tList As New List(Of String)
                ' Paths whose file no longer exists are dropped here, and the next ApplyChange
                ' removes them from the registry too.
                For Each ss As String In CType(tKey.GetValue(Setting.ScreenSavers.ToString), String())
                    If System.IO.File.Exists(ss) = True Then
                        tList.Add(ss)
                    End If
                Next

                Me.mScreenSaverList = tList.ToArray
            End If

            If RegistryKeyChecker.amb(tKey, Setting.SelectedScreenSavers.ToString, RegistryValueKind.MultiString) = True Then
                Dim tList As New List(Of String)
                For Each ss As String In CType(tKey.GetValue(Setting.SelectedScreenSavers.ToString), String())
                    If System.IO.File.Exists(ss) = True Then
                        tList.Add(ss)
                    End If
                Next

                Me.mDefaultScreenSaverList = tList.ToArray
            End If

            Me.NUD.Value = CDec(RegistryHelper.GetValue(Of Integer)(tKey, Setting.Interval.ToString, 1))
            ' Missing values give 1, and stored values below 1 are raised to 1.
            If Me.NUD.Value < 1 Then
                Me.NUD.Value = 1
            End If

            Me.CBRandom.Checked = RegistryHelper.GetValue(Of Boolean)(tKey, Setting.Random.ToString, False)

            tKey = Nothing
        End Sub

        Private Sub AddScreenSaversFromFolder(ByVal theFolderName As String)
            ' Only the folder itself is searched, not its subfolders.
            Me.AddScreenSavers(IO.Directory.GetFiles(theFolderName, "*.scr"), True)
        End Sub

        Private Sub AddScreenSavers(ByVal theScreenSavers As String(), ByVal isDefault As Boolean)
            For Each aFile As String In theScreenSavers
                ' The path that CBInstall installs is never listed, compared case-insensitively. A
                ' path that is already listed still gets another row.
                If String.Compare(aFile, Constants.DefaultScreenSaverPath, True) <> 0 Then
                    Dim item As ListViewItem = Me.LV.Items.Add("")    ' 1
                    ' Counted after the add, so serials are 1-based: the first row gets "1".
                    item.SubItems.Add(Me.LV.Items.Count.ToString)     ' 2
                    Dim info As FileVersionInfo = FileVersionInfo.GetVersionInfo(aFile)
                    Dim ut As String = info.FileDescription
                    ' Falls back to the file name, so C:\Windows\Foo.scr without a description
                    ' shows as Foo.
                    If ut Is Nothing OrElse ut.Length = 0 Then
                        ut = Path.GetFileNameWithoutExtension(aFile)
                    End If
                    item.SubItems.Add(ut)               ' 3
                    item.SubItems.Add(aFile)            ' 4

                    Dim anIcon As System.Drawing.Icon = New ShellFileInfo(aFile).Icon(True)
                    If anIcon IsNot Nothing Then
                        Try
                            ' Keyed by full path; if adding fails, ImageKey stays unset and the
                            ' row shows no icon.
                            Me.ImageList1.Images.Add(aFile, anIcon)
                            item.ImageKey = aFile
                        Catch aFirstAddedIcon As Exception

                        End Try
                        anIcon.Dispose()

                    End If

                    Dim tTag As ItemTag
                    tTag.IsDefault = isDefault
                    If isDefault = True Then
                        ' Column 4 marks folder-scanned rows with X.
                        item.SubItems.Add("X")          ' 5
                    Else
                        item.SubItems.Add("")           ' 5
                    End If

                    item.Tag = tTag
                    item.Checked = ListHelpers.ContainsIgnoreCase(Me.mDefaultScreenSaverList, aFile)
                End If
            Next
        End Sub

        Private Sub AddScreen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAdd.Click
            If Me.OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.AddScreenSavers(Me.OpenFileDialog1.FileNames, False)
            End If
        End Sub

        Private Sub DelScreen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
            For Each item As ListViewItem In Me.LV.SelectedItems
                Dim tTag As ItemTag = item.Tag
                ' Default rows are silently kept, so a mixed selection removes only the user-added
                ' rows.
                If tTag.IsDefault = False Then
                    item.Remove()
                End If
            Next
            Me.UpSerial()
        End Sub

        Private Sub Reset(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButCancel.Click
            Me.ResetContent()
        End Sub

        Private Sub ApplyChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
            Dim tKey As RegistryKey = Program.Host.Settings.Key
            ' Every checked row's path from column 3 is saved, default rows included, in list
            ' order.
            tKey.SetValue(Setting.SelectedScreenSavers.ToString, ListViewHelper.GetColumnValues(Me.LV, ListViewScope.Checked, 3))

            Dim tList As New List(Of String)
            For Each item As ListViewItem In Me.LV.Items
                Dim tTag As ItemTag = item.Tag
                ' Only non-default paths are kept, since ResetContent finds default ones again by
                ' scanning the folders.
                If tTag.IsDefault = False Then
                    tList.Add(item.SubItems(3).Text)
                End If
            Next
            Me.mScreenSaverList = tList.ToArray
            tKey.SetValue(Setting.ScreenSavers.ToString, Me.mScreenSaverList)

            tKey.SetValue(Setting.Interval.ToString, Me.NUD.Value)
            tKey.SetValue(Setting.Random.ToString, Me.CBRandom.Checked)
            tKey = Nothing
        End Sub

        Private Sub PreviewScreenSaver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButPreview.Click
            If Me.LV.SelectedItems.Count > 0 Then
                Try
                    Dim tPath As String = Me.LV.SelectedItems(0).SubItems(3).Text
                    ' By screen saver convention, /S runs the saver full screen; only the first
                    ' selected row is used.
                    Process.Start(tPath, "/S")
                Catch tError As Exception
                    MessageBox.Show(tError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End Sub

        Private Sub ConfigureScreenSaver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButConfig.Click
            If Me.LV.SelectedItems.Count > 0 Then
                Try
                    Dim tPath As String = Me.LV.SelectedItems(0).SubItems(3).Text
                    Dim sinfo As New ProcessStartInfo(tPath)
                    ' A .scr file is an executable, so it can be started directly; with no
                    ' arguments a screen saver shows its settings.
                    sinfo.UseShellExecute = False
                    Process.Start(sinfo)
                Catch tError As Exception
                    MessageBox.Show(tError.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If
        End Sub

        Private Sub BeScreenSaver(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBInstall.CheckedChanged
            If Me.CBInstall.Checked = True Then
                Registry.SetValue(RegKeyDeskTop, RegValueScreenSaver, Constants.DefaultScreenSaverPath)
            Else
                ' Unchecking points the desktop value at scrnsave.scr rather than deleting the
                ' value.
                Registry.SetValue(RegKeyDeskTop, RegValueScreenSaver, "scrnsave.scr")
            End If

            ' The broadcast tells top-level windows that settings changed; a timeout of 0 makes
            ' the call return without waiting.
            NativeMethods.SendMessageTimeout(HWND.Broadcast, WM.SETTINGCHANGE, IntPtr.Zero, IntPtr.Zero, SMTO.Normal, 0, IntPtr.Zero)
        End Sub


        ''' <summary>
        ''' Sorting changes the row order, so the serials are renumbered to match the new positions.
        ''' </summary>
        Private Sub ListViewChanged(ByVal sender As Object, ByVal args As ColumnSorter.SortChangedEventArgs) Handles mLanguageAwareManager.SortChanged
            Me.UpSerial()
        End Sub

        Private Sub MoveDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDown.Click
            ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.LV, MoveDirection.Down)
            Me.UpSerial()
        End Sub

        Private Sub MoveUp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButUp.Click
            ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(Me.LV, MoveDirection.Up)
            Me.UpSerial()
        End Sub

        Private Sub UpSerial()
            ' Numbers rows by position; after moving the third row up, it shows 2 and the row it
            ' passed shows 3.
            For i As Integer = 0 To Me.LV.Items.Count - 1
                Dim tItem As ListViewItem = Me.LV.Items(i)
                tItem.SubItems(1).Text = (i + 1).ToString
            Next
        End Sub

        Private Sub Krypton_LanguageChanged(ByVal sender As ConfigNode) Implements IMenuVisitor.Leave
            ' Fills {0} in the current caption with the form title; once filled, the text has no
            ' placeholder left, so later calls change nothing unless the text is reset first.
            Me.CBInstall.Text = CStr(String.Format(Me.CBInstall.Text, Me.Text))
        End Sub

        Private Sub Krypton_LanguageChanging(ByVal sender As ConfigNode) Implements IMenuVisitor.Visit
        End Sub

        Private Function Identify() As String Implements IMenuVisitor.GetName
            ' Fixed name returned for IMenuVisitor.GetName.
            Return "ScreenSaverRandomizer.MainForm"
        End Function
    End Class
End Namespace
