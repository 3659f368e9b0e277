''' <summary>
''' SubstringOperation is a RenameRule that keeps one part of a string. A LengthSelector supplies
''' the length, and a StartPositionSelector supplies the mode, a custom offset and whether that
''' offset counts from the end. The Control property joins the two controls once through
''' CombineControls. Transform picks one of two GetString overloads by mode, and a change in either
''' control calls ApplyChanged. Settings persist to the registry and as serialized name/value pairs,
''' keyed by the private Setting names.
''' </summary>
Friend Class SubstringOperation
    Inherits RenameRule

    Public Sub New()
        MyBase.New()
        _Control = New LengthSelector
        _ControlWrap = New StartPositionSelector
    End Sub

    Private WithEvents _Control As LengthSelector
    Private WithEvents _ControlWrap As StartPositionSelector
    ''' <summary>
    ''' Built on the first read of Control and returned again on later reads.
    ''' </summary>
    Private _ControlWithWrap As Control
    Protected Overrides ReadOnly Property GetLocalizedName As String
        Get
            Return "Lấy 1 đoạn"
        End Get
    End Property

    Public Overrides ReadOnly Property GetName As String
        Get
            Return "Substring"
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property Control As Control
        Get
            If _ControlWithWrap Is Nothing Then
                _ControlWithWrap = RenameRule.CombineControls(New Control() {_Control, _ControlWrap})
            End If
            Return _ControlWithWrap
        End Get
    End Property

    Public Overrides Function Transform(ByVal Str As String) As String
        Select Case _ControlWrap.Position
            Case SubstringMode.FromStart : Return GetString(Str, _Control.Length, False)
            Case SubstringMode.FromEnd : Return GetString(Str, _Control.Length, True)
            Case SubstringMode.Custom : Return GetString(Str, _ControlWrap.Count, _Control.Length, _ControlWrap.FromEnd)
            ' A Position outside the three SubstringMode values, such as one read from settings,
            ' throws here.
            Case Else : Throw New ArgumentException
        End Select
    End Function

    ''' <summary>
    ''' Here StartPos is a count: it keeps the first StartPos characters, or the last ones with
    ''' FromEnd. A count of 0 gives an empty string, and a count at or past the length gives the
    ''' whole string. Example: "report" with 3 gives "rep", or "ort" from the end.
    ''' </summary>
    Private Shared Function GetString(ByVal Str As String, ByVal StartPos As Integer, ByVal FromEnd As Boolean) As String
        If StartPos = 0 Then Return String.Empty
        If StartPos >= Str.Length Then Return Str
        If FromEnd Then Return Str.Substring(Str.Length - StartPos)
        Return Str.Substring(0, StartPos)
    End Function

    ''' <summary>
    ''' StartPos is an offset skipped from the start, or from the end with FromEnd, after which up
    ''' to Length characters are kept. An offset of 0 falls back to the count-only overload.
    ''' </summary>
    Private Shared Function GetString(ByVal Str As String, ByVal StartPos As Integer, ByVal Length As Integer, ByVal FromEnd As Boolean) As String
        If StartPos = 0 Then Return GetString(Str, Length, FromEnd)
        ' Nothing is kept for a zero length or for an offset at or past the end.
        If Length = 0 OrElse StartPos >= Str.Length Then Return String.Empty
        If FromEnd Then
            ' When too few characters remain before the offset, all of them are kept, e.g. "doc"
            ' with offset 1 and length 5 gives "do". Otherwise, "document" with offset 2 and
            ' length 3 gives 8 - 2 - 3 = 3, and Substring(3, 3) = "ume".
            If Str.Length - StartPos - Length <= 0 Then Return Str.Substring(0, Str.Length - StartPos)
            Return Str.Substring(Str.Length - StartPos - Length, Length)
        End If
        ' From the start, an overrun keeps the rest, e.g. "document" with offset 6 and length 5
        ' gives "nt", while offset 2 and length 3 gives "cum".
        If StartPos + Length >= Str.Length Then Return Str.Substring(StartPos)
        Return Str.Substring(StartPos, Length)
    End Function

    Private Sub _Control_Apply(ByVal sender As Object, ByVal e As EventArgs) Handles _Control.LengthChanged
        ApplyChanged()
    End Sub

    Private Sub _ControlWrap_Apply(ByVal sender As Object, ByVal e As EventArgs) Handles _ControlWrap.PositionChanged
        ApplyChanged()
    End Sub

    Private Enum Setting
        StartPosition
        CustomPosition
        FromEnd
        Length
    End Enum

    Protected Friend Overloads Overrides Sub LoadSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.LoadSettings(RegistryKeySetting)
        With _ControlWrap
            .Position = RegistryReader.GetValue(Of SubstringMode)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.StartPosition), SubstringMode.FromStart)
            .Count = RegistryReader.GetValue(Of Integer)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.CustomPosition), 0)
            .FromEnd = RegistryReader.GetValue(Of Boolean)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.FromEnd), False)
        End With
        ' Length is read last, with 1 passed as its default.
        Me._Control.Length = RegistryReader.GetValue(Of Integer)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.Length), 1)
    End Sub
    Protected Friend Overloads Overrides Sub SaveSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.SaveSettings(RegistryKeySetting)
        ' Position is saved as its integer, so RegistryKey.SetValue stores it as a number.
        RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.StartPosition), CInt(Me._ControlWrap.Position))
        RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.CustomPosition), Me._ControlWrap.Count)
        RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.FromEnd), Me._ControlWrap.FromEnd)
        RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.Length), Me._Control.Length)
    End Sub

    Protected Overloads Overrides Sub ApplySetting(ByVal StrPair As RenameRule.StringPair)
        Select Case CType([Enum].Parse(GetType(Setting), StrPair.Name), Setting)
            ' Serialized Position is integer text, in the form SerializeSettings writes it.
            Case Setting.StartPosition : Me._ControlWrap.Position = CType(CInt(StrPair.Value), SubstringMode)
            Case Setting.CustomPosition : Me._ControlWrap.Count = CInt(StrPair.Value)
            Case Setting.FromEnd : Me._ControlWrap.FromEnd = CBool(StrPair.Value)
            Case Setting.Length : Me._Control.Length = CInt(StrPair.Value)
        End Select
    End Sub
    Public Overrides Function SerializeSettings() As String
        Return RenameRule.Concat(New RenameRule.StringPair() { _
            New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.StartPosition), CStr(CInt(Me._ControlWrap.Position))), _
            New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.CustomPosition), Me._ControlWrap.Count.ToString), _
            New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.FromEnd), Me._ControlWrap.FromEnd.ToString), _
            New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.Length), Me._Control.Length.ToString)})
    End Function
End Class
