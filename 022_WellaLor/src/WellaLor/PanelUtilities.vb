' Builds a utilities panel with three tab buttons, fills two sub-panels with large launcher
' buttons, and decorates a list view of Windows tools with their file icons. Double-clicking a
' list item runs the matching command. The panel also writes a hidden manifest file beside a
' chosen file and exports the registry through regedit. The list view items, s and cmd all share
' one index order. loadlanguage reads replacement captions from a language stream.
Imports System.IO
Namespace WellaLor
Public Class PanelUtilities
    ''' <summary>
    ''' Holds the bare file names used to find and key each icon. The entries match cmd except index
    ''' 7, which cmd extends with "/i".
    ''' </summary>
    Dim s() As String = New String() {"charmap.exe", "dxdiag.exe", "msconfig.exe", "regedit.exe", "mstsc.exe", "syskey.exe", "sfc.exe", "shutdown.exe", "compmgmt.msc", "gpedit.msc", "services.msc"}
    Dim cmd() As String = New String() {"charmap.exe", "dxdiag.exe", "msconfig.exe", "regedit.exe", "mstsc.exe", "syskey.exe", "sfc.exe", "shutdown.exe /i", "compmgmt.msc", "gpedit.msc", "services.msc"}
    Dim butstartup As New ButtonLarge
    Dim butservice As New ButtonLarge
    Dim butuninstall As New ButtonLarge
    Dim butstyler As New ButtonLarge
    Dim butcleanup As New ButtonLarge
    Dim butstartbutton As New ButtonLarge
    Dim butrenewregistry As New ButtonLarge
    Dim butbackupregistry As New ButtonLarge
    Dim butregistrycleaner As New ButtonLarge

    Dim butsecuredelete As New ButtonLarge
    Dim butrenamefile As New ButtonLarge
    Dim butchangewallpaper As New ButtonLarge
    Dim butfilesplitter As New ButtonLarge
    Dim butfileencrypt As New ButtonLarge
    Dim butclearram As New ButtonLarge
    Dim but1 As New Button
    Dim but2 As New Button
    Dim but3 As New Button
    ''' <summary>
    ''' Each tab button gets its caption, position and a panel (P1 to P3) through PN. The tab
    ''' buttons sit 130 pixels apart.
    ''' </summary>
    Private Sub PanelUtilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        but1.text = "Miscellaneous"
        but1.PN = P1
        but1.Location = New Point(20, 10)
        but2.text = "Registry"
        but2.Location = New Point(150, 10)
        but2.PN = P2
        but3.text = "Others"
        but3.Location = New Point(280, 10)
        but3.PN = P3
        Me.Controls.Add(but1)
        Me.Controls.Add(but2)
        Me.Controls.Add(but3)
        ' labair, appair and the a array are parallel, so position i in each must describe the
        ' same tool. In a, butcleanup sits at index 7, unlike the field declaration order.
        Dim labair() As String = New String() {"Startup Manager", "Service Manager", "Uninstall Programs", "Customize Icons & Folders", "Renew the Registry hives", _
        "Registry Backup", "Registry Cleaner", "Clean Disk", "Change 'Start' button", "Secure delete", "Rename multiple files", "Change wallpaper automatically", "Split & Join Files", "File and folder encryptor", "Clear Memory"}
        Dim appair() As Object = New Object() {"StartUpManager.exe", "ServiceManager.exe", "UninstallManager.exe", "Styler.exe", "RenewRegistry.exe", _
        "RegistryBackup.exe", "RegistryCleaner.exe", "DiskCleaner.exe", "StartButton.exe", "SecureDelete.exe", "RenameFiles.exe", "Wallpaper.exe", "FileSplitter.exe", "fileencrypt.exe", "MemoryCleaner.exe"}
        
        Dim a() As ButtonLarge = New ButtonLarge() {butstartup, butservice, butuninstall, butstyler, butrenewregistry, butbackupregistry,
                                                    butregistrycleaner, butcleanup, butstartbutton, butsecuredelete, butrenamefile, butchangewallpaper, butfilesplitter, butfileencrypt, butclearram}

        ' Indexes 0 to 6 go to P2, 60 pixels apart. For example, i = 3 gives y = 190.
        For i As Integer = 0 To 6
            a(i).label = labair(i)
            a(i).file = appair(i)
            a(i).Location = New Point(10, i * 60 + 10)
            P2.Controls.Add(a(i))
        Next
        ' The rest go to P3, starting again at the top 55 pixels apart. For example, i = 9 gives y
        ' = (9 - 7) * 55 + 10 = 120.
        For i As Integer = 7 To appair.Length - 1
            a(i).label = labair(i)
            a(i).file = appair(i)
            a(i).Location = New Point(10, (i - 7) * 55 + 10)
            P3.Controls.Add(a(i))

        Next
        ' Index 3 (regedit.exe) is looked up in MD.windir and every other tool in MD.sysdir. A
        ' missing file keeps its item without an image. The empty Catch swallows any failure for
        ' that item.
        For i As Integer = 0 To s.Length - 1
            Try
                If i = 3 Then
                    If Not File.Exists(MD.windir & "\" & s(i)) Then Continue For
                    IL.Images.Add(s(i), Icon.ExtractAssociatedIcon(MD.windir & "\" & s(i)))
                    LVwinutlt.Items(i).ImageKey = s(i)
                Else
                    If Not File.Exists(MD.sysdir & "\" & s(i)) Then Continue For
                    IL.Images.Add(s(i), Icon.ExtractAssociatedIcon(MD.sysdir & "\" & s(i)))
                    LVwinutlt.Items(i).ImageKey = s(i)
                End If
            Catch
            End Try
        Next
    End Sub
    Private Sub LVwinutlt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVwinutlt.DoubleClick
        Dim i As Integer = LVwinutlt.SelectedItems.Item(0).Index
        ' Indexes 0 to 7 are run as command lines through Shell, which lets "shutdown.exe /i"
        ' carry its argument. The .msc consoles at 8 to 10 are opened through Process.Start
        ' instead.
        Select Case i
            Case 0 To 7
                Try
                    Interaction.Shell(cmd(i), AppWinStyle.NormalFocus)
                Catch
                End Try
            Case 8 To 10
                Try
                    Process.Start(cmd(i))
                Catch
                End Try
        End Select
    End Sub
    Private Sub Butvssl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butvssl.Click
        OFD.ShowDialog()
        TBvs.Text = OFD.FileName
    End Sub
    Private Sub Butvs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butvs.Click
        ' The manifest is written only for a non-empty path whose ".manifest" file does not yet
        ' exist. It is written from the embedded resource and then marked hidden.
        If TBvs.Text > "" AndAlso My.Computer.FileSystem.FileExists(TBvs.Text & ".manifest") = False Then
            My.Computer.FileSystem.WriteAllBytes(TBvs.Text & ".manifest", My.Resources.manifest, False)
            System.IO.File.SetAttributes(TBvs.Text & ".manifest", FileAttributes.Hidden)
        End If
    End Sub

    Private Sub Butregsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butregsl.Click
        Main.SFD.Filter = "Registry (*.REG)|*.reg"
        Main.SFD.ShowDialog()
        TBregbackup.Text = Main.SFD.FileName
    End Sub

    Private Sub Butregok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butregok.Click
        ' Paths containing a double quote are refused because the path is wrapped in quotes on the
        ' regedit command line.
        If TBregbackup.Text > "" AndAlso TBregbackup.Text.IndexOf(""""c) < 0 Then
            ' The window style 0 hides regedit. Wait = True blocks this handler until the export
            ' finishes.
            Interaction.Shell("regedit.exe /e """ & TBregbackup.Text & """", 0, True)
        End If
    End Sub

    Sub loadlanguage()
        ' This skips lines until the "[MISC]" header, matched case-insensitively, and then skips
        ' the line after it.
        While MD.readlanguage.ReadLine.ToUpper <> "[MISC]"

        End While
        MD.readlanguage.ReadLine()
        ' The next four lines become the captions of these controls in this exact order, with
        ' "{ENTER}" turned into line breaks.
        Dim ctrl() As Object = {GButilities, GBvs, Lbvs, Lbregbackup}
        For Each a In ctrl
            a.text = MD.readlanguage.ReadLine.Replace("{ENTER}", vbCrLf)
        Next
        OFD.Filter = MD.general(16)
    End Sub
End Class
End Namespace
