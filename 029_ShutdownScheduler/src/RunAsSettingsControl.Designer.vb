<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RunAsSettingsControl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RunAsSettingsControl))
        Me.CBLogged = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.LbRunAs = New System.Windows.Forms.Label()
        Me.TBPw = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBAcc = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.LbAcc = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.SuspendLayout()
        '
        'CBLogged
        '
        Me.CBLogged.Checked = True
        Me.CBLogged.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBLogged.Location = New System.Drawing.Point(18, 12)
        Me.CBLogged.Name = "CBLogged"
        Me.CBLogged.Size = New System.Drawing.Size(251, 20)
        Me.CBLogged.TabIndex = 0
        Me.CBLogged.Text = "Chỉ chạy tác vụ này khi bạn đã đăng nhập"
        Me.CBLogged.Values.ExtraText = ""
        Me.CBLogged.Values.Image = Nothing
        Me.CBLogged.Values.Text = "Chỉ chạy tác vụ này khi bạn đã đăng nhập"
        '
        'LbRunAs
        '
        Me.LbRunAs.Location = New System.Drawing.Point(3, 56)
        Me.LbRunAs.Name = "LbRunAs"
        Me.LbRunAs.Size = New System.Drawing.Size(380, 100)
        Me.LbRunAs.TabIndex = 1
        Me.LbRunAs.Text = resources.GetString("LbRunAs.Text")
        '
        'TBPw
        '
        Me.TBPw.Location = New System.Drawing.Point(108, 220)
        Me.TBPw.Name = "TBPw"
        Me.TBPw.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.TBPw.Size = New System.Drawing.Size(150, 20)
        Me.TBPw.TabIndex = 4
        Me.TBPw.UseSystemPasswordChar = True
        '
        'TBAcc
        '
        Me.TBAcc.Location = New System.Drawing.Point(108, 188)
        Me.TBAcc.Name = "TBAcc"
        Me.TBAcc.Size = New System.Drawing.Size(150, 20)
        Me.TBAcc.TabIndex = 3
        '
        'LbAcc
        '
        Me.LbAcc.Location = New System.Drawing.Point(18, 188)
        Me.LbAcc.Name = "LbAcc"
        Me.LbAcc.Size = New System.Drawing.Size(84, 52)
        Me.LbAcc.TabIndex = 2
        Me.LbAcc.Text = "Tên tài khoản" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mật khẩu"
        Me.LbAcc.Values.ExtraText = ""
        Me.LbAcc.Values.Image = Nothing
        Me.LbAcc.Values.Text = "Tên tài khoản" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Mật khẩu"
        '
        'TaskUserControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.CBLogged)
        Me.Controls.Add(Me.LbRunAs)
        Me.Controls.Add(Me.TBPw)
        Me.Controls.Add(Me.TBAcc)
        Me.Controls.Add(Me.LbAcc)
        Me.Name = "TaskUserControl"
        Me.Size = New System.Drawing.Size(400, 375)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CBLogged As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LbRunAs As System.Windows.Forms.Label
    Private WithEvents TBPw As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBAcc As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LbAcc As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
