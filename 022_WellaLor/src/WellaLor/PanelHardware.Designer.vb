Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelHardware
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
    Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.LLb1 = New System.Windows.Forms.LinkLabel()
        Me.Lboc = New System.Windows.Forms.Label()
        Me.Lbvc = New System.Windows.Forms.Label()
        Me.CBnvidiaoc = New System.Windows.Forms.CheckBox()
        Me.CBdxso = New System.Windows.Forms.CheckBox()
        Me.CBfxoc = New System.Windows.Forms.CheckBox()
        Me.CBdxddp2 = New System.Windows.Forms.CheckBox()
        Me.Lbdxv = New System.Windows.Forms.Label()
        Me.CBdxdnsl = New System.Windows.Forms.CheckBox()
        Me.TBagp = New System.Windows.Forms.TextBox()
        Me.CBdxfnsl = New System.Windows.Forms.CheckBox()
        Me.TBdxv = New System.Windows.Forms.TextBox()
        Me.CBdxeo = New System.Windows.Forms.CheckBox()
        Me.Butdxdiag = New System.Windows.Forms.Button()
        Me.CBdxsfr = New System.Windows.Forms.CheckBox()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.CBdxeps = New System.Windows.Forms.CheckBox()
        Me.Lb2 = New System.Windows.Forms.Label()
        Me.CBdxdi = New System.Windows.Forms.CheckBox()
        Me.CBdxdmmx = New System.Windows.Forms.CheckBox()
        Me.CBdxdws = New System.Windows.Forms.CheckBox()
        Me.CBdxdagp = New System.Windows.Forms.CheckBox()
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.LLb2 = New System.Windows.Forms.LinkLabel()
        Me.CBusbar = New System.Windows.Forms.CheckBox()
        Me.CBcdar = New System.Windows.Forms.CheckBox()
        Me.CBdtol = New System.Windows.Forms.CheckBox()
        Me.CBeblba = New System.Windows.Forms.CheckBox()
        Me.CBncb = New System.Windows.Forms.CheckBox()
        Me.GB1.SuspendLayout()
        Me.GB2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.LLb1)
        Me.GB1.Controls.Add(Me.Lboc)
        Me.GB1.Controls.Add(Me.Lbvc)
        Me.GB1.Controls.Add(Me.CBnvidiaoc)
        Me.GB1.Controls.Add(Me.CBdxso)
        Me.GB1.Controls.Add(Me.CBfxoc)
        Me.GB1.Controls.Add(Me.CBdxddp2)
        Me.GB1.Controls.Add(Me.Lbdxv)
        Me.GB1.Controls.Add(Me.CBdxdnsl)
        Me.GB1.Controls.Add(Me.TBagp)
        Me.GB1.Controls.Add(Me.CBdxfnsl)
        Me.GB1.Controls.Add(Me.TBdxv)
        Me.GB1.Controls.Add(Me.CBdxeo)
        Me.GB1.Controls.Add(Me.Butdxdiag)
        Me.GB1.Controls.Add(Me.CBdxsfr)
        Me.GB1.Controls.Add(Me.Lb1)
        Me.GB1.Controls.Add(Me.CBdxeps)
        Me.GB1.Controls.Add(Me.Lb2)
        Me.GB1.Controls.Add(Me.CBdxdi)
        Me.GB1.Controls.Add(Me.CBdxdmmx)
        Me.GB1.Controls.Add(Me.CBdxdws)
        Me.GB1.Controls.Add(Me.CBdxdagp)
        Me.GB1.Cursor = System.Windows.Forms.Cursors.Default
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(510, 20)
        Me.GB1.TabIndex = 23
        Me.GB1.TabStop = False
        Me.GB1.Text = "                      "
        '
        'LLb1
        '
        Me.LLb1.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLb1.AutoSize = True
        Me.LLb1.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LLb1.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLb1.Location = New System.Drawing.Point(6, 0)
        Me.LLb1.Name = "LLb1"
        Me.LLb1.Size = New System.Drawing.Size(72, 13)
        Me.LLb1.TabIndex = 21
        Me.LLb1.TabStop = True
        Me.LLb1.Text = "Cạc màn hình"
        '
        'Lboc
        '
        Me.Lboc.Location = New System.Drawing.Point(14, 50)
        Me.Lboc.Name = "Lboc"
        Me.Lboc.Size = New System.Drawing.Size(242, 58)
        Me.Lboc.TabIndex = 20
        Me.Lboc.Text = "Nếu bạn có cạc màn hình dùng nVidia GeForce hoặc 3DFX ,tweak này thêm phần ""ép xu" & _
        "ng"" vào Driver ( cần cài Driver của nVidia/3DFX )"
        '
        'Lbvc
        '
        Me.Lbvc.AutoSize = True
        Me.Lbvc.Location = New System.Drawing.Point(13, 29)
        Me.Lbvc.Name = "Lbvc"
        Me.Lbvc.Size = New System.Drawing.Size(93, 13)
        Me.Lbvc.TabIndex = 0
        Me.Lbvc.Text = "Tên cạc màn hình"
        '
        'CBnvidiaoc
        '
        Me.CBnvidiaoc.AutoSize = True
        Me.CBnvidiaoc.Location = New System.Drawing.Point(268, 52)
        Me.CBnvidiaoc.Name = "CBnvidiaoc"
        Me.CBnvidiaoc.Size = New System.Drawing.Size(131, 17)
        Me.CBnvidiaoc.TabIndex = 1
        Me.CBnvidiaoc.Text = "GeForce overclocking"
        '
        'CBdxso
        '
        Me.CBdxso.AutoSize = True
        Me.CBdxso.Location = New System.Drawing.Point(279, 187)
        Me.CBdxso.Name = "CBdxso"
        Me.CBdxso.Size = New System.Drawing.Size(120, 17)
        Me.CBdxso.TabIndex = 19
        Me.CBdxso.Text = "Chỉ dùng phần mềm"
        '
        'CBfxoc
        '
        Me.CBfxoc.AutoSize = True
        Me.CBfxoc.Location = New System.Drawing.Point(269, 75)
        Me.CBfxoc.Name = "CBfxoc"
        Me.CBfxoc.Size = New System.Drawing.Size(117, 17)
        Me.CBfxoc.TabIndex = 2
        Me.CBfxoc.Text = "3DFX overclocking"
        '
        'CBdxddp2
        '
        Me.CBdxddp2.AutoSize = True
        Me.CBdxddp2.Location = New System.Drawing.Point(279, 164)
        Me.CBdxddp2.Name = "CBdxddp2"
        Me.CBdxddp2.Size = New System.Drawing.Size(132, 17)
        Me.CBdxddp2.TabIndex = 18
        Me.CBdxddp2.Text = "Không dùng Direct 3D"
        '
        'Lbdxv
        '
        Me.Lbdxv.AutoSize = True
        Me.Lbdxv.Location = New System.Drawing.Point(21, 116)
        Me.Lbdxv.Name = "Lbdxv"
        Me.Lbdxv.Size = New System.Drawing.Size(93, 13)
        Me.Lbdxv.TabIndex = 3
        Me.Lbdxv.Text = "Phiên bản DirectX"
        '
        'CBdxdnsl
        '
        Me.CBdxdnsl.AutoSize = True
        Me.CBdxdnsl.Location = New System.Drawing.Point(19, 340)
        Me.CBdxdnsl.Name = "CBdxdnsl"
        Me.CBdxdnsl.Size = New System.Drawing.Size(149, 17)
        Me.CBdxdnsl.TabIndex = 17
        Me.CBdxdnsl.Text = "Không dùng ""no Syslock"""
        '
        'TBagp
        '
        Me.TBagp.BackColor = System.Drawing.SystemColors.Window
        Me.TBagp.Location = New System.Drawing.Point(109, 26)
        Me.TBagp.Name = "TBagp"
        Me.TBagp.ReadOnly = True
        Me.TBagp.Size = New System.Drawing.Size(269, 20)
        Me.TBagp.TabIndex = 4
        '
        'CBdxfnsl
        '
        Me.CBdxfnsl.AutoSize = True
        Me.CBdxfnsl.Location = New System.Drawing.Point(19, 318)
        Me.CBdxfnsl.Name = "CBdxfnsl"
        Me.CBdxfnsl.Size = New System.Drawing.Size(134, 17)
        Me.CBdxfnsl.TabIndex = 16
        Me.CBdxfnsl.Text = "Bắt buộc ""no Syslock"""
        '
        'TBdxv
        '
        Me.TBdxv.BackColor = System.Drawing.SystemColors.Window
        Me.TBdxv.Location = New System.Drawing.Point(116, 113)
        Me.TBdxv.Name = "TBdxv"
        Me.TBdxv.ReadOnly = True
        Me.TBdxv.Size = New System.Drawing.Size(119, 20)
        Me.TBdxv.TabIndex = 5
        '
        'CBdxeo
        '
        Me.CBdxeo.AutoSize = True
        Me.CBdxeo.Location = New System.Drawing.Point(19, 296)
        Me.CBdxeo.Name = "CBdxeo"
        Me.CBdxeo.Size = New System.Drawing.Size(217, 17)
        Me.CBdxeo.TabIndex = 15
        Me.CBdxeo.Text = "Chỉ dùng giả lập ( trên cạc màn hình cũ )"
        '
        'Butdxdiag
        '
        Me.Butdxdiag.Location = New System.Drawing.Point(241, 111)
        Me.Butdxdiag.Name = "Butdxdiag"
        Me.Butdxdiag.Size = New System.Drawing.Size(75, 23)
        Me.Butdxdiag.TabIndex = 6
        Me.Butdxdiag.Text = "dxdiag"
        '
        'CBdxsfr
        '
        Me.CBdxsfr.AutoSize = True
        Me.CBdxsfr.Location = New System.Drawing.Point(19, 274)
        Me.CBdxsfr.Name = "CBdxsfr"
        Me.CBdxsfr.Size = New System.Drawing.Size(240, 17)
        Me.CBdxsfr.TabIndex = 14
        Me.CBdxsfr.Text = "Hiện Frame Rate ( số khung hình trên 1 giây )"
        '
        'Lb1
        '
        Me.Lb1.AutoSize = True
        Me.Lb1.Location = New System.Drawing.Point(37, 140)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(63, 13)
        Me.Lb1.TabIndex = 7
        Me.Lb1.Text = "Direct Draw"
        '
        'CBdxeps
        '
        Me.CBdxeps.AutoSize = True
        Me.CBdxeps.Location = New System.Drawing.Point(19, 252)
        Me.CBdxeps.Name = "CBdxeps"
        Me.CBdxeps.Size = New System.Drawing.Size(113, 17)
        Me.CBdxeps.TabIndex = 13
        Me.CBdxeps.Text = "Dùng Print Screen"
        '
        'Lb2
        '
        Me.Lb2.AutoSize = True
        Me.Lb2.Location = New System.Drawing.Point(291, 140)
        Me.Lb2.Name = "Lb2"
        Me.Lb2.Size = New System.Drawing.Size(52, 13)
        Me.Lb2.TabIndex = 8
        Me.Lb2.Text = "Direct 3D"
        '
        'CBdxdi
        '
        Me.CBdxdi.AutoSize = True
        Me.CBdxdi.Location = New System.Drawing.Point(19, 230)
        Me.CBdxdi.Name = "CBdxdi"
        Me.CBdxdi.Size = New System.Drawing.Size(256, 17)
        Me.CBdxdi.TabIndex = 12
        Me.CBdxdi.Text = "Không dùng "" dual-head video card debugging """
        '
        'CBdxdmmx
        '
        Me.CBdxdmmx.AutoSize = True
        Me.CBdxdmmx.Location = New System.Drawing.Point(19, 164)
        Me.CBdxdmmx.Name = "CBdxdmmx"
        Me.CBdxdmmx.Size = New System.Drawing.Size(193, 17)
        Me.CBdxdmmx.TabIndex = 9
        Me.CBdxdmmx.Text = "Không dùng MMX ( trên CPU Intel )"
        '
        'CBdxdws
        '
        Me.CBdxdws.AutoSize = True
        Me.CBdxdws.Location = New System.Drawing.Point(19, 208)
        Me.CBdxdws.Name = "CBdxdws"
        Me.CBdxdws.Size = New System.Drawing.Size(176, 17)
        Me.CBdxdws.TabIndex = 11
        Me.CBdxdws.Text = "Không dùng "" Wider Surfaces """
        '
        'CBdxdagp
        '
        Me.CBdxdagp.AutoSize = True
        Me.CBdxdagp.Location = New System.Drawing.Point(19, 186)
        Me.CBdxdagp.Name = "CBdxdagp"
        Me.CBdxdagp.Size = New System.Drawing.Size(109, 17)
        Me.CBdxdagp.TabIndex = 10
        Me.CBdxdagp.Text = "Không dùng AGP"
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.LLb2)
        Me.GB2.Controls.Add(Me.CBusbar)
        Me.GB2.Controls.Add(Me.CBcdar)
        Me.GB2.Controls.Add(Me.CBdtol)
        Me.GB2.Controls.Add(Me.CBeblba)
        Me.GB2.Controls.Add(Me.CBncb)
        Me.GB2.Location = New System.Drawing.Point(0, 30)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(507, 145)
        Me.GB2.TabIndex = 22
        Me.GB2.TabStop = False
        Me.GB2.Text = "                 "
        '
        'LLb2
        '
        Me.LLb2.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLb2.AutoSize = True
        Me.LLb2.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LLb2.LinkColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LLb2.Location = New System.Drawing.Point(6, 0)
        Me.LLb2.Name = "LLb2"
        Me.LLb2.Size = New System.Drawing.Size(55, 13)
        Me.LLb2.TabIndex = 21
        Me.LLb2.TabStop = True
        Me.LLb2.Text = "Lung tung"
        '
        'CBusbar
        '
        Me.CBusbar.AutoSize = True
        Me.CBusbar.Location = New System.Drawing.Point(16, 93)
        Me.CBusbar.Name = "CBusbar"
        Me.CBusbar.Size = New System.Drawing.Size(111, 17)
        Me.CBusbar.TabIndex = 40
        Me.CBusbar.Text = "USB tự động chơi"
        '
        'CBcdar
        '
        Me.CBcdar.AutoSize = True
        Me.CBcdar.Location = New System.Drawing.Point(16, 69)
        Me.CBcdar.Name = "CBcdar"
        Me.CBcdar.Size = New System.Drawing.Size(286, 17)
        Me.CBcdar.TabIndex = 39
        Me.CBcdar.Text = "CD-ROM tự động chơi ( xem thêm phần "" Lung tung "" )"
        '
        'CBdtol
        '
        Me.CBdtol.AutoSize = True
        Me.CBdtol.Location = New System.Drawing.Point(16, 46)
        Me.CBdtol.Name = "CBdtol"
        Me.CBdtol.Size = New System.Drawing.Size(208, 17)
        Me.CBdtol.TabIndex = 37
        Me.CBdtol.Text = "Dùng Bộ xử lý Mạng trên bo mạch chủ"
        '
        'CBeblba
        '
        Me.CBeblba.AutoSize = True
        Me.CBeblba.Location = New System.Drawing.Point(16, 22)
        Me.CBeblba.Name = "CBeblba"
        Me.CBeblba.Size = New System.Drawing.Size(333, 17)
        Me.CBeblba.TabIndex = 36
        Me.CBeblba.Text = "Dùng 48-bit LBA trên đĩa cứng > 137 GB và có BIOS phù hợp (!)"
        '
        'CBncb
        '
        Me.CBncb.AutoSize = True
        Me.CBncb.Location = New System.Drawing.Point(16, 117)
        Me.CBncb.Name = "CBncb"
        Me.CBncb.Size = New System.Drawing.Size(133, 17)
        Me.CBncb.TabIndex = 35
        Me.CBncb.Text = "Không cho chép CD #"
        '
        'PanelHardware
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GB1)
        Me.Controls.Add(Me.GB2)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelHardware"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Lboc As System.Windows.Forms.Label
    Friend WithEvents Lbvc As System.Windows.Forms.Label
    Friend WithEvents CBnvidiaoc As System.Windows.Forms.CheckBox
    Friend WithEvents CBdxso As System.Windows.Forms.CheckBox
    Friend WithEvents CBfxoc As System.Windows.Forms.CheckBox
    Friend WithEvents CBdxddp2 As System.Windows.Forms.CheckBox
    Friend WithEvents Lbdxv As System.Windows.Forms.Label
    Friend WithEvents CBdxdnsl As System.Windows.Forms.CheckBox
    Friend WithEvents TBagp As System.Windows.Forms.TextBox
    Friend WithEvents CBdxfnsl As System.Windows.Forms.CheckBox
    Friend WithEvents TBdxv As System.Windows.Forms.TextBox
    Friend WithEvents CBdxeo As System.Windows.Forms.CheckBox
    Friend WithEvents Butdxdiag As System.Windows.Forms.Button
    Friend WithEvents CBdxsfr As System.Windows.Forms.CheckBox
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents CBdxeps As System.Windows.Forms.CheckBox
    Friend WithEvents Lb2 As System.Windows.Forms.Label
    Friend WithEvents CBdxdi As System.Windows.Forms.CheckBox
    Friend WithEvents CBdxdmmx As System.Windows.Forms.CheckBox
    Friend WithEvents CBdxdws As System.Windows.Forms.CheckBox
    Friend WithEvents CBdxdagp As System.Windows.Forms.CheckBox
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents CBusbar As System.Windows.Forms.CheckBox
    Friend WithEvents CBcdar As System.Windows.Forms.CheckBox
    Friend WithEvents CBdtol As System.Windows.Forms.CheckBox
    Friend WithEvents CBeblba As System.Windows.Forms.CheckBox
    Friend WithEvents CBncb As System.Windows.Forms.CheckBox
    Friend WithEvents LLb1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LLb2 As System.Windows.Forms.LinkLabel
End Class
End Namespace
