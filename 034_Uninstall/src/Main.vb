' Removes an installed application through a form: Load shows the install folder, and the Yes
' button starts a worker thread that runs StartUninstall's stages in a fixed order. The caller
' sets Key, AllUser and TryDelAll before the form loads. When TryDelAll is set, the caller also
' sets Path, because Load does not read it. Detect fills three lists from the registry key, and
' NGEN and DelFiles then consume them. Log lines and progress steps are sent back to the window's
' thread, and the two check boxes add the settings and leftover-folder stages.
Imports System.Runtime.InteropServices
Friend Class Main

    ''' <summary>
    ''' Installed entry's registry key. Load and Detect read it, so it must be set unless TryDelAll
    ''' is True.
    ''' </summary>
    Friend Key As Microsoft.Win32.RegistryKey
    ''' <summary>
    ''' Selects LocalMachine (True) or CurrentUser as the hive whose uninstall entry is removed.
    ''' </summary>
    Friend AllUser As Boolean
    ''' <summary>
    ''' When True, the key is never read: no lists are loaded, file deletion and entry removal are
    ''' skipped, and NGEN scans the whole native-image cache instead.
    ''' </summary>
    Friend TryDelAll As Boolean
    Friend Const xd As String = vbCrLf


    ''' <summary>
    ''' Set by DelFiles when a retried delete still fails or the shell cannot be stopped;
    ''' StartUninstall uses it to pick its final message.
    ''' </summary>
    Private CantDelete As Boolean

    Friend Path As String
    Private CurDir As String = My.Application.Info.DirectoryPath
    ''' <summary>
    ''' Runtime folder where UnRegister and NGEN look for RegAsm.exe and Ngen.exe.
    ''' </summary>
    Private NETPath As String = RuntimeEnvironment.GetRuntimeDirectory
    ''' <summary>
    ''' Detect fills these three lists; they stay empty when TryDelAll is set.
    ''' </summary>
    Private Lfile As New List(Of String)
    Private Ldir As New List(Of String)
    Private Lngen As New List(Of String)

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Icon.ExtractAssociatedIcon(System.Windows.Forms.Application.ExecutablePath)

        If Not TryDelAll Then
            ' A missing value gives an empty path.
            Path = Key.GetValue("InstallLocation", "")
        End If

        TBpath.Text = Path

    End Sub

    Private Sub Butyes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butyes.Click
        ' Disabled so a second click cannot start another worker thread.
        Butyes.Enabled = False

        ' Maximum is one per progress step the worker takes; for example, with TryDelAll False and
        ' both boxes checked it is 1+1+1+1 = 4, matching the four PerformStep calls.
        Dim count As Integer = 1
        If Not TryDelAll Then count += 1
        If CB1.Checked Then count += 1
        If CB2.Checked Then count += 1

        PB.Maximum = count

        ' Runs off the window thread, because the external tools are started with waits and the
        ' delays would otherwise freeze the form.
        Dim T As New System.Threading.Thread(AddressOf StartUninstall)
        T.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread; what it shows goes through the window's thread.
    ''' </summary>
    Private Sub StartUninstall()
        Invoke(New MethodInvoker(Sub() Me.Text = "Uninstalling , please wait ..."))

        ' Must run before NGEN and DelFiles, which read the lists it fills.
        If Not TryDelAll Then Detect()

        AddText("UnInstall / UnRegister Assemblies")
        UnRegister()

        NGEN()

        Invoke(New MethodInvoker(AddressOf PB.PerformStep))

        If Not TryDelAll Then
            AddText("Delete Files")
            DelFiles()
            Invoke(New MethodInvoker(AddressOf PB.PerformStep))
        End If

        ' Removed only after the files. A missing key or lack of rights throws, and that is
        ' ignored.
        If Not TryDelAll Then
            Try
                If AllUser Then
                    Microsoft.Win32.Registry.LocalMachine.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\WellaLor")
                Else
                    Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\Microsoft\Windows\CurrentVersion\Uninstall\WellaLor")
                End If
            Catch : End Try
        End If

        If CB2.Checked Then
            AddText("Delete Settings")
            DelSetting()
        End If

        Invoke(New MethodInvoker(AddressOf PB.PerformStep))

        If CB1.Checked Then
            AddText("Delete all files in " & Path)
            DelDir()
        End If

        Invoke(New MethodInvoker(AddressOf PB.PerformStep))

        Invoke(New MethodInvoker(Sub() Me.Text = "Complete Uninstall"))

        ' CantDelete is checked first, so the folder is only scanned when a delete actually
        ' failed.
        If CantDelete AndAlso IO.Directory.GetFiles(Path, "*", IO.SearchOption.AllDirectories).Length > 0 Then
            MessageBox.Show("Some files can't not be deleted , you need to delete manually after logoff", "Complete Uninstall", _
                            MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("Complete Uninstall", "WellaLor Uninstall", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' Opens whatever remains of the install folder so the user can see what is left.
        If IO.Directory.Exists(Path) Then
            Process.Start(Path)
        End If

        Invoke(New MethodInvoker(AddressOf Close))
    End Sub

    ' Load full path of files from 'UninstallData' Registry key .
    Private Sub Detect()
        ' Read as a multi-string value; each entry has the form kind=path.
        Dim val() As String = Key.GetValue("UninstallData")
        If val Is Nothing OrElse val.Length = 0 Then Return

        For Each item As String In val
            ' Split at the first '=' so the path may itself contain one; "dir=C:\App\Sub" gives
            ' kind "dir" and text "C:\App\Sub". Entries without '=' or with an unknown kind are
            ' ignored.
            Dim equalIndex As Integer = item.IndexOf("=")
            If equalIndex < 0 Then Continue For
            Dim text As String = item.Substring(equalIndex + 1)
            Select Case item.Substring(0, equalIndex).ToLower
                Case "file"
                    Lfile.Add(text)
                Case "dir"
                    Ldir.Add(text)
                Case "ngen"
                    Lngen.Add(text)
            End Select
        Next
        ' Reversed so folders recorded parent-first are deleted child-first, since DelFiles
        ' deletes without recursion and a non-empty folder fails.
        Ldir.Reverse()

    End Sub

    ' Unregister ShellExtension.exe
    Private Sub UnRegister()
        Dim shellExtPath As String = Path & "\ShellExtension.exe"

        If IO.File.Exists(shellExtPath) Then

            Try
                Dim Regasm = NETPath & "\RegAsm.exe"
                ' Shell with Wait True blocks this thread until RegAsm exits, and /u unregisters.
                ' Paths are quoted for spaces.
                Shell("""" & Regasm & """ /u """ & shellExtPath & """", AppWinStyle.Hide, True)
            Catch ex As Exception
                AppendException(ex)
            End Try
        End If
    End Sub

    ' Remove native images of the installed assemblies.
    Private Sub NGEN()
        Dim ngenPath As String = NETPath & "\Ngen.exe"

        If IO.File.Exists(ngenPath) Then
            For Each item In Lngen
                ' Each uninstall waits for Ngen to finish before the next starts.
                Shell("""" & ngenPath & """ uninstall """ & item & """", AppWinStyle.Hide, True)
            Next
        End If

        ' Without a System folder (not Windows) there are no native images to remove.
        Dim systemFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
        If systemFolder.Length = 0 Then Return
        ' The System folder's parent is the Windows folder; for example, C:\Windows\System32 gives
        ' C:\Windows, under which the native-image cache lies.
        Dim dir As String = System.IO.Path.GetDirectoryName(systemFolder) _
                            & "\assembly\NativeImages_v2.0.50727_32"

        For Each item In Lngen
            Dim x1 As Integer = item.LastIndexOf("\")
            Dim x2 As Integer = item.LastIndexOf(".")
            ' Takes the file name without its extension. For example, "C:\App\WellaLor.exe" gives
            ' last '\' at index 6 and last '.' at index 13, so the name is "WellaLor".
            Dim assName As String = item.Substring(x1 + 1, x2 - x1 - 1)

            Dim dir1 As String = dir & "\" & assName
            If Not IO.Directory.Exists(dir1) Then Continue For

            ' Each assembly folder holds one subfolder per image. Only files whose version info
            ' names the expected company are removed, and locked ones are left.
            For Each sdir In IO.Directory.GetDirectories(dir1)
                For Each file In IO.Directory.GetFiles(sdir)
                    Dim item2 As FileVersionInfo = FileVersionInfo.GetVersionInfo(file)
                    If item2.CompanyName = "SoltaTor" Then
                        Try
                            IO.File.Delete(file)
                        Catch
                        End Try
                    End If
                Next
            Next
        Next

        ' With TryDelAll there are no lists, so every assembly folder is searched two levels deep,
        ' matching on both company and product.
        If TryDelAll AndAlso IO.Directory.Exists(dir) Then
            For Each sdir In IO.Directory.GetDirectories(dir)
                For Each ssdir In IO.Directory.GetDirectories(sdir)
                    For Each file In IO.Directory.GetFiles(ssdir)
                        Dim item As FileVersionInfo = FileVersionInfo.GetVersionInfo(file)
                        If item.CompanyName = "SoltaTor" AndAlso item.ProductName = "WellaLor" Then
                            Try
                                IO.File.Delete(file)
                            Catch
                            End Try
                        End If
                    Next
                Next
            Next
        End If

    End Sub

    Private Sub DelFiles()

        ' Items that failed once, kept for a retry after the shell is stopped.
        Dim delLfile As New List(Of String)
        Dim delLdir As New List(Of String)
        Dim removeExp As Boolean

        removeExp = False

        ' Remove Misc Tools Shortcut
        Dim miscPath As String = Environment.GetFolderPath(Environment.SpecialFolder.Programs) & "\WellaLor\MiscTools"
        If IO.Directory.Exists(miscPath) Then
            Try
                IO.Directory.Delete(miscPath, True)
            Catch
            End Try
        End If

        ' Delete All Of Files
        For Each item As String In Lfile
            ' A locked file is not fatal; it goes to the retry list.
            If IO.File.Exists(item) Then
                Try
                    IO.File.Delete(item)
                Catch
                    delLfile.Add(item)
                    removeExp = True
                End Try
            End If

        Next

        For Each item As String In Ldir
            If IO.Directory.Exists(item) Then
                Try
                    ' Non-recursive, so a folder that still has content fails and joins the retry
                    ' list.
                    IO.Directory.Delete(item)
                Catch
                    delLdir.Add(item)
                    removeExp = True
                End Try
            End If
        Next

        ' Remove ShellExtension.exe.
        If removeExp AndAlso delLfile.Contains(Path & "\ShellExtension.exe") AndAlso MessageBox.Show("ShellExtension.exe file is being used by other program , it can't be deleted now . If you want to try to restart Explorer and delete it , click 'Yes' , else you need to delete manually after logoff", _
            "WellaLor Uninstall", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Try

                ' Ending the shell processes releases the extension loaded into them. If that
                ' throws, CantDelete is set and the retry is skipped.
                For Each p In Process.GetProcessesByName("explorer")
                    p.Kill()
                Next

            Catch ex As Exception
                CantDelete = True
                MessageBox.Show(ex.Message, "Error in killing Explorer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return
            End Try

            ' Gives the ended processes four seconds to release their file handles before the
            ' retry.
            Threading.Thread.Sleep(4000)

            For Each item In delLfile
                Try
                    IO.File.Delete(item)
                Catch
                    CantDelete = True
                End Try
            Next

            For Each item In delLdir
                Try
                    IO.Directory.Delete(item)
                Catch
                    CantDelete = True
                End Try
            Next

            Threading.Thread.Sleep(1000)

            ' The shell is started again only if it did not restart by itself during the wait.
            If Process.GetProcessesByName("explorer").Length = 0 Then
                Process.Start("explorer.exe")
            End If

        End If

    End Sub

    ' Delete all user's setting.
    Private Sub DelSetting()

        Try
            ' Throws if the key is absent, which is ignored.
            Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("SOFTWARE\SampleVendor\WellaLor")
        Catch
        End Try

        'Delete both paths
        Try
            ' Each folder has its own Try, so a failure on the first does not skip the second.
            IO.Directory.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\SoltaTor", True)
        Catch
        End Try

        Try
            IO.Directory.Delete(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData) & "\WellaLor", True)
        Catch
        End Try

    End Sub

    ' Delete all files in folder
    Private Sub DelDir()

        ' Files are removed before directories because directories are deleted without recursion;
        ' the list is reversed so subfolders go before their parents. Any failure is skipped.
        For Each item As String In IO.Directory.GetFiles(Path, "*", IO.SearchOption.AllDirectories)
            Try
                IO.File.Delete(item)
            Catch
            End Try
        Next

        For Each item As String In IO.Directory.GetDirectories(Path, "*", IO.SearchOption.AllDirectories).Reverse()
            Try
                IO.Directory.Delete(item)
            Catch
            End Try
        Next

    End Sub


    Private Sub Butopen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butopen.Click
        Try
            ' Errors are ignored, for example an empty box or a folder that no longer exists.
            System.Diagnostics.Process.Start(TBpath.Text)
        Catch
        End Try
    End Sub

#Region " Help Function "

    ''' <summary>
    ''' Returns the stored value only when its runtime type name equals the default's; for example,
    ''' a stored String with an Integer default gives the default. A missing key or value also gives
    ''' the default.
    ''' </summary>
    Private Function getvalue(ByVal key As String, ByVal name As String, ByVal defaultvalue As Object) As Object
        Dim s As Object = Microsoft.Win32.Registry.GetValue(key, name, defaultvalue)
        If s IsNot Nothing Then
            If s.GetType.Name = defaultvalue.GetType.Name Then Return s
            Return defaultvalue
        Else
            Return defaultvalue
        End If
    End Function

    Private Sub AddText(ByVal s As String, Optional ByVal PadLeft As Boolean = False)
        ' Called from the worker, it re-runs itself on the window thread, and Invoke blocks until
        ' the text is appended. PadLeft indents by five spaces.
        If InvokeRequired Then Invoke(New MethodInvoker(Sub() AddText(s, PadLeft))) : Return
        If Not PadLeft Then
            TB.AppendText(s & xd)
        Else
            TB.AppendText(Space(5) & s & xd)
        End If

        TB.ScrollToCaret()
    End Sub

    Private Sub AppendException(ByVal e As Exception)
        ' Messages are indented five spaces, like padded AddText lines, so they read as part of
        ' the preceding stage.
        If InvokeRequired Then Invoke(New MethodInvoker(Sub() AppendException(e))) : Return
        TB.AppendText(Space(5) & e.Message & xd)
        Me.TB.ScrollToCaret()
    End Sub

#End Region

End Class
