<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloseGuardSelector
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
        Me.CB = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RBIgnore = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBConfirm = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SuspendLayout()
        '
        'CB
        '
        Me.CB.Checked = false
        Me.CB.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB.Location = New System.Drawing.Point(0, 0)
        Me.CB.Name = "CB"
        Me.CB.Size = New System.Drawing.Size(208, 20)
        Me.CB.TabIndex = 5
        Me.CB.Text = "Prevent window's accidental close"
        Me.CB.Values.ExtraText = ""
        Me.CB.Values.Image = Nothing
        Me.CB.Values.Text = "Prevent window's accidental close"
        '
        'RBIgnore
        '
        Me.RBIgnore.Enabled = false
        Me.RBIgnore.Location = New System.Drawing.Point(22, 23)
        Me.RBIgnore.Name = "RBIgnore"
        Me.RBIgnore.Size = New System.Drawing.Size(190, 20)
        Me.RBIgnore.TabIndex = 6
        Me.RBIgnore.Text = "Ignore ""Close"" button left-click"
        Me.RBIgnore.Values.ExtraText = ""
        Me.RBIgnore.Values.Image = Nothing
        Me.RBIgnore.Values.Text = "Ignore ""Close"" button left-click"
        '
        'RBConfirm
        '
        Me.RBConfirm.Enabled = false
        Me.RBConfirm.Location = New System.Drawing.Point(22, 46)
        Me.RBConfirm.Name = "RBConfirm"
        Me.RBConfirm.Size = New System.Drawing.Size(97, 20)
        Me.RBConfirm.TabIndex = 6
        Me.RBConfirm.Text = "Confirm close"
        Me.RBConfirm.Values.ExtraText = ""
        Me.RBConfirm.Values.Image = Nothing
        Me.RBConfirm.Values.Text = "Confirm close"
        '
        'CloseGuardSelector
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.RBConfirm)
        Me.Controls.Add(Me.RBIgnore)
        Me.Controls.Add(Me.CB)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SelectPreventAccidentalCloseMode"
        Me.Size = New System.Drawing.Size(215, 69)
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Private WithEvents CB As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents RBIgnore As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBConfirm As ComponentFactory.Krypton.Toolkit.KryptonRadioButton

End Class
