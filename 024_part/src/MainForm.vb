' Provides a settings window for a shell extension. It registers or removes the extension's COM
' classes and the registry entries that hook them into Explorer, edits an appearance tree whose
' check state and labels are stored as "flag|label" strings, and edits a tree of custom menu
' entries kept as nested registry subkeys. On load, the registry is read into the controls while
' the flags FlagOnLoad and FlagChange suppress the change handlers. After that, each checkbox or
' tree edit writes straight back to the registry. The custom menu is the exception: it is edited
' in memory on TreeNode.Tag objects and only written when its OK button rebuilds the whole key.
Imports Microsoft.Win32
Imports System.IO
Imports System.Runtime.InteropServices

Partial Friend NotInheritable Class MainForm
    Implements IMenuVisitor

    ''' <summary>
    ''' Bytes per megabyte (2^20). Physical memory divided by this gives whole megabytes; for
    ''' example, 4294967296 bytes gives 4096.
    ''' </summary>
    Const megaByte As Integer = 1048576
    ''' <summary>
    ''' Key holding one value per appearance node, named after TreeNode.Name. Each value is a check
    ''' flag, optionally followed by a pipe and a custom label, such as "1" or "0|Copy path".
    ''' </summary>
    Dim WellaLor As RegistryKey = RegistryHelper.CreateKey(ContextMenuRegistryPaths.AppearanceKey)
    Dim WellaLor_Settings As RegistryKey = RegistryHelper.CreateKey(ContextMenuRegistryPaths.SettingsKey)
    ''' <summary>
    ''' Root of the custom menu tree. Butcmok_Click deletes and recreates it, then reassigns this
    ''' field, so any other reference to the old key becomes stale.
    ''' </summary>
    Dim WellaLor_Custom As RegistryKey = RegistryHelper.CreateKey(ContextMenuRegistryPaths.CustomKey)

    ''' <summary>
    ''' Flat snapshot of every node in TV, taken once in LoadGeneralSetting. Both butlang_Click and
    ''' Load_TreeView_FM walk it, so LoadGeneralSetting must run before either one.
    ''' </summary>
    Dim TreeView_Ori() As System.Windows.Forms.TreeNode

    'Các biến cờ
    Dim FlagChange As Boolean
    ''' <summary>
    ''' True while LoadAppearance fills the controls, so the CheckedChanged and ValueChanged
    ''' handlers do not write the registry values they were just loaded from.
    ''' </summary>
    Dim FlagOnLoad As Boolean

    'Class lưu trữ registry
    Dim RtLib As New RegistrySettings(RegistryHelper.CreateKey(ContextMenuRegistryPaths.ContextMenuKey))

    ''' <summary>
    ''' Class IDs the extension registers. KeyExists requires all of them under CLSID, and
    ''' uninstalling deletes each one. The first is the context menu handler, the ...11/...12/...13
    ''' ones are the three overlay identifiers, and ...21 is the column handler, as the Set methods
    ''' below use them.
    ''' </summary>
    Dim COM_GUID() As String = {"{26121986-0000-0000-0000-000000000001}", _
                                "{26121986-0000-0000-0000-000000000011}", _
                                "{26121986-0000-0000-0000-000000000012}", _
                                "{26121986-0000-0000-0000-000000000013}", _
                                "{26121986-0000-0000-0000-000000000021}"}

    Sub New()

        ' Lệnh gọi này là bắt buộc đối với trình thiết kế.
        InitializeComponent()

    End Sub

#Region "Sự kiện - OnLoad - Close"
    ''' <summary>
    ''' The order of steps matters. Texts and layout are applied, and the form is handed to
    ''' FormRegistry, before any value is loaded. The checkboxes are bound to RtLib before
    ''' InitValues calls RtLib.LoadControls, so those bindings already exist when values are loaded.
    ''' The base OnLoad, which raises the Load event, runs last, after every control holds its
    ''' stored value.
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        ContextHelper1.ApplyTexts()
        FormLayout1.Arrange()

        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)

        'Khởi tạo giá trị
        RtLib.BindCheckBox(CBOwnerDraw, "OwnerDraw", True, True)
        RtLib.BindCheckBox(CBShowDesc, "ShowDescription", True, True)
        RtLib.BindCheckBox(CBShowIcon, "ShowIcon", True, True)

        InitValues()

        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' The language list comes first so the current language can be selected. The editor combos are
    ''' then set to default indices that match the enums: type 0 is OpenFolder and priority 3 is
    ''' NormalPriority.
    ''' </summary>
    Private Sub InitValues()
        LoadLanguageList() 'Nạp danh sách ngôn ngữ

        RtLib.LoadControls() 'Nạp giá trị
        LoadAppearance() 'Nạp giao diện
        LoadGeneralSetting() 'Nạp cấu hình chung

        CbBtype.SelectedIndex = 0
        CbBwinstyle.SelectedIndex = 0
        CbBpri.SelectedIndex = 3
    End Sub

#End Region

#Region "Hàm chung"
    'Hộp thoại giúp đỡ
    Private Sub Buthelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Buthelp.Click
        HelpLauncher.ShowHelp("ShellContextMenu")
    End Sub

#End Region


#Region "Vùng Shell Extension"
    ''' <summary>
    ''' Choosing "Việt Nam" deletes every stored appearance value, so Load_TreeView_FM falls back to
    ''' checked nodes with their built-in texts, and it also removes ChecksumFileSize. Any other
    ''' language takes new labels from its config sections and keeps each node's existing check
    ''' flag.
    ''' </summary>
    Private Sub butlang_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butlang.Click
        'Chọn ngôn ngữ
        Dim SNgonNgu As String = CbBlang.Text
        If SNgonNgu = "Việt Nam" Then 'Nếu là tiếng Việt

            For Each A As System.Windows.Forms.TreeNode In TreeView_Ori
                'Xóa ghi chú cũ đi
                WellaLor.DeleteValue(A.Name, False)
            Next

            ' The value name is passed in an array so the helper can delete several names under
            ' one key at once.
            RegistryHelper.DeleteValues("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler", {"ChecksumFileSize"})

        Else

            ' Each setting key names an appearance node. A missing stored value becomes "1|label"
            ' (checked). An existing one keeps its first character, the flag, so "0|Copy path"
            ' turns into "0|" plus the translated text.
            Dim WLan As ConfigNode = ShellExtensionHost.LoadLanguage(SNgonNgu, "RTShellExt.ContextMenu")
            For Each A As ConfigNode.Setting In WLan.Settings
                Dim Element As String = A.Key
                If Not String.IsNullOrEmpty(Element) Then
                    Dim Value As String = WellaLor.GetValue(Element) ' Lấy giá trị hiện thời
                    If String.IsNullOrEmpty(Value) Then
                        WellaLor.SetValue(Element, "1|" & A.Value)
                    Else
                        ' Value(0) is the flag character. Only the label after the pipe is
                        ' replaced, so switching language never changes which items are shown.
                        WellaLor.SetValue(Element, Value(0) & "|" & A.Value)
                    End If
                End If
            Next

            'Viết lại giá trị cho column handler
            Dim RegColumnHandler As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\SampleVendor\WellaLor\ColumnHandler")

            ' Column handler texts are only rewritten for names that already have a non-empty
            ' value, so translation never creates new entries under ColumnHandler.
            Dim WlanHandler As ConfigNode = ShellExtensionHost.LoadLanguage(SNgonNgu, "RTShellExt.ColumnHandler")
            For Each A As ConfigNode.Setting In WlanHandler.Settings

                Dim Element As String = A.Key
                If Not String.IsNullOrEmpty(Element) Then
                    Dim Value As String = RegColumnHandler.GetValue(Element) ' Lấy giá trị hiện thời
                    If Not String.IsNullOrEmpty(Value) Then
                        RegColumnHandler.SetValue(Element, A.Value)
                    End If
                End If
            Next

        End If
        ' Reapplies the stored flags and labels to the tree nodes. FlagChange is raised inside
        ' that method, so no AfterCheck write-back happens.
        Load_TreeView_FM()
    End Sub

    Private Sub LoadLanguageList()
        ' The combo shows language names, and the selected text is later passed back to
        ' ShellExtensionHost.LoadLanguage when the language button is pressed.
        For Each A As ShellExtensionHost.LanguageItem In ShellExtensionHost.GetLanguageList
            CbBlang.Items.Add(A.LanguageName)
        Next
        CbBlang.Text = ShellExtensionHost.GetCurrentLanguage
    End Sub
#Region "Hàm giao diện - Shell Extension"
    'Chương trình khởi tạo
    Private Sub LoadAppearance()
        ' Raised before any checkbox is set, because each assignment below fires a CheckedChanged
        ' handler that would otherwise register or delete the matching entry.
        FlagOnLoad = True

        CBse.Checked = KeyExists()
        CBCM.Checked = RegTypeExists()
        CBCmLnk.Checked = ContextMenuExists()
        CBIOJt.Checked = IconOverlayJtExists()
        CBIOHl.Checked = IconOverlayHlinkExists()
        CBIOAsm.Checked = IconOverlayAssemblyExists()
        ' The filter checkbox and its text come from HKCU, while the overlays themselves are read
        ' from HKLM.
        CBIOAsmFilter.Checked = GetNET_Assembly_Filter()

        TBIOAsmFilter.Text = NetAsmFilter
        CBCH.Checked = ColumnHandlerExists()

        'Thiết lập ngưỡng
        Dim NguongCksize As Integer = GetChecksumLargerSize()
        ' -1 means no threshold is stored. A default of 10 MB is written; the stored one is shown.
        If NguongCksize = -1 Then
            ' When no threshold is stored, GetChecksumLargerSize returns -1, 10 is written, and it
            ' is read back to show the stored value.
            SetChecksumLargerSize(10)
        End If
        NUDCSsize.Value = GetChecksumLargerSize()

        'Đổi phương pháp check sum
        CbBCs.SelectedIndex = GetChecksumMethod()

        ' From here on, every checkbox, numeric and combo change is written to the registry
        ' immediately.
        FlagOnLoad = False
    End Sub

    ''' <summary>
    ''' Returns True only when every ID in COM_GUID has a CLSID subkey. The first missing one
    ''' short-circuits to False.
    ''' </summary>
    Private Function KeyExists() As Boolean   'Test sự tồn tại của key
        For Each fSubkey As String In COM_GUID
            If Registry.ClassesRoot.OpenSubKey("CLSID\" & fSubkey) Is Nothing Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Registers or unregisters the extension assembly for COM. SetCodeBase records the file path,
    ''' so the shell can load it from the application folder. Registration errors are reported in a
    ''' message box rather than thrown.
    ''' </summary>
    Private Sub SetupWellaLorShellExt(ByVal Register As Boolean)
        Dim reg As New RegistrationServices
        Dim asm As System.Reflection.Assembly
        ' The suite's shell extension (028's ShellExtension.exe) is expected next to the application.
        asm = System.Reflection.Assembly.LoadFile(AppPaths.ApplicationFolder & "\ShellExtension.exe")
        If Register = True Then

            Try
                reg.RegisterAssembly(asm, AssemblyRegistrationFlags.SetCodeBase)
            Catch exp As Exception
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else

            Try
                ' After the COM unregistration, each CLSID tree is deleted on its own. An error
                ' for one ID is swallowed so the loop still reaches the rest.
                reg.UnregisterAssembly(asm)

                For Each fSubkey As String In COM_GUID

                    Try
                        Registry.ClassesRoot.DeleteSubKeyTree("CLSID\" & fSubkey)
                    Catch Exp As Exception

                    End Try

                Next

            Catch exp As Exception
                MessageBox.Show(exp.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If
    End Sub

#End Region

#Region "Hàm giao diện - Context Menu"

    'Kiểm tra sự tồn tại của Context Menu Handler
    Private Function RegTypeExists() As Boolean
        ' The handler counts as installed only if all three hooks (folders, folder background and
        ' all files) point at this class ID. Registry.GetValue yields Nothing for a missing key or
        ' "" for a missing value, and neither one matches.
        Const fSubkey As String = "{26121986-0000-0000-0000-000000000001}"

        If Registry.GetValue("HKEY_CLASSES_ROOT\Folder\shellex\ContextMenuHandlers\WellaLor", "", "") = fSubkey AndAlso _
            Registry.GetValue("HKEY_CLASSES_ROOT\Directory\Background\shellex\ContextMenuHandlers\WellaLor", "", "") = fSubkey AndAlso _
            Registry.GetValue("HKEY_CLASSES_ROOT\*\shellex\ContextMenuHandlers\WellaLor", "", "") = fSubkey Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True writes the class ID as the default value of the three handler keys that RegTypeExists
    ''' checks. False deletes those keys, and the False flag on DeleteSubKey means absent keys raise
    ''' no error.
    ''' </summary>
    Private Sub SetRegContextMenuHandler(ByVal RegType As Boolean)
        Try
            If RegType = True Then
                Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shellex\ContextMenuHandlers\WellaLor", "", "{26121986-0000-0000-0000-000000000001}")
                Registry.SetValue("HKEY_CLASSES_ROOT\Directory\Background\shellex\ContextMenuHandlers\WellaLor", "", "{26121986-0000-0000-0000-000000000001}")
                Registry.SetValue("HKEY_CLASSES_ROOT\*\shellex\ContextMenuHandlers\WellaLor", "", "{26121986-0000-0000-0000-000000000001}")
            Else
                Dim rgWellaLor As RegistryKey = Registry.ClassesRoot

                rgWellaLor.DeleteSubKey("Folder\shellex\ContextMenuHandlers\WellaLor", False)
                rgWellaLor.DeleteSubKey("Directory\Background\shellex\ContextMenuHandlers\WellaLor", False)
                rgWellaLor.DeleteSubKey("*\shellex\ContextMenuHandlers\WellaLor", False)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    'Kiểm tra tương thích với .lnk
    Private Function ContextMenuExists() As Boolean
        ' Shortcut (.lnk) files get their own handler key, so this check and its setter are
        ' separate from the three general hooks.
        Return (Registry.GetValue("HKEY_CLASSES_ROOT\lnkfile\shellex\ContextMenuHandlers\WellaLor", "", "") = "{26121986-0000-0000-0000-000000000001}")
    End Function

    'Chỉnh sửa giá trị cho tương thích với shortcut
    Private Sub SetRegContextMenu(ByVal RegType As Boolean)
        Try
            If RegType = True Then
                Registry.SetValue("HKEY_CLASSES_ROOT\lnkfile\shellex\ContextMenuHandlers\WellaLor", "", "{26121986-0000-0000-0000-000000000001}")
            Else

                'Xóa trong HKEY_CLASSES_ROOT
                Registry.ClassesRoot.DeleteSubKey("lnkfile\shellex\ContextMenuHandlers\WellaLor", False)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub
#End Region

#Region "Hàm chuyển đổi - Icon Overlay"
    'Kiểm tra sự tồn tại của Icon Overlay cho Junction
    Private Function IconOverlayJtExists() As Boolean
        ' Each overlay is detected by the default value of its key under
        ' ShellIconOverlayIdentifiers in HKLM matching its class ID, so writing there needs rights
        ' to HKLM.
        Const fSubkey As String = "{26121986-0000-0000-0000-000000000011}"

        Return (Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForJunction", "", "") = fSubkey)
    End Function

    'Thêm Icon Overlay cho Junction
    Private Sub SetIconOverlayForJunction(ByVal Active As Boolean)
        ' Registry errors, such as missing HKLM write access, are shown in a message box and leave
        ' the checkbox state unchanged.
        Try
            If Active = True Then
                Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForJunction", "", "{26121986-0000-0000-0000-000000000011}")
            Else
                Registry.LocalMachine.DeleteSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForJunction", False)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    'Kiểm tra sự tồn tại của Icon Overlay cho hard link
    Private Function IconOverlayHlinkExists() As Boolean
        Const fSubkey As String = "{26121986-0000-0000-0000-000000000012}"
        Return (Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForHardLink", "", "") = fSubkey)
    End Function

    'Thêm Icon Overlay cho Hard link
    Private Sub SetIconOverlayForHlink(ByVal Active As Boolean)
        Try
            If Active = True Then
                Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForHardLink", "", "{26121986-0000-0000-0000-000000000012}")
            Else
                Registry.LocalMachine.DeleteSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForHardLink", False)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    'Icon Overlay cho DotNET assembly
    'Kiểm tra sự tồn tại của Icon Overlay cho .NET Assembly
    Private Function IconOverlayAssemblyExists() As Boolean
        Const fSubkey As String = "{26121986-0000-0000-0000-000000000013}"
        Return (Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForAssembly", "", "") = fSubkey)
    End Function

    'Thêm Icon Overlay cho .NET Assembly
    Private Sub SetIconOverlayForAssembly(ByVal Active As Boolean)
        Try
            If Active = True Then
                Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForAssembly", "", "{26121986-0000-0000-0000-000000000013}")
            Else
                Registry.LocalMachine.DeleteSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Explorer\ShellIconOverlayIdentifiers\WellaLorIconOverlayForAssembly", False)
            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    'Bộ lọc kiểu tập tin cho .NET Assembly
    Private Function GetNET_Assembly_Filter() As Boolean
        ' A missing value defaults to True, so the filter counts as enabled until it is explicitly
        ' turned off.
        Return CBool(Registry.GetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\IconOverlay", "Enable NET Assembly Filter", True))
    End Function
    Private Sub SetNET_Assembly_Filter(ByVal Value As Boolean)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\IconOverlay", "Enable NET Assembly Filter", Value)
    End Sub

    ''' <summary>
    ''' A pipe-separated list of file extensions. Reading falls back to "exe|dll|netmodule", and
    ''' writing an empty string stores that same default instead.
    ''' </summary>
    Private Property NetAsmFilter() As String
        Get
            Return RegistryHelper.GetValueOrDefault(Of String)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\IconOverlay", "NET Assembly Filter", "exe|dll|netmodule")
        End Get
        Set(ByVal Value As String)
            If Value.Length = 0 Then
                Value = "exe|dll|netmodule"
            End If
            Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\IconOverlay", "NET Assembly Filter", Value)
        End Set
    End Property
#End Region

#Region "Hàm chuyển đổi - Column handler"

    'Kiểm tra sự tồn tại của Column Handler
    Private Function ColumnHandlerExists() As Boolean
        Const fSubkey As String = "{26121986-0000-0000-0000-000000000021}"

        ' Unlike the other checks, this tests only that the key exists, not its default value.
        Return Not (Registry.ClassesRoot.OpenSubKey("Folder\shellex\ColumnHandlers\" & fSubkey) Is Nothing)

    End Function

    'Thêm giá trị cho Column Handler
    Private Sub SetColumnHandler(ByVal RegType As Boolean)
        Try
            If RegType = True Then
                ' The default value written is a display name, and presence is judged by the key
                ' alone.
                Registry.SetValue("HKEY_CLASSES_ROOT\Folder\shellex\ColumnHandlers\{26121986-0000-0000-0000-000000000021}", "", "WellaLorColumnHandler")
            Else
                Registry.ClassesRoot.DeleteSubKey("Folder\shellex\ColumnHandlers\{26121986-0000-0000-0000-000000000021}", False)

            End If
        Catch exp As Exception
            MessageBox.Show(exp.Message)
        End Try
    End Sub

    'Tùy biến phương pháp tính checksum
    Private Function GetChecksumLargerSize() As Integer
        ' -1 marks "not stored". LoadAppearance relies on it to write the default of 10.
        Return RegistryHelper.GetValueOrDefault(Of Integer)("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler", "ChecksumFileSize", -1)
    End Function
    Private Sub SetChecksumLargerSize(ByVal Value As Integer)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler", "ChecksumFileSize", Value, RegistryValueKind.DWord)
    End Sub

    'Phương pháp check sum
    Private Function GetChecksumMethod() As Integer
        ' Read with default 2, and the range 0 to 6 is handed to the helper. The result is used
        ' directly as the CbBCs index, so the combo must have at least as many items.
        Return RegistryHelper.GetIntInRange("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler", "ChecksumMethod", 2, 0, 6)
    End Function
    Private Sub SetChecksumMethod(ByVal Value As Integer)
        Registry.SetValue("HKEY_CURRENT_USER\Software\SampleVendor\WellaLor\ColumnHandler", "ChecksumMethod", Value)
    End Sub
#End Region

#Region "Sự kiện - Shell Extension"
    Private Sub CBse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBse.CheckedChanged
        ' Each handler below returns early during LoadAppearance, so only user changes reach the
        ' registry.
        If FlagOnLoad = True Then Exit Sub
        SetupWellaLorShellExt(CBse.Checked)
    End Sub

    Private Sub CBCM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCM.CheckedChanged
        If FlagOnLoad = True Then Exit Sub
        SetRegContextMenuHandler(CBCM.Checked)
    End Sub

    Private Sub CBCmLnk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCmLnk.CheckedChanged
        If FlagOnLoad = True Then Exit Sub
        SetRegContextMenu(CBCmLnk.Checked)
    End Sub

    Private Sub CBIOJt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIOJt.CheckedChanged
        If FlagOnLoad = True Then Exit Sub
        SetIconOverlayForJunction(CBIOJt.Checked)
    End Sub

    Private Sub CBIOHl_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIOHl.CheckedChanged
        If FlagOnLoad = True Then Exit Sub
        SetIconOverlayForHlink(CBIOHl.Checked)
    End Sub

    Private Sub CBIOAsm_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIOAsm.CheckedChanged
        If FlagOnLoad = True Then Exit Sub
        SetIconOverlayForAssembly(CBIOAsm.Checked)
    End Sub

    Private Sub CBIOAsmFilter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBIOAsmFilter.CheckedChanged
        If FlagOnLoad = True Then Exit Sub

        SetNET_Assembly_Filter(CBIOAsmFilter.Checked)
    End Sub

    ''' <summary>
    ''' Outer pipes are trimmed before CollapseRepeated runs on the pipe character. For example,
    ''' "|exe||dll|" is trimmed to "exe||dll" first. A list that ends up empty is shown empty but
    ''' stored as the default.
    ''' </summary>
    Private Sub ButIOAsmFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButIOAsmFilter.Click
        Dim FilterList As String = TBIOAsmFilter.Text

        FilterList = ClipboardHelper.CollapseRepeated(FilterList.Trim("|"c), "|"c)
        TBIOAsmFilter.Text = FilterList
        NetAsmFilter = FilterList

    End Sub

    ''' <summary>
    ''' Explorer caches handlers and overlays, so the registry changes above only become visible
    ''' after it restarts.
    ''' </summary>
    Private Sub ButRtExplr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButRtExplr.Click
        ShellHelper.RestartExplorer()
    End Sub

    Private Sub CBCH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CBCH.CheckedChanged
        If FlagOnLoad = True Then Exit Sub
        SetColumnHandler(CBCH.Checked)
    End Sub

    Private Sub NUDCS_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUDCSsize.ValueChanged
        If FlagOnLoad = True Then Exit Sub

        ' The Decimal value is converted to Integer for the DWord write.
        SetChecksumLargerSize(NUDCSsize.Value)
    End Sub

    Private Sub CbBCs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CbBCs.SelectedIndexChanged
        If FlagOnLoad = True Then Exit Sub

        SetChecksumMethod(CbBCs.SelectedIndex)
    End Sub

#End Region
#End Region

#Region "Table context thủ công"
    ''' <summary>
    ''' Populates the appearance tree and the memory setting, then the custom menu. TreeView_Ori
    ''' must be captured before Load_TreeView_FM runs.
    ''' </summary>
    Private Sub LoadGeneralSetting()
        TreeView_Ori = ClipboardHelper.GetAllNodes(TV)
        Load_TreeView_FM()

        ' The upper bound of NUDfm is physical memory in MB minus a margin. Below LogLevel.Error
        ' the margin is 64, and at Error it is 128: 4096 MB gives 4032 or 3968. Above Error, the
        ' bound is not changed here.
        Dim osVersion As LogLevel = AppPaths.Version
        If osVersion < LogLevel.Error Then
            NUDfm.Maximum = New Decimal(My.Computer.Info.TotalPhysicalMemory \ megaByte - 64L)
        ElseIf osVersion = LogLevel.Error Then
            NUDfm.Maximum = New Decimal(My.Computer.Info.TotalPhysicalMemory \ megaByte - 128L)
        End If

        Try
            ' The default is half of RAM in MB, because 2097152 is two megabytes: 4 GiB gives
            ' 2048. If the stored value is out of range or not numeric, the assignment throws and
            ' the maximum is used instead.
            NUDfm.Value = CDec(WellaLor_Settings.GetValue("FreeMemoryClearTo", My.Computer.Info.TotalPhysicalMemory \ 2097152L))
        Catch ex As Exception
            NUDfm.Value = NUDfm.Maximum
        End Try

        Load_TreeView_CustomMenu()
    End Sub

    ''' <summary>
    ''' Parses each stored value. The first character decides the check ("1" checks the node,
    ''' anything else unchecks it), and text after the two-character "x|" prefix replaces the label.
    ''' A missing or empty value leaves the label and checks the node. FlagChange mutes
    ''' TV_AfterCheck meanwhile.
    ''' </summary>
    Private Sub Load_TreeView_FM()
        FlagChange = True
        Dim Target As String

        For Each Node As System.Windows.Forms.TreeNode In TreeView_Ori
            Target = WellaLor.GetValue(Node.Name, "")
            If Target.Length > 0 Then
                If Target(0) = "1" Then
                    Node.Checked = True
                Else
                    Node.Checked = False
                End If
                ' A length above 2 means something follows the pipe. "1|" alone keeps the current
                ' text.
                If Target.Length > 2 Then
                    Node.Text = Target.Substring(2)
                End If
            Else
                Node.Checked = True
            End If
        Next
        FlagChange = False
    End Sub

    ''' <summary>
    ''' Rewrites only the flag and keeps any label after the pipe. For example, unchecking a node
    ''' stored as "1|Copy path" stores "0|Copy path", while a bare "1" becomes "0".
    ''' </summary>
    Private Sub TV_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TV.AfterCheck
        If FlagChange = False Then
            Dim ElementName As String = e.Node.Name
            Dim Target As String = WellaLor.GetValue(ElementName, "")

            If Target.Length > 2 Then

                If e.Node.Checked = True Then
                    WellaLor.SetValue(ElementName, "1|" & Target.Substring(2))
                Else
                    WellaLor.SetValue(ElementName, "0|" & Target.Substring(2))
                End If
            Else
                If e.Node.Checked = True Then
                    WellaLor.SetValue(ElementName, "1")
                Else
                    WellaLor.SetValue(ElementName, "0")
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saved only on this button, unlike the checkbox settings, which save on change.
    ''' </summary>
    Private Sub Butfm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butfm.Click
        WellaLor_Settings.SetValue("FreeMemoryClearTo", NUDfm.Value, Microsoft.Win32.RegistryValueKind.DWord)
    End Sub


#End Region

#Region "Table context custom"
    ''' <summary>
    ''' Rebuilds the custom menu tree from the registry. Each subkey becomes a node whose Tag holds
    ''' a ContextMenuItem, and child subkeys are loaded recursively.
    ''' </summary>
    Private Sub Load_TreeView_CustomMenu()
        TVct.Nodes.Clear()
        Dim RegSub As RegistryKey
        Dim myTreeNode As System.Windows.Forms.TreeNode

        ' Each subkey is one top-level item, taken in the order of their names (not every registry
        ' lists them sorted). A missing Name falls back to the key name, and missing fields default
        ' to RunProgram, Normal window and priority 3.
        For Each A As String In WellaLor_Custom.GetSubKeyNames.OrderBy(Function(n) n)
            RegSub = WellaLor_Custom.OpenSubKey(A)
            ' The node text falls back to the subkey name when no Name value exists.
            myTreeNode = TVct.Nodes.Add(RegSub.GetValue("Name", A))
            myTreeNode.Tag = New ContextMenuItem( _
            CType(RegSub.GetValue("Name", A), String), _
            CType(RegSub.GetValue("Desc", ""), String), _
            CType(RegSub.GetValue("Type", EntryType.RunProgram), System.Int32), _
            CType(RegSub.GetValue("Target", ""), String), _
            CType(RegSub.GetValue("Param", ""), String), _
            CType(RegSub.GetValue("StartIn", ""), String), _
            CType(RegSub.GetValue("Window", WindowStyle.Normal), System.Int32), _
            CType(RegSub.GetValue("Priority", 3), System.Int32))
            Load_TreeView_fromRegistry(RegSub, myTreeNode)
        Next
    End Sub

    ''' <summary>
    ''' Recursive step of Load_TreeView_CustomMenu for one registry key and its matching tree node.
    ''' It uses the same defaults and the same name ordering as the top level.
    ''' </summary>
    Private Sub Load_TreeView_fromRegistry(ByVal RegParentNode As RegistryKey, ByVal XmlParentNode As System.Windows.Forms.TreeNode)
        Dim RegSub As RegistryKey
        Dim myTreeNode As System.Windows.Forms.TreeNode
        For Each A As String In RegParentNode.GetSubKeyNames.OrderBy(Function(n) n)
            RegSub = RegParentNode.OpenSubKey(A)

            myTreeNode = XmlParentNode.Nodes.Add(RegSub.GetValue("Name", A))
            myTreeNode.Tag = New ContextMenuItem( _
            CType(RegSub.GetValue("Name", A), String), _
            CType(RegSub.GetValue("Desc", ""), String), _
            CType(RegSub.GetValue("Type", EntryType.RunProgram), System.Int32), _
            CType(RegSub.GetValue("Target", ""), String), _
            CType(RegSub.GetValue("Param", ""), String), _
            CType(RegSub.GetValue("StartIn", ""), String), _
            CType(RegSub.GetValue("Window", WindowStyle.Normal), System.Int32), _
            CType(RegSub.GetValue("Priority", 3), System.Int32))
            Load_TreeView_fromRegistry(RegSub, myTreeNode)
        Next
    End Sub

    ''' <summary>
    ''' With no selection, or a top-level node selected, a node is added at the top level. Otherwise
    ''' it is added as a sibling at the end of the selected node's parent. Its text is the previous
    ''' child count, so the fourth top-level node is named "3".
    ''' </summary>
    Private Sub ButAddRoot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadd1.Click
        Dim NewNode As System.Windows.Forms.TreeNode
        If TVct.SelectedNode Is Nothing OrElse TVct.SelectedNode.Parent Is Nothing Then
            'Nếu không có node nào được chọn, thêm trực tiếp
            NewNode = TVct.Nodes.Add(TVct.Nodes.Count)
        Else 'Nếu không thêm vào node cha của node đang được chọn
            NewNode = TVct.SelectedNode.Parent.Nodes.Add(TVct.SelectedNode.Parent.Nodes.Count)
        End If
        ' The combo index is cast straight to EntryType, so the combo items must follow the enum's
        ' order.
        NewNode.Tag = New ContextMenuItem(NewNode.Text, "", CType(CbBtype.SelectedIndex, EntryType))
    End Sub
    ''' <summary>
    ''' Adds a last child under the selected node, named by the child count. Nothing happens when no
    ''' node is selected.
    ''' </summary>
    Private Sub ButAddChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butadd2.Click
        If TVct.SelectedNode Is Nothing Then Exit Sub
        Dim NewNode As System.Windows.Forms.TreeNode = TVct.SelectedNode.Nodes.Add(TVct.SelectedNode.Nodes.Count)
        NewNode.Tag = New ContextMenuItem(NewNode.Text, "", CType(CbBtype.SelectedIndex, EntryType))
    End Sub

    ''' <summary>
    ''' Appends two ready-made groups, each a parent node with no target and several program
    ''' children. It only changes the tree, and Butcmok_Click saves it.
    ''' </summary>
    Private Sub ButAddTpl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButAddTpl.Click
        Dim PF As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)

        Dim root As System.Windows.Forms.TreeNode
        'Mở với
        root = AddTpl(TVct.Nodes, "Open With")
        AddTpl(root.Nodes, "Notepad", "Open file with Notepad", _
         "Notepad.exe", "%1")
        AddTpl(root.Nodes, "WMP", "Open with Windows Media Player", _
         """" & PF & "\Windows Media Player\wmplayer.exe""", "%1")

        AddTpl(root.Nodes, "Register Server", "Register DLL , OCX , AX file into COM server", _
         "Regsvr32.exe", "%1")
        AddTpl(root.Nodes, "Unregister Server", "Unregister DLL , OCX , AX file from COM server", _
         "Regsvr32.exe", "/u %1")

        'Shutdown
        root = AddTpl(TVct.Nodes, "Shutdown")
        AddTpl(root.Nodes, "Log Off", "Log Off", _
         "shutdown.exe", "-l")
        AddTpl(root.Nodes, "Turn Off", "Turn Off", _
         "shutdown.exe", "-s")
        AddTpl(root.Nodes, "Restart", "Restart", _
         "shutdown.exe", "-r")
        AddTpl(root.Nodes, "Force turn off", "Force turn off", _
         "shutdown.exe", "-s -f")
        AddTpl(root.Nodes, "Force restart", "Force restart", _
         "shutdown.exe", "-r -f")
    End Sub
    ''' <summary>
    ''' Adds a node with a ContextMenuItem in its Tag. An empty target makes the item an OpenFolder
    ''' entry, which is how the group headers above are typed, and any other target makes it a
    ''' RunProgram entry.
    ''' </summary>
    Private Function AddTpl(ByVal A_Node As System.Windows.Forms.TreeNodeCollection, _
                            ByVal Name As String, _
                            Optional ByVal Desc As String = "", _
                            Optional ByVal Target As String = "", _
                            Optional ByVal Params As String = "") As System.Windows.Forms.TreeNode
        Dim NewNode As System.Windows.Forms.TreeNode = A_Node.Add(Name)
        Dim WA As ContextMenuItem = New ContextMenuItem(Name, Desc, If(Target.Length = 0, EntryType.OpenFolder, EntryType.RunProgram), Target, Params)
        NewNode.Tag = WA
        Return NewNode
    End Function


    ''' <summary>
    ''' Loads the selected node's item into the editor. The enum values double as combo indices, so
    ''' each field maps directly to its control.
    ''' </summary>
    Private Sub TVct_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVct.AfterSelect
        TBname.Clear()
        TBdesc.Clear()
        TBtarget.Clear()
        TBstartin.Clear()
        If Not e.Node.Tag Is Nothing Then
            Dim Wa As ContextMenuItem = CType(e.Node.Tag, ContextMenuItem)
            TBname.Text = Wa.Name
            TBdesc.Text = Wa.Description
            CbBtype.SelectedIndex = Wa.Type
            TBtarget.Text = Wa.Target
            TBparam.Text = Wa.Parameters
            TBstartin.Text = Wa.StartIn
            CbBwinstyle.SelectedIndex = Wa.WindowStyle
            CbBpri.SelectedIndex = Wa.Priority
        End If
    End Sub

    ''' <summary>
    ''' Fills target, name and description from a picker that matches the chosen entry type. For
    ''' programs, the name comes from the file's version description and the parameters are set to
    ''' "%1".
    ''' </summary>
    Private Sub ButWizard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButWizard.Click
        With OpenFileDialog1
            Dim D As String
            Select Case CbBtype.SelectedIndex
                Case EntryType.OpenFolder, EntryType.BrowseFolder, EntryType.BrowseFolderRecursive
                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        D = FolderBrowserDialog1.SelectedPath
                        Me.TBtarget.Text = D
                        Me.TBname.Text = Path.GetFileName(D)
                        Me.TBdesc.Text = D
                    End If
                Case EntryType.OpenFile
                    .Filter = "" 'Không filter gì cả
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        D = .FileName
                        Me.TBtarget.Text = D
                        Me.TBname.Text = Path.GetFileName(D)
                        Me.TBdesc.Text = D
                    End If
                Case EntryType.RunProgram
                    .Filter = "*.exe|*.exe|*|*"
                    'Chỉ có file thực thi
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        D = .FileName
                        Me.TBtarget.Text = D

                        Dim VI As FileVersionInfo = FileVersionInfo.GetVersionInfo(D)
                        Me.TBname.Text = VI.FileDescription
                        Me.TBdesc.Text = D
                        TBparam.Text = "%1"
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Fills only the target. Program paths are wrapped in quotes here so that a path with spaces
    ''' stays one token.
    ''' </summary>
    Private Sub Buttarget_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Buttarget.Click
        With OpenFileDialog1
            Select Case CbBtype.SelectedIndex
                Case EntryType.OpenFolder, EntryType.BrowseFolder, EntryType.BrowseFolderRecursive
                    If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                        TBtarget.Text = FolderBrowserDialog1.SelectedPath
                    End If
                Case EntryType.OpenFile
                    .Filter = "" 'Không filter gì cả
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        TBtarget.Text = .FileName
                    End If
                Case EntryType.RunProgram
                    .Filter = "*.exe|*.exe|*|*"
                    'Chỉ có file thực thi
                    If .ShowDialog = Windows.Forms.DialogResult.OK Then
                        TBtarget.Text = """" & .FileName & """"
                    End If
            End Select
        End With
    End Sub
    Private Sub Butstartin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butstartin.Click
        If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            TBstartin.Text = FolderBrowserDialog1.SelectedPath
        End If
    End Sub
    ''' <summary>
    ''' Commits the editor into a new ContextMenuItem on the selected node. An empty name falls back
    ''' to the node's current text. This changes only the tree, and the registry is written by
    ''' Butcmok_Click.
    ''' </summary>
    Private Sub ButChapnhan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butmenuok.Click
        Dim A As TreeNode = TVct.SelectedNode
        If A Is Nothing Then Exit Sub
        If TBname.TextLength = 0 Then TBname.Text = A.Text
        A.Tag = New ContextMenuItem(TBname.Text, TBdesc.Text, CType(CbBtype.SelectedIndex, EntryType), TBtarget.Text, TBparam.Text, TBstartin.Text, CType(CbBwinstyle.SelectedIndex, WindowStyle), CType(CbBpri.SelectedIndex, Priority))
        A.Text = TBname.Text
    End Sub
    ''' <summary>
    ''' Deletes the whole custom key and writes it again from the tree, so the registry mirrors the
    ''' tree exactly, including any removed nodes. The reload then rebuilds the nodes and Tags from
    ''' what was stored.
    ''' </summary>
    Private Sub Butcmok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butcmok.Click
        RegistryHelper.DeleteKey(WellaLor_Custom.Name)
        WellaLor_Custom = RegistryHelper.CreateKey(ContextMenuRegistryPaths.CustomKey)

        For Each N As System.Windows.Forms.TreeNode In TVct.Nodes
            Write_TreeView_toRegistry(N, WellaLor_Custom)
        Next

        Load_TreeView_CustomMenu()
    End Sub
    ''' <summary>
    ''' Writes one node, its item fields and then its children under a subkey named by its
    ''' zero-padded index. Index 7 becomes "007", so the name-ordered load returns siblings in tree
    ''' order for indexes 0 to 999.
    ''' </summary>
    Private Sub Write_TreeView_toRegistry(ByVal XMLChildNode As TreeNode, ByVal RegParentNode As RegistryKey)
        Dim RegCurrNode As RegistryKey
        Dim RtMc As ContextMenuItem = CType(XMLChildNode.Tag, ContextMenuItem)

        ' Index is the position among the node's siblings, so numbering restarts at "000" under
        ' every parent.
        RegCurrNode = RegParentNode.CreateSubKey(XMLChildNode.Index.ToString.PadLeft(3, "0"c))

        'Ghi lại giá trị
        RegCurrNode.SetValue("Name", RtMc.Name)
        RegCurrNode.SetValue("Desc", RtMc.Description)
        RegCurrNode.SetValue("Type", RtMc.Type, RegistryValueKind.DWord)
        RegCurrNode.SetValue("Target", RtMc.Target)
        RegCurrNode.SetValue("Param", RtMc.Parameters)
        RegCurrNode.SetValue("StartIn", RtMc.StartIn)
        RegCurrNode.SetValue("Window", RtMc.WindowStyle, RegistryValueKind.DWord)
        RegCurrNode.SetValue("Priority", RtMc.Priority, RegistryValueKind.DWord)

        'Ghi node con
        For Each N As System.Windows.Forms.TreeNode In XMLChildNode.Nodes
            Write_TreeView_toRegistry(N, RegCurrNode)
        Next
    End Sub

    Private Sub ButCancelAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Butdel.Click
        If TVct.SelectedNode Is Nothing Then Exit Sub
        TVct.SelectedNode.Remove()
    End Sub

    ''' <summary>
    ''' The first child of a parent moves out before that parent, one level up. Any other node moves
    ''' into its previous sibling as the last child. A first top-level node stays put. Clone copies
    ''' the Tag and the subtree, so the item and its children move along.
    ''' </summary>
    Private Sub ButUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butup.Click
        Dim A As System.Windows.Forms.TreeNode = TVct.SelectedNode
        If A Is Nothing Then Exit Sub
        If A.PrevNode Is Nothing Then

            If A.Parent Is Nothing Then Exit Sub
            If Not (A.Parent.Parent Is Nothing) Then
                Dim B As System.Windows.Forms.TreeNode = CType(A.Clone, System.Windows.Forms.TreeNode)
                A.Parent.Parent.Nodes.Insert(A.Parent.Index, B)
                A.Parent.Parent.Expand()
                TVct.SelectedNode = B
                A.Remove()
            Else
                Dim B As System.Windows.Forms.TreeNode = CType(A.Clone, System.Windows.Forms.TreeNode)
                ' The parent is a top-level node, so the clone goes into the tree's root
                ' collection at the parent's position, which puts it just above the parent.
                TVct.Nodes.Insert(A.Parent.Index, B)
                TVct.SelectedNode = B
                A.Remove()
            End If
            Exit Sub
        End If
        ' Nests the node under its previous sibling instead of swapping places with it.
        Dim C As System.Windows.Forms.TreeNode = CType(A.Clone, System.Windows.Forms.TreeNode)
        A.PrevNode.Nodes.Add(C)
        A.PrevNode.Expand()
        TVct.SelectedNode = C
        A.Remove()
    End Sub

    ''' <summary>
    ''' Mirrors ButUp_Click. A last child moves out after its parent, and any other node becomes the
    ''' first child of its next sibling.
    ''' </summary>
    Private Sub ButDown_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Butdown.Click
        Dim A As System.Windows.Forms.TreeNode = TVct.SelectedNode
        If A Is Nothing Then Exit Sub
        If A.NextNode Is Nothing Then
            If A.Parent Is Nothing Then Exit Sub
            If Not (A.Parent.Parent Is Nothing) Then
                Dim B As System.Windows.Forms.TreeNode = CType(A.Clone, System.Windows.Forms.TreeNode)
                A.Parent.Parent.Nodes.Insert(A.Parent.Index + 1, B)
                A.Parent.Parent.Expand()
                TVct.SelectedNode = B
                A.Remove()
            Else
                Dim B As System.Windows.Forms.TreeNode = CType(A.Clone, System.Windows.Forms.TreeNode)
                TVct.Nodes.Insert(A.Parent.Index + 1, B)
                TVct.SelectedNode = B
                A.Remove()
            End If
            Exit Sub
        End If
        Dim C As System.Windows.Forms.TreeNode = CType(A.Clone, System.Windows.Forms.TreeNode)
        A.NextNode.Nodes.Insert(0, C)
        A.NextNode.Expand()
        TVct.SelectedNode = C
        A.Remove()
    End Sub
#End Region

    'Xử lí kéo rê
    Private Sub TVct_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TVct.DragDrop
        'Lấy node đang được kéo
        Dim DraggedNode As System.Windows.Forms.TreeNode = CType(e.Data.GetData("System.Windows.Forms.TreeNode"), System.Windows.Forms.TreeNode)

        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            Dim ScreenPoint As New System.Drawing.Point(e.X, e.Y)
            ' Drag coordinates arrive in screen space and must be converted to client space before
            ' hit-testing.
            Dim WinPoint As System.Drawing.Point = TVct.PointToClient(ScreenPoint)
            Dim DragTargetNode As System.Windows.Forms.TreeNode = Me.TVct.GetNodeAt(WinPoint)

            If Not (DragTargetNode Is Nothing) AndAlso DragTargetNode IsNot DraggedNode AndAlso Not DraggedNode.Parent Is DragTargetNode Then
                Dim B As System.Windows.Forms.TreeNode = CType(DraggedNode.Clone, System.Windows.Forms.TreeNode)
                DragTargetNode.Nodes.Add(B)
                TVct.SelectedNode = B
                DragTargetNode.Expand()
                DraggedNode.Remove()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only TreeNode data is accepted, so files or text dragged in from outside show the no-drop
    ''' cursor.
    ''' </summary>
    Private Sub TVct_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles TVct.DragEnter
        If e.Data.GetDataPresent("System.Windows.Forms.TreeNode") Then
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Only left-button drags start a move. The dragged TreeNode itself is the data that DragDrop
    ''' reads back.
    ''' </summary>
    Private Sub TVct_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TVct.ItemDrag
        If e.Button = Windows.Forms.MouseButtons.Left Then DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub


#Region "Hàm ghi chú ngôn ngữ"
    Private Sub IExtensionForm_SaveLanguage(ByVal lan As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub IExtensionForm_LoadLanguage(ByVal lan As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    ''' <summary>
    ''' Constant name this form reports through IMenuVisitor.GetName.
    ''' </summary>
    Private Function IExtensionForm_GetSaveLanguageName() As String Implements IMenuVisitor.GetName
        Return "RTShellExt.MainForm"
    End Function
#End Region

    ''' <summary>
    ''' Holds one custom menu entry and lives in TreeNode.Tag. Its fields map one-to-one to the
    ''' registry values Name, Desc, Type, Target, Param, StartIn, Window and Priority.
    ''' </summary>
    Private NotInheritable Class ContextMenuItem
        Public Name As String
        Public Target As String
        Public Parameters As String
        Public StartIn As String
        Public Description As String
        Public Type As MainForm.EntryType
        Public WindowStyle As MainForm.WindowStyle
        Public Priority As MainForm.Priority

        ''' <summary>
        ''' Only the name is required. The defaults (RunProgram, Normal, NormalPriority) match the
        ''' fallbacks used when loading from the registry, where priority 3 is NormalPriority.
        ''' </summary>
        Public Sub New(ByVal itemName As String, _
                       Optional ByVal itemDescription As String = "", _
                       Optional ByVal itemType As MainForm.EntryType = MainForm.EntryType.RunProgram, _
                       Optional ByVal itemTarget As String = "", _
                       Optional ByVal itemParameters As String = "", _
                       Optional ByVal itemStartIn As String = "", _
                       Optional ByVal itemStyle As MainForm.WindowStyle = MainForm.WindowStyle.Normal, _
                       Optional ByVal itemPriority As MainForm.Priority = MainForm.Priority.NormalPriority)
            Name = itemName
            Description = itemDescription
            Type = itemType
            Target = itemTarget
            Parameters = itemParameters
            StartIn = itemStartIn
            WindowStyle = itemStyle
            Priority = itemPriority
        End Sub
    End Class

    ''' <summary>
    ''' Stored as a DWord and used as the CbBwinstyle index, so the values must stay 0-based and
    ''' follow the combo's item order. Normal, 1, is the default.
    ''' </summary>
    Private Enum WindowStyle As Integer
        Hidden = 0
        Normal = 1
        Minimized = 2
        Maximized = 3
    End Enum

    ''' <summary>
    ''' Stored as a DWord and used as the CbBpri index. InitValues selects index 3, which is
    ''' NormalPriority.
    ''' </summary>
    Private Enum Priority As Integer
        RealTime = 0
        High = 1
        AboveNormal = 2
        NormalPriority = 3
        BelowNormal = 4
        Idle = 5
    End Enum

    ''' <summary>
    ''' Selects the picker used by ButWizard and Buttarget. The three folder types share a folder
    ''' dialog. Values double as CbBtype indices and are stored as the Type DWord.
    ''' </summary>
    Private Enum EntryType As Integer
        OpenFolder = 0
        OpenFile = 1
        RunProgram = 2
        BrowseFolder = 3
        BrowseFolderRecursive = 4
    End Enum

End Class
