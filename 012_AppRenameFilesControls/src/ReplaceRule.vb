''' <summary>
''' Changes the letter case of the name: to lower or upper case, the first letter or the first
''' letter of each word to upper case, each letter to the other case, or each to a random case.
''' </summary>
Friend Class ReplaceRule
    Inherits RenameRule

    Private WithEvents _Control As New CaseRenamingControl
    Private ReadOnly _Random As New Random

    Protected Overrides ReadOnly Property GetLocalizedName As String
        Get
            Return "Đổi chữ hoa / thường"
        End Get
    End Property

    Public Overrides ReadOnly Property GetName As String
        Get
            Return "Case"
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property Control As Control
        Get
            Return _Control
        End Get
    End Property

    ''' <summary>
    ''' For "my song.mp3": "my song.mp3", "MY SONG.MP3", "My song.mp3", "My Song.mp3" (words
    ''' split at white space) and "MY SONG.MP3" inverted.
    ''' </summary>
    Public Overrides Function Transform(ByVal Str As String) As String
        Select Case _Control.CaseModeValue
            Case CaseMode.Lower : Return Str.ToLower()
            Case CaseMode.Upper : Return Str.ToUpper()
            Case CaseMode.FirstLetter : Return If(Str.Length = 0, Str, Char.ToUpper(Str(0)) & Str.Substring(1))
            Case CaseMode.EachWord
                Dim separators As New WordSeparators(_Control.SeparatorValue, _Control.ActionText)
                Dim chars As Char() = Str.ToCharArray()
                Dim wordStart As Boolean = True
                Dim i As Integer
                Do While i < chars.Length
                    Dim length As Integer = separators.LengthAt(Str, i)
                    If length > 0 Then
                        i += length
                        wordStart = True
                    Else
                        If wordStart Then chars(i) = Char.ToUpper(chars(i))
                        wordStart = False
                        i += 1
                    End If
                Loop
                Return New String(chars)
            Case CaseMode.Invert : Return New String(Str.Select(Function(c) If(Char.IsUpper(c), Char.ToLower(c), Char.ToUpper(c))).ToArray())
            Case Else : Return New String(Str.Select(Function(c) If(_Random.Next(2) = 0, Char.ToLower(c), Char.ToUpper(c))).ToArray())
        End Select
    End Function

    Private Sub _Control_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Control.ValueChanged
        ApplyChanged()
    End Sub

    ''' <summary>
    ''' Registry value names and macro keys.
    ''' </summary>
    Private Enum Setting
        CaseMode
        CaseSeparator
        CaseSeparatorText
    End Enum

    Protected Friend Overloads Overrides Sub LoadSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.LoadSettings(RegistryKeySetting)
        _Control.CaseModeValue = RegistryReader.GetValue(Of CaseMode)(RegistryKeySetting, Setting.CaseMode.ToString, CaseMode.Lower)
        _Control.SeparatorValue = RegistryReader.GetValue(Of SeparatorKind)(RegistryKeySetting, Setting.CaseSeparator.ToString, SeparatorKind.Space)
        _Control.ActionText = RegistryReader.GetValue(Of String)(RegistryKeySetting, Setting.CaseSeparatorText.ToString, String.Empty)
    End Sub

    Protected Friend Overloads Overrides Sub SaveSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.SaveSettings(RegistryKeySetting)
        RegistryKeySetting.SetValue(Setting.CaseMode.ToString, CInt(_Control.CaseModeValue))
        RegistryKeySetting.SetValue(Setting.CaseSeparator.ToString, CInt(_Control.SeparatorValue))
        RegistryKeySetting.SetValue(Setting.CaseSeparatorText.ToString, _Control.ActionText)
    End Sub

    Public Overrides Function SerializeSettings() As String
        Return RenameRule.Concat(New RenameRule.StringPair() {
            New RenameRule.StringPair(Setting.CaseMode.ToString, CInt(_Control.CaseModeValue).ToString),
            New RenameRule.StringPair(Setting.CaseSeparator.ToString, CInt(_Control.SeparatorValue).ToString),
            New RenameRule.StringPair(Setting.CaseSeparatorText.ToString, _Control.ActionText)})
    End Function

    Protected Overloads Overrides Sub ApplySetting(ByVal StrPair As RenameRule.StringPair)
        Select Case CType([Enum].Parse(GetType(Setting), StrPair.Name), Setting)
            Case Setting.CaseMode : _Control.CaseModeValue = CType(CInt(StrPair.Value), CaseMode)
            Case Setting.CaseSeparator : _Control.SeparatorValue = CType(CInt(StrPair.Value), SeparatorKind)
            Case Setting.CaseSeparatorText : _Control.ActionText = StrPair.Value
        End Select
    End Sub
End Class
