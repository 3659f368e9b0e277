' Lets the user edit a list of named folder shortcuts kept in the single registry multi-string
' value "GoTo", where each entry joins a name and a path with a null character. The constructor
' loads texts and reads that value into the list view, giving each row a shell icon keyed by its
' path. Add, Delete, Up, Down and column sorting change only the list view. OK rewrites the whole
' value from the rows in their current order and closes the form, while Cancel closes it without
' writing anything.
Imports Microsoft.Win32

Friend NotInheritable Class ManageGoToForm
    Inherits BaseForm
    Implements IMenuVisitor

    ''' <summary>
    ''' The settings key is opened when the form is constructed and is shared by LoadData, which
    ''' reads it, and ButOK_Click, which writes it.
    ''' </summary>
    Private _rkSettings As RegistryKey = RegistryHelper.CreateKey(ContextMenuRegistryPaths.SettingsKey)
    Dim _colSorter As New ColumnSorter

#Region " Ctor, Form Methods "

    Sub New()
        InitializeComponent()
        Me.Icon = ShellUiResources.AppIcon

        ContextHelper1.LoadTexts()
        ContextHelper1.ApplyTexts()

        LoadData()

        '`-------------
        FormRegistry.RegisterVisitor(Me)
        ' Registration runs only after the list has been filled by LoadData.
        FormRegistry.FormProcessing(Me)
        '`-------
    End Sub

    Private Sub LoadData()
        '` Lấy data cho Listview.
        If RegistryHelper.ValueOfKindExists(_rkSettings.Name, "GoTo", RegistryValueKind.MultiString) Then
            Dim GoTo_list = CType(_rkSettings.GetValue("GoTo"), String())
            For Each GoToString In GoTo_list
                ' An entry such as "Docs", a null, then "C:\Docs" gives the name "Docs" and the
                ' path "C:\Docs"; the split is at the first null, so the path keeps any later
                ' ones.
                Dim nullCharIndex = GoToString.IndexOf(Convert.ToChar(0))
                Dim GoToName = GoToString.Substring(0, nullCharIndex)
                Dim GoToPath = GoToString.Substring(nullCharIndex + 1)

                Dim I = LV.Items.Add(GoToName)
                I.SubItems.Add(GoToPath)

                '` Thêm icon cho các liên kết.
                Dim ic = New ShellFileInfo(GoToPath).Icon(False)
                If ic IsNot Nothing Then
                    Try
                        ' Any exception while adding the icon is swallowed, and the row then stays
                        ' without an image.
                        IL.Images.Add(GoToPath, ic)
                        I.ImageKey = GoToPath
                    Catch
                    End Try
                End If
            Next
        End If

    End Sub

#End Region

#Region " Form Control Events "

    '` Hủy bỏ
    Private Sub _
    ButCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButCancel.Click

        Me.Close()
    End Sub

    '` Thêm
    Private Sub _
    ButAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButAdd.Click

        If FolderBrowser.ShowDialog = Windows.Forms.DialogResult.OK Then
            With FolderBrowser
                '` Item + SubItem
                Dim s = .SelectedPath
                ' The row name is the last path segment, so C:\Users\Docs gives Docs; rows added
                ' here get no icon.
                Dim LI = LV.Items.Add(System.IO.Path.GetFileName(s))
                LI.SubItems.Add(s)
            End With
        End If
    End Sub

    '` Xóa
    Private Sub _
    ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButDel.Click

        For Each LI As ListViewItem In LV.SelectedItems
            LI.Remove()
        Next
    End Sub

    Private Sub _
    ButUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButUp.Click
        ' Only the first selected row moves, even when several are selected.
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(LV, MoveDirection.Up)
    End Sub

    Private Sub _
    ButDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButDown.Click
        ListItemMover.MoveFirstSelectedItemUpOrDownInAListView(LV, MoveDirection.Down)
    End Sub

    '`=========================

    '` Hoàn tất

    Private Sub _
    ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ButOK.Click

        ' Every row is written in display order, in the same name, null, path form that LoadData
        ' parses, so the sorted or moved order is what gets saved.
        Dim goto_list As New List(Of String)
        For Each LI As ListViewItem In LV.Items
            goto_list.Add(LI.SubItems(0).Text & Convert.ToChar(0) &
                           LI.SubItems(1).Text)
        Next
        '`-------------------------------------

        _rkSettings.SetValue("GoTo", goto_list.ToArray, RegistryValueKind.MultiString)
        Me.Close()
    End Sub

#End Region

#Region " Listview methods "

    '` Các hàm dưới đây phục vụ cho việc sắp xếp Listview.

    Private Sub LV_ColumnClick(ByVal sender As Object,
                               ByVal e As ColumnClickEventArgs) _
        Handles LV.ColumnClick

        '`  Quyết định column để sort.
        _colSorter.SortColumn = e.Column

        '` Make it sort out the column (not simply sort).
        LV.ListViewItemSorter = _colSorter
        ' The sorter is cleared right after this call, so rows added later go to the end instead
        ' of being sorted automatically.
        LV.Sort()

        '` So later we can remove the SortCriteria
        LV.ListViewItemSorter = Nothing

    End Sub
#End Region

#Region " IExtensionForm "

    ''' <summary>
    ''' Both visitor callbacks are empty, so theme and language changes do nothing to this form.
    ''' </summary>
    Private Sub OnThemeChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub OnLanguageChanged(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function GetFormId() As String Implements IMenuVisitor.GetName
        ' Returns a fixed identifier as this form's name.
        Return "RTShellExt.ManageGoToForm"
    End Function

#End Region

End Class
