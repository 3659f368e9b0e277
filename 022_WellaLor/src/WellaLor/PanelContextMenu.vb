' Drives a page of shell context menu and Open With settings by reading and writing registry keys
' under Classes and under the FileExts branch of hkcu. detect copies fifteen Reg flags into
' checkboxes and rebuilds the Open With list, and CheckboxCheck writes checkbox changes back to
' Reg. Butok adds verbs to the class names in guid1. TV_AfterSelect lists the verbs and handlers
' of the guid2 entry chosen by node index, and the edit, default and delete buttons act on the
' registry path kept in each LV row's third column. detectow must fill LVow before Butowrp runs,
' because Butowrp matches registry entries against LVow rows.
Imports Microsoft.Win32
Imports System.IO
Namespace WellaLor
Public Class PanelContextMenu
    ''' <summary>
    ''' Hint and message texts: entries 0 to 4 feed the right-click balloon tips, 5 is shown when
    ''' the verb name is empty and 6 by the help button. loadlanguage overwrites all seven, in this
    ''' order, from the language file.
    ''' </summary>
    Dim str() As String = {"Chẳng biết nói sao , bạn thử gỡ đăng ký tập tin Windows\system32\zipfldr.dll , sẽ thấy không còn Menu Sendto Compressed Zip Folder nữa", "OCX là COM Component được dùng bởi các ứng dụng khác nhau , khi có 1 chương trình dùng tới 1 OCX mà không tìm thấy nó trong Registry thì chương trình đó chắc sẽ có lỗi", "AX là codec để decode/encode các tập tin âm thanh và video , nếu gỡ đăng ký 1 codec thì tập tin nào chỉ có thể được decode bằng codec đó sẽ không còn mở được nữa", "Windows sẽ dành nhiều CPU hơn cho chương trình", "Windows sẽ dành ít CPU hơn cho chương trình", "Bạn cần đặt tên", "Nếu bạn không nắm rõ Windows Registry , đừng dùng nút 'Chọn mặc định' . Nếu bạn dùng 'Command mặc định' , chương trình sẽ dùng 'Open' , nhưng mà 'Open' có thể không phải là mặc định"}
    ''' <summary>
    ''' Target class names for Butok, where checkbox CBcm(k+1) writes to guid1(k). Slot 9 starts
    ''' empty and is filled only from TBcustom1 when CBcm10 is checked, so the empty entry is never
    ''' used as a key name.
    ''' </summary>
    Dim guid1() As String = {"CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "CLSID\{645FF040-5081-101B-9F08-00AA002F954E}", "AllFilesystemObjects", "Drive", "Directory", "Folder", "*", "exefile", ""}
    ''' <summary>
    ''' Target class names for the TV list, indexed by node index, so the node order must match this
    ''' array. Slot 9 is set by Butadd; it is a separate array from guid1, so a custom entry in one
    ''' never changes the other.
    ''' </summary>
    Dim guid2() As String = {"CLSID\{20D04FE0-3AEA-1069-A2D8-08002B30309D}", "CLSID\{450D8FBA-AD25-11D0-98A8-0800361B1103}", "CLSID\{645FF040-5081-101B-9F08-00AA002F954E}", "AllFilesystemObjects", "Drive", "Directory", "Folder", "*", "exefile", ""}
    Dim but1 As New Button
    Dim but2 As New Button
    Dim but3 As New Button

    ''' <summary>
    ''' Places the three Button instances in a row at x 20, 150 and 280, each given its own PN
    ''' value, before they are added to the form.
    ''' </summary>
    Private Sub PanelContextMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        but1.PN = Me.P1
        but1.Location = New Point(20, 10)
        but1.text = "1"
        but2.PN = Me.P2
        but2.Location = New Point(150, 10)
        but2.text = "2"
        but3.PN = Me.P3
        but3.Location = New Point(280, 10)
        but3.text = "Open With"
        Me.Controls.Add(but1)
        Me.Controls.Add(but2)
        Me.Controls.Add(but3)
    End Sub

    ''' <summary>
    ''' Refreshes every checkbox from Reg and then rebuilds the Open With list.
    ''' </summary>
    Public Sub detect()
        ' currentsetting is set to the step number before each read, so when a read throws it
        ' holds the number of the step that was running.
        currentsetting = 1
        CBnvcm.Checked = Reg.nvcm

        currentsetting = 2
        CBnmmcv.Checked = Reg.nmmcv

        currentsetting = 3
        CBst.Checked = Reg.cmst

        currentsetting = 4
        CBct.Checked = Reg.cmct

        currentsetting = 5
        CBmt.Checked = Reg.cmmt

        currentsetting = 6
        CBecm.Checked = Reg.ecm

        currentsetting = 7
        CBniow.Checked = Reg.niow

        currentsetting = 8
        CBcmn.Checked = Reg.cmn

        currentsetting = 9
        CBcmdll.Checked = Reg.cmdll

        currentsetting = 10
        CBcmocx.Checked = Reg.cmocx

        currentsetting = 11
        CBcmax.Checked = Reg.cmax

        currentsetting = 12
        CBcmhp.Checked = Reg.cmhp

        currentsetting = 13
        CBcmlp.Checked = Reg.cmlp

        currentsetting = 14
        CBcmra.Checked = Reg.cmra

        currentsetting = 15
        CBcmdhere.Checked = Reg.cmdhere

        ' Step 16 covers only the Open With list, which is why its errors are caught here and not
        ' left to the caller.
        currentsetting = 16
        ' Any exception from detectow is reported here. The Open With list can then be left partly
        ' filled, and loadedow stays False, so LVow_ItemChecked ignores checks until the list is
        ' rebuilt.
        Try
            detectow()
        Catch ex As Exception
            reportbug("Open With", ex)
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' One handler serves all fifteen checkboxes; the Select picks the Reg property from the
    ''' control name, so a renamed checkbox silently writes nothing.
    ''' </summary>
    Public Sub CheckboxCheck(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBnvcm.CheckedChanged, CBnmmcv.CheckedChanged, CBst.CheckedChanged, CBct.CheckedChanged, CBmt.CheckedChanged, CBecm.CheckedChanged, CBcmra.CheckedChanged, CBcmn.CheckedChanged, CBniow.CheckedChanged, CBcmdll.CheckedChanged, CBcmocx.CheckedChanged, CBcmax.CheckedChanged, CBcmhp.CheckedChanged, CBcmlp.CheckedChanged, CBcmdhere.CheckedChanged
        ' While Loading is True, changes made in code are not written back, so filling the boxes
        ' from Reg does not echo the same values into Reg.
        If Not Loading Then
            Try
                ' sender is typed Object, so Name and Checked are resolved late at run time.
                Select Case sender.name
                    Case "CBnvcm" : Reg.nvcm = sender.Checked
                    Case "CBnmmcv" : Reg.nmmcv = sender.Checked
                    Case "CBst" : Reg.cmst = sender.Checked
                    Case "CBct" : Reg.cmct = sender.Checked
                    Case "CBmt" : Reg.cmmt = sender.Checked
                    Case "CBecm" : Reg.ecm = sender.Checked
                    Case "CBcmra" : Reg.cmra = sender.Checked
                    Case "CBcmn" : Reg.cmn = sender.Checked
                    Case "CBniow" : Reg.niow = sender.Checked
                    Case "CBcmdll" : Reg.cmdll = sender.Checked
                    Case "CBcmocx" : Reg.cmocx = sender.Checked
                    Case "CBcmax" : Reg.cmax = sender.Checked
                    Case "CBcmhp" : Reg.cmhp = sender.Checked
                    Case "CBcmlp" : Reg.cmlp = sender.Checked
                    Case "CBcmdhere" : Reg.cmdhere = sender.Checked
                End Select
            Catch ex As Exception
                ' Permission errors show the fixed exc text and are not reported; any other error
                ' is reported with the page and control name. In both cases the checkbox keeps its
                ' new state even though the write failed.
                If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                    MessageBox.Show(exc)
                Else
                    reportbug(Name & "," & sender.name, ex)
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If

    End Sub

    Private Sub Butnew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butnew.Click
        MenuNew.ShowDialog()
    End Sub

    ''' <summary>
    ''' Recreates four empty files in the SendTo folder. File.CreateText overwrites a file that
    ''' already exists, and Close releases each handle at once so the files are not left locked.
    ''' </summary>
    Private Sub LLbsendtoreset_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbsendtoreset.LinkClicked
        Dim sendto As String = Environment.GetFolderPath(Environment.SpecialFolder.SendTo)
        IO.File.CreateText(sendto & "\My Documents.mydocs").Close()
        IO.File.CreateText(sendto & "\Mail Recipient.MAPIMAIL").Close()
        IO.File.CreateText(sendto & "\Desktop (create shortcut).DESKLINK").Close()
        IO.File.CreateText(sendto & "\Compressed (zipped) Folder.ZFSendToTarget").Close()
    End Sub

    ''' <summary>
    ''' A right-click shows the matching str entry as a balloon tip with a 20000 ms timeout; the
    ''' next four handlers do the same for str(1) to str(4).
    ''' </summary>
    Private Sub CBcmdll_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBcmdll.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Main.NI.BalloonTipText = str(0)
            Main.NI.ShowBalloonTip(20000)
        End If
    End Sub

    Private Sub CBcmocx_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBcmocx.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Main.NI.BalloonTipText = str(1)
            Main.NI.ShowBalloonTip(20000)
        End If
    End Sub

    Private Sub CBcmax_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBcmax.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Main.NI.BalloonTipText = str(2)
            Main.NI.ShowBalloonTip(20000)
        End If
    End Sub

    Private Sub CBcmhp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBcmhp.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Main.NI.BalloonTipText = str(3)
            Main.NI.ShowBalloonTip(20000)
        End If
    End Sub

    Private Sub CBcmlp_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBcmlp.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Main.NI.BalloonTipText = str(4)
            Main.NI.ShowBalloonTip(20000)
        End If
    End Sub

    Private Sub Butopensendto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butopensendto.Click
        System.Diagnostics.Process.Start(System.Environment.GetFolderPath(Environment.SpecialFolder.SendTo))
    End Sub

    ''' <summary>
    ''' Rewrites the default registry values for the exefile, Drive, Directory and Folder classes
    ''' under ClassesRoot.
    ''' </summary>
    Private Sub LLBrepaircm_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLBrepaircm.LinkClicked
        Dim f As RegistryKey = Microsoft.Win32.Registry.ClassesRoot
        Dim k As RegistryKey
        Dim flg1(), flg2(), flg3(), flg4() As Byte
        ' Only this first key creation is guarded, so a permission failure stops the method before
        ' anything is written. Failures in the later writes are not caught here.
        Try
            k = f.CreateSubKey("exefile")
        Catch ec As Exception
            If ec.GetType.Name = "SecurityException" Or ec.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                MessageBox.Show(ec.Message)
            End If
            Return
        End Try

        ' The empty value name sets the key's default value.
        k.SetValue("", "Application")
        flg1 = {56, 7, 0, 0}
        flg2 = {0, 0, 0, 0}

        ' The byte arrays are stored as REG_BINARY exactly as written; flg3 is reused for both
        ' Drive and Directory.
        k.SetValue("EditFlags", flg1, RegistryValueKind.Binary)
        k.SetValue("InfoTip", "prop:FileDescription;Company;FileVersion;Create;Size")
        k.SetValue("TileInfo", "prop:FileDescription;Company;FileVersion")


        ' Registry.SetValue creates any missing keys along the path. With no kind given, strings
        ' are stored as REG_SZ, so the %SystemRoot% text is stored as written, and Integers such
        ' as 128, 34 and 33 become DWORDs.
        Registry.SetValue("HKEY_CLASSES_ROOT\exefile\DefaultIcon", "", "%1")
        Registry.SetValue("HKEY_CLASSES_ROOT\exefile\shell", "", "Open")

        Registry.SetValue("HKEY_CLASSES_ROOT\exefile\shell\open", "EditFlags", flg2, RegistryValueKind.Binary)
        Registry.SetValue("HKEY_CLASSES_ROOT\exefile\shell\open\command", "", """%1"" %*")

        k = f.CreateSubKey("Drive")
        k.SetValue("", "Drive")

        flg3 = {210, 1, 0, 0}
        k.SetValue("EditFlags", flg3, RegistryValueKind.Binary)
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell", "", "none")
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell\find", "SuppressionPolicy", 128)
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell\find\command", "", "%SystemRoot%\Explorer.exe")
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec", "", "[FindFolder(""%l"", %I)]")
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec", "NoActivateHandler", "")
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec\application", "", "Folders")
        Registry.SetValue("HKEY_CLASSES_ROOT\Drive\shell\find\ddeexec\topic", "", "AppProperties")

        k = f.CreateSubKey("Directory")
        k.SetValue("", "File Folder")
        k.SetValue("AlwaysShowExt", "")
        k.SetValue("EditFlags", flg3, RegistryValueKind.Binary)
        k.SetValue("InfoTip", "prop:DocComments")
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell", "", "none")
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell\find", "SuppressionPolicy", 128)
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell\find\command", "", "%SystemRoot%\Explorer.exe")
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec", "", "[FindFolder(""%l"", %I)]")
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec", "NoActivateHandler", "")
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec\application", "", "Folders")
        Registry.SetValue("HKEY_CLASSES_ROOT\Directory\shell\find\ddeexec\topic", "", "AppProperties")

        k = f.CreateSubKey("Folder")
        k.SetValue("", "Folder")
        flg4 = {210, 3, 0, 0}
        k.SetValue("EditFlags", flg4, RegistryValueKind.Binary)
        k.SetValue("TileInfo", "prop:Size")
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell", "", "Open")

        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore", "BrowserFlags", 34)
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore", "ExplorerFlags", 33)
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore\command", "", "%SystemRoot%\Explorer.exe /e,/idlist,%I,%L")
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec", "", "[ExploreFolder(""%l"", %I, %S)]")
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec", "NoActivateHandler", "")
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec\application", "", "Folders")
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec\ifexec", "", "[]")
        Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shell\explore\ddeexec\topic", "", "AppProperties")

    End Sub

    ''' <summary>
    ''' Reads this page's texts from readlanguage, which must be positioned before the section. The
    ''' lines are consumed strictly in order: after the header and one skipped line come 26 control
    ''' texts, 3 texts for MenuNew and 7 str entries, 36 lines in all.
    ''' </summary>
    Sub loadlanguage()
        ' Skips lines until the section header, compared in upper case so the header's case does
        ' not matter. If the header never appears, ReadLine returns Nothing at the end of the
        ' stream and ToUpper throws.
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[CONTEXT MENU]"
        readlanguage.ReadLine()
        Dim ob As Object
        ' ob is Object, so .text is bound late; each control takes one line, with {ENTER} replaced
        ' by xd.
        For Each ob In {CBnvcm, CBnmmcv, CBst, LLbsendtoreset, CBct, CBmt, CBecm, CBcmra, CBcmn, CBniow, CBcmdll, CBcmocx, CBcmax, CBcmhp, CBcmlp, CBcmdhere, LLBrepaircm, GB1, Lb1, CBsdf, GBco, CBcm10, GB2, Butrdf, GBowrp, LBowrp}
            ob.text = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        ' Butsdf takes the same caption as CBsdf, so no extra line is read for it.
        Butsdf.Text = CBsdf.Text
        With MenuNew
            For Each ob In {.LV.Columns(0), .LV.Columns(1), .Lb}
                ob.text = readlanguage.ReadLine.Replace("{ENTER}", xd)
            Next
        End With
        Dim a As Integer
        For a = 0 To str.Length - 1
            str(a) = readlanguage.ReadLine.Replace("{ENTER}", xd)
        Next
        Butdel.Text = general(6)
        LV.Columns(0).Text = general(0)
        LVow.Columns(0).Text = general(0)
        LVow.Columns(1).Text = general(1)
        Butowdel.Text = general(6)
        Butowadd.Text = general(5)
        Butowrpdel.Text = general(6)
        ' addpic gets each link's new text, so it must run after the texts above are set.
        addpic(LLbsendtoreset.Text)
        addpic(LLBrepaircm.Text)
        ' Butopensendto and Butnew are moved 6 px past the right edge of CBst and CBcmn, using the
        ' widths those checkboxes have after their new texts are set.
        Butopensendto.Location = New Point(CBst.Width + CBst.Location.X + 6, Butopensendto.Location.Y)
        Butnew.Location = New Point(CBcmn.Width + CBcmn.Location.X + 6, Butnew.Location.Y)
    End Sub


    ''' <summary>
    ''' Adds a verb named TBname to each checked target class, with TBcmd as its command line.
    ''' </summary>
    Private Sub Butok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butok.Click
        If TBname.Text = "" Then
            MessageBox.Show(str(5))
            Exit Sub
        End If
        ' An empty custom class name forces CBcm10 off, so guid1(9) is never set to an empty name.
        If TBcustom1.Text = "" Then CBcm10.Checked = False
        If CBcm10.Checked Then
            Dim i As String = TBcustom1.Text
            ' Resolves the custom name: if TBcustom1 is ".txt" and Classes\.txt has the default
            ' value "txtfile", and Classes\txtfile exists, the verb goes to txtfile. If there is
            ' no default value, or it names a missing key, ".txt" itself is used.
            Dim j As String = getvalue(hklmsw & "Classes\" & i, "", "")
            If j = "" Then
                guid1(9) = i
            ElseIf Not openkey(hklmsw & "Classes\" & j) Is Nothing Then
                guid1(9) = j
            Else
                guid1(9) = i
            End If
        End If
        Dim k As Integer
        Dim cb() As CheckBox = {CBcm1, CBcm2, CBcm3, CBcm4, CBcm5, CBcm6, CBcm7, CBcm8, CBcm9, CBcm10}
        Dim key As RegistryKey
        For k = 0 To cb.Length - 1
            If cb(k).Checked Then
                ' createkey is called for each checked target, so a class key that does not exist
                ' yet is created here.
                key = createkey(hklmsw & "Classes\" & guid1(k))
                ' Writes Classes\<target>\Shell\<name>\command with TBcmd as its default value;
                ' existing subkeys along that path are reused.
                key.CreateSubKey("Shell\" & TBname.Text & "\command").SetValue("", TBcmd.Text)
                If CBsdf.Checked Then
                    ' Registry names are not case sensitive, so "shell" opens the "Shell" key
                    ' created just above. Setting its default value to the verb name makes that
                    ' verb the default.
                    key.OpenSubKey("shell", True).SetValue("", TBname.Text)
                End If
            End If
        Next k
    End Sub

    ''' <summary>
    ''' Fills LV for the chosen node. Each row holds a display name, a command line or DLL path, and
    ''' the full registry path of its key, which Butdel, Butsdf and Butcmdok act on later.
    ''' </summary>
    Private Sub TV_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterSelect
        LV.Items.Clear()
        Dim f As RegistryKey
        Dim key As RegistryKey
        Dim a As Integer = e.Node.Index
        ' The node index picks the class name in guid2, so for example node 5 lists the verbs
        ' under Classes\Directory\shell.
        Dim cmdkey As RegistryKey = openkey(hklmsw & "Classes\" & guid2(a) & "\shell")
        Dim CMHkey As RegistryKey = openkey(hklmsw & "Classes\" & guid2(a) & "\shellex\ContextMenuHandlers")
        Dim existkey As RegistryKey
        Dim HCRGUIDkey As RegistryKey = openkey(hklmsw & "Classes\CLSID")
        Dim s As String
        Dim lvi As ListViewItem
        If Not cmdkey Is Nothing Then
            For Each s In cmdkey.GetSubKeyNames
                ' The row text is the verb key's default value; GetValue falls back to the subkey
                ' name s when there is none.
                lvi = LV.Items.Add(cmdkey.OpenSubKey(s).GetValue("", s))
                key = cmdkey.OpenSubKey(s & "\command")
                If Not key Is Nothing Then
                    lvi.SubItems.Add(key.GetValue("", ""))
                Else
                    lvi.SubItems.Add("")
                End If
                lvi.SubItems.Add(hklmsw & "Classes\" & guid2(a) & "\shell\" & s)
            Next
        End If
        Dim c As String
        Dim item As ListViewItem
        Dim value As String
        If Not CMHkey Is Nothing Then
            For Each c In CMHkey.GetSubKeyNames
                item = LV.Items.Add(c)
                ' A handler key's default value normally holds a CLSID. If CLSID\<value> is
                ' missing, or the value is empty, the subkey name itself is tried as a CLSID.
                value = CMHkey.OpenSubKey(c).GetValue("")
                If value <> "" Then
                    existkey = HCRGUIDkey.OpenSubKey(value)
                    If existkey Is Nothing Then existkey = HCRGUIDkey.OpenSubKey(c)
                Else
                    existkey = HCRGUIDkey.OpenSubKey(c)
                End If
                If Not existkey Is Nothing Then
                    key = existkey.OpenSubKey("InProcServer32")
                    If Not key Is Nothing Then
                        item.SubItems.Add(key.GetValue("", ""))
                    Else
                        item.SubItems.Add("")
                    End If
                    ' When the CLSID key has a default value, it replaces the handler's key name
                    ' as the row text.
                    If Not existkey.GetValue("") Is Nothing Then
                        item.Text = existkey.GetValue("")
                    End If
                End If
                item.SubItems.Add(hklmsw & "Classes\" & guid2(a) & "\shellex\ContextMenuHandlers\" & c)
            Next
        End If
        Dim i As ListViewItem
        Dim path As String
        ' Icons are keyed by the command text. GetTrueexepath is tried first, and GetTruepath is
        ' used only when it returns an empty string.
        For Each i In LV.Items
            path = GetTrueexepath(i.SubItems(1).Text)
            If path = "" Then
                path = GetTruepath(i.SubItems(1).Text)
            End If
            ' ExtractAssociatedIcon throws for paths it cannot read; such a row is left without an
            ' image and the loop goes on.
            Try
                IL.Images.Add(i.SubItems(1).Text, Drawing.Icon.ExtractAssociatedIcon(path))
                i.ImageKey = i.SubItems(1).Text
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The confirmation defaults to No. On Yes, the whole registry subtree named in each selected
    ''' row's third column is deleted and the row is removed.
    ''' </summary>
    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        If MessageBox.Show("!!!", "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes Then
            Dim item As ListViewItem
            For Each item In LV.SelectedItems
                delkeytree(item.SubItems(2).Text)
                item.Remove()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies the command into the edit box. Handler rows cannot be made the default, because only
    ''' verb keys under shell are written by Butsdf.
    ''' </summary>
    Private Sub LV_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LV.SelectedIndexChanged
        If LV.SelectedItems.Count > 0 Then
            TBcmdedit.Text = LV.SelectedItems.Item(0).SubItems(1).Text
            If LV.SelectedItems.Item(0).SubItems(2).Text.Contains("shellex\ContextMenuHandlers") Then
                Butsdf.Enabled = False
            Else
                Butsdf.Enabled = True
            End If
        Else
            TBcmdedit.Clear()
            Butsdf.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Splits the stored path at its last backslash, so for "...\Directory\shell\edit" the default
    ''' value of "...\Directory\shell" becomes "edit".
    ''' </summary>
    Private Sub Butsdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsdf.Click
        If LV.SelectedItems.Count > 0 Then
            Dim path As String = LV.SelectedItems.Item(0).SubItems(2).Text
            Registry.SetValue(path.Substring(0, path.LastIndexOf("\")), "", path.Substring(path.LastIndexOf("\") + 1))
        End If
    End Sub

    ''' <summary>
    ''' Makes Open the default verb for the class of the selected node; nothing happens when no node
    ''' is selected.
    ''' </summary>
    Private Sub Butrdf_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butrdf.Click
        If TV.SelectedNode Is Nothing = False Then
            Registry.SetValue(hklmsw & "Classes\" & guid2(TV.SelectedNode.Index) & "\shell", "", "Open")
        End If
    End Sub

    Private Sub Buthelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buthelp.Click
        MessageBox.Show(str(6))
    End Sub

    ''' <summary>
    ''' Adds a tenth TV node for the custom class, or renames it when it already exists, so node
    ''' index 9 always matches guid2(9).
    ''' </summary>
    Private Sub Butadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If TV.Nodes.Count = 9 Then
            TV.Nodes.Add(TBcustom2.Text)
        Else
            TV.Nodes(9).Text = TBcustom2.Text
        End If

        ' Uses the same default-value resolution as Butok, so ".txt" becomes "txtfile" only when
        ' Classes\txtfile exists.
        Dim i As String = TBcustom2.Text
        Dim j As String = getvalue(hklmsw & "Classes\" & i, "", "")
        If j = "" Then
            guid2(9) = i
        ElseIf Not openkey(hklmsw & "Classes\" & j) Is Nothing Then
            guid2(9) = j
        Else
            guid2(9) = i
        End If
    End Sub

    ''' <summary>
    ''' Writes TBcmdedit to the selected verb's command key and mirrors it in the row. Handler rows
    ''' are skipped because they have no command key.
    ''' </summary>
    Private Sub Butcmdok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcmdok.Click
        If TV.SelectedNode Is Nothing Then Exit Sub
        Dim node As Integer = TV.SelectedNode.Index
        If LV.SelectedItems.Count = 0 Then Exit Sub
        Dim verbpath As String = LV.SelectedItems.Item(0).SubItems(2).Text
        If verbpath.Contains("shellex\ContextMenuHandlers") Then Exit Sub
        Registry.SetValue(verbpath & "\command", "", TBcmdedit.Text)
        LV.SelectedItems.Item(0).SubItems(1).Text = TBcmdedit.Text
    End Sub

    ''' <summary>
    ''' Returns the file run by the first verb under the class key whose command resolves to an
    ''' existing file, and sets name to that verb's subkey name. When no verb resolves, it returns
    ''' an empty string and sets name to an empty string.
    ''' </summary>
    Function getcmd(ByVal key As RegistryKey, ByRef name As String) As String
        Dim key2 As RegistryKey, value, path As String
        ' Matches a run of characters that are valid in a file name, excluding spaces, so it picks
        ' the first bare word of a command line.
        Dim fileregex As String = "([^\\/:*?""<> |]+)"
        Dim key1 As RegistryKey = key.OpenSubKey("Shell")
        If key1 IsNot Nothing Then
            For Each value1 As String In key1.GetSubKeyNames
                key2 = key1.OpenSubKey(value1 & "\command")
                If key2 IsNot Nothing Then
                    value = CStr(key2.GetValue("", ""))
                    If value.Length > 0 Then
                        ' getpath's result is used directly only when the file exists. Commands it
                        ' leaves unresolved, and that contain no drive path, fall through to the
                        ' bare-name search.
                        path = getpath(value)
                        If File.Exists(path) Then
                            name = value1
                            Return path
                        ElseIf path = "" AndAlso Not value.Contains(":\") Then
                            ' For "notepad %1" the first word is "notepad", which becomes
                            ' "notepad.exe"; it is then looked for in windir and then in sysdir,
                            ' and returned only if one of them holds the file.
                            Dim exe As String = System.Text.RegularExpressions.Regex.Match(value, fileregex).Value.Trim
                            If Not exe.Contains(".exe") Then exe &= ".exe"
                            ' For "rundll32 shell32.dll,Control_RunDLL" the name becomes
                            ' "rundll32.exe", so the result is the DLL: the second pattern takes
                            ' the first space-led word ending in .dll, and sysdir\shell32.dll is
                            ' returned when it exists.
                            If exe.ToLower = "rundll32.exe" Then
                                Dim dllpath As String = sysdir & "\" & System.Text.RegularExpressions.Regex.Match(value, "([ ]+[^\\/:*?""<> |]+.dll)").Value.Trim
                                If File.Exists(dllpath) Then
                                    name = value1
                                    Return dllpath
                                End If
                            Else
                                If File.Exists(windir & "\" & exe) Then
                                    exe = windir & "\" & exe
                                ElseIf File.Exists(sysdir & "\" & exe) Then
                                    exe = sysdir & "\" & exe
                                End If
                                If File.Exists(exe) Then
                                    name = value1
                                    Return exe
                                End If
                            End If
                        End If
                    End If
                End If
            Next
        End If
        name = ""
        Return ""
    End Function

    ''' <summary>
    ''' False while LVow is being rebuilt, so LVow_ItemChecked ignores the Checked values set during
    ''' the load.
    ''' </summary>
    Dim loadedow As Boolean
    ''' <summary>
    ''' Lists each Applications subkey whose command resolves to an existing file. Each row holds
    ''' the file description, the command line and the subkey name, which is also the icon key in
    ''' ILow.
    ''' </summary>
    Sub detectow()
        loadedow = False
        LVow.Items.Clear()
        ILow.Images.Clear()
        ' dicon is loaded once and passed to geticon for every entry.
        Dim dicon As Icon = geticon(sysdir & "\shell32.dll,2")
        Dim openatkey As RegistryKey = openkey(hklmsw & "Classes\Applications", False)
        ' With no Applications key there is nothing to list.
        If openatkey Is Nothing Then
            loadedow = True
            Exit Sub
        End If
        Dim kp As RegistryKey, item As ListViewItem, name1, path, name2, data As String, ico As Icon, version As FileVersionInfo, ex As Exception
        For Each name1 In openatkey.GetSubKeyNames
            kp = openatkey.OpenSubKey(name1)
            name2 = ""
            ' name2 receives the verb that getcmd resolved, so the command shown below comes from
            ' that same verb.
            path = getcmd(kp, name2)
            If path.Length > 0 Then
                Try
                    ico = geticon(path, dicon)
                    ' Entries with no icon are skipped. Errors for one entry are reported and the
                    ' loop goes on, so one bad entry does not stop the list.
                    If Not ico Is Nothing Then
                        version = FileVersionInfo.GetVersionInfo(path)
                        item = LVow.Items.Add(version.FileDescription)
                        item.SubItems.Add(kp.OpenSubKey("shell\" & name2 & "\command").GetValue(""))
                        item.SubItems.Add(name1)
                        ILow.Images.Add(name1, ico)
                        item.ImageKey = name1
                        ' The row is checked when the NoOpenWith value is absent. openatkey.Name
                        ' is the full key name, so the path passed to existvalue starts at the
                        ' hive root.
                        item.Checked = Not existvalue(openatkey.Name & "\" & name1, "NoOpenWith")
                    End If
                Catch ex
                    reportbug("Open With", ex)
                End Try
            End If
        Next
        loadedow = True
    End Sub

    ''' <summary>
    ''' Deletes the Applications subkey named in each selected row's third column.
    ''' </summary>
    Private Sub Butowdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowdel.Click
        Dim item As ListViewItem
        Dim openatkey As RegistryKey = openkey(hklmsw & "Classes\Applications")
        For Each item In LVow.SelectedItems
            Try
                ' Removes the whole Applications\<name> subtree. On failure a message is shown and
                ' the row stays.
                openatkey.DeleteSubKeyTree(item.SubItems(2).Text)
                item.Remove()
            Catch ex As Exception
                If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                    MessageBox.Show(exc)
                Else
                    MessageBox.Show(ex.Message)
                End If
            End Try
        Next
    End Sub

    Private Sub Butowsl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowsl.Click
        If OFD.ShowDialog() <> Windows.Forms.DialogResult.Cancel Then
            TBowadd.Text = OFD.FileName
        End If
    End Sub

    ''' <summary>
    ''' Registers TBowadd under Applications by its file name, so "C:\Tools\ed.exe" creates
    ''' Applications\ed.exe\shell\open\command with the full path as its default value, and then the
    ''' list is rebuilt.
    ''' </summary>
    Private Sub Butowadd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowadd.Click
        Dim path As String = TBowadd.Text
        If path.Length > 0 Then
            Dim openatkey As RegistryKey = openkey(hklmsw & "Classes\Applications", False)
            openatkey.CreateSubKey(IO.Path.GetFileName(path) & "\shell\open\command").SetValue("", path)
            Try
                detectow()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Keeps NoOpenWith in step with the check mark: checking deletes the value, and
    ''' throwOnMissingValue False makes that a no-op when it is already absent; unchecking writes an
    ''' empty string value.
    ''' </summary>
    Private Sub LVow_ItemChecked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LVow.ItemChecked
        If loadedow Then
            Dim openatkey As RegistryKey = openkey(hklmsw & "Classes\Applications")
            If e.Item.Checked Then
                openatkey.OpenSubKey(e.Item.SubItems(2).Text, True).DeleteValue("NoOpenWith", False)
            Else
                openatkey.OpenSubKey(e.Item.SubItems(2).Text, True).SetValue("NoOpenWith", "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Gathers the Open With entries for the extension in TBowrp from four places. Each row stores
    ''' a key path and either a value name, or an empty string when the entry is a subkey, which
    ''' Butowrpdel uses to choose what to delete.
    ''' </summary>
    Private Sub Butowrp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowrp.Click
        LVowrp.Items.Clear()
        Dim openwithregkey As RegistryKey
        ' This local str hides the message array field, so the field is not touched here.
        Dim str As String
        Dim value As String
        If TBowrp.Text.Length > 0 Then
            Dim appitem As ListViewItem
            ' Under OpenWithList each value's data names an application, and it is shown only when
            ' it matches an Applications subkey name already listed in LVow, compared without
            ' case.
            openwithregkey = openkey(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & TBowrp.Text & "\OpenWithList", False)
            If Not openwithregkey Is Nothing Then
                For Each value In openwithregkey.GetValueNames
                    str = openwithregkey.GetValue(value, "")
                    For Each appitem In LVow.Items
                        If appitem.SubItems(2).Text.ToLower = str.ToLower Then
                            Dim item As ListViewItem = LVowrp.Items.Add(appitem.Text)
                            item.SubItems.Add(openwithregkey.Name)
                            item.SubItems.Add(value)
                            ' The image key reuses the icon detectow stored under the
                            ' application's name.
                            item.ImageKey = str
                        End If
                    Next
                Next
            End If
            Dim fullname As String, exepath As String

            ' OpenWithProgids value names are class names; each one is resolved to an executable
            ' through getcmd, the same way detectow resolves Applications entries.
            openwithregkey = openkey(hkcu & "Software\Microsoft\Windows\CurrentVersion\Explorer\FileExts\" & TBowrp.Text & "\OpenWithProgids", False)
            If Not openwithregkey Is Nothing Then
                For Each fullname In openwithregkey.GetValueNames
                    Dim fileclass As RegistryKey = openkey(hklmsw & "Classes\" & fullname, False)
                    If Not fileclass Is Nothing Then
                        ' The verb name getcmd returns is discarded here, because a literal is
                        ' passed for the ByRef argument.
                        exepath = getcmd(fileclass, "")
                        If exepath.Length > 0 Then
                            Try
                                Dim idico As Icon = geticon(sysdir & "\shell32.dll,2")
                                Dim ico As Icon = geticon(exepath, idico)
                                If Not ico Is Nothing Then
                                    Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(exepath)
                                    Dim item As ListViewItem = LVowrp.Items.Add(version.FileDescription)
                                    item.SubItems.Add(openwithregkey.Name)
                                    item.SubItems.Add(fullname)
                                    ILow.Images.Add(fullname, ico)
                                    item.ImageKey = fullname
                                End If
                            Catch ex As Exception
                                reportbug("Open With", ex)
                            End Try
                        End If
                    End If
                Next
            End If

            ' In this Classes branch the entries are subkeys, so the row stores the subkey path
            ' and an empty value name.
            openwithregkey = openkey(hklmsw & "Classes\" & TBowrp.Text & "\OpenWithList", False)
            If Not openwithregkey Is Nothing Then
                For Each value In openwithregkey.GetSubKeyNames
                    For Each appitem In LVow.Items
                        If appitem.SubItems(2).Text.ToLower = value.ToLower Then
                            Dim item As ListViewItem = LVowrp.Items.Add(appitem.Text)
                            item.SubItems.Add(openwithregkey.Name & "\" & value)
                            item.SubItems.Add("")
                            item.ImageKey = value
                        End If
                    Next
                Next
            End If

            ' Same resolution as the hkcu OpenWithProgids block above, applied to the Classes
            ' branch.
            openwithregkey = openkey(hklmsw & "Classes\" & TBowrp.Text & "\OpenWithProgids", False)
            If Not openwithregkey Is Nothing Then
                For Each fullname In openwithregkey.GetValueNames
                    Dim fileclass As RegistryKey = openkey(hklmsw & "Classes\" & fullname, False)
                    If Not fileclass Is Nothing Then
                        exepath = getcmd(fileclass, "")
                        If exepath.Length > 0 Then
                            Try
                                Dim idico As Icon = geticon(sysdir & "\shell32.dll,2")
                                Dim ico As Icon = geticon(exepath, idico)
                                If Not ico Is Nothing Then
                                    Dim version As FileVersionInfo = FileVersionInfo.GetVersionInfo(exepath)
                                    Dim item As ListViewItem = LVowrp.Items.Add(version.FileDescription)
                                    item.SubItems.Add(openwithregkey.Name)
                                    item.SubItems.Add(fullname)
                                    ILow.Images.Add(fullname, ico)
                                    item.ImageKey = fullname
                                End If
                            Catch ex As Exception
                                reportbug("Open With", ex)
                            End Try
                        End If
                    End If
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty third column marks a subkey entry, so its whole key is deleted; otherwise only the
    ''' named value is removed from the key path stored in the second column.
    ''' </summary>
    Private Sub Butowrpdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butowrpdel.Click
        Dim item As ListViewItem
        For Each item In LVowrp.SelectedItems
            If item.SubItems(2).Text.Length = 0 Then
                delkeytree(item.SubItems(1).Text)
            Else
                delvalue(item.SubItems(1).Text, item.SubItems(2).Text)
            End If
            item.Remove()
        Next
    End Sub

End Class
End Namespace
