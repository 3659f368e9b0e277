' A rename-pattern editor panel: the user edits a pattern, ordinal options and a date format, and
' every change that could alter generated names is reported through the PatternsChanged event.
' Ordinal controls raise it only when the pattern contains the <#> token, and date-format edits
' raise it only when the pattern holds a date token. Saved patterns live in the pattern combo's
' item list, which LoadPatterns and SavePatterns copy to and from a registry multi-string value.
' The menu visitor hooks let a config node replace the quick-help text and give the control a
' fixed name.
Imports ComponentFactory.Krypton.Toolkit
Imports Microsoft.Win32
Friend Partial Class ExplorerColumnControl
    Implements IRenameView
    Implements IMenuVisitor

#Region "Constants, Fields & Enums"
    ''' <summary>
    ''' The member's name, via ToString, is used as the registry value name "Patterns".
    ''' </summary>
    Public Enum Setting
        Patterns
    End Enum


    ''' <summary>
    ''' Pattern tokens whose presence makes a date-format change worth reporting.
    ''' </summary>
    Private Shared FDateList() As String = {"<d>", "<dm>", "<dc>", "<dt>"}

    ''' <summary>
    ''' Shared by all instances, so a localized replacement from the Visit hook affects every
    ''' control built afterwards.
    ''' </summary>
    Private Shared FQuickHelpString As String = _
        "<#> số thứ tự" & vbCrLf _
        & "<d> ngày ; <dm> ngày thay đổi ; <dc> ngày tạo" & vbCrLf _
        & "<s> kích thước ; <s1> KB ; <s2> MB ; <at> thuộc tính" & vbCrLf _
        & vbCrLf _
        & "<t> tựa đề ; <a> nghệ sĩ ; <al> album" & vbCrLf _
        & "<tr> track ; <trN> track với N (1-9) chữ số " & vbCrLf _
        & "<y> năm ; <g> thể loại" & vbCrLf _
        & "<du> thời lượng ; <du1> giây" & vbCrLf _
        & "<br> bit rate ; <br1> KB ; <br2> MB" & vbCrLf _
        & "<ca> loại camera ; <dt> ngày chụp ; <di> độ phân giải" & vbCrLf _
        & vbCrLf _
        & "<cm> chú thích ; <de> mô tả ; <co> bản quyền" & vbCrLf _
        & vbCrLf _
        & "VD : <a> - <al> - <tr2> - <t>"

    ''' <summary>
    ''' Flags the date-format combo when its text is not a usable format string.
    ''' </summary>
    Private FErord As New ErrorProvider

    ''' <summary>
    ''' Kept so that repeated Help clicks reuse one window instead of opening many.
    ''' </summary>
    Private FHelpFrm As Form

    Public Event PatternsChanged As EventHandler

#End Region

#Region "Initialize"
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Layout must be switched to horizontal before Arrange so the arrangement uses the new
        ' orientation.
        Me.GridLayout1.Horizontal = True
        Me.GridLayout1.Arrange()
        ' Add any initialization after the InitializeComponent() call.
        Me.GDateFormat.ValuesSecondary.Heading = Date.Now.ToString
    End Sub


#End Region

#Region "Property"
    Property PatternText() As String
        Get
            Return Me.CbBPattern.Text
        End Get
        Set(ByVal value As String)
            Me.CbBPattern.Text = value
        End Set
    End Property
    ''' <summary>
    ''' Setting False checks the other radio button, which clears this one through the shared radio
    ''' group.
    ''' </summary>
    Public Property NewNameInsertSelected() As Boolean
        Get
            Return Me.RBNewNameInsert.Checked
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.RBNewNameInsert.Checked = True
            Else
                Me.RBNewNameOnly.Checked = True
            End If
        End Set
    End Property
#Region "Ordinal"
    Public ReadOnly Property NewNameString() As StartPositionSelector
        Get
            Return Me.SPS
        End Get
    End Property
    Public Property OrdinalNumber() As Integer
        Get
            Return CInt(Me.NUDOrdinalNumber.Value)
        End Get
        Set(ByVal value As Integer)
            ' NumericUpDown throws if the value falls outside its Minimum and Maximum.
            Me.NUDOrdinalNumber.Value = value
        End Set
    End Property
    Property OrdinalStringSelected() As Boolean
        Get
            Return Me.RBOrdinalString.Checked
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.RBOrdinalString.Checked = True
            Else
                Me.RBOrdinalNumber.Checked = True
            End If
        End Set
    End Property

    Property OrdinalPaddingValue() As Integer
        Get
            Return CInt(Me.NUDOrdinalPadding.Value)
        End Get
        Set(ByVal value As Integer)
            Me.NUDOrdinalPadding.Value = value
        End Set
    End Property
    Property OrdinalStringText() As String
        Get
            Return Me.TBOrdinalString.Text
        End Get
        Set(ByVal value As String)
            Me.TBOrdinalString.Text = value
        End Set
    End Property
    Property UpperCaseChecked() As Boolean
        Get
            Return Me.CBUpperOrdinalString.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.CBUpperOrdinalString.Checked = value
        End Set
    End Property
#End Region

#Region "Date"
    Property DateFormatText() As String
        Get
            Return Me.CbBDateFormat.Text
        End Get
        Set(ByVal value As String)
            Me.CbBDateFormat.Text = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Both typing and picking a saved pattern report a change, even when the text becomes empty.
    ''' </summary>
    Private Sub CbBPattern_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBPattern.TextUpdate, CbBPattern.SelectedIndexChanged
        RaiseEvent PatternsChanged(Me, EventArgs.Empty)
    End Sub

#End Region

#Region "Event Handling"
    Private Sub BHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BHelp.Click
        ' A new window is built only when none exists or the user closed it; otherwise the click
        ' does nothing, and it is not brought to the front.
        If FHelpFrm Is Nothing OrElse FHelpFrm.IsDisposed Then
            FHelpFrm = New Form()
            FHelpFrm.TopMost = True
            FHelpFrm.Show()
            Dim FQuickHelp As New TextBox
            With FQuickHelp
                .Multiline = True
                .WordWrap = True
                .ReadOnly = True
                .Dock = DockStyle.Fill
                .Text = FQuickHelpString
            End With
            FHelpFrm.Controls.Add(FQuickHelp)

        End If
    End Sub

    Private Sub NUDOrdinalNumber_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDOrdinalNumber.ValueChanged
        EndUpdate()
    End Sub

    Private Sub RBOrdinal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RBOrdinalNumber.CheckedChanged, RBOrdinalString.CheckedChanged
        ' Switching modes fires this for both buttons; only the newly checked one reports, so one
        ' change is raised.
        If CType(sender, KryptonRadioButton).Checked Then
            EndUpdate()
        End If

    End Sub

    Private Sub NUDOrdinalPadding_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NUDOrdinalPadding.ValueChanged
        ' Padding only affects numeric ordinals, so changes are ignored in string mode.
        If Me.RBOrdinalNumber.Checked Then
            EndUpdate()
        End If
    End Sub
    Private Sub EndUpdate()
        ' Ordinal settings matter only if the pattern uses <#>; for example "<#> - <t>" reports a
        ' change while "<a> - <t>" does not.
        If Me.PatternText.Contains("<#>") Then
            RaiseEvent PatternsChanged(Me, EventArgs.Empty)
        End If
    End Sub
    Private Sub TBOrdinalString_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TBOrdinalString.KeyPress
        Select Case e.KeyChar
            ' Backspace passes through unchanged so the user can still delete.
            Case Chr(8)
            ' Letters are forced to the case set by the checkbox, so typing "B" with it cleared
            ' enters "b".
            Case "a"c To "z"c, "A"c To "Z"c
                If Me.CBUpperOrdinalString.Checked Then
                    e.KeyChar = Char.ToUpper(e.KeyChar)
                Else
                    e.KeyChar = Char.ToLower(e.KeyChar)
                End If
            Case Else
                ' Any other key, digits included, is swallowed.
                e.Handled = True
        End Select
    End Sub
    Private Sub TBOrdinalString_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBOrdinalString.TextChanged
        If Me.RBOrdinalString.Checked Then
            EndUpdate()
        End If
    End Sub

    Private Sub CBUpperOrdinalString_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBUpperOrdinalString.CheckedChanged
        If Me.CBUpperOrdinalString.Checked Then
            ' Rewriting the text can itself fire TextChanged, which may already have called
            ' EndUpdate before the explicit call below.
            Me.TBOrdinalString.Text = Me.TBOrdinalString.Text.ToUpper
        Else
            Me.TBOrdinalString.Text = Me.TBOrdinalString.Text.ToLower
        End If
        If Me.RBOrdinalString.Checked Then
            EndUpdate()
        End If
    End Sub
    Private Sub CbBDateFormat_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbBDateFormat.KeyPress
        ' Backspace is exempt; every other key is dropped when IsInvalidChar returns True for it.
        If Not Chr(8) = e.KeyChar Then
            e.Handled = FileRenamerSettings.IsInvalidChar(e.KeyChar)
        End If
    End Sub

    Private Sub CbBDateFormat_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBDateFormat.TextUpdate, CbBDateFormat.SelectedIndexChanged
        Try
            FErord.Clear()
            ' Formatting the current time both previews the format in the heading and validates
            ' it: an invalid format such as an unmatched quote throws, which is shown on the combo
            ' before returning without raising PatternsChanged.
            Me.GDateFormat.ValuesSecondary.Heading = Date.Now.ToString(Me.CbBDateFormat.Text)
        Catch ex As Exception
            FErord.SetError(Me.CbBDateFormat, ex.Message)
            Exit Sub
        End Try
        If Me.CbBPattern.Text.Length > 0 Then
            For Each token As String In FDateList
                ' Matching is literal, so "<dm>" matches its own entry but not "<d>", whose
                ' closing bracket differs; one match is enough to raise a single event.
                If Me.CbBPattern.Text.Contains(token) Then
                    RaiseEvent PatternsChanged(Me, EventArgs.Empty)
                    Exit For
                End If
            Next
        End If

    End Sub

    Private Sub BOrdinalStringNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BOrdinalStringNote.Click
        MessageBox.Show("a <=> 0 , b <=> 1 , z <=> 25 , ab <=> 1 , ba <=> 26 , zz <=>50")
    End Sub

#End Region
#Region "Handling"
    Private Sub RadioButton_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RBNewNameOnly.CheckedChanged, RBNewNameInsert.CheckedChanged
        If CType(sender, KryptonRadioButton).Checked Then
            ' An empty pattern produces no names, so there is nothing to report.
            If Me.CbBPattern.Text.Length > 0 Then
                RaiseEvent PatternsChanged(Me, EventArgs.Empty)
            End If
        End If
    End Sub
    Private Sub TBNamingString_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SPS.PositionChanged
        ' The start position only matters when the new name is inserted into the old one.
        If Me.RBNewNameInsert.Checked Then
            If Me.CbBPattern.Text.Length > 0 Then
                RaiseEvent PatternsChanged(Me, EventArgs.Empty)
            End If
        End If
    End Sub
#End Region

#Region "Save & Get setting from file"
    Public Sub LoadPatterns(ByVal iSubKey As RegistryKey)
        ' The value is read only when the check passes for the "Patterns" name and multi-string
        ' kind. Items are appended without clearing, so loading twice duplicates them.
        If RegistryKeyChecker.amb(iSubKey, Setting.Patterns.ToString, RegistryValueKind.MultiString) Then
            Dim FPatternsString() As String
            FPatternsString = CType(iSubKey.GetValue(Setting.Patterns.ToString), String())
            For Each Str As String In FPatternsString
                Me.CbBPattern.Items.Add(Str)
            Next
        End If
    End Sub
    Public Sub SavePatterns(ByVal iSubKey As RegistryKey)
        Dim Fisize As Integer
        ' The array upper bound is count minus one: three items give indices 0 to 2, and zero
        ' items give -1, an empty array that still overwrites the stored value.
        Fisize = Me.CbBPattern.Items.Count - 1
        Dim FPatternsString(Fisize) As String

        For i As Integer = 0 To Fisize
            FPatternsString(i) = Me.CbBPattern.Items.Item(i).ToString
        Next

        ' A String array is written as a multi-string registry value, matching what LoadPatterns
        ' reads back.
        iSubKey.SetValue(Setting.Patterns.ToString, FPatternsString)

    End Sub
#End Region

#Region "Save & Delete"
    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        ' The current text is added as is, with no check for duplicates or empty text.
        Me.CbBPattern.Items.Add(Me.CbBPattern.Text)
    End Sub
    Private Sub ButDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDelete.Click
        ' SelectedIndex is -1 when no item is selected, in which case nothing is removed.
        If Not (Me.CbBPattern.SelectedIndex < 0) Then
            Me.CbBPattern.Items.RemoveAt(Me.CbBPattern.SelectedIndex)
        End If

    End Sub
    Private Sub ButReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReset.Click
        ' Only the saved list is cleared; the pattern text currently typed stays.
        Me.CbBPattern.Items.Clear()
    End Sub

#End Region

#Region "Localization"
    Private Sub System_ComponentBase_PerformLocalization(ByVal sender As ConfigNode) Implements IMenuVisitor.Visit
        ' The current text is passed as the fallback, so a node without "OrdinalStringHelp" leaves
        ' the help unchanged; an already open help window keeps its old text.
        FQuickHelpString = sender.GetValueAs(Of String)("OrdinalStringHelp", FQuickHelpString)
    End Sub

#End Region

    Private Sub PerformUpdateColor(ByVal sender As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

#Region "Serialisation"
    Private Function GetSerialisation() As String Implements IMenuVisitor.GetName
        ' Fixed identifier the menu visitor uses for this control.
        Return "RenameFiles.ExplorerColumnControl"
    End Function
#End Region
End Class
