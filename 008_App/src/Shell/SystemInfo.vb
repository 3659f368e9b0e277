Namespace Shell
    ''' <summary>
    ''' What the system says about itself.
    ''' </summary>
    Public NotInheritable Class SystemInfo
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The Windows version as the system's registry records it (CurrentVersion under
        ''' HKLM\SOFTWARE\Microsoft\Windows NT\CurrentVersion: 5.0 2000, 5.1 XP, 5.2 2003, 6.0 Vista,
        ''' 6.1 and later Windows7); 0 where the value is missing.
        ''' </summary>
        Public Shared ReadOnly Property CurrentWindowsVersion As WindowsVersion
            Get
                Dim text As String = TryCast(Microsoft.Win32.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CurrentVersion", Nothing), String)
                Dim number As Version = Nothing
                If text Is Nothing OrElse Not Version.TryParse(text, number) Then Return 0
                If number < New Version(5, 0) Then Return 0
                If number >= New Version(6, 1) Then Return WindowsVersion.Windows7
                If number.Major = 6 Then Return WindowsVersion.WindowsVista
                Return CType(Math.Min(number.Minor, 2) + 1, WindowsVersion)
            End Get
        End Property
    End Class
End Namespace
