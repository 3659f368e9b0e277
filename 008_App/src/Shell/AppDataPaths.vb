Imports Microsoft.Win32

Namespace Shell
    ''' <summary>
    ''' The running program's settings key and the suite's data folder.
    ''' </summary>
    Public NotInheritable Class AppDataPaths
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The host's key of this program; before a host exists, the suite's own key.
        ''' </summary>
        Public Shared Function GetSettingsKey() As RegistryKey
            If Global.c.f.ApplicationHost.Current IsNot Nothing Then Return Global.c.f.ApplicationHost.Current.Settings.Key
            Return Registry.CurrentUser.CreateSubKey(Global.c.f.ApplicationSettings.RootKeyPath)
        End Function

        Public Shared ReadOnly Property DataFolder As String
            Get
                Return Global.c.f.ApplicationSettings.DataFolder
            End Get
        End Property
    End Class
End Namespace
