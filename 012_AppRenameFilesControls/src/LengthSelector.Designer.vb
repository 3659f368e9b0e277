<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LengthSelector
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
        Me.NUD = New System.Windows.Forms.NumericUpDown()
        Me.LLength = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.FlowLayerPanel = New c.c.GridLayout()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FlowLayerPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NUD
        '
        Me.FlowLayerPanel.SetFlowBreak(Me.NUD, True)
        Me.FlowLayerPanel.SetFlowSize(Me.NUD, 1)
        Me.NUD.Location = New System.Drawing.Point(61, 0)
        Me.NUD.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(50, 20)
        Me.NUD.TabIndex = 12
        Me.NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LLength
        '
        Me.FlowLayerPanel.SetFlowBreak(Me.LLength, True)
        Me.FlowLayerPanel.SetFlowSize(Me.LLength, 1)
        Me.LLength.Location = New System.Drawing.Point(0, 0)
        Me.LLength.Name = "LLength"
        Me.LLength.Size = New System.Drawing.Size(55, 20)
        Me.LLength.TabIndex = 11
        Me.LLength.Text = "Số ký tự"
        Me.LLength.Values.ExtraText = ""
        Me.LLength.Values.Image = Nothing
        Me.LLength.Values.Text = "Số ký tự"
        '
        'FlowLayerPanel
        '
        Me.FlowLayerPanel.AllowDragDrop = False
        Me.FlowLayerPanel.FlowBreak = False
        Me.FlowLayerPanel.FlowSize = 1
        Me.FlowLayerPanel.FlowTarget = Nothing
        '
        'LengthSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.LLength)
        Me.Controls.Add(Me.NUD)
        Me.Name = "LengthSelector"
        Me.Size = New System.Drawing.Size(114, 23)
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FlowLayerPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents NUD As System.Windows.Forms.NumericUpDown
    Private WithEvents LLength As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents FlowLayerPanel As c.c.GridLayout
End Class
