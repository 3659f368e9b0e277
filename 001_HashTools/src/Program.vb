''' <summary>
''' Hands the command line and the HashForm type to an ApplicationHost, and handles a /NoUI run in
''' the startup handler. OnStartup reads the /HA and /L switches and uses stored registry settings
''' for any that are missing. It then hashes the file named after the switches, puts the result on
''' the clipboard and cancels the startup event.
''' </summary>
Friend NotInheritable Class Program
    ''' <summary>
    ''' Thông tin phần mềm
    ''' </summary>
    Private Shared app As c.f.ApplicationHost

    Private Sub New()
    End Sub

    Public Shared ReadOnly Property GetApplication() As c.f.ApplicationHost
        Get
            Return app
        End Get
    End Property

    <STAThread()> _
    Public Shared Sub Main(ByVal args As String())
        app = New c.f.ApplicationHost(args, GetType(HashForm), MineLor.WellaLor.ApplicationName.Checksum)
        app.AddStartupHandler(New c.IApplicationHost.StartupHandler(AddressOf OnStartup))
        app.Run()
    End Sub

    Private Shared Sub OnStartup(ByVal sender As Object, ByVal e As c.StartupEventArgs)
        ' index counts recognised switches, which must come before the file: "/NoUI /HA=SHA1 /L
        ' a.txt" gives index 3 and the file a.txt.
        Dim index As Integer
        If e.CommandLine.Length > 0 Then
            Dim args As CommandLineArgs = New CommandLineArgs(e.CommandLine)
            If args.HasName(SettingNames.NoUiArgument) Then
                index += 1
                Dim algorithm As MineLor.HashAlgorithm
                If args.HasName(SettingNames.HashArgument) Then
                    index += 1
                    Try
                        ' An unknown algorithm name falls back to the stored setting, or to CRC32
                        ' if none is stored.
                        algorithm = [Enum].Parse(GetType(MineLor.HashAlgorithm), args.GetValue(SettingNames.HashArgument), True)
                    Catch
                        algorithm = RegistryHelper.GetValue(Of MineLor.HashAlgorithm)(app.Settings.Key, SettingNames.HashAlgorithmKey, MineLor.HashAlgorithm.CRC32)
                    End Try
                Else
                    algorithm = RegistryHelper.GetValue(Of MineLor.HashAlgorithm)(app.Settings.Key, SettingNames.HashAlgorithmKey, MineLor.HashAlgorithm.CRC32)
                End If
                Dim lower As Boolean
                If args.HasName(SettingNames.LowerArgument) Then
                    index += 1
                    lower = True
                Else
                    lower = RegistryHelper.GetValue(Of Boolean)(app.Settings.Key, SettingNames.LowerCaseKey, False)
                End If
                Dim fileName As String = Nothing
                ' GetNameAt gives the whole argument when it has no "="; with no file argument
                ' fileName stays Nothing and File.Exists returns False.
                If e.CommandLine.Length > index Then fileName = args.GetNameAt(index)
                If IO.File.Exists(fileName) Then
                    ' Hashing and clipboard errors are swallowed, so a failed /NoUI run ends with
                    ' nothing copied and no message.
                    Try
                        If lower Then
                            Clipboard.SetText(c.FileHash.Compute(fileName, algorithm).ToLower)
                        Else
                            Clipboard.SetText(c.FileHash.Compute(fileName, algorithm))
                        End If
                    Catch
                    End Try
                End If
                ' Cancel is set after every /NoUI run, even when no file was found.
                CType(e, System.ComponentModel.CancelEventArgs).Cancel = True
            End If
        End If
    End Sub
End Class
