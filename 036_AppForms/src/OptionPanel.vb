' Hosts a panel for editing the actions of a ShellWindow through the ActionTree view, with two
' modes switched by IsOpen. When open, the combo box lists stored window rules, and picking one
' loads that rule's source. When closed, ReloadEntries loads ShellWindow.SettingsStore directly.
' LoadCurrentAction is the shared path: it unloads the previous shell, builds a new one for
' _source, clears added controls, loads actions, then enables the edit controls. The tree buttons
' reorder nodes in place.
Imports App.Forms.c
Imports App.Forms.c.c
Imports App.Forms.c.e

Friend NotInheritable Class OptionPanel
    Private _isOpen As Boolean

    Public Sub New()
        InitializeComponent()
        SplitContainer1.ApplyTexts()
        ActionTree.ContextMenuStrip = New ContextMenuFactory().InitMenu(TSAction)
    End Sub

    Public Property IsOpen As Boolean
        Get
            Return _isOpen
        End Get
        Set(value As Boolean)
            _isOpen = value
            CbB.Visible = _isOpen
            ' The DesignMode check keeps the designer from disposing GlobalTab; at runtime,
            ' opening the panel disposes it.
            If DesignMode = False AndAlso _isOpen Then GlobalTab.Dispose()
        End Set
    End Property

#Region "Add Control"
    ''' <summary>
    ''' Controls placed by AddControlToBar are tracked here so each reload can dispose them.
    ''' </summary>
    Private _addedControls As New List(Of Control)

    Public Sub AddControlToBar(ByVal C As Control)
        ' The control fills the space right of ActionTree; e.g. ActionTree.Right 200 and
        ' TPActions.Right 600 give Left 203 and Width 600-203-6 = 391.
        C.Left = ActionTree.Right + 3
        C.Width = TPActions.Right - C.Left - 6  ' 6 khai khoang ben phai cua TPAction
        C.Top = ActionTree.Top
        C.Height = ActionTree.Height
        C.Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top Or AnchorStyles.Bottom
        TPActions.Controls.Add(C)
        _addedControls.Add(C)
        SplitContainer1.ApplyTexts()
    End Sub
#End Region

    Public Sub ReloadEntries()
        ' Open mode rebuilds CbB.Items and _windowRules in the same order, so a combo index maps
        ' straight to a rule, and leaves editing disabled until a rule is chosen.
        If _isOpen = True Then
            ClearAllControlAddByAddOptionControl()
            CbB.Items.Clear()
            _windowRules.Clear()
            For Each e As StoredWindowRule In ShellWindow._hookedWindows
                CbB.Items.Add(e.Name)
                _windowRules.Add(e)
            Next
            ButSave.Enabled = False
            ButReset.Enabled = False
            ButRefresh.Enabled = False
            TC.Enabled = False
            If _shell IsNot Nothing Then _shell.UnLoad()
            _shell = Nothing
            ' With no selected rule, the next combo selection loads without saving anything first.
            _selectedRule = Nothing
        Else
            _source = ShellWindow.SettingsStore
            LoadCurrentAction()
        End If
    End Sub

#Region "Active Control Base"
    Private _shell As ShellWindow
    Private _selectedRule As StoredWindowRule
#End Region

#Region "LoadCurrentAction"

    Private Sub ClearAllControlAddByAddOptionControl()
        ActionTree.Nodes.Clear()
        For Each c As Control In _addedControls
            c.Dispose()
        Next
        _addedControls.Clear()
    End Sub
    Private Sub LoadCurrentAction()
        If _shell IsNot Nothing Then _shell.UnLoad()
        _shell = ShellWindow.CreateForSettings(_source)
        _shell.InConstructer(Me)
        ' Clearing runs after InConstructer, so anything added through AddControlToBar before this
        ' point is disposed.
        ClearAllControlAddByAddOptionControl()
        _shell.LoadAction()
        ButSave.Enabled = True
        ButReset.Enabled = True
        ButRefresh.Enabled = True
        TC.Enabled = True
    End Sub
#End Region

#Region "Node Event"

    Private Sub ActionTree_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ActionTree.AfterSelect
        Dim tree = DirectCast(sender, TreeView), p As Panel = DirectCast(tree.Tag, Panel)
        ' Up needs a previous sibling, down a next sibling, and left a parent, matching what each
        ' button handler moves.
        MoveUpButton.Enabled = e.Node.PrevNode IsNot Nothing
        MoveDownButton.Enabled = e.Node.NextNode IsNot Nothing
        MoveLeftButton.Enabled = e.Node.Parent IsNot Nothing
        ResetActionButton.Enabled = True
    End Sub
#End Region

#Region "Button Event"
    Private Sub AddGroupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddGroupButton.Click
        _shell.AddGroup()
    End Sub

    Private Sub DeleteGroupButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteGroupButton.Click
        Dim tn = ActionTree.SelectedNode
        If tn Is Nothing Then Return
        ' Children are moved to the top level in reverse, each inserted just after the group's
        ' index, so they keep their order; children A,B,C of a group at 2 end at 3,4,5.
        For i As Integer = tn.Nodes.Count - 1 To 0 Step -1
            Dim child = tn.Nodes(i)
            child.Remove()
            ActionTree.Nodes.Insert(tn.Index + 1, child)
        Next
        tn.Remove()
    End Sub

    Private Sub MoveUpButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpButton.Click
        Dim tn = ActionTree.SelectedNode
        If tn Is Nothing Then Return
        Dim prev = tn.PrevNode
        If prev Is Nothing Then Return
        If tn.Parent Is Nothing Then
            ' Removing prev lowers tn.Index by one, so reinserting at tn.Index + 1 puts prev right
            ' after tn; [X, tn] becomes [tn, X].
            ActionTree.Nodes.Remove(prev)
            ActionTree.Nodes.Insert(tn.Index + 1, prev)
        Else
            tn.Parent.Nodes.Remove(prev)
            tn.Parent.Nodes.Insert(tn.Index + 1, prev)
        End If
    End Sub

    Private Sub MoveDownButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDownButton.Click
        Dim tn = ActionTree.SelectedNode
        If tn Is Nothing Then Return
        Dim next_ = tn.NextNode
        If next_ Is Nothing Then Return
        If tn.Parent Is Nothing Then
            ' After tn is removed, next_.Index drops by one, so inserting at next_.Index + 1
            ' places tn just after it; [tn, Y] becomes [Y, tn]. Reselecting restores the selection
            ' lost on removal.
            ActionTree.Nodes.Remove(tn)
            ActionTree.Nodes.Insert(next_.Index + 1, tn)
        Else
            tn.Parent.Nodes.Remove(tn)
            tn.Parent.Nodes.Insert(next_.Index + 1, tn)
        End If
        ActionTree.SelectedNode = tn
    End Sub

    Private Sub MoveLeftButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveLeftButton.Click
        Dim tn = ActionTree.SelectedNode
        If tn Is Nothing Then Return
        Dim parent = tn.Parent
        ' The selected node leaves its parent and is inserted after the parent's index among the
        ' top-level nodes.
        parent.Nodes.Remove(tn)
        ActionTree.Nodes.Insert(parent.Index + 1, tn)
        ActionTree.SelectedNode = tn
    End Sub

    Private Sub ResetActionButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetActionButton.Click
        _shell.ResetActiveAction()
    End Sub

    Private Sub ButSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButSave.Click
        _shell.SaveAction()
    End Sub

    Private Sub ButRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRefresh.Click
        LoadCurrentAction()
    End Sub

    Private Sub ButReset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButReset.Click
        ' The cast throws unless the source's holder is a SourceHolder(Of SkinSource); defaults
        ' are restored before reloading so the tree shows them.
        DirectCast(_source.GetHolder(), SourceHolder(Of SkinSource)).RestoreDefaults()
        LoadCurrentAction()
    End Sub
#End Region

#Region "Select window event"
    Private _windowRules As New List(Of StoredWindowRule)

    Private Sub CbB_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbB.SelectedIndexChanged
        If CbB.SelectedIndex < 0 Then Exit Sub
        ' The first pick loads directly, reselecting the same rule does nothing, and a switch
        ' saves the old rule and its actions before _selectedRule and _source move on.
        If _selectedRule Is Nothing Then
            _selectedRule = _windowRules(CbB.SelectedIndex)
            _source = _selectedRule.Source
            LoadCurrentAction()
            Exit Sub
        End If
        If _selectedRule Is _windowRules(CbB.SelectedIndex) Then Exit Sub
        _selectedRule.SaveTo(ShellWindow.StartMenuStore)
        _shell.SaveAction()
        _selectedRule = _windowRules(CbB.SelectedIndex)
        _source = _selectedRule.Source
        LoadCurrentAction()
    End Sub

#End Region

#Region "Active Action Node"
    ''' <summary>
    ''' Set by ReloadEntries or a combo pick, and read by LoadCurrentAction and ButReset_Click.
    ''' </summary>
    Private _source As SkinSource = Nothing
#End Region

End Class
