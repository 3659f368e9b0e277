Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoPlay
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoPlay))
        Me.GB2 = New System.Windows.Forms.GroupBox()
        Me.Butinvert = New System.Windows.Forms.Button()
        Me.Butdeselectall = New System.Windows.Forms.Button()
        Me.Butdar = New System.Windows.Forms.Button()
        Me.Butselectall = New System.Windows.Forms.Button()
        Me.CBd20 = New System.Windows.Forms.CheckBox()
        Me.CBd25 = New System.Windows.Forms.CheckBox()
        Me.CBd24 = New System.Windows.Forms.CheckBox()
        Me.CBd23 = New System.Windows.Forms.CheckBox()
        Me.CBd22 = New System.Windows.Forms.CheckBox()
        Me.CBd21 = New System.Windows.Forms.CheckBox()
        Me.CBd19 = New System.Windows.Forms.CheckBox()
        Me.CBd18 = New System.Windows.Forms.CheckBox()
        Me.CBd11 = New System.Windows.Forms.CheckBox()
        Me.CBd16 = New System.Windows.Forms.CheckBox()
        Me.CBd17 = New System.Windows.Forms.CheckBox()
        Me.CBd15 = New System.Windows.Forms.CheckBox()
        Me.CBd14 = New System.Windows.Forms.CheckBox()
        Me.CBd13 = New System.Windows.Forms.CheckBox()
        Me.CBd12 = New System.Windows.Forms.CheckBox()
        Me.CBd10 = New System.Windows.Forms.CheckBox()
        Me.CBd9 = New System.Windows.Forms.CheckBox()
        Me.CBd2 = New System.Windows.Forms.CheckBox()
        Me.CBd7 = New System.Windows.Forms.CheckBox()
        Me.CBd8 = New System.Windows.Forms.CheckBox()
        Me.CBd6 = New System.Windows.Forms.CheckBox()
        Me.CBd5 = New System.Windows.Forms.CheckBox()
        Me.CBd4 = New System.Windows.Forms.CheckBox()
        Me.CBd3 = New System.Windows.Forms.CheckBox()
        Me.CBd1 = New System.Windows.Forms.CheckBox()
        Me.CBd0 = New System.Windows.Forms.CheckBox()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.Butdtar = New System.Windows.Forms.Button()
        Me.CBdt7 = New System.Windows.Forms.CheckBox()
        Me.CBdt6 = New System.Windows.Forms.CheckBox()
        Me.CBdt4 = New System.Windows.Forms.CheckBox()
        Me.CBdt3 = New System.Windows.Forms.CheckBox()
        Me.CBdt1 = New System.Windows.Forms.CheckBox()
        Me.CBdt0 = New System.Windows.Forms.CheckBox()
        Me.CBdt5 = New System.Windows.Forms.CheckBox()
        Me.CBdt2 = New System.Windows.Forms.CheckBox()
        Me.GB2.SuspendLayout()
        Me.GB1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GB2
        '
        Me.GB2.Controls.Add(Me.Butinvert)
        Me.GB2.Controls.Add(Me.Butdeselectall)
        Me.GB2.Controls.Add(Me.Butdar)
        Me.GB2.Controls.Add(Me.Butselectall)
        Me.GB2.Controls.Add(Me.CBd20)
        Me.GB2.Controls.Add(Me.CBd25)
        Me.GB2.Controls.Add(Me.CBd24)
        Me.GB2.Controls.Add(Me.CBd23)
        Me.GB2.Controls.Add(Me.CBd22)
        Me.GB2.Controls.Add(Me.CBd21)
        Me.GB2.Controls.Add(Me.CBd19)
        Me.GB2.Controls.Add(Me.CBd18)
        Me.GB2.Controls.Add(Me.CBd11)
        Me.GB2.Controls.Add(Me.CBd16)
        Me.GB2.Controls.Add(Me.CBd17)
        Me.GB2.Controls.Add(Me.CBd15)
        Me.GB2.Controls.Add(Me.CBd14)
        Me.GB2.Controls.Add(Me.CBd13)
        Me.GB2.Controls.Add(Me.CBd12)
        Me.GB2.Controls.Add(Me.CBd10)
        Me.GB2.Controls.Add(Me.CBd9)
        Me.GB2.Controls.Add(Me.CBd2)
        Me.GB2.Controls.Add(Me.CBd7)
        Me.GB2.Controls.Add(Me.CBd8)
        Me.GB2.Controls.Add(Me.CBd6)
        Me.GB2.Controls.Add(Me.CBd5)
        Me.GB2.Controls.Add(Me.CBd4)
        Me.GB2.Controls.Add(Me.CBd3)
        Me.GB2.Controls.Add(Me.CBd1)
        Me.GB2.Controls.Add(Me.CBd0)
        Me.GB2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GB2.Location = New System.Drawing.Point(0, 106)
        Me.GB2.Name = "GB2"
        Me.GB2.Size = New System.Drawing.Size(424, 129)
        Me.GB2.TabIndex = 6
        Me.GB2.TabStop = False
        Me.GB2.Text = "Chọn Drive tự chạy"
        '
        'Butinvert
        '
        Me.Butinvert.Image = CType(resources.GetObject("Butinvert.Image"), System.Drawing.Image)
        Me.Butinvert.Location = New System.Drawing.Point(238, 91)
        Me.Butinvert.Name = "Butinvert"
        Me.Butinvert.Size = New System.Drawing.Size(24, 24)
        Me.Butinvert.TabIndex = 72
        Me.Butinvert.UseVisualStyleBackColor = True
        '
        'Butdeselectall
        '
        Me.Butdeselectall.Image = Global.My.Resources.Resources.uncheck
        Me.Butdeselectall.Location = New System.Drawing.Point(208, 91)
        Me.Butdeselectall.Name = "Butdeselectall"
        Me.Butdeselectall.Size = New System.Drawing.Size(24, 24)
        Me.Butdeselectall.TabIndex = 70
        Me.Butdeselectall.UseVisualStyleBackColor = True
        '
        'Butdar
        '
        Me.Butdar.Image = CType(resources.GetObject("Butdar.Image"), System.Drawing.Image)
        Me.Butdar.Location = New System.Drawing.Point(148, 91)
        Me.Butdar.Name = "Butdar"
        Me.Butdar.Size = New System.Drawing.Size(24, 24)
        Me.Butdar.TabIndex = 68
        '
        'Butselectall
        '
        Me.Butselectall.Image = Global.My.Resources.Resources.check
        Me.Butselectall.Location = New System.Drawing.Point(178, 91)
        Me.Butselectall.Name = "Butselectall"
        Me.Butselectall.Size = New System.Drawing.Size(24, 24)
        Me.Butselectall.TabIndex = 69
        Me.Butselectall.UseVisualStyleBackColor = True
        '
        'CBd20
        '
        Me.CBd20.AutoSize = True
        Me.CBd20.Location = New System.Drawing.Point(100, 65)
        Me.CBd20.Name = "CBd20"
        Me.CBd20.Size = New System.Drawing.Size(34, 17)
        Me.CBd20.TabIndex = 26
        Me.CBd20.Text = "U"
        Me.CBd20.UseVisualStyleBackColor = True
        '
        'CBd25
        '
        Me.CBd25.AutoSize = True
        Me.CBd25.Location = New System.Drawing.Point(315, 65)
        Me.CBd25.Name = "CBd25"
        Me.CBd25.Size = New System.Drawing.Size(33, 17)
        Me.CBd25.TabIndex = 25
        Me.CBd25.Text = "Z"
        Me.CBd25.UseVisualStyleBackColor = True
        '
        'CBd24
        '
        Me.CBd24.AutoSize = True
        Me.CBd24.Location = New System.Drawing.Point(272, 65)
        Me.CBd24.Name = "CBd24"
        Me.CBd24.Size = New System.Drawing.Size(33, 17)
        Me.CBd24.TabIndex = 23
        Me.CBd24.Text = "Y"
        Me.CBd24.UseVisualStyleBackColor = True
        '
        'CBd23
        '
        Me.CBd23.AutoSize = True
        Me.CBd23.Location = New System.Drawing.Point(229, 65)
        Me.CBd23.Name = "CBd23"
        Me.CBd23.Size = New System.Drawing.Size(33, 17)
        Me.CBd23.TabIndex = 22
        Me.CBd23.Text = "X"
        Me.CBd23.UseVisualStyleBackColor = True
        '
        'CBd22
        '
        Me.CBd22.AutoSize = True
        Me.CBd22.Location = New System.Drawing.Point(186, 65)
        Me.CBd22.Name = "CBd22"
        Me.CBd22.Size = New System.Drawing.Size(37, 17)
        Me.CBd22.TabIndex = 21
        Me.CBd22.Text = "W"
        Me.CBd22.UseVisualStyleBackColor = True
        '
        'CBd21
        '
        Me.CBd21.AutoSize = True
        Me.CBd21.Location = New System.Drawing.Point(143, 65)
        Me.CBd21.Name = "CBd21"
        Me.CBd21.Size = New System.Drawing.Size(33, 17)
        Me.CBd21.TabIndex = 20
        Me.CBd21.Text = "V"
        Me.CBd21.UseVisualStyleBackColor = True
        '
        'CBd19
        '
        Me.CBd19.AutoSize = True
        Me.CBd19.Location = New System.Drawing.Point(57, 65)
        Me.CBd19.Name = "CBd19"
        Me.CBd19.Size = New System.Drawing.Size(33, 17)
        Me.CBd19.TabIndex = 19
        Me.CBd19.Text = "T"
        Me.CBd19.UseVisualStyleBackColor = True
        '
        'CBd18
        '
        Me.CBd18.AutoSize = True
        Me.CBd18.Location = New System.Drawing.Point(14, 65)
        Me.CBd18.Name = "CBd18"
        Me.CBd18.Size = New System.Drawing.Size(33, 17)
        Me.CBd18.TabIndex = 18
        Me.CBd18.Text = "S"
        Me.CBd18.UseVisualStyleBackColor = True
        '
        'CBd11
        '
        Me.CBd11.AutoSize = True
        Me.CBd11.Location = New System.Drawing.Point(100, 44)
        Me.CBd11.Name = "CBd11"
        Me.CBd11.Size = New System.Drawing.Size(32, 17)
        Me.CBd11.TabIndex = 17
        Me.CBd11.Text = "L"
        Me.CBd11.UseVisualStyleBackColor = True
        '
        'CBd16
        '
        Me.CBd16.AutoSize = True
        Me.CBd16.Location = New System.Drawing.Point(315, 44)
        Me.CBd16.Name = "CBd16"
        Me.CBd16.Size = New System.Drawing.Size(34, 17)
        Me.CBd16.TabIndex = 16
        Me.CBd16.Text = "Q"
        Me.CBd16.UseVisualStyleBackColor = True
        '
        'CBd17
        '
        Me.CBd17.AutoSize = True
        Me.CBd17.Location = New System.Drawing.Point(358, 44)
        Me.CBd17.Name = "CBd17"
        Me.CBd17.Size = New System.Drawing.Size(34, 17)
        Me.CBd17.TabIndex = 15
        Me.CBd17.Text = "R"
        Me.CBd17.UseVisualStyleBackColor = True
        '
        'CBd15
        '
        Me.CBd15.AutoSize = True
        Me.CBd15.Location = New System.Drawing.Point(272, 44)
        Me.CBd15.Name = "CBd15"
        Me.CBd15.Size = New System.Drawing.Size(33, 17)
        Me.CBd15.TabIndex = 14
        Me.CBd15.Text = "P"
        Me.CBd15.UseVisualStyleBackColor = True
        '
        'CBd14
        '
        Me.CBd14.AutoSize = True
        Me.CBd14.Location = New System.Drawing.Point(229, 44)
        Me.CBd14.Name = "CBd14"
        Me.CBd14.Size = New System.Drawing.Size(34, 17)
        Me.CBd14.TabIndex = 13
        Me.CBd14.Text = "O"
        Me.CBd14.UseVisualStyleBackColor = True
        '
        'CBd13
        '
        Me.CBd13.AutoSize = True
        Me.CBd13.Location = New System.Drawing.Point(186, 44)
        Me.CBd13.Name = "CBd13"
        Me.CBd13.Size = New System.Drawing.Size(34, 17)
        Me.CBd13.TabIndex = 12
        Me.CBd13.Text = "N"
        Me.CBd13.UseVisualStyleBackColor = True
        '
        'CBd12
        '
        Me.CBd12.AutoSize = True
        Me.CBd12.Location = New System.Drawing.Point(143, 44)
        Me.CBd12.Name = "CBd12"
        Me.CBd12.Size = New System.Drawing.Size(35, 17)
        Me.CBd12.TabIndex = 11
        Me.CBd12.Text = "M"
        Me.CBd12.UseVisualStyleBackColor = True
        '
        'CBd10
        '
        Me.CBd10.AutoSize = True
        Me.CBd10.Location = New System.Drawing.Point(57, 44)
        Me.CBd10.Name = "CBd10"
        Me.CBd10.Size = New System.Drawing.Size(33, 17)
        Me.CBd10.TabIndex = 10
        Me.CBd10.Text = "K"
        Me.CBd10.UseVisualStyleBackColor = True
        '
        'CBd9
        '
        Me.CBd9.AutoSize = True
        Me.CBd9.Location = New System.Drawing.Point(14, 44)
        Me.CBd9.Name = "CBd9"
        Me.CBd9.Size = New System.Drawing.Size(31, 17)
        Me.CBd9.TabIndex = 9
        Me.CBd9.Text = "J"
        Me.CBd9.UseVisualStyleBackColor = True
        '
        'CBd2
        '
        Me.CBd2.AutoSize = True
        Me.CBd2.Location = New System.Drawing.Point(100, 23)
        Me.CBd2.Name = "CBd2"
        Me.CBd2.Size = New System.Drawing.Size(33, 17)
        Me.CBd2.TabIndex = 8
        Me.CBd2.Text = "C"
        Me.CBd2.UseVisualStyleBackColor = True
        '
        'CBd7
        '
        Me.CBd7.AutoSize = True
        Me.CBd7.Location = New System.Drawing.Point(315, 23)
        Me.CBd7.Name = "CBd7"
        Me.CBd7.Size = New System.Drawing.Size(34, 17)
        Me.CBd7.TabIndex = 7
        Me.CBd7.Text = "H"
        Me.CBd7.UseVisualStyleBackColor = True
        '
        'CBd8
        '
        Me.CBd8.AutoSize = True
        Me.CBd8.Location = New System.Drawing.Point(358, 23)
        Me.CBd8.Name = "CBd8"
        Me.CBd8.Size = New System.Drawing.Size(29, 17)
        Me.CBd8.TabIndex = 6
        Me.CBd8.Text = "I"
        Me.CBd8.UseVisualStyleBackColor = True
        '
        'CBd6
        '
        Me.CBd6.AutoSize = True
        Me.CBd6.Location = New System.Drawing.Point(272, 23)
        Me.CBd6.Name = "CBd6"
        Me.CBd6.Size = New System.Drawing.Size(34, 17)
        Me.CBd6.TabIndex = 5
        Me.CBd6.Text = "G"
        Me.CBd6.UseVisualStyleBackColor = True
        '
        'CBd5
        '
        Me.CBd5.AutoSize = True
        Me.CBd5.Location = New System.Drawing.Point(229, 23)
        Me.CBd5.Name = "CBd5"
        Me.CBd5.Size = New System.Drawing.Size(32, 17)
        Me.CBd5.TabIndex = 4
        Me.CBd5.Text = "F"
        Me.CBd5.UseVisualStyleBackColor = True
        '
        'CBd4
        '
        Me.CBd4.AutoSize = True
        Me.CBd4.Location = New System.Drawing.Point(186, 23)
        Me.CBd4.Name = "CBd4"
        Me.CBd4.Size = New System.Drawing.Size(33, 17)
        Me.CBd4.TabIndex = 3
        Me.CBd4.Text = "E"
        Me.CBd4.UseVisualStyleBackColor = True
        '
        'CBd3
        '
        Me.CBd3.AutoSize = True
        Me.CBd3.Location = New System.Drawing.Point(143, 23)
        Me.CBd3.Name = "CBd3"
        Me.CBd3.Size = New System.Drawing.Size(34, 17)
        Me.CBd3.TabIndex = 2
        Me.CBd3.Text = "D"
        Me.CBd3.UseVisualStyleBackColor = True
        '
        'CBd1
        '
        Me.CBd1.AutoSize = True
        Me.CBd1.Location = New System.Drawing.Point(57, 23)
        Me.CBd1.Name = "CBd1"
        Me.CBd1.Size = New System.Drawing.Size(33, 17)
        Me.CBd1.TabIndex = 1
        Me.CBd1.Text = "B"
        Me.CBd1.UseVisualStyleBackColor = True
        '
        'CBd0
        '
        Me.CBd0.AutoSize = True
        Me.CBd0.Location = New System.Drawing.Point(14, 23)
        Me.CBd0.Name = "CBd0"
        Me.CBd0.Size = New System.Drawing.Size(33, 17)
        Me.CBd0.TabIndex = 0
        Me.CBd0.Text = "A"
        Me.CBd0.UseVisualStyleBackColor = True
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.Butdtar)
        Me.GB1.Controls.Add(Me.CBdt7)
        Me.GB1.Controls.Add(Me.CBdt6)
        Me.GB1.Controls.Add(Me.CBdt4)
        Me.GB1.Controls.Add(Me.CBdt3)
        Me.GB1.Controls.Add(Me.CBdt1)
        Me.GB1.Controls.Add(Me.CBdt0)
        Me.GB1.Controls.Add(Me.CBdt5)
        Me.GB1.Controls.Add(Me.CBdt2)
        Me.GB1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GB1.Location = New System.Drawing.Point(0, 0)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(424, 100)
        Me.GB1.TabIndex = 5
        Me.GB1.TabStop = False
        Me.GB1.Text = "Chọn loại Drive tự chạy"
        '
        'Butdtar
        '
        Me.Butdtar.Image = CType(resources.GetObject("Butdtar.Image"), System.Drawing.Image)
        Me.Butdtar.Location = New System.Drawing.Point(340, 68)
        Me.Butdtar.Name = "Butdtar"
        Me.Butdtar.Size = New System.Drawing.Size(24, 24)
        Me.Butdtar.TabIndex = 68
        '
        'CBdt7
        '
        Me.CBdt7.AutoSize = True
        Me.CBdt7.Location = New System.Drawing.Point(156, 69)
        Me.CBdt7.Name = "CBdt7"
        Me.CBdt7.Size = New System.Drawing.Size(72, 17)
        Me.CBdt7.TabIndex = 7
        Me.CBdt7.Text = "Reserved"
        Me.CBdt7.UseVisualStyleBackColor = True
        '
        'CBdt6
        '
        Me.CBdt6.AutoSize = True
        Me.CBdt6.Location = New System.Drawing.Point(14, 68)
        Me.CBdt6.Name = "CBdt6"
        Me.CBdt6.Size = New System.Drawing.Size(76, 17)
        Me.CBdt6.TabIndex = 6
        Me.CBdt6.Text = "RAM drive"
        Me.CBdt6.UseVisualStyleBackColor = True
        '
        'CBdt4
        '
        Me.CBdt4.AutoSize = True
        Me.CBdt4.Location = New System.Drawing.Point(156, 46)
        Me.CBdt4.Name = "CBdt4"
        Me.CBdt4.Size = New System.Drawing.Size(74, 17)
        Me.CBdt4.TabIndex = 5
        Me.CBdt4.Text = "Đĩa mạng"
        Me.CBdt4.UseVisualStyleBackColor = True
        '
        'CBdt3
        '
        Me.CBdt3.AutoSize = True
        Me.CBdt3.Location = New System.Drawing.Point(14, 46)
        Me.CBdt3.Name = "CBdt3"
        Me.CBdt3.Size = New System.Drawing.Size(72, 17)
        Me.CBdt3.TabIndex = 4
        Me.CBdt3.Text = "Đĩa cứng"
        Me.CBdt3.UseVisualStyleBackColor = True
        '
        'CBdt1
        '
        Me.CBdt1.AutoSize = True
        Me.CBdt1.Location = New System.Drawing.Point(156, 23)
        Me.CBdt1.Name = "CBdt1"
        Me.CBdt1.Size = New System.Drawing.Size(142, 17)
        Me.CBdt1.TabIndex = 3
        Me.CBdt1.Text = "Không phải thư mục gốc"
        Me.CBdt1.UseVisualStyleBackColor = True
        '
        'CBdt0
        '
        Me.CBdt0.AutoSize = True
        Me.CBdt0.Location = New System.Drawing.Point(14, 23)
        Me.CBdt0.Name = "CBdt0"
        Me.CBdt0.Size = New System.Drawing.Size(77, 17)
        Me.CBdt0.TabIndex = 2
        Me.CBdt0.Text = "Không biết"
        Me.CBdt0.UseVisualStyleBackColor = True
        '
        'CBdt5
        '
        Me.CBdt5.AutoSize = True
        Me.CBdt5.Location = New System.Drawing.Point(298, 46)
        Me.CBdt5.Name = "CBdt5"
        Me.CBdt5.Size = New System.Drawing.Size(97, 17)
        Me.CBdt5.TabIndex = 0
        Me.CBdt5.Text = "CD/DVD ROM"
        Me.CBdt5.UseVisualStyleBackColor = True
        '
        'CBdt2
        '
        Me.CBdt2.AutoSize = True
        Me.CBdt2.Location = New System.Drawing.Point(298, 23)
        Me.CBdt2.Name = "CBdt2"
        Me.CBdt2.Size = New System.Drawing.Size(94, 17)
        Me.CBdt2.TabIndex = 1
        Me.CBdt2.Text = "Ổ đĩa di động"
        Me.CBdt2.UseVisualStyleBackColor = True
        '
        'AutoPlay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.AliceBlue
        Me.ClientSize = New System.Drawing.Size(424, 235)
        Me.Controls.Add(Me.GB2)
        Me.Controls.Add(Me.GB1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AutoPlay"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tự chơi"
        Me.GB2.ResumeLayout(False)
        Me.GB2.PerformLayout()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GB2 As System.Windows.Forms.GroupBox
    Friend WithEvents CBd20 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd25 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd24 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd23 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd22 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd21 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd19 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd18 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd11 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd16 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd17 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd15 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd14 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd13 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd12 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd10 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd9 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd7 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd8 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd6 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd5 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd4 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBd0 As System.Windows.Forms.CheckBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents CBdt5 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt2 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt7 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt6 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt4 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt3 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt1 As System.Windows.Forms.CheckBox
    Friend WithEvents CBdt0 As System.Windows.Forms.CheckBox
    Friend WithEvents Butdar As System.Windows.Forms.Button
    Friend WithEvents Butdtar As System.Windows.Forms.Button
    Friend WithEvents Butdeselectall As System.Windows.Forms.Button
    Friend WithEvents Butselectall As System.Windows.Forms.Button
    Friend WithEvents Butinvert As System.Windows.Forms.Button
End Class
End Namespace
