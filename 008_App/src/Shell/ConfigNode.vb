' Keeps configuration as a tree of named sections, where each section holds an ordered list of
' key/value settings and can be read from or written to INI text and the Windows registry. Child
' nodes are added through NodeCollection, which sets each child's parent link; Level, Path and
' Document then walk those links upward. Both collections look names up case-insensitively under
' the current culture. IniParser turns lines into a tree and writes a tree back as bracketed
' sections with dotted names. RegistryLoader maps registry keys to nodes and registry values to
' settings, in both directions.
Imports System.IO
Imports System.Text
Imports App.Text

Namespace Shell
''' <summary>
''' A node is either the unnamed or file-named root that a loader returns, or a section below it;
''' settings live on every node, including the root.
''' </summary>
Public NotInheritable Class ConfigNode

#Region "properties / constructor"
    Private _Name As String
    ''' <summary>
    ''' Created in the constructor with this node as owner, so nodes added through it get their
    ''' parent set to this node.
    ''' </summary>
    Private _Childs As NodeCollection
    ''' <summary>
    ''' Set only by NodeCollection when a node is added, never by this class itself; Nothing marks a
    ''' root.
    ''' </summary>
    Private _Parent As ConfigNode
    Private _Settings As SettingCollection

    Public Sub New()
        _Childs = New NodeCollection(Me) : _Settings = New SettingCollection
    End Sub
    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)
            _Name = value
        End Set
    End Property
    Public ReadOnly Property Parent As ConfigNode
        Get
            Return _Parent
        End Get
    End Property

    ''' <summary>
    ''' Counts the parent links up to the root, so a root is 0 and a direct child is 1.
    ''' </summary>
    Public ReadOnly Property Level As Integer
        Get
            Dim tmp = Me : Dim lv As Integer
            While tmp._Parent IsNot Nothing
                tmp = tmp.Parent : lv += 1
            End While
            Return lv
        End Get
    End Property
    Public ReadOnly Property Path As String()
        Get
            ' The capacity is only a size hint; the loop adds Level + 1 names because the root's
            ' own name is included.
            Dim p As New List(Of String)(Level), tmp = Me
            Do
                p.Add(tmp.Name) : tmp = tmp.Parent
            Loop While tmp IsNot Nothing
            ' Names are collected from this node upward, then reversed. For root "app" with child
            ' "db", the loop gives {"db","app"} and the result is {"app","db"}; a root with no
            ' name puts Nothing first.
            Dim ret = p.ToArray : Array.Reverse(ret) : Return ret
        End Get
    End Property
    Public ReadOnly Property Childs As NodeCollection
        Get
            Return _Childs
        End Get
    End Property
    Public ReadOnly Property Settings As SettingCollection
        Get
            Return _Settings
        End Get
    End Property
#End Region


    ''' <summary>
    ''' Looks only among direct children, by one case-insensitive name, and returns Nothing when
    ''' none matches.
    ''' </summary>
    Public Function GetChild(ByVal Path As String) As ConfigNode
        Return _Childs.FindNode(Path)
    End Function
    ''' <summary>
    ''' Each name goes one level deeper starting at the direct children, so
    ''' GetChildByPath("db","main") finds the "main" child of the "db" child; an empty list gives
    ''' Nothing.
    ''' </summary>
    Public Function GetChildByPath(ByVal ParamArray Path As String()) As ConfigNode
        Return _Childs.FindPath(Path)
    End Function
    ''' <summary>
    ''' The root of the tree that holds this node.
    ''' </summary>
    Public ReadOnly Property Document As ConfigNode
        Get
            Dim root = Me
            While root._Parent IsNot Nothing
                root = root._Parent
            End While
            Return root
        End Get
    End Property
    ''' <summary>
    ''' The child node of that name, added when missing.
    ''' </summary>
    Public Function GetSection(ByVal Name As String) As ConfigNode
        ' The new node gets this node as parent, so repeated calls with "Db" and "DB" return the
        ' same child.
        Return _Childs.GetOrAddNode(Name)
    End Function
    Public Function GetValue(ByVal Name As String) As Object
        Return GetValueOrDefault(Name, Nothing)
    End Function
    ''' <summary>
    ''' A setting that exists with a Nothing value returns Nothing, not Defaultv; the default
    ''' applies only when no setting of that name exists.
    ''' </summary>
    Public Function GetValueOrDefault(ByVal Name As String, ByVal Defaultv As Object) As Object
        Dim s = Settings.FindSetting(Name)
        If s IsNot Nothing Then Return s.Value
        Return Defaultv
    End Function
    Public Function GetValueAs(Of T)(ByVal Name As String) As T
        Return GetValueAs(Of T)(Name, Nothing)
    End Function
    ''' <summary>
    ''' Unlike GetValueOrDefault, a setting whose value is Nothing also falls back to Defaultv.
    ''' </summary>
    Public Function GetValueAs(Of T)(ByVal NameSetting As String, ByVal Defaultv As T) As T
        Dim s = Settings.FindSetting(NameSetting)
        If s IsNot Nothing AndAlso s.Value IsNot Nothing Then
            ' An exact type match is returned without conversion.
            If TypeOf s.Value Is T Then Return DirectCast(s.Value, T)
            ' Otherwise a conversion is tried, and only an InvalidCastException leads to the
            ' default; any other exception from the conversion reaches the caller.
            Try
                Return CType(s.Value, T)
            Catch ex As InvalidCastException
            End Try
        End If
        Return Defaultv
    End Function
    Public Function HasSetting(ByVal Name As String) As Boolean
        Return Not (Settings.FindSetting(Name) Is Nothing)
    End Function
    ''' <summary>
    ''' True only when the setting exists, holds a value, and that value is of type T.
    ''' </summary>
    Public Function HasSettingOfType(Of T)(ByVal NameSetting As String) As Boolean
        Dim s = Settings.FindSetting(NameSetting)
        If s IsNot Nothing AndAlso s.Value IsNot Nothing Then
            Return TypeOf s.Value Is T
        End If
        ' Nothing converts to False for a Boolean return, so a missing setting or a Nothing value
        ' gives False.
        Return Nothing
    End Function
    Public Sub SetValue(ByVal NameSetting As String, ByVal Valuee As Object)
        ' Replaces the value of an existing setting of that name in place, keeping its position;
        ' otherwise appends a new one.
        Settings.GetOrCreateSetting(NameSetting).Value = Valuee
    End Sub


    ''' <summary>
    ''' Builds the display tree depth-first, in the same order as Childs.
    ''' </summary>
    Public Function ToTreeNode() As TreeNode
        Dim NuttThuKhoa As New TreeNode(Name)
        Dim child As ConfigNode
        For Each child In Childs
            NuttThuKhoa.Nodes.Add(child.ToTreeNode)
        Next
        ' Each tree node's Tag holds the ConfigNode it shows, so code handling a selected display
        ' node can get back to the configuration node.
        NuttThuKhoa.Tag = Me
        Return NuttThuKhoa
    End Function

    ''' <summary>
    ''' A plain list that keeps the file order of settings, comments and blank lines; name lookups
    ''' compare keys case-insensitively under the current culture.
    ''' </summary>
    Public NotInheritable Class SettingCollection
        Inherits List(Of Setting)
#Region "method"
        ''' <summary>
        ''' Refuses a duplicate key with an IOException; the parsers catch it, so the first of two
        ''' equal keys in a section wins.
        ''' </summary>
        Public Sub AddSetting(ByVal Setting As Setting)
            For Each i In Me
                If String.Compare(i.Key, Setting.Key, StringComparison.CurrentCultureIgnoreCase) = 0 Then Throw New IOException("A setting with same name has existed : " & Setting.Key)
            Next
            Add(Setting)
        End Sub
        ''' <summary>
        ''' Appends without a duplicate check, which lets the parsers keep many blank-line or
        ''' comment entries, all sharing a key such as the empty string.
        ''' </summary>
        Public Function CreateSetting(ByVal Name As String) As Setting
            Dim s As New Setting : s.Key = Name : Add(s) : Return s
        End Function

        ''' <summary>
        ''' Returns the first match in list order, or Nothing.
        ''' </summary>
        Public Function FindSetting(ByVal Name As String) As Setting
            For Each i In Me
                If String.Compare(i.Key, Name, StringComparison.CurrentCultureIgnoreCase) = 0 Then Return i
            Next : Return Nothing
        End Function
        Public Function GetOrCreateSetting(ByVal Name As String) As Setting
            Dim s = FindSetting(Name)
            If s Is Nothing Then s = New Setting : s.Key = Name : Add(s)
            Return s
        End Function
        ''' <summary>
        ''' Removes only the first matching setting and reports whether one was found.
        ''' </summary>
        Public Function RemoveSetting(ByVal Name As String) As Boolean
            For i As Integer = 0 To Count - 1
                If String.Compare(Item(i).Key, Name, StringComparison.CurrentCultureIgnoreCase) = 0 Then RemoveAt(i) : Return True
            Next : Return False
        End Function
#End Region
    End Class
    ''' <summary>
    ''' The parsers store a comment's text in Key with IsComment True, and a blank or keyless line
    ''' as a Key with a Nothing value; FormatSetting writes those forms back.
    ''' </summary>
    Public NotInheritable Class Setting
        Public Property Key As String
        Public Property Value As Object
        Public Property IsComment As Boolean
        Public Sub New()
        End Sub
        ''' <summary>
        ''' Assigns the backing fields of the auto-implemented properties directly.
        ''' </summary>
        Public Sub New(ByVal Key As String, ByVal Valuee As Object, ByVal IsComment As Boolean)
            _Key = Key : _Value = Valuee : _IsComment = IsComment
        End Sub
    End Class

#Region "Serializer"
    ''' <summary>
    ''' One instance holds its separator characters, options and encoding in public fields, and
    ''' every parse and write method on that instance reads them.
    ''' </summary>
    Public NotInheritable Class IniParser
        Public Const DefaultSectionOpen As Char = "["c
        Public Const DefaultSectionClose As Char = "]"c
        Public Const DefaultKeyValueSeparator As Char = "="c
        Public Const DefaultPathSeparator As Char = "."c
        Public Const DefaultCommentChar As Char = ";"c
        Public Const DefaultMultiValueSeparator As Char = "&"c
        ''' <summary>
        ''' These instance fields start equal to the Default constants and can be changed before
        ''' parsing or writing to use other characters.
        ''' </summary>
        Public _sectionOpenChar As Char = "["c
        Public _sectionCloseChar As Char = "]"c
        Public _keyValueSeparator As Char = "="c
        Public _pathSeparator As Char = "."c
        Public _multiValueSeparator As Char = "&"c
        Public _commentChar As Char = ";"c
        ''' <summary>specify what mode</summary>
        Public _options As IniOptions

        ''' <summary>leave to null to auto detect encoding</summary>
        Public _encoding As Encoding = Nothing

        ''' <summary>
        ''' A shared instance with no options set; since its fields are public, a change made
        ''' through Default is seen by all code using it.
        ''' </summary>
        Public Shared ReadOnly [Default] As New IniParser
        Public Sub New()
        End Sub
        Public Sub New(ByVal Mode As IniOptions)
            _options = Mode
        End Sub
        ''' <summary>
        ''' Read a .ini file
        ''' </summary>
        ''' <param name="FilePath"></param>
        ''' <returns></returns>
        Public Function LoadFile(ByVal FilePath As String) As ConfigNode
            Return LoadFile(FilePath, System.IO.Path.GetFileNameWithoutExtension(FilePath))
        End Function
        ''' <summary>
        ''' With no encoding set, File.ReadAllLines detects the encoding from a byte order mark and
        ''' otherwise reads UTF-8.
        ''' </summary>
        Public Function LoadFile(ByVal FilePath As String, ByVal NodeName As String) As ConfigNode
            If _encoding Is Nothing Then
                Return ParseLines(File.ReadAllLines(FilePath), NodeName)
            Else
                Return ParseLines(File.ReadAllLines(FilePath, _encoding), NodeName)
            End If
        End Function

        Public Function ParseFile(ByVal SourceString As String) As ConfigNode
            Return ParseLines(TextUtils.SplitLines(SourceString), Nothing)
        End Function

        Public Function ParseFile(ByVal SourceString As String, ByVal NodeName As String) As ConfigNode
            Return ParseLines(TextUtils.SplitLines(SourceString), NodeName)
        End Function

        Public Function ParseLines(ByVal Lines() As String) As ConfigNode
            Return ParseLines(Lines, Nothing)
        End Function
        ''' <summary>
        ''' Returns a root node named NodeName with one child, or one nested path, per section
        ''' header; lines before the first header are never read into the tree.
        ''' </summary>
        Public Function ParseLines(ByVal Lines() As String, ByVal NodeName As String) As ConfigNode
            Dim ma As Integer = Lines.Length - 1
            '/ khai bao bien
            Dim KhuThucThi As New ConfigNode
            '/ khai bao bien
            KhuThucThi.Name = NodeName : For i As Integer = 0 To ma
                ' Lines are trimmed before any test, so indented headers, comments and settings
                ' are recognised.
                Dim Line = Lines(i).Trim : If Line.Length = 0 Then Continue For
                If Line(0) <> _sectionOpenChar Then Continue For
                Dim j = Line.IndexOf(_sectionCloseChar) : If j < 0 Then Continue For
                ' The name is the text between the opening character and the first closing one.
                ' For "[db] x", j is 3 and the name is "db"; text after the closing character is
                ' ignored, and "[]" gives an empty name.
                Dim l = Line.Substring(1, j - 1), miPhanTu As ConfigNode
                Try
                    ' With NestedSections, "[a.b]" is split on the path separator into "a" then
                    ' "b", and b is created under a. A repeated header returns the node already
                    ' made, so its settings merge into the same section.
                    If (_options And IniOptions.NestedSections) <> 0 Then miPhanTu = KhuThucThi.Childs.GetOrAddPath(ListViewHelper.Split(l, _pathSeparator)) Else miPhanTu = KhuThucThi.Childs.GetOrAddNode(l)
                Catch ex As IOException
                    Continue For
                End Try
                ' Reads the body of the section, consuming lines until another header or the end
                ' of the input.
                Do While i < ma
                    i += 1
                    Line = Lines(i).Trim
                    If Line.Length = 0 Then
                        ' (Not _options) And flag is non-zero only when the flag is clear, so
                        ' blank lines are kept as settings unless SkipEmptyLines is set.
                        If (Not _options And IniOptions.SkipEmptyLines) <> 0 Then miPhanTu.Settings.CreateSetting(Line)
                    Else
                        ' Stepping back one line and then continuing the outer loop, which steps
                        ' forward again, makes the outer loop read this header. A line starting
                        ' with the open character but lacking the close character is not a header
                        ' here and is handled as a setting.
                        If Line(0) = _sectionOpenChar AndAlso Line.Contains(_sectionCloseChar) Then i -= 1 : Continue For
                        If Line(0) = _commentChar Then
                            If (Not _options And IniOptions.SkipComments) <> 0 Then
                                Try
                                    miPhanTu.Settings.CreateSetting(Line.Substring(1)).IsComment = True
                                Catch ex As IOException
                                End Try
                            End If
                        Else
                            ' Only the first separator splits, so "url=a=b" gives key "url" and
                            ' value "a=b".
                            Dim La As Integer = Line.IndexOf(_keyValueSeparator)
                            ' A separator at position 0, as in "=x", does not count as a key, and
                            ' the line falls through to the keyless branch.
                            If La > 0 Then
                                Dim KhoaReposity As String
                                ' Keys are trimmed only with TrimKeys, so "name = x" otherwise
                                ' gives the key "name " with its trailing space.
                                If (_options And IniOptions.TrimKeys) <> 0 Then KhoaReposity = Line.Substring(0, La).Trim() Else KhoaReposity = Line.Substring(0, La)
                                Dim GiaTri As String = Nothing
                                If (_options And IniOptions.TrimValues) <> 0 Then GiaTri = Line.Substring(La + 1).Trim() Else GiaTri = Line.Substring(La + 1)
                                ' Runs after any value trimming. With both TrimValues and
                                ' StripInlineComments, "a= 1 ;c" gives "1 ;c", which is cut to "1
                                ' " with a trailing space. A value that starts with the comment
                                ' character is kept whole, because a position of 0 is not removed.
                                If (_options And IniOptions.StripInlineComments) <> 0 Then
                                    Dim ba = GiaTri.IndexOf(_commentChar)
                                    If ba > 0 Then GiaTri = GiaTri.Remove(ba)
                                End If
                                ' With MultiKeys, "a&b=1" adds two settings, a and b, both with
                                ' value "1"; a piece whose key already exists is skipped.
                                If (_options And IniOptions.MultiKeys) <> 0 Then
                                    For Each b In ListViewHelper.Split(KhoaReposity, _multiValueSeparator)
                                        Try
                                            miPhanTu.Settings.AddSetting(New Setting With {.Key = b, .Value = GiaTri})
                                        Catch ex As IOException
                                        End Try
                                    Next
                                Else
                                    Try
                                        miPhanTu.Settings.AddSetting(New Setting With {.Key = KhoaReposity, .Value = GiaTri})
                                    Catch ex As IOException
                                    End Try
                                End If
                            ElseIf (Not _options And IniOptions.SkipKeylessLines) <> 0 Then
                                Try
                                    ' Stores the whole line as a key with no value, which
                                    ' FormatSetting writes back as the bare line.
                                    miPhanTu.Settings.CreateSetting(Line)
                                Catch ex As IOException
                                End Try
                            End If
                        End If
                    End If
                Loop
            Next
            ' The root carries no settings of its own from the file; everything read hangs off its
            ' child sections.
            Return KhuThucThi
        End Function

        Public Function LoadSection(ByVal FilePath As String, ByVal NodeName As String) As ConfigNode
            If _encoding Is Nothing Then
                Return ParseSection(File.ReadAllLines(FilePath), NodeName)
            Else
                Return ParseSection(File.ReadAllLines(FilePath, _encoding), NodeName)
            End If
        End Function

        ''' <summary>
        ''' Scans for the first header whose full bracket text matches NodeName case-insensitively
        ''' and returns only that section as a node with no parent, or Nothing when none matches.
        ''' NestedSections is not applied, so "a.b" must be asked for by that whole name.
        ''' </summary>
        Public Function ParseSection(ByVal Lines() As String, ByVal NodeName As String) As ConfigNode
            Dim ma As Integer = Lines.Length - 1
            For i As Integer = 0 To ma
                Dim Line = Lines(i).Trim : If Line.Length = 0 Then Continue For
                If Line(0) <> _sectionOpenChar Then Continue For
                Dim j = Line.IndexOf(_sectionCloseChar) : If j < 0 Then Continue For
                Dim l = Line.Substring(1, j - 1)
                If String.Compare(l, NodeName, StringComparison.CurrentCultureIgnoreCase) <> 0 Then Continue For
                '/ khai bao bien
                Dim miPhanTu As New ConfigNode : miPhanTu.Name = l
                '/ khai bao bien
                Do While i < ma
                    i += 1
                    Line = Lines(i).Trim
                    If Line.Length = 0 Then
                        If (Not _options And IniOptions.SkipEmptyLines) <> 0 Then miPhanTu.Settings.CreateSetting(Line)
                    Else
                        ' Exit Do followed by the Return below ends the search at the next header;
                        ' stepping i back has no later effect here.
                        If Line(0) = _sectionOpenChar AndAlso Line.Contains(_sectionCloseChar) Then i -= 1 : Exit Do
                        If Line(0) = _commentChar Then
                            If (Not _options And IniOptions.SkipComments) <> 0 Then
                                Try
                                    miPhanTu.Settings.CreateSetting(Line.Substring(1)).IsComment = True
                                Catch ex As IOException
                                End Try
                            End If
                        Else
                            Dim La As Integer = Line.IndexOf(_keyValueSeparator)
                            If La > 0 Then
                                ' Keys and values are taken untrimmed in this method whatever the
                                ' Trim options say.
                                Dim KhoaReposity As String = Line.Substring(0, La)
                                Dim GiaTri As String = Line.Substring(La + 1)
                                If (_options And IniOptions.StripInlineComments) <> 0 Then
                                    Dim ba = GiaTri.IndexOf(_commentChar)
                                    If ba > 0 Then GiaTri = GiaTri.Remove(ba)
                                End If
                                If (_options And IniOptions.MultiKeys) <> 0 Then
                                    For Each b In ListViewHelper.Split(KhoaReposity, _multiValueSeparator)
                                        Try
                                            miPhanTu.Settings.AddSetting(New Setting With {.Key = b, .Value = GiaTri})
                                        Catch ex As IOException
                                        End Try
                                    Next
                                Else
                                    Try
                                        miPhanTu.Settings.AddSetting(New Setting With {.Key = KhoaReposity, .Value = GiaTri})
                                    Catch ex As IOException
                                    End Try
                                End If
                            ElseIf (Not _options And IniOptions.SkipKeylessLines) <> 0 Then
                                Try
                                    miPhanTu.Settings.CreateSetting(Line)
                                Catch ex As IOException
                                End Try
                            End If
                        End If
                    End If
                Loop
                ' A section that repeats later in the input is not merged; only its first
                ' occurrence is read.
                Return miPhanTu
            Next : Return Nothing
        End Function

        ''' <summary>
        ''' With RecursiveSave and a named root, the root itself becomes the top section and its
        ''' children get names prefixed with it. Otherwise each child is written as a top-level
        ''' section, and the root's own settings are not written.
        ''' </summary>
        Public Function ToIniString(ByVal Tree As ConfigNode, ByVal RecursiveSave As Boolean) As String
            Dim MangPhuc As New StringBuilder, c = Tree.Name
            If RecursiveSave AndAlso Not String.IsNullOrEmpty(c) Then
                WriteNode(MangPhuc, Tree, Nothing)
            Else
                For Each i In Tree.Childs
                    WriteNode(MangPhuc, i, Nothing)
                Next
            End If
            Return MangPhuc.ToString
        End Function
        Public Sub SaveToDirectory(ByVal Tree As ConfigNode, ByVal FolderPath As String)
            ' Writes to "<folder>\<name>.ini" with the root's children as top-level sections,
            ' which matches what LoadFile produces when it reads that file back.
            SaveToFile(Tree, String.Concat(FolderPath, "\", Tree.Name, ".ini"), False)
        End Sub
        Public Sub SaveToFile(ByVal Tree As ConfigNode, ByVal FilePath As String, ByVal ThuMucGoc As Boolean)
            If _encoding Is Nothing Then _
            File.WriteAllText(FilePath, ToIniString(Tree, ThuMucGoc)) Else _
            File.WriteAllText(FilePath, ToIniString(Tree, ThuMucGoc), _encoding)
        End Sub
        Protected Sub WriteNode(ByVal MangPhuc As StringBuilder, ByVal Tree As ConfigNode, ByVal ThuMuc As String)
            ' Builds the dotted section name from the parent's name. For root "app" with child
            ' "db", the writer emits "[app]" and then "[app.db]"; reading that back with
            ' NestedSections restores the nesting, while without it "app.db" becomes a single flat
            ' node name.
            Dim Key As String : If String.IsNullOrEmpty(ThuMuc) Then Key = Tree.Name Else Key = ThuMuc & _pathSeparator & Tree.Name
            MangPhuc.AppendLine(String.Concat(_sectionOpenChar, Key, _sectionCloseChar))
            For Each i In Tree.Settings
                MangPhuc.AppendLine(FormatSetting(i))
            Next
            ' Children follow all of their parent's settings, so a parent's settings are never
            ' placed under a child's header in the output.
            For Each i In Tree.Childs
                WriteNode(MangPhuc, i, Key)
            Next
        End Sub
        ''' <summary>
        ''' Produces the text form the parser reads back: a comment as the comment character plus
        ''' its text, a key with no value as the bare key, and anything else as key, separator and
        ''' the value's ToString.
        ''' </summary>
        Public Function FormatSetting(ByVal aa As Setting) As String
            If aa.IsComment Then Return String.Concat(_commentChar, aa.Key)
            ' Blank-line settings have an empty key and no value, so they come out as empty lines.
            If aa.Value Is Nothing Then Return aa.Key
            Return String.Concat(aa.Key, _keyValueSeparator, aa.Value.ToString)

        End Function

        ''' <summary>specify how seperator, nontag to be handled</summary>
        <Flags()> _
        Public Enum IniOptions As Integer
            ''' <summary>no option</summary>
            None = 0
            ''' <summary>skip comment lines instead of keeping them as comment settings</summary>
            SkipComments = 1
            ''' <summary>skip empty lines instead of keeping them as settings</summary>
            SkipEmptyLines = 2
            ''' <summary>section names are split into nested nodes by the path separator</summary>
            NestedSections = 4
            ''' <summary>a key can name several settings, split by the multi value separator</summary>
            MultiKeys = 8
            ''' <summary>skip lines that have no key-value separator</summary>
            SkipKeylessLines = 16
            ''' <summary>remove inline comments from values</summary>
            StripInlineComments = 32
            ''' <summary>key autotrim</summary>
            TrimKeys = 64
            ''' <summary>key value autotrim</summary>
            TrimValues = 128
        End Enum

    End Class
#End Region

#Region "Registry"
    ''' <summary>
    ''' Converts between a registry key tree and a ConfigNode tree: value names become setting keys,
    ''' subkeys become child nodes, and the reverse on save.
    ''' </summary>
    Public NotInheritable Class RegistryLoader
        Public Sub New()
        End Sub
        Public Shared Function LoadFromRegistry(ByVal Path As String) As ConfigNode
            Return LoadFromRegistry(Path, True)
        End Function
        ''' <summary>
        ''' Returns Nothing when the key cannot be opened; an opened key is disposed once the tree
        ''' has been built from it.
        ''' </summary>
        Public Shared Function LoadFromRegistry(ByVal Path As String, ByVal RecursiveRead As Boolean) As ConfigNode
            Dim Key = RegistryHelper.OpenKeyWithAccess(Path, False)
            If Key IsNot Nothing Then
                Using Key
                    Return FromRegistryKey(Key, RecursiveRead)
                End Using
            End If
            Return Nothing
        End Function
        Public Shared Function FromRegistryKey(ByVal RegistryKey As Microsoft.Win32.RegistryKey) As ConfigNode
            Return FromRegistryKey(RegistryKey, True)
        End Function
        Public Shared Function FromRegistryKey(ByVal RegistryKey As Microsoft.Win32.RegistryKey, ByVal RecursiveRead As Boolean) As ConfigNode
            Return FromRegistryKey(RegistryKey, RegistryHelper.GetSubKeyNameFromPath(RegistryKey.Name), RecursiveRead)
        End Function
        ''' <summary>
        ''' Any exception while reading this key or its subkeys turns the whole result for this key
        ''' into Nothing. Values keep the types RegistryKey.GetValue returns, such as Integer for
        ''' DWORD, Long for QWORD and String() for multi-string values.
        ''' </summary>
        Private Shared Function FromRegistryKey(ByVal RegistryKey As Microsoft.Win32.RegistryKey, ByVal NodeName As String, ByVal RecursiveRead As Boolean) As ConfigNode
            Try
                '/ khai bao bien
                Dim KhuThucThi As New ConfigNode : KhuThucThi.Name = NodeName : Dim ItemNode = KhuThucThi
                '/ khai bao bien
                For Each j In RegistryKey.GetValueNames
                    ' Registry value names are unique within a key in practice, so AddSetting's
                    ' duplicate check does not fire here under normal use.
                    ItemNode.Settings.AddSetting(New Setting With {.Key = j, .Value = RegistryKey.GetValue(j)})
                Next
                If RecursiveRead Then
                    For Each j In RegistryKey.GetSubKeyNames
                        Using subKey = RegistryKey.OpenSubKey(j)
                            Dim child = FromRegistryKey(subKey, j, RecursiveRead)
                            ' A subkey that fails to read gives Nothing and is left out, so the
                            ' rest of its siblings still load.
                            If child IsNot Nothing Then ItemNode.Childs.AddNode(child)
                        End Using
                    Next
                End If
                Return KhuThucThi
            Catch
                Return Nothing
            End Try
        End Function
        Public Shared Sub SaveToRegistry(ByVal Tree As ConfigNode, ByVal Path As String)
            ' The tree's root becomes a subkey named by its Name under the key at Path.
            Using Key = RegistryHelper.TryOpenOrCreateKey(Path, True, True)
                WriteKey(Tree, Key)
            End Using
        End Sub
        Public Shared Sub WriteKey(ByVal Tree As ConfigNode, ByVal Registry As Microsoft.Win32.RegistryKey)
            ' Every node that is written, children included, needs a name because it becomes a
            ' subkey.
            If String.IsNullOrEmpty(Tree.Name) Then Throw New ArgumentException("Tree.Name is null or empty")
            Dim existingKey = Registry.OpenSubKey(Tree.Name)
            ' Deletes any existing subkey of that name with everything under it, so a save
            ' replaces earlier content instead of merging with it.
            If existingKey IsNot Nothing Then existingKey.Close() : Registry.DeleteSubKeyTree(Tree.Name)
            Using RegMucDichHienTai As Microsoft.Win32.RegistryKey = Registry.CreateSubKey(Tree.Name)
            For Each i In Tree.Settings
                If Not i.IsComment Then
                    If i.Value Is Nothing Then
                        ' A setting with no value, such as a blank or keyless INI line, is stored
                        ' as the number 0.
                        RegMucDichHienTai.SetValue(i.Key, 0)
                    ElseIf TypeOf i.Value Is Long Then
                        ' Without the explicit kind, RegistryKey.SetValue stores a Long as a
                        ' string value; String values read from INI text are stored as strings.
                        RegMucDichHienTai.SetValue(i.Key, i.Value, Microsoft.Win32.RegistryValueKind.QWord)
                    Else
                        RegMucDichHienTai.SetValue(i.Key, i.Value)
                    End If
                End If
            Next
            For Each i In Tree.Childs
                WriteKey(i, RegMucDichHienTai)
            Next
            End Using
        End Sub

    End Class
#End Region


    ''' <summary>
    ''' A list of child nodes bound to the node that owns them, so the add methods can set each new
    ''' child's parent link.
    ''' </summary>
    Public NotInheritable Class NodeCollection
        Inherits List(Of ConfigNode)
        Private _Parent As ConfigNode

#Region "method"
        Friend Sub New(ByVal Parentt As ConfigNode)
            _Parent = Parentt
        End Sub
        Public ReadOnly Property Parent As ConfigNode
            Get
                Return _Parent
            End Get
        End Property
        ''' <summary>
        ''' Refuses a second child whose name matches case-insensitively, throwing IOException, and
        ''' only after the check links the node to the owner.
        ''' </summary>
        Public Sub AddNode(ByVal v As ConfigNode)
            Dim Name = v.Name
            For Each i In Me
                If String.Compare(i.Name, Name, StringComparison.CurrentCultureIgnoreCase) = 0 Then Throw New IOException("A node with same name has existed : " & Name)
            Next : Add(v) : v._Parent = _Parent
        End Sub
        Public Function AddNewNode(ByVal Name As String) As ConfigNode
            Dim s As New ConfigNode : s.Name = Name : AddNode(s) : Return s
        End Function
        Public Function IndexOfNode(ByVal KhoaReposity As String) As Integer
            For i = 0 To Count - 1
                If String.Compare(Item(i).Name, KhoaReposity, StringComparison.CurrentCultureIgnoreCase) = 0 Then Return i
            Next : Return -1
        End Function
        Public Function FindNode(ByVal Name As String) As ConfigNode
            Dim Index = IndexOfNode(Name) : If Index < 0 Then Return Nothing
            Return Item(Index)
        End Function
        ''' <summary>
        ''' Walks one level per name from this collection downward and stops with Nothing at the
        ''' first missing name.
        ''' </summary>
        Public Function FindPath(ByVal ParamArray Names() As String) As ConfigNode
            If Names.Length = 0 Then Return Nothing
            Dim ret = FindNode(Names(0))
            For i = 1 To Names.Length - 1
                If ret Is Nothing Then Return Nothing
                ret = ret.Childs.FindNode(Names(i))
            Next : Return ret
        End Function
        ''' <summary>
        ''' Unlike AddNode, an existing child with that name is returned rather than treated as an
        ''' error.
        ''' </summary>
        Public Function GetOrAddNode(ByVal Name As String) As ConfigNode
            Dim ret = FindNode(Name)
            If ret Is Nothing Then
                ret = New ConfigNode
                ret.Name = Name
                Add(ret)
                ret._Parent = _Parent
            End If
            Return ret
        End Function
        Public Function GetOrAddPath(ByVal Names As String()) As ConfigNode
            ' Expects at least one name, because it reads Names(0) before the loop; each later
            ' name is found or created under the previous node, so {"a","b"} yields a's child b.
            Dim KhuThucThi = GetOrAddNode(Names(0))
            For i = 1 To Names.Length - 1 : KhuThucThi = KhuThucThi.Childs.GetOrAddNode(Names(i)) : Next
            Return KhuThucThi
        End Function
        ''' <summary>
        ''' Removes the first case-insensitive match and reports whether one was found.
        ''' </summary>
        Public Function RemoveNode(ByVal Name As String) As Boolean
            Dim Index As Integer = IndexOfNode(Name)
            If Index < 0 Then Return False Else RemoveAt(Index) : Return True
        End Function
#End Region
    End Class

End Class
End Namespace
