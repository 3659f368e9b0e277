Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PrintScreenModePanel
    Inherits UserControl

#Region "Designer"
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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RBDrawScreen = New KryptonRadioButton
        Me.RBDrawShell = New KryptonRadioButton
        Me.RBDrawNothing = New KryptonRadioButton
        Me.SuspendLayout()
        '
        'RBDrawScreen
        '
        Me.RBDrawScreen.Location = New Point(0, 46)
        Me.RBDrawScreen.Name = "RBDrawScreen"
        Me.RBDrawScreen.Size = New Size(166, 20)
        Me.RBDrawScreen.TabIndex = 33
        Me.RBDrawScreen.Text = "Draw entire screen ( slow )"
        Me.RBDrawScreen.Values.ExtraText = ""
        Me.RBDrawScreen.Values.Image = Nothing
        Me.RBDrawScreen.Values.Text = "Draw entire screen ( slow )"
        '
        'RBDrawShell
        '
        Me.RBDrawShell.Location = New Point(0, 23)
        Me.RBDrawShell.Name = "RBDrawShell"
        Me.RBDrawShell.Size = New Size(277, 20)
        Me.RBDrawShell.TabIndex = 32
        Me.RBDrawShell.Text = "Draw Shell window ( include wallpaper , icons )"
        Me.RBDrawShell.Values.ExtraText = ""
        Me.RBDrawShell.Values.Image = Nothing
        Me.RBDrawShell.Values.Text = "Draw Shell window ( include wallpaper , icons )"
        '
        'RBDrawNothing
        '
        Me.RBDrawNothing.Location = New Point(0, 0)
        Me.RBDrawNothing.Name = "RBDrawNothing"
        Me.RBDrawNothing.Size = New Size(134, 20)
        Me.RBDrawNothing.TabIndex = 31
        Me.RBDrawNothing.Text = "Don't draw anything"
        Me.RBDrawNothing.Values.ExtraText = ""
        Me.RBDrawNothing.Values.Image = Nothing
        Me.RBDrawNothing.Values.Text = "Don't draw anything"
        '
        'SelectPrintScreenMode
        '
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.RBDrawScreen)
        Me.Controls.Add(Me.RBDrawShell)
        Me.Controls.Add(Me.RBDrawNothing)
        Me.Margin = New Padding(0)
        Me.Name = "SelectPrintScreenMode"
        Me.Size = New Size(280, 69)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RBDrawScreen As KryptonRadioButton
    Friend WithEvents RBDrawShell As KryptonRadioButton
    Friend WithEvents RBDrawNothing As KryptonRadioButton
#End Region

End Class
