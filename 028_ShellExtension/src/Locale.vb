Imports Microsoft.Win32

''' <summary>
''' The suite's language and its shared settings key.
''' </summary>
Friend NotInheritable Class Locale
    ''' <summary>
    ''' The language built into the programs; the suite ships no other.
    ''' </summary>
    Public Const BuiltInLanguage As String = "Việt Nam"

    Private Sub New()
    End Sub

    ''' <summary>
    ''' The language the texts are shown in.
    ''' </summary>
    Public Shared Function a() As String
        Return BuiltInLanguage
    End Function

    ''' <summary>
    ''' The suite's settings key; each tool keeps its own key under it (RunEx its commands).
    ''' </summary>
    Public Shared Function d() As RegistryKey
        Return Registry.CurrentUser.CreateSubKey(Global.c.f.ApplicationSettings.RootKeyPath)
    End Function
End Class
