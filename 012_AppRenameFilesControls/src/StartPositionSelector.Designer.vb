<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartPositionSelector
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
        Me.CBFromEnd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RBBegin = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.NUD = New System.Windows.Forms.NumericUpDown()
        Me.RBEnd = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBCustom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.GPosition = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.HeaderButtonSpec = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.FlowLayerPanel = New c.c.GridLayout()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GPosition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GPosition.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GPosition.Panel.SuspendLayout()
        Me.GPosition.SuspendLayout()
        CType(Me.FlowLayerPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBFromEnd
        '
        Me.FlowLayerPanel.SetFlowBreak(Me.CBFromEnd, True)
        Me.FlowLayerPanel.SetFlowSize(Me.CBFromEnd, 2)
        Me.CBFromEnd.Checked = False
        Me.CBFromEnd.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBFromEnd.Location = New System.Drawing.Point(124, 47)
        Me.CBFromEnd.Name = "CBFromEnd"
        Me.CBFromEnd.Size = New System.Drawing.Size(88, 20)
        Me.CBFromEnd.TabIndex = 11
        Me.CBFromEnd.Text = "Tính từ cuối"
        Me.CBFromEnd.Values.ExtraText = ""
        Me.CBFromEnd.Values.Image = Nothing
        Me.CBFromEnd.Values.Text = "Tính từ cuối"
        '
        'RBBegin
        '
        Me.RBBegin.Location = New System.Drawing.Point(3, 3)
        Me.RBBegin.Name = "RBBegin"
        Me.RBBegin.Size = New System.Drawing.Size(56, 20)
        Me.RBBegin.TabIndex = 0
        Me.RBBegin.Text = "Ở đầu"
        Me.RBBegin.Values.ExtraText = ""
        Me.RBBegin.Values.Image = Nothing
        Me.RBBegin.Values.Text = "Ở đầu"
        '
        'NUD
        '
        Me.FlowLayerPanel.SetFlowBreak(Me.NUD, True)
        Me.FlowLayerPanel.SetFlowSize(Me.NUD, 1)
        Me.NUD.Location = New System.Drawing.Point(68, 47)
        Me.NUD.Maximum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(50, 20)
        Me.NUD.TabIndex = 10
        Me.NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RBEnd
        '
        Me.RBEnd.Location = New System.Drawing.Point(3, 24)
        Me.RBEnd.Name = "RBEnd"
        Me.RBEnd.Size = New System.Drawing.Size(58, 20)
        Me.RBEnd.TabIndex = 1
        Me.RBEnd.Text = "Ở cuối"
        Me.RBEnd.Values.ExtraText = ""
        Me.RBEnd.Values.Image = Nothing
        Me.RBEnd.Values.Text = "Ở cuối"
        '
        'RBCustom
        '
        Me.FlowLayerPanel.SetFlowBreak(Me.RBCustom, True)
        Me.RBCustom.Location = New System.Drawing.Point(3, 47)
        Me.RBCustom.Name = "RBCustom"
        Me.RBCustom.Size = New System.Drawing.Size(59, 20)
        Me.RBCustom.TabIndex = 2
        Me.RBCustom.Text = "Ở vị trí"
        Me.RBCustom.Values.ExtraText = ""
        Me.RBCustom.Values.Image = Nothing
        Me.RBCustom.Values.Text = "Ở vị trí"
        '
        'GPosition
        '
        Me.GPosition.AutoSize = True
        Me.GPosition.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.HeaderButtonSpec})
        Me.GPosition.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GPosition.HeaderVisibleSecondary = False
        Me.GPosition.Location = New System.Drawing.Point(0, 0)
        Me.GPosition.Margin = New System.Windows.Forms.Padding(0)
        Me.GPosition.Name = "GPosition"
        '
        'GPosition.Panel
        '
        Me.GPosition.Panel.Controls.Add(Me.RBBegin)
        Me.GPosition.Panel.Controls.Add(Me.CBFromEnd)
        Me.GPosition.Panel.Controls.Add(Me.NUD)
        Me.GPosition.Panel.Controls.Add(Me.RBEnd)
        Me.GPosition.Panel.Controls.Add(Me.RBCustom)
        Me.GPosition.Size = New System.Drawing.Size(215, 92)
        Me.GPosition.TabIndex = 46
        Me.GPosition.Text = "Vị trí bắt đầu"
        Me.GPosition.ValuesPrimary.Description = ""
        Me.GPosition.ValuesPrimary.Heading = "Vị trí bắt đầu"
        Me.GPosition.ValuesPrimary.Image = Nothing
        Me.GPosition.ValuesSecondary.Description = ""
        Me.GPosition.ValuesSecondary.Heading = "Description"
        Me.GPosition.ValuesSecondary.Image = Nothing
        '
        'HeaderButtonSpec
        '
        Me.HeaderButtonSpec.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.HeaderButtonSpec.ExtraText = ""
        Me.HeaderButtonSpec.Image = Nothing
        Me.HeaderButtonSpec.Text = ""
        Me.HeaderButtonSpec.ToolTipImage = Nothing
        Me.HeaderButtonSpec.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.HeaderButtonSpec.UniqueName = "3F5EE6F8B60347683F5EE6F8B6034768"
        '
        'FlowLayerPanel
        '
        Me.FlowLayerPanel.AllowDragDrop = False
        Me.FlowLayerPanel.FlowBreak = False
        Me.FlowLayerPanel.FlowSize = 1
        Me.FlowLayerPanel.FlowTarget = Nothing
        '
        'StartPositionSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.GPosition)
        Me.Name = "StartPositionSelector"
        Me.Size = New System.Drawing.Size(215, 92)
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GPosition.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GPosition.Panel.ResumeLayout(False)
        Me.GPosition.Panel.PerformLayout()
        CType(Me.GPosition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GPosition.ResumeLayout(False)
        CType(Me.FlowLayerPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CBFromEnd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents RBBegin As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents NUD As System.Windows.Forms.NumericUpDown
    Private WithEvents RBEnd As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBCustom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents GPosition As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents HeaderButtonSpec As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents FlowLayerPanel As c.c.GridLayout

End Class
