' Lets the user check or uncheck the items of a list wrapped by ListViewHelper by matching each
' item's text. The match can use a Visual Basic Like wildcard, a regular expression, or a simple
' starts/ends/contains filter. Control handlers copy filter text and options into fields and, when
' auto refresh is on, call the private Refresh. Refresh picks a matcher from mymode and
' myadvancedmode, tests either every item or only the checked ones, then rewrites the whole check
' state. Options and modes are read from the SelectItems registry key on load and written back
' when the form closes.
Imports MineLor
Imports Microsoft.VisualBasic.CompilerServices
Imports System.Text.RegularExpressions
Imports Shell.RegistryHelper

Partial Friend NotInheritable Class ExplorerItemSelectorForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Built from the value MessageNative.GetFocus returns when this form instance is created,
    ''' before the constructor body runs; every read and check change in this class goes through
    ''' this one helper.
    ''' </summary>
    Private explorerList As New ListViewHelper(MessageNative.GetFocus())
    Private wildcard As String = ""
    Private regexPattern As String = ""
    Private start As String = ""
    Private [end] As String = ""
    Private contain As String = ""
    ''' <summary>
    ''' Kept in step with ignorecase by CBIgnoreCase_CheckedChanged and used only by the StartsWith
    ''' and EndsWith tests of the simple mode.
    ''' </summary>
    Private comparemode As StringComparison = StringComparison.CurrentCulture
    Private ignorecase As Boolean
    Private revert As Boolean
    Private autorefresh As Boolean
    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        CommandSet.LoadTexts()
        CommandSet.ApplyTexts()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
    End Sub

    ''' <summary>
    ''' When the SelectItems key is missing, controls keep their designer state and fields keep
    ''' their defaults. Setting the check boxes and radio buttons fires their CheckedChanged
    ''' handlers when the value changes, which is how the fields get filled. CBIgnoreCase is set
    ''' while autorefresh is still False, and CBAutoRefresh is set before CBRevert, so a changed
    ''' Revert value may already run a refresh.
    ''' </summary>
    Private Sub ExplorerItemSelector_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Using key As Microsoft.Win32.RegistryKey = HandlerKeys.SettingsRoot.OpenSubKey("SelectItems")
        If key IsNot Nothing Then
            CBIgnoreCase.Checked = GetValue(key, "IgnoreCase", True)
            CBAutoRefresh.Checked = GetValue(key, "AutoRefresh", True)
            CBRevert.Checked = GetValue(key, "Revert", False)
            ' Modes are stored as the enums' integers: advanced is 0 and simple is 1, wildcard is
            ' 0 and regex is 1, so reordering either enum changes the meaning of saved settings.
            mymode = GetValue(key, "Mode", mode.advanced)
            myadvancedmode = GetValue(key, "AdvancedMode", advancedmode.wildcard)
            If mymode = mode.advanced Then
                RBAdvanced.Checked = True
            ElseIf mymode = mode.simple Then
                RBSimple.Checked = True
            End If
            If myadvancedmode = advancedmode.wildcard Then
                RBWildcard.Checked = True
            ElseIf myadvancedmode = advancedmode.regex Then
                RBRegEx.Checked = True
            End If
        End If
        End Using
    End Sub
    ''' <summary>
    ''' Current filter mode and advanced sub-mode, updated by the radio button handlers and
    ''' persisted on close.
    ''' </summary>
    Private mymode As mode
    Private myadvancedmode As advancedmode
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        ' CreateSubKey opens the key if it already exists, so settings are overwritten in place.
        Using key As Microsoft.Win32.RegistryKey = HandlerKeys.SettingsRoot.CreateSubKey("SelectItems")
        key.SetValue("IgnoreCase", CBIgnoreCase.Checked)
        key.SetValue("AutoRefresh", CBAutoRefresh.Checked)
        key.SetValue("Revert", CBRevert.Checked)
        ' The enum is written as a DWord so its integer value round-trips through GetValue on the
        ' next load.
        key.SetValue("Mode", mymode, Microsoft.Win32.RegistryValueKind.DWord)
        key.SetValue("AdvancedMode", myadvancedmode, Microsoft.Win32.RegistryValueKind.DWord)
        End Using
        MyBase.OnFormClosed(e)
    End Sub
#Region "CONTROL"
    ''' <summary>
    ''' Calls the helper's own Refresh, not this form's filter Refresh, so the filter is not
    ''' reapplied here.
    ''' </summary>
    Private Sub LLbRefresh_Click(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LLbReload.LinkClicked
        explorerList.Refresh()
    End Sub
    ''' <summary>
    ''' Runs the filter even when auto refresh is off.
    ''' </summary>
    Private Sub BRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BRefresh.Click
        Refresh()
    End Sub
    Private Sub RBAdvanced_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBAdvanced.CheckedChanged
        If RBAdvanced.Checked Then
            PAdvanced.BringToFront()
            mymode = mode.advanced
            If autorefresh Then
                Refresh()
            End If
        End If
    End Sub
    Private Sub RBSimple_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBSimple.CheckedChanged
        If RBSimple.Checked Then
            PSimple.BringToFront()
            mymode = mode.simple
            If autorefresh Then
                Refresh()
            End If
        End If

    End Sub
    Private Sub RBWildcard_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBWildcard.CheckedChanged
        If RBWildcard.Checked Then
            myadvancedmode = advancedmode.wildcard
            If autorefresh Then
                Refresh()
            End If
        End If

    End Sub
    Private Sub RBRegEx_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles RBRegEx.CheckedChanged
        If RBRegEx.Checked Then
            myadvancedmode = advancedmode.regex
            If autorefresh Then
                Refresh()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The text is always stored, but a refresh only runs when this box belongs to the active mode,
    ''' so switching modes later uses the latest text; the other text handlers follow the same rule.
    ''' </summary>
    Private Sub TBWildcard_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBWildcard.TextChanged
        wildcard = TBWildcard.Text
        If autorefresh And mymode = mode.advanced And myadvancedmode = advancedmode.wildcard Then
            Refresh()
        End If
    End Sub
    Private Sub TBRegEx_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBRegEx.TextChanged
        regexPattern = TBRegEx.Text
        If autorefresh And mymode = mode.advanced And myadvancedmode = advancedmode.regex Then
            Refresh()
        End If
    End Sub
    Private Sub TBStartWith_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBStartWith.TextChanged
        start = TBStartWith.Text
        If autorefresh And mymode = mode.simple Then
            Refresh()
        End If

    End Sub
    Private Sub TBEndWith_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBEndWith.TextChanged
        [end] = TBEndWith.Text
        If autorefresh And mymode = mode.simple Then
            Refresh()
        End If
    End Sub
    Private Sub TBContain_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TBContain.TextChanged
        contain = TBContain.Text
        If autorefresh And mymode = mode.simple Then
            Refresh()
        End If
    End Sub
    Private Sub CBIgnoreCase_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBIgnoreCase.CheckedChanged
        ignorecase = CBIgnoreCase.Checked
        ' Case-insensitive current-culture comparison for the simple mode; the wildcard and regex
        ' matchers read ignorecase directly.
        comparemode = If(ignorecase, StringComparison.CurrentCultureIgnoreCase, StringComparison.CurrentCulture)
        If autorefresh Then
            Refresh()
        End If
    End Sub
    Private Sub CBRevert_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBRevert.CheckedChanged
        revert = CBRevert.Checked
        If autorefresh Then
            Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Only records the flag; turning it on does not refresh until another option or text changes.
    ''' </summary>
    Private Sub CBAutoRefresh_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBAutoRefresh.CheckedChanged
        autorefresh = CBAutoRefresh.Checked
    End Sub
#End Region
#Region "MAIN FUNCTION"
    ''' <summary>
    ''' Declared Private without Shadows, it hides the form's inherited Refresh, so calls by that
    ''' name inside this class land here. Each run recomputes matches, then rewrites the check state
    ''' of every item.
    ''' </summary>
    Private Sub Refresh()
        Dim matches As New List(Of Integer)
        TBError.Clear()
        If mymode = mode.advanced Then
            If myadvancedmode = advancedmode.wildcard Then
                Try
                    ' With nothing checked the filter runs over all items; otherwise it narrows
                    ' the current selection. For example, with items 0 and 3 checked, only those
                    ' two are tested and every other item ends up unchecked.
                    If explorerList.GetCheckedIndices.Length = 0 Then
                        For i As Integer = 0 To explorerList.GetTexts.Length - 1
                            If Selectitem(i) Then matches.Add(i)
                        Next
                    Else
                        For Each i As Integer In explorerList.GetCheckedIndices
                            If Selectitem(i) Then matches.Add(i)
                        Next
                    End If
                Catch ex As Exception
                    ' An invalid Like pattern throws; matches found before the throw are still
                    ' applied below.
                    TBError.Text = ex.Message
                End Try
            ElseIf myadvancedmode = advancedmode.regex Then
                Dim patternValid As Boolean = True
                Try
                    ' Matching an empty string only checks the pattern: Regex throws
                    ' ArgumentException for a malformed pattern, so the error is reported once in
                    ' TBError instead of failing inside the loop.
                    Regex.IsMatch("", regexPattern)
                Catch ex As Exception
                    TBError.Text = ex.Message
                    patternValid = False
                End Try
                ' When the pattern is invalid, matches stays empty, so the step below clears every
                ' check, or sets every check when revert is on.
                If patternValid Then
                    If explorerList.GetCheckedIndices.Length = 0 Then
                        For i As Integer = 0 To explorerList.GetTexts.Length - 1
                            If SelectitemRegex(i) Then
                                matches.Add(i)
                            End If
                        Next
                    Else
                        For Each i As Integer In explorerList.GetCheckedIndices
                            If SelectitemRegex(i) Then
                                matches.Add(i)
                            End If
                        Next
                    End If
                End If
            End If
        ElseIf mymode = mode.simple Then
            ' With all three boxes empty nothing is tested, leaving matches empty.
            If start.Length <> 0 OrElse [end].Length <> 0 OrElse contain.Length <> 0 Then
                If explorerList.GetCheckedIndices.Length = 0 Then
                    For i As Integer = 0 To explorerList.GetTexts.Length - 1
                        If SelectitemCombi(i) Then matches.Add(i)
                    Next
                Else
                    For Each i As Integer In explorerList.GetCheckedIndices
                        If SelectitemCombi(i) Then matches.Add(i)
                    Next
                End If
            End If
        End If
        ' Revert inverts the result: with items 0 to 4 and matches {1, 3}, items 0, 2 and 4 end up
        ' checked.
        If revert Then
            explorerList.SetAllChecked(True)
            For Each i As Integer In matches
                explorerList.SetItemChecked(i, False)
            Next
        Else
            explorerList.SetAllChecked(False)
            For Each i As Integer In matches
                explorerList.SetItemChecked(i, True)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Uses the Visual Basic Like operator, so * matches any run of characters, ? one character and
    ''' # one digit; for example "*.txt" matches "notes.txt". CompareMethod.Text makes the
    ''' comparison case-insensitive.
    ''' </summary>
    Private Function Selectitem(ByVal index As Integer) As Boolean
        Return LikeOperator.LikeString(explorerList.GetTexts()(index), wildcard, If(ignorecase, CompareMethod.Text, CompareMethod.Binary))
    End Function
    Private Function SelectitemRegex(ByVal index As Integer) As Boolean
        ' IsMatch finds the pattern anywhere in the text unless it is anchored, so "txt" matches
        ' "a.txt.bak"; ^ and $ are needed to match whole names.
        Return Regex.IsMatch(explorerList.GetTexts()(index), regexPattern, If(ignorecase, RegexOptions.IgnoreCase, RegexOptions.None))
    End Function
    ''' <summary>
    ''' All three conditions must hold, and an empty box accepts any text because every string
    ''' starts with, ends with and contains the empty string. Example: start "a", end ".txt",
    ''' contain "b" accepts "abc.txt" but rejects "acb.log".
    ''' </summary>
    Private Function SelectitemCombi(ByVal index As Integer) As Boolean
        Dim s As String = explorerList.GetTexts()(index)
        If s.StartsWith(start, comparemode) AndAlso s.EndsWith([end], comparemode) Then
            ' Contains is called without a comparison argument, so both sides are lowercased to
            ' make the test case-insensitive.
            If ignorecase Then
                Return s.ToLower.Contains(contain.ToLower)
            Else
                Return s.Contains(contain)
            End If
        Else
            Return False
        End If
    End Function
#End Region
#Region "ARRANGEMENT"
    Private Sub BRegEx_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BRegEx.Click
        ' Shows the insert menu at an offset of 10,10 pixels inside the button.
        CSArrange.Show(BRegEx, New Point(10, 10))
    End Sub
    ''' <summary>
    ''' Snippets in the same order as the menu items handled by CBInsert_Click; each item's Index,
    ''' its position in its parent menu, picks the entry, so adding or reordering menu items needs
    ''' the same change here.
    ''' </summary>
    Private charlist() As String = {"\w", "\W", "\s", "\S", "\d", "\D", "\b", "[aeiou]", "[^aeiou]", "[0-9a-fA-F]"}
    Private Sub CBInsert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CBWordCharacter.Click, CBNonWordCharacter.Click, CBWhitespaceCharacter.Click, CBNonWhitespaceCharacter.Click, CBDigitCharacter.Click, CBNonDigitCharacter.Click, CBWordBorder.Click, CBGroupCharacter.Click, CBNonGroupCharacter.Click, CBRangeCharacter.Click
        Dim s As String = charlist(DirectCast(sender, MenuItem).Index)
        Dim s1 As String = TBRegEx.Text
        Dim i As Integer = TBRegEx.SelectionStart
        Dim j As Integer = TBRegEx.SelectionLength
        ' Replaces the selected text with the snippet. Example: text "ab" with the caret at 1 and
        ' nothing selected becomes "a\db" for \d, and the caret moves to 3, right after the
        ' insert. Setting Text raises TBRegEx_TextChanged, which stores the pattern and may
        ' refresh.
        s1 = s1.Substring(0, i) & s & s1.Substring(i + j)
        TBRegEx.Text = s1
        TBRegEx.SelectionStart = i + s.Length
    End Sub
#End Region

#Region "IMPLEMENT"
    ''' <summary>
    ''' The visitor callbacks do nothing for this form; only GetName supplies a value.
    ''' </summary>
    Private Sub Implement(ByVal component As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub Implement1(ByVal component As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetName() As String Implements IMenuVisitor.GetName
        Return "ShellExtension.ExplorerItemSelector"
    End Function
#End Region
    Enum mode
        advanced
        simple
    End Enum
    Enum advancedmode
        wildcard
        regex
    End Enum
End Class
