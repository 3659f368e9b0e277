Partial Class PointSizeSelector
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
        Me.NUD = New System.Windows.Forms.NumericUpDown
        Me.CbB = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NUD
        '
        Me.NUD.Location = New System.Drawing.Point(0, 1)
        Me.NUD.Margin = New System.Windows.Forms.Padding(0)
        Me.NUD.Maximum = New Decimal(New Integer() {32768, 0, 0, 0})
        Me.NUD.Minimum = New Decimal(New Integer() {32768, 0, 0, -2147483648})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(75, 20)
        Me.NUD.TabIndex = 4
        '
        'CbB
        '
        Me.CbB.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbB.DropDownWidth = 150
        Me.CbB.ItemHeight = 15
        Me.CbB.Items.AddRange(New Object() {"Pixel", "% of desktop", "% of current monitor"})
        Me.CbB.Location = New System.Drawing.Point(81, 0)
        Me.CbB.Margin = New System.Windows.Forms.Padding(0)
        Me.CbB.Name = "CbB"
        Me.CbB.Size = New System.Drawing.Size(150, 23)
        Me.CbB.TabIndex = 7
        '
        'SelectPointSize
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.CbB)
        Me.Controls.Add(Me.NUD)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SelectPointSize"
        Me.Size = New System.Drawing.Size(234, 24)
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents NUD As System.Windows.Forms.NumericUpDown
    Private WithEvents CbB As ComponentFactory.Krypton.Toolkit.KryptonComboBox
End Class
