Namespace App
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
        Me.CBnvidiaoc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxso = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBfxoc = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxddp2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxdnsl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxfnsl = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxeo = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxsfr = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxeps = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxdi = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxdmmx = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxdws = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdxdagp = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBusbar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBcdar = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBdtol = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBeblba = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.TC = New c.c.PolicyTabControl
        Me.ButVideo = New System.Windows.Forms.TabPage
        Me.Lboc = New System.Windows.Forms.Label
        Me.HGDirectDraw = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.HGDirect3D = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ButOther = New System.Windows.Forms.TabPage
        Me.hg0 = New c.c.ActionPanel
        Me.CPU = New c.c.ContainerPanel
        Me.TC.SuspendLayout()
        Me.ButVideo.SuspendLayout()
        CType(Me.HGDirectDraw, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HGDirectDraw.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HGDirectDraw.Panel.SuspendLayout()
        Me.HGDirectDraw.SuspendLayout()
        CType(Me.HGDirect3D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HGDirect3D.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HGDirect3D.Panel.SuspendLayout()
        Me.HGDirect3D.SuspendLayout()
        Me.ButOther.SuspendLayout()
        CType(Me.CPU, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBnvidiaoc
        '
        Me.CBnvidiaoc.Location = New System.Drawing.Point(305, 9)
        Me.CBnvidiaoc.Name = "CBnvidiaoc"
        Me.CBnvidiaoc.Size = New System.Drawing.Size(141, 20)
        Me.CBnvidiaoc.TabIndex = 1
        Me.CBnvidiaoc.Text = "GeForce overclocking"
        Me.CBnvidiaoc.Values.ExtraText = ""
        Me.CBnvidiaoc.Values.Image = Nothing
        Me.CBnvidiaoc.Values.Text = "GeForce overclocking"
        '
        'CBdxso
        '
        Me.CBdxso.Location = New System.Drawing.Point(3, 29)
        Me.CBdxso.Name = "CBdxso"
        Me.CBdxso.Size = New System.Drawing.Size(135, 20)
        Me.CBdxso.TabIndex = 19
        Me.CBdxso.Text = "Chỉ dùng phần mềm"
        Me.CBdxso.Values.ExtraText = ""
        Me.CBdxso.Values.Image = Nothing
        Me.CBdxso.Values.Text = "Chỉ dùng phần mềm"
        '
        'CBfxoc
        '
        Me.CBfxoc.Location = New System.Drawing.Point(306, 32)
        Me.CBfxoc.Name = "CBfxoc"
        Me.CBfxoc.Size = New System.Drawing.Size(125, 20)
        Me.CBfxoc.TabIndex = 2
        Me.CBfxoc.Text = "3DFX overclocking"
        Me.CBfxoc.Values.ExtraText = ""
        Me.CBfxoc.Values.Image = Nothing
        Me.CBfxoc.Values.Text = "3DFX overclocking"
        '
        'CBdxddp2
        '
        Me.CBdxddp2.Location = New System.Drawing.Point(3, 3)
        Me.CBdxddp2.Name = "CBdxddp2"
        Me.CBdxddp2.Size = New System.Drawing.Size(146, 20)
        Me.CBdxddp2.TabIndex = 18
        Me.CBdxddp2.Text = "Không dùng Direct 3D"
        Me.CBdxddp2.Values.ExtraText = ""
        Me.CBdxddp2.Values.Image = Nothing
        Me.CBdxddp2.Values.Text = "Không dùng Direct 3D"
        '
        'CBdxdnsl
        '
        Me.CBdxdnsl.Location = New System.Drawing.Point(3, 179)
        Me.CBdxdnsl.Name = "CBdxdnsl"
        Me.CBdxdnsl.Size = New System.Drawing.Size(162, 20)
        Me.CBdxdnsl.TabIndex = 17
        Me.CBdxdnsl.Text = "Không dùng ""no Syslock"""
        Me.CBdxdnsl.Values.ExtraText = ""
        Me.CBdxdnsl.Values.Image = Nothing
        Me.CBdxdnsl.Values.Text = "Không dùng ""no Syslock"""
        '
        'CBdxfnsl
        '
        Me.CBdxfnsl.Location = New System.Drawing.Point(3, 157)
        Me.CBdxfnsl.Name = "CBdxfnsl"
        Me.CBdxfnsl.Size = New System.Drawing.Size(142, 20)
        Me.CBdxfnsl.TabIndex = 16
        Me.CBdxfnsl.Text = "Bắt buộc ""no Syslock"""
        Me.CBdxfnsl.Values.ExtraText = ""
        Me.CBdxfnsl.Values.Image = Nothing
        Me.CBdxfnsl.Values.Text = "Bắt buộc ""no Syslock"""
        '
        'CBdxeo
        '
        Me.CBdxeo.Location = New System.Drawing.Point(3, 135)
        Me.CBdxeo.Name = "CBdxeo"
        Me.CBdxeo.Size = New System.Drawing.Size(244, 20)
        Me.CBdxeo.TabIndex = 15
        Me.CBdxeo.Text = "Chỉ dùng giả lập ( trên cạc màn hình cũ )"
        Me.CBdxeo.Values.ExtraText = ""
        Me.CBdxeo.Values.Image = Nothing
        Me.CBdxeo.Values.Text = "Chỉ dùng giả lập ( trên cạc màn hình cũ )"
        '
        'CBdxsfr
        '
        Me.CBdxsfr.Location = New System.Drawing.Point(3, 113)
        Me.CBdxsfr.Name = "CBdxsfr"
        Me.CBdxsfr.Size = New System.Drawing.Size(270, 20)
        Me.CBdxsfr.TabIndex = 14
        Me.CBdxsfr.Text = "Hiện Frame Rate ( số khung hình trên 1 giây )"
        Me.CBdxsfr.Values.ExtraText = ""
        Me.CBdxsfr.Values.Image = Nothing
        Me.CBdxsfr.Values.Text = "Hiện Frame Rate ( số khung hình trên 1 giây )"
        '
        'CBdxeps
        '
        Me.CBdxeps.Location = New System.Drawing.Point(3, 91)
        Me.CBdxeps.Name = "CBdxeps"
        Me.CBdxeps.Size = New System.Drawing.Size(122, 20)
        Me.CBdxeps.TabIndex = 13
        Me.CBdxeps.Text = "Dùng Print Screen"
        Me.CBdxeps.Values.ExtraText = ""
        Me.CBdxeps.Values.Image = Nothing
        Me.CBdxeps.Values.Text = "Dùng Print Screen"
        '
        'CBdxdi
        '
        Me.CBdxdi.Location = New System.Drawing.Point(3, 69)
        Me.CBdxdi.Name = "CBdxdi"
        Me.CBdxdi.Size = New System.Drawing.Size(290, 20)
        Me.CBdxdi.TabIndex = 12
        Me.CBdxdi.Text = "Không dùng "" dual-head video card debugging """
        Me.CBdxdi.Values.ExtraText = ""
        Me.CBdxdi.Values.Image = Nothing
        Me.CBdxdi.Values.Text = "Không dùng "" dual-head video card debugging """
        '
        'CBdxdmmx
        '
        Me.CBdxdmmx.Location = New System.Drawing.Point(3, 3)
        Me.CBdxdmmx.Name = "CBdxdmmx"
        Me.CBdxdmmx.Size = New System.Drawing.Size(217, 20)
        Me.CBdxdmmx.TabIndex = 9
        Me.CBdxdmmx.Text = "Không dùng MMX ( trên CPU Intel )"
        Me.CBdxdmmx.Values.ExtraText = ""
        Me.CBdxdmmx.Values.Image = Nothing
        Me.CBdxdmmx.Values.Text = "Không dùng MMX ( trên CPU Intel )"
        '
        'CBdxdws
        '
        Me.CBdxdws.Location = New System.Drawing.Point(3, 47)
        Me.CBdxdws.Name = "CBdxdws"
        Me.CBdxdws.Size = New System.Drawing.Size(192, 20)
        Me.CBdxdws.TabIndex = 11
        Me.CBdxdws.Text = "Không dùng "" Wider Surfaces """
        Me.CBdxdws.Values.ExtraText = ""
        Me.CBdxdws.Values.Image = Nothing
        Me.CBdxdws.Values.Text = "Không dùng "" Wider Surfaces """
        '
        'CBdxdagp
        '
        Me.CBdxdagp.Location = New System.Drawing.Point(3, 25)
        Me.CBdxdagp.Name = "CBdxdagp"
        Me.CBdxdagp.Size = New System.Drawing.Size(118, 20)
        Me.CBdxdagp.TabIndex = 10
        Me.CBdxdagp.Text = "Không dùng AGP"
        Me.CBdxdagp.Values.ExtraText = ""
        Me.CBdxdagp.Values.Image = Nothing
        Me.CBdxdagp.Values.Text = "Không dùng AGP"
        '
        'CBusbar
        '
        Me.CBusbar.Location = New System.Drawing.Point(3, 74)
        Me.CBusbar.Name = "CBusbar"
        Me.CBusbar.Size = New System.Drawing.Size(119, 20)
        Me.CBusbar.TabIndex = 40
        Me.CBusbar.Text = "USB tự động chơi"
        Me.CBusbar.Values.ExtraText = ""
        Me.CBusbar.Values.Image = Nothing
        Me.CBusbar.Values.Text = "USB tự động chơi"
        '
        'CBcdar
        '
        Me.CBcdar.Location = New System.Drawing.Point(3, 50)
        Me.CBcdar.Name = "CBcdar"
        Me.CBcdar.Size = New System.Drawing.Size(146, 20)
        Me.CBcdar.TabIndex = 39
        Me.CBcdar.Text = "CD-ROM tự động chơi"
        Me.CBcdar.Values.ExtraText = ""
        Me.CBcdar.Values.Image = Nothing
        Me.CBcdar.Values.Text = "CD-ROM tự động chơi"
        '
        'CBdtol
        '
        Me.CBdtol.Location = New System.Drawing.Point(3, 27)
        Me.CBdtol.Name = "CBdtol"
        Me.CBdtol.Size = New System.Drawing.Size(267, 20)
        Me.CBdtol.TabIndex = 37
        Me.CBdtol.Text = "Không dùng Bộ xử lý OnBoard của cạc mạng"
        Me.CBdtol.Values.ExtraText = ""
        Me.CBdtol.Values.Image = Nothing
        Me.CBdtol.Values.Text = "Không dùng Bộ xử lý OnBoard của cạc mạng"
        '
        'CBeblba
        '
        Me.CBeblba.Location = New System.Drawing.Point(3, 3)
        Me.CBeblba.Name = "CBeblba"
        Me.CBeblba.Size = New System.Drawing.Size(369, 20)
        Me.CBeblba.TabIndex = 36
        Me.CBeblba.Text = "Dùng 48-bit LBA trên đĩa cứng > 137 GB và có BIOS phù hợp (!)"
        Me.CBeblba.Values.ExtraText = ""
        Me.CBeblba.Values.Image = Nothing
        Me.CBeblba.Values.Text = "Dùng 48-bit LBA trên đĩa cứng > 137 GB và có BIOS phù hợp (!)"
        '
        'TC
        '
        Me.TC.Controls.Add(Me.ButVideo)
        Me.TC.Controls.Add(Me.ButOther)
        Me.TC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TC.Location = New System.Drawing.Point(0, 0)
        Me.TC.Name = "TC"
        Me.TC.SelectedIndex = 0
        Me.TC.Size = New System.Drawing.Size(575, 530)
        Me.TC.TabIndex = 26
        '
        'ButVideo
        '
        Me.ButVideo.Controls.Add(Me.CBfxoc)
        Me.ButVideo.Controls.Add(Me.HGDirectDraw)
        Me.ButVideo.Controls.Add(Me.Lboc)
        Me.ButVideo.Controls.Add(Me.CBnvidiaoc)
        Me.ButVideo.Controls.Add(Me.HGDirect3D)
        Me.ButVideo.Location = New System.Drawing.Point(4, 25)
        Me.ButVideo.Name = "ButVideo"
        Me.ButVideo.Size = New System.Drawing.Size(567, 501)
        Me.ButVideo.TabIndex = 0
        Me.ButVideo.Text = "Cạc màn hình"
        '
        'Lboc
        '
        Me.Lboc.Location = New System.Drawing.Point(18, 12)
        Me.Lboc.Name = "Lboc"
        Me.Lboc.Size = New System.Drawing.Size(284, 54)
        Me.Lboc.TabIndex = 23
        Me.Lboc.Text = "Nếu bạn có cạc màn hình dùng nVidia GeForce hoặc 3DFX ,tweak này thêm phần ""ép xu" & _
            "ng"" vào Driver ( cần cài Driver của nVidia/3DFX )"
        '
        'HGDirectDraw
        '
        Me.HGDirectDraw.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HGDirectDraw.HeaderVisibleSecondary = False
        Me.HGDirectDraw.Location = New System.Drawing.Point(21, 69)
        Me.HGDirectDraw.Name = "KryptonHeaderGroup1"
        '
        'HGDirectDraw.Panel
        '
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxdmmx)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxeps)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxdnsl)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxdi)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxsfr)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxdagp)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxdws)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxeo)
        Me.HGDirectDraw.Panel.Controls.Add(Me.CBdxfnsl)
        Me.HGDirectDraw.Size = New System.Drawing.Size(450, 230)
        Me.HGDirectDraw.TabIndex = 22
        Me.HGDirectDraw.Text = "Direct Draw"
        Me.HGDirectDraw.ValuesPrimary.Description = ""
        Me.HGDirectDraw.ValuesPrimary.Heading = "Direct Draw"
        Me.HGDirectDraw.ValuesPrimary.Image = Nothing
        Me.HGDirectDraw.ValuesSecondary.Description = ""
        Me.HGDirectDraw.ValuesSecondary.Heading = "Description"
        Me.HGDirectDraw.ValuesSecondary.Image = Nothing
        '
        'HGDirect3D
        '
        Me.HGDirect3D.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HGDirect3D.HeaderVisibleSecondary = False
        Me.HGDirect3D.Location = New System.Drawing.Point(21, 305)
        Me.HGDirect3D.Name = "HGDirect3D"
        '
        'HGDirect3D.Panel
        '
        Me.HGDirect3D.Panel.Controls.Add(Me.CBdxso)
        Me.HGDirect3D.Panel.Controls.Add(Me.CBdxddp2)
        Me.HGDirect3D.Size = New System.Drawing.Size(450, 80)
        Me.HGDirect3D.TabIndex = 21
        Me.HGDirect3D.Text = "Direct 3D"
        Me.HGDirect3D.ValuesPrimary.Description = ""
        Me.HGDirect3D.ValuesPrimary.Heading = "Direct 3D"
        Me.HGDirect3D.ValuesPrimary.Image = Nothing
        Me.HGDirect3D.ValuesSecondary.Description = ""
        Me.HGDirect3D.ValuesSecondary.Heading = "Description"
        Me.HGDirect3D.ValuesSecondary.Image = Nothing
        Me.CPU.AbleHeader(Me.HGDirect3D, Localization.CommonText.bhv_control)
        '
        'ButOther
        '
        Me.ButOther.Controls.Add(Me.CBeblba)
        Me.ButOther.Controls.Add(Me.CBusbar)
        Me.ButOther.Controls.Add(Me.CBcdar)
        Me.ButOther.Controls.Add(Me.CBdtol)
        Me.ButOther.Location = New System.Drawing.Point(4, 25)
        Me.ButOther.Name = "ButOther"
        Me.ButOther.Size = New System.Drawing.Size(567, 501)
        Me.ButOther.TabIndex = 1
        Me.ButOther.Text = "Khác"
        '
        'PanelHardware
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.TC)
        Me.Name = "PanelHardware"
        Me.Size = New System.Drawing.Size(575, 530)
        Me.TC.ResumeLayout(False)
        Me.ButVideo.ResumeLayout(False)
        Me.ButVideo.PerformLayout()
        CType(Me.HGDirectDraw.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HGDirectDraw.Panel.ResumeLayout(False)
        Me.HGDirectDraw.Panel.PerformLayout()
        CType(Me.HGDirectDraw, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HGDirectDraw.ResumeLayout(False)
        CType(Me.HGDirect3D.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HGDirect3D.Panel.ResumeLayout(False)
        Me.HGDirect3D.Panel.PerformLayout()
        CType(Me.HGDirect3D, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HGDirect3D.ResumeLayout(False)
        Me.ButOther.ResumeLayout(False)
        Me.ButOther.PerformLayout()
        CType(Me.CPU, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents CBnvidiaoc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxso As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBfxoc As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxddp2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxdnsl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxfnsl As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxeo As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxsfr As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxeps As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxdi As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxdmmx As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxdws As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdxdagp As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBusbar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBcdar As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBdtol As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBeblba As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TC As c.c.PolicyTabControl
    Private WithEvents ButVideo As System.Windows.Forms.TabPage
    Private WithEvents HGDirectDraw As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents HGDirect3D As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents ButOther As System.Windows.Forms.TabPage
    Private WithEvents hg0 As c.c.ActionPanel
    Private WithEvents CPU As c.c.ContainerPanel
    Private WithEvents Lboc As System.Windows.Forms.Label
End Class
End Namespace
