Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelMemory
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelMemory))
        Me.GBcd = New System.Windows.Forms.GroupBox()
        Me.Lb2 = New System.Windows.Forms.Label()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.Butcdp = New System.Windows.Forms.Button()
        Me.Butcdcs = New System.Windows.Forms.Button()
        Me.TBcdp = New System.Windows.Forms.TextBox()
        Me.TBcdcs = New System.Windows.Forms.TextBox()
        Me.CbBcdp = New System.Windows.Forms.ComboBox()
        Me.CbBcdcs = New System.Windows.Forms.ComboBox()
        Me.Lbcdp = New System.Windows.Forms.Label()
        Me.Lbcdcs = New System.Windows.Forms.Label()
        Me.Lbcd = New System.Windows.Forms.Label()
        Me.GBipll = New System.Windows.Forms.GroupBox()
        Me.CbBipll = New System.Windows.Forms.ComboBox()
        Me.Butipll = New System.Windows.Forms.Button()
        Me.TBipll = New System.Windows.Forms.TextBox()
        Me.Lbipll = New System.Windows.Forms.Label()
        Me.GBsldc = New System.Windows.Forms.GroupBox()
        Me.RBsldcmn = New System.Windows.Forms.RadioButton()
        Me.CbBsldc = New System.Windows.Forms.ComboBox()
        Me.Butsldc = New System.Windows.Forms.Button()
        Me.CbBamd = New System.Windows.Forms.ComboBox()
        Me.CbBintel = New System.Windows.Forms.ComboBox()
        Me.RBamd = New System.Windows.Forms.RadioButton()
        Me.RBintel = New System.Windows.Forms.RadioButton()
        Me.Lbsldc = New System.Windows.Forms.Label()
        Me.GBpte = New System.Windows.Forms.GroupBox()
        Me.Butpte = New System.Windows.Forms.Button()
        Me.NUDpte = New System.Windows.Forms.NumericUpDown()
        Me.Lbpte = New System.Windows.Forms.Label()
        Me.GBcd.SuspendLayout()
        Me.GBipll.SuspendLayout()
        Me.GBsldc.SuspendLayout()
        Me.GBpte.SuspendLayout()
        CType(Me.NUDpte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBcd
        '
        Me.GBcd.Controls.Add(Me.Lb2)
        Me.GBcd.Controls.Add(Me.Lb1)
        Me.GBcd.Controls.Add(Me.Butcdp)
        Me.GBcd.Controls.Add(Me.Butcdcs)
        Me.GBcd.Controls.Add(Me.TBcdp)
        Me.GBcd.Controls.Add(Me.TBcdcs)
        Me.GBcd.Controls.Add(Me.CbBcdp)
        Me.GBcd.Controls.Add(Me.CbBcdcs)
        Me.GBcd.Controls.Add(Me.Lbcdp)
        Me.GBcd.Controls.Add(Me.Lbcdcs)
        Me.GBcd.Controls.Add(Me.Lbcd)
        Me.GBcd.Location = New System.Drawing.Point(0, 203)
        Me.GBcd.Name = "GBcd"
        Me.GBcd.Size = New System.Drawing.Size(507, 110)
        Me.GBcd.TabIndex = 2
        Me.GBcd.TabStop = False
        Me.GBcd.Text = "Bộ nhớ đệm cho ổ đĩa CD-ROM"
        '
        'Lb2
        '
        Me.Lb2.AutoSize = True
        Me.Lb2.Location = New System.Drawing.Point(298, 82)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(47, 13)
        Me.Lb2.TabIndex = 29
        Me.Lb2.Text = "Prefetch"
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(30, 82)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(38, 13)
        Me.Lb1.TabIndex = 28
        Me.Lb1.Text = "Cache"
        '
        'Butcdp
        '
        Me.Butcdp.Image = CType(resources.GetObject("Butcdp.Image"), System.Drawing.Image)
        Me.Butcdp.Location = New System.Drawing.Point(455, 76)
        Me.Butcdp.Name = "Butcdp"
        Me.Butcdp.Size = New System.Drawing.Size(24, 24)
        Me.Butcdp.TabIndex = 27
        '
        'Butcdcs
        '
        Me.Butcdcs.Image = CType(resources.GetObject("Butcdcs.Image"), System.Drawing.Image)
        Me.Butcdcs.Location = New System.Drawing.Point(180, 75)
        Me.Butcdcs.Name = "Butcdcs"
        Me.Butcdcs.Size = New System.Drawing.Size(24, 24)
        Me.Butcdcs.TabIndex = 26
        '
        'TBcdp
        '
        Me.TBcdp.BackColor = System.Drawing.SystemColors.Window
        Me.TBcdp.Location = New System.Drawing.Point(349, 78)
        Me.TBcdp.Name = "TBcdp"
        Me.TBcdp.ReadOnly = True
        Me.TBcdp.Size = New System.Drawing.Size(100, 20)
        Me.TBcdp.TabIndex = 6
        Me.TBcdp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TBcdcs
        '
        Me.TBcdcs.BackColor = System.Drawing.SystemColors.Window
        Me.TBcdcs.Location = New System.Drawing.Point(74, 77)
        Me.TBcdcs.Name = "TBcdcs"
        Me.TBcdcs.ReadOnly = True
        Me.TBcdcs.Size = New System.Drawing.Size(100, 20)
        Me.TBcdcs.TabIndex = 5
        Me.TBcdcs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CbBcdp
        '
        Me.CbBcdp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBcdp.FormattingEnabled = True
        Me.CbBcdp.Items.AddRange(New Object() {"1X CD", "2X CD", "4X CD / 1X DVD", "8X CD / 6X DVD", "16X CD / 8X DVD", "24X CD / 10X DVD", "32X CD / 12X DVD", "36X CD", "40X CD / 16X DVD", "48-52X CD", "Tự chọn tùy ý"})
        Me.CbBcdp.Location = New System.Drawing.Point(304, 51)
        Me.CbBcdp.Name = "CbBcdp"
        Me.CbBcdp.Size = New System.Drawing.Size(175, 21)
        Me.CbBcdp.TabIndex = 4
        '
        'CbBcdcs
        '
        Me.CbBcdcs.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBcdcs.FormattingEnabled = True
        Me.CbBcdcs.Items.AddRange(New Object() {"Nhỏ", "Bình thường", "Lớn", "DVD", "Tự chọn tùy ý"})
        Me.CbBcdcs.Location = New System.Drawing.Point(30, 51)
        Me.CbBcdcs.Name = "CbBcdcs"
        Me.CbBcdcs.Size = New System.Drawing.Size(175, 21)
        Me.CbBcdcs.TabIndex = 3
        '
        'Lbcdp
        '
        Me.Lbcdp.AutoSize = True
        Me.Lbcdp.Location = New System.Drawing.Point(295, 35)
        Me.Lbcdp.Name = "Lbcdp"
        Me.Lbcdp.Size = New System.Drawing.Size(96, 13)
        Me.Lbcdp.TabIndex = 2
        Me.Lbcdp.Text = "Chọn tốc độ ổ đĩa"
        '
        'Lbcdcs
        '
        Me.Lbcdcs.AutoSize = True
        Me.Lbcdcs.Location = New System.Drawing.Point(22, 35)
        Me.Lbcdcs.Name = "Lbcdcs"
        Me.Lbcdcs.Size = New System.Drawing.Size(166, 13)
        Me.Lbcdcs.TabIndex = 1
        Me.Lbcdcs.Text = "Chọn lượng RAM dành cho ổ đĩa"
        '
        'Lbcd
        '
        Me.Lbcd.AutoSize = True
        Me.Lbcd.Location = New System.Drawing.Point(6, 16)
        Me.Lbcd.Name = "Lbcd"
        Me.Lbcd.Size = New System.Drawing.Size(337, 13)
        Me.Lbcd.TabIndex = 0
        Me.Lbcd.Text = "Bạn có thể tăng tốc độ truy cập CD/DVD sau khi đã truy cập lần đầu"
        '
        'GBipll
        '
        Me.GBipll.Controls.Add(Me.CbBipll)
        Me.GBipll.Controls.Add(Me.Butipll)
        Me.GBipll.Controls.Add(Me.TBipll)
        Me.GBipll.Controls.Add(Me.Lbipll)
        Me.GBipll.Location = New System.Drawing.Point(0, 106)
        Me.GBipll.Name = "GBipll"
        Me.GBipll.Size = New System.Drawing.Size(507, 91)
        Me.GBipll.TabIndex = 1
        Me.GBipll.TabStop = False
        Me.GBipll.Text = "Bộ nhớ đệm cho hệ thống"
        '
        'CbBipll
        '
        Me.CbBipll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBipll.FormattingEnabled = True
        Me.CbBipll.Items.AddRange(New Object() {"Windows tự quyết định", "64 MB", "128 MB", "256 MB", "512 MB", "Nhiều hơn 512 MB", "Tự chọn tùy ý"})
        Me.CbBipll.Location = New System.Drawing.Point(349, 19)
        Me.CbBipll.Name = "CbBipll"
        Me.CbBipll.Size = New System.Drawing.Size(150, 21)
        Me.CbBipll.TabIndex = 27
        '
        'Butipll
        '
        Me.Butipll.Image = CType(resources.GetObject("Butipll.Image"), System.Drawing.Image)
        Me.Butipll.Location = New System.Drawing.Point(475, 43)
        Me.Butipll.Name = "Butipll"
        Me.Butipll.Size = New System.Drawing.Size(24, 24)
        Me.Butipll.TabIndex = 26
        '
        'TBipll
        '
        Me.TBipll.Location = New System.Drawing.Point(357, 46)
        Me.TBipll.Name = "TBipll"
        Me.TBipll.Size = New System.Drawing.Size(112, 20)
        Me.TBipll.TabIndex = 8
        Me.TBipll.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbipll
        '
        Me.Lbipll.Dock = System.Windows.Forms.DockStyle.Left
        Me.Lbipll.Location = New System.Drawing.Point(3, 16)
        Me.Lbipll.Name = "Lbipll"
        Me.Lbipll.Size = New System.Drawing.Size(340, 72)
        Me.Lbipll.TabIndex = 0
        Me.Lbipll.Text = "Windows thường dành ít RAM để lưu những dữ liệu thường dùng ,bạn có thể tăng lên ," & _
            "tùy vào lượng RAM của bạn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hoặc gõ 1 giá trị tùy thích (kb)"
        '
        'GBsldc
        '
        Me.GBsldc.Controls.Add(Me.RBsldcmn)
        Me.GBsldc.Controls.Add(Me.CbBsldc)
        Me.GBsldc.Controls.Add(Me.Butsldc)
        Me.GBsldc.Controls.Add(Me.CbBamd)
        Me.GBsldc.Controls.Add(Me.CbBintel)
        Me.GBsldc.Controls.Add(Me.RBamd)
        Me.GBsldc.Controls.Add(Me.RBintel)
        Me.GBsldc.Controls.Add(Me.Lbsldc)
        Me.GBsldc.Location = New System.Drawing.Point(0, 0)
        Me.GBsldc.Name = "GBsldc"
        Me.GBsldc.Size = New System.Drawing.Size(507, 100)
        Me.GBsldc.TabIndex = 0
        Me.GBsldc.TabStop = False
        Me.GBsldc.Text = "Cache level 2 của CPU"
        '
        'RBsldcmn
        '
        Me.RBsldcmn.AutoSize = True
        Me.RBsldcmn.Location = New System.Drawing.Point(254, 70)
        Me.RBsldcmn.Name = "RBsldcmn"
        Me.RBsldcmn.Size = New System.Drawing.Size(65, 17)
        Me.RBsldcmn.TabIndex = 28
        Me.RBsldcmn.Text = "Tự chọn"
        '
        'CbBsldc
        '
        Me.CbBsldc.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBsldc.FormattingEnabled = True
        Me.CbBsldc.Items.AddRange(New Object() {"128 KB", "256 KB", "512 KB", "1 MB", "2 MB", "3 MB", "4 MB"})
        Me.CbBsldc.Location = New System.Drawing.Point(396, 68)
        Me.CbBsldc.Name = "CbBsldc"
        Me.CbBsldc.Size = New System.Drawing.Size(75, 21)
        Me.CbBsldc.TabIndex = 27
        '
        'Butsldc
        '
        Me.Butsldc.Image = CType(resources.GetObject("Butsldc.Image"), System.Drawing.Image)
        Me.Butsldc.Location = New System.Drawing.Point(477, 66)
        Me.Butsldc.Name = "Butsldc"
        Me.Butsldc.Size = New System.Drawing.Size(24, 24)
        Me.Butsldc.TabIndex = 26
        '
        'CbBamd
        '
        Me.CbBamd.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBamd.Enabled = False
        Me.CbBamd.FormattingEnabled = True
        Me.CbBamd.Items.AddRange(New Object() {"K6-2", "K6-3", "Duron", "Athlon ", "Athlon Thunderbird", "Athlon XP", "Athlon XP ( Barton Core )", "Athlon MP", "Athlon 64 ( FX )", "Athlon 64 ( Venice Core )", "Opteron", "Sempron"})
        Me.CbBamd.Location = New System.Drawing.Point(326, 40)
        Me.CbBamd.Name = "CbBamd"
        Me.CbBamd.Size = New System.Drawing.Size(175, 21)
        Me.CbBamd.TabIndex = 5
        '
        'CbBintel
        '
        Me.CbBintel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBintel.Enabled = False
        Me.CbBintel.FormattingEnabled = True
        Me.CbBintel.Items.AddRange(New Object() {"Celeron A", "Celeron 2", "Celeron 3", "Celeron 4", "Celeron M", "Celeron D", "Pentium 2", "Pentium 2 Xeon", "Pentium 3", "Pentium 3 E", "Pentium 3 EB", "Pentium 3 M", "Pentium 3 Xeon", "Intel Xeon", "Pentium 4", "Pentium 4 M", "Pentium 4 Precott", "Pentium 4 EE", "Pentium M", "Pentium D"})
        Me.CbBintel.Location = New System.Drawing.Point(326, 13)
        Me.CbBintel.Name = "CbBintel"
        Me.CbBintel.Size = New System.Drawing.Size(175, 21)
        Me.CbBintel.TabIndex = 4
        '
        'RBamd
        '
        Me.RBamd.AutoSize = True
        Me.RBamd.Location = New System.Drawing.Point(254, 41)
        Me.RBamd.Name = "RBamd"
        Me.RBamd.Size = New System.Drawing.Size(49, 17)
        Me.RBamd.TabIndex = 2
        Me.RBamd.Text = "AMD"
        '
        'RBintel
        '
        Me.RBintel.AutoSize = True
        Me.RBintel.Location = New System.Drawing.Point(254, 14)
        Me.RBintel.Name = "RBintel"
        Me.RBintel.Size = New System.Drawing.Size(45, 17)
        Me.RBintel.TabIndex = 1
        Me.RBintel.Text = "Intel"
        '
        'Lbsldc
        '
        Me.Lbsldc.Dock = System.Windows.Forms.DockStyle.Left
        Me.Lbsldc.Location = New System.Drawing.Point(3, 16)
        Me.Lbsldc.Name = "Lbsldc"
        Me.Lbsldc.Size = New System.Drawing.Size(245, 81)
        Me.Lbsldc.TabIndex = 0
        Me.Lbsldc.Text = "Windows không biết được lượng Cache Lv2 của CPU ,bạn hãy chọn loại CPU của mình" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Hoặc tự chọn Cache LV2 nếu bạn biết chính xác"
        '
        'GBpte
        '
        Me.GBpte.Controls.Add(Me.Butpte)
        Me.GBpte.Controls.Add(Me.NUDpte)
        Me.GBpte.Controls.Add(Me.Lbpte)
        Me.GBpte.Location = New System.Drawing.Point(0, 319)
        Me.GBpte.Name = "GBpte"
        Me.GBpte.Size = New System.Drawing.Size(507, 100)
        Me.GBpte.TabIndex = 3
        Me.GBpte.TabStop = False
        Me.GBpte.Text = "Số lượng 'Page Table Entries'"
        '
        'Butpte
        '
        Me.Butpte.Image = CType(resources.GetObject("Butpte.Image"), System.Drawing.Image)
        Me.Butpte.Location = New System.Drawing.Point(475, 17)
        Me.Butpte.Name = "Butpte"
        Me.Butpte.Size = New System.Drawing.Size(24, 24)
        Me.Butpte.TabIndex = 28
        '
        'NUDpte
        '
        Me.NUDpte.Location = New System.Drawing.Point(349, 19)
        Me.NUDpte.Maximum = New Decimal(New Integer() {110000, 0, 0, 0})
        Me.NUDpte.Name = "NUDpte"
        Me.NUDpte.Size = New System.Drawing.Size(120, 20)
        Me.NUDpte.TabIndex = 2
        Me.NUDpte.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Lbpte
        '
        Me.Lbpte.Dock = System.Windows.Forms.DockStyle.Left
        Me.Lbpte.Location = New System.Drawing.Point(3, 16)
        Me.Lbpte.Name = "Lbpte"
        Me.Lbpte.Size = New System.Drawing.Size(340, 81)
        Me.Lbpte.TabIndex = 1
        Me.Lbpte.Text = "Trên hệ thống có 1 lượng lớn quá trình đọc/ghi ( I/O ) , PTEs có thể bị phân tán h" & _
            "oặc làm rỗng -> Windows có thể hiện lỗi STOP và đứng lại" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0 = mặ" & _
            "c định , 50000 = tối ưu"
        '
        'PanelMemory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GBpte)
        Me.Controls.Add(Me.GBcd)
        Me.Controls.Add(Me.GBipll)
        Me.Controls.Add(Me.GBsldc)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelMemory"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBcd.ResumeLayout(False)
        Me.GBcd.PerformLayout()
        Me.GBipll.ResumeLayout(False)
        Me.GBipll.PerformLayout()
        Me.GBsldc.ResumeLayout(False)
        Me.GBsldc.PerformLayout()
        Me.GBpte.ResumeLayout(False)
        CType(Me.NUDpte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GBcd As System.Windows.Forms.GroupBox
    Friend WithEvents Butcdp As System.Windows.Forms.Button
    Friend WithEvents Butcdcs As System.Windows.Forms.Button
    Friend WithEvents TBcdp As System.Windows.Forms.TextBox
    Friend WithEvents TBcdcs As System.Windows.Forms.TextBox
    Friend WithEvents CbBcdp As System.Windows.Forms.ComboBox
    Friend WithEvents CbBcdcs As System.Windows.Forms.ComboBox
    Friend WithEvents Lbcdp As System.Windows.Forms.Label
    Friend WithEvents Lbcdcs As System.Windows.Forms.Label
    Friend WithEvents Lbcd As System.Windows.Forms.Label
    Friend WithEvents GBipll As System.Windows.Forms.GroupBox
    Friend WithEvents CbBipll As System.Windows.Forms.ComboBox
    Friend WithEvents Butipll As System.Windows.Forms.Button
    Friend WithEvents TBipll As System.Windows.Forms.TextBox
    Friend WithEvents Lbipll As System.Windows.Forms.Label
    Friend WithEvents GBsldc As System.Windows.Forms.GroupBox
    Friend WithEvents Butsldc As System.Windows.Forms.Button
    Friend WithEvents CbBamd As System.Windows.Forms.ComboBox
    Friend WithEvents CbBintel As System.Windows.Forms.ComboBox
    Friend WithEvents RBamd As System.Windows.Forms.RadioButton
    Friend WithEvents RBintel As System.Windows.Forms.RadioButton
    Friend WithEvents Lbsldc As System.Windows.Forms.Label
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents GBpte As System.Windows.Forms.GroupBox
    Friend WithEvents Butpte As System.Windows.Forms.Button
    Friend WithEvents NUDpte As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lbpte As System.Windows.Forms.Label
    Friend WithEvents CbBsldc As System.Windows.Forms.ComboBox
    Friend WithEvents RBsldcmn As System.Windows.Forms.RadioButton

End Class
End Namespace
