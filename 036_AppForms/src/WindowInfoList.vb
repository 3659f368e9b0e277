' A user control lists window rules in a ListView and lets the user add, duplicate, delete, copy,
' paste and edit them before saving. RefreshItems loads the rules from a ShellWindow collection
' chosen by ShowAll, and SaveChanges writes them back through a ShellWindow setter also chosen by
' ShowAll. Each row keeps its rule in Tag, and the SW editor applies its changes to that rule once
' the selection becomes empty. Copy and paste pass rules through the main form's _selectedItems.
' Launcher is the entry point and runs a single-instance ApplicationHost.
Imports UiResources
Imports c
Imports c.c
Imports c.f

Partial Friend NotInheritable Class WindowInfoList
    Inherits UserControl

    ''' <summary>
    ''' Raised by SaveChanges only after the rules are stored and the list has been reloaded.
    ''' </summary>
    Public Event ListChanged As EventHandler

    Private Sorter As ColumnSorter

    ''' <summary>
    ''' Picks both the collection RefreshItems loads from and the setter SaveChanges saves through.
    ''' </summary>
    Public Property ShowAll() As Boolean

    Public Sub New()
        InitializeComponent()

        LV.InitializeStyle()

        Sorter = ColumnSorter.Attach(LV, New ColumnSorter.ColumnKind() {})

        LV.ContextMenuStrip = New ContextMenuFactory().InitMenu(TS)
    End Sub

    Public Sub RefreshItems()
        LV.Items.Clear()
        ' Icons are cleared along with the items because AddRule takes each image index as Count -
        ' 1, which only matches while images and items are appended in step.
        Me.SmallIcons.Images.Clear()

        ' Suppresses UpdateCheckBoxForCurrentIcon while AddRule sets LVI.Checked, so loading does
        ' not write back to rules or the editor.
        updating = True

        If Me.ShowAll Then
            For Each X As WindowRule In ShellWindow._pendingHooks
                Me.AddRule(X, False)
            Next
        Else
            For Each X As WindowRule In ShellWindow._hookedWindows
                Me.AddRule(X, False)
            Next
        End If

        updating = False

    End Sub

    Private Overloads Sub AddRule(ByVal rule As WindowRule, ByVal clone As Boolean)

        Dim LVI As ListViewItem

        ' Pasted rules are cloned, so the new row does not share an object with _selectedItems or
        ' the source list.
        If clone Then rule = DirectCast(rule.Clone(), WindowRule)

        'Update RAM data------------
        Dim uniqueName As String
        uniqueName = ListViewHelper2.UniqueName(Me.LV, rule.Name)

        ' This renames the rule object itself; with clone False that is the entry held in the
        ' ShellWindow collection.
        rule.Name = uniqueName

        LVI = Me.LV.Items.Add(uniqueName)

        LVI.SubItems.Add(rule.ClassName)
        LVI.SubItems.Add(rule.Caption)
        LVI.SubItems.Add(rule.Program)

        Try
            ' If adding the icon throws, the exception is swallowed and the row is left without an
            ' image index.
            Me.SmallIcons.Images.Add(DirectCast(rule.Icon, System.Drawing.Image))
            LVI.ImageIndex = Me.SmallIcons.Images.Count - 1
        Catch
        End Try

        LVI.Checked = rule.Enabled

        LVI.Tag = rule
    End Sub

    Private Sub SaveChanges(ByVal o As Object, ByVal e As EventArgs) Handles ButSave.Click
        ' Clearing the selection raises ItemSelectionChanged, which applies any pending editor
        ' changes to the rule before the rules are collected.
        LV.SelectedItems.Clear()

        ' Rules are gathered in display order, so the saved order follows the ListView's current
        ' order.
        Dim R As New List(Of WindowRule)(LV.Items.Count)

        For Each X As ListViewItem In LV.Items
            R.Add(DirectCast(X.Tag, WindowRule))
        Next

        If Me.ShowAll Then
            ShellWindow.SetHookedWindows(R)
        Else
            ShellWindow.SetTaskbarWindows(R)
        End If

        ' Reloads from ShellWindow so the view shows the stored state.
        Me.RefreshItems()

        RaiseEvent ListChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub RefreshList(ByVal o As Object, ByVal e As EventArgs) Handles ButRefresh.Click
        Me.RefreshItems()
    End Sub

    Private Sub AddNewItem(ByVal o As Object, ByVal e As EventArgs) Handles ButAdd.Click
        updating = True
        Dim Ys As New WindowRule With {.Name = ListViewHelper2.UniqueName(Me.LV, "New")}
        Dim NewLVI = Me.LV.Items.Add(Ys.Name)
        NewLVI.SubItems.Add(String.Empty)
        NewLVI.SubItems.Add(String.Empty)
        NewLVI.SubItems.Add(String.Empty)
        ' The three empty subitems keep SubItems(1) to (3) present, which ShowRule relies on.
        NewLVI.Checked = True
        NewLVI.Tag = Ys
        updating = False
    End Sub

    Private Sub DeleteSelectedIcon(ByVal o As Object, ByVal e As EventArgs) Handles ButDelete.Click
        ListViewHelper2.DeleteSelected(Me.LV)
    End Sub

    Private Sub CopyIcons(ByVal o As Object, ByVal e As EventArgs) Handles ButCopy.Click
        ' Replaces the shared clipboard with references to the selected rules; cloning happens
        ' only when they are pasted.
        DirectCast(Launcher.Host.MainForm, WindowManagerForm)._selectedItems.Clear()

        For Each X As ListViewItem In LV.SelectedItems
            Dim rule = DirectCast(X.Tag, WindowRule)

            DirectCast(Launcher.Host.MainForm, WindowManagerForm)._selectedItems.Add(rule)
        Next
    End Sub

    Private Sub PasteIcons(ByVal o As Object, ByVal e As EventArgs) Handles ButPaste.Click

        updating = True

        For Each X As WindowRule In DirectCast(Launcher.Host.MainForm, WindowManagerForm)._selectedItems
            Me.AddRule(X, True)
        Next

        updating = False
    End Sub

    Private Sub ShowIconInfo(ByVal o As Object, ByVal e As ListViewItemSelectionChangedEventArgs) Handles LV.ItemSelectionChanged
        ' The count already reflects the change, so selecting a second item with Ctrl gives C = 2
        ' and clears the editor.
        Dim C = Me.LV.SelectedItems.Count

        Try

            If e.IsSelected Then
                If C = 1 Then
                    Me.SW.Rule = DirectCast(e.Item.Tag, WindowRule)
                Else
                    Me.SW.Rule = Nothing
                End If
            Else
                ' Editor changes are applied only once nothing is selected. An empty name is
                ' replaced, and a name that differs from the rule's name, ignoring case, is passed
                ' through ListViewHelper2.UniqueName.
                If C = 0 AndAlso Me.SW.Rule IsNot Nothing Then
                    If Me.SW.WindowName.Length = 0 Then
                        Me.SW.WindowName = ListViewHelper2.UniqueName(Me.LV, "New")
                    End If

                    If String.Compare(Me.SW.WindowName, Me.SW.Rule.Name, True) <> 0 Then
                        Me.SW.WindowName = ListViewHelper2.UniqueName(Me.LV, Me.SW.WindowName)
                    End If

                    ' The row is redrawn from the rule only when ApplyToRule returns True.
                    If Me.SW.ApplyToRule() Then ShowRule(e.Item)

                    ' Clearing the editor keeps a later deselection from applying the same edits
                    ' again.
                    Me.SW.Rule = Nothing
                End If
            End If
        Catch ex As Exception
            ' Errors are shown in a message box instead of leaving the event handler.
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    Private Sub UpdateCheckBoxForCurrentIcon(ByVal o As Object, ByVal Er As ItemCheckedEventArgs) Handles LV.ItemChecked

        If updating Then Return

        ' For the only selected item, the new check state goes to the editor and reaches the rule
        ' when the editor applies its changes. Otherwise it is written to the rule directly.
        If Er.Item.Selected AndAlso Me.LV.SelectedItems.Count = 1 Then
            Me.SW.EnableChecked = Er.Item.Checked
        Else
            Dim C = DirectCast(Er.Item.Tag, WindowRule)
            C.Enabled = Er.Item.Checked
        End If
    End Sub

    ''' <summary>
    ''' Expects SubItems(1) to (3) to exist. AddRule and AddNewItem both create them.
    ''' </summary>
    Private Shared Sub ShowRule(ByVal item As ListViewItem)
        Dim rule = DirectCast(item.Tag, WindowRule)
        item.Checked = rule.Enabled

        item.Text = rule.Name

        item.SubItems(1).Text = rule.ClassName
        item.SubItems(2).Text = rule.Caption
        item.SubItems(3).Text = rule.Program
    End Sub

    Private Sub DuplicateSelectedIcon(ByVal o As Object, ByVal e As EventArgs) Handles ButDuplicate.Click
        updating = True

        For Each X As ListViewItem In LV.SelectedItems
            Dim rule = DirectCast(X.Tag, WindowRule)

            ' AddRule is called with clone True, so the rule is cloned again inside it.
            AddRule(DirectCast(rule.Clone(), WindowRule), True)
        Next

        updating = False
    End Sub

    ''' <summary>
    ''' True while code sets item check states itself, so ItemChecked events are ignored.
    ''' </summary>
    Private updating As Boolean

End Class

Friend NotInheritable Class Launcher

    ''' <summary>
    ''' Assigned once in Main; Host returns Nothing until then.
    ''' </summary>
    Private Shared _host As ApplicationHost

    Public Shared ReadOnly _context As New ApplicationContext()

    Public Shared ReadOnly Property Host() As ApplicationHost
        Get
            Return _host
        End Get
    End Property

    Private Sub New()
    End Sub

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        ' Turns off cross-thread control checks for the whole process.
        Control.CheckForIllegalCrossThreadCalls = False

        ' CopyIcons and PasteIcons cast Host.MainForm to this WindowManagerForm type.
        _host = New ApplicationHost(args, GetType(WindowManagerForm), WellaLor.ApplicationName.WindowManager)

        _host.SingleInstance = True

        _host.Run()

        ' Once Run returns, the shared context is disposed and the application exits.
        _context.Dispose()

        Application.[Exit]()
    End Sub

End Class
