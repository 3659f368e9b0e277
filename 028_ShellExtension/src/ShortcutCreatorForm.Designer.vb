
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class ShortcutCreatorForm
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.NameTextBox = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.BOK = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.Label4 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TPPath = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.ManagerComponent = New MineLor.CommonTextProvider()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.NameTextBox.Location = New System.Drawing.Point(61, 48)
        Me.NameTextBox.Name = "TB"
        Me.NameTextBox.Size = New System.Drawing.Size(200, 20)
        Me.NameTextBox.TabIndex = 2
        '
        'BOK
        '
        Me.ManagerComponent.SetCommonText(Me.BOK, MineLor.CommonText.OK)
        Me.BOK.Location = New System.Drawing.Point(267, 46)
        Me.BOK.Name = "BOK"
        Me.BOK.Size = New System.Drawing.Size(100, 25)
        Me.BOK.TabIndex = 3
        Me.BOK.Text = "Đồng ý"
        Me.BOK.Values.ExtraText = ""
        Me.BOK.Values.Image = Nothing
        Me.BOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BOK.Values.Text = "Đồng ý"
        '
        'Label4
        '
        Me.ManagerComponent.SetCommonText(Me.Label4, MineLor.CommonText.Name)
        Me.Label4.Location = New System.Drawing.Point(12, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 22)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Tên"
        Me.Label4.Values.ExtraText = ""
        Me.Label4.Values.Image = Nothing
        Me.Label4.Values.Text = "Tên"
        '
        'TPPath
        '
        Me.TPPath.AutoSize = False
        Me.TPPath.Location = New System.Drawing.Point(0, 0)
        Me.TPPath.Name = "TPPath"
        Me.TPPath.Size = New System.Drawing.Size(444, 40)
        Me.TPPath.TabIndex = 15
        Me.TPPath.Values.Description = ""
        Me.TPPath.Values.Heading = ""
        Me.TPPath.Values.Image = Nothing
        '
        'ShortcutCreatorForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(444, 79)
        Me.Controls.Add(Me.TPPath)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.NameTextBox)
        Me.Controls.Add(Me.BOK)
        Me.FormSettings.Enabled = True
        Me.MaximizeBox = False
        Me.Name = "ShortcutCreatorForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents BOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TPPath As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents Label4 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Protected WithEvents NameTextBox As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Protected WithEvents ManagerComponent As MineLor.CommonTextProvider

End Class
