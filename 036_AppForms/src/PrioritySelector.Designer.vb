Partial Class PrioritySelector
    Inherits System.Windows.Forms.UserControl

    Private Sub InitializeComponent()
        Me.CbBPriority = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.SuspendLayout()
        '
        'CbBPriority
        '
        Me.CbBPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBPriority.DropDownWidth = 121
        Me.CbBPriority.ItemHeight = 15
        Me.CbBPriority.Location = New System.Drawing.Point(0, 0)
        Me.CbBPriority.Margin = New System.Windows.Forms.Padding(0)
        Me.CbBPriority.Name = "CbBPriority"
        Me.CbBPriority.Size = New System.Drawing.Size(121, 23)
        Me.CbBPriority.TabIndex = 0
        '
        'PrioritySelector
        '
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.CbBPriority)
        Me.Name = "SelectPriority"
        Me.Size = New System.Drawing.Size(121, 23)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents CbBPriority As ComponentFactory.Krypton.Toolkit.KryptonComboBox

End Class
