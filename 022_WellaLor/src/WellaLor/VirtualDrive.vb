' Maps a folder to a drive letter with the subst command, removes such mappings, and can store the
' mapping command as a Run registry value so it repeats at logon. On load, the first list gets
' only letters no current drive uses, the second gets all letters, and the Run value names are
' cached in startup. After each registry change the cache is re-read, then detectstartup enables
' the second checkbox only if a value exists for the selected letter.
Imports Microsoft.Win32

Namespace WellaLor
Public Class VirtualDrive

    Private startup() As String
    Private Sub VirtualDrive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        CbB1.Items.Clear()
        CbB2.Items.Clear()

        Dim drivers() As IO.DriveInfo = IO.DriveInfo.GetDrives
        Dim A As Boolean
        For I As Integer = Asc("A") To Asc("Z")
            A = False
            For n As Integer = 0 To drivers.Length - 1
                ' Name starts with the root letter, so a drive "C:\" yields 'C' and C stays out of
                ' the first list.
                If drivers(n).Name(0) = Chr(I) Then
                    A = True
                    Exit For
                End If
            Next n
            If A = False Then
                CbB1.Items.Add(Chr(I))
            End If
        Next I
        ' All letters are listed because removal targets letters that are already in use.
        For I As Integer = Asc("A") To Asc("Z")
            CbB2.Items.Add(Chr(I))
        Next I
        Using K As RegistryKey = MD.openkey(MD.currentversion & "\Run")
            startup = K.GetValueNames
        End Using
    End Sub

    Private Sub Butbrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butbrowse.Click

        If FBD.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            TB.Text = FBD.SelectedPath
        End If
    End Sub

    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        ' Quotes keep a path with spaces as one argument, e.g. letter X gives subst X: "folder".
        Interaction.Shell("subst " & CbB1.Text & ": " & """" & TB.Text & """", AppWinStyle.Hide)
        If CB1.Checked Then
            ' The value name is the prefix plus the letter, so each letter has at most one entry.
            Registry.SetValue(MD.currentversion & "\Run", "WellaLor-VirtualDrive" & CbB1.Text, "subst " & CbB1.Text & ": " & """" & TB.Text & """")
            Using K As RegistryKey = MD.openkey(MD.currentversion & "\Run")
                startup = K.GetValueNames
            End Using
            detectstartup()

        End If

    End Sub

    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        Interaction.Shell("subst " & CbB2.Text & ": /d", AppWinStyle.Hide)
        ' CB2 is enabled only when the value exists, so DeleteValue is not called for a missing
        ' name.
        If CB2.Enabled And CB2.Checked Then

            Using K As RegistryKey = MD.openkey(MD.currentversion & "\Run")
                K.DeleteValue("WellaLor-VirtualDrive" & CbB2.Text)
                startup = K.GetValueNames
            End Using
            detectstartup()
        End If
    End Sub

    Private Sub CbB2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CbB2.SelectedIndexChanged
        detectstartup()
    End Sub
    Public Sub detectstartup()
        Dim V As Boolean

        For Each ITM As String In startup

            If ITM = "WellaLor-VirtualDrive" & CbB2.Text Then
                V = True
                Exit For
            End If

        Next ITM
        If V Then
            CB2.Enabled = True
        Else
            CB2.Enabled = False
        End If
    End Sub
End Class
End Namespace
