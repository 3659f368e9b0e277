' Lists system utilities that exist on disk, each with its icon and file description, and launches
' the chosen one on double-click. Loading builds two arrays matched by index: file paths that are
' checked for existence, and command strings that serve as both image key and item tag.
' Double-click runs the tag's command, and for console entries it then types the rest of the
' command into the new window.
Imports c
Imports System.Threading

Namespace App
Partial NotInheritable Class PanelUtilities : Implements IPanelHost
    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub PanelUtilities_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim srcicon() As String, srcpath() As String
        Dim i As Integer
        Dim fullpath As String
        Dim lvitem As ListViewItem
        'util:
        srcpath = New String() {AppPaths.d & "\charmap.exe", AppPaths.d & "\dxdiag.exe", _
            AppPaths.e & "\pchealth\helpctr\binaries\msconfig.exe", _
            AppPaths.e & "\regedit.exe", AppPaths.d & "\sysedit.exe", _
            AppPaths.d & "\mstsc.exe", AppPaths.d & "\syskey.exe", _
            AppPaths.d & "\chkdsk.exe", AppPaths.d & "\sfc.exe", AppPaths.d & _
            "\convert.exe", AppPaths.d & "\net.exe", AppPaths.d & _
            "\shutdown.exe", AppPaths.d & "\clipbrd.exe", AppPaths.d & _
            "\compmgmt.msc", AppPaths.d & "\gpedit.msc", AppPaths.d & "\services.msc", AppPaths.d & "\secpol.msc"}
        ' Entry i here belongs to srcpath(i), so both arrays must keep the same order and length.
        srcicon = New String() {"charmap.exe", "dxdiag.exe", AppPaths.e & "\pchealth\helpctr\binaries\msconfig.exe", "regedit.exe", _
            "sysedit.exe", "mstsc.exe", "syskey.exe", "cmd.exe /k chkdsk.exe /?", _
            "cmd.exe /k sfc.exe", "cmd.exe /k convert.exe /?", "cmd.exe /k net.exe", _
            "shutdown.exe /i", "clipbrd.exe", "mmc.exe " & AppPaths.d & "\compmgmt.msc", _
            "mmc.exe " & AppPaths.d & "\gpedit.msc", "mmc.exe " & AppPaths.d & "\services.msc", "mmc.exe " & AppPaths.d & "\secpol.msc /s"}
        '--
        For i = 0 To srcpath.Length - 1
            fullpath = srcpath(i)
            ' Missing files are skipped, so the list can hold fewer items than the arrays.
            If System.IO.File.Exists(fullpath) Then
                'util:
                LViconbig.Images.Add(srcicon(i), Icon.ExtractAssociatedIcon(fullpath))
                lvitem = LVwinutlt.Items.Add(System.Diagnostics.FileVersionInfo.GetVersionInfo(fullpath).FileDescription)
                lvitem.ImageKey = srcicon(i)
                lvitem.Tag = srcicon(i)
            End If
        Next
    End Sub

    Private Sub LVwinutlt_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LVwinutlt.DoubleClick
        ' The command comes from the tag of the first selected item.
        Dim nshell As String = CStr(LVwinutlt.SelectedItems(0).Tag)
        Shell(nshell, AppWinStyle.NormalFocus)
        If nshell.StartsWith("cmd.exe /k") = True Then
            ' The half-second pause gives the console window time to open before keystrokes are
            ' sent.
            Thread.Sleep(500)
            ' Index 11 is the first character after "cmd.exe /k ", so "cmd.exe /k sfc.exe" sends
            ' "sfc.exe" one character at a time.
            For j As Integer = 11 To nshell.Length - 1
                SendKeys.Send(nshell.Chars(j))
            Next
        End If
    End Sub

    Private Sub g2_ActiveTabChanged(ByVal newPage As PanelState) Implements IPanelHost.b

    End Sub

    Private Sub g2_ActiveTabChanging(ByVal oldPage As PanelState) Implements IPanelHost.a

    End Sub

    ''' <summary>
    ''' Returns a fixed name for this panel.
    ''' </summary>
    Private Function w() As String Implements IPanelHost.a
        Return "WellaLor.PanelUtilities"
    End Function
End Class
End Namespace
