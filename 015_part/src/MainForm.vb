' Shows four tools in a list, each paired with a command-line switch in its second column.
' Double-clicking an item or clicking the run link opens a new window of the matching tool form.
' The shortcut link writes one shortcut per item that starts this executable with that item's
' switch. The constructor applies the localized texts and then registers the form with
' FormRegistry; Visit and Leave do nothing, and GetName returns a fixed identifier.
Partial Friend NotInheritable Class MiscForm : Implements IMenuVisitor
	Public Sub New()
		' This call is required by the Windows Form Designer.
		InitializeComponent()

		' Add any initialization after the InitializeComponent() call.
		ContextHelper1.LoadTexts()
		ContextHelper1.ApplyTexts()
		FormRegistry.RegisterVisitor(Me)
		FormRegistry.FormProcessing(Me)
		' Item texts must match the strings that RunForm compares, and the subitem becomes the
		' shortcut argument.
		LV.Items.Add("Registry Search & Replace").SubItems.Add("/RSR")
		LV.Items.Add("FolderListing").SubItems.Add("/FL")
		LV.Items.Add("RegeditJump").SubItems.Add("/RJ")
        LV.Items.Add("SystemCache").SubItems.Add("/SC")
	End Sub
	
    Private Sub LLbRun_LinkClicked(ByVal Senderparam As System.Object, ByVal e As System.EventArgs) Handles LLbRun.LinkClicked
        RunForm()
	End Sub
    
    Private Sub LV_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV.DoubleClick
        RunForm()
    End Sub
    Private Sub RunForm()
        ' Only the first selected item is used; with nothing selected, nothing opens.
        If LV.SelectedItems.Count = 0 Then Return
        Dim Nam As String = (LV.SelectedItems(0).Text)
        If Nam = "Registry Search & Replace" Then
            Dim Rsr As New RegistrySearchForm
            ' Each run creates a new instance, so several windows of one tool can be open at once.
            Rsr.Show()
        ElseIf Nam = "FolderListing" Then
            Dim FL As New FolderListingForm
            FL.Show()
        ElseIf Nam = "RegeditJump" Then
            Dim RJ As New RegeditJumpForm
            RJ.Show()
        ElseIf Nam = "SystemCache" Then
            Dim SC As New SystemCacheForm
            SC.Show()
        End If
    End Sub
    
    Private Sub LLbShortcut_LinkClicked(ByVal Senderparam As System.Object, ByVal e As System.EventArgs) Handles LLbShortcut.LinkClicked
        Dim Folder As String = System.Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\WellaLor\MiscTools"
        ' CreateDirectory also creates the WellaLor folder when it is missing.
        If Not System.IO.Directory.Exists(Folder) Then
            System.IO.Directory.CreateDirectory(Folder)
        End If
        Dim apppath As String = System.Windows.Forms.Application.ExecutablePath
        For Each item As ListViewItem In LV.Items
            ' The item text becomes the file name, for example "FolderListing.lnk".
            Dim Path As String = Folder & "\" & item.Text & ".lnk"
            Dim shortcut As New ShortcutWriter(Path)
            shortcut.TargetPath = apppath
            ' Every item needs a subitem at index 1, which the constructor adds.
            shortcut.Arguments = item.SubItems(1).Text
            shortcut.AppUserModelId = AppPaths.AppUserModelId
            shortcut.Create()
        Next
    End Sub

    Private Sub ReceiveArgs(ByVal args As ConfigNode) Implements IMenuVisitor.Visit
    End Sub

    Private Sub ApplyArgs(ByVal args As ConfigNode) Implements IMenuVisitor.Leave
    End Sub

    Private Function FullForm() As String Implements IMenuVisitor.GetName
        Return "MiscTools.MainForm"
    End Function
End Class
