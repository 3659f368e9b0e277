''' <summary>
''' Takes the separators (white space, punctuation or custom ones) off both ends of the name.
''' </summary>
Friend Class TrimRule
    Inherits RenameRule

    Private WithEvents _Control As New SeperatorSelector

    Protected Overrides ReadOnly Property GetLocalizedName As String
        Get
            Return "Cắt dấu cách ở hai đầu"
        End Get
    End Property

    Public Overrides ReadOnly Property GetName As String
        Get
            Return "Trim"
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property Control As Control
        Get
            Return _Control
        End Get
    End Property

    Public Overrides Function Transform(ByVal Str As String) As String
        Return New WordSeparators(_Control.SeparatorMode, _Control.CustomText).Trim(Str)
    End Function

    Private Sub _Control_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Control.ValueChanged
        ApplyChanged()
    End Sub

    Private Enum Setting
        TrimSeparator
        TrimSeparatorText
    End Enum

    Protected Friend Overloads Overrides Sub LoadSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.LoadSettings(RegistryKeySetting)
        _Control.SeparatorMode = RegistryReader.GetValue(Of SeparatorKind)(RegistryKeySetting, Setting.TrimSeparator.ToString, SeparatorKind.Space)
        _Control.CustomText = RegistryReader.GetValue(Of String)(RegistryKeySetting, Setting.TrimSeparatorText.ToString, String.Empty)
    End Sub

    Protected Friend Overloads Overrides Sub SaveSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.SaveSettings(RegistryKeySetting)
        RegistryKeySetting.SetValue(Setting.TrimSeparator.ToString, CInt(_Control.SeparatorMode))
        RegistryKeySetting.SetValue(Setting.TrimSeparatorText.ToString, _Control.CustomText)
    End Sub

    Public Overrides Function SerializeSettings() As String
        Return RenameRule.Concat(New RenameRule.StringPair() {
            New RenameRule.StringPair(Setting.TrimSeparator.ToString, CInt(_Control.SeparatorMode).ToString),
            New RenameRule.StringPair(Setting.TrimSeparatorText.ToString, _Control.CustomText)})
    End Function

    Protected Overloads Overrides Sub ApplySetting(ByVal StrPair As RenameRule.StringPair)
        Select Case CType([Enum].Parse(GetType(Setting), StrPair.Name), Setting)
            Case Setting.TrimSeparator : _Control.SeparatorMode = CType(CInt(StrPair.Value), SeparatorKind)
            Case Setting.TrimSeparatorText : _Control.CustomText = StrPair.Value
        End Select
    End Sub
End Class
