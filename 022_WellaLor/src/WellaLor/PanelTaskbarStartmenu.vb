Namespace WellaLor
Public Class PanelTaskbarStartmenu
    Private str() As String = {"Tập tin EXE|*.exe", "Bạn chưa đặt tên"}
    Dim but1 As New Button
    Dim but2 As New Button

    Sub detect()
        'Start Menu
        currentsetting = 1           'Start Menu MSD
        ' NUDmsd accepts 0 to 65535; this assignment has no fallback.
        NUDmsd.Value = CInt(Reg.msd)
        currentsetting = 2           'Start Menu Điều khiển kiểu cũ
        CBnssm.Checked = Reg.nssm
        currentsetting = 3           'Start Menu Ẩn người dùng
        CBnunism.Checked = Reg.nunism
        currentsetting = 4           'Start Menu Ẩn những chương trình được gắn
        CBnsmpl.Checked = Reg.nsmpl
        currentsetting = 5           'Start Menu Ẩn phần thính hành trước đây
        CBnsmmsupl.Checked = Reg.nsmmsupl
        currentsetting = 6           'Start Menu Ẩn phần All Program
        CBnsmmp.Checked = Reg.nsmmp
        currentsetting = 7           'Start Menu Ẩn phần Đăng xuất
        CBsml.Checked = Reg.sml
        currentsetting = 8           'Start Menu Ẩn phần Tắt nguồn
        CBnc.Checked = Reg.nc
        currentsetting = 9           'Start Menu Ẩn phần Giúp đỡ
        CBnsmh.Checked = Reg.nsmh
        currentsetting = 10           'Start Menu Ẩn phần Tìm kiếm
        CBnf.Checked = Reg.nf
        currentsetting = 11           'Start Menu Ẩn phần Chạy...
        CBnr.Checked = Reg.nr
        currentsetting = 12          'Start Menu Ẩn những chương trình chung
        CBncg.Checked = Reg.ncg
        currentsetting = 13          'Start Menu Ẩn phần Thư mục con
        CBnsmsf.Checked = Reg.nsmsf
        currentsetting = 14          'Start Menu Ẩn My Documents
        CBnsmmd.Checked = Reg.nsmmd
        currentsetting = 15          'Start Menu Ẩn My Pictures
        CBnsmmpt.Checked = Reg.nsmmpt
        currentsetting = 16          'Start Menu Ẩn My Music
        CBnsmmm.Checked = Reg.nsmmm
        currentsetting = 17          'Start Menu Ẩn Tài liệu thường dùng
        CBnrdm.Checked = Reg.nrdm
        currentsetting = 18          'Start Menu Ẩn Ưa thích
        CBnfm.Checked = Reg.nfm
        currentsetting = 19          'Start Menu Ẩn My Computer
        CBsmmc.Checked = Reg.smmc
        currentsetting = 20          'Start Menu Ẩn My Network Place
        CBnsmnp.Checked = Reg.nsmnp
        currentsetting = 21          'Start Menu Ẩn phần Chọn chương trình mặc định
        CBnsmcp.Checked = Reg.nsmcp
        currentsetting = 22          'Start Menu Ẩn phần Kết nối
        CBnnc.Checked = Reg.nnc
        currentsetting = 23          'Start Menu Ẩn phần Hiện những kết nối của điều khiển , máy in và fax
        CBnsf.Checked = Reg.nsf
        'Thanh tác vụ
        currentsetting = 24          'Thanh tác vụ Ẩn thanh Toolbar trên thanh tác vụ
        CBntot.Checked = Reg.ntot
        currentsetting = 25          'Thanh tác vụ Ẩn tất cả các Icon trong System Tray
        CBntid.Checked = Reg.ntid
        currentsetting = 26          'Thanh tác vụ Khóa thanh tác vụ , nhấp chuột phải vào nó rồi vào menu Lock Taskbar sẽ mất nếu nó được chọn
        CBltb.Checked = Reg.ltb
        currentsetting = 27           'Thanh tác vụ Ẩn ContextMenu trên thaanh tác vụ
        CBntcm.Checked = Reg.ntcm
        currentsetting = 28           'Thanh tác vụ Hiện BalloonTip trên thanh tác vụ
        CBebt.Checked = Reg.ebt
        currentsetting = 29           'Thanh tác vụ Ẩn Đồng hồ trên thanh tác vụ
        CBHideClock.Checked = Reg.HideClock
        currentsetting = 30           'Thanh tác vụ Thay đổi kích thước các nút trên Taskbar , mặc định là 12000
        ' NUDmw only accepts 1 to 12000, and the Value setter throws if the stored width is
        ' outside that range. A value that cannot be converted also throws. Either way the box
        ' falls back to 12000.
        Try
            NUDmw.Value = CInt(Reg.mw)
        Catch
            NUDmw.Value = 12000
        End Try

        currentsetting = 31           'Thanh tác vụ Ngày ( ngắn )
        TBsd.Text = Reg.sd
        currentsetting = 32           'Thanh tác vụ Ngày ( dài )
        TBld.Text = Reg.ld
        currentsetting = 33           'Thanh tác vụ Thời gian
        TBtf.Text = Reg.tf
        currentsetting = 34           'Start Menu Tên
        TBemname.Text = Reg.emname
        currentsetting = 35           'Start Menu Tên chương trình
        TBemcmd.Text = Reg.emcmd
        currentsetting = 36           'Start Menu Đường dẫn biểu tượng
        TBemicon.Text = Reg.emicon
        currentsetting = 37           'Start Menu Thông tin trên Menu
        TBeminfo.Text = Reg.eminfo
    End Sub
    Sub ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butmsd.Click, _
    Butmw.Click, Buttimeformatok.Click, Butem.Click, Butemdel.Click
        Try

            ' Cases match the designer Name strings. Butreset relies on the name "Buttimeformatok"
            ' when it calls this method directly.
            Select Case sender.name
                Case "Butmsd"                'Start Menu Hiện MSD
                    Reg.msd = NUDmsd.Value.ToString
                Case "Butmw"
                    Reg.mw = NUDmw.Value
                Case "Buttimeformatok"       'Thanh tác vụ Đồng hồ
                    ' The three clock formats are always saved together, even if only one box was
                    ' edited.
                    Reg.sd = TBsd.Text
                    Reg.ld = TBld.Text
                    Reg.tf = TBtf.Text
                Case "Butem"                 'Start Menu Menu bên phải Start Menu
                    ExtraMenu()
                Case "Butemdel"              'Start Menu Xoá Menu bên phải Start Menu
                    ' This CLSID must stay the same as the one ExtraMenu writes. If the key is
                    ' already gone, DeleteSubKeyTree throws ArgumentException, which takes the
                    ' general branch below.
                    Microsoft.Win32.Registry.ClassesRoot.DeleteSubKeyTree("CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}")
            End Select
        Catch ex As Exception
            ' Permission errors show the shared exc message and are not reported. Every other
            ' error is reported with the panel name and sender name, then shown.
            If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                MessageBox.Show(exc)
            Else
                reportbug(Me.Name & "," & sender.name, ex)
                MessageBox.Show(ex.Message)
            End If
        End Try
    End Sub

    Sub CheckboxCheck(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBnssm.CheckedChanged, _
    CBnunism.CheckedChanged, CBnsmmp.CheckedChanged, CBsml.CheckedChanged, CBnc.CheckedChanged, _
    CBnsmh.CheckedChanged, CBnf.CheckedChanged, CBnr.CheckedChanged, CBnsmpl.CheckedChanged, _
    CBnsmmsupl.CheckedChanged, CBncg.CheckedChanged, _
    CBnsmsf.CheckedChanged, CBnsmmd.CheckedChanged, CBnsmmpt.CheckedChanged, CBnsmmm.CheckedChanged, _
    CBnrdm.CheckedChanged, CBnfm.CheckedChanged, CBsmmc.CheckedChanged, CBnsmnp.CheckedChanged, CBnsmcp.CheckedChanged, _
    CBnnc.CheckedChanged, CBnsf.CheckedChanged, CBntcm.CheckedChanged, CBntid.CheckedChanged, CBebt.CheckedChanged, _
    CBltb.CheckedChanged, CBntot.CheckedChanged, CBHideClock.CheckedChanged
        ' Changes made while Loading is true are not written back, so filling the boxes from the
        ' registry in detect does not save them again.
        If Not Loading Then
            Try
                ' Dispatch is by control Name string, so renaming a checkbox in the designer
                ' silently stops it from saving.
                Select Case sender.name
                    Case "CBnssm"                       'Start Menu Bắt buộc sử dụng Start Menu kiểu cũ
                        Reg.nssm = sender.checked
                    Case "CBnunism"                     'Start Menu Ẩn tên người dùng
                        Reg.nunism = sender.checked
                    Case "CBnsmmp"                      'Start Menu Ẩn All Program
                        Reg.nsmmp = sender.checked
                    Case "CBsml"                        'Start Menu Ẩn nút logoff
                        Reg.sml = sender.checked
                    Case "CBnc"                         'Start Menu Ẩn nút shutdown
                        Reg.nc = sender.checked
                    Case "CBnsmh"                       'Start Menu Ẩn phần Giúp đỡ
                        Reg.nsmh = sender.checked
                    Case "CBnf"                         'Start Menu Ẩn phần Tìm kiếm
                        Reg.nf = sender.checked
                    Case "CBnr"                         'Start Menu Ẩn phần Chạy...
                        Reg.nr = sender.checked
                    Case "CBnsmpl"                      'Start Menu Ẩn những chương trình được gắn
                        Reg.nsmpl = sender.checked
                    Case "CBnsmmsupl"                   'Start Menu Ẩn phần hay dùng
                        Reg.nsmmsupl = sender.checked
                    Case "CBncg"                        'Start Menu Ẩn những chương trình chung
                        Reg.ncg = sender.checked
                    Case "CBnsmsf"
                        Reg.nsmsf = sender.checked
                    Case "CBnsmmd"                      'Start Menu Ẩn My Documents
                        Reg.nsmmd = sender.checked
                    Case "CBnsmmpt"                     'Start Menu Ẩn My Pictures
                        Reg.nsmmpt = sender.checked
                    Case "CBnsmmm"                      'Start Menu Ẩn My Music
                        Reg.nsmmm = sender.checked
                    Case "CBnrdm"                       'Start Menu Ẩn Những tài liệu thường dùng
                        Reg.nrdm = sender.checked
                    Case "CBnfm"                        'Start Menu Ẩn Ưa thích
                        Reg.nfm = sender.checked
                    Case "CBsmmc"                       'Start Menu Ẩn My Computer
                        Reg.smmc = sender.checked
                    Case "CBnsmnp"                      'Start Menu Ẩn My Network Places
                        Reg.nsmnp = sender.checked
                    Case "CBnsmcp"                      'Start Menu Ẩn các Chương trình mặc định
                        Reg.nsmcp = sender.checked
                    Case "CBnnc"                        'Start Menu Ẩn Những kết nối
                        Reg.nnc = sender.checked
                    Case "CBnsf"                        'Start Menu Ẩn Hiện kết nối của Control Panel , máy in và fax
                        Reg.nsf = sender.checked
                    Case "CBntcm"                       'Không cho menu xuật hiện khi nhấp phải lên TaskBar
                        Reg.ntcm = sender.checked
                    Case "CBntid"                       'Thanh tác vụ dấu tất cả các Icon có trong System Tray
                        Reg.ntid = sender.checked
                    Case "CBebt"                        'Thanh tác vụ hiện BalloonTip
                        Reg.ebt = sender.checked
                    Case "CBltb"                        'Mất menu lock TaskBar
                        Reg.ltb = sender.checked
                    Case "CBntot"                       'Xóa Toolbar trên thanh TaskBar
                        Reg.ntot = sender.checked
                    Case "CBHideClock"                  'Xóa Đồng hồ trên thanh TaskBar
                        Reg.HideClock = sender.checked
                End Select
            Catch ex As Exception
                If ex.GetType.Name = "SecurityException" Or ex.GetType.Name = "UnauthorizedAccessException" Then
                    MessageBox.Show(exc)
                Else
                    reportbug(Me.Name & "," & sender.name, ex)
                    MessageBox.Show(ex.Message)
                End If
            End Try
        End If
    End Sub

    Private Sub Butemcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butemcmd.Click
        OFD.Filter = "*.exe|*.exe"
        ' Any result other than Cancel takes the chosen file name.
        If OFD.ShowDialog <> Windows.Forms.DialogResult.Cancel Then TBemcmd.Text = OFD.FileName
    End Sub
    Private Sub Butemicon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butemicon.Click
        BrowseIcon.ShowDialog()
        ' An empty filename means nothing was picked, so the current icon text is kept.
        If BrowseIcon.filename <> "" Then TBemicon.Text = BrowseIcon.filename
    End Sub

    Private Sub ExtraMenu()
        ' A name is required; nothing is written without one.
        If TBemname.Text = "" Then
            MessageBox.Show(str(1))
            Exit Sub
        End If
        If TBemicon.Text = "" Then
            ' The extension check ignores case, so "app.EXE" also uses the file's own
            ' icon. For "C:\Tools\app.exe" the icon becomes "C:\Tools\app.exe,0", the file's first
            ' icon.
            If String.Equals(System.IO.Path.GetExtension(TBemcmd.Text), ".exe", StringComparison.OrdinalIgnoreCase) Then
                TBemicon.Text = TBemcmd.Text & ",0"
            Else
                TBemicon.Text = windir & "\Explorer.exe,0"
            End If
        End If
        ' Registry.SetValue creates the whole key path if it is missing, so this runs before the
        ' name, info, command and icon are stored under it.
        Microsoft.Win32.Registry.SetValue("HKEY_CLASSES_ROOT\CLSID\{2559a1f6-21d7-11d4-bdaf-00c04f60b9f0}\Instance\InitPropertyBag", "Param1", "")
        Reg.emname = TBemname.Text
        Reg.eminfo = TBeminfo.Text
        Reg.emcmd = TBemcmd.Text
        Reg.emicon = TBemicon.Text
    End Sub

    Private Sub Butreset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butreset.Click
        TBsd.Text = "M/d/yyyy"
        TBld.Text = "dddd, MMMM dd, yyyy"
        TBtf.Text = "h:mm:ss tt"
        ' The defaults are saved at once through the same path as the OK button, not just shown.
        ButtonClick(Buttimeformatok, Nothing)
    End Sub

    Sub PanelTaskbarStartmenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Both panels share the same location and size, so they overlap. but1 is tied to
        ' Pnstartmenu and but2 to Pntaskbar through PN.
        but1.PN = Pnstartmenu
        but1.Location = New Point(20, 10)
        but1.text = "Start Menu"
        but2.PN = Pntaskbar
        but2.Location = New Point(150, 10)
        but2.text = "Thanh tác vụ"
        Me.Controls.Add(but1)
        Me.Controls.Add(but2)
    End Sub
    Sub loadlanguage()
        ' Lines are skipped until the section header, compared case-insensitively. If the header
        ' is absent, ReadLine returns Nothing at end of file and ToUpper throws.
        Do
        Loop Until readlanguage.ReadLine.ToUpper = "[TASKBAR STARTMENU]"
        ' The line right after the header is read and discarded.
        readlanguage.ReadLine()
        Dim obj As Object
        For Each obj In {but1, but2, Lbmsd, CBnssm, GBsm, CBnunism, CBnsmmp, CBsml, CBnc, CBnsmh, CBnf, CBnr, CBnsmpl, CBnsmmsupl,
        CBnsmsf, CBncg, CBnsmmd, CBnsmmpt, CBnsmmm, CBnrdm, CBnfm, CBsmmc, _
        CBnsmnp, CBnsmcp, CBnnc, CBnsf, GBem, Lbem, CBntcm, CBntid, CBebt, CBltb, CBntot, _
        CBHideClock, Lbmw, GBtime, Lbnote, Lbtimeformat}
            ' One line is read per control, in the order of this array, so the array order must
            ' match the line order of the language section exactly.
            obj.text = readlanguage.ReadLine.Replace("{ENTER}", vbCrLf)
        Next
        str(0) = general(16)
        ' The message for a missing menu name is the line that follows the last control's text.
        str(1) = readlanguage.ReadLine.Replace("{ENTER}", vbCrLf)
        ' Translated labels change width, so each input panel is moved to 6 px right of its label.
        ' For example, Lbmsd at X=23 with width 164 puts Pn1 at X=193, the designer position.
        Pn1.Location = New Point(Lbmsd.Location.X + Lbmsd.Width + 6, Pn1.Location.Y)
        Pn2.Location = New Point(Lbem.Location.X + Lbem.Width + 6, Pn2.Location.Y)
        Pn3.Location = New Point(Lbmw.Location.X + Lbmw.Width + 6, Pn3.Location.Y)
        Pn4.Location = New Point(Lbtimeformat.Location.X + Lbtimeformat.Width + 6, Pn4.Location.Y)
        but1.Refresh()
        but2.Refresh()
    End Sub
End Class
End Namespace
