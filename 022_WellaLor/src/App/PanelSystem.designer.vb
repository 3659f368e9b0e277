Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelSystem
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Lbmft = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBcrash = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBep = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lbep = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBaud = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBudma = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBd83nc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdlau = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBaed = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBlsc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdpe = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBaet = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBbof = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBars = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBmft = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Butmft = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButPrefetchOpen = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButPrefetch = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButPrefetchDel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBeal = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdsvdm = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBsldc = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Butsldc = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GBsldc = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDSldc = New System.Windows.Forms.NumericUpDown
        Me.CBNepf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBNde = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBNdc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.ButEs = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBEs = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.LbEs = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.NUDIopll = New System.Windows.Forms.NumericUpDown
        Me.Butipll = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBIopll = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.LbIopll = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.GBcd = New System.Windows.Forms.GroupBox
        Me.NUDCdfsP = New System.Windows.Forms.NumericUpDown
        Me.NUDCdfsCs = New System.Windows.Forms.NumericUpDown
        Me.Lb2 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lb1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Butcdp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butcdcs = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBcdp = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CbBcdcs = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lbcdp = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Lbcdcs = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TC = New c.c.PolicyTabControl
        Me.PGeneral = New System.Windows.Forms.TabPage
        Me.ButFS = New System.Windows.Forms.TabPage
        Me.ButMC = New System.Windows.Forms.TabPage
        Me.ContainerPanel1 = New c.c.ContainerPanel
        Me.ActionPanel1 = New c.c.ActionPanel
        CType(Me.NUDSldc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDIopll, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBcd.SuspendLayout()
        CType(Me.NUDCdfsP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDCdfsCs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TC.SuspendLayout()
        Me.PGeneral.SuspendLayout()
        Me.ButFS.SuspendLayout()
        Me.ButMC.SuspendLayout()
        CType(Me.ActionPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbmft
        '
        Me.ContainerPanel1.a(Me.Lbmft, 1)
        Me.Lbmft.Location = New System.Drawing.Point(3, 135)
        Me.Lbmft.Name = "Lbmft"
        Me.Lbmft.Size = New System.Drawing.Size(517, 36)
        Me.Lbmft.TabIndex = 49
        Me.Lbmft.Text = "Windows Master File Table Allocation (MFT) giúp truy cập nhanh hơn các File trên " & _
            "ổ đĩa NTFS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ổ càng nhiều File chút chút thì nên tăng MFT ,nếu toàn" & _
            " File bự thì giảm MFT"
        Me.Lbmft.Values.ExtraText = ""
        Me.Lbmft.Values.Image = Nothing
        Me.Lbmft.Values.Text = "Windows Master File Table Allocation (MFT) giúp truy cập nhanh hơn các File trên ổ" & _
            " đĩa NTFS" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Ổ càng nhiều File chút chút thì nên tăng MFT ,nếu toàn File bự thì giảm MFT"
        '
        'CBcrash
        '
        Me.CBcrash.Checked = False
        Me.CBcrash.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcrash.Location = New System.Drawing.Point(6, 131)
        Me.CBcrash.Name = "CBcrash"
        Me.CBcrash.Size = New System.Drawing.Size(435, 20)
        Me.CBcrash.TabIndex = 48
        Me.CBcrash.Text = "Cho phép gọi CRASH bằng cách ấn giữ CRTL phải và ấn 2 lần SCROLL LOCK"
        Me.CBcrash.Values.ExtraText = ""
        Me.CBcrash.Values.Image = Nothing
        Me.CBcrash.Values.Text = "Cho phép gọi CRASH bằng cách ấn giữ CRTL phải và ấn 2 lần SCROLL LOCK"
        '
        'CbBep
        '
        Me.CbBep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBep.DropDownWidth = 250
        Me.CbBep.FormattingEnabled = False
        Me.CbBep.ItemHeight = 15
        Me.CbBep.Items.AddRange(New Object() {"Không dùng", "Khởi động ứng dụng", "Khởi động Windows", "Prefetch cả 2"})
        Me.CbBep.Location = New System.Drawing.Point(39, 343)
        Me.CbBep.Name = "CbBep"
        Me.CbBep.Size = New System.Drawing.Size(250, 23)
        Me.CbBep.TabIndex = 45
        '
        'Lbep
        '
        Me.Lbep.Location = New System.Drawing.Point(8, 301)
        Me.Lbep.Name = "Lbep"
        Me.Lbep.Size = New System.Drawing.Size(331, 36)
        Me.Lbep.TabIndex = 44
        Me.Lbep.Text = "Prefetch giúp khởi động Windows và ứng dụng nhanh hơn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lâu ngày Prefetch s" & _
            "ẽ bị cũ ,bạn cũng nên xóa nó"
        Me.Lbep.Values.ExtraText = ""
        Me.Lbep.Values.Image = Nothing
        Me.Lbep.Values.Text = "Prefetch giúp khởi động Windows và ứng dụng nhanh hơn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lâu ngày Prefetch sẽ bị cũ ,bạn cũ" & _
            "ng nên xóa nó"
        '
        'CBaud
        '
        Me.CBaud.Checked = False
        Me.CBaud.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBaud.Location = New System.Drawing.Point(6, 81)
        Me.CBaud.Name = "CBaud"
        Me.CBaud.Size = New System.Drawing.Size(330, 20)
        Me.CBaud.TabIndex = 43
        Me.CBaud.Text = "Luôn xóa các tập tin DLL khỏi bộ nhớ sau khi dùng xong"
        Me.CBaud.Values.ExtraText = ""
        Me.CBaud.Values.Image = Nothing
        Me.CBaud.Values.Text = "Luôn xóa các tập tin DLL khỏi bộ nhớ sau khi dùng xong"
        '
        'CBudma
        '
        Me.CBudma.Checked = False
        Me.CBudma.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBudma.Location = New System.Drawing.Point(6, 252)
        Me.CBudma.Name = "CBudma"
        Me.CBudma.Size = New System.Drawing.Size(374, 20)
        Me.CBudma.TabIndex = 42
        Me.CBudma.Text = "Dùng UDMA66 trên Intel chipset ( đọc/ghi đĩa cứng nhanh hơn )"
        Me.CBudma.Values.ExtraText = ""
        Me.CBudma.Values.Image = Nothing
        Me.CBudma.Values.Text = "Dùng UDMA66 trên Intel chipset ( đọc/ghi đĩa cứng nhanh hơn )"
        '
        'CBd83nc
        '
        Me.CBd83nc.Checked = False
        Me.CBd83nc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBd83nc.Location = New System.Drawing.Point(6, 31)
        Me.CBd83nc.Name = "CBd83nc"
        Me.CBd83nc.Size = New System.Drawing.Size(267, 20)
        Me.CBd83nc.TabIndex = 41
        Me.CBd83nc.Text = "Không tạo tên DOS 8.3 trên phân vùng NTFS"
        Me.CBd83nc.Values.ExtraText = ""
        Me.CBd83nc.Values.Image = Nothing
        Me.CBd83nc.Values.Text = "Không tạo tên DOS 8.3 trên phân vùng NTFS"
        '
        'CBdlau
        '
        Me.CBdlau.Checked = False
        Me.CBdlau.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdlau.Location = New System.Drawing.Point(6, 6)
        Me.CBdlau.Name = "CBdlau"
        Me.CBdlau.Size = New System.Drawing.Size(368, 20)
        Me.CBdlau.TabIndex = 40
        Me.CBdlau.Text = "Không cập nhập lần cuối cùng mở tập tin trên phân vùng NTFS"
        Me.CBdlau.Values.ExtraText = ""
        Me.CBdlau.Values.Image = Nothing
        Me.CBdlau.Values.Text = "Không cập nhập lần cuối cùng mở tập tin trên phân vùng NTFS"
        '
        'CBaed
        '
        Me.CBaed.Checked = False
        Me.CBaed.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBaed.Location = New System.Drawing.Point(6, 206)
        Me.CBaed.Name = "CBaed"
        Me.CBaed.Size = New System.Drawing.Size(379, 20)
        Me.CBaed.TabIndex = 39
        Me.CBaed.Text = "Không dùng Dr.Watson ( tiện ích để ghi lại lỗi của các ứng dụng )"
        Me.CBaed.Values.ExtraText = ""
        Me.CBaed.Values.Image = Nothing
        Me.CBaed.Values.Text = "Không dùng Dr.Watson ( tiện ích để ghi lại lỗi của các ứng dụng )"
        '
        'CBlsc
        '
        Me.CBlsc.Checked = False
        Me.CBlsc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBlsc.Location = New System.Drawing.Point(6, 31)
        Me.CBlsc.Name = "CBlsc"
        Me.CBlsc.Size = New System.Drawing.Size(231, 20)
        Me.CBlsc.TabIndex = 38
        Me.CBlsc.Text = "Dùng nhiều bộ nhớ hơn cho hệ thống"
        Me.CBlsc.Values.ExtraText = ""
        Me.CBlsc.Values.Image = Nothing
        Me.CBlsc.Values.Text = "Dùng nhiều bộ nhớ hơn cho hệ thống"
        '
        'CBdpe
        '
        Me.CBdpe.Checked = False
        Me.CBdpe.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdpe.Location = New System.Drawing.Point(6, 6)
        Me.CBdpe.Name = "CBdpe"
        Me.CBdpe.Size = New System.Drawing.Size(407, 20)
        Me.CBdpe.TabIndex = 37
        Me.CBdpe.Text = "Giữ Nhân ( kernel ) của Windows trong RAM ,không đặt lên bộ nhớ ảo"
        Me.CBdpe.Values.ExtraText = ""
        Me.CBdpe.Values.Image = Nothing
        Me.CBdpe.Values.Text = "Giữ Nhân ( kernel ) của Windows trong RAM ,không đặt lên bộ nhớ ảo"
        '
        'CBaet
        '
        Me.CBaet.Checked = False
        Me.CBaet.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBaet.Location = New System.Drawing.Point(6, 181)
        Me.CBaet.Name = "CBaet"
        Me.CBaet.Size = New System.Drawing.Size(351, 20)
        Me.CBaet.TabIndex = 36
        Me.CBaet.Text = "Tự đóng các chương trình bị ""không đáp ứng"" ( không nên )"
        Me.CBaet.Values.ExtraText = ""
        Me.CBaet.Values.Image = Nothing
        Me.CBaet.Values.Text = "Tự đóng các chương trình bị ""không đáp ứng"" ( không nên )"
        '
        'CBbof
        '
        Me.CBbof.Checked = False
        Me.CBbof.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBbof.Location = New System.Drawing.Point(6, 56)
        Me.CBbof.Name = "CBbof"
        Me.CBbof.Size = New System.Drawing.Size(424, 20)
        Me.CBbof.TabIndex = 35
        Me.CBbof.Text = "Tự sắp xếp các tập tin khởi động khi cần thiết ( để khởi động nhanh hơn )"
        Me.CBbof.Values.ExtraText = ""
        Me.CBbof.Values.Image = Nothing
        Me.CBbof.Values.Text = "Tự sắp xếp các tập tin khởi động khi cần thiết ( để khởi động nhanh hơn )"
        '
        'CBar
        '
        Me.CBar.Checked = False
        Me.CBar.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBar.Location = New System.Drawing.Point(6, 106)
        Me.CBar.Name = "CBar"
        Me.CBar.Size = New System.Drawing.Size(285, 20)
        Me.CBar.TabIndex = 34
        Me.CBar.Text = "Tự khởi động lại khi bị màn hình xanh ( CRASH )"
        Me.CBar.Values.ExtraText = ""
        Me.CBar.Values.Image = Nothing
        Me.CBar.Values.Text = "Tự khởi động lại khi bị màn hình xanh ( CRASH )"
        '
        'CBars
        '
        Me.CBars.Checked = False
        Me.CBars.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBars.Location = New System.Drawing.Point(6, 156)
        Me.CBars.Name = "CBars"
        Me.CBars.Size = New System.Drawing.Size(283, 20)
        Me.CBars.TabIndex = 33
        Me.CBars.Text = "Tự khởi động lại SHELL ( explorer.exe ) khi bị hư"
        Me.CBars.Values.ExtraText = ""
        Me.CBars.Values.Image = Nothing
        Me.CBars.Values.Text = "Tự khởi động lại SHELL ( explorer.exe ) khi bị hư"
        '
        'CbBmft
        '
        Me.ContainerPanel1.a(Me.CbBmft, 1)
        Me.ContainerPanel1.b(Me.CbBmft, 1)
        Me.CbBmft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBmft.DropDownWidth = 350
        Me.CbBmft.FormattingEnabled = False
        Me.CbBmft.ItemHeight = 15
        Me.CbBmft.Items.AddRange(New Object() {"Windows tự quyết định ( mặc định )", "MFT ~ 12.5% dung lượng ổ đĩa", "MFT ~ 25% dung lượng ổ đĩa", "MFT ~ 37.5% dung lượng ổ đĩa", "MFT ~ 50% dung lượng ổ đĩa"})
        Me.CbBmft.Location = New System.Drawing.Point(41, 177)
        Me.CbBmft.Name = "CbBmft"
        Me.CbBmft.Size = New System.Drawing.Size(350, 23)
        Me.CbBmft.TabIndex = 51
        Me.CbBmft.Tag = "1131"
        '
        'Butmft
        '
        Me.ContainerPanel1.a(Me.Butmft, 1)
        Me.ContainerPanel1.b(Me.Butmft, 1)
        Me.ActionPanel1.a(Me.Butmft, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.Butmft, False)
        Me.Butmft.Location = New System.Drawing.Point(397, 176)
        Me.Butmft.Name = "Butmft"
        Me.Butmft.Size = New System.Drawing.Size(24, 24)
        Me.Butmft.TabIndex = 52
        Me.Butmft.Values.ExtraText = ""
        Me.Butmft.Values.Image = Nothing
        Me.Butmft.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butmft.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butmft.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butmft.Values.Text = ""
        '
        'ButPrefetchOpen
        '
        Me.ActionPanel1.a(Me.ButPrefetchOpen, Localization.CommonText.Mở_thư_mục)
        Me.ActionPanel1.b(Me.ButPrefetchOpen, False)
        Me.ButPrefetchOpen.Location = New System.Drawing.Point(351, 341)
        Me.ButPrefetchOpen.Name = "ButPrefetchOpen"
        Me.ButPrefetchOpen.Size = New System.Drawing.Size(24, 24)
        Me.ButPrefetchOpen.TabIndex = 50
        Me.ButPrefetchOpen.Values.ExtraText = ""
        Me.ButPrefetchOpen.Values.Image = Nothing
        Me.ButPrefetchOpen.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButPrefetchOpen.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButPrefetchOpen.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButPrefetchOpen.Values.Text = ""
        '
        'ButPrefetch
        '
        Me.ActionPanel1.a(Me.ButPrefetch, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.ButPrefetch, False)
        Me.ButPrefetch.Location = New System.Drawing.Point(295, 341)
        Me.ButPrefetch.Name = "ButPrefetch"
        Me.ButPrefetch.Size = New System.Drawing.Size(24, 24)
        Me.ButPrefetch.TabIndex = 46
        Me.ButPrefetch.Values.ExtraText = ""
        Me.ButPrefetch.Values.Image = Nothing
        Me.ButPrefetch.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButPrefetch.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButPrefetch.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButPrefetch.Values.Text = ""
        '
        'ButPrefetchDel
        '
        Me.ActionPanel1.a(Me.ButPrefetchDel, Localization.CommonText.Xóa)
        Me.ActionPanel1.b(Me.ButPrefetchDel, False)
        Me.ButPrefetchDel.Location = New System.Drawing.Point(323, 341)
        Me.ButPrefetchDel.Name = "ButPrefetchDel"
        Me.ButPrefetchDel.Size = New System.Drawing.Size(24, 24)
        Me.ButPrefetchDel.TabIndex = 47
        Me.ButPrefetchDel.Values.ExtraText = ""
        Me.ButPrefetchDel.Values.Image = Nothing
        Me.ButPrefetchDel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButPrefetchDel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButPrefetchDel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButPrefetchDel.Values.Text = ""
        '
        'CBeal
        '
        Me.CBeal.Checked = False
        Me.CBeal.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBeal.Location = New System.Drawing.Point(6, 229)
        Me.CBeal.Name = "CBeal"
        Me.CBeal.Size = New System.Drawing.Size(318, 20)
        Me.CBeal.TabIndex = 53
        Me.CBeal.Text = "Tự động sắp xếp lại đĩa cứng khi CPU không có gì làm"
        Me.CBeal.Values.ExtraText = ""
        Me.CBeal.Values.Image = Nothing
        Me.CBeal.Values.Text = "Tự động sắp xếp lại đĩa cứng khi CPU không có gì làm"
        '
        'CBdsvdm
        '
        Me.CBdsvdm.Checked = False
        Me.CBdsvdm.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBdsvdm.Location = New System.Drawing.Point(9, 273)
        Me.CBdsvdm.Name = "CBdsvdm"
        Me.CBdsvdm.Size = New System.Drawing.Size(316, 20)
        Me.CBdsvdm.TabIndex = 54
        Me.CBdsvdm.Text = "Chạy mỗi chương trình 16bit trong máy ảo DOS riêng"
        Me.CBdsvdm.Values.ExtraText = ""
        Me.CBdsvdm.Values.Image = Nothing
        Me.CBdsvdm.Values.Text = "Chạy mỗi chương trình 16bit trong máy ảo DOS riêng"
        '
        'CbBsldc
        '
        Me.CbBsldc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBsldc.DropDownWidth = 75
        Me.CbBsldc.FormattingEnabled = False
        Me.CbBsldc.ItemHeight = 15
        Me.CbBsldc.Items.AddRange(New Object() {"0 ( Auto )", "128 KB", "256 KB", "512 KB", "1 MB", "2 MB", "3 MB", "4 MB"})
        Me.CbBsldc.Location = New System.Drawing.Point(27, 29)
        Me.CbBsldc.Name = "CbBsldc"
        Me.CbBsldc.Size = New System.Drawing.Size(75, 23)
        Me.CbBsldc.TabIndex = 57
        '
        'Butsldc
        '
        Me.ActionPanel1.a(Me.Butsldc, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.Butsldc, False)
        Me.Butsldc.Location = New System.Drawing.Point(216, 28)
        Me.Butsldc.Name = "Butsldc"
        Me.Butsldc.Size = New System.Drawing.Size(24, 24)
        Me.Butsldc.TabIndex = 56
        Me.Butsldc.Values.ExtraText = ""
        Me.Butsldc.Values.Image = Nothing
        Me.Butsldc.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsldc.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsldc.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsldc.Values.Text = ""
        '
        'GBsldc
        '
        Me.GBsldc.Location = New System.Drawing.Point(6, 3)
        Me.GBsldc.Name = "GBsldc"
        Me.GBsldc.Size = New System.Drawing.Size(173, 20)
        Me.GBsldc.TabIndex = 55
        Me.GBsldc.Text = "Kích thước Cache lv2 của CPU"
        Me.GBsldc.Values.ExtraText = ""
        Me.GBsldc.Values.Image = Nothing
        Me.GBsldc.Values.Text = "Kích thước Cache lv2 của CPU"
        '
        'NUDSldc
        '
        Me.NUDSldc.Location = New System.Drawing.Point(110, 30)
        Me.NUDSldc.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDSldc.Name = "NUDSldc"
        Me.NUDSldc.Size = New System.Drawing.Size(100, 20)
        Me.NUDSldc.TabIndex = 58
        Me.NUDSldc.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CBNepf
        '
        Me.CBNepf.Checked = False
        Me.CBNepf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBNepf.Location = New System.Drawing.Point(6, 101)
        Me.CBNepf.Name = "CBNepf"
        Me.CBNepf.Size = New System.Drawing.Size(295, 20)
        Me.CBNepf.TabIndex = 54
        Me.CBNepf.Text = "Mã hóa bộ nhớ ảo Page File trên phân vùng NTFS"
        Me.CBNepf.Values.ExtraText = ""
        Me.CBNepf.Values.Image = Nothing
        Me.CBNepf.Values.Text = "Mã hóa bộ nhớ ảo Page File trên phân vùng NTFS"
        '
        'CBNde
        '
        Me.CBNde.Checked = False
        Me.CBNde.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBNde.Location = New System.Drawing.Point(6, 78)
        Me.CBNde.Name = "CBNde"
        Me.CBNde.Size = New System.Drawing.Size(369, 20)
        Me.CBNde.TabIndex = 53
        Me.CBNde.Text = "Không dùng khả năng mã hóa Encryption trên phân vùng NTFS"
        Me.CBNde.Values.ExtraText = ""
        Me.CBNde.Values.Image = Nothing
        Me.CBNde.Values.Text = "Không dùng khả năng mã hóa Encryption trên phân vùng NTFS"
        '
        'CBNdc
        '
        Me.CBNdc.Checked = False
        Me.CBNdc.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBNdc.Location = New System.Drawing.Point(6, 55)
        Me.CBNdc.Name = "CBNdc"
        Me.CBNdc.Size = New System.Drawing.Size(362, 20)
        Me.CBNdc.TabIndex = 52
        Me.CBNdc.Text = "Không dùng khả năng nén Compression trên phân vùng NTFS"
        Me.CBNdc.Values.ExtraText = ""
        Me.CBNdc.Values.Image = Nothing
        Me.CBNdc.Values.Text = "Không dùng khả năng nén Compression trên phân vùng NTFS"
        '
        'ButEs
        '
        Me.ActionPanel1.a(Me.ButEs, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.ButEs, False)
        Me.ButEs.Location = New System.Drawing.Point(419, 381)
        Me.ButEs.Name = "ButEs"
        Me.ButEs.Size = New System.Drawing.Size(24, 24)
        Me.ButEs.TabIndex = 56
        Me.ButEs.Values.ExtraText = ""
        Me.ButEs.Values.Image = Nothing
        Me.ButEs.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButEs.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButEs.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButEs.Values.Text = ""
        '
        'CbBEs
        '
        Me.CbBEs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBEs.DropDownWidth = 250
        Me.CbBEs.FormattingEnabled = False
        Me.CbBEs.ItemHeight = 15
        Me.CbBEs.Items.AddRange(New Object() {"Không dùng", "Khởi động ứng dụng", "Khởi động Windows", "Prefetch cả 2"})
        Me.CbBEs.Location = New System.Drawing.Point(163, 382)
        Me.CbBEs.Name = "CbBEs"
        Me.CbBEs.Size = New System.Drawing.Size(250, 23)
        Me.CbBEs.TabIndex = 55
        '
        'LbEs
        '
        Me.LbEs.Location = New System.Drawing.Point(11, 383)
        Me.LbEs.Name = "LbEs"
        Me.LbEs.Size = New System.Drawing.Size(153, 20)
        Me.LbEs.TabIndex = 54
        Me.LbEs.Text = "Windows Vista Superfetch"
        Me.LbEs.Values.ExtraText = ""
        Me.LbEs.Values.Image = Nothing
        Me.LbEs.Values.Text = "Windows Vista Superfetch"
        '
        'NUDIopll
        '
        Me.NUDIopll.Location = New System.Drawing.Point(183, 98)
        Me.NUDIopll.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDIopll.Name = "NUDIopll"
        Me.NUDIopll.Size = New System.Drawing.Size(100, 20)
        Me.NUDIopll.TabIndex = 62
        Me.NUDIopll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Butipll
        '
        Me.ActionPanel1.a(Me.Butipll, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.Butipll, False)
        Me.Butipll.Location = New System.Drawing.Point(289, 96)
        Me.Butipll.Name = "Butipll"
        Me.Butipll.Size = New System.Drawing.Size(24, 24)
        Me.Butipll.TabIndex = 26
        Me.Butipll.Values.ExtraText = ""
        Me.Butipll.Values.Image = Nothing
        Me.Butipll.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butipll.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butipll.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butipll.Values.Text = ""
        '
        'CbBIopll
        '
        Me.CbBIopll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBIopll.DropDownWidth = 150
        Me.CbBIopll.FormattingEnabled = False
        Me.CbBIopll.ItemHeight = 15
        Me.CbBIopll.Items.AddRange(New Object() {"Windows tự quyết định", "64 MB", "128 MB", "256 MB", "512 MB", "1024 MB"})
        Me.CbBIopll.Location = New System.Drawing.Point(27, 98)
        Me.CbBIopll.Name = "CbBIopll"
        Me.CbBIopll.Size = New System.Drawing.Size(150, 23)
        Me.CbBIopll.TabIndex = 27
        '
        'LbIopll
        '
        Me.LbIopll.Location = New System.Drawing.Point(6, 72)
        Me.LbIopll.Name = "LbIopll"
        Me.LbIopll.Size = New System.Drawing.Size(513, 20)
        Me.LbIopll.TabIndex = 61
        Me.LbIopll.Text = "Tùy vào lượng RAM của bạn để chọn lượng Cache tối đa (KB) dành cho quá trình IO " & _
            "(In/Out)"
        Me.LbIopll.Values.ExtraText = ""
        Me.LbIopll.Values.Image = Nothing
        Me.LbIopll.Values.Text = "Tùy vào lượng RAM của bạn để chọn lượng Cache tối đa (KB) dành cho quá trình IO (I" & _
            "n/Out)"
        '
        'GBcd
        '
        Me.GBcd.Controls.Add(Me.NUDCdfsP)
        Me.GBcd.Controls.Add(Me.NUDCdfsCs)
        Me.GBcd.Controls.Add(Me.Lb2)
        Me.GBcd.Controls.Add(Me.Lb1)
        Me.GBcd.Controls.Add(Me.Butcdp)
        Me.GBcd.Controls.Add(Me.Butcdcs)
        Me.GBcd.Controls.Add(Me.CbBcdp)
        Me.GBcd.Controls.Add(Me.CbBcdcs)
        Me.GBcd.Controls.Add(Me.Lbcdp)
        Me.GBcd.Controls.Add(Me.Lbcdcs)
        Me.GBcd.Location = New System.Drawing.Point(3, 132)
        Me.GBcd.Name = "GBcd"
        Me.GBcd.Size = New System.Drawing.Size(547, 110)
        Me.GBcd.TabIndex = 60
        Me.GBcd.TabStop = False
        Me.GBcd.Tag = "1131"
        Me.GBcd.Text = "CD / DVD"
        '
        'NUDCdfsP
        '
        Me.NUDCdfsP.Location = New System.Drawing.Point(366, 77)
        Me.NUDCdfsP.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDCdfsP.Name = "NUDCdfsP"
        Me.NUDCdfsP.Size = New System.Drawing.Size(100, 20)
        Me.NUDCdfsP.TabIndex = 64
        Me.NUDCdfsP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDCdfsCs
        '
        Me.NUDCdfsCs.Location = New System.Drawing.Point(76, 76)
        Me.NUDCdfsCs.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDCdfsCs.Name = "NUDCdfsCs"
        Me.NUDCdfsCs.Size = New System.Drawing.Size(100, 20)
        Me.NUDCdfsCs.TabIndex = 63
        Me.NUDCdfsCs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lb2
        '
        Me.Lb2.Location = New System.Drawing.Point(305, 76)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(55, 20)
        Me.Lb2.TabIndex = 29
        Me.Lb2.Text = "Prefetch"
        Me.Lb2.Values.ExtraText = ""
        Me.Lb2.Values.Image = Nothing
        Me.Lb2.Values.Text = "Prefetch"
        '
        'Lb1
        '
        Me.Lb1.Location = New System.Drawing.Point(26, 77)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(44, 20)
        Me.Lb1.TabIndex = 28
        Me.Lb1.Text = "Cache"
        Me.Lb1.Values.ExtraText = ""
        Me.Lb1.Values.Image = Nothing
        Me.Lb1.Values.Text = "Cache"
        '
        'Butcdp
        '
        Me.ActionPanel1.a(Me.Butcdp, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.Butcdp, False)
        Me.Butcdp.Location = New System.Drawing.Point(472, 75)
        Me.Butcdp.Name = "Butcdp"
        Me.Butcdp.Size = New System.Drawing.Size(24, 24)
        Me.Butcdp.TabIndex = 27
        Me.Butcdp.Values.ExtraText = ""
        Me.Butcdp.Values.Image = Nothing
        Me.Butcdp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcdp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcdp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcdp.Values.Text = ""
        '
        'Butcdcs
        '
        Me.ActionPanel1.a(Me.Butcdcs, Localization.CommonText.Tải)
        Me.ActionPanel1.b(Me.Butcdcs, False)
        Me.Butcdcs.Location = New System.Drawing.Point(182, 74)
        Me.Butcdcs.Name = "Butcdcs"
        Me.Butcdcs.Size = New System.Drawing.Size(24, 24)
        Me.Butcdcs.TabIndex = 26
        Me.Butcdcs.Values.ExtraText = ""
        Me.Butcdcs.Values.Image = Nothing
        Me.Butcdcs.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcdcs.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcdcs.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcdcs.Values.Text = ""
        '
        'CbBcdp
        '
        Me.CbBcdp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBcdp.DropDownWidth = 175
        Me.CbBcdp.FormattingEnabled = False
        Me.CbBcdp.ItemHeight = 15
        Me.CbBcdp.Items.AddRange(New Object() {"8x", "16x", "24x", "32x", "40x", "48x", "56x", "64x", "72x"})
        Me.CbBcdp.Location = New System.Drawing.Point(306, 47)
        Me.CbBcdp.Name = "CbBcdp"
        Me.CbBcdp.Size = New System.Drawing.Size(175, 23)
        Me.CbBcdp.TabIndex = 4
        '
        'CbBcdcs
        '
        Me.CbBcdcs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBcdcs.DropDownWidth = 175
        Me.CbBcdcs.FormattingEnabled = False
        Me.CbBcdcs.ItemHeight = 15
        Me.CbBcdcs.Items.AddRange(New Object() {"Nhỏ", "Bình thường", "Lớn", "DVD"})
        Me.CbBcdcs.Location = New System.Drawing.Point(32, 47)
        Me.CbBcdcs.Name = "CbBcdcs"
        Me.CbBcdcs.Size = New System.Drawing.Size(175, 23)
        Me.CbBcdcs.TabIndex = 3
        '
        'Lbcdp
        '
        Me.Lbcdp.Location = New System.Drawing.Point(295, 21)
        Me.Lbcdp.Name = "Lbcdp"
        Me.Lbcdp.Size = New System.Drawing.Size(108, 20)
        Me.Lbcdp.TabIndex = 2
        Me.Lbcdp.Text = "Chọn tốc độ ổ đĩa"
        Me.Lbcdp.Values.ExtraText = ""
        Me.Lbcdp.Values.Image = Nothing
        Me.Lbcdp.Values.Text = "Chọn tốc độ ổ đĩa"
        '
        'Lbcdcs
        '
        Me.Lbcdcs.Location = New System.Drawing.Point(22, 21)
        Me.Lbcdcs.Name = "Lbcdcs"
        Me.Lbcdcs.Size = New System.Drawing.Size(189, 20)
        Me.Lbcdcs.TabIndex = 1
        Me.Lbcdcs.Text = "Chọn lượng RAM dành cho ổ đĩa"
        Me.Lbcdcs.Values.ExtraText = ""
        Me.Lbcdcs.Values.Image = Nothing
        Me.Lbcdcs.Values.Text = "Chọn lượng RAM dành cho ổ đĩa"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.PGeneral)
        Me.TC.Controls.Add(Me.ButFS)
        Me.TC.Controls.Add(Me.ButMC)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 62
        '
        'PGeneral
        '
        Me.ActionPanel1.a(Me.PGeneral, Localization.CommonText.Giới_thiệu)
        Me.PGeneral.Controls.Add(Me.ButEs)
        Me.PGeneral.Controls.Add(Me.CBdpe)
        Me.PGeneral.Controls.Add(Me.CbBEs)
        Me.PGeneral.Controls.Add(Me.CBar)
        Me.PGeneral.Controls.Add(Me.LbEs)
        Me.PGeneral.Controls.Add(Me.ButPrefetchDel)
        Me.PGeneral.Controls.Add(Me.CBudma)
        Me.PGeneral.Controls.Add(Me.CBlsc)
        Me.PGeneral.Controls.Add(Me.ButPrefetch)
        Me.PGeneral.Controls.Add(Me.ButPrefetchOpen)
        Me.PGeneral.Controls.Add(Me.CBbof)
        Me.PGeneral.Controls.Add(Me.CBaed)
        Me.PGeneral.Controls.Add(Me.CBeal)
        Me.PGeneral.Controls.Add(Me.CBars)
        Me.PGeneral.Controls.Add(Me.Lbep)
        Me.PGeneral.Controls.Add(Me.CBaud)
        Me.PGeneral.Controls.Add(Me.CBaet)
        Me.PGeneral.Controls.Add(Me.CBcrash)
        Me.PGeneral.Controls.Add(Me.CbBep)
        Me.PGeneral.Location = New System.Drawing.Point(4, 28)
        Me.PGeneral.Name = "PGeneral"
        Me.PGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.PGeneral.Size = New System.Drawing.Size(567, 498)
        Me.PGeneral.TabIndex = 0
        Me.PGeneral.Text = "Chung"
        '
        'ButFS
        '
        Me.ButFS.Controls.Add(Me.Butmft)
        Me.ButFS.Controls.Add(Me.CBdlau)
        Me.ButFS.Controls.Add(Me.CbBmft)
        Me.ButFS.Controls.Add(Me.CBNepf)
        Me.ButFS.Controls.Add(Me.CBNde)
        Me.ButFS.Controls.Add(Me.Lbmft)
        Me.ButFS.Controls.Add(Me.CBNdc)
        Me.ButFS.Controls.Add(Me.CBd83nc)
        Me.ButFS.Location = New System.Drawing.Point(4, 28)
        Me.ButFS.Name = "ButFS"
        Me.ButFS.Padding = New System.Windows.Forms.Padding(3)
        Me.ButFS.Size = New System.Drawing.Size(567, 498)
        Me.ButFS.TabIndex = 1
        Me.ButFS.Text = "Hệ thống tập tin"
        '
        'ButMC
        '
        Me.ButMC.Controls.Add(Me.GBcd)
        Me.ButMC.Controls.Add(Me.GBsldc)
        Me.ButMC.Controls.Add(Me.Butipll)
        Me.ButMC.Controls.Add(Me.CBdsvdm)
        Me.ButMC.Controls.Add(Me.CbBIopll)
        Me.ButMC.Controls.Add(Me.NUDIopll)
        Me.ButMC.Controls.Add(Me.LbIopll)
        Me.ButMC.Controls.Add(Me.NUDSldc)
        Me.ButMC.Controls.Add(Me.CbBsldc)
        Me.ButMC.Controls.Add(Me.Butsldc)
        Me.ButMC.Location = New System.Drawing.Point(4, 28)
        Me.ButMC.Name = "ButMC"
        Me.ButMC.Padding = New System.Windows.Forms.Padding(3)
        Me.ButMC.Size = New System.Drawing.Size(567, 498)
        Me.ButMC.TabIndex = 2
        Me.ButMC.Text = "Bộ nhớ và Cache"
        '
        'ActionPanel1
        '
        Me.ActionPanel1.a(True)
        '
        'PanelSystem
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelSystem"
        Me.Size = New System.Drawing.Size(575, 530)
        CType(Me.NUDSldc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDIopll, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBcd.ResumeLayout(False)
        Me.GBcd.PerformLayout()
        CType(Me.NUDCdfsP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDCdfsCs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TC.ResumeLayout(False)
        Me.PGeneral.ResumeLayout(False)
        Me.PGeneral.PerformLayout()
        Me.ButFS.ResumeLayout(False)
        Me.ButFS.PerformLayout()
        Me.ButMC.ResumeLayout(False)
        Me.ButMC.PerformLayout()
        CType(Me.ActionPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents ButPrefetchOpen As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Lbmft As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBcrash As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ButPrefetchDel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButPrefetch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBep As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Lbep As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBaud As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBudma As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBd83nc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdlau As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBaed As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBlsc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdpe As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBaet As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBbof As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBars As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Butmft As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBmft As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBeal As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CbBsldc As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Butsldc As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents GBsldc As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDSldc As System.Windows.Forms.NumericUpDown
    Private WithEvents CBNde As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBNdc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBNepf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LbEs As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents GBcd As System.Windows.Forms.GroupBox
    Private WithEvents Lb2 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lb1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Butcdp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butcdcs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBcdp As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CbBcdcs As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Lbcdp As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lbcdcs As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBIopll As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Butipll As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDIopll As System.Windows.Forms.NumericUpDown
    Private WithEvents LbIopll As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents NUDCdfsCs As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDCdfsP As System.Windows.Forms.NumericUpDown
    Private WithEvents ButEs As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBEs As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents ContainerPanel1 As c.c.ContainerPanel
    Private WithEvents TC As c.c.PolicyTabControl
    Private WithEvents PGeneral As System.Windows.Forms.TabPage
    Private WithEvents ButFS As System.Windows.Forms.TabPage
    Private WithEvents ButMC As System.Windows.Forms.TabPage
    Private WithEvents CBdsvdm As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ActionPanel1 As c.c.ActionPanel
End Class
End Namespace
