<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SizeSelector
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
        Me.CBWidth = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CBHeight = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.NUDWidth = New System.Windows.Forms.NumericUpDown()
        Me.NUDHeight = New System.Windows.Forms.NumericUpDown()
        Me.CbBWidth = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        Me.CbBHeight = New ComponentFactory.Krypton.Toolkit.KryptonComboBox()
        CType(Me.NUDWidth,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.NUDHeight,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'CBWidth
        '
        Me.CBWidth.Checked = false
        Me.CBWidth.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBWidth.Location = New System.Drawing.Point(0, 1)
        Me.CBWidth.Margin = New System.Windows.Forms.Padding(0)
        Me.CBWidth.Name = "CBWidth"
        Me.CBWidth.Size = New System.Drawing.Size(56, 20)
        Me.CBWidth.TabIndex = 0
        Me.CBWidth.Text = "Width"
        Me.CBWidth.Values.ExtraText = ""
        Me.CBWidth.Values.Image = Nothing
        Me.CBWidth.Values.Text = "Width"
        '
        'CBHeight
        '
        Me.CBHeight.Checked = false
        Me.CBHeight.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBHeight.Location = New System.Drawing.Point(0, 26)
        Me.CBHeight.Margin = New System.Windows.Forms.Padding(0)
        Me.CBHeight.Name = "CBHeight"
        Me.CBHeight.Size = New System.Drawing.Size(60, 20)
        Me.CBHeight.TabIndex = 0
        Me.CBHeight.Text = "Height"
        Me.CBHeight.Values.ExtraText = ""
        Me.CBHeight.Values.Image = Nothing
        Me.CBHeight.Values.Text = "Height"
        '
        'NUDWidth
        '
        Me.NUDWidth.Enabled = false
        Me.NUDWidth.Location = New System.Drawing.Point(66, 1)
        Me.NUDWidth.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDWidth.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDWidth.Name = "NUDWidth"
        Me.NUDWidth.Size = New System.Drawing.Size(70, 20)
        Me.NUDWidth.TabIndex = 1
        '
        'NUDHeight
        '
        Me.NUDHeight.Enabled = false
        Me.NUDHeight.Location = New System.Drawing.Point(66, 26)
        Me.NUDHeight.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDHeight.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDHeight.Name = "NUDHeight"
        Me.NUDHeight.Size = New System.Drawing.Size(70, 20)
        Me.NUDHeight.TabIndex = 1
        '
        'CbBWidth
        '
        Me.CbBWidth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBWidth.DropDownWidth = 121
        Me.CbBWidth.Enabled = false
        Me.CbBWidth.FormattingEnabled = false
        Me.CbBWidth.ItemHeight = 15
        Me.CbBWidth.Items.AddRange(New Object() {"pixel", "% of current monitor"})
        Me.CbBWidth.Location = New System.Drawing.Point(136, 0)
        Me.CbBWidth.Margin = New System.Windows.Forms.Padding(0)
        Me.CbBWidth.Name = "CbBWidth"
        Me.CbBWidth.Size = New System.Drawing.Size(121, 23)
        Me.CbBWidth.TabIndex = 2
        '
        'CbBHeight
        '
        Me.CbBHeight.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBHeight.DropDownWidth = 121
        Me.CbBHeight.Enabled = false
        Me.CbBHeight.FormattingEnabled = false
        Me.CbBHeight.ItemHeight = 15
        Me.CbBHeight.Items.AddRange(New Object() {"pixel", "% of current monitor"})
        Me.CbBHeight.Location = New System.Drawing.Point(136, 25)
        Me.CbBHeight.Margin = New System.Windows.Forms.Padding(0)
        Me.CbBHeight.Name = "CbBHeight"
        Me.CbBHeight.Size = New System.Drawing.Size(121, 23)
        Me.CbBHeight.TabIndex = 3
        '
        'SizeSelector
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = true
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.CbBHeight)
        Me.Controls.Add(Me.CbBWidth)
        Me.Controls.Add(Me.NUDHeight)
        Me.Controls.Add(Me.NUDWidth)
        Me.Controls.Add(Me.CBHeight)
        Me.Controls.Add(Me.CBWidth)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SelectSize"
        Me.Size = New System.Drawing.Size(257, 48)
        CType(Me.NUDWidth,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.NUDHeight,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Private WithEvents CBWidth As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBHeight As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents NUDWidth As System.Windows.Forms.NumericUpDown
    Private WithEvents NUDHeight As System.Windows.Forms.NumericUpDown
    Private WithEvents CbBWidth As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CbBHeight As ComponentFactory.Krypton.Toolkit.KryptonComboBox

End Class
