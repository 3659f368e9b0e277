Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaptureSizePanel
    Inherits UserControl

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
        Me.CBWidth = New KryptonCheckBox
        Me.CBHeight = New KryptonCheckBox
        Me.NUDWidth = New NumericUpDown
        Me.NUDHeight = New NumericUpDown
        Me.CbBWidth = New KryptonComboBox
        Me.CbBHeight = New KryptonComboBox
        CType(Me.NUDWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBWidth
        '
        Me.CBWidth.Location = New Point(0, 1)
        Me.CBWidth.Margin = New Padding(0)
        Me.CBWidth.Name = "CBWidth"
        Me.CBWidth.Size = New Size(56, 20)
        Me.CBWidth.TabIndex = 0
        Me.CBWidth.Text = "Width"
        Me.CBWidth.Values.ExtraText = ""
        Me.CBWidth.Values.Image = Nothing
        Me.CBWidth.Values.Text = "Width"
        '
        'CBHeight
        '
        Me.CBHeight.Location = New Point(0, 26)
        Me.CBHeight.Margin = New Padding(0)
        Me.CBHeight.Name = "CBHeight"
        Me.CBHeight.Size = New Size(60, 20)
        Me.CBHeight.TabIndex = 0
        Me.CBHeight.Text = "Height"
        Me.CBHeight.Values.ExtraText = ""
        Me.CBHeight.Values.Image = Nothing
        Me.CBHeight.Values.Text = "Height"
        '
        'NUDWidth
        '
        Me.NUDWidth.Enabled = False
        Me.NUDWidth.Location = New Point(66, 1)
        Me.NUDWidth.Margin = New Padding(3, 0, 3, 0)
        Me.NUDWidth.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDWidth.Name = "NUDWidth"
        Me.NUDWidth.Size = New Size(70, 20)
        Me.NUDWidth.TabIndex = 1
        '
        'NUDHeight
        '
        Me.NUDHeight.Enabled = False
        Me.NUDHeight.Location = New Point(66, 26)
        Me.NUDHeight.Margin = New Padding(3, 0, 3, 0)
        Me.NUDHeight.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUDHeight.Name = "NUDHeight"
        Me.NUDHeight.Size = New Size(70, 20)
        Me.NUDHeight.TabIndex = 1
        '
        'CbBWidth
        '
        Me.CbBWidth.DropDownStyle = ComboBoxStyle.DropDownList
        Me.CbBWidth.DropDownWidth = 121
        Me.CbBWidth.Enabled = False
        Me.CbBWidth.FormattingEnabled = False
        Me.CbBWidth.Items.AddRange(New Object() {"pixel", "% of current monitor"})
        Me.CbBWidth.Location = New Point(139, 1)
        Me.CbBWidth.Margin = New Padding(0)
        Me.CbBWidth.Name = "CbBWidth"
        Me.CbBWidth.Size = New Size(121, 21)
        Me.CbBWidth.TabIndex = 2
        '
        'CbBHeight
        '
        Me.CbBHeight.DropDownStyle = ComboBoxStyle.DropDownList
        Me.CbBHeight.DropDownWidth = 121
        Me.CbBHeight.Enabled = False
        Me.CbBHeight.FormattingEnabled = False
        Me.CbBHeight.Items.AddRange(New Object() {"pixel", "% of current monitor"})
        Me.CbBHeight.Location = New Point(139, 25)
        Me.CbBHeight.Margin = New Padding(0)
        Me.CbBHeight.Name = "CbBHeight"
        Me.CbBHeight.Size = New Size(121, 21)
        Me.CbBHeight.TabIndex = 3
        '
        'SelectSize
        '
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.CbBHeight)
        Me.Controls.Add(Me.NUDHeight)
        Me.Controls.Add(Me.CbBWidth)
        Me.Controls.Add(Me.NUDWidth)
        Me.Controls.Add(Me.CBHeight)
        Me.Controls.Add(Me.CBWidth)
        Me.Margin = New Padding(0)
        Me.Name = "SelectSize"
        Me.Size = New Size(260, 46)
        CType(Me.NUDWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDHeight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents CBWidth As KryptonCheckBox
    Private WithEvents CBHeight As KryptonCheckBox
    Private WithEvents NUDWidth As NumericUpDown
    Private WithEvents NUDHeight As NumericUpDown
    Private WithEvents CbBWidth As KryptonComboBox
    Private WithEvents CbBHeight As KryptonComboBox
End Class
