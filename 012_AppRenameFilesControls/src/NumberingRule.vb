Imports System.Text.RegularExpressions

''' <summary>
''' Gives each row a new name from the pattern's tokens (the control's help lists them): &lt;#&gt;
''' the row's ordinal, &lt;d&gt; the date of the run, and the item's own details. The new name
''' replaces the old one or goes into it at the chosen position. A token without a value here stays
''' as typed.
''' </summary>
Friend Class NumberingRule
    Inherits RenameRule

    Private WithEvents _Control As New ExplorerColumnControl
    Private _Now As Date

    Protected Overrides ReadOnly Property GetLocalizedName As String
        Get
            Return "Đặt tên theo mẫu"
        End Get
    End Property

    Public Overrides ReadOnly Property GetName As String
        Get
            Return "Numbering"
        End Get
    End Property

    Public Overloads Overrides ReadOnly Property Control As Control
        Get
            Return _Control
        End Get
    End Property

    Public Overrides ReadOnly Property Is_Muti_File_Action As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overrides Sub Prepare()
        _Now = Date.Now
    End Sub

    Public Overrides Function Transform(ByVal Str As String) As String
        Return Transform(New RenameEntry With {.Text = Str})
    End Function

    ''' <summary>
    ''' With "Track &lt;#&gt;", padding 2 and first number 1, row 2 (index 1) gives "Track 02"; put
    ''' at the end of "song" it gives "songTrack 02".
    ''' </summary>
    Public Overrides Function Transform(ByVal entry As RenameEntry) As String
        Dim name As String = Regex.Replace(_Control.PatternText, "<(#|[a-z]+)(\d?)>", Function(m) TokenText(m, entry))
        If Not _Control.NewNameInsertSelected Then Return name
        Dim place As StartPositionSelector = _Control.NewNameString
        Select Case place.Position
            Case SubstringMode.FromStart : Return name & entry.Text
            Case SubstringMode.FromEnd : Return entry.Text & name
            Case Else
                Dim index As Integer = Math.Min(place.Count, entry.Text.Length)
                Return entry.Text.Insert(If(place.FromEnd, entry.Text.Length - index, index), name)
        End Select
    End Function

    Private Function TokenText(ByVal token As Match, ByVal entry As RenameEntry) As String
        Dim digits As String = token.Groups(2).Value
        If token.Groups(1).Value = "#" Then Return Ordinal(entry.Index)
        If token.Groups(1).Value = "d" AndAlso digits.Length = 0 Then Return _Now.ToString(_Control.DateFormatText)
        Dim item As ShellItemInfo = entry.Source
        If item Is Nothing Then Return token.Value
        Select Case token.Groups(1).Value & digits
            Case "dm" : Return item.DateModified.ToString(_Control.DateFormatText)
            Case "dc" : Return item.DateCreated.ToString(_Control.DateFormatText)
            Case "s" : Return item.Size.ToString()
            Case "s1" : Return (item.Size \ 1024).ToString()
            Case "s2" : Return (item.Size \ 1048576).ToString()
            Case "t" : Return item.musicTitle
            Case "a" : Return item.musicArtist
            Case "tr" : Return item.musicTrackno.ToString()
            Case "du" : Return TimeSpan.FromSeconds(item.Duration).ToString()
            Case "du1" : Return item.Duration.ToString()
            Case "br" : Return item.bitRate.ToString()
            Case "br1" : Return (item.bitRate \ 1000).ToString()
            Case "br2" : Return (item.bitRate \ 1000000).ToString()
            Case "dt" : Return item.pcitureTaken.ToString(_Control.DateFormatText)
            Case "di" : Return item.pictureDimension
            Case "cm" : Return item.Comment
            Case "co" : Return item.Copyright
        End Select
        If token.Groups(1).Value = "tr" Then Return item.musicTrackno.ToString().PadLeft(CInt(digits), "0"c)
        Return token.Value
    End Function

    ''' <summary>
    ''' The first ordinal plus index: a number padded with zeros, or letters where a is 0 and b is 1
    ''' ("ab" is 1, "ba" is 26), as wide as the first letters at least.
    ''' </summary>
    Private Function Ordinal(ByVal index As Integer) As String
        If Not _Control.OrdinalStringSelected Then Return (_Control.OrdinalNumber + index).ToString().PadLeft(_Control.OrdinalPaddingValue, "0"c)
        Dim first As String = _Control.OrdinalStringText.ToLower()
        Dim value As Integer = index
        For i As Integer = 0 To first.Length - 1
            value += (AscW(first(i)) - AscW("a"c)) * CInt(26 ^ (first.Length - 1 - i))
        Next
        Dim letters As String = String.Empty
        Do
            letters = ChrW(AscW("a"c) + value Mod 26) & letters
            value \= 26
        Loop While value > 0
        letters = letters.PadLeft(first.Length, "a"c)
        Return If(_Control.UpperCaseChecked, letters.ToUpper(), letters)
    End Function

    Private Sub _Control_PatternsChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _Control.PatternsChanged
        ApplyChanged()
    End Sub

    Private Enum Setting
        Pattern
        Insert
        Position
        Count
        FromEnd
        OrdinalNumber
        OrdinalString
        Padding
        OrdinalText
        Upper
        DateFormat
    End Enum

    ''' <summary>
    ''' The saved patterns of the pattern box.
    ''' </summary>
    Protected Friend Overloads Overrides Sub LoadSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.LoadSettings(RegistryKeySetting)
        _Control.LoadPatterns(RegistryKeySetting)
    End Sub

    Protected Friend Overloads Overrides Sub SaveSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
        MyBase.SaveSettings(RegistryKeySetting)
        _Control.SavePatterns(RegistryKeySetting)
    End Sub

    Public Overrides Function SerializeSettings() As String
        With _Control
            Return RenameRule.Concat(New RenameRule.StringPair() {
                New RenameRule.StringPair(Setting.Pattern.ToString, .PatternText),
                New RenameRule.StringPair(Setting.Insert.ToString, .NewNameInsertSelected.ToString),
                New RenameRule.StringPair(Setting.Position.ToString, CInt(.NewNameString.Position).ToString),
                New RenameRule.StringPair(Setting.Count.ToString, .NewNameString.Count.ToString),
                New RenameRule.StringPair(Setting.FromEnd.ToString, .NewNameString.FromEnd.ToString),
                New RenameRule.StringPair(Setting.OrdinalNumber.ToString, .OrdinalNumber.ToString),
                New RenameRule.StringPair(Setting.OrdinalString.ToString, .OrdinalStringSelected.ToString),
                New RenameRule.StringPair(Setting.Padding.ToString, .OrdinalPaddingValue.ToString),
                New RenameRule.StringPair(Setting.OrdinalText.ToString, .OrdinalStringText),
                New RenameRule.StringPair(Setting.Upper.ToString, .UpperCaseChecked.ToString),
                New RenameRule.StringPair(Setting.DateFormat.ToString, .DateFormatText)})
        End With
    End Function

    Protected Overloads Overrides Sub ApplySetting(ByVal StrPair As RenameRule.StringPair)
        With _Control
            Select Case CType([Enum].Parse(GetType(Setting), StrPair.Name), Setting)
                Case Setting.Pattern : .PatternText = StrPair.Value
                Case Setting.Insert : .NewNameInsertSelected = CBool(StrPair.Value)
                Case Setting.Position : .NewNameString.Position = CType(CInt(StrPair.Value), SubstringMode)
                Case Setting.Count : .NewNameString.Count = CInt(StrPair.Value)
                Case Setting.FromEnd : .NewNameString.FromEnd = CBool(StrPair.Value)
                Case Setting.OrdinalNumber : .OrdinalNumber = CInt(StrPair.Value)
                Case Setting.OrdinalString : .OrdinalStringSelected = CBool(StrPair.Value)
                Case Setting.Padding : .OrdinalPaddingValue = CInt(StrPair.Value)
                Case Setting.OrdinalText : .OrdinalStringText = StrPair.Value
                Case Setting.Upper : .UpperCaseChecked = CBool(StrPair.Value)
                Case Setting.DateFormat : .DateFormatText = StrPair.Value
            End Select
        End With
    End Sub
End Class
