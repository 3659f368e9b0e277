Imports System.IO

''' <summary>
''' The language packs of the shell extension's captions: one INI file per language in the suite's
''' Languages folder, named after the language, with a section per part of the extension
''' ("RTShellExt.ContextMenu", "RTShellExt.ColumnHandler") whose keys are the element names and
''' whose values their captions. The captions built into the extension are Vietnamese.
''' </summary>
Friend NotInheritable Class ShellExtensionHost
    Public Const BuiltInLanguage As String = "Việt Nam"

    Private Sub New()
    End Sub

    Public NotInheritable Class LanguageItem
        Public Property LanguageName As String
    End Class

    Public Shared ReadOnly Property LanguageFolder As String
        Get
            Return Path.Combine(AppDataPaths.DataFolder, "Languages")
        End Get
    End Property

    Public Shared Function GetLanguageList() As List(Of LanguageItem)
        Dim languages As New List(Of LanguageItem) From {New LanguageItem With {.LanguageName = BuiltInLanguage}}
        If Directory.Exists(LanguageFolder) Then
            For Each file As String In Directory.GetFiles(LanguageFolder, "*.ini")
                languages.Add(New LanguageItem With {.LanguageName = Path.GetFileNameWithoutExtension(file)})
            Next
        End If
        Return languages
    End Function

    Public Shared Function GetCurrentLanguage() As String
        Return BuiltInLanguage
    End Function

    ''' <summary>
    ''' The language's section; a pack without it has no captions for that part.
    ''' </summary>
    Public Shared Function LoadLanguage(ByVal language As String, ByVal section As String) As ConfigNode
        Dim node As ConfigNode = ConfigNode.IniParser.Default.LoadSection(Path.Combine(LanguageFolder, language & ".ini"), section)
        Return If(node, New ConfigNode With {.Name = section})
    End Function
End Class
