Imports ComponentFactory.Krypton.Toolkit

Partial Class ProcessPriorityPanel
    Inherits UserControl

    Private Sub InitializeComponent()
        Me.CbBPriority = New KryptonComboBox
        Me.SuspendLayout()
        '
        'CbBPriority
        '
        Me.CbBPriority.DropDownStyle = ComboBoxStyle.DropDownList
        Me.CbBPriority.DropDownWidth = 121
        Me.CbBPriority.ItemHeight = 15
        Me.CbBPriority.Location = New Point(0, 0)
        Me.CbBPriority.Margin = New Padding(0)
        Me.CbBPriority.Name = "CbBPriority"
        Me.CbBPriority.Size = New Size(121, 23)
        Me.CbBPriority.TabIndex = 0
        '
        'SelectPriority
        '
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.CbBPriority)
        Me.Name = "SelectPriority"
        Me.Size = New Size(121, 23)
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents CbBPriority As KryptonComboBox
End Class
