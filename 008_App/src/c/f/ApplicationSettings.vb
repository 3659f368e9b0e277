Imports Microsoft.Win32
Imports MineLor.WellaLor

Namespace c.f
    ''' <summary>
    ''' Where a program of the suite keeps its settings: its own registry key and the suite's data
    ''' folder.
    ''' </summary>
    Public Class ApplicationSettings
        Public Const RootKeyPath As String = "Software\SampleVendor\WellaLor"

        Private ReadOnly _name As ApplicationName
        Private _key As RegistryKey

        Public Sub New(ByVal name As ApplicationName)
            _name = name
        End Sub

        ''' <summary>
        ''' HKCU\Software\SampleVendor\WellaLor\(ApplicationName), writable, created on first use.
        ''' </summary>
        Public ReadOnly Property Key As RegistryKey
            Get
                If _key Is Nothing Then _key = Registry.CurrentUser.CreateSubKey(RootKeyPath & "\" & _name.ToString())
                Return _key
            End Get
        End Property

        ''' <summary>
        ''' The switch the program is started with at logon.
        ''' </summary>
        Public Const LogOnSwitch As String = "/LogOn"
        Private Const RunKeyPath As String = "Software\Microsoft\Windows\CurrentVersion\Run"

        ''' <summary>
        ''' Whether the program starts at logon: the Run value "WellaLor - (ApplicationName)" holds
        ''' the program's path and the logon switch.
        ''' </summary>
        Public Property LoadAtLogOn As Boolean
            Get
                Using run As RegistryKey = Registry.CurrentUser.OpenSubKey(RunKeyPath)
                    Return run IsNot Nothing AndAlso run.GetValue("WellaLor - " & _name.ToString()) IsNot Nothing
                End Using
            End Get
            Set(ByVal value As Boolean)
                Using run As RegistryKey = Registry.CurrentUser.CreateSubKey(RunKeyPath)
                    If value Then
                        run.SetValue("WellaLor - " & _name.ToString(), """" & Application.ExecutablePath & """ " & LogOnSwitch)
                    Else
                        run.DeleteValue("WellaLor - " & _name.ToString(), False)
                    End If
                End Using
            End Set
        End Property

        ''' <summary>
        ''' The program's own password (its "Protect" option): kept under its key as a SHA-256 hash.
        ''' </summary>
        Public WriteOnly Property Password As String
            Set(ByVal value As String)
                Key.SetValue("Password", Hash(value))
            End Set
        End Property

        ''' <summary>
        ''' Asks for the password; True when the one typed is the program's (none set: an empty one).
        ''' </summary>
        Public Function VerifyPassword() As Boolean
            Using dialog As New PasswordForm()
                Return dialog.ShowDialog() = DialogResult.OK AndAlso Hash(dialog.PasswordBox.Text) = CStr(Key.GetValue("Password", Hash("")))
            End Using
        End Function

        Private Shared Function Hash(ByVal value As String) As String
            Using sha As New Security.Cryptography.SHA256Managed()
                Return BitConverter.ToString(sha.ComputeHash(System.Text.Encoding.UTF8.GetBytes(value)))
            End Using
        End Function

        ''' <summary>
        ''' The suite's folder under the user's application data; not created here.
        ''' </summary>
        Public Shared ReadOnly Property DataFolder As String
            Get
                Return IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "WellaLor")
            End Get
        End Property
    End Class
End Namespace
