Imports System.IO
Imports System.Reflection
Imports App.RenameFiles.Controls
Imports TestKit

''' <summary>
''' The renamer's jobs, each from Startup.Main on files made in a folder of the test's own. Rows
''' are kept sorted by name; column 0 is the name on disk, 1 the applied one, 2 the preview.
''' </summary>
Public Class RenameFilesTests
    Implements IDisposable

    Private Const Case_ As Integer = 0, Numbering As Integer = 1, Substring As Integer = 2, Trim As Integer = 3, Reverse As Integer = 4, Replace As Integer = 5
    Private Const KeyPath As String = "Software\SampleVendor\WellaLor\FileRenamer"
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "renamefiles-" & Guid.NewGuid().ToString("N"))

    ''' <summary>
    ''' The renamer reads its settings once a process, so they are cleared before the first start.
    ''' </summary>
    Shared Sub New()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(KeyPath, False)
    End Sub

    Public Sub New()
        Directory.CreateDirectory(_folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub

    ''' <summary>
    ''' Makes the files in the test's folder and starts the renamer with them.
    ''' </summary>
    Private Function Start(ByVal ParamArray names As String()) As ProgramRun
        For Each name As String In names
            File.WriteAllText(Path.Combine(_folder, name), name)
        Next
        Return New ProgramRun(Sub() Startup.Main(names.Select(Function(n) Path.Combine(_folder, n)).ToArray()))
    End Function

    Private Shared Function Member(Of T)(ByVal target As Object, ByVal name As String) As T
        Dim flags As BindingFlags = BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim p As PropertyInfo = target.GetType().GetProperty(name, flags)
        Return DirectCast(If(p IsNot Nothing, p.GetValue(target), target.GetType().GetField(name, flags).GetValue(target)), T)
    End Function

    Private Shared Function Rows(ByVal f As Form) As ListViewItem()
        Return Member(Of ListView)(f, "LV").Items.Cast(Of ListViewItem)().ToArray()
    End Function

    Private Shared Function Names(ByVal run As ProgramRun, ByVal column As Integer) As String()
        Return run.Get(Function(f) Rows(f).Select(Function(r) r.SubItems(column).Text).ToArray())
    End Function

    Private Shared Sub Click(ByVal f As Form, ByVal button As String)
        Member(Of ToolStripItem)(f, button).PerformClick()
    End Sub

    ''' <summary>
    ''' Chooses the name area and the rule, sets the rule's control and refreshes the preview.
    ''' </summary>
    Private Shared Sub Preview(Of TControl)(ByVal run As ProgramRun, ByVal area As Integer, ByVal rule As Integer, ByVal setUp As Action(Of TControl))
        run.Do(Sub(f)
                   Member(Of ComboBox)(f, "CbBNameArea").SelectedIndex = area
                   Member(Of ComboBox)(f, "CbBAction").SelectedIndex = rule
                   setUp(DirectCast(CObj(Member(Of RenameRule())(f, "allActionObjects")(rule).Control), TControl))
                   Click(f, "ButRefresh")
               End Sub)
    End Sub

    <Fact>
    Public Sub OpensAFolderWithAllUnderItAndALaterStartHandsItsFilesOn()
        Directory.CreateDirectory(Path.Combine(_folder, "sub"))
        File.WriteAllText(Path.Combine(_folder, "sub", "inner.txt"), "")
        File.WriteAllText(Path.Combine(_folder, "song.mp3"), "")
        Using run As New ProgramRun(Sub() Startup.Main(New String() {"/S", _folder}))
            Assert.Equal({"inner.txt", Path.GetFileName(_folder), "song.mp3", "sub"}, Names(run, 0))
            Dim later As Action(Of String) = Sub(args) Process.Start(New ProcessStartInfo("mono", """" & GetType(Startup).Assembly.Location & """ " & args) With {.UseShellExecute = False}).WaitForExit()
            later("/A """ & Path.Combine(_folder, "song.mp3") & """")
            ProgramRun.WaitUntil(Function() Names(run, 0).Length = 5)
            later("""" & Path.Combine(_folder, "sub", "inner.txt") & """")
            ProgramRun.WaitUntil(Function() Names(run, 0).Length = 1)
            Assert.Equal({"inner.txt"}, Names(run, 0))
        End Using
    End Sub

    <Fact>
    Public Sub DroppedFilesAreAddedAndSelectedRowsRemoved()
        Using run As ProgramRun = Start("a.txt")
            File.WriteAllText(Path.Combine(_folder, "b.txt"), "")
            File.WriteAllText(Path.Combine(_folder, "c.txt"), "")
            run.Do(Sub(f)
                       Dim data As New DataObject(DataFormats.FileDrop, New String() {Path.Combine(_folder, "b.txt"), Path.Combine(_folder, "c.txt")})
                       ProgramRun.Call(f, "ProcessPictureSecure", f, New DragEventArgs(data, 0, 0, 0, DragDropEffects.Copy, DragDropEffects.Copy))
                       Click(f, "MIsla")
                       Assert.True(Rows(f).All(Function(r) r.Selected))
                       Click(f, "MIdsla")
                       Rows(f)(0).Selected = True
                       Click(f, "MIDel")
                       Rows(f)(0).Selected = True
                       ProgramRun.Call(f, "LV_PreviewKeyDown", f, New PreviewKeyDownEventArgs(Keys.Delete))
                   End Sub)
            Assert.Equal({"c.txt"}, Names(run, 0))
        End Using
    End Sub

    <Fact>
    Public Sub CaseRuleCapitalisesEachWord()
        Using run As ProgramRun = Start("my song-one.mp3", "track.txt")
            Preview(Of CaseRenamingControl)(run, 0, Case_, Sub(c)
                                                                c.CaseModeValue = CaseMode.EachWord
                                                                c.SeparatorValue = SeparatorKind.AllPunctuationMarks
                                                            End Sub)
            Assert.Equal({"My Song-One.Mp3", "Track.Txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub NumberingRuleNamesByPatternOrInsertsLetters()
        Using run As ProgramRun = Start("a.mp3", "b.txt", "c.txt")
            Preview(Of ExplorerColumnControl)(run, 1, Numbering, Sub(c)
                                                                     c.PatternText = "Track <#>"
                                                                     c.OrdinalPaddingValue = 2
                                                                 End Sub)
            Assert.Equal({"Track 01.mp3", "Track 02.txt", "Track 03.txt"}, Names(run, 2))
            Preview(Of ExplorerColumnControl)(run, 1, Numbering, Sub(c)
                                                                     c.PatternText = "-<#>"
                                                                     c.OrdinalStringSelected = True
                                                                     c.OrdinalStringText = "ay"
                                                                     c.NewNameInsertSelected = True
                                                                     c.NewNameString.Position = SubstringMode.FromEnd
                                                                 End Sub)
            Assert.Equal({"a-ay.mp3", "b-az.txt", "c-ba.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub SubstringRuleTakesACountOrAPartAtAnOffset()
        Using run As ProgramRun = Start("my song.mp3", "Track 1.txt")
            Preview(Of FlowLayoutPanel)(run, 1, Substring, Sub(c) DirectCast(c.Controls(0), LengthSelector).Length = 2)
            Assert.Equal({"my.mp3", "Tr.txt"}, Names(run, 2))
            Preview(Of FlowLayoutPanel)(run, 1, Substring, Sub(c)
                                                               DirectCast(c.Controls(0), LengthSelector).Length = 4
                                                               With DirectCast(c.Controls(1), StartPositionSelector)
                                                                   .Position = SubstringMode.Custom
                                                                   .Count = 2
                                                                   .FromEnd = True
                                                               End With
                                                           End Sub)
            Assert.Equal({"y so.mp3", "rack.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub TrimRuleTakesSeparatorsOffBothEnds()
        Using run As ProgramRun = Start(" - a b - .txt", "12c12.txt")
            ' The rows' order depends on the list's sort, which another test may have changed.
            Preview(Of SeperatorSelector)(run, 1, Trim, Sub(c) c.SeparatorMode = SeparatorKind.AllPunctuationMarks)
            Assert.Equivalent({"a b.txt", "12c12.txt"}, Names(run, 2))
            ' With Auto Refresh on, choosing the option refreshes the preview.
            run.Do(Sub(f)
                       Member(Of ToolStripButton)(f, "TSBAutoRefresh").Checked = True
                       With DirectCast(Member(Of RenameRule())(f, "allActionObjects")(Trim).Control, SeperatorSelector)
                           .CustomText = "<12>- "
                           .SeparatorMode = SeparatorKind.CustomSeparator
                       End With
                   End Sub)
            Assert.Equivalent({"a b.txt", "c.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ReverseRuleReversesTheName()
        Using run As ProgramRun = Start("abc.txt")
            Preview(Of Control)(run, 1, Reverse, Sub(c) Assert.Null(c))
            Assert.Equal({"cba.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ReplaceRuleReplacesTextOrARegularExpression()
        Using run As ProgramRun = Start("my song.mp3", "Track 1.txt")
            Preview(Of ReplaceControl)(run, 0, Replace, Sub(c)
                                                            c.FindText = "song"
                                                            c.ReplaceText = "tune"
                                                        End Sub)
            Assert.Equal({"my tune.mp3", "Track 1.txt"}, Names(run, 2))
            Preview(Of ReplaceControl)(run, 1, Replace, Sub(c)
                                                            c.UseRegEx = True
                                                            c.FindText = "^(\w+) (\w+)$"
                                                            c.ReplaceText = "$2 $1"
                                                        End Sub)
            Assert.Equal({"song my.mp3", "1 Track.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub AutoCorrectTakesOutInvalidCharactersWhileItsButtonIsOn()
        Using run As ProgramRun = Start("ab.txt")
            run.Do(Sub(f) Member(Of ToolStripButton)(f, "ButAutoCorrect").Checked = True)
            Preview(Of ReplaceControl)(run, 1, Replace, Sub(c)
                                                            c.FindText = "b"
                                                            c.ReplaceText = "/b"
                                                        End Sub)
            Assert.Equal({"ab.txt"}, Names(run, 2))
            run.Do(Sub(f)
                       Member(Of ToolStripButton)(f, "ButAutoCorrect").Checked = False
                       Click(f, "ButRefresh")
                   End Sub)
            Assert.Equal({"a/b.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub StepsAreAppliedAndUndone()
        Using run As ProgramRun = Start("ab.txt")
            Preview(Of Control)(run, 1, Reverse, Sub(c)
                                                 End Sub)
            run.Do(Sub(f) Click(f, "ButApply"))
            Preview(Of ReplaceControl)(run, 1, Replace, Sub(c)
                                                            c.FindText = "b"
                                                            c.ReplaceText = "x"
                                                        End Sub)
            run.Do(Sub(f) Click(f, "ButApply"))
            Assert.Equal({"xa.txt"}, Names(run, 1))
            run.Do(Sub(f)
                       Dim undo As ToolStripSplitButton = Member(Of ToolStripSplitButton)(f, "ButUndo")
                       ProgramRun.Call(f, "MiUdl_Enter", undo.DropDownItems(1), EventArgs.Empty)
                       Assert.True(undo.DropDownItems.Cast(Of ToolStripMenuItem)().All(Function(i) i.Checked))
                       undo.DropDownItems(1).PerformClick()
                       Assert.False(undo.Enabled)
                   End Sub)
            Assert.Equal({"ab.txt"}, Names(run, 1))
        End Using
    End Sub

    <Fact>
    Public Sub CheckMarksNamesThatClashIgnoringCase()
        Using run As ProgramRun = Start("A.txt", "a.TXT", "b.txt")
            Preview(Of CaseRenamingControl)(run, 0, Case_, Sub(c) c.CaseModeValue = CaseMode.Lower)
            run.Do(Sub(f)
                       Click(f, "ButApply")
                       Click(f, "ButCheck")
                       Assert.Equal({False, False, True}, Rows(f).Select(Function(r) r.Checked))
                       Assert.Equal({Color.Red, Color.Red, SystemColors.Window}, Rows(f).Select(Function(r) r.BackColor))
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub RenamesOnDiskWithABackupAndRestoresFromIt()
        Dim backup As String = Path.Combine(_folder, "log", "names.RFbak.txt")
        Using run As ProgramRun = Start("my song.mp3", "b.txt")
            Preview(Of CaseRenamingControl)(run, 0, Case_, Sub(c) c.CaseModeValue = CaseMode.Upper)
            run.Do(Sub(f)
                       Member(Of ToolStripButton)(f, "ButAutoBackup").Checked = True
                       Member(Of ToolStripTextBox)(f, "TBbkup").Text = backup
                       Click(f, "ButRename")
                   End Sub)
            Assert.Equal({"B.TXT", "MY SONG.MP3", "log"}, Directory.GetFileSystemEntries(_folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal))
            Assert.Equal({_folder & "|b.txt|B.TXT", _folder & "|my song.mp3|MY SONG.MP3"}, File.ReadAllLines(backup))
            run.Do(Sub(f)
                       Member(Of ToolStripButton)(f, "ButAutoBackup").Checked = False
                       ProgramRun.Call(f, "LoadBackUpFile", backup)
                   End Sub)
            Assert.Equal({"b.txt", "my song.mp3"}, Names(run, 2))
            run.Do(Sub(f) Click(f, "ButRename"))
            Assert.Equal({"b.txt", "log", "my song.mp3"}, Directory.GetFileSystemEntries(_folder).Select(AddressOf Path.GetFileName).OrderBy(Function(n) n, StringComparer.Ordinal))
        End Using
    End Sub

    <Fact>
    Public Sub ARenameThatFailsColoursItsRow()
        Using run As ProgramRun = Start("a.txt", "b.txt")
            Preview(Of ReplaceControl)(run, 0, Replace, Sub(c)
                                                            c.FindText = "a"
                                                            c.ReplaceText = "b"
                                                        End Sub)
            run.Do(Sub(f)
                       Member(Of ToolStripButton)(f, "ButAutoBackup").Checked = False
                       Click(f, "ButRename")
                       Assert.Equal({Color.DodgerBlue, SystemColors.Window}, Rows(f).Select(Function(r) r.BackColor))
                   End Sub)
            Assert.Equal("a.txt", File.ReadAllText(Path.Combine(_folder, "a.txt")))
        End Using
    End Sub

    ''' <summary>
    ''' Selects the row and gives it the name in the manual rename dialog.
    ''' </summary>
    Private Shared Sub RenameByHand(ByVal f As Form, ByVal row As Integer, ByVal name As String)
        Rows(f)(row).Selected = True
        f.BeginInvoke(New MethodInvoker(Sub()
                                            Dim dialog As Form = Application.OpenForms.OfType(Of RenameDialog)().Single()
                                            dialog.Controls.OfType(Of TextBox)().Single().Text = name
                                            dialog.DialogResult = DialogResult.OK
                                        End Sub))
        Member(Of ToolStripMenuItem)(f, "TSMIManually").PerformClick()
    End Sub

    <Fact>
    Public Sub ManualNamesAreTakenFromTheDialog()
        Using run As ProgramRun = Start("a.txt", "b.txt")
            run.Do(Sub(f) RenameByHand(f, 1, "new.txt"))
            Assert.Equal({"a.txt", "new.txt"}, Names(run, 2))
        End Using
    End Sub

    <Fact>
    Public Sub ManualNamesAreAutoCorrectedAfterRowsWereAddedWithoutRefresh()
        Using run As ProgramRun = Start("a.txt")
            File.WriteAllText(Path.Combine(_folder, "b.txt"), "")
            run.Do(Sub(f)
                       Member(Of ToolStripButton)(f, "ButAutoCorrect").Checked = True
                       Member(Of ToolStripButton)(f, "TSBAutoRefresh").Checked = False
                       ' Added with auto refresh off, b.txt gets no slot among the computed new names.
                       ProgramRun.Call(f, "ProceedMergeFile", New Object() {New String() {"/A", Path.Combine(_folder, "b.txt")}})
                       RenameByHand(f, 1, "x/y.txt")
                   End Sub)
            Assert.Equal("xy.txt", Names(run, 2)(1))
        End Using
    End Sub

    <Fact>
    Public Sub AMacroIsRecordedSavedLoadedAndReplayed()
        Using run As ProgramRun = Start("ab.txt", "cd.txt")
            Dim macro As MacroForm = run.Get(Function(f)
                                                 Click(f, "ButMacro")
                                                 Return Member(Of MacroForm)(f, "ClipFormShow")
                                             End Function)
            run.Do(Sub(f) macro.RecordButton.PerformClick())
            Preview(Of ReplaceControl)(run, 1, Replace, Sub(c)
                                                            c.FindText = "b"
                                                            c.ReplaceText = "x;=y"
                                                        End Sub)
            run.Do(Sub(f)
                       Click(f, "ButApply")
                       Member(Of ToolStripTextBox)(macro, "TB").Text = "swap"
                       Click(macro, "ButSave")
                       Click(f, "ButReset")
                       macro.MacroList.Items.Clear()
                       Member(Of ToolStripSplitButton)(macro, "ButLoad").PerformButtonClick()
                       Assert.Equal(1, macro.MacroList.Items.Count)
                       DirectCast(Member(Of RenameRule())(f, "allActionObjects")(Replace).Control, ReplaceControl).FindText = ""
                       Click(macro, "ButOk")
                   End Sub)
            Assert.Equal({"ax;=y.txt", "cd.txt"}, Names(run, 1))
        End Using
    End Sub

    <Fact>
    Public Sub MacroNamesAreListedOnceDeletedAsChosenAndTheWindowClosesOnExit()
        Using run As ProgramRun = Start("a.txt")
            Dim macro As MacroForm = run.Get(Function(f)
                                                 Click(f, "ButMacro")
                                                 Return Member(Of MacroForm)(f, "ClipFormShow")
                                             End Function)
            Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath & "\Macro")
            run.Do(Sub(f)
                       Dim names As ToolStripComboBox = Member(Of ToolStripComboBox)(macro, "CbB")
                       For Each name As String In {"one", "one", "two"}
                           Member(Of ToolStripTextBox)(macro, "TB").Text = name
                           Click(macro, "ButSave")
                       Next
                       Assert.Equal(1, names.Items.Cast(Of String)().Count(Function(n) n = "one"))
                       names.SelectedItem = "one"
                       Member(Of ToolStripTextBox)(macro, "TB").Text = "one more"
                       Click(macro, "ButDel")
                       Assert.DoesNotContain("one", names.Items.Cast(Of String)())
                       Assert.Contains("two", names.Items.Cast(Of String)())
                       Dim closing As New FormClosingEventArgs(CloseReason.ApplicationExitCall, False)
                       ProgramRun.Call(macro, "OnFormClosing", closing)
                       Assert.False(closing.Cancel)
                   End Sub)
            Assert.Equal({"two"}, key.GetValueNames().Intersect({"one", "two"}))
        End Using
    End Sub

    <Fact>
    Public Sub ExtraColumnsShowAndSortAndExplorerColumnsAreChosen()
        Using run As ProgramRun = Start("b.txt")
            Directory.CreateDirectory(Path.Combine(_folder, "a"))
            run.Do(Sub(f)
                       ProgramRun.Call(f, "ProceedMergeFile", New Object() {New String() {"/A", Path.Combine(_folder, "a")}})
                       Member(Of ToolStripMenuItem)(f, "TSMIViewExplorerColumns").Checked = False
                       Dim menu As ToolStripDropDownButton = Member(Of ToolStripDropDownButton)(f, "ButColumn")
                       menu.DropDownItems(0).PerformClick()
                       menu.DropDownItems(1).PerformClick()
                       Dim list As ListView = Member(Of ListView)(f, "LV")
                       ProgramRun.Call(f, "LV_ColumnClick", list, New ColumnClickEventArgs(4))
                       Assert.Equal({"b.txt|" & _folder & "|False", "a|" & _folder & "|True"}, Rows(f).Select(Function(r) r.Text & "|" & r.SubItems(3).Text & "|" & r.SubItems(4).Text))
                       f.BeginInvoke(New MethodInvoker(Sub()
                                                           Dim selector As Form = Application.OpenForms.OfType(Of ColumnSelectorForm)().Single()
                                                           Dim columns As ListView = Member(Of ListView)(selector, "LV")
                                                           columns.Items(1).Checked = True
                                                           Member(Of Button)(selector, "ButOk").PerformClick()
                                                       End Sub))
                       Member(Of ToolStripMenuItem)(f, "TSMIViewExplorerColumns").Checked = True
                       Member(Of ToolStripMenuItem)(f, "TSMISelectExplorerColumns").PerformClick()
                       Assert.Equal({"Size"}, list.Columns.Cast(Of ColumnHeader)().Skip(3).Select(Function(c) c.Text))
                       Assert.Equal({"1 KB", ""}, Rows(f).Select(Function(r) r.SubItems(3).Text))
                   End Sub)
        End Using
    End Sub

    <Fact>
    Public Sub ExplorerColumnsChosenInASortedListAreTheTickedOnes()
        Using run As ProgramRun = Start("b.txt")
            ' Opens the Explorer column selector, acts on its list and presses OK.
            Dim choose As Action(Of Action(Of ListView)) =
                Sub(act) run.Do(Sub(f)
                                    f.BeginInvoke(New MethodInvoker(Sub()
                                                                        Dim selector As Form = Application.OpenForms.OfType(Of ColumnSelectorForm)().Single()
                                                                        act(Member(Of ListView)(selector, "LV"))
                                                                        Member(Of Button)(selector, "ButOk").PerformClick()
                                                                    End Sub))
                                    Member(Of ToolStripMenuItem)(f, "TSMIViewExplorerColumns").Checked = True
                                    Member(Of ToolStripMenuItem)(f, "TSMISelectExplorerColumns").PerformClick()
                                End Sub)
            ' Sorted by the column names, the rows no longer stand at their column numbers.
            choose(Sub(columns)
                       ProgramRun.Call(columns, "OnColumnClick", New ColumnClickEventArgs(2))
                       For Each row As ListViewItem In columns.Items
                           row.Checked = row.SubItems(2).Text = "Size"
                       Next
                   End Sub)
            Assert.Equal({"Size"}, run.Get(Function(f) Member(Of ListView)(f, "LV").Columns.Cast(Of ColumnHeader)().Skip(3).Select(Function(c) c.Text).ToArray()))
            ' Opened again, the sorted list ticks the chosen column and no other.
            Dim ticked As String() = Nothing
            choose(Sub(columns) ticked = columns.CheckedItems.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(2).Text).ToArray())
            Assert.Equal({"Size"}, ticked)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsAreSavedOnCloseAndRestoredAtStart()
        Using run As ProgramRun = Start("a.txt")
            Preview(Of ReplaceControl)(run, 1, Replace, Sub(c) c.FindText = "q")
        End Using
        Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath)
        Assert.Equal({5, 1}, {key.GetValue("ActionIndex"), key.GetValue("NameArea")})
        Using run As ProgramRun = Start("b.txt")
            Assert.Equal(5, run.Get(Function(f) Member(Of ComboBox)(f, "CbBAction").SelectedIndex))
            Assert.Equal("q", run.Get(Function(f) DirectCast(Member(Of RenameRule())(f, "allActionObjects")(Replace).Control, ReplaceControl).FindText))
        End Using
    End Sub
End Class
