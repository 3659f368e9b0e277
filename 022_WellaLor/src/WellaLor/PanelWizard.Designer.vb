Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelWizard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PanelWizard))
        Me.GBa = New System.Windows.Forms.GroupBox()
        Me.Butadf = New System.Windows.Forms.Button()
        Me.Butasetting = New System.Windows.Forms.Button()
        Me.Butaok = New System.Windows.Forms.Button()
        Me.RBa3 = New System.Windows.Forms.RadioButton()
        Me.RBa2 = New System.Windows.Forms.RadioButton()
        Me.RBa1 = New System.Windows.Forms.RadioButton()
        Me.GBs = New System.Windows.Forms.GroupBox()
        Me.GBu = New System.Windows.Forms.GroupBox()
        Me.Butuok = New System.Windows.Forms.Button()
        Me.RBu2 = New System.Windows.Forms.RadioButton()
        Me.RBu1 = New System.Windows.Forms.RadioButton()
        Me.Butsauto = New System.Windows.Forms.Button()
        Me.GBm1 = New System.Windows.Forms.GroupBox()
        Me.Butmok = New System.Windows.Forms.Button()
        Me.RBm3 = New System.Windows.Forms.RadioButton()
        Me.RBm2 = New System.Windows.Forms.RadioButton()
        Me.RBm1 = New System.Windows.Forms.RadioButton()
        Me.Lb1 = New System.Windows.Forms.Label()
        Me.LLbstartupmanager = New System.Windows.Forms.LinkLabel()
        Me.LLbservicemanager = New System.Windows.Forms.LinkLabel()
        Me.RBu3 = New System.Windows.Forms.RadioButton()
        Me.GBa.SuspendLayout()
        Me.GBs.SuspendLayout()
        Me.GBu.SuspendLayout()
        Me.GBm1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GBa
        '
        Me.GBa.Controls.Add(Me.Butadf)
        Me.GBa.Controls.Add(Me.Butasetting)
        Me.GBa.Controls.Add(Me.Butaok)
        Me.GBa.Controls.Add(Me.RBa3)
        Me.GBa.Controls.Add(Me.RBa2)
        Me.GBa.Controls.Add(Me.RBa1)
        Me.GBa.Location = New System.Drawing.Point(3, 55)
        Me.GBa.Name = "GBa"
        Me.GBa.Size = New System.Drawing.Size(504, 100)
        Me.GBa.TabIndex = 0
        Me.GBa.TabStop = False
        Me.GBa.Text = "Diện mạo , đăng xuất để thấy kết quả"
        '
        'Butadf
        '
        Me.Butadf.Image = Global.My.Resources.Resources.Refresh
        Me.Butadf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butadf.Location = New System.Drawing.Point(398, 71)
        Me.Butadf.Name = "Butadf"
        Me.Butadf.Size = New System.Drawing.Size(100, 23)
        Me.Butadf.TabIndex = 7
        Me.Butadf.Text = "Mặc định"
        Me.Butadf.UseVisualStyleBackColor = True
        '
        'Butasetting
        '
        Me.Butasetting.Image = Global.My.Resources.Resources.setting
        Me.Butasetting.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butasetting.Location = New System.Drawing.Point(398, 42)
        Me.Butasetting.Name = "Butasetting"
        Me.Butasetting.Size = New System.Drawing.Size(100, 23)
        Me.Butasetting.TabIndex = 5
        Me.Butasetting.Text = "Thay đổi"
        Me.Butasetting.UseVisualStyleBackColor = True
        '
        'Butaok
        '
        Me.Butaok.Image = Global.My.Resources.Resources.OK
        Me.Butaok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butaok.Location = New System.Drawing.Point(398, 13)
        Me.Butaok.Name = "Butaok"
        Me.Butaok.Size = New System.Drawing.Size(100, 23)
        Me.Butaok.TabIndex = 4
        Me.Butaok.Text = "Chấp nhận"
        Me.Butaok.UseVisualStyleBackColor = True
        '
        'RBa3
        '
        Me.RBa3.AutoSize = True
        Me.RBa3.Location = New System.Drawing.Point(6, 65)
        Me.RBa3.Name = "RBa3"
        Me.RBa3.Size = New System.Drawing.Size(261, 17)
        Me.RBa3.TabIndex = 3
        Me.RBa3.Text = "Bỏ tất cả những gì 'coi cho đẹp' ( tốc độ tốt nhất )"
        Me.RBa3.UseVisualStyleBackColor = True
        '
        'RBa2
        '
        Me.RBa2.AutoSize = True
        Me.RBa2.Location = New System.Drawing.Point(6, 42)
        Me.RBa2.Name = "RBa2"
        Me.RBa2.Size = New System.Drawing.Size(167, 17)
        Me.RBa2.TabIndex = 2
        Me.RBa2.Text = "Bỏ hết những hiệu ứng vô ích"
        Me.RBa2.UseVisualStyleBackColor = True
        '
        'RBa1
        '
        Me.RBa1.AutoSize = True
        Me.RBa1.Location = New System.Drawing.Point(6, 19)
        Me.RBa1.Name = "RBa1"
        Me.RBa1.Size = New System.Drawing.Size(180, 17)
        Me.RBa1.TabIndex = 1
        Me.RBa1.Text = "Bỏ những hiệu ứng ảo ( khuyên )"
        Me.RBa1.UseVisualStyleBackColor = True
        '
        'GBs
        '
        Me.GBs.Controls.Add(Me.GBu)
        Me.GBs.Controls.Add(Me.Butsauto)
        Me.GBs.Controls.Add(Me.GBm1)
        Me.GBs.Location = New System.Drawing.Point(3, 161)
        Me.GBs.Name = "GBs"
        Me.GBs.Size = New System.Drawing.Size(504, 275)
        Me.GBs.TabIndex = 1
        Me.GBs.TabStop = False
        Me.GBs.Text = "Hệ thống , cần khởi động lại"
        '
        'GBu
        '
        Me.GBu.Controls.Add(Me.RBu3)
        Me.GBu.Controls.Add(Me.Butuok)
        Me.GBu.Controls.Add(Me.RBu2)
        Me.GBu.Controls.Add(Me.RBu1)
        Me.GBu.Location = New System.Drawing.Point(6, 154)
        Me.GBu.Name = "GBu"
        Me.GBu.Size = New System.Drawing.Size(492, 115)
        Me.GBu.TabIndex = 2
        Me.GBu.TabStop = False
        '
        'Butuok
        '
        Me.Butuok.Image = Global.My.Resources.Resources.OK
        Me.Butuok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butuok.Location = New System.Drawing.Point(386, 46)
        Me.Butuok.Name = "Butuok"
        Me.Butuok.Size = New System.Drawing.Size(100, 23)
        Me.Butuok.TabIndex = 5
        Me.Butuok.Text = "Chấp nhận"
        Me.Butuok.UseVisualStyleBackColor = True
        '
        'RBu2
        '
        Me.RBu2.AutoSize = True
        Me.RBu2.Location = New System.Drawing.Point(6, 78)
        Me.RBu2.Name = "RBu2"
        Me.RBu2.Size = New System.Drawing.Size(364, 30)
        Me.RBu2.TabIndex = 1
        Me.RBu2.Text = "Bạn không muốn có nguy cơ bị mất dữ liệu chưa Save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Bạn chịu chờ 1 lúc để tắt những chương tr" & _
            "ình cần tắt , kể cả 0 tắt được"
        Me.RBu2.UseVisualStyleBackColor = True
        '
        'RBu1
        '
        Me.RBu1.AutoSize = True
        Me.RBu1.Location = New System.Drawing.Point(6, 19)
        Me.RBu1.Name = "RBu1"
        Me.RBu1.Size = New System.Drawing.Size(314, 30)
        Me.RBu1.TabIndex = 0
        Me.RBu1.Text = "Bạn không muốn phải chờ để tắt một cái gì cả" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Nhưng bạn sẽ có nhiều khả năng bị mất ~ dữ liệu" & _
            " chưa Save"
        Me.RBu1.UseVisualStyleBackColor = True
        '
        'Butsauto
        '
        Me.Butsauto.Location = New System.Drawing.Point(6, 19)
        Me.Butsauto.Name = "Butsauto"
        Me.Butsauto.Size = New System.Drawing.Size(492, 23)
        Me.Butsauto.TabIndex = 1
        Me.Butsauto.Text = "Chọn những setting tốt nhất , không phụ thuộc vào cấu hình PC và nhu cầu người dùn" & _
            "g"
        Me.Butsauto.UseVisualStyleBackColor = True
        '
        'GBm1
        '
        Me.GBm1.Controls.Add(Me.Butmok)
        Me.GBm1.Controls.Add(Me.RBm3)
        Me.GBm1.Controls.Add(Me.RBm2)
        Me.GBm1.Controls.Add(Me.RBm1)
        Me.GBm1.Location = New System.Drawing.Point(6, 48)
        Me.GBm1.Name = "GBm1"
        Me.GBm1.Size = New System.Drawing.Size(492, 100)
        Me.GBm1.TabIndex = 0
        Me.GBm1.TabStop = False
        '
        'Butmok
        '
        Me.Butmok.Image = Global.My.Resources.Resources.OK
        Me.Butmok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Butmok.Location = New System.Drawing.Point(386, 39)
        Me.Butmok.Name = "Butmok"
        Me.Butmok.Size = New System.Drawing.Size(100, 23)
        Me.Butmok.TabIndex = 5
        Me.Butmok.Text = "Chấp nhận"
        Me.Butmok.UseVisualStyleBackColor = True
        '
        'RBm3
        '
        Me.RBm3.AutoSize = True
        Me.RBm3.Location = New System.Drawing.Point(6, 65)
        Me.RBm3.Name = "RBm3"
        Me.RBm3.Size = New System.Drawing.Size(331, 17)
        Me.RBm3.TabIndex = 2
        Me.RBm3.Text = "RAM >=512 MB , và muốn Windows chạy nhanh hết mức có thể"
        Me.RBm3.UseVisualStyleBackColor = True
        '
        'RBm2
        '
        Me.RBm2.AutoSize = True
        Me.RBm2.Location = New System.Drawing.Point(6, 42)
        Me.RBm2.Name = "RBm2"
        Me.RBm2.Size = New System.Drawing.Size(331, 17)
        Me.RBm2.TabIndex = 1
        Me.RBm2.Text = "RAM >=512 MB , và muốn dành nó để chạy các ứng dụng nặng"
        Me.RBm2.UseVisualStyleBackColor = True
        '
        'RBm1
        '
        Me.RBm1.AutoSize = True
        Me.RBm1.Location = New System.Drawing.Point(6, 19)
        Me.RBm1.Name = "RBm1"
        Me.RBm1.Size = New System.Drawing.Size(160, 17)
        Me.RBm1.TabIndex = 0
        Me.RBm1.Text = "Bạn có ít bộ nhớ vật lý RAM"
        Me.RBm1.UseVisualStyleBackColor = True
        '
        'Lb1
        '
        Me.Lb1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Lb1.Location = New System.Drawing.Point(0, 0)
        Me.Lb1.Name = "Lb1"
        Me.Lb1.Size = New System.Drawing.Size(510, 52)
        Me.Lb1.TabIndex = 4
        Me.Lb1.Text = resources.GetString("Lb1.Text")
        '
        'LLbstartupmanager
        '
        Me.LLbstartupmanager.AutoSize = True
        Me.LLbstartupmanager.Image = Global.My.Resources.Resources.OK
        Me.LLbstartupmanager.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbstartupmanager.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbstartupmanager.LinkColor = System.Drawing.Color.Black
        Me.LLbstartupmanager.Location = New System.Drawing.Point(6, 448)
        Me.LLbstartupmanager.Name = "LLbstartupmanager"
        Me.LLbstartupmanager.Size = New System.Drawing.Size(366, 13)
        Me.LLbstartupmanager.TabIndex = 0
        Me.LLbstartupmanager.TabStop = True
        Me.LLbstartupmanager.Text = "       Chạy Startup Manager để bỏ những chương trình tự chạy lúc khởi động"
        '
        'LLbservicemanager
        '
        Me.LLbservicemanager.AutoSize = True
        Me.LLbservicemanager.Image = Global.My.Resources.Resources.OK
        Me.LLbservicemanager.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LLbservicemanager.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.LLbservicemanager.LinkColor = System.Drawing.Color.Black
        Me.LLbservicemanager.Location = New System.Drawing.Point(6, 475)
        Me.LLbservicemanager.Name = "LLbservicemanager"
        Me.LLbservicemanager.Size = New System.Drawing.Size(301, 13)
        Me.LLbservicemanager.TabIndex = 5
        Me.LLbservicemanager.TabStop = True
        Me.LLbservicemanager.Text = "       Chạy Services Manager để bỏ những services không cần"
        '
        'RBu3
        '
        Me.RBu3.AutoSize = True
        Me.RBu3.Location = New System.Drawing.Point(6, 55)
        Me.RBu3.Name = "RBu3"
        Me.RBu3.Size = New System.Drawing.Size(121, 17)
        Me.RBu3.TabIndex = 6
        Me.RBu3.TabStop = True
        Me.RBu3.Text = "Cân bằng ( khuyên )"
        Me.RBu3.UseVisualStyleBackColor = True
        '
        'PanelWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LLbservicemanager)
        Me.Controls.Add(Me.LLbstartupmanager)
        Me.Controls.Add(Me.Lb1)
        Me.Controls.Add(Me.GBa)
        Me.Controls.Add(Me.GBs)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelWizard"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.GBa.ResumeLayout(False)
        Me.GBa.PerformLayout()
        Me.GBs.ResumeLayout(False)
        Me.GBu.ResumeLayout(False)
        Me.GBu.PerformLayout()
        Me.GBm1.ResumeLayout(False)
        Me.GBm1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GBa As System.Windows.Forms.GroupBox
    Friend WithEvents Butasetting As System.Windows.Forms.Button
    Friend WithEvents Butaok As System.Windows.Forms.Button
    Friend WithEvents RBa3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBa2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBa1 As System.Windows.Forms.RadioButton
    Friend WithEvents Butadf As System.Windows.Forms.Button
    Friend WithEvents GBs As System.Windows.Forms.GroupBox
    Friend WithEvents GBm1 As System.Windows.Forms.GroupBox
    Friend WithEvents Butmok As System.Windows.Forms.Button
    Friend WithEvents RBm3 As System.Windows.Forms.RadioButton
    Friend WithEvents RBm2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBm1 As System.Windows.Forms.RadioButton
    Friend WithEvents Butsauto As System.Windows.Forms.Button
    Friend WithEvents GBu As System.Windows.Forms.GroupBox
    Friend WithEvents Butuok As System.Windows.Forms.Button
    Friend WithEvents RBu2 As System.Windows.Forms.RadioButton
    Friend WithEvents RBu1 As System.Windows.Forms.RadioButton
    Friend WithEvents Lb1 As System.Windows.Forms.Label
    Friend WithEvents LLbstartupmanager As System.Windows.Forms.LinkLabel
    Friend WithEvents LLbservicemanager As System.Windows.Forms.LinkLabel
    Friend WithEvents RBu3 As System.Windows.Forms.RadioButton

End Class
End Namespace
