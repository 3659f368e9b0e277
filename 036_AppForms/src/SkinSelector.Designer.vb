<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class SkinSelector
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.RBForce = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBAuto = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBOffice = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ButOffice = New ImageButton()
        Me.RBBlue = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ButBlue = New ImageButton()
        Me.SetButtonPanel = New System.Windows.Forms.Panel()
        Me.SetButtonPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'RBForce
        '
        Me.RBForce.Location = New System.Drawing.Point(3, 26)
        Me.RBForce.Name = "RBForce"
        Me.RBForce.Size = New System.Drawing.Size(149, 20)
        Me.RBForce.TabIndex = 3
        Me.RBForce.Text = "Always use seleted skin"
        Me.RBForce.Values.ExtraText = ""
        Me.RBForce.Values.Image = Nothing
        Me.RBForce.Values.Text = "Always use seleted skin"
        '
        'RBAuto
        '
        Me.RBAuto.Location = New System.Drawing.Point(3, 3)
        Me.RBAuto.Name = "RBAuto"
        Me.RBAuto.Size = New System.Drawing.Size(502, 20)
        Me.RBAuto.TabIndex = 2
        Me.RBAuto.Text = "Automatically detect . If visual style is disabled or not supported , use seleted" & _
            " skin below"
        Me.RBAuto.Values.ExtraText = ""
        Me.RBAuto.Values.Image = Nothing
        Me.RBAuto.Values.Text = "Automatically detect . If visual style is disabled or not supported , use seleted" & _
            " skin below"
        '
        'RBOffice
        '
        Me.RBOffice.Location = New System.Drawing.Point(66, 8)
        Me.RBOffice.Name = "RBOffice"
        Me.RBOffice.Size = New System.Drawing.Size(18, 12)
        Me.RBOffice.TabIndex = 7
        Me.RBOffice.Values.ExtraText = ""
        Me.RBOffice.Values.Image = Nothing
        Me.RBOffice.Values.Text = ""
        '
        'ButOffice
        '
        Me.ButOffice.BackColor = System.Drawing.Color.Transparent
        Me.ButOffice.BackgroundImage = Nothing
        Me.ButOffice.Location = New System.Drawing.Point(86, 3)
        Me.ButOffice.Name = "ButOffice"
        Me.ButOffice.Size = New System.Drawing.Size(25, 23)
        Me.ButOffice.PaletteMode = ThemeSource.PaletteMode.SilverRed
        Me.ButOffice.TabIndex = 6
        Me.ButOffice.UseVisualStyleBackColor = False
        '
        'RBBlue
        '
        Me.RBBlue.Location = New System.Drawing.Point(3, 8)
        Me.RBBlue.Name = "RBBlue"
        Me.RBBlue.Size = New System.Drawing.Size(18, 12)
        Me.RBBlue.TabIndex = 5
        Me.RBBlue.Values.ExtraText = ""
        Me.RBBlue.Values.Image = Nothing
        Me.RBBlue.Values.Text = ""
        '
        'ButBlue
        '
        Me.ButBlue.BackColor = System.Drawing.Color.Transparent
        Me.ButBlue.BackgroundImage = Nothing
        Me.ButBlue.Location = New System.Drawing.Point(23, 3)
        Me.ButBlue.Name = "ButBlue"
        Me.ButBlue.Size = New System.Drawing.Size(25, 23)
        Me.ButBlue.PaletteMode = ThemeSource.PaletteMode.VistaBlack
        Me.ButBlue.TabIndex = 0
        Me.ButBlue.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.SetButtonPanel.Controls.Add(Me.RBOffice)
        Me.SetButtonPanel.Controls.Add(Me.RBBlue)
        Me.SetButtonPanel.Controls.Add(Me.ButOffice)
        Me.SetButtonPanel.Controls.Add(Me.ButBlue)
        Me.SetButtonPanel.Location = New System.Drawing.Point(21, 43)
        Me.SetButtonPanel.Name = "Panel1"
        Me.SetButtonPanel.Size = New System.Drawing.Size(114, 29)
        Me.SetButtonPanel.TabIndex = 5
        '
        'SelectButtonSkin
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.SetButtonPanel)
        Me.Controls.Add(Me.RBForce)
        Me.Controls.Add(Me.RBAuto)
        Me.Name = "SelectButtonSkin"
        Me.Size = New System.Drawing.Size(508, 75)
        Me.SetButtonPanel.ResumeLayout(False)
        Me.SetButtonPanel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents RBForce As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBAuto As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBOffice As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents ButOffice As ImageButton
    Private WithEvents RBBlue As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents ButBlue As ImageButton
    Friend WithEvents SetButtonPanel As System.Windows.Forms.Panel

#End Region

End Class
