''' <summary>
''' A rename rule of the action combo: it turns each old name (or the chosen part of it) into a new
''' one, shows its settings control, keeps its settings in the registry and writes them as text
''' for a macro step, "Name=Value;Name=Value" with each value escaped.
''' </summary>
Friend MustInherit Class RenameRule

    ''' <summary>
    ''' Raised through ApplyChanged when the user changes the rule's settings.
    ''' </summary>
    Public Event UpdateSetting As EventHandler

    ''' <summary>
    ''' The text of the action combo.
    ''' </summary>
    Protected Overridable ReadOnly Property GetLocalizedName As String
        Get
            Return GetName
        End Get
    End Property

    ''' <summary>
    ''' The name a macro step refers to the rule by.
    ''' </summary>
    Public MustOverride ReadOnly Property GetName As String

    ''' <summary>
    ''' The settings control, or Nothing for a rule without settings.
    ''' </summary>
    Public Overridable ReadOnly Property Control As Control
        Get
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property GetControl As Control
        Get
            Return Control
        End Get
    End Property

    Public Function GetDescription() As String
        Return GetLocalizedName
    End Function

    Public MustOverride Function Transform(ByVal Str As String) As String

    ''' <summary>
    ''' The form used while Is_Muti_File_Action is True: the rule also gets the row's index and item.
    ''' </summary>
    Public Overridable Function Transform(ByVal entry As RenameEntry) As String
        Return Transform(entry.Text)
    End Function

    Public Overridable ReadOnly Property Is_Muti_File_Action As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Called before and after each run over the whole list.
    ''' </summary>
    Public Overridable Sub Prepare()
    End Sub

    Public Overridable Sub Finish()
    End Sub

    Protected Friend Overridable Sub LoadSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
    End Sub

    Protected Friend Overridable Sub SaveSettings(ByVal RegistryKeySetting As Microsoft.Win32.RegistryKey)
    End Sub

    Protected MustOverride Sub ApplySetting(ByVal StrPair As StringPair)

    ''' <summary>
    ''' Takes back the settings that SerializeSettings wrote; "" leaves them as they are.
    ''' </summary>
    Public Sub ApplySetting(ByVal Serialized As String)
        If Serialized.Length = 0 Then Return
        For Each part As String In Serialized.Split(";"c)
            Dim i As Integer = part.IndexOf("="c)
            ApplySetting(New StringPair(part.Substring(0, i), Uri.UnescapeDataString(part.Substring(i + 1))))
        Next
    End Sub

    Public MustOverride Function SerializeSettings() As String

    Protected Sub ApplyChanged()
        RaiseEvent UpdateSetting(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' ("Find", "a;b") and ("Replace", "c") give "Find=a%3Bb;Replace=c".
    ''' </summary>
    Public Shared Function Concat(ByVal Pairs As StringPair()) As String
        Return String.Join(";", Pairs.Select(Function(p) p.Name & "=" & Uri.EscapeDataString(p.Value)))
    End Function

    ''' <summary>
    ''' One control holding the given ones, top to bottom.
    ''' </summary>
    Public Shared Function CombineControls(ByVal Controls As Control()) As Control
        Dim panel As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False}
        panel.Controls.AddRange(Controls)
        Return panel
    End Function

    Public Class StringPair
        Public ReadOnly Name As String
        Public ReadOnly Value As String

        Public Sub New(ByVal Name As String, ByVal Value As String)
            Me.Name = Name
            Me.Value = Value
        End Sub
    End Class
End Class
