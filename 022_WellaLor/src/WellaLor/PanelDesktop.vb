' Drives the desktop-icon tab: it reads settings from the Reg wrapper into checkboxes, a combo, a
' track bar and a number box, and writes them back when the user clicks or checks them. It also
' manages shell namespace entries in the registry. The Desktop, MyComputer and ControlPanel
' NameSpace keys under MD.hklmsw, plus a fixed CLSID list, fill four list views that share one
' image list. detectnamespace must run first because it fills the keys, lv and clsid fields that
' the list, delete, copy, paste and shortcut handlers index by the TCsf tab position.
' CreateSpecialFolder registers a new CLSID and then reloads every list.
Imports Microsoft.Win32
Imports System.Threading.Thread
Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Namespace WellaLor
Partial Public Class PanelDesktop
    '*************************************
    '********* DESKTOP ICON TAB **********
    '*************************************
    Private dficon, diricon As Icon : Private keys(2), clsid As String
    ''' <summary>
    ''' lv maps the TCsf tab index to its list view, and index 3 is the fixed list, which has no
    ''' NameSpace key. clip holds the CLSID strings from the last copy that had a selection.
    ''' </summary>
    Private lv(3) As ListView : Private clip As New List(Of String)

    Public Sub detect() ''phat hien Desktop icon
        '-- Checkboxes --'
        MD.currentsetting = 1 : CBnd.Checked = Reg.nd
        MD.currentsetting = 2 : CBpdv.Checked = Reg.pdv
        MD.currentsetting = 3 : CBsit.Checked = Reg.sit
        MD.currentsetting = 4 : CBardrb.Checked = Reg.ardrb
        MD.currentsetting = 5 : CBlink.Checked = Reg.link
        MD.currentsetting = 6 : Cbrsa.Checked = Reg.rsa

        MD.currentsetting = 7 : CbBorder.SelectedIndex = Reg.order
        MD.currentsetting = 8 : TrBsis.Value = Reg.sisint
        ' The label shows the stored size as "value*value", the same form TrBsis_Scroll uses for
        ' its preview.
        MD.currentsetting = 9 : Lbsis.Text = Reg.sis & "*" & Reg.sis
        MD.currentsetting = 10 : NBmci.Text = Reg.mci
        MD.currentsetting = 11
        Try : detectnamespace() : Catch : End Try
    End Sub

    Public Sub ButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsf.Click, Butsis.Click, Butmci.Click, Butorder.Click
        Try
            ' Late-bound dispatch on the control's Name, so renaming a button in the designer
            ' silently drops its case.
            Select Case sender.name
                Case "Butsf" : CreateSpecialFolder()
                ' Scrolling only previews the value; it is saved here, as the sisstr text for the
                ' current track position.
                Case "Butsis" : Reg.sis = Reg.sisstr(TrBsis.Value)
                Case "Butmci" ''mciNhom
                    ' An empty box is stored as "0" rather than passed through.
                    If NBmci.Text = "" Then NBmci.Text = "0"
                    Reg.mci = NBmci.Text
                Case "Butorder"
                    Reg.order = CbBorder.SelectedIndex
            End Select
        Catch ex As Exception
            ' Permission errors show only the MD.exc message; every other exception is reported
            ' with the panel and control names and then shown.
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then MessageBox.Show(MD.exc) : Exit Sub
            MD.reportbug(Me.Name & "," & sender.name, ex)
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Public Sub CheckboxCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBnd.CheckedChanged, CBardrb.CheckedChanged, CBlink.CheckedChanged, CBpdv.CheckedChanged, CBsit.CheckedChanged, Cbrsa.CheckedChanged
        ' detect sets Checked while MD.Loading is true, so this guard keeps those programmatic
        ' changes from writing back to Reg.
        If MD.Loading = True Then Exit Sub
        Try
            Select Case sender.name
                Case "CBnd" : Reg.nd = CBnd.Checked
                Case "CBpdv" : Reg.pdv = CBpdv.Checked
                Case "CBsit" : Reg.sit = CBsit.Checked
                Case "CBardrb" : Reg.ardrb = CBardrb.Checked
                Case "CBlink" : Reg.link = CBlink.Checked
                Case "Cbrsa" : Reg.rsa = Cbrsa.Checked
            End Select
        Catch ex As Exception
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then MessageBox.Show(MD.exc) : Exit Sub
            MD.reportbug(Me.Name & "," & sender.name, ex)
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    Private Sub TBmci_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Any character outside '0' to '9', including Backspace, is turned into an empty
        ' character.
        If e.KeyChar < "0" Or e.KeyChar > "9" Then e.KeyChar = ""
    End Sub
    Private Sub TrBsis_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrBsis.Scroll
        Lbsis.Text = Reg.sisstr(TrBsis.Value) & "*" & Reg.sisstr(TrBsis.Value)
    End Sub
    Private Sub LLbdeliconcache_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbdeliconcache.LinkClicked
        MD.rebuidIcon()
    End Sub
    Private Sub LLbrestorerecyclebin_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbrestorerecyclebin.LinkClicked
        Try
            ' This only creates the key under the Desktop NameSpace; the CLSID's own registration
            ' is not touched.
            MD.createkey(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\{645FF040-5081-101B-9F08-00AA002F954E}")
        Catch ex As Exception
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then MessageBox.Show(MD.exc) : Exit Sub
            MD.reportbug(Me.Name & "," & sender.name, ex)
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Public Sub loadlanguage()
        ' Lines are skipped until the section header, matched case-insensitively. If the header is
        ' missing, ReadLine returns Nothing at end of stream and ToUpper throws.
        Do
        Loop Until MD.readlanguage.ReadLine.ToUpper = "[DESKTOP ICON]"
        ' The line after the header is discarded.
        MD.readlanguage.ReadLine()
        ' The language file must list texts in exactly this order, one per line. "{ENTER}" becomes
        ' MD.xd, and late-bound .text needs Option Strict Off.
        Dim ctrl() As Object = {CBnd, CBpdv, CBsit, CBardrb, LLbrestorerecyclebin, CBlink, Cbrsa, Lborder, Lbiconsize, Lbmci, LLbdeliconcache, GBsf, Lbsf, GBsfvt, CBsfmc, CBsfd, CBsfcp, GBsf1, Butcopy, Butpaste, Butcreatesc}
        For Each o As Object In ctrl
            o.text = MD.readlanguage.ReadLine.Replace("{ENTER}", MD.xd)
        Next
        CbBorder.Items(5) = MD.readlanguage.ReadLine.Replace("{ENTER}", MD.xd)
        ' Tab captions are built from the translated location checkbox texts plus " #".
        TPsf1.Text = CBsfd.Text & " #"
        TPsf2.Text = CBsfmc.Text & " #"
        TPsf3.Text = CBsfcp.Text & " #"
        MD.addpic(LLbrestorerecyclebin.Text)
        MD.addpic(LLbdeliconcache.Text)
        ' The defaults in str are overwritten with the next lines, in index order.
        For c As Integer = 0 To str.Length - 1
            str(c) = MD.readlanguage.ReadLine.Replace("{ENTER}", MD.xd)
        Next
        RBsf1.Text = MD.general(2)
        RBsf2.Text = MD.general(1)
        Butdel.Text = MD.general(6)
        ' Panels are moved 6 px past the right edge of their labels, since label widths change
        ' with the translated text.
        Pn1.Location = New Point(Lbiconsize.Location.X + Lbiconsize.Width + 6, Pn1.Location.Y)
        Pn3.Location = New Point(Lbmci.Location.X + Lbmci.Width + 6, Pn3.Location.Y)
    End Sub

    '*****************************************
    Dim but1 As New Button, but2 As New Button
    Private Sub PanelDesktop_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Two buttons are created at run time, each given a panel, a caption and a fixed position,
        ' and added to this control.
        but1.PN = P1 : but1.text = "1" : but1.Location = New Point(20, 10)
        but2.PN = P2 : but2.text = "Special Folder" : but2.Location = New Point(150, 10)
        Controls.Add(but1) : Controls.Add(but2)
    End Sub

    ''' <summary>
    ''' Message texts picked by index: 0 empty name, 1 empty path, 2 no location chosen, 3 after
    ''' desktop shortcuts, 4 delete confirmation, 5 help. loadlanguage replaces them.
    ''' </summary>
    Dim str() As String = {"Bạn cần đặt tên cho thư mục", _
                           "Bạn cần chọn đường dẫn cho thư mục", _
                           "Bạn cần chọn ít nhất 1 chỗ để tạo thư mục này", _
                           "Các lối tắt đã được tạo trên bàn làm việc ,bạn có thể đặt nó ở chỗ nào tùy thích", _
                           "Bạn có chắc là muốn xóa những thư mục được chọn không ? Việc này sẽ không thể làm ngược lại", _
                           "Đừng copy 'My Documents' đến 'My Computer' và 'Control Panel'"}
    Private Sub CreateSpecialFolder()
        ' The three checks run in order, so only the first missing input is reported.
        If TBsfname.Text = "" Then MessageBox.Show(str(0)) : Exit Sub
        If TBsfpath.Text = "" Then MessageBox.Show(str(1)) : Exit Sub
        If CBsfmc.Checked = False And CBsfd.Checked = False And CBsfcp.Checked = False Then MessageBox.Show(str(2)) : Exit Sub
        Dim rd As New System.Random
        ' Only the first GUID field is random and every other field is zero. For example, Next
        ' returning 255 gives "{000000ff-0000-0000-0000-000000000000}".
        Dim g As New Guid(rd.Next(0, 268435455), 0, 0, Byte.Parse("0"), Byte.Parse("0"), Byte.Parse("0"), Byte.Parse("0"), Byte.Parse("0"), Byte.Parse("0"), Byte.Parse("0"), Byte.Parse("0"))
        Dim st As String = "{" & g.ToString & "}"
        ' The CLSID key and its subkeys are fully written before any NameSpace entry points at it.
        Dim k As RegistryKey = MD.createkey(MD.hklmsw & "Classes\CLSID\" & st)
        k.SetValue("", TBsfname.Text) : k.SetValue("InfoTip", TBsfinfo.Text)
        ' An empty icon box falls back to Explorer.exe icon index 0, and the box itself is
        ' updated.
        If TBsficon.Text = "" Then TBsficon.Text = MD.windir & "\Explorer.exe,0"
        setsubvalue(k, "DefaultIcon", "", TBsficon.Text)
        setsubvalue(k, "InProcServer32", "", "shell32.dll")
        setsubvalue(k, "InProcServer32", "ThreadingModel", "Apartment")
        ' In folder mode the path is opened through Explorer. Otherwise a path ending in ".exe" (a
        ' case-sensitive check) is run directly in quotes, and anything else goes through
        ' Explorer.
        If RBsf1.Checked = True Then
            setsubvalue(k, "Shell\Open\Command", "", "Explorer.exe  " & Chr(34) & TBsfpath.Text & Chr(34))
        ElseIf TBsfpath.Text.EndsWith(".exe") Then
            setsubvalue(k, "Shell\Open\Command", "", Chr(34) & TBsfpath.Text & Chr(34))
        Else
            setsubvalue(k, "Shell\Open\Command", "", "Explorer.exe  " & Chr(34) & TBsfpath.Text & Chr(34))
        End If
        ' The property-sheet handler subkey is named after the new CLSID itself.
        closekey(k.CreateSubKey("ShellEx\PropertySheetHandlers\" & st))
        Dim b(3) As Byte : b(0) = 0 : b(1) = 0 : b(2) = 0 : b(3) = 0
        Dim bb As Byte() = b
        setsubvalue(k, "ShellFolder", "Attributes", bb)
        k.Close()
        ' Each checked location gets an empty subkey named by the CLSID. The lists are then
        ' reloaded, so the new entry appears.
        If CBsfmc.Checked = True Then closekey(MD.createkey(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace\" & st))
        If CBsfd.Checked = True Then closekey(MD.createkey(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace\" & st))
        If CBsfcp.Checked = True Then closekey(MD.createkey(MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace\" & st))
        detectnamespace()
    End Sub
    Private Sub setsubvalue(ByVal k As RegistryKey, ByVal subkey As String, ByVal name As String, ByVal value As Object)
        ' CreateSubKey opens the subkey if it exists or creates it, and Using closes it even if
        ' SetValue throws.
        Using sk As RegistryKey = k.CreateSubKey(subkey)
            sk.SetValue(name, value)
        End Using
    End Sub
    Private Sub closekey(ByVal k As RegistryKey)
        ' Accepts Nothing, so the result of MD.createkey can be passed in directly.
        If k IsNot Nothing Then k.Close()
    End Sub

    Private Sub Butsfpath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsfpath.Click
        If RBsf1.Checked = True Then
            If FBD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then TBsfpath.Text = FBD.SelectedPath
        Else
            OFD.Filter = ""
            If OFD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then
                TBsfpath.Text = OFD.FileName
                If TBsfpath.Text.EndsWith(".exe") Then TBsficon.Text = TBsfpath.Text & ", 0"
            End If
        End If
    End Sub

    '****** TCsf **********
    Private Sub Butsficon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butsficon.Click
        BrowseIcon.ShowDialog()
        If BrowseIcon.filename <> "" Then TBsficon.Text = BrowseIcon.filename
    End Sub
    Public Sub detectnamespace()
        ' Icons are taken from Shell32.dll indexes 0 and 4 through MD.geticon.
        dficon = MD.geticon("Shell32.dll, 0") : diricon = MD.geticon("Shell32.dll, 4")
        keys(0) = MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\Desktop\NameSpace"
        keys(1) = MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\MyComputer\NameSpace"
        keys(2) = MD.hklmsw & "Microsoft\Windows\CurrentVersion\Explorer\ControlPanel\NameSpace"
        clsid = MD.hklmsw & "Classes\CLSID"
        lv(0) = LV1 : lv(1) = LV2 : lv(2) = LV3 : lv(3) = LV4
        ' Clearing the image list drops icons keyed by icon path from earlier loads before the
        ' lists refill it.
        IL.Images.Clear() : IL.Images.Add("dir", diricon)
        ' loadlist sets Checked on new items, which raises ItemChecked. Holding loaded False until
        ' all four lists are filled stops those handlers from writing to the registry.
        loaded = False
        loadlist(0) : loadlist(1) : loadlist(2) : loadgeneral() : loaded = True
    End Sub
    ''' <summary>
    ''' Lists the CLSID subkeys of keys(i) whose class is registered, using the class name as text
    ''' and the CLSID as subitem 1. i must be 0 to 2.
    ''' </summary>
    Public Sub loadlist(ByVal i As Integer)
        lv(i).Items.Clear()
        Dim k As RegistryKey = MD.openkey(keys(i), False)
        If k Is Nothing Then Exit Sub
        Dim n, d As String, l As ListViewItem, key As RegistryKey, ff As String
        ' The Desktop list reads its show/hide state from MD.nsp and the other two from
        ' MD.nonenum, the same paths the ItemChecked handlers write.
        If i = 0 Then ff = MD.nsp Else ff = MD.nonenum
        Dim ls As New List(Of String)
        ' On the Desktop list three fixed CLSIDs are listed first, before whatever subkeys exist.
        If i = 0 Then
            ls.Add("{20D04FE0-3AEA-1069-A2D8-08002B30309D}")
            ls.Add("{208D2C60-3AEA-1069-A2D7-08002B30309D}")
            ls.Add("{871C5380-42A0-1069-A2EA-08002B30309D}")
        End If
        ls.AddRange(k.GetSubKeyNames)
        k.Close()
        For Each s As String In ls
            ' Subkey names not starting with "{" are skipped; names with no key under
            ' Classes\CLSID are skipped further down.
            If s.StartsWith("{") = False Then Continue For
            key = MD.openkey(clsid & "\" & s, False)
            If Not key Is Nothing Then
                n = key.GetValue("", "")
                l = lv(i).Items.Add(n) : l.SubItems.Add(s)
                ' An item is checked when MD.getvalue, given fallback 0, yields 0 for this CLSID.
                l.Checked = MD.getvalue(ff, s, 0) = 0
                Dim k1 As RegistryKey = key.OpenSubKey("DefaultIcon")
                key.Close()
                If k1 IsNot Nothing Then
                    ' If DefaultIcon has no default value, d becomes the CLSID string and is
                    ' handed to MD.geticon with dficon as fallback. Only an empty string gets the
                    ' "dir" image.
                    d = k1.GetValue("", s)
                    k1.Close()
                    If d = "" Then l.ImageKey = "dir" Else IL.Images.Add(d, MD.geticon(d, dficon)) : l.ImageKey = d
                Else
                    l.ImageKey = "dir"
                End If
            End If
        Next
    End Sub
    Dim loaded As Boolean
    ''' <summary>
    ''' Fills LV4 from the fixed CLSID list below. Only classes registered under Classes\CLSID are
    ''' shown, and icons are resolved the same way as in loadlist.
    ''' </summary>
    Public Sub loadgeneral()
        Dim t() As String = { _
            "{1f4de370-d627-11d1-ba4f-00a0c91eedba}", _
            "{ff393560-c2a7-11cf-bff4-444553540000}", _
            "{871c5380-42a0-1069-a2ea-08002b30309d}", _
            "{20d04fe0-3aea-1069-a2d8-08002b30309d}", _
            "{450d8fba-ad25-11d0-98a8-0800361b1103}", _
            "{208d2c60-3aea-1069-a2d7-08002b30309d}", _
            "{afdb1f70-2a4c-11d2-9039-00c04f8eeb3e}", _
            "{7be9d83c-a729-4d97-b5a7-1b7313c39e0a}", _
            "{645ff040-5081-101b-9f08-00aa002f954e}", _
            "{e17d4fc0-5564-11d1-83f2-00a0c90dc849}", _
            "{48e7caab-b918-4e58-a94d-505519c795dc}", _
            "{7bd29e00-76c1-11cf-9dd0-00a0c9034933}", _
            "{bdeadf00-c265-11d0-bced-00a0c90ab50f}", _
            "{d20ea4e1-3957-11d2-a40b-0c5020524153}", _
            "{d20ea4e1-3957-11d2-a40b-0c5020524152}", _
            "{7007acc7-3202-11d1-aad2-00805fc1270e}", _
            "{2227a280-3aea-1069-a2de-08002b30309d}", _
            "{e211b736-43fd-11d1-9efb-0000f8757fcd}", _
            "{d6277990-4c6a-11cf-8d87-00aa0060f5bf}", _
            "{6dfd7c5c-2451-11d3-a299-00c04f8ef6af}", _
            "{0df44eaa-ff21-4412-828e-260a8728e7f1}", _
            "{7a9d77bd-5403-11d2-8785-2e0420524153}", _
            "{d4480a50-ba28-11d1-8e75-00c04fa31a86}", _
            "{85bbd920-42a0-1069-a2e4-08002b30309d}", _
            "{2559a1f5-21d7-11d4-bdaf-00c04f60b9f0}", _
            "{2559a1f1-21d7-11d4-bdaf-00c04f60b9f0}", _
            "{2559a1f4-21d7-11d4-bdaf-00c04f60b9f0}", _
            "{2728520d-1ec8-4c68-a551-316b684c4ea7}", _
            "{2559a1f3-21d7-11d4-bdaf-00c04f60b9f0}", _
            "{2559a1f0-21d7-11d4-bdaf-00c04f60b9f0}", _
            "{2559a1f2-21d7-11d4-bdaf-00c04f60b9f0}"}
        ' LV4 has no ItemChecked handler, so checking items here writes nothing.
        LV4.Items.Clear()
        For Each v As String In t
            Dim key As RegistryKey = MD.openkey(clsid & "\" & v, False)
            If key IsNot Nothing Then
                Dim n As String = key.GetValue("", "")
                Dim l As ListViewItem = LV4.Items.Add(n) : l.SubItems.Add(v)
                Dim k1 As RegistryKey = key.OpenSubKey("DefaultIcon")
                key.Close()
                If k1 IsNot Nothing Then
                    Dim d As String = k1.GetValue("", v)
                    k1.Close()
                    If d = "" Then l.ImageKey = "dir" Else IL.Images.Add(d, MD.geticon(d, dficon)) : l.ImageKey = d
                Else
                    l.ImageKey = "dir"
                End If
            End If
        Next
    End Sub
    Private Sub lv1_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LV1.ItemChecked
        If loaded = False Then Exit Sub
        ' Checking deletes the CLSID's value from MD.nsp, and unchecking writes 1 there.
        ' Registry.SetValue needs MD.nsp to be a full path starting with a root hive name.
        If e.Item.Checked = True Then MD.delvalue(MD.nsp, e.Item.SubItems(1).Text) Else Registry.SetValue(MD.nsp, e.Item.SubItems(1).Text, 1)
    End Sub
    Private Sub lv2_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LV2.ItemChecked
        If loaded = False Then Exit Sub
        ' Same as the Desktop list, but the value is kept under MD.nonenum.
        If e.Item.Checked = True Then MD.delvalue(MD.nonenum, e.Item.SubItems(1).Text) Else Registry.SetValue(MD.nonenum, e.Item.SubItems(1).Text, 1)
    End Sub
    Private Sub lv3_ItemChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckedEventArgs) Handles LV3.ItemChecked
        If loaded = False Then Exit Sub
        If e.Item.Checked = True Then MD.delvalue(MD.nonenum, e.Item.SubItems(1).Text) Else Registry.SetValue(MD.nonenum, e.Item.SubItems(1).Text, 1)
    End Sub
    Sub delsf(ByVal i As Integer)
        ' The default button is No (Button2), so pressing Enter cancels.
        If MessageBox.Show(str(4), "!!!", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2) = DialogResult.Yes Then
            For Each l As ListViewItem In lv(i).SelectedItems
                ' The whole NameSpace subkey is deleted with its children, and then the item is
                ' removed from the view.
                MD.delkeytree(keys(i) & "\" & l.SubItems(1).Text) : l.Remove()
            Next
        End If
    End Sub
    Private Sub TCsf_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TCsf.SelectedIndexChanged
        Select Case TCsf.SelectedIndex
            ' Tab 3 has no keys entry, so delete and paste are disabled there to keep keys(3) from
            ' being indexed.
            Case 3 : Butdel.Enabled = False : Butpaste.Enabled = False
            Case Else : Butdel.Enabled = True : Butpaste.Enabled = True
        End Select
    End Sub
    Private Sub Butdel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        delsf(TCsf.SelectedIndex)
    End Sub

    Private Sub Butcopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcopy.Click
        Dim i As Integer = TCsf.SelectedIndex
        ' With no selection, the clip keeps its previous contents.
        If lv(i).SelectedItems.Count > 0 Then
            clip.Clear()
            For Each l As ListViewItem In lv(i).SelectedItems
                clip.Add(l.SubItems(1).Text)
            Next
        End If
    End Sub
    Private Sub Butpaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butpaste.Click
        Dim i As Integer = TCsf.SelectedIndex
        For Each s As String In clip
            ' An empty NameSpace subkey is created in the current tab for each copied CLSID; the
            ' lists are then reloaded.
            MD.createkey(keys(i) & "\" & s)
        Next
        detectnamespace()
    End Sub

    Private Sub Buthelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buthelp.Click
        MessageBox.Show(str(5))
    End Sub

    Private Sub Butcreatesc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcreatesc.Click
        Dim i As Integer = TCsf.SelectedIndex
        For Each l As ListViewItem In lv(i).SelectedItems
            ' Creates a folder named "name.{CLSID}" on the desktop; for example, "Tools" with
            ' CLSID {x} gives Desktop\Tools.{x}. It works on tab 3 too, because it only reads lv.
            My.Computer.FileSystem.CreateDirectory(My.Computer.FileSystem.SpecialDirectories.Desktop & "\" & l.Text & "." & l.SubItems(1).Text)
        Next
        ' The message is shown however many items were selected, including none.
        MessageBox.Show(str(3))
    End Sub

    Private Sub LLbappearance_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LLbappearance.LinkClicked
        ' Opens desk.cpl through rundll32's Control_RunDLL with the tab argument given.
        Interaction.Shell("rundll32.exe shell32.dll,Control_RunDLL desk.cpl,,2", AppWinStyle.NormalFocus)
    End Sub

End Class
End Namespace
