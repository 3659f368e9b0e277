<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlignOptionPanel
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
        Me.CbButton = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.HotKeyBox = New HotkeyEditor()
        Me.CbHotKey = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CbMenu = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.DefaultAlignLabel = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.DefaultAlignComboBox = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.SuspendLayout()
        '
        'CbButton
        '
        Me.CbButton.Location = New System.Drawing.Point(3, 3)
        Me.CbButton.Name = "CBButton"
        Me.CbButton.Size = New System.Drawing.Size(127, 20)
        Me.CbButton.TabIndex = 4
        Me.CbButton.Text = "Enable Title button"
        Me.CbButton.Values.ExtraText = ""
        Me.CbButton.Values.Image = Nothing
        Me.CbButton.Values.Text = "Enable Title button"
        '
        'HotKeyBox
        '
        Me.HotKeyBox.AutoSize = True
        Me.HotKeyBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.HotKeyBox.BackColor = System.Drawing.Color.Transparent
        Me.HotKeyBox.Location = New System.Drawing.Point(108, 49)
        Me.HotKeyBox.Margin = New System.Windows.Forms.Padding(0)
        Me.HotKeyBox.Name = "SHK"
        Me.HotKeyBox.Size = New System.Drawing.Size(245, 20)
        Me.HotKeyBox.TabIndex = 7
        '
        'CbHotKey
        '
        Me.CbHotKey.Location = New System.Drawing.Point(3, 49)
        Me.CbHotKey.Name = "CBHotKey"
        Me.CbHotKey.Size = New System.Drawing.Size(102, 20)
        Me.CbHotKey.TabIndex = 6
        Me.CbHotKey.Text = "Enable Hotkey"
        Me.CbHotKey.Values.ExtraText = ""
        Me.CbHotKey.Values.Image = Nothing
        Me.CbHotKey.Values.Text = "Enable Hotkey"
        '
        'CbMenu
        '
        Me.CbMenu.Location = New System.Drawing.Point(3, 26)
        Me.CbMenu.Name = "CBMenu"
        Me.CbMenu.Size = New System.Drawing.Size(143, 20)
        Me.CbMenu.TabIndex = 5
        Me.CbMenu.Text = "Enable Window menu"
        Me.CbMenu.Values.ExtraText = ""
        Me.CbMenu.Values.Image = Nothing
        Me.CbMenu.Values.Text = "Enable Window menu"
        '
        'DefaultAlignLabel
        '
        Me.DefaultAlignLabel.Location = New System.Drawing.Point(3, 84)
        Me.DefaultAlignLabel.Name = "LbDefaultAlign"
        Me.DefaultAlignLabel.Size = New System.Drawing.Size(443, 20)
        Me.DefaultAlignLabel.TabIndex = 12
        Me.DefaultAlignLabel.Text = "Default alignment ( used by button , hotkey ; replaced when click a menu item )"
        Me.DefaultAlignLabel.Values.ExtraText = ""
        Me.DefaultAlignLabel.Values.Image = Nothing
        Me.DefaultAlignLabel.Values.Text = "Default alignment ( used by button , hotkey ; replaced when click a menu item )"
        '
        'DefaultAlignComboBox
        '
        Me.DefaultAlignComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DefaultAlignComboBox.DropDownWidth = 200
        Me.DefaultAlignComboBox.FormattingEnabled = False
        Me.DefaultAlignComboBox.Location = New System.Drawing.Point(3, 110)
        Me.DefaultAlignComboBox.Name = "CbBDefaultAlign"
        Me.DefaultAlignComboBox.Size = New System.Drawing.Size(200, 21)
        Me.DefaultAlignComboBox.TabIndex = 13
        '
        'AlignOptionPanel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.DefaultAlignComboBox)
        Me.Controls.Add(Me.DefaultAlignLabel)
        Me.Controls.Add(Me.CbButton)
        Me.Controls.Add(Me.HotKeyBox)
        Me.Controls.Add(Me.CbHotKey)
        Me.Controls.Add(Me.CbMenu)
        Me.Name = "AlignOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CbButton As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents HotKeyBox As HotkeyEditor
    Friend WithEvents CbHotKey As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CbMenu As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents DefaultAlignLabel As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents DefaultAlignComboBox As ComponentFactory.Krypton.Toolkit.KryptonComboBox

End Class
