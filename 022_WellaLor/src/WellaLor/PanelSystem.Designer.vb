Namespace WellaLor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelSystem))
        Me.Lbmft = New System.Windows.Forms.Label
        Me.CBcrash = New System.Windows.Forms.CheckBox
        Me.CbBep = New System.Windows.Forms.ComboBox
        Me.Lbep = New System.Windows.Forms.Label
        Me.CBaud = New System.Windows.Forms.CheckBox
        Me.CBudma = New System.Windows.Forms.CheckBox
        Me.CBd83nc = New System.Windows.Forms.CheckBox
        Me.CBdlau = New System.Windows.Forms.CheckBox
        Me.CBaed = New System.Windows.Forms.CheckBox
        Me.CBlsc = New System.Windows.Forms.CheckBox
        Me.CBdpe = New System.Windows.Forms.CheckBox
        Me.CBaet = New System.Windows.Forms.CheckBox
        Me.CBbof = New System.Windows.Forms.CheckBox
        Me.CBar = New System.Windows.Forms.CheckBox
        Me.CBars = New System.Windows.Forms.CheckBox
        Me.CbBmft = New System.Windows.Forms.ComboBox
        Me.Butmft = New System.Windows.Forms.Button
        Me.Butopenprefetch = New System.Windows.Forms.Button
        Me.Butep = New System.Windows.Forms.Button
        Me.Butdelprefetch = New System.Windows.Forms.Button
        Me.CBeal = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Lbmft
        '
        Me.Lbmft.AutoSize = True
        Me.Lbmft.Location = New System.Drawing.Point(3, 421)
        Me.Lbmft.Name = "Lbmft"
        Me.Lbmft.Size = New System.Drawing.Size(455, 39)
        Me.Lbmft.TabIndex = 49
        Me.Lbmft.Text = resources.GetString("Lbmft.Text")
        '
        'CBcrash
        '
        Me.CBcrash.AutoSize = True
        Me.CBcrash.Location = New System.Drawing.Point(11, 133)
        Me.CBcrash.Name = "CBcrash"
        Me.CBcrash.Size = New System.Drawing.Size(401, 17)
        Me.CBcrash.TabIndex = 48
        Me.CBcrash.Text = "Cho phép gọi CRASH bằng cách ấn giữ CRTL phải và ấn 2 lần SCROLL LOCK"
        Me.CBcrash.UseVisualStyleBackColor = True
        '
        'CbBep
        '
        Me.CbBep.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBep.FormattingEnabled = True
        Me.CbBep.Items.AddRange(New Object() {"Không dùng", "Khởi động ứng dụng", "Khởi động Windows", "Prefetch cả 2"})
        Me.CbBep.Location = New System.Drawing.Point(41, 388)
        Me.CbBep.Name = "CbBep"
        Me.CbBep.Size = New System.Drawing.Size(250, 21)
        Me.CbBep.TabIndex = 45
        '
        'Lbep
        '
        Me.Lbep.AutoSize = True
        Me.Lbep.Location = New System.Drawing.Point(3, 351)
        Me.Lbep.Name = "Lbep"
        Me.Lbep.Size = New System.Drawing.Size(285, 26)
        Me.Lbep.TabIndex = 44
        Me.Lbep.Text = "Prefetch giúp khởi động Windows và ứng dụng nhanh hơn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Lâu ngày " & _
            "Prefetch sẽ bị cũ ,bạn cũng nên xóa nó"
        '
        'CBaud
        '
        Me.CBaud.AutoSize = True
        Me.CBaud.Location = New System.Drawing.Point(11, 81)
        Me.CBaud.Name = "CBaud"
        Me.CBaud.Size = New System.Drawing.Size(295, 17)
        Me.CBaud.TabIndex = 43
        Me.CBaud.Text = "Luôn xóa các tập tin DLL khỏi bộ nhớ sau khi dùng xong"
        '
        'CBudma
        '
        Me.CBudma.AutoSize = True
        Me.CBudma.Location = New System.Drawing.Point(11, 315)
        Me.CBudma.Name = "CBudma"
        Me.CBudma.Size = New System.Drawing.Size(335, 17)
        Me.CBudma.TabIndex = 42
        Me.CBudma.Text = "Dùng UDMA66 trên Intel chipset ( đọc/ghi đĩa cứng nhanh hơn )"
        '
        'CBd83nc
        '
        Me.CBd83nc.AutoSize = True
        Me.CBd83nc.Location = New System.Drawing.Point(11, 289)
        Me.CBd83nc.Name = "CBd83nc"
        Me.CBd83nc.Size = New System.Drawing.Size(243, 17)
        Me.CBd83nc.TabIndex = 41
        Me.CBd83nc.Text = "Không tạo tên DOS 8.3 trên phân vùng NTFS"
        '
        'CBdlau
        '
        Me.CBdlau.AutoSize = True
        Me.CBdlau.Location = New System.Drawing.Point(11, 263)
        Me.CBdlau.Name = "CBdlau"
        Me.CBdlau.Size = New System.Drawing.Size(327, 17)
        Me.CBdlau.TabIndex = 40
        Me.CBdlau.Text = "Không cập nhập lần cuối cùng mở tập tin trên phân vùng NTFS"
        '
        'CBaed
        '
        Me.CBaed.AutoSize = True
        Me.CBaed.Location = New System.Drawing.Point(11, 211)
        Me.CBaed.Name = "CBaed"
        Me.CBaed.Size = New System.Drawing.Size(338, 17)
        Me.CBaed.TabIndex = 39
        Me.CBaed.Text = "Không dùng Dr.Watson ( tiện ích để ghi lại lỗi của các ứng dụng )"
        '
        'CBlsc
        '
        Me.CBlsc.AutoSize = True
        Me.CBlsc.Location = New System.Drawing.Point(11, 29)
        Me.CBlsc.Name = "CBlsc"
        Me.CBlsc.Size = New System.Drawing.Size(204, 17)
        Me.CBlsc.TabIndex = 38
        Me.CBlsc.Text = "Dùng nhiều bộ nhớ hơn cho hệ thống"
        '
        'CBdpe
        '
        Me.CBdpe.AutoSize = True
        Me.CBdpe.Location = New System.Drawing.Point(11, 3)
        Me.CBdpe.Name = "CBdpe"
        Me.CBdpe.Size = New System.Drawing.Size(360, 17)
        Me.CBdpe.TabIndex = 37
        Me.CBdpe.Text = "Giữ Nhân ( kernel ) của Windows trong RAM ,không đặt lên bộ nhớ ảo"
        '
        'CBaet
        '
        Me.CBaet.AutoSize = True
        Me.CBaet.Location = New System.Drawing.Point(11, 185)
        Me.CBaet.Name = "CBaet"
        Me.CBaet.Size = New System.Drawing.Size(313, 17)
        Me.CBaet.TabIndex = 36
        Me.CBaet.Text = "Tự đóng các chương trình bị ""không đáp ứng"" ( không nên )"
        '
        'CBbof
        '
        Me.CBbof.AutoSize = True
        Me.CBbof.Location = New System.Drawing.Point(11, 55)
        Me.CBbof.Name = "CBbof"
        Me.CBbof.Size = New System.Drawing.Size(377, 17)
        Me.CBbof.TabIndex = 35
        Me.CBbof.Text = "Tự sắp xếp các tập tin khởi động khi cần thiết ( để khởi động nhanh hơn )"
        '
        'CBar
        '
        Me.CBar.AutoSize = True
        Me.CBar.Location = New System.Drawing.Point(11, 107)
        Me.CBar.Name = "CBar"
        Me.CBar.Size = New System.Drawing.Size(255, 17)
        Me.CBar.TabIndex = 34
        Me.CBar.Text = "Tự khởi động lại khi bị màn hình xanh ( CRASH )"
        '
        'CBars
        '
        Me.CBars.AutoSize = True
        Me.CBars.Location = New System.Drawing.Point(11, 159)
        Me.CBars.Name = "CBars"
        Me.CBars.Size = New System.Drawing.Size(255, 17)
        Me.CBars.TabIndex = 33
        Me.CBars.Text = "Tự khởi động lại SHELL ( explorer.exe ) khi bị hư"
        '
        'CbBmft
        '
        Me.CbBmft.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBmft.FormattingEnabled = True
        Me.CbBmft.Items.AddRange(New Object() {"MFT ~ 12.5% dung lượng ổ đĩa ( mặc định )", "MFT ~ 25% dung lượng ổ đĩa", "MFT ~ 37.5% dung lượng ổ đĩa", "MFT ~ 50% " & _
                    "dung lượng ổ đĩa"})
        Me.CbBmft.Location = New System.Drawing.Point(41, 463)
        Me.CbBmft.Name = "CbBmft"
        Me.CbBmft.Size = New System.Drawing.Size(350, 21)
        Me.CbBmft.TabIndex = 51
        '
        'Butmft
        '
        Me.Butmft.Image = CType(resources.GetObject("Butmft.Image"), System.Drawing.Image)
        Me.Butmft.Location = New System.Drawing.Point(397, 461)
        Me.Butmft.Name = "Butmft"
        Me.Butmft.Size = New System.Drawing.Size(24, 24)
        Me.Butmft.TabIndex = 52
        '
        'Butopenprefetch
        '
        Me.Butopenprefetch.Image = Global.My.Resources.Resources.Explorer
        Me.Butopenprefetch.Location = New System.Drawing.Point(353, 385)
        Me.Butopenprefetch.Name = "Butopenprefetch"
        Me.Butopenprefetch.Size = New System.Drawing.Size(24, 24)
        Me.Butopenprefetch.TabIndex = 50
        Me.Butopenprefetch.UseVisualStyleBackColor = True
        '
        'Butep
        '
        Me.Butep.Image = CType(resources.GetObject("Butep.Image"), System.Drawing.Image)
        Me.Butep.Location = New System.Drawing.Point(297, 385)
        Me.Butep.Name = "Butep"
        Me.Butep.Size = New System.Drawing.Size(24, 24)
        Me.Butep.TabIndex = 46
        '
        'Butdelprefetch
        '
        Me.Butdelprefetch.Image = CType(resources.GetObject("Butdelprefetch.Image"), System.Drawing.Image)
        Me.Butdelprefetch.Location = New System.Drawing.Point(325, 385)
        Me.Butdelprefetch.Name = "Butdelprefetch"
        Me.Butdelprefetch.Size = New System.Drawing.Size(24, 24)
        Me.Butdelprefetch.TabIndex = 47
        '
        'CBeal
        '
        Me.CBeal.AutoSize = True
        Me.CBeal.Location = New System.Drawing.Point(11, 237)
        Me.CBeal.Name = "CBeal"
        Me.CBeal.Size = New System.Drawing.Size(288, 17)
        Me.CBeal.TabIndex = 53
        Me.CBeal.Text = "Tự động sắp xếp lại đĩa cứng khi CPU không có gì làm"
        Me.CBeal.UseVisualStyleBackColor = True
        '
        'PanelSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.CBeal)
        Me.Controls.Add(Me.CBars)
        Me.Controls.Add(Me.Butmft)
        Me.Controls.Add(Me.CBar)
        Me.Controls.Add(Me.CBaud)
        Me.Controls.Add(Me.CbBmft)
        Me.Controls.Add(Me.CBudma)
        Me.Controls.Add(Me.CBbof)
        Me.Controls.Add(Me.Lbep)
        Me.Controls.Add(Me.Butopenprefetch)
        Me.Controls.Add(Me.CBd83nc)
        Me.Controls.Add(Me.CBaet)
        Me.Controls.Add(Me.CbBep)
        Me.Controls.Add(Me.Lbmft)
        Me.Controls.Add(Me.CBdlau)
        Me.Controls.Add(Me.CBdpe)
        Me.Controls.Add(Me.Butep)
        Me.Controls.Add(Me.CBcrash)
        Me.Controls.Add(Me.CBaed)
        Me.Controls.Add(Me.CBlsc)
        Me.Controls.Add(Me.Butdelprefetch)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelSystem"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Public WithEvents Butopenprefetch As System.Windows.Forms.Button
    Public WithEvents Lbmft As System.Windows.Forms.Label
    Public WithEvents CBcrash As System.Windows.Forms.CheckBox
    Public WithEvents Butdelprefetch As System.Windows.Forms.Button
    Public WithEvents Butep As System.Windows.Forms.Button
    Public WithEvents CbBep As System.Windows.Forms.ComboBox
    Public WithEvents Lbep As System.Windows.Forms.Label
    Public WithEvents CBaud As System.Windows.Forms.CheckBox
    Public WithEvents CBudma As System.Windows.Forms.CheckBox
    Public WithEvents CBd83nc As System.Windows.Forms.CheckBox
    Public WithEvents CBdlau As System.Windows.Forms.CheckBox
    Public WithEvents CBaed As System.Windows.Forms.CheckBox
    Public WithEvents CBlsc As System.Windows.Forms.CheckBox
    Public WithEvents CBdpe As System.Windows.Forms.CheckBox
    Public WithEvents CBaet As System.Windows.Forms.CheckBox
    Public WithEvents CBbof As System.Windows.Forms.CheckBox
    Public WithEvents CBar As System.Windows.Forms.CheckBox
    Public WithEvents CBars As System.Windows.Forms.CheckBox
    Public WithEvents Butmft As System.Windows.Forms.Button
    Public WithEvents CbBmft As System.Windows.Forms.ComboBox
    Friend WithEvents CBeal As System.Windows.Forms.CheckBox

End Class
End Namespace
