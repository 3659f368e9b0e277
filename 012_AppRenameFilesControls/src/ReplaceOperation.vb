''' <summary>
''' ReplaceOperation is a RenameRule whose Transform hands each string to a ReplaceControl, which
''' holds the regular-expression flag, the find text and the replacement text. Edits in that control
''' raise ContentChanged, which ApplyChanged passes on to the base class. The three values persist
''' in two ways: as registry values through LoadSettings and SaveSettings, each calling the base
''' version first, and as text that SerializeSettings builds from name/value pairs and ApplySetting
''' reads back one pair at a time.
''' </summary>
Friend Class ReplaceOperation
    Inherits RenameRule

    Public Sub New()
        MyBase.New()
        _Control = New ReplaceControl
    End Sub

    ''' <summary>
    ''' WithEvents is what lets the Handles clause below attach to the control's events.
    ''' </summary>
    Private WithEvents _Control As ReplaceControl
    Protected Overrides ReadOnly Property GetLocalizedName As String
        Get
            Return "Thay thế"
        End Get
    End Property

    Public Overrides ReadOnly Property GetName As String
        Get
            Return "Replace"
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property Control As Control
        Get
            Return _Control
        End Get
    End Property

    Public Overrides Function Transform(ByVal Str As String) As String
        Return _Control.ApplyReplace(Str)
    End Function

    Private Sub _Control_Apply(ByVal sender As Object, ByVal e As EventArgs) Handles _Control.ContentChanged
        ApplyChanged()
    End Sub

    ''' <summary>
    ''' Member names are the keys in both the registry and the serialized text.
    ''' </summary>
    Private Enum Setting
        UseRegularExpression
        Find
        Replace
    End Enum

    Protected Friend Overloads Overrides Sub LoadSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.LoadSettings(RegistryKeySetting)
        With Me._Control
            ' Absent values give a plain-text search with empty find and replacement strings.
            .UseRegEx = RegistryReader.GetValue(Of Boolean)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.UseRegularExpression), False)
            .FindText = RegistryReader.GetValue(Of String)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.Find), String.Empty)
            .ReplaceText = RegistryReader.GetValue(Of String)(RegistryKeySetting, [Enum].GetName(GetType(Setting), Setting.Replace), String.Empty)
        End With
    End Sub
    Protected Friend Overloads Overrides Sub SaveSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.SaveSettings(RegistryKeySetting)
        With Me._Control
            RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.UseRegularExpression), .UseRegEx)
            RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.Find), .FindText)
            RegistryKeySetting.SetValue([Enum].GetName(GetType(Setting), Setting.Replace), .ReplaceText)
        End With
    End Sub

    Public Overrides Function SerializeSettings() As String
        ' An upper bound of 2 makes three slots, one for each Setting member.
        Dim L(2) As RenameRule.StringPair
        ' Boolean.ToString gives "True" or "False", which CBool in ApplySetting reads back.
        L(0) = New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.UseRegularExpression), Me._Control.UseRegEx.ToString)
        L(1) = New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.Find), Me._Control.FindText)
        L(2) = New RenameRule.StringPair([Enum].GetName(GetType(Setting), Setting.Replace), Me._Control.ReplaceText)
        Return RenameRule.Concat(L)
    End Function

    Protected Overloads Overrides Sub ApplySetting(ByVal StrPair As RenameRule.StringPair)
        ' Enum.Parse throws ArgumentException for a name that is not a Setting member.
        Select Case CType([Enum].Parse(GetType(Setting), StrPair.Name), Setting)
            Case Setting.UseRegularExpression : Me._Control.UseRegEx = CBool(StrPair.Value)
            Case Setting.Find : Me._Control.FindText = StrPair.Value
            Case Setting.Replace : Me._Control.ReplaceText = StrPair.Value
        End Select
    End Sub
End Class
