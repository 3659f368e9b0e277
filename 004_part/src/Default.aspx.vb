' Builds a TreeView from FolderTree.xml, with display settings taken from name=value segments in
' the URL path info. On first load it reads the options element (the root's first child), parses
' the path arguments and applies font, line and expand settings. It then turns each remaining
' child element into TreeNodes recursively and gives parent nodes client-side toggle links.
' CurrentNodeIndex is shared across the CreateNavigateUrl recursion, so the generated script
' points at element ids TVn0, TVn1 and onward in pre-order.
Imports System.Xml
Imports System.Drawing
Imports System.Web.UI.WebControls

Partial Public Class _Default
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Always uses the http scheme plus host, port and application path; it prefixes every image
    ''' URL set in BuildTree.
    ''' </summary>
    Private RootDir As String = "http://" & My.Request.Url.GetComponents(UriComponents.HostAndPort, UriFormat.Unescaped) & My.Request.ApplicationPath
    Private D As New XmlDocument
    Private Args As Dictionary(Of String, String)
    Private UseRealIcon As Boolean
    Private HasInfoTip As Boolean
    Private HasRealIcon As Boolean
    'JavaScriptMode
    Private CurrentNodeIndex As Integer = -1
    ''' <summary>
    ''' Every @ becomes the node's pre-order index, e.g. index 3 yields
    ''' TreeView_ToggleNode(TV_Data,3,document.getElementById('TVn3'),...).
    ''' </summary>
    Private ToogleNode As String = "javascript:TreeView_ToggleNode(TV_Data,@,document.getElementById('TVn@'),' ',document.getElementById('TVn@Nodes'))"

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        'JavaScriptMode
        If TV.Nodes.Count > 0 Then
            ' Nodes already present are kept rather than rebuilt, so their indexes and links stay
            ' as first generated.
            Exit Sub
        End If

        D.Load(Server.MapPath("~/FolderTree.xml"))
        DetectOptions()
        Args = GetArgs()

        ' The Title argument is hex text of UTF-16 bytes; malformed hex gives an empty title.
        Title = Server.HtmlEncode(ByteStringToString(GetArg("Title", "")))

        TV.ShowLines = GetArg("ShowLines", False)
        TV.ShowExpandCollapse = GetArg("ShowPlusMinus", True)
        TV.Font.Name = GetArg("FontName", "Tahoma")
        ' GetArg returns the URL string when the key is present and the typed default otherwise,
        ' so CInt handles both.
        TV.Font.Size = CInt(GetArg("FontSize", 8))
        TV.ForeColor = Color.Black
        TV.Font.Bold = CStr(GetArg("FontStyle", "")).Contains("Bold")
        TV.Font.Italic = CStr(GetArg("FontStyle", "")).Contains("Italic")
        If GetArg("ExpandAll", False) = False Then
            ' A depth of 0 shows every node collapsed.
            TV.ExpandDepth = 0
        End If

        ' Real icons are used only if the URL allows them and the XML options declare they exist.
        UseRealIcon = GetArg("UseRealIcon", True) And HasRealIcon

        ' Starts at 1 because child 0 is the options element read by DetectOptions.
        For I As Integer = 1 To D.ChildNodes(0).ChildNodes.Count - 1
            Dim X As TreeNode = BuildTree(D.ChildNodes(0).ChildNodes(I))
            CreateNavigateUrl(X)
            TV.Nodes.Add(X)
        Next

    End Sub

    Private Sub DetectOptions()
        Dim N As XmlNode = D.ChildNodes(0).ChildNodes(0)
        ' Attribute text is converted implicitly to Boolean; a missing attribute throws.
        HasInfoTip = N.Attributes("HasInfoTip").Value
        HasRealIcon = N.Attributes("HasRealIcon").Value
    End Sub

    Private Function BuildTree(ByVal XN As XmlNode) As TreeNode

        Dim TN As New TreeNode(XN.Attributes("Text").Value)
        If HasInfoTip Then
            TN.ToolTip = XN.Attributes("Tip").Value
        End If
        If UseRealIcon Then
            ' E.g. Icon="zip" gives RootDir/TreeViewImage/zip.png; in the other branch, element
            ' names other than Folder and File get no image.
            TN.ImageUrl = RootDir & "/TreeViewImage/" & XN.Attributes("Icon").Value & ".png"
        Else
            Select Case XN.Name
                Case "Folder"
                    TN.ImageUrl = RootDir & "/Image/Folder.png"
                Case "File"
                    TN.ImageUrl = RootDir & "/Image/File.png"
            End Select
        End If

        For Each Nx As XmlNode In XN.ChildNodes
            TN.ChildNodes.Add(BuildTree(Nx))
        Next

        BuildTree = TN

    End Function

    Private Sub CreateNavigateUrl(ByVal TN As TreeNode)
        ' Incremented before the leaf test, so leaves also consume an index; only parents get a
        ' toggle link and leaves are made unselectable.
        CurrentNodeIndex += 1
        If TN.ChildNodes.Count > 0 Then
            TN.NavigateUrl = ToogleNode.Replace("@", CStr(CurrentNodeIndex))
            For Each X As TreeNode In TN.ChildNodes
                CreateNavigateUrl(X)
            Next
        Else
            TN.SelectAction = TreeNodeSelectAction.None
        End If
    End Sub


    '---------- ---------- ----------

    Private Function GetArgs() As Dictionary(Of String, String)
        ' E.g. "/FontSize=10/ShowLines=True" has slashes at 0 and 12, plus sentinel 27, giving
        ' segments "FontSize=10" and "ShowLines=True".
        Dim PathArgs As String = My.Request.PathInfo
        Dim Positions As New List(Of Integer)
        For I As Integer = 0 To PathArgs.Length - 1
            If CStr(PathArgs.Chars(I)) = "/" Then
                Positions.Add(I)
            End If
        Next

        If Positions.Count = 0 Then
            Return New Dictionary(Of String, String)
        End If

        Positions.Add(PathArgs.Length)

        Dim A As New Dictionary(Of String, String)
        For I As Integer = 0 To Positions.Count - 2
            Dim Substr As String = PathArgs.Substring(Positions(I) + 1, Positions(I + 1) - Positions(I) - 1)
            Dim P As Integer = Substr.IndexOf("=")
            If P >= 0 Then
                ' Splits at the first =, so values may contain =; segments without = are skipped,
                ' and a repeated key makes Add throw.
                A.Add(Substr.Remove(P), Substr.Substring(P + 1))
            End If
        Next
        Return A
    End Function

    Private Function GetArg(ByVal Key As String, ByVal DefaultValue As Object) As Object
        If Args.ContainsKey(Key) Then
            Return Args.Item(Key)
        Else
            Return DefaultValue
        End If
    End Function

    Private Function Split(ByVal S As String, ByVal [Step] As UInt32, Optional ByVal AllowSurplus As Boolean = False) As String()
        ' Unless surplus is allowed, a length that is not a multiple of Step yields an empty
        ' array.
        If AllowSurplus = False AndAlso S.Length Mod [Step] > 0 Then
            Return New String() {}
        End If
        Dim R As New List(Of String)
        For I As Integer = 0 To S.Length - 1 Step CInt([Step])
            R.Add(S.Substring(I, CInt([Step])))
        Next
        Return R.ToArray
    End Function

    ''' <summary>
    ''' E.g. "4100" becomes bytes &amp;H41, &amp;H00; odd length or any non-hex pair yields an empty
    ''' array.
    ''' </summary>
    Private Function StringToByte(ByVal S As String) As Byte()
        Try
            Dim SS As String() = Split(S, 2)
            If SS.Length = 0 Then : Return New Byte() {} : End If
            Dim R(SS.Length - 1) As Byte
            For I As Integer = 0 To SS.Length - 1
                R(I) = CByte(Convert.ToInt32(SS(I), 16))
            Next
            Return R
        Catch
            Return New Byte() {}
        End Try
    End Function

    Private Function ByteStringToString(ByVal S As String) As String
        If S.Length = 0 Then : Return "" : End If
        ' Encoding.Unicode is UTF-16 little-endian, so "4100" decodes to "A".
        Return System.Text.Encoding.Unicode.GetString(StringToByte(S))
    End Function

End Class
