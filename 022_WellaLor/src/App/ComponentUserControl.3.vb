Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ComponentUserControl
    Inherits System.Windows.Forms.UserControl
    Implements IPolicy, c.IPanelHost

    Private Sub ApplyStartButtonChange()
        Try
            ' These deletes ignore every failure, such as a missing or locked file, so the change
            ' always continues.
            System.IO.File.Delete(Me.CacheFolderPath & "\Explorer.exe")
        Catch
        End Try
        Try
            System.IO.File.Delete(Me.CacheFolderPath & "\Explorer_RTbak.exe")
        Catch
        End Try
        Try
            System.IO.File.Delete(RegistryRedirector.WindowsFolderPath & "\Explorer_RTbak.exe")
        Catch
        End Try
        Try
            c.FileHelper.b(RegistryRedirector.WindowsFolderPath & "\Explorer.exe", "Explorer_RTbak.exe")
        Catch ex As Exception
            c.ControlBinder.a("Change StartButton", ex)
            MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Leaving here means Explorer.exe is never overwritten unless the backup step above
            ' succeeded.
            Exit Sub
        End Try
        IO.File.WriteAllBytes(RegistryRedirector.WindowsFolderPath & "\Explorer.exe", ExplorerImage)
        ' This runs only when RegistryRedirector.SystemDirectoryPath equals this machine's system
        ' directory. Otherwise the file is replaced with no further step.
        If RegistryRedirector.SystemDirectoryPath = System.Environment.SystemDirectory Then c.ExplorerRestarter.b()
    End Sub
    Private Sub RestoreStartButton()
        If System.IO.File.Exists(RegistryRedirector.WindowsFolderPath & "\Explorer_RTbak.exe") Then
            Try
                ' The step with Explorer.exe.tmp comes before the backup step that targets the
                ' name Explorer.exe.
                c.FileHelper.b(RegistryRedirector.WindowsFolderPath & "\Explorer.exe", "Explorer.exe.tmp")
                c.FileHelper.b(RegistryRedirector.WindowsFolderPath & "\Explorer_RTbak.exe", "Explorer.exe")
            Catch ex As Exception
                c.ControlBinder.a("Restore StartButton", ex)
                MessageBox.Show(ex.Message, "", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try
            If RegistryRedirector.SystemDirectoryPath = System.Environment.SystemDirectory Then
                c.ExplorerRestarter.b()
                Try
                    ' The .tmp file is removed only in this branch, after c.ExplorerRestarter.b. A
                    ' failure is ignored, so the file can be left behind.
                    System.IO.File.Delete(RegistryRedirector.WindowsFolderPath & "\Explorer.exe.tmp")
                Catch
                End Try
            End If
        Else
            ' With no Explorer_RTbak.exe there is nothing to restore, so only MessageTexts(4) is
            ' shown.
            Call MessageBox.Show(MessageTexts(4))
        End If
    End Sub
    ''' <summary>
    ''' Each toggle handler enables its input only while the matching checkbox is ticked.
    ''' </summary>
    Private Sub ToggleJControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.txtYearFrom.Enabled = Me.chk_LogonTubeOff.Checked
    End Sub

    Private Sub ToggleHControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Cbo_NoStartMsg.Enabled = Me.Chk_NoStartMsg.Checked
    End Sub

    Private Sub ToggleAControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.cbo_ClassID.Enabled = Me.chk_DefaultOpen.Checked
    End Sub

    Private Sub ToggleNControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.list_ForbidRun.Enabled = Me.chk_ForbidRun.Checked
    End Sub

    Private Sub ToggleBControl(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.listNetDisk.Enabled = Me.chk_MountNetDisk.Checked
    End Sub

#Region " INTERFACE "
    Private Sub IPolicy_WriteValue(ByVal value As Boolean) Implements IPolicy.WriteValue
    End Sub
    Private Sub PanelState_Apply(ByVal m_vFormParas As c.PanelState) Implements c.IPanelHost.b

    End Sub
    Private Sub PanelState_Load(ByVal m_vFormParas As c.PanelState) Implements c.IPanelHost.a

    End Sub
    Private Function PanelID() As String Implements c.IPanelHost.a
        Return "WellaLor.PanelOthers"
    End Function

#End Region
End Class
End Namespace
