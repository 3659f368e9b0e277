Imports Microsoft.Win32
Imports MineLor.WellaLor

''' <summary>
''' The start center's settings, kept under the settings key of the program that shows its
''' options, and the suite's utilities that it can run after its start.
''' </summary>
Friend NotInheritable Class AppSettings
    Public Shared ReadOnly Instance As New AppSettings
    Public ReadOnly Properties As New SettingValues

    Private Sub New()
    End Sub

    ''' <summary>
    ''' One item for each program of the suite but the start center itself.
    ''' </summary>
    Public Shared ReadOnly Property ProgramItems As StartupEntry()
        Get
            Return (From name As ApplicationName In [Enum].GetValues(GetType(ApplicationName)) Where name <> ApplicationName.StartCenter Select New StartupEntry(name)).ToArray()
        End Get
    End Property

    ''' <summary>
    ''' The suite installs all its programs together.
    ''' </summary>
    Public Shared ReadOnly Property InstalledApplications As ApplicationName()
        Get
            Return DirectCast([Enum].GetValues(GetType(ApplicationName)), ApplicationName())
        End Get
    End Property

    Friend NotInheritable Class SettingValues
        ''' <summary>
        ''' Started at logon: the program's Run value.
        ''' </summary>
        Public Property RunAtLogon As Boolean
            Get
                Return ApplicationHost.Current.Settings.LoadAtLogOn
            End Get
            Set(ByVal value As Boolean)
                ApplicationHost.Current.Settings.LoadAtLogOn = value
            End Set
        End Property

        ''' <summary>
        ''' Started with no window shown.
        ''' </summary>
        Public Property StartupHidden As Boolean
            Get
                Return RegistryHelper.GetValue(KeyStartup, "StartupHidden", False)
            End Get
            Set(ByVal value As Boolean)
                KeyStartup.SetValue("StartupHidden", value)
            End Set
        End Property

        Public ReadOnly Property KeyStartup As RegistryKey
            Get
                Return ApplicationHost.Current.Settings.Key
            End Get
        End Property
    End Class
End Class

''' <summary>
''' A utility the start center can run after its start; the suite ships no pictures of them.
''' </summary>
Friend NotInheritable Class StartupEntry
    Public Sub New(ByVal name As ApplicationName)
        ApplicationName = name
        Me.Name = MineLor.CommonTextProvider.GetText(name)
    End Sub

    Public ReadOnly Property Name As String
    Public ReadOnly Property ApplicationName As ApplicationName
    Public ReadOnly Property ApplicationImage As Image
End Class
