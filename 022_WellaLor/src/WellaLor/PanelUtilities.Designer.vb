Namespace WellaLor
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PanelUtilities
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
        Me.components = New System.ComponentModel.Container
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Character Map", "(none)")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("DirectX Diagnostic Tool", "(none)")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("System Configuration Utility", "(none)")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Registry Editor", "(none)")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Remote Desktop Connection", "(none)")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("SAM Lock Tool", "(none)")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("System File Checker", "(none)")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Remote Shutdown", "(none)")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Computer Management")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Group Policy")
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Services Manager")
        Me.IL = New System.Windows.Forms.ImageList(Me.components)
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.P1 = New System.Windows.Forms.Panel
        Me.Butregsl = New System.Windows.Forms.Button
        Me.TBregbackup = New System.Windows.Forms.TextBox
        Me.Butregok = New System.Windows.Forms.Button
        Me.Lbregbackup = New System.Windows.Forms.Label
        Me.GBvs = New System.Windows.Forms.GroupBox
        Me.ProgressBarEXP = New System.Windows.Forms.ProgressBar
        Me.TabControlEXP = New System.Windows.Forms.TabControl
        Me.TabPage1exp = New System.Windows.Forms.TabPage
        Me.TabPage2exp = New System.Windows.Forms.TabPage
        Me.RadioButtonEXP = New System.Windows.Forms.RadioButton
        Me.CheckBoxEXP = New System.Windows.Forms.CheckBox
        Me.ButtonEXP = New System.Windows.Forms.Button
        Me.Butvs = New System.Windows.Forms.Button
        Me.Butvssl = New System.Windows.Forms.Button
        Me.TBvs = New System.Windows.Forms.TextBox
        Me.Lbvs = New System.Windows.Forms.Label
        Me.GButilities = New System.Windows.Forms.GroupBox
        Me.LVwinutlt = New System.Windows.Forms.ListView
        Me.P2 = New System.Windows.Forms.Panel
        Me.P3 = New System.Windows.Forms.Panel
        Me.P1.SuspendLayout()
        Me.GBvs.SuspendLayout()
        Me.TabControlEXP.SuspendLayout()
        Me.GButilities.SuspendLayout()
        Me.SuspendLayout()
        '
        'IL
        '
        Me.IL.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.IL.ImageSize = New System.Drawing.Size(32, 32)
        Me.IL.TransparentColor = System.Drawing.Color.Transparent
        '
        'OFD
        '
        Me.OFD.Filter = "Tập tin chương trình ( *.exe )|*.exe"
        '
        'P1
        '
        Me.P1.Controls.Add(Me.Butregsl)
        Me.P1.Controls.Add(Me.TBregbackup)
        Me.P1.Controls.Add(Me.Butregok)
        Me.P1.Controls.Add(Me.Lbregbackup)
        Me.P1.Controls.Add(Me.GBvs)
        Me.P1.Controls.Add(Me.GButilities)
        Me.P1.Location = New System.Drawing.Point(0, 35)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(510, 465)
        Me.P1.TabIndex = 0
        '
        'Butregsl
        '
        Me.Butregsl.Image = My.Resources.Resources.openfile
        Me.Butregsl.Location = New System.Drawing.Point(373, 383)
        Me.Butregsl.Name = "Butregsl"
        Me.Butregsl.Size = New System.Drawing.Size(24, 24)
        Me.Butregsl.TabIndex = 73
        Me.Butregsl.UseVisualStyleBackColor = True
        '
        'TBregbackup
        '
        Me.TBregbackup.Location = New System.Drawing.Point(17, 385)
        Me.TBregbackup.Name = "TBregbackup"
        Me.TBregbackup.Size = New System.Drawing.Size(350, 20)
        Me.TBregbackup.TabIndex = 72
        '
        'Butregok
        '
        Me.Butregok.Image = My.Resources.Resources.OK
        Me.Butregok.Location = New System.Drawing.Point(403, 383)
        Me.Butregok.Name = "Butregok"
        Me.Butregok.Size = New System.Drawing.Size(24, 24)
        Me.Butregok.TabIndex = 74
        Me.Butregok.UseVisualStyleBackColor = True
        '
        'Lbregbackup
        '
        Me.Lbregbackup.AutoSize = True
        Me.Lbregbackup.Location = New System.Drawing.Point(10, 369)
        Me.Lbregbackup.Name = "Lbregbackup"
        Me.Lbregbackup.Size = New System.Drawing.Size(123, 13)
        Me.Lbregbackup.TabIndex = 71
        Me.Lbregbackup.Text = "Sao lưu toàn bộ Registry"
        '
        'GBvs
        '
        Me.GBvs.Controls.Add(Me.ProgressBarEXP)
        Me.GBvs.Controls.Add(Me.TabControlEXP)
        Me.GBvs.Controls.Add(Me.RadioButtonEXP)
        Me.GBvs.Controls.Add(Me.CheckBoxEXP)
        Me.GBvs.Controls.Add(Me.ButtonEXP)
        Me.GBvs.Controls.Add(Me.Butvs)
        Me.GBvs.Controls.Add(Me.Butvssl)
        Me.GBvs.Controls.Add(Me.TBvs)
        Me.GBvs.Controls.Add(Me.Lbvs)
        Me.GBvs.Location = New System.Drawing.Point(1, 190)
        Me.GBvs.Name = "GBvs"
        Me.GBvs.Size = New System.Drawing.Size(493, 160)
        Me.GBvs.TabIndex = 70
        Me.GBvs.TabStop = False
        Me.GBvs.Text = "Tạo Visual Style cho các ứng dụng"
        '
        'ProgressBarEXP
        '
        Me.ProgressBarEXP.Location = New System.Drawing.Point(263, 66)
        Me.ProgressBarEXP.Name = "ProgressBarEXP"
        Me.ProgressBarEXP.Size = New System.Drawing.Size(175, 23)
        Me.ProgressBarEXP.TabIndex = 9
        Me.ProgressBarEXP.Value = 75
        '
        'TabControlEXP
        '
        Me.TabControlEXP.Controls.Add(Me.TabPage1exp)
        Me.TabControlEXP.Controls.Add(Me.TabPage2exp)
        Me.TabControlEXP.Location = New System.Drawing.Point(9, 22)
        Me.TabControlEXP.Name = "TabControlEXP"
        Me.TabControlEXP.SelectedIndex = 0
        Me.TabControlEXP.Size = New System.Drawing.Size(175, 71)
        Me.TabControlEXP.TabIndex = 8
        '
        'TabPage1exp
        '
        Me.TabPage1exp.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1exp.Name = "TabPage1exp"
        Me.TabPage1exp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1exp.Size = New System.Drawing.Size(167, 45)
        Me.TabPage1exp.TabIndex = 1
        Me.TabPage1exp.Text = "TabPage1"
        Me.TabPage1exp.UseVisualStyleBackColor = True
        '
        'TabPage2exp
        '
        Me.TabPage2exp.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2exp.Name = "TabPage2exp"
        Me.TabPage2exp.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2exp.Size = New System.Drawing.Size(167, 45)
        Me.TabPage2exp.TabIndex = 2
        Me.TabPage2exp.Text = "TabPage2"
        Me.TabPage2exp.UseVisualStyleBackColor = True
        '
        'RadioButtonEXP
        '
        Me.RadioButtonEXP.AutoSize = True
        Me.RadioButtonEXP.Checked = True
        Me.RadioButtonEXP.Location = New System.Drawing.Point(390, 25)
        Me.RadioButtonEXP.Name = "RadioButtonEXP"
        Me.RadioButtonEXP.Size = New System.Drawing.Size(84, 17)
        Me.RadioButtonEXP.TabIndex = 7
        Me.RadioButtonEXP.TabStop = True
        Me.RadioButtonEXP.Text = "RadioButton"
        Me.RadioButtonEXP.UseVisualStyleBackColor = True
        '
        'CheckBoxEXP
        '
        Me.CheckBoxEXP.AutoSize = True
        Me.CheckBoxEXP.Checked = True
        Me.CheckBoxEXP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxEXP.Location = New System.Drawing.Point(311, 25)
        Me.CheckBoxEXP.Name = "CheckBoxEXP"
        Me.CheckBoxEXP.Size = New System.Drawing.Size(75, 17)
        Me.CheckBoxEXP.TabIndex = 6
        Me.CheckBoxEXP.Text = "CheckBox"
        Me.CheckBoxEXP.UseVisualStyleBackColor = True
        '
        'ButtonEXP
        '
        Me.ButtonEXP.Location = New System.Drawing.Point(211, 22)
        Me.ButtonEXP.Name = "ButtonEXP"
        Me.ButtonEXP.Size = New System.Drawing.Size(75, 23)
        Me.ButtonEXP.TabIndex = 5
        Me.ButtonEXP.Text = "Button"
        Me.ButtonEXP.UseVisualStyleBackColor = True
        '
        'Butvs
        '
        Me.Butvs.Image = My.Resources.Resources.OK
        Me.Butvs.Location = New System.Drawing.Point(395, 128)
        Me.Butvs.Name = "Butvs"
        Me.Butvs.Size = New System.Drawing.Size(24, 24)
        Me.Butvs.TabIndex = 3
        Me.Butvs.UseVisualStyleBackColor = True
        '
        'Butvssl
        '
        Me.Butvssl.Image = My.Resources.Resources.openfile
        Me.Butvssl.Location = New System.Drawing.Point(365, 128)
        Me.Butvssl.Name = "Butvssl"
        Me.Butvssl.Size = New System.Drawing.Size(24, 24)
        Me.Butvssl.TabIndex = 2
        Me.Butvssl.UseVisualStyleBackColor = True
        '
        'TBvs
        '
        Me.TBvs.Location = New System.Drawing.Point(9, 130)
        Me.TBvs.Name = "TBvs"
        Me.TBvs.Size = New System.Drawing.Size(350, 20)
        Me.TBvs.TabIndex = 1
        '
        'Lbvs
        '
        Me.Lbvs.AutoSize = True
        Me.Lbvs.Location = New System.Drawing.Point(12, 114)
        Me.Lbvs.Name = "Lbvs"
        Me.Lbvs.Size = New System.Drawing.Size(176, 13)
        Me.Lbvs.TabIndex = 0
        Me.Lbvs.Text = "Chọn ứng dụng cần tạo Visual Style"
        '
        'GButilities
        '
        Me.GButilities.AutoSize = True
        Me.GButilities.BackColor = System.Drawing.Color.Transparent
        Me.GButilities.Controls.Add(Me.LVwinutlt)
        Me.GButilities.Location = New System.Drawing.Point(3, 3)
        Me.GButilities.Name = "GButilities"
        Me.GButilities.Size = New System.Drawing.Size(494, 181)
        Me.GButilities.TabIndex = 69
        Me.GButilities.TabStop = False
        Me.GButilities.Text = "Vài tiện ích của WindowsXP"
        '
        'LVwinutlt
        '
        Me.LVwinutlt.BackColor = System.Drawing.Color.White
        Me.LVwinutlt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LVwinutlt.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LVwinutlt.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11})
        Me.LVwinutlt.LargeImageList = Me.IL
        Me.LVwinutlt.Location = New System.Drawing.Point(3, 16)
        Me.LVwinutlt.Name = "LVwinutlt"
        Me.LVwinutlt.Size = New System.Drawing.Size(488, 162)
        Me.LVwinutlt.TabIndex = 0
        Me.LVwinutlt.UseCompatibleStateImageBehavior = False
        '
        'P2
        '
        Me.P2.Location = New System.Drawing.Point(0, 35)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(510, 465)
        Me.P2.TabIndex = 1
        '
        'P3
        '
        Me.P3.Location = New System.Drawing.Point(0, 35)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(510, 465)
        Me.P3.TabIndex = 2
        '
        'PanelUtilities
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.P3)
        Me.DoubleBuffered = True
        Me.Location = New System.Drawing.Point(180, 15)
        Me.Name = "PanelUtilities"
        Me.Size = New System.Drawing.Size(510, 500)
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        Me.GBvs.ResumeLayout(False)
        Me.GBvs.PerformLayout()
        Me.TabControlEXP.ResumeLayout(False)
        Me.GButilities.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents IL As System.Windows.Forms.ImageList
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents Butregsl As System.Windows.Forms.Button
    Friend WithEvents TBregbackup As System.Windows.Forms.TextBox
    Friend WithEvents Butregok As System.Windows.Forms.Button
    Friend WithEvents Lbregbackup As System.Windows.Forms.Label
    Friend WithEvents GBvs As System.Windows.Forms.GroupBox
    Friend WithEvents ProgressBarEXP As System.Windows.Forms.ProgressBar
    Friend WithEvents TabControlEXP As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1exp As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2exp As System.Windows.Forms.TabPage
    Friend WithEvents RadioButtonEXP As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxEXP As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonEXP As System.Windows.Forms.Button
    Friend WithEvents Butvs As System.Windows.Forms.Button
    Friend WithEvents Butvssl As System.Windows.Forms.Button
    Friend WithEvents TBvs As System.Windows.Forms.TextBox
    Friend WithEvents Lbvs As System.Windows.Forms.Label
    Friend WithEvents GButilities As System.Windows.Forms.GroupBox
    Friend WithEvents LVwinutlt As System.Windows.Forms.ListView
    Friend WithEvents P2 As System.Windows.Forms.Panel
    Friend WithEvents P3 As System.Windows.Forms.Panel

End Class
End Namespace
