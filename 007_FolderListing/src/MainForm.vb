' A wizard form that lists a folder tree and exports it. The user picks a start folder shown in
' the tree control ET, optionally expands it to a depth, and appends detail text to each node from
' a pattern. The expanded tree is then exported either as indented plain text, or as
' FolderTree.xml plus icon PNGs under the WebApp data folder, which a local web server hosts for
' an ASPX page. Each action first copies its options from the controls into private fields, and
' the recursive helpers read those fields. The XML and icons must be saved before the page is
' opened, since the page reads them from SF.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports System.Xml
Imports ComponentFactory.Krypton.Toolkit
Imports MineLor
Imports Microsoft.VisualStudio.WebHost

Partial Public NotInheritable Class MainForm
    Implements IMenuVisitor
#Region "Declare"
    ''' <summary>
    ''' Every exported file lives under this folder: the XML, the icon PNGs, the page, its bin
    ''' folder and the static images.
    ''' </summary>
    Private Shared ReadOnly SF As String = AppDataPaths.DataFolder & "\WebApp"
    Private Shared ReadOnly SFImage As String = SF & "\TreeViewImage"
    Private Shared ReadOnly SFBin As String = SF & "\bin"
    Private Shared ReadOnly SFWebImage As String = SF & "\Image"
    ''' <summary>
    ''' Built from all characters the platform forbids in file names; CbBFilter_KeyPress tests typed
    ''' characters against it.
    ''' </summary>
    Private Shared ReadOnly InvalidChar As String = New String(System.IO.Path.GetInvalidFileNameChars())
    Private _IsLimit As Boolean
    Private _DepthLimit As Integer
    Private _HasDetail As Boolean
    Private _FolderFormat As String
    Private _FileFormat As String
    ''' <summary>
    ''' Caches recursive folder sizes by path for GetSize. Entries are only ever added, so a size
    ''' computed once is reused for the rest of the form's life.
    ''' </summary>
    Private _FileSize As New Dictionary(Of String, Long)
    ''' <summary>
    ''' Open only while BSaveHTMLData_Click runs; XMLWriterNode and WriteXMLOptions write through
    ''' it.
    ''' </summary>
    Private _XMLWriter As XmlTextWriter
    ''' <summary>
    ''' Distinct ImageIndex values met while writing the XML; one PNG is saved per entry.
    ''' </summary>
    Private _IconIndexs As New List(Of Integer)
    'Dùng để điều khiển FontDialog + Phông chữ của cây
    Private SelectFont As Font
    'Dùng để chạy chương trình
    Private WebServer As Server
    Private _ColumnSelector As ExplorerColumnSelector
    ''' <summary>
    ''' Set between BeforeLabelEdit and AfterLabelEdit so the Delete key edits the label text
    ''' instead of removing the node.
    ''' </summary>
    Private IsEditingLabel As Boolean
    Private _HasInfoTip As Boolean
    Private _HasRealIcon As Boolean
    'Tạo văn bản
    Private _IsTab As Boolean
    Private _IsDrawLine As Boolean
    ''' <summary>
    ''' Buffer filled by WriteTextNode during BRefresh_Click; _IsTab and _IsDrawLine choose its line
    ''' layout.
    ''' </summary>
    Private _FolderStr As StringBuilder

#End Region
    ''' <summary>
    ''' Order matters: the controls must exist before texts and registry processing run. The folder
    ''' combo is filled with the StartDir enum names before index 0 is selected and copied into the
    ''' title, and Recycle runs last to hide every wizard page and show Welcome.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        Me.ToolkitTextManager1.ApplyTexts()
        Me.ColumnMenu1.Arrange()
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        CbBFolder.Items.AddRange(System.Enum.GetNames(GetType(FolderTreeView.StartDir)))
        CbBFolder.SelectedIndex = 0
        TBTitle.Text = CbBFolder.Text
        CbBType.SelectedIndex = 0
        Me.CbBTab.SelectedIndex = 0
        SelectFont = ET.Font
        TBFont.Text = SelectFont.Name & " , " & SelectFont.SizeInPoints & " pt , " & SelectFont.Style.ToString
        Me.Recycle()
    End Sub
#Region "Back"
    ''' <summary>
    ''' Stops the local web server, if one was started, so it does not outlive the form.
    ''' </summary>
    Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
        If WebServer IsNot Nothing Then WebServer.Stop()
        MyBase.OnFormClosed(e)
    End Sub
#End Region

#Region "AssignEvent"
    Private Sub BSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSelect.Click
        If Me.FolderBrowser.ShowDialog() = Windows.Forms.DialogResult.OK Then
            CbBFolder.Text = Me.FolderBrowser.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' One handler serves all tree option boxes and dispatches on the sender's name. Options that
    ''' change which items exist (hidden, files, special, real name, info tip) reload the tree.
    ''' HideRoot, ShowLines and ShowPlusMinus only change drawing, so they skip the reload.
    ''' CBSpecial is inverted because the tree property means hide.
    ''' </summary>
    Private Sub CheckBox_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CBHidden.CheckedChanged, CBFile.CheckedChanged, CBSpecial.CheckedChanged, CBHideRoot.CheckedChanged, CBRealName.CheckedChanged, CBInfoTip.CheckedChanged, CBLine.CheckedChanged, CBPlusMinus.CheckedChanged
        Select Case CType(sender, KryptonCheckBox).Name
            Case CBHidden.Name
                ET.ShowHidden = CBHidden.Checked
                ET.Reload(Nothing)
            Case CBFile.Name
                ET.ShowFiles = CBFile.Checked
                ET.Reload(Nothing)
            Case CBSpecial.Name
                ET.HideSpecialFolders = Not CBSpecial.Checked
                ET.Reload(Nothing)
            Case CBHideRoot.Name
                ET.HideRoot = CBHideRoot.Checked
            Case CBRealName.Name
                ET.ShowRealName = CBRealName.Checked
                ET.Reload(Nothing)
            Case CBInfoTip.Name
                ET.ShowInfoTip = CBInfoTip.Checked
                ET.Reload(Nothing)
            Case CBLine.Name
                ET.ShowLines = CBLine.Checked
            Case CBPlusMinus.Name
                ET.ShowPlusMinus = Me.CBPlusMinus.Checked
        End Select
    End Sub
    Private Sub ButHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButHelp.Click
        HelpLauncher.ShowHelp("FolderListing")
    End Sub
    ''' <summary>
    ''' Text matching a StartDir name selects that special start point; any other text is taken as a
    ''' directory path. The title then follows the text of the first top-level node.
    ''' </summary>
    Private Sub BApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BApply.Click
        If System.Enum.IsDefined(GetType(FolderTreeView.StartDir), CbBFolder.Text) Then
            Me.ET.TheStartDir = CType([Enum].Parse(GetType(FolderTreeView.StartDir), CbBFolder.Text), FolderTreeView.StartDir)
        Else
            Me.ET.StartDirectory = CbBFolder.Text
        End If
        Me.TBTitle.Text = Me.ET.Nodes(0).Text
    End Sub
#Region "Create Tree"
    Private Sub ET_BeforeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles ET.BeforeLabelEdit
        IsEditingLabel = True
    End Sub
    Private Sub ET_AfterLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles ET.AfterLabelEdit
        IsEditingLabel = False
    End Sub
    Private Sub ET_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ET.PreviewKeyDown
        ' Delete removes only the selected node from the displayed tree, so it is left out of
        ' later exports.
        If IsEditingLabel OrElse e.KeyCode <> Keys.Delete OrElse ET.SelectedNode Is Nothing Then Return
        ET.SelectedNode.Remove()
    End Sub
    Private Sub CbBFilter_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CbBFilter.KeyPress
        ' Backspace (code 8) always passes; any other character that is invalid in a file name is
        ' swallowed.
        If Not Convert.ToInt32(e.KeyChar) = 8 AndAlso InvalidChar.Contains(e.KeyChar) Then e.Handled = True
    End Sub
    Private Sub CbBFilter_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles CbBFilter.PreviewKeyDown
        ' Runs only on Enter while files are shown. The tree reloads when a filter was active and
        ' is now cleared, or when a filter is active and equals the old one ignoring case.
        If Not e.KeyData = Keys.Enter OrElse Not Me.CBFile.Checked Then Return
        Dim rtn As Boolean = Me.ET.IsFiltered
        Dim OldFilter As String = Me.ET.FileFilter
        Me.ET.FileFilter = Me.CbBFilter.Text
        If rtn And Not Me.ET.IsFiltered Then
            Me.ET.Reload(Nothing)
        ElseIf Me.ET.IsFiltered AndAlso String.Compare(OldFilter, Me.ET.FileFilter, True) = 0 Then
            Me.ET.Reload(Nothing)
        End If
    End Sub
    ''' <summary>
    ''' Snapshots the depth and detail options into fields before the expander runs, so
    ''' ShowFolderTree sees fixed values. BeginUpdate/EndUpdate stop the tree from redrawing on
    ''' every expand.
    ''' </summary>
    Private Sub ExpandTree(ByVal sender As Object, ByVal e As System.EventArgs) Handles BExpandTree.Click
        ET.BeginUpdate()
        _IsLimit = CBLimit.Checked
        _DepthLimit = Convert.ToInt32(NUDdepth.Value)
        _FolderFormat = TBFolderDetail.Text
        _FileFormat = TBFileDetail.Text
        _HasDetail = CBDetail.Checked
        Dim Expander As New TreeExpander With {.RecycleNode = True, .ShowWaitCursor = True}
        Expander.SetCallback(New TreeExpander.ExpandCallback(AddressOf ExpandNodes))
        Expander.Run()
        ET.EndUpdate()
    End Sub
    Private Sub ExpandNodes(ByVal sender As Object, ByVal e As System.EventArgs)
        ShowFolderTree(Me.ET.RootNode, 0)
    End Sub
    ''' <summary>
    ''' Recursive walk from the root at depth 0. Each visited file-system node gets its detail text
    ''' appended, even at the limit. Children are visited only below the limit: with limit 2, depths
    ''' 0 and 1 are expanded and depth-2 nodes get details but stay collapsed.
    ''' </summary>
    Private Sub ShowFolderTree(ByVal Folder As System.Windows.Forms.TreeNode, ByVal DeepNum As Integer)
        Dim Item As FolderItem = Folder.Tag
        If _HasDetail AndAlso Item.IsFileSystem Then Folder.Text &= GetByDeepTag(Item)
        If Not _IsLimit OrElse DeepNum < _DepthLimit Then
            Folder.Expand()
            For Each Child As TreeNode In Folder.Nodes
                ShowFolderTree(Child, DeepNum + 1)
            Next
        Else
            Return
        End If
    End Sub
    ''' <summary>
    ''' Expands a detail pattern, choosing the folder or the file pattern by item kind. Text outside
    ''' angle brackets is copied as is. &lt;n&gt; with an integer inserts column n's text. For
    ''' folders only, &lt;s&gt; inserts the total size, &lt;d&gt; the subfolder count, &lt;f&gt; the
    ''' file count and &lt;i&gt; their sum. Example: "(&lt;d&gt; dirs, &lt;s&gt;)" gives "(3 dirs,
    ''' 12 KB)". Unknown or empty tags add nothing. An unclosed "&lt;" is dropped and the rest is
    ''' copied.
    ''' </summary>
    Private Function GetByDeepTag(ByVal Item As FolderItem) As String
        Dim str As String = ""
        Dim PatternLength As Integer
        Dim Pattern As String
        If Item.IsFolder Then
            Pattern = _FolderFormat
        Else
            Pattern = _FileFormat
        End If
        PatternLength = Pattern.Length
        For index As Integer = 0 To PatternLength - 1
            If Pattern(index) = "<" Then
                For addIndex As Integer = index + 1 To PatternLength - 1
                    If Pattern(addIndex) = ">" Then
                        Dim IndexCount As Integer = addIndex - index - 1
                        If IndexCount > 0 Then
                            Dim ColumnIndex As Integer
                            Dim TempStr As String = Pattern.Substring(index + 1, IndexCount)
                            If Integer.TryParse(TempStr, ColumnIndex) Then
                                ' Column text is fetched through Invoke so that the item is
                                ' queried on the form's UI thread.
                                TempStr = CStr(Me.Invoke(New Factory(Of String)(Function() Item.GetColumnText(ColumnIndex))))
                                If Not String.IsNullOrEmpty(TempStr) Then str &= TempStr
                                index = addIndex
                                Exit For
                            ElseIf Item.IsFolder AndAlso TempStr.Length = 1 Then
                                Select Case Char.ToLower(TempStr(0))
                                    Case "s"c
                                        str &= GetSizeStr(GetSize(Item.Path))
                                    Case "d"c
                                        str &= Item.GetFolder(False).Count
                                    Case "f"c
                                        str &= Item.GetFile(False).Count
                                    Case "i"c
                                        str &= Item.GetFolder(False).Count + Item.GetFile(False).Count
                                End Select
                            End If
                        End If
                        index = addIndex
                        Exit For
                    End If
                Next
            Else
                str &= Pattern(index)
            End If
        Next
        Return str
    End Function
    ''' <summary>
    ''' Sums the lengths of all files in the folder and, recursively, in every subfolder, storing
    ''' each folder's total in _FileSize. A repeated path, including nested folders already sized,
    ''' is answered from the cache.
    ''' </summary>
    Private Function GetSize(ByVal Path As String) As Long
        If _FileSize.ContainsKey(Path) Then Return _FileSize.Item(Path)
        Dim Size As Long
        For Each File In Directory.GetFiles(Path)
            Size += (New FileInfo(File)).Length()
        Next
        For Each Dic In Directory.GetDirectories(Path)
            Size += GetSize(Dic)
        Next
        _FileSize.Add(Path, Size)
        Return Size
    End Function
    ''' <summary>
    ''' Picks a unit by range and divides with integer division. 500 gives "500 bytes", and
    ''' 5,000,000 gives 5,000,000 \ 1024 = 4882, shown as "4,882 KB". Sizes of 2^60 bytes or more
    ''' return an empty string.
    ''' </summary>
    Private Function GetSizeStr(ByVal Size As Long) As String
        If Size < 2 ^ 10 Then
            Return AddDot(Size) & " bytes"
        ElseIf Size < 2 ^ 30 Then
            Return AddDot(Size \ 1024) & " KB"
        ElseIf Size < 2 ^ 40 Then
            Return AddDot(Size \ 1048576) & " MB"
        ElseIf Size < 2 ^ 50 Then
            Return AddDot(Size \ 1073741824) & " GB"
        ElseIf Size < 2 ^ 60 Then
            Return AddDot(Size \ 1099511627776) & " TB"
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Inserts a comma every three digits counting from the right. "1234567" has length 7, so
    ''' commas go in at index 4 and then index 1, giving "1,234,567". Index 0 is never used, so no
    ''' leading comma appears.
    ''' </summary>
    Private Function AddDot(ByRef Str As String) As String
        Dim Builder As New StringBuilder(Str)
        Dim Index As Integer = Str.Length - 3
        While Index >= 1
            Builder.Insert(Index, ",")
            Index -= 3
        End While
        Return Builder.ToString
    End Function
    ''' <summary>
    ''' The chosen font is stored for the web page options as well as applied to the tree.
    ''' </summary>
    Private Sub ButFont_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButFont.Click
        If Me.FDFont.ShowDialog = Windows.Forms.DialogResult.OK Then
            SelectFont = FDFont.Font
            TBFont.Text = SelectFont.Name & " , " & SelectFont.SizeInPoints & " pt , " & SelectFont.Style.ToString
            ET.Font = SelectFont
        End If
    End Sub
    Private Sub ButFolderDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButFolderDetail.Click
        ' One column selector dialog is created lazily and shared by the folder and file detail
        ' buttons.
        If _ColumnSelector Is Nothing Then _ColumnSelector = New ExplorerColumnSelector
        If _ColumnSelector.ShowDialog() = Windows.Forms.DialogResult.OK Then TBFolderDetail.Text = _ColumnSelector.ColumnFormat
    End Sub
    Private Sub ButFileDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButFileDetail.Click
        If _ColumnSelector Is Nothing Then _ColumnSelector = New ExplorerColumnSelector
        If _ColumnSelector.ShowDialog() = Windows.Forms.DialogResult.OK Then TBFileDetail.Text = _ColumnSelector.ColumnFormat
    End Sub
#End Region
#Region "Create HTML"
    ''' <summary>
    ''' Clears the old icon folder and icon list first, so only icons of the current tree are saved.
    ''' Options are captured before writing, because XMLWriterNode reads _HasInfoTip. The writer
    ''' must be closed before the PNG loop.
    ''' </summary>
    Private Sub BSaveHTMLData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSaveHTMLData.Click
        FolderCache.DeleteFolder(SFImage)
        _IconIndexs.Clear()
        _HasInfoTip = CBInfoTip.Checked
        _HasRealIcon = CBRealIcon.Checked
        _XMLWriter = New XmlTextWriter(SF & "\FolderTree.xml", System.Text.Encoding.Unicode)
        _XMLWriter.WriteStartElement("FolderListing")
        WriteXMLOptions()
        For Each Item As TreeNode In Me.ET.Nodes
            XMLWriterNode(Item)
        Next
        _XMLWriter.WriteEndElement()
        _XMLWriter.Close()
        If _HasRealIcon Then
            For Each Index In _IconIndexs
                ' Saved through a file stream: a path given to Save goes to the native image
                ' library as it is, "\" and all.
                Using png As Stream = File.Create(SFImage & "\" & Index & ".png")
                    IconRenderer.GetSmallIcon(Index, True).ToBitmap().Save(png, Imaging.ImageFormat.Png)
                End Using
            Next
        End If
    End Sub
    Private Sub WriteXMLOptions()
        _XMLWriter.WriteStartElement("Options")
        _XMLWriter.WriteAttributeString("HasRealIcon", _HasRealIcon)
        _XMLWriter.WriteAttributeString("HasInfoTip", _HasInfoTip)
        _XMLWriter.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Writes a Folder or File element carrying the node text and icon index, plus the tooltip when
    ''' info tips are on. It recurses into children only when the node is expanded, so the XML
    ''' mirrors what the tree currently shows.
    ''' </summary>
    Private Sub XMLWriterNode(ByVal Node As TreeNode)
        If CType(Node.Tag, FolderItem).IsFolder Then
            _XMLWriter.WriteStartElement("Folder")
        Else
            _XMLWriter.WriteStartElement("File")
        End If
        _XMLWriter.WriteAttributeString("Text", Node.Text)
        _XMLWriter.WriteAttributeString("Icon", Node.ImageIndex)
        If _HasInfoTip Then
            _XMLWriter.WriteAttributeString("Tip", Node.ToolTipText)
        End If
        If Not _IconIndexs.Contains(Node.ImageIndex) Then
            _IconIndexs.Add(Node.ImageIndex)
        End If
        If Node.IsExpanded Then
            For Each Item As TreeNode In Node.Nodes
                XMLWriterNode(Item)
            Next
        End If
        _XMLWriter.WriteEndElement()
    End Sub
    ''' <summary>
    ''' Page resources are written only when missing. The bin and Image files are written only when
    ''' their folder is first created, so existing files are left in place. Options travel as
    ''' "/Name=Value" path segments after Default.aspx. Booleans become their string form, the font
    ''' size is rounded to whole points, and the title is hex-encoded.
    ''' </summary>
    Private Sub BCreateHTML_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCreateHTML.Click
        If Not Directory.Exists(SF) Then Directory.CreateDirectory(SF)
        If Not File.Exists(SF & "\Default.aspx") Then File.WriteAllBytes(SF & "\Default.aspx", Properties.Resources2.DefaultPageBytes)
        If Not Directory.Exists(SFBin) Then
            Directory.CreateDirectory(SFBin)
            File.WriteAllBytes(SFBin & "\App_Web_6uyskitc.dll", Properties.Resources2.CompiledPageBytes)
        End If
        If Not Directory.Exists(SFWebImage) Then
            Directory.CreateDirectory(SFWebImage)
            File.WriteAllBytes(SFWebImage & "\File.png", Properties.Resources2.FileIconBytes)
            File.WriteAllBytes(SFWebImage & "\Folder.png", Properties.Resources2.FolderIconBytes)
        End If
        Dim OptionBuilder As New StringBuilder()
        AddOptionBuilder(OptionBuilder, "ShowLines", CBLine.Checked)
        AddOptionBuilder(OptionBuilder, "ShowPlusMinus", CBPlusMinus.Checked)
        AddOptionBuilder(OptionBuilder, "ExpandAll", CBExpandAll.Checked)
        AddOptionBuilder(OptionBuilder, "UseRealIcon", CBRealIcon.Checked)
        AddOptionBuilder(OptionBuilder, "Title", GetHex(Me.TBTitle.Text))
        AddOptionBuilder(OptionBuilder, "FontName", SelectFont.Name)
        AddOptionBuilder(OptionBuilder, "FontSize", CInt(Math.Round(SelectFont.SizeInPoints)))
        AddOptionBuilder(OptionBuilder, "FontStyle", SelectFont.Style.ToString)
        Dim URL As String
        Try
            ' Any running server is stopped before a new one binds port 80 with virtual path
            ' "/WebApp" mapped onto SF. A socket error is ignored silently, while other errors are
            ' shown to the user.
            If WebServer IsNot Nothing Then WebServer.Stop()
            WebServer = New Server(80, "/WebApp", SF)
            WebServer.Start()
        Catch ex As System.Net.Sockets.SocketException
        Catch ex As System.Exception
            MessageBox.Show(ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' The finished URL is shown in TBURL and opened with the system's default handler.
        URL = WebServer.RootUrl & "/Default.aspx" & OptionBuilder.ToString()
        Me.TBURL.Text = URL
        Process.Start(URL)
    End Sub
    Private Sub AddOptionBuilder(ByVal StrBuilder As StringBuilder, ByVal OptionName As String, ByVal Value As String)
        StrBuilder.Append("/" & OptionName & "=" & Value)
    End Sub
#End Region
#Region "Hex"
    ''' <summary>
    ''' Cuts a string into pieces of SplitNum characters: "abcdef" with 2 gives {"ab","cd","ef"}. If
    ''' the length is not a multiple of SplitNum and IsPermited is false, it returns an empty array.
    ''' </summary>
    Private Function SplitStrToList(ByVal Str As String, ByVal SplitNum As UInteger, Optional ByVal IsPermited As Boolean = False) As String()
        If Not IsPermited AndAlso Str.Length Mod SplitNum > 0 Then Return New String() {}
        Dim SL As New List(Of String)
        For i As Integer = 0 To Str.Length - 1 Step SplitNum
            SL.Add(Str.Substring(i, SplitNum))
        Next
        Return SL.ToArray
    End Function
    ''' <summary>
    ''' Each byte becomes two lower-case hex digits, padded with a leading zero: 10 gives "0a".
    ''' </summary>
    Private Function GetHexNumer(ByVal Bytes() As Byte) As String
        If Bytes.Length = 0 Then Return ""
        Dim StrBuilder As New StringBuilder()
        For Each BItem As Byte In Bytes
            StrBuilder.Append(BItem.ToString("x").PadLeft(2, "0"c))
        Next
        Return StrBuilder.ToString()
    End Function
    ''' <summary>
    ''' Hex-encodes the UTF-16 little-endian bytes of the text, so "A" (bytes 41 00) gives "4100".
    ''' This keeps any character URL-safe.
    ''' </summary>
    Private Function GetHex(ByVal str As String) As String
        If str.Length = 0 Then Return ""
        Return GetHexNumer(Encoding.Unicode.GetBytes(str))
    End Function
#End Region
#Region "Create Text"
    ''' <summary>
    ''' Writes one line per node in the chosen layout: tabs equal to the level, a drawn-line prefix,
    ''' or the node's full path. Like the XML export, it descends only into expanded nodes.
    ''' </summary>
    Private Sub WriteTextNode(ByVal Node As TreeNode, ByVal Level As Integer)
        Dim Line As String
        If _IsTab Then
            _FolderStr.AppendLine(New String(Convert.ToChar(9), Level) & Node.Text)
        ElseIf _IsDrawLine Then
            Line = Node.Text
            DrawLine(Line, Level)
            _FolderStr.AppendLine(Line)
        Else
            _FolderStr.AppendLine(Node.FullPath)
        End If
        If Node.IsExpanded Then
            For Each Item As TreeNode In Node.Nodes
                WriteTextNode(Item, Level + 1)
            Next
        End If
    End Sub
    ''' <summary>
    ''' Prefixes the label with six spaces and a bar per level, then two underscores. Level 2 turns
    ''' "Docs" into "      |      |__Docs". Level 0 is left unchanged.
    ''' </summary>
    Private Sub DrawLine(ByRef Str As String, ByVal Level As Integer)
        If Level = 0 Then Return
        Dim Prefix As String = ""
        For i As Integer = 1 To Level
            Prefix = Prefix & New String(" "c, 6) & "|"
        Next
        Str = Prefix & New String("_"c, 2) & Str
    End Sub
    Private Sub BRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BRefresh.Click
        TB.Clear()
        ' Combo index 0 selects tab indentation and index 1 selects drawn lines; any other index
        ' writes full paths.
        _IsTab = CbBTab.SelectedIndex = 0
        _IsDrawLine = CbBTab.SelectedIndex = 1
        _FolderStr = New StringBuilder()
        For Each Item As TreeNode In Me.ET.Nodes
            WriteTextNode(Item, 0)
        Next
        TB.Text = _FolderStr.ToString()
    End Sub
    Private Sub BCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BCopy.Click
        If Not String.IsNullOrEmpty(TB.Text) Then
            Clipboard.SetText(TB.Text)
        End If
    End Sub
    Private Sub ButHTMLSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BSave.Click
        If SFDHTMLText.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' Saved as UTF-16 to match the encoding used for the other exported text.
            File.WriteAllText(SFDHTMLText.FileName, TB.Text, System.Text.Encoding.Unicode)
        End If
    End Sub
#End Region
#End Region
#Region "Các sự kiện ngôn ngữ"
    Private Sub LoadLanguage(ByVal e As ConfigNode) Implements IMenuVisitor.Visit
        ' Sets the label to the Folder and File common texts, separated by a blank line.
        FormRegistry.SetCommonText(Me.LbFolderFile, Environment.NewLine & Environment.NewLine, New CommonText() {CommonText.Folder, CommonText.File})
    End Sub
    Private Sub unLoadLanguage(ByVal e As ConfigNode) Implements IMenuVisitor.Leave
    End Sub
    Private Function GetName() As String Implements IMenuVisitor.GetName
        Return "FolderListing.MainForm"
    End Function
#End Region

#Region "View"
    ''' <summary>
    ''' Values double as indexes into _PS, so their order must match the array built in Recycle.
    ''' </summary>
    Private Enum WizardPage As Integer
        Welcome = 0
        Choose = 1
        Tree = 2
        Text = 3
        Html = 4
    End Enum
    Private _PS As Control()
    Private _ViewIndex As WizardPage
    ''' <summary>
    ''' Hides every page, moves each to the panel origin and expands each header group, all inside
    ''' one suspended layout pass. It then shows the Welcome page.
    ''' </summary>
    Private Sub Recycle()
        _PS = New Control() {Me.KHGCreateTree, Me.KHGType, Me.KHGSaveHTMLData, Me.KHGCreateHTML, Me.KHGCreateText}
        PWizard.SuspendLayout()
        For Each Item As Control In _PS
            Item.Visible = False
            Item.Location = Point.Empty
            If TypeOf Item Is KryptonHeaderGroup Then
                DirectCast(Item, KryptonHeaderGroup).Collapsed = False
            End If
        Next
        PWizard.ResumeLayout()
        ChangeView(WizardPage.Welcome)
    End Sub

    Private Sub BRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BBack.Click
        ' Back from the Html page returns to Choose, skipping Tree and Text, which that branch
        ' never visits.
        If _ViewIndex = WizardPage.Html Then
            ChangeView(WizardPage.Choose)
        Else
            ChangeView(_ViewIndex - 1)
        End If
    End Sub

    Private Sub BNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BNext.Click
        ' On Choose, the type combo selects the branch: index 0 goes to Tree, any other index
        ' jumps to Html.
        If _ViewIndex = WizardPage.Choose Then
            If Me.CbBType.SelectedIndex = 0 Then
                ChangeView(WizardPage.Tree)
            Else
                ChangeView(WizardPage.Html)
            End If
        Else
            ChangeView(_ViewIndex + 1)
        End If
    End Sub

    ''' <summary>
    ''' The old page is hidden only when the index actually changes. On the first call both are
    ''' Welcome, the field's default, so nothing is hidden. Back is disabled on Welcome, and Next is
    ''' disabled on Html and Text, the last page of each branch.
    ''' </summary>
    Private Sub ChangeView(ByVal ViewIndex As WizardPage)
        If _ViewIndex <> ViewIndex Then
            _PS(_ViewIndex).Hide()
            _ViewIndex = ViewIndex
        End If
        _PS(_ViewIndex).Show()
        Me.BBack.Enabled = _ViewIndex > WizardPage.Welcome
        Me.BNext.Enabled = Not (_ViewIndex = WizardPage.Html) And Not (_ViewIndex = WizardPage.Text)
    End Sub
#End Region

End Class
