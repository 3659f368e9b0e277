' Lists the paths passed on the command line, marks folders in blue, and builds one joined text
' from them using a prefix, a suffix, a separator and a choice of which part of each path to keep.
' Saved settings are read from a registry key before the first build. After that, any change to
' the options, a deletion or a re-sort rebuilds the text through SettingCopy. The copy button puts
' the text on the clipboard and closes the form, and the default link writes the current options
' back to the key.
Option Explicit On
Option Infer Off
Imports Microsoft.Win32
Imports System.Text
Imports System.IO

Friend NotInheritable Class CopyPathForm
    Inherits BaseForm
    Implements IMenuVisitor
#Region "Thread Less Object"
    ''' <summary>
    ''' May be Nothing, so LoadSettings checks it before reading, and SetDefault writes to it only
    ''' when _isoldsubkey is set.
    ''' </summary>
    Private MainKey As RegistryKey = RegistryHelper.TryOpenOrCreateKey(ContextMenuRegistryPaths.SettingsKey & "\CopyPath", _isoldsubkey, True)
    Dim _isoldsubkey As Boolean
    ''' <summary>
    ''' While True, SettingCopy returns at once, so loading several controls does not rebuild the
    ''' text once per change.
    ''' </summary>
    Private _Changing As Boolean
    Private WithEvents Sorter As ColumnSorter
#End Region

#Region "Onload"
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.Icon = ShellUiResources.AppIcon
        FormLayout1.Arrange()
        ContextHelper1.ApplyTexts()
        Dim args As String()
        Dim index As Integer
        Dim isDirectory As Boolean
        Dim item As ListViewItem
        Me.Sorter = ColumnSorter.Attach(LV, New ColumnSorter.ColumnKind() {ColumnSorter.ColumnKind.Text, ColumnSorter.ColumnKind.Boolean})
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        args = CommandLineLauncher.Context.CommandLine
        If args.Length > 1 Then
            ' Starts at 1, so args(0) is never listed; with only one argument the list stays
            ' empty.
            For index = 1 To args.Length - 1
                item = LV.Items.Add(args(index))
                isDirectory = PathNative.PathIsDirectory(args(index))
                ' Stored as "True" or "False" text so the sorter's Boolean column can order
                ' folders against files.
                item.SubItems.Add(CStr(isDirectory))
                If isDirectory Then item.ForeColor = Color.Blue
            Next
        End If
        LoadSettings()
        MyBase.OnLoad(e)
    End Sub

    Private Sub LoadSettings()
        _Changing = True
        If MainKey IsNot Nothing Then
            TBchar.Text = CStr(MainKey.GetValue("Separator", _
                                         ""))
            TBpre.Text = CStr(MainKey.GetValue("Prefix", ""))
            TBsub.Text = CStr(MainKey.GetValue("Subfix", ""))

        End If
        ' These assignments raise handled change events, which the _Changing flag turns into
        ' no-ops until the single rebuild below.
        Rb1.Checked = True
        CbB.SelectedIndex = 0
        _Changing = False
        'Đề phòng
        SettingCopy(Nothing, Nothing)
    End Sub
#End Region

#Region "Routines"
    ''' <summary>
    ''' Xóa item
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Deleteitems(ByVal sender As Object, ByVal e As System.EventArgs) Handles MIdel.Click
        Dim lvit As ListViewItem
        For Each lvit In LV.SelectedItems : lvit.Remove() : Next
        SettingCopy(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Chỉnh lại text trong Tb
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SettingCopy(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    Rb2.CheckedChanged, TBsub.TextChanged, _
    TBchar.TextChanged, CbB.SelectedIndexChanged, Rb1.CheckedChanged, TBpre.TextChanged
        If _Changing Then Exit Sub
        TB.Clear()
        Dim strB As New StringBuilder
        ' Option 1 puts one path per line; otherwise the typed separator is used, and it may be
        ' empty.
        Dim newsubkey As String = If(Rb1.Checked, Environment.NewLine, TBchar.Text)
        Dim item As ListViewItem
        For Each item In LV.Items
            Dim txt As String = item.Text
            ' For "C:\a\b.txt", index 0 keeps the full path, 1 gives "b.txt", 2 gives "b", and 3
            ' gives "txt"; a path with no extension yields an empty part.
            Select Case CbB.SelectedIndex
                Case 1 : txt = System.IO.Path.GetFileName(txt)
                Case 2 : txt = System.IO.Path.GetFileNameWithoutExtension(txt)
                Case 3
                    Dim strex As String = System.IO.Path.GetExtension(txt)
                    If strex.Length > 0 Then txt = strex.Remove(0, 1) Else txt = ""
            End Select
            strB.Append(TBpre.Text & txt & TBsub.Text & newsubkey)
        Next
        Dim result As String = strB.ToString
        ' Drops the separator added after the last item, so "a," + "b," becomes "a,b"; an empty
        ' separator has nothing to trim.
        If Not String.IsNullOrEmpty(newsubkey) AndAlso result.EndsWith(newsubkey, StringComparison.Ordinal) Then _
            result = result.Remove(result.Length - newsubkey.Length)
        TB.AppendText(result)
    End Sub
    ''' <summary>
    ''' Copy đoạn text trong Tb
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub CopytoClipboard(ByVal sender As Object, ByVal e As EventArgs) Handles Butcopy.Click
        ' With empty text the clipboard is left unchanged, but the form still closes.
        If TB.Text.Length > 0 Then Clipboard.SetText(TB.Text)
        Close()
    End Sub
    ''' <summary>
    ''' Giúp đỡ
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Help(ByVal sender As Object, ByVal e As EventArgs) Handles Buthelp.Click
        HelpLauncher.ShowHelp("MenuItems")
    End Sub

    Private Sub SetDefault(ByVal sender As Object, ByVal e As EventArgs) Handles DefaultLinkLabel.LinkClicked
        If _isoldsubkey Then
            ' With the line option chosen, the stored separator is removed, so it loads back as
            ' empty text; False keeps a missing value from raising an error.
            If Rb1.Checked Then MainKey.DeleteValue("Separator", False) _
            Else MainKey.SetValue("Separator", TBchar.Text, RegistryValueKind.String)
            MainKey.SetValue("Prefix", TBpre.Text, RegistryValueKind.String)
            MainKey.SetValue("Subfix", TBsub.Text, RegistryValueKind.String)
        End If
    End Sub

    Private Sub SorterChanged(ByVal sender As Object, ByVal e As ColumnSorter.SortChangedEventArgs) Handles Sorter.SortChanged
        ' Sorting reorders LV.Items, and the text follows that order, so it must be rebuilt.
        SettingCopy(Nothing, Nothing)
    End Sub

#End Region

#Region "IExtensionForm"
    Private Sub IExtensionForm_CloseAll(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub IExtensionForm_OpenApp(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function IExtensionForm_FormKey() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.CopyPathForm"
    End Function

#End Region

End Class
