<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelOption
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelOption))
        Me.TBhelp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LLbsave = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.LLbReset = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.CBIngoreWinVer = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBConvertToES = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBForceSet = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBalluser = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBhivehelp = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TBProgDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButProgDir = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBWinVer = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.LbWinVer = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TBSysDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButSysDir = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBWinDir = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButWindir = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBdisk = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBnt = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBst = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Lbhive = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBsw = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TBsoftware = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butcheck = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butsoftware = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBdrive = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.TBsystem = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.CBhive = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butsystem = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butunload = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBntuser = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Butload = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butntuser = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.[OF] = New System.Windows.Forms.OpenFileDialog
        Me.CD = New System.Windows.Forms.ColorDialog
        Me.TBRec = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButRecClear = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButRecReload = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButRecSave = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBRecType = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBRec = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.SF = New System.Windows.Forms.SaveFileDialog
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog
        Me.TC = New MainTabControl
        Me.TPGeneral = New System.Windows.Forms.TabPage
        Me.LLbResetCache = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.ButLoadReg = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.LbLoadReg = New System.Windows.Forms.Label
        Me.ButRec = New System.Windows.Forms.TabPage
        Me.BannerControl1 = New BannerControl
        Me.ContentPanel21 = New ContentPanel2
        Me.TC.SuspendLayout()
        Me.TPGeneral.SuspendLayout()
        Me.ButLoadReg.SuspendLayout()
        Me.ButRec.SuspendLayout()
        CType(Me.BannerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TBhelp
        '
        Me.TBhelp.BackColor = System.Drawing.SystemColors.Window
        Me.TBhelp.Location = New System.Drawing.Point(0, 322)
        Me.TBhelp.Multiline = True
        Me.TBhelp.Name = "TBhelp"
        Me.TBhelp.ReadOnly = True
        Me.TBhelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBhelp.Size = New System.Drawing.Size(555, 150)
        Me.TBhelp.TabIndex = 42
        Me.TBhelp.Text = resources.GetString("TBhelp.Text")
        '
        'LLbsave
        '
        Me.BannerControl1.SetTextKey(Me.LLbsave, ResourceKeys.CommonText.Save)
        Me.BannerControl1.SetApplyText(Me.LLbsave, False)
        Me.LLbsave.Location = New System.Drawing.Point(11, 211)
        Me.LLbsave.Name = "LLbsave"
        Me.LLbsave.Size = New System.Drawing.Size(252, 20)
        Me.LLbsave.TabIndex = 46
        Me.LLbsave.Text = "Save và Load tất cả setting của chương trình" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.LLbsave.Values.ExtraText = ""
        Me.LLbsave.Values.Image = Nothing
        Me.LLbsave.Values.Text = "Save và Load tất cả setting của chương trình" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'LLbReset
        '
        Me.BannerControl1.SetTextKey(Me.LLbReset, ResourceKeys.CommonText.Reset)
        Me.BannerControl1.SetApplyText(Me.LLbReset, False)
        Me.LLbReset.Location = New System.Drawing.Point(11, 182)
        Me.LLbReset.Name = "LLbReset"
        Me.LLbReset.Size = New System.Drawing.Size(219, 20)
        Me.LLbReset.TabIndex = 45
        Me.LLbReset.Text = "Reset tất cả về mặc định của Windows"
        Me.LLbReset.Values.ExtraText = ""
        Me.LLbReset.Values.Image = Nothing
        Me.LLbReset.Values.Text = "Reset tất cả về mặc định của Windows"
        '
        'CBIngoreWinVer
        '
        Me.CBIngoreWinVer.Checked = False
        Me.CBIngoreWinVer.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBIngoreWinVer.Location = New System.Drawing.Point(3, 138)
        Me.CBIngoreWinVer.Name = "CBIngoreWinVer"
        Me.CBIngoreWinVer.Size = New System.Drawing.Size(521, 20)
        Me.CBIngoreWinVer.TabIndex = 33
        Me.CBIngoreWinVer.Text = "Cho phép dùng tất cả tweak và không quan tâm đến phiên bản của Windows ( không nên )"
        Me.CBIngoreWinVer.Values.ExtraText = ""
        Me.CBIngoreWinVer.Values.Image = Nothing
        Me.CBIngoreWinVer.Values.Text = "Cho phép dùng tất cả tweak và không quan tâm đến phiên bản của Windows ( không nên )"
        '
        'CBConvertToES
        '
        Me.CBConvertToES.Checked = False
        Me.CBConvertToES.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBConvertToES.Location = New System.Drawing.Point(3, 78)
        Me.CBConvertToES.Name = "CBConvertToES"
        Me.CBConvertToES.Size = New System.Drawing.Size(673, 20)
        Me.CBConvertToES.TabIndex = 32
        Me.CBConvertToES.Text = "Khi đặt giá trị kiểu String có chứa đường dẫn của thư mục Windows , chuyển nó sang " & _
            "kiểu Expandable String ( khuyên )"
        Me.CBConvertToES.Values.ExtraText = ""
        Me.CBConvertToES.Values.Image = Nothing
        Me.CBConvertToES.Values.Text = "Khi đặt giá trị kiểu String có chứa đường dẫn của thư mục Windows , chuyển nó sang " & _
            "kiểu Expandable String ( khuyên )"
        '
        'CBForceSet
        '
        Me.CBForceSet.Checked = False
        Me.CBForceSet.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBForceSet.Location = New System.Drawing.Point(3, 58)
        Me.CBForceSet.Name = "CBForceSet"
        Me.CBForceSet.Size = New System.Drawing.Size(601, 20)
        Me.CBForceSet.TabIndex = 31
        Me.CBForceSet.Text = "Luôn đặt giá trị trong registry ngay cả khi mặc định của tweak là giá trị đó không " & _
            "tồn tại ( đọc thêm Help )"
        Me.CBForceSet.Values.ExtraText = ""
        Me.CBForceSet.Values.Image = Nothing
        Me.CBForceSet.Values.Text = "Luôn đặt giá trị trong registry ngay cả khi mặc định của tweak là giá trị đó không " & _
            "tồn tại ( đọc thêm Help )"
        '
        'CBalluser
        '
        Me.CBalluser.Checked = False
        Me.CBalluser.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBalluser.Location = New System.Drawing.Point(3, 114)
        Me.CBalluser.Name = "CBalluser"
        Me.CBalluser.Size = New System.Drawing.Size(413, 20)
        Me.CBalluser.TabIndex = 29
        Me.CBalluser.Text = "Đọc và chấp nhận thay đổi cho tất cả người dùng với ~ Tweak có dấu #"
        Me.CBalluser.Values.ExtraText = ""
        Me.CBalluser.Values.Image = Nothing
        Me.CBalluser.Values.Text = "Đọc và chấp nhận thay đổi cho tất cả người dùng với ~ Tweak có dấu #"
        '
        'TBhivehelp
        '
        Me.TBhivehelp.BackColor = System.Drawing.SystemColors.Window
        Me.TBhivehelp.Location = New System.Drawing.Point(6, 342)
        Me.TBhivehelp.Multiline = True
        Me.TBhivehelp.Name = "TBhivehelp"
        Me.TBhivehelp.ReadOnly = True
        Me.TBhivehelp.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TBhivehelp.Size = New System.Drawing.Size(553, 150)
        Me.TBhivehelp.TabIndex = 8
        Me.TBhivehelp.Text = resources.GetString("TBhivehelp.Text")
        '
        'TBProgDir
        '
        Me.TBProgDir.Location = New System.Drawing.Point(155, 175)
        Me.TBProgDir.Name = "TBProgDir"
        Me.TBProgDir.Size = New System.Drawing.Size(300, 22)
        Me.TBProgDir.TabIndex = 28
        '
        'ButProgDir
        '
        Me.BannerControl1.SetTextKey(Me.ButProgDir, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetApplyText(Me.ButProgDir, False)
        Me.ButProgDir.Location = New System.Drawing.Point(461, 173)
        Me.ButProgDir.Name = "ButProgDir"
        Me.ButProgDir.Size = New System.Drawing.Size(24, 24)
        Me.ButProgDir.TabIndex = 29
        Me.ButProgDir.Values.ExtraText = ""
        Me.ButProgDir.Values.Image = Nothing
        Me.ButProgDir.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButProgDir.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButProgDir.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButProgDir.Values.Text = ""
        '
        'CbBWinVer
        '
        Me.ContentPanel21.SetColumn(Me.CbBWinVer, 2)
        Me.ContentPanel21.SetRow(Me.CbBWinVer, 1)
        Me.CbBWinVer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBWinVer.DropDownWidth = 121
        Me.CbBWinVer.FormattingEnabled = False
        Me.CbBWinVer.ItemHeight = 15
        Me.CbBWinVer.Items.AddRange(New Object() {"Windows 2000", "Windows XP", "Windows 2003", "Windows Vista"})
        Me.CbBWinVer.Location = New System.Drawing.Point(247, 68)
        Me.CbBWinVer.MaxDropDownItems = 10
        Me.CbBWinVer.Name = "CbBWinVer"
        Me.CbBWinVer.Size = New System.Drawing.Size(121, 23)
        Me.CbBWinVer.TabIndex = 27
        '
        'LbWinVer
        '
        Me.ContentPanel21.SetColumn(Me.LbWinVer, 2)
        Me.LbWinVer.Location = New System.Drawing.Point(9, 71)
        Me.LbWinVer.Name = "LbWinVer"
        Me.LbWinVer.Size = New System.Drawing.Size(232, 20)
        Me.LbWinVer.TabIndex = 26
        Me.LbWinVer.Text = "Bạn phải chọn đúng phiên bản Windows"
        Me.LbWinVer.Values.ExtraText = ""
        Me.LbWinVer.Values.Image = Nothing
        Me.LbWinVer.Values.Text = "Bạn phải chọn đúng phiên bản Windows"
        '
        'TBSysDir
        '
        Me.TBSysDir.Location = New System.Drawing.Point(155, 149)
        Me.TBSysDir.Name = "TBSysDir"
        Me.TBSysDir.Size = New System.Drawing.Size(300, 22)
        Me.TBSysDir.TabIndex = 20
        '
        'ButSysDir
        '
        Me.BannerControl1.SetTextKey(Me.ButSysDir, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetApplyText(Me.ButSysDir, False)
        Me.ButSysDir.Location = New System.Drawing.Point(461, 147)
        Me.ButSysDir.Name = "ButSysDir"
        Me.ButSysDir.Size = New System.Drawing.Size(24, 24)
        Me.ButSysDir.TabIndex = 21
        Me.ButSysDir.Values.ExtraText = ""
        Me.ButSysDir.Values.Image = Nothing
        Me.ButSysDir.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSysDir.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSysDir.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSysDir.Values.Text = ""
        '
        'TBWinDir
        '
        Me.TBWinDir.Location = New System.Drawing.Point(155, 123)
        Me.TBWinDir.Name = "TBWinDir"
        Me.TBWinDir.Size = New System.Drawing.Size(300, 22)
        Me.TBWinDir.TabIndex = 22
        '
        'ButWindir
        '
        Me.BannerControl1.SetTextKey(Me.ButWindir, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetApplyText(Me.ButWindir, False)
        Me.ButWindir.Location = New System.Drawing.Point(461, 121)
        Me.ButWindir.Name = "ButWindir"
        Me.ButWindir.Size = New System.Drawing.Size(24, 24)
        Me.ButWindir.TabIndex = 23
        Me.ButWindir.Values.ExtraText = ""
        Me.ButWindir.Values.Image = Nothing
        Me.ButWindir.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButWindir.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButWindir.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButWindir.Values.Text = ""
        '
        'CBdisk
        '
        Me.CBdisk.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBdisk.Location = New System.Drawing.Point(9, 97)
        Me.CBdisk.Name = "CBdisk"
        Me.CBdisk.Size = New System.Drawing.Size(229, 20)
        Me.CBdisk.TabIndex = 19
        Me.CBdisk.Text = "Coi ổ đĩa được chọn là ổ đĩa hệ thống"
        Me.CBdisk.Values.ExtraText = ""
        Me.CBdisk.Values.Image = Nothing
        Me.CBdisk.Values.Text = "Coi ổ đĩa được chọn là ổ đĩa hệ thống"
        '
        'CBnt
        '
        Me.CBnt.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBnt.Location = New System.Drawing.Point(6, 259)
        Me.CBnt.Name = "CBnt"
        Me.CBnt.Size = New System.Drawing.Size(140, 20)
        Me.CBnt.TabIndex = 18
        Me.CBnt.Text = "Tập tin 'NTUSER.DAT'"
        Me.CBnt.Values.ExtraText = ""
        Me.CBnt.Values.Image = Nothing
        Me.CBnt.Values.Text = "Tập tin 'NTUSER.DAT'"
        '
        'CBst
        '
        Me.CBst.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBst.Location = New System.Drawing.Point(6, 203)
        Me.CBst.Name = "CBst"
        Me.CBst.Size = New System.Drawing.Size(109, 20)
        Me.CBst.TabIndex = 17
        Me.CBst.Text = "Tập tin 'System'"
        Me.CBst.Values.ExtraText = ""
        Me.CBst.Values.Image = Nothing
        Me.CBst.Values.Text = "Tập tin 'System'"
        '
        'Lbhive
        '
        Me.ContentPanel21.SetColumn(Me.Lbhive, 1)
        Me.Lbhive.Location = New System.Drawing.Point(6, 42)
        Me.Lbhive.Name = "Lbhive"
        Me.Lbhive.Size = New System.Drawing.Size(177, 20)
        Me.Lbhive.TabIndex = 3
        Me.Lbhive.Text = "Ổ đĩa chứa thư mục 'Windows'"
        Me.Lbhive.Values.ExtraText = ""
        Me.Lbhive.Values.Image = Nothing
        Me.Lbhive.Values.Text = "Ổ đĩa chứa thư mục 'Windows'"
        '
        'CBsw
        '
        Me.CBsw.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBsw.Location = New System.Drawing.Point(6, 230)
        Me.CBsw.Name = "CBsw"
        Me.CBsw.Size = New System.Drawing.Size(118, 20)
        Me.CBsw.TabIndex = 16
        Me.CBsw.Text = "Tập tin 'Software'"
        Me.CBsw.Values.ExtraText = ""
        Me.CBsw.Values.Image = Nothing
        Me.CBsw.Values.Text = "Tập tin 'Software'"
        '
        'TBsoftware
        '
        Me.TBsoftware.Location = New System.Drawing.Point(155, 227)
        Me.TBsoftware.Name = "TBsoftware"
        Me.TBsoftware.Size = New System.Drawing.Size(300, 22)
        Me.TBsoftware.TabIndex = 4
        '
        'Butcheck
        '
        Me.BannerControl1.SetTextKey(Me.Butcheck, ResourceKeys.CommonText.Check)
        Me.Butcheck.Location = New System.Drawing.Point(306, 285)
        Me.Butcheck.Name = "Butcheck"
        Me.Butcheck.Size = New System.Drawing.Size(100, 24)
        Me.Butcheck.TabIndex = 15
        Me.Butcheck.Text = "Kiểm tra"
        Me.Butcheck.Values.ExtraText = ""
        Me.Butcheck.Values.Image = Nothing
        Me.Butcheck.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcheck.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcheck.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcheck.Values.Text = "Kiểm tra"
        '
        'Butsoftware
        '
        Me.BannerControl1.SetTextKey(Me.Butsoftware, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetApplyText(Me.Butsoftware, False)
        Me.Butsoftware.Location = New System.Drawing.Point(461, 225)
        Me.Butsoftware.Name = "Butsoftware"
        Me.Butsoftware.Size = New System.Drawing.Size(24, 24)
        Me.Butsoftware.TabIndex = 5
        Me.Butsoftware.Values.ExtraText = ""
        Me.Butsoftware.Values.Image = Nothing
        Me.Butsoftware.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsoftware.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsoftware.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsoftware.Values.Text = ""
        '
        'CbBdrive
        '
        Me.ContentPanel21.SetColumn(Me.CbBdrive, 1)
        Me.ContentPanel21.SetRow(Me.CbBdrive, 1)
        Me.CbBdrive.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBdrive.DropDownWidth = 121
        Me.CbBdrive.FormattingEnabled = False
        Me.CbBdrive.ItemHeight = 15
        Me.CbBdrive.Location = New System.Drawing.Point(191, 39)
        Me.CbBdrive.MaxDropDownItems = 10
        Me.CbBdrive.Name = "CbBdrive"
        Me.CbBdrive.Size = New System.Drawing.Size(121, 23)
        Me.CbBdrive.Sorted = True
        Me.CbBdrive.TabIndex = 14
        '
        'TBsystem
        '
        Me.TBsystem.Location = New System.Drawing.Point(155, 201)
        Me.TBsystem.Name = "TBsystem"
        Me.TBsystem.Size = New System.Drawing.Size(300, 22)
        Me.TBsystem.TabIndex = 6
        '
        'CBhive
        '
        Me.CBhive.Checked = False
        Me.CBhive.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBhive.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CBhive.Location = New System.Drawing.Point(9, 316)
        Me.CBhive.Name = "CBhive"
        Me.CBhive.Size = New System.Drawing.Size(292, 20)
        Me.CBhive.TabIndex = 13
        Me.CBhive.Text = "Đọc và chấp nhận thay đổi cho những tập tin này"
        Me.CBhive.Values.ExtraText = ""
        Me.CBhive.Values.Image = Nothing
        Me.CBhive.Values.Text = "Đọc và chấp nhận thay đổi cho những tập tin này"
        '
        'Butsystem
        '
        Me.BannerControl1.SetTextKey(Me.Butsystem, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetApplyText(Me.Butsystem, False)
        Me.Butsystem.Location = New System.Drawing.Point(461, 199)
        Me.Butsystem.Name = "Butsystem"
        Me.Butsystem.Size = New System.Drawing.Size(24, 24)
        Me.Butsystem.TabIndex = 7
        Me.Butsystem.Values.ExtraText = ""
        Me.Butsystem.Values.Image = Nothing
        Me.Butsystem.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butsystem.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butsystem.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butsystem.Values.Text = ""
        '
        'Butunload
        '
        Me.Butunload.Location = New System.Drawing.Point(200, 285)
        Me.Butunload.Name = "Butunload"
        Me.Butunload.Size = New System.Drawing.Size(100, 24)
        Me.Butunload.TabIndex = 12
        Me.Butunload.Text = "Unload tất cả"
        Me.Butunload.Values.ExtraText = ""
        Me.Butunload.Values.Image = Nothing
        Me.Butunload.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butunload.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butunload.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butunload.Values.Text = "Unload tất cả"
        '
        'TBntuser
        '
        Me.TBntuser.Location = New System.Drawing.Point(155, 257)
        Me.TBntuser.Name = "TBntuser"
        Me.TBntuser.Size = New System.Drawing.Size(300, 22)
        Me.TBntuser.TabIndex = 9
        '
        'Butload
        '
        Me.BannerControl1.SetTextKey(Me.Butload, ResourceKeys.CommonText.Load)
        Me.Butload.Location = New System.Drawing.Point(94, 285)
        Me.Butload.Name = "Butload"
        Me.Butload.Size = New System.Drawing.Size(100, 24)
        Me.Butload.TabIndex = 11
        Me.Butload.Text = "Load"
        Me.Butload.Values.ExtraText = ""
        Me.Butload.Values.Image = Nothing
        Me.Butload.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butload.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butload.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butload.Values.Text = "Load"
        '
        'Butntuser
        '
        Me.BannerControl1.SetTextKey(Me.Butntuser, ResourceKeys.CommonText.Browse)
        Me.BannerControl1.SetApplyText(Me.Butntuser, False)
        Me.Butntuser.Location = New System.Drawing.Point(461, 255)
        Me.Butntuser.Name = "Butntuser"
        Me.Butntuser.Size = New System.Drawing.Size(24, 24)
        Me.Butntuser.TabIndex = 10
        Me.Butntuser.Values.ExtraText = ""
        Me.Butntuser.Values.Image = Nothing
        Me.Butntuser.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butntuser.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butntuser.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butntuser.Values.Text = ""
        '
        'TBRec
        '
        Me.TBRec.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TBRec.Location = New System.Drawing.Point(6, 61)
        Me.TBRec.Multiline = True
        Me.TBRec.Name = "TBRec"
        Me.TBRec.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TBRec.Size = New System.Drawing.Size(550, 404)
        Me.TBRec.TabIndex = 5
        Me.TBRec.WordWrap = False
        '
        'ButRecClear
        '
        Me.ButRecClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BannerControl1.SetTextKey(Me.ButRecClear, ResourceKeys.CommonText.Delete)
        Me.ButRecClear.Location = New System.Drawing.Point(218, 471)
        Me.ButRecClear.Name = "ButRecClear"
        Me.ButRecClear.Size = New System.Drawing.Size(100, 24)
        Me.ButRecClear.TabIndex = 8
        Me.ButRecClear.Text = "Xóa"
        Me.ButRecClear.Values.ExtraText = ""
        Me.ButRecClear.Values.Image = Nothing
        Me.ButRecClear.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRecClear.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRecClear.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRecClear.Values.Text = "Xóa"
        '
        'ButRecReload
        '
        Me.ButRecReload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BannerControl1.SetTextKey(Me.ButRecReload, ResourceKeys.CommonText.Refresh)
        Me.ButRecReload.Location = New System.Drawing.Point(112, 471)
        Me.ButRecReload.Name = "ButRecReload"
        Me.ButRecReload.Size = New System.Drawing.Size(100, 24)
        Me.ButRecReload.TabIndex = 7
        Me.ButRecReload.Text = "Làm tươi"
        Me.ButRecReload.Values.ExtraText = ""
        Me.ButRecReload.Values.Image = Nothing
        Me.ButRecReload.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRecReload.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRecReload.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRecReload.Values.Text = "Làm tươi"
        '
        'ButRecSave
        '
        Me.ButRecSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BannerControl1.SetTextKey(Me.ButRecSave, ResourceKeys.CommonText.Save)
        Me.ButRecSave.Location = New System.Drawing.Point(6, 471)
        Me.ButRecSave.Name = "ButRecSave"
        Me.ButRecSave.Size = New System.Drawing.Size(100, 24)
        Me.ButRecSave.TabIndex = 6
        Me.ButRecSave.Text = "Lưu"
        Me.ButRecSave.Values.ExtraText = ""
        Me.ButRecSave.Values.Image = Nothing
        Me.ButRecSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButRecSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButRecSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButRecSave.Values.Text = "Lưu"
        '
        'CbBRecType
        '
        Me.CbBRecType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBRecType.DropDownWidth = 500
        Me.CbBRecType.FormattingEnabled = False
        Me.CbBRecType.ItemHeight = 15
        Me.CbBRecType.Items.AddRange(New Object() {"Chỉ hiện thông tin của các thay đổi", "Dùng Registry Editor 5 và tạo tập tin .REG  ( không xóa được Value , đổi" & _
                    " tên Key )", "Dùng Reg.exe và tạo tập tin .BAT ( không được an toàn )", "Dùng Windows Script Host và tạo .VBS ( nhiều thứ không được )"})
        Me.CbBRecType.Location = New System.Drawing.Point(21, 32)
        Me.CbBRecType.Name = "CbBRecType"
        Me.CbBRecType.Size = New System.Drawing.Size(500, 23)
        Me.CbBRecType.TabIndex = 2
        '
        'CBRec
        '
        Me.CBRec.Checked = False
        Me.CBRec.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBRec.Location = New System.Drawing.Point(6, 6)
        Me.CBRec.Name = "CBRec"
        Me.CBRec.Size = New System.Drawing.Size(262, 20)
        Me.CBRec.TabIndex = 0
        Me.CBRec.Text = "Thu lại những thay đổi tạo bởi chương trình"
        Me.CBRec.Values.ExtraText = ""
        Me.CBRec.Values.Image = Nothing
        Me.CBRec.Values.Text = "Thu lại những thay đổi tạo bởi chương trình"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.TPGeneral)
        Me.TC.Controls.Add(Me.ButLoadReg)
        Me.TC.Controls.Add(Me.ButRec)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 45
        '
        'TPGeneral
        '
        Me.TPGeneral.AutoScroll = True
        Me.BannerControl1.SetTextKey(Me.TPGeneral, ResourceKeys.CommonText.General)
        Me.TPGeneral.Controls.Add(Me.TBhelp)
        Me.TPGeneral.Controls.Add(Me.CBIngoreWinVer)
        Me.TPGeneral.Controls.Add(Me.LLbsave)
        Me.TPGeneral.Controls.Add(Me.LLbResetCache)
        Me.TPGeneral.Controls.Add(Me.LLbReset)
        Me.TPGeneral.Controls.Add(Me.CBConvertToES)
        Me.TPGeneral.Controls.Add(Me.CBForceSet)
        Me.TPGeneral.Controls.Add(Me.CBalluser)
        Me.TPGeneral.Location = New System.Drawing.Point(4, 25)
        Me.TPGeneral.Name = "TPGeneral"
        Me.TPGeneral.Size = New System.Drawing.Size(567, 501)
        Me.TPGeneral.TabIndex = 0
        Me.TPGeneral.Text = "Chung"
        Me.TPGeneral.UseVisualStyleBackColor = True
        '
        'LLbResetCache
        '
        Me.BannerControl1.SetTextKey(Me.LLbResetCache, ResourceKeys.CommonText.Delete)
        Me.BannerControl1.SetApplyText(Me.LLbResetCache, False)
        Me.LLbResetCache.Location = New System.Drawing.Point(3, 3)
        Me.LLbResetCache.Name = "LLbResetCache"
        Me.LLbResetCache.Size = New System.Drawing.Size(473, 36)
        Me.LLbResetCache.TabIndex = 46
        Me.LLbResetCache.Text = "WellaLor lưu lại trong Registry vài Setting mà dùng đến WMI để khởi động nhanh hơn" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click để xóa những Setting đã được lưu này . Coi thêm Help"
        Me.LLbResetCache.Values.ExtraText = ""
        Me.LLbResetCache.Values.Image = Nothing
        Me.LLbResetCache.Values.Text = "WellaLor lưu lại trong Registry vài Setting mà dùng đến WMI để khởi động nhanh hơn" & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Click để xóa những Setting đã được lưu này . Coi thêm Help"
        '
        'ButLoadReg
        '
        Me.ButLoadReg.Controls.Add(Me.Label1)
        Me.ButLoadReg.Controls.Add(Me.LbLoadReg)
        Me.ButLoadReg.Controls.Add(Me.TBProgDir)
        Me.ButLoadReg.Controls.Add(Me.Butntuser)
        Me.ButLoadReg.Controls.Add(Me.ButProgDir)
        Me.ButLoadReg.Controls.Add(Me.TBhivehelp)
        Me.ButLoadReg.Controls.Add(Me.CbBWinVer)
        Me.ButLoadReg.Controls.Add(Me.TBntuser)
        Me.ButLoadReg.Controls.Add(Me.LbWinVer)
        Me.ButLoadReg.Controls.Add(Me.CBdisk)
        Me.ButLoadReg.Controls.Add(Me.TBWinDir)
        Me.ButLoadReg.Controls.Add(Me.Butcheck)
        Me.ButLoadReg.Controls.Add(Me.TBSysDir)
        Me.ButLoadReg.Controls.Add(Me.TBsystem)
        Me.ButLoadReg.Controls.Add(Me.ButSysDir)
        Me.ButLoadReg.Controls.Add(Me.CBsw)
        Me.ButLoadReg.Controls.Add(Me.CBnt)
        Me.ButLoadReg.Controls.Add(Me.Butsoftware)
        Me.ButLoadReg.Controls.Add(Me.ButWindir)
        Me.ButLoadReg.Controls.Add(Me.CBhive)
        Me.ButLoadReg.Controls.Add(Me.Butunload)
        Me.ButLoadReg.Controls.Add(Me.CBst)
        Me.ButLoadReg.Controls.Add(Me.Butsystem)
        Me.ButLoadReg.Controls.Add(Me.Lbhive)
        Me.ButLoadReg.Controls.Add(Me.TBsoftware)
        Me.ButLoadReg.Controls.Add(Me.CbBdrive)
        Me.ButLoadReg.Controls.Add(Me.Butload)
        Me.ButLoadReg.Location = New System.Drawing.Point(4, 25)
        Me.ButLoadReg.Name = "ButLoadReg"
        Me.ButLoadReg.Padding = New System.Windows.Forms.Padding(3)
        Me.ButLoadReg.Size = New System.Drawing.Size(567, 501)
        Me.ButLoadReg.TabIndex = 1
        Me.ButLoadReg.Text = "Nạp Registry khác"
        Me.ButLoadReg.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 126)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 65)
        Me.Label1.TabIndex = 31
        Me.Label1.Text = "Windows" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "System" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Program Files"
        '
        'LbLoadReg
        '
        Me.LbLoadReg.Location = New System.Drawing.Point(6, 3)
        Me.LbLoadReg.Name = "LbLoadReg"
        Me.LbLoadReg.Size = New System.Drawing.Size(555, 35)
        Me.LbLoadReg.TabIndex = 30
        Me.LbLoadReg.Text = "Nếu bạn muốn thay đổi registry của Windows khác , hoặc của người dùng khác , bạn " & _
            "chọn tập tin Hive chứa registry của Windows / người dùng đó"
        '
        'ButRec
        '
        Me.ButRec.Controls.Add(Me.TBRec)
        Me.ButRec.Controls.Add(Me.CBRec)
        Me.ButRec.Controls.Add(Me.ButRecClear)
        Me.ButRec.Controls.Add(Me.ButRecSave)
        Me.ButRec.Controls.Add(Me.ButRecReload)
        Me.ButRec.Controls.Add(Me.CbBRecType)
        Me.ButRec.Location = New System.Drawing.Point(4, 25)
        Me.ButRec.Name = "ButRec"
        Me.ButRec.Padding = New System.Windows.Forms.Padding(3)
        Me.ButRec.Size = New System.Drawing.Size(567, 501)
        Me.ButRec.TabIndex = 2
        Me.ButRec.Text = "Thu những thay đổi"
        Me.ButRec.UseVisualStyleBackColor = True
        '
        'PanelOption
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelOption"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.TC.ResumeLayout(False)
        Me.TPGeneral.ResumeLayout(False)
        Me.TPGeneral.PerformLayout()
        Me.ButLoadReg.ResumeLayout(False)
        Me.ButLoadReg.PerformLayout()
        Me.ButRec.ResumeLayout(False)
        Me.ButRec.PerformLayout()
        CType(Me.BannerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents TBhelp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LLbsave As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents LLbReset As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents CBIngoreWinVer As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBConvertToES As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBForceSet As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBalluser As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBhivehelp As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBProgDir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButProgDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBWinVer As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents LbWinVer As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBSysDir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButSysDir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBWinDir As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButWindir As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBdisk As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBnt As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBst As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Lbhive As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBsw As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBsoftware As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butcheck As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butsoftware As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBdrive As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents TBsystem As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBhive As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Butsystem As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butunload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBntuser As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Butload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butntuser As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents [OF] As System.Windows.Forms.OpenFileDialog
    Private WithEvents CD As System.Windows.Forms.ColorDialog
    Private WithEvents TBRec As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButRecClear As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButRecReload As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButRecSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBRecType As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBRec As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents SF As System.Windows.Forms.SaveFileDialog
    Private WithEvents FBD As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents TC As MainTabControl
    Private WithEvents TPGeneral As System.Windows.Forms.TabPage
    Private WithEvents LLbResetCache As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents ButLoadReg As System.Windows.Forms.TabPage
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents LbLoadReg As System.Windows.Forms.Label
    Private WithEvents ButRec As System.Windows.Forms.TabPage
    Private WithEvents BannerControl1 As BannerControl
    Private WithEvents ContentPanel21 As ContentPanel2

End Class
