' Shows two tree views built from the same registry subtree and lets the user change what those
' keys describe. In the setting tree, a subkey with a Type value of group, checkbox or radio
' becomes a node, and each toggle is backed by a ToggleSetting that reads and writes either a
' registry value or a system parameter. In the appearance tree, each entry's check box switches
' its Type value to Type- and back, and Text and Bitmap edits keep the first value under Text- or
' Bitmap-. Nothing appears until LoadEntries fills both trees. Two updating flags stop check
' changes made by code from being written back.
Imports Microsoft.Win32

<System.ComponentModel.DefaultEvent("Run")> _
Partial Friend NotInheritable Class WindowsSettingEditor
    Implements IOptionsPage

    '
    '   CONSTRUCTOR
    '
    Public Sub New()
        InitializeComponent()
        EZ.ApplyTexts()
    End Sub


    '
    '   PROPERTY
    '
    Public Overrides Property Text As String
        Get
            ' The caption is kept in its own field and also copied to the run button, so setting
            ' Text relabels that button.
            Return m_text
        End Get
        Set(ByVal value As String)
            m_text = value
            ButRun.Text = m_text
        End Set
    End Property
    '
    '   FIELDS
    '
    Private m_text As String
    ''' <summary>
    ''' True while code sets Checked on setting-tree nodes, so the BeforeCheck handler does not
    ''' write those states to the registry.
    ''' </summary>
    Private m_UpdatingTV As Boolean
    ''' <summary>
    ''' True while the appearance tree is rebuilt, so AfterCheck does not rename Type values for
    ''' checks the code itself sets.
    ''' </summary>
    Private m_UpdatingAppearanceTV As Boolean

    '
    '   MAIN METHODS
    '
    Public Sub LoadEntries(ByVal RegistryPath As String, Optional ByVal FirstLevel As Boolean = True)
        ' With FirstLevel True the key at RegistryPath is itself the single root node; with False
        ' each of its subkeys becomes a root, sorted with TreeNodeComparer.
        RefreshTVS(RegistryPath, FirstLevel)
        RefreshTVAppearance(RegistryPath, FirstLevel)
    End Sub

    '
    '   TABPAGE1 : SETTING
    '
    '   SUPPORT METHODS
    '
    Private Sub RefreshTVS(ByVal RegistryPath As String, ByVal FirstLevel As Boolean)
        'Removing root tree's nodes
        m_UpdatingTV = True
        ' The flag is raised before clearing and building because BuildTVSNode sets Node.Checked,
        ' which raises BeforeCheck on the tree.
        TVS.Nodes.Clear()

        'Build nodes and add to tree
        Dim KeyRoot As RegistryKey = Shell.RegistryHelper.OpenKeyWithAccess(RegistryPath, False)
        ' When the path cannot be opened, the tree is left empty.
        If KeyRoot Is Nothing Then Return
        If FirstLevel Then
            Dim Node As TreeNode = BuildTVSNode(KeyRoot)
            If Node IsNot Nothing Then TVS.Nodes.Add(Node)
        Else
            Dim Nodes As New List(Of TreeNode)
            For Each StrKeyName As String In KeyRoot.GetSubKeyNames
                Using SubKey As RegistryKey = KeyRoot.OpenSubKey(StrKeyName)
                    Dim SubNode As TreeNode = BuildTVSNode(SubKey)
                    If SubNode IsNot Nothing Then Nodes.Add(SubNode)
                End Using
            Next
            Nodes.Sort(New TreeNodeComparer())
            TVS.Nodes.AddRange(Nodes.ToArray)
        End If
        ' Subkeys are disposed by their Using blocks as soon as their nodes are built, so closing
        ' the root here releases the last open handle.
        KeyRoot.Close()

        'Finishing
        TVS.ExpandAll()
        m_UpdatingTV = False
    End Sub
    ''' <summary>
    ''' Returns Nothing for a key with neither Type nor Type-, which drops that key and its whole
    ''' subtree. Only group nodes recurse into subkeys; checkbox and radio nodes stay leaves.
    ''' </summary>
    Private Function BuildTVSNode(ByVal KeyCurrent As RegistryKey) As TreeNode
        'Types
        Dim TypeRs As String = KeyCurrent.GetValue("Type")
        If TypeRs Is Nothing OrElse TypeRs.Length = 0 Then
            ' Type- is the name the appearance tab gives a hidden entry, so hidden entries still
            ' show up here.
            TypeRs = KeyCurrent.GetValue("Type-")
        End If
        If TypeRs Is Nothing OrElse TypeRs.Length = 0 Then Return Nothing
        'Action
        Dim Node As New TreeNode
        Node.Text = RegistryHelper2.InvertedNormalizor(KeyCurrent.GetValue("Text"), True, True)
        ' The match ignores case, so "Group" and "GROUP" both build a group node. Any other Type
        ' gives a plain node with no TreeNodeState attached.
        Select Case TypeRs.ToLower
            Case "group"
                Dim CtrlRs As New ToggleTreeView.TreeNodeState
                CtrlRs.Type = ToggleTreeView.NodeKind.Group
                Dim Icon As Icon = Shell.ShellHelper.GetIconFromLocation( _
                    RegistryHelper2.NormalizeData(RegistryHelper2.ReadValue(KeyCurrent, "Bitmap", "")), 16, 16)
                If Icon IsNot Nothing Then
                    CtrlRs.Image = Icon.ToBitmap
                    Icon.Dispose()
                End If
                ' The state object is attached before children are added, so its Image and Type
                ' are in place when the node is drawn.
                TVS.SetExtendSource(Node, CtrlRs)

                Dim Nodes As New List(Of TreeNode)
                For Each StrKeyName As String In KeyCurrent.GetSubKeyNames
                    Using SubKey As RegistryKey = KeyCurrent.OpenSubKey(StrKeyName)
                        Dim SubNode As TreeNode = BuildTVSNode(SubKey)
                        If SubNode IsNot Nothing Then Nodes.Add(SubNode)
                    End Using
                Next
                Nodes.Sort(TreeNodeComparer.Instance)
                Node.Nodes.AddRange(Nodes.ToArray)
            Case "checkbox"
                Dim CtrlCk As New ToggleTreeView.TreeNodeState
                CtrlCk.Type = ToggleTreeView.NodeKind.CheckBox
                TVS.SetExtendSource(Node, CtrlCk)
                '
                Dim AppHd As New ToggleSetting(KeyCurrent)
                ' A ToggleSetting that failed to load is not stored in Tag, and its node is drawn
                ' disabled instead. Later handlers test Enabled before reading Tag.
                If AppHd.IsLoaded Then
                    Node.Tag = AppHd
                    Node.Checked = AppHd.IsChecked
                Else
                    CtrlCk.Enabled = False
                End If

            Case "radio"
                Dim CtrlRd As New ToggleTreeView.TreeNodeState
                CtrlRd.Type = ToggleTreeView.NodeKind.RadioButton
                TVS.SetExtendSource(Node, CtrlRd)

                Dim AppHd As New ToggleSetting(KeyCurrent)
                If AppHd.IsLoaded Then
                    Node.Tag = AppHd
                    Node.Checked = AppHd.IsChecked
                Else
                    CtrlRd.Enabled = False
                End If
        End Select

        Return Node
    End Function
    '
    '   EVENT HANDLERS
    '
    Private Sub TVSAfterCheck(ByVal sender As Object, ByVal e As TreeViewCancelEventArgs) _
    Handles TVS.BeforeCheck
        ' Bound to BeforeCheck, so Node.Checked still holds the old state here, and Not
        ' Node.Checked is the state about to be applied.
        If m_UpdatingTV Then Exit Sub
        Dim Node As TreeNode = e.Node
        Dim CtrlType As ToggleTreeView.NodeKind = TVS.GetExtendSource(Node).Type

        ' Clicking a radio node that is already on saves nothing; only switching a radio node on
        ' is written.
        If CtrlType = ToggleTreeView.NodeKind.RadioButton And Node.Checked Then
            Return
        End If

        Dim AppHd As ToggleSetting = Node.Tag
        AppHd.SaveChecked(Not (Node.Checked))
    End Sub
    Private Sub ButRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ButRefresh.Click
        ' Each enabled toggle node is reloaded from its current registry value or system
        ' parameter, and the flag keeps those assignments from being saved back.
        m_UpdatingTV = True
        For Each Node As TreeNode In AllNodes(TVS.Nodes)
            Dim CtrlDraw As ToggleTreeView.TreeNodeState = TVS.GetExtendSource(Node)
            If CtrlDraw.Enabled And CtrlDraw.Type <> ToggleTreeView.NodeKind.Group Then
                Dim AppHd As ToggleSetting = Node.Tag
                Node.Checked = AppHd.IsChecked
            End If
        Next
        m_UpdatingTV = False
    End Sub
    Private Sub ButResetDefault_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles ButResetDefault.Click
        m_UpdatingTV = True
        For Each Node As TreeNode In AllNodes(TVS.Nodes)
            Dim CtrlItem As ToggleTreeView.TreeNodeState = TVS.GetExtendSource(Node)
            If CtrlItem.Type <> ToggleTreeView.NodeKind.Group Then
                If CtrlItem.Enabled Then
                    Dim AppHd As ToggleSetting = Node.Tag
                    ' The default is written first and then read back through IsChecked, so the
                    ' node shows what was actually stored rather than DefaultValue itself.
                    AppHd.ResetToDefault()
                    Node.Checked = AppHd.IsChecked
                End If
            End If
        Next
        m_UpdatingTV = False
    End Sub

    '
    '   TABPAGE2 : APPEARANCE
    '
    '   SUPPORT METHODS
    '
    Private Sub RefreshTVAppearance(ByVal RegistryPath As String, ByVal FirstLevel As Boolean)
        'Removing root tree's nodes
        m_UpdatingAppearanceTV = True
        ' Clearing the tree before the open attempt means a path that cannot be opened leaves the
        ' tree empty.
        TV.Nodes.Clear()

        Dim KeyRoot As RegistryKey = Shell.RegistryHelper.OpenKeyWithAccess(RegistryPath, False)
        If KeyRoot Is Nothing Then Return

        'Removing old image in imagelist and add default image
        TV.Nodes.Clear()
        ' Icons from an earlier load are dropped, and a 1x1 transparent bitmap under the key
        ' "None" becomes the first image of the new list.
        TVI.Images.Clear()
        TVI.Images.Add("None", New Bitmap(1, 1, System.Drawing.Imaging.PixelFormat.Format32bppArgb))

        'Build nodes and add to tree
        If FirstLevel Then
            Dim Node As TreeNode = BuildTVNode(KeyRoot)
            If Node IsNot Nothing Then TV.Nodes.Add(Node)
        Else
            Dim Nodes As New List(Of TreeNode)
            For Each StrKeyName As String In KeyRoot.GetSubKeyNames
                Using SubKey As RegistryKey = KeyRoot.OpenSubKey(StrKeyName)
                    Dim SubNode As TreeNode = BuildTVNode(SubKey)
                    If SubNode IsNot Nothing Then Nodes.Add(SubNode)
                End Using
            Next
            Nodes.Sort(New TreeNodeComparer())
            TV.Nodes.AddRange(Nodes.ToArray)
        End If
        KeyRoot.Close()

        TV.ExpandAll()
        m_UpdatingAppearanceTV = False
    End Sub
    Private Function BuildTVNode(ByVal KeyCurrent As RegistryKey) As TreeNode
        ' Unlike the setting tree, the value of Type is not checked here, so every key with either
        ' value appears whatever its kind.
        If KeyCurrent.GetValue("Type") Is Nothing AndAlso KeyCurrent.GetValue("Type-") Is Nothing Then Return Nothing

        Dim Node As New TreeNode
        '
        Node.Tag = KeyCurrent.Name
        ' A node starts checked when the entry is visible, that is, when it has no Type- value.
        Node.Checked = (KeyCurrent.GetValue("Type-") Is Nothing)
        BuildNodeAppearance(Node)
        '
        Dim Nodes As New List(Of TreeNode)
        For Each StrKeyName As String In KeyCurrent.GetSubKeyNames
            Using SubKey As RegistryKey = KeyCurrent.OpenSubKey(StrKeyName)
                Dim SubNode As TreeNode = BuildTVNode(SubKey)
                If SubNode IsNot Nothing Then
                    Nodes.Add(SubNode)
                End If
            End Using
        Next
        Nodes.Sort(TreeNodeComparer.Instance)
        Node.Nodes.AddRange(Nodes.ToArray)
        '
        Return Node
    End Function
    ''' <summary>
    ''' Reads Text and Bitmap again through the key path stored in Tag, so it can be rerun after OK
    ''' or reset to show the stored values.
    ''' </summary>
    Private Sub BuildNodeAppearance(ByVal Node As TreeNode)
        Dim KeyPath As String = Node.Tag
        Node.Text = RegistryHelper2.InvertedNormalizor(RegistryHelper2.ReadKey(KeyPath, "Text", ""), True, True)

        Dim KeyIcon As String = RegistryHelper2.NormalizeData(RegistryHelper2.ReadKey(KeyPath, "Bitmap", ""))
        If KeyIcon.Length > 0 Then
            Dim Icon As Icon = Shell.ShellHelper.GetIconFromLocation(KeyIcon, 16, 16)
            If Icon IsNot Nothing Then
                Try
                    ' The icon is stored under its normalized location string, so nodes that share
                    ' a Bitmap location also share one image key. Errors from adding it are
                    ' swallowed.
                    TVI.Images.Add(KeyIcon, Icon)
                Catch ex As Exception
                    'No things to do
                End Try
                Icon.Dispose()
            End If
        End If
        '
        Node.ImageKey = KeyIcon
        Node.SelectedImageKey = KeyIcon
        Node.StateImageKey = KeyIcon
    End Sub
    '
    '   EVENT HANDLERS
    '
    Private Sub ButDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButDel.Click
        Dim Node As TreeNode = TV.SelectedNode
        If Node Is Nothing Then Exit Sub
        ' Asks for confirmation; Cancel is the default button, so pressing Enter does not delete.
        If MessageBox.Show( _
        "!!", _
        "!!!", _
        MessageBoxButtons.OKCancel, _
        MessageBoxIcon.Exclamation, _
        MessageBoxDefaultButton.Button2 _
        ) = Windows.Forms.DialogResult.OK Then

            ' The registry key named in Tag is removed before the node, so the tree matches the
            ' registry again after the delete.
            RegistryHelper2.RemoveKey(DirectCast(Node.Tag, String))
            Node.Remove()

        End If

    End Sub
    Private Sub ButIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButIcon.Click
        If OFD.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Only the edit box changes here; the path is stored when OK is pressed.
            TBBmp.Text = OFD.FileName
        End If
    End Sub
    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) _
    Handles TV.AfterSelect
        Dim Node As TreeNode = TV.SelectedNode
        ' The boxes are filled from the node's shown values, and ButOK compares them against those
        ' same values to detect edits.
        TBText.Text = Node.Text
        TBBmp.Text = Node.ImageKey
    End Sub
    Private Sub TV_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) _
    Handles TV.AfterCheck
        If m_UpdatingAppearanceTV Then Exit Sub
        Dim Node As TreeNode = e.Node
        Dim KeyName As String = Node.Tag
        If Node.Checked Then
            ' Checking an entry renames Type- back to Type, and unchecking renames Type to Type-;
            ' each rename is skipped when the source value is missing.
            If Shell.RegistryHelper.ValueExists(KeyName, "Type-") Then RegistryHelper2.Rename(KeyName, "Type-", "Type")
        Else
            If Shell.RegistryHelper.ValueExists(KeyName, "Type") Then RegistryHelper2.Rename(KeyName, "Type", "Type-")
        End If
    End Sub
    Private Sub ButRst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButTextRst.Click
        Dim Node As TreeNode = TV.SelectedNode
        If Node Is Nothing Then Exit Sub
        '
        Dim KeyName As String = Node.Tag
        ' Puts back the originals saved by the first OK. For example, Text "Open" edited to
        ' "Launch" leaves Text- as "Open", and reset renames it back to Text.
        If Shell.RegistryHelper.ValueExists(KeyName, "Text-") Then
            RegistryHelper2.Rename(KeyName, "Text-", "Text")
        End If
        If Shell.RegistryHelper.ValueExists(KeyName, "Bitmap-") Then
            RegistryHelper2.Rename(KeyName, "Bitmap-", "Bitmap")
        End If
        BuildNodeAppearance(Node)
    End Sub
    Private Sub ButOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButOK.Click
        Dim Node As TreeNode = TV.SelectedNode
        If Node Is Nothing Then Exit Sub
        '
        Dim KeyName As String = Node.Tag
        If TBText.Text <> Node.Text Then
            ' The original is backed up only once: with Text- already present, a second edit
            ' overwrites Text alone, so reset always returns to the first value.
            If Not Shell.RegistryHelper.ValueExists(KeyName, "Text-") Then RegistryHelper2.Rename(KeyName, "Text", "Text-")
            RegistryHelper2.WriteKey(KeyName, "Text", TBText.Text, False, Nothing)
        End If
        ' TBBmp is compared with ImageKey, which holds the normalized Bitmap location set by
        ' BuildNodeAppearance.
        If TBBmp.Text <> Node.ImageKey Then
            If Not Shell.RegistryHelper.ValueExists(KeyName, "Bitmap-") Then RegistryHelper2.Rename(KeyName, "Bitmap", "Bitmap-")
            RegistryHelper2.WriteKey(KeyName, "Bitmap", TBBmp.Text, False, Nothing)
        End If
        '
        BuildNodeAppearance(Node)
    End Sub

    ''' <summary>
    ''' The nodes and all their descendants, each before its children.
    ''' </summary>
    Private Shared Iterator Function AllNodes(ByVal nodes As TreeNodeCollection) As IEnumerable(Of TreeNode)
        For Each Node As TreeNode In nodes
            Yield Node
            ' Recursing before moving to the next sibling gives depth-first, parent-first order,
            ' which covers nested groups in the refresh and reset loops.
            For Each Child As TreeNode In AllNodes(Node.Nodes)
                Yield Child
            Next
        Next
    End Function

    '
    '   CUSTOM EVENTS
    '
    Private Sub RunEvent_Handler(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRun.Click
        ' Raised from the run button; the caption of that button is the Text property.
        RaiseEvent Run()
    End Sub

    Public Event Run()

    '
    '   [INHERIT] IOptionsPage
    '
    Private Sub Teleportation_RegisterHandler(ByVal State As PanelState) _
    Implements IOptionsPage.Visit

    End Sub
    Private Sub Teleportation_SendData(ByVal State As PanelState) _
    Implements IOptionsPage.Leave

    End Sub
    ''' <summary>
    ''' Gives IOptionsPage a fixed identifier for this page.
    ''' </summary>
    Private Function Teleportation_GetName() As String _
    Implements IOptionsPage.GetName
        Return "WellaLor.WindowsSettingEditor"
    End Function


    ''' <summary>
    ''' Wraps one toggle described by a registry key. The toggle lives either in a registry value
    ''' (RegPath with ValueName) or in a system parameter (SPI actions). The mode is fixed in the
    ''' constructor and used by every later call.
    ''' </summary>
    Private NotInheritable Class ToggleSetting


        '
        '   CONSTRUCTOR
        '
        Public Sub New(ByVal KeyNode As RegistryKey)
            Dim HKeyRoot As RegistryHive
            ' The registry-value branch is taken when both amb checks pass on RegPath and
            ' ValueName; otherwise the key must pass the DWord checks on both SPI action values.
            If Shell.d.a.RegistryKeyChecker.amb(KeyNode, "RegPath", False) AndAlso _
                Shell.d.a.RegistryKeyChecker.amb(KeyNode, "ValueName", False) Then
                If Shell.d.a.RegistryKeyChecker.amb(KeyNode, "HKeyRoot", RegistryValueKind.DWord) Then
                    HKeyRoot = CType(KeyNode.GetValue("HKeyRoot"), RegistryHive)
                End If
                ' HKeyRoot keeps its default of 0 when no DWord HKeyRoot value was read, and
                ' CurrentUser is used then.
                If HKeyRoot = 0 Then
                    HKeyRoot = RegistryHive.CurrentUser
                End If

                Dim KeyRoot As RegistryKey = Shell.RegistryHelper.GetHiveRootKey(HKeyRoot)
                If KeyRoot Is Nothing Then Exit Sub

                RegPath = KeyNode.GetValue("RegPath")
                If RegPath.Length = 0 Then Exit Sub
                ' Prefixing the hive root key's Name makes a full path; for example, a root named
                ' HKEY_CURRENT_USER and RegPath "Software\X" give "HKEY_CURRENT_USER\Software\X".
                RegPath = KeyRoot.Name & "\" & RegPath

                ValueName = KeyNode.GetValue("ValueName")
                If ValueName.Length = 0 Then Exit Sub
            Else
                If Not Shell.d.a.RegistryKeyChecker.amb(KeyNode, "SPIActionGet", RegistryValueKind.DWord) OrElse _
                Not Shell.d.a.RegistryKeyChecker.amb(KeyNode, "SPIActionSet", RegistryValueKind.DWord) Then
                    Exit Sub
                End If
                ' Reading and writing use separate action codes, SPIAction for queries in
                ' IsChecked and SPIActionSet for writes.
                SPIAction = KeyNode.GetValue("SPIActionGet")
                SPIActionSet = KeyNode.GetValue("SPIActionSet")
                m_UseSPI = True
            End If

            CheckedValue = KeyNode.GetValue("CheckedValue")
            UncheckedValue = KeyNode.GetValue("UncheckedValue")
            DefaultValue = KeyNode.GetValue("DefaultValue")
            ' Set only on this last line, so every early Exit Sub above leaves the setting
            ' unloaded and its node disabled.
            m_Loaded = True
        End Sub

        '
        '   FIELDS
        '
        Private RegPath, ValueName As String

        Private SPIAction, SPIActionSet As Integer

        Private CheckedValue, UncheckedValue As Object

        Private DefaultValue As Object

        Private m_UseSPI As Boolean
        Private m_Loaded As Boolean

        '
        '   PROPERTY
        '
        Private Shared Function CompareCheckingValue(ByVal Value As Object, ByVal Target As Object) As Boolean
            ' Equal strings match ignoring case; a string against an integer is compared after
            ' CInt. For example, "1" against 1 matches, while "abc" against 1 throws inside CInt,
            ' which is caught, and gives False. Any other pairing, including Nothing, gives False.
            Try
                If TypeOf Value Is String Then
                    If TypeOf Target Is String Then
                        Return [String].Compare(Value, Target, True) = 0

                    ElseIf TypeOf Target Is Integer Then
                        Return CInt(Value) = Target

                    End If
                ElseIf TypeOf Value Is Integer Then
                    If TypeOf Target Is Integer Then
                        Return Value = Target

                    ElseIf TypeOf Target Is String Then
                        Return Value = CInt(Target)

                    End If
                End If
            Catch
                'No things to do
            End Try

            Return False
        End Function

        Public Function IsChecked() As Boolean
            If m_UseSPI Then
                Return App.Imaging.SystemParameters.QueryBoolParameter(SPIAction)
            End If
            ' A missing value reads as Nothing, which CompareCheckingValue never matches, so the
            ' toggle then reads as off.
            Dim Value As Object = RegistryHelper2.ReadKey(RegPath, ValueName, Nothing)
            Return CompareCheckingValue(Value, CheckedValue)
        End Function

        Public Sub SaveChecked(ByVal Checked As Boolean)
            If m_UseSPI Then
                ' In SPI mode the bool goes to SPIActionSet, and CheckedValue and UncheckedValue
                ' are not used.
                App.Imaging.SystemParameters.SetBoolParameter(SPIActionSet, Checked)
            Else
                Try
                    RegistryHelper2.WriteCheckedValue(Checked, _
                    RegPath, ValueName, CheckedValue, UncheckedValue, RegistryHelper2.RegistryHiveKind.Auto)
                Catch ex As NullReferenceException
                    'An exception where "Value is equals to RESULT IS EQUALS TO CHECKED VALUE AND NOT CHECKED VALUE
                    'When that cases occurs,  target value will be wrote in NOT Checked value and as a result it will be equal to DefVal
                    'That's the most simple solution
                End Try
            End If
        End Sub

        Public ReadOnly Property IsLoaded As Boolean
            Get
                Return m_Loaded
            End Get
        End Property

        '
        '   MAIN METHOD
        '
        Public Sub ResetToDefault()
            If m_UseSPI Then
                ' In SPI mode DefaultValue must convert with CBool; in registry mode it is written
                ' as stored, without comparing it to CheckedValue.
                App.Imaging.SystemParameters.SetBoolParameter(SPIActionSet, CBool(DefaultValue))
            Else
                Try
                    RegistryHelper2.WriteKey( _
                        RegPath, ValueName, DefaultValue, False, Nothing)
                Catch ex As NullReferenceException
                    'An exception where "Value is equals to RESULT IS EQUALS TO CHECKED VALUE AND NOT CHECKED VALUE
                    'When that cases occurs,  target value will be wrote in NOT Checked value and as a result it will be equal to DefVal
                    'That's the most simple solution
                End Try
            End If
        End Sub


    End Class

End Class
