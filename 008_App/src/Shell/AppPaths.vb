Namespace Shell
    ''' <summary>
    ''' Where the program runs from, its process and the Windows generation it runs on.
    ''' </summary>
    Public NotInheritable Class AppPaths
        Private Sub New()
        End Sub

        ''' <summary>
        ''' The folder of the program's executable, without a trailing separator.
        ''' </summary>
        Public Shared ReadOnly Property ApplicationFolder As String
            Get
                Return Application.StartupPath
            End Get
        End Property

        ''' <summary>
        ''' The folder the suite is installed in (the folder of this library), also when its code
        ''' runs inside another program, such as Explorer with the shell extension.
        ''' </summary>
        Public Shared ReadOnly Property InstallDirectory As String
            Get
                Return IO.Path.GetDirectoryName(GetType(AppPaths).Assembly.Location)
            End Get
        End Property

        ''' <summary>
        ''' The data the suite ships, such as the overlays' icons: DATA in the install folder.
        ''' </summary>
        Public Shared ReadOnly Property DataDirectory As String
            Get
                Return InstallDirectory & "\DATA"
            End Get
        End Property

        ''' <summary>
        ''' The application ID that the suite's programs and their shortcuts share.
        ''' </summary>
        Public Const AppUserModelId As String = "SampleVendor.WellaLor"

        Public Shared ReadOnly Property CurrentProcessId As Integer
            Get
                Return Process.GetCurrentProcess().Id
            End Get
        End Property

        ''' <summary>
        ''' The Windows generation on the LogLevel scale: Debug 2000, Info XP, Warn Server 2003,
        ''' Error Vista and later; Trace for anything older and for systems other than Windows NT.
        ''' </summary>
        Public Shared ReadOnly Property Version As LogLevel
            Get
                If Environment.OSVersion.Platform <> PlatformID.Win32NT Then Return LogLevel.Trace
                Dim v As Version = Environment.OSVersion.Version
                If v.Major >= 6 Then Return LogLevel.Error
                If v.Major < 5 Then Return LogLevel.Trace
                Select Case v.Minor
                    Case 0 : Return LogLevel.Debug
                    Case 1 : Return LogLevel.Info
                    Case Else : Return LogLevel.Warn
                End Select
            End Get
        End Property
    End Class
End Namespace
