<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintScreenSelector
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.DrawScreenRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.DrawShellRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.DrawNothingRadio = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SuspendLayout()
        '
        'DrawScreenRadio
        '
        Me.DrawScreenRadio.Location = New System.Drawing.Point(0, 46)
        Me.DrawScreenRadio.Name = "RBDrawScreen"
        Me.DrawScreenRadio.Size = New System.Drawing.Size(166, 20)
        Me.DrawScreenRadio.TabIndex = 33
        Me.DrawScreenRadio.Text = "Draw entire screen ( slow )"
        Me.DrawScreenRadio.Values.ExtraText = ""
        Me.DrawScreenRadio.Values.Image = Nothing
        Me.DrawScreenRadio.Values.Text = "Draw entire screen ( slow )"
        '
        'DrawShellRadio
        '
        Me.DrawShellRadio.Location = New System.Drawing.Point(0, 23)
        Me.DrawShellRadio.Name = "RBDrawShell"
        Me.DrawShellRadio.Size = New System.Drawing.Size(277, 20)
        Me.DrawShellRadio.TabIndex = 32
        Me.DrawShellRadio.Text = "Draw Shell window ( include wallpaper , icons )"
        Me.DrawShellRadio.Values.ExtraText = ""
        Me.DrawShellRadio.Values.Image = Nothing
        Me.DrawShellRadio.Values.Text = "Draw Shell window ( include wallpaper , icons )"
        '
        'DrawNothingRadio
        '
        Me.DrawNothingRadio.Location = New System.Drawing.Point(0, 0)
        Me.DrawNothingRadio.Name = "RBDrawNothing"
        Me.DrawNothingRadio.Size = New System.Drawing.Size(134, 20)
        Me.DrawNothingRadio.TabIndex = 31
        Me.DrawNothingRadio.Text = "Don't draw anything"
        Me.DrawNothingRadio.Values.ExtraText = ""
        Me.DrawNothingRadio.Values.Image = Nothing
        Me.DrawNothingRadio.Values.Text = "Don't draw anything"
        '
        'PrintScreenSelector
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.DrawScreenRadio)
        Me.Controls.Add(Me.DrawShellRadio)
        Me.Controls.Add(Me.DrawNothingRadio)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SelectPrintScreenMode"
        Me.Size = New System.Drawing.Size(280, 69)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DrawScreenRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents DrawShellRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Friend WithEvents DrawNothingRadio As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

End Class
