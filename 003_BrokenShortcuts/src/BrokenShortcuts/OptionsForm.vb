Namespace BrokenShortcuts
    ''' <summary>
    ''' The options: the global ones of CleanerSettings and those of the duplicate and junk searches.
    ''' OK applies them; Reset puts every option of the cleaner back to its default at once.
    ''' </summary>
    Friend NotInheritable Class OptionsForm
        Inherits Form

        Private ReadOnly scanners As ScannerBase()
        Private ReadOnly duplicates As DuplicateFileScanner
        Private ReadOnly junk As JunkFileScanner
        ''' <summary>
        ''' The file types of the duplicate search, in the order of the FileTypes list.
        ''' </summary>
        Private ReadOnly typeSettings As New List(Of ScanEntry.Setting)
        Private ReadOnly RecycleBin As New CheckBox With {.Name = "RecycleBin", .Text = "Delete to the Recycle Bin", .AutoSize = True}
        Private ReadOnly SkipReadonly As New CheckBox With {.Name = "SkipReadonly", .Text = "Skip read-only files and folders", .AutoSize = True}
        Private ReadOnly SkipSystem As New CheckBox With {.Name = "SkipSystem", .Text = "Skip system files and folders", .AutoSize = True}
        Private ReadOnly SkippedFolders As New TextBox With {.Name = "SkippedFolders", .Multiline = True, .ScrollBars = ScrollBars.Both, .WordWrap = False, .Size = New Size(440, 150)}
        Private ReadOnly SameName As New CheckBox With {.Name = "SameName", .Text = "Same name", .AutoSize = True}
        Private ReadOnly SameSize As New CheckBox With {.Name = "SameSize", .Text = "Same size", .AutoSize = True}
        Private ReadOnly SameDate As New CheckBox With {.Name = "SameDate", .Text = "Same date", .AutoSize = True}
        Private ReadOnly ScanAllFiles As New CheckBox With {.Name = "ScanAllFiles", .Text = "All files (else only the checked types)", .AutoSize = True}
        Private ReadOnly FileTypes As New CheckedListBox With {.Name = "FileTypes", .CheckOnClick = True, .Size = New Size(440, 150)}
        Private ReadOnly ScanZeroFiles As New CheckBox With {.Name = "ScanZeroFiles", .Text = "Also files of size 0", .AutoSize = True}
        Private ReadOnly JunkTypes As New CheckedListBox With {.Name = "JunkTypes", .CheckOnClick = True, .Size = New Size(440, 200)}
        Private WithEvents DuplicateSkipped As New Button With {.Name = "DuplicateSkipped", .Text = "Skipped files...", .AutoSize = True}
        Private WithEvents JunkSkipped As New Button With {.Name = "JunkSkipped", .Text = "Skipped files...", .AutoSize = True}
        Private WithEvents OkButton As New Button With {.Name = "OkButton", .Text = "OK", .DialogResult = DialogResult.OK}
        Private WithEvents ResetButton As New Button With {.Name = "ResetButton", .Text = "Reset"}

        Public Sub New(ByVal scanners As ScannerBase())
            Me.scanners = scanners
            Me.duplicates = scanners.OfType(Of DuplicateFileScanner)().First()
            Me.junk = scanners.OfType(Of JunkFileScanner)().First()
            Me.Name = "OptionsForm"
            Me.Text = "Options"
            Me.ClientSize = New Size(480, 330)
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterParent
            Me.ShowInTaskbar = False
            Dim cancel As New Button With {.Name = "CancelButton", .Text = "Cancel", .DialogResult = DialogResult.Cancel}
            Me.AcceptButton = Me.OkButton
            Me.CancelButton = cancel
            Dim pages As New TabControl With {.Name = "Pages", .Dock = DockStyle.Fill}
            pages.TabPages.Add(Page("General", Me.RecycleBin, Me.SkipReadonly, Me.SkipSystem, New Label With {.Text = "Skipped folders, one a line:", .AutoSize = True}, Me.SkippedFolders))
            pages.TabPages.Add(Page(Me.duplicates.Title, Me.SameName, Me.SameSize, Me.SameDate, Me.ScanAllFiles, Me.FileTypes, Me.DuplicateSkipped))
            pages.TabPages.Add(Page(Me.junk.Title, Me.ScanZeroFiles, Me.JunkTypes, Me.JunkSkipped))
            Dim buttons As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34, .FlowDirection = FlowDirection.RightToLeft}
            buttons.Controls.AddRange(New Control() {cancel, Me.OkButton, Me.ResetButton})
            Me.Controls.AddRange(New Control() {pages, buttons})
            Me.ShowValues()
        End Sub

        Private Shared Function Page(ByVal title As String, ByVal ParamArray controls As Control()) As TabPage
            Dim flow As New FlowLayoutPanel With {.Dock = DockStyle.Fill, .FlowDirection = FlowDirection.TopDown, .WrapContents = False, .AutoScroll = True}
            flow.Controls.AddRange(controls)
            Dim result As New TabPage(title)
            result.Controls.Add(flow)
            Return result
        End Function

        ''' <summary>
        ''' A file type is "ext=description=True"; a junk entry "pattern:description=True". The
        ''' lists show the text before the flag, checked when it is True.
        ''' </summary>
        Private Sub ShowValues()
            Dim settings As CleanerSettings = CleanerHost.Settings
            Me.RecycleBin.Checked = settings.CleanRecycleBin
            Me.SkipReadonly.Checked = settings.SkipReadonly
            Me.SkipSystem.Checked = settings.SkipSystem
            Me.SkippedFolders.Lines = settings.SkippedFolders
            Me.SameName.Checked = Me.duplicates.sameName
            Me.SameSize.Checked = Me.duplicates.sameSize
            Me.SameDate.Checked = Me.duplicates.sameDate
            Me.ScanAllFiles.Checked = Me.duplicates.scanAllFiles
            Me.typeSettings.Clear()
            Me.FileTypes.Items.Clear()
            For Each group As ScanEntry In Me.duplicates.ApplyRootItem.Childs
                For Each type As ScanEntry.Setting In group.Settings
                    Dim value As String = CStr(type.Value)
                    Me.typeSettings.Add(type)
                    Me.FileTypes.Items.Add(type.Key & " - " & value.Substring(0, value.IndexOf("="c)), Boolean.Parse(value.Substring(value.IndexOf("="c) + 1)))
                Next
            Next
            Me.ScanZeroFiles.Checked = Me.junk.scanZeroFiles
            Me.JunkTypes.Items.Clear()
            For Each entry As String In Me.junk.FileTypes
                Me.JunkTypes.Items.Add(entry.Substring(0, entry.LastIndexOf("=")), Boolean.Parse(entry.Substring(entry.LastIndexOf("=") + 1)))
            Next
        End Sub

        Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
            Dim settings As CleanerSettings = CleanerHost.Settings
            settings.CleanRecycleBin = Me.RecycleBin.Checked
            settings.SkipReadonly = Me.SkipReadonly.Checked
            settings.SkipSystem = Me.SkipSystem.Checked
            settings.SkippedFolders = Me.SkippedFolders.Lines.Select(Function(line) line.Trim()).Where(Function(line) line.Length > 0).ToArray()
            Me.duplicates.sameName = Me.SameName.Checked
            Me.duplicates.sameSize = Me.SameSize.Checked
            Me.duplicates.sameDate = Me.SameDate.Checked
            Me.duplicates.scanAllFiles = Me.ScanAllFiles.Checked
            For i As Integer = 0 To Me.typeSettings.Count - 1
                Dim value As String = CStr(Me.typeSettings(i).Value)
                Me.typeSettings(i).Value = value.Substring(0, value.IndexOf("="c) + 1) & Me.FileTypes.GetItemChecked(i).ToString()
            Next
            ' Set again, so the scanner takes the checked types.
            Me.duplicates.ApplyRootItem = Me.duplicates.ApplyRootItem
            Me.junk.scanZeroFiles = Me.ScanZeroFiles.Checked
            Dim entries(Me.JunkTypes.Items.Count - 1) As String
            For i As Integer = 0 To entries.Length - 1
                entries(i) = Me.JunkTypes.Items(i).ToString() & "=" & Me.JunkTypes.GetItemChecked(i).ToString()
            Next
            Me.junk.FileTypes = entries
        End Sub

        Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetButton.Click
            CleanerHost.Settings.Reset()
            For Each scanner As ScannerBase In Me.scanners
                scanner.ResetSettings()
            Next
            Me.ShowValues()
        End Sub

        Private Sub DuplicateSkipped_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DuplicateSkipped.Click
            Using dialog As New DuplicateSkippedForm(Me.duplicates)
                dialog.ShowDialog(Me)
            End Using
        End Sub

        Private Sub JunkSkipped_Click(ByVal sender As Object, ByVal e As EventArgs) Handles JunkSkipped.Click
            Using dialog As New JunkSkippedForm(Me.junk)
                dialog.ShowDialog(Me)
            End Using
        End Sub
    End Class
End Namespace
