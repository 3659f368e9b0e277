Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class ClosingOptionPanel
Inherits UserControl

#Region "UI"
    '''<summary>
    '''Required designer variable.
    '''</summary>
    Private components As System.ComponentModel.IContainer

    Private WithEvents CPClosing As KryptonHeaderGroup
    Friend WithEvents CloseViaRightClickCheckBox As KryptonCheckBox
    Friend WithEvents AutoCloseGroup As KryptonHeaderGroup
    Friend WithEvents StartupCheckBox As KryptonCheckBox
    Friend WithEvents ClosingMethodPanel As CloseModeSelector
    Friend WithEvents StartupDelayBox As DelaySelector
    Friend WithEvents InactivateDelayBox As DelaySelector
    Friend WithEvents InactivateCheckBox As KryptonCheckBox
#End Region

    ''' <summary>
    ''' Clean up any resources used.
    ''' </summary>
    ''' <param name="disposing">true if managed resources should be disposed; otherwise, false.</param>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (components IsNot Nothing) Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CPClosing = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ClosingMethodPanel = New CloseModeSelector
        Me.CloseViaRightClickCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.AutoCloseGroup = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.InactivateDelayBox = New DelaySelector
        Me.InactivateCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.StartupDelayBox = New DelaySelector
        Me.StartupCheckBox = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        CType(Me.CPClosing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CPClosing.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CPClosing.Panel.SuspendLayout()
        Me.CPClosing.SuspendLayout()
        CType(Me.AutoCloseGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AutoCloseGroup.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AutoCloseGroup.Panel.SuspendLayout()
        Me.AutoCloseGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'CPClosing
        '
        Me.CPClosing.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CPClosing.CollapseTarget = ComponentFactory.Krypton.Toolkit.HeaderGroupCollapsedTarget.CollapsedToPrimary
        Me.CPClosing.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.CPClosing.HeaderVisibleSecondary = False
        Me.CPClosing.Location = New System.Drawing.Point(3, 3)
        Me.CPClosing.Name = "CPClosing"
        '
        'CPClosing.Panel
        '
        Me.CPClosing.Panel.Controls.Add(Me.CloseViaRightClickCheckBox)
        Me.CPClosing.Panel.Controls.Add(Me.ClosingMethodPanel)
        Me.CPClosing.Size = New System.Drawing.Size(494, 120)
        Me.CPClosing.TabIndex = 5
        Me.CPClosing.Text = "General"
        Me.CPClosing.ValuesPrimary.Description = ""
        Me.CPClosing.ValuesPrimary.Heading = "General"
        Me.CPClosing.ValuesPrimary.Image = Nothing
        Me.CPClosing.ValuesSecondary.Description = ""
        Me.CPClosing.ValuesSecondary.Heading = ""
        Me.CPClosing.ValuesSecondary.Image = Nothing
        '
        'ClosingMethodPanel
        '
        Me.ClosingMethodPanel.AutoSize = True
        Me.ClosingMethodPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClosingMethodPanel.BackColor = System.Drawing.Color.Transparent
        Me.ClosingMethodPanel.Location = New System.Drawing.Point(3, 26)
        Me.ClosingMethodPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.ClosingMethodPanel.Name = "SPACM"
        Me.ClosingMethodPanel.Size = New System.Drawing.Size(215, 69)
        Me.ClosingMethodPanel.TabIndex = 6
        Me.ClosingMethodPanel.SetCloseMode(0)
        '
        'CloseViaRightClickCheckBox
        '
        Me.CloseViaRightClickCheckBox.Location = New System.Drawing.Point(3, 3)
        Me.CloseViaRightClickCheckBox.Name = "CBCloseViaRightClick"
        Me.CloseViaRightClickCheckBox.Size = New System.Drawing.Size(248, 20)
        Me.CloseViaRightClickCheckBox.TabIndex = 5
        Me.CloseViaRightClickCheckBox.Text = "Close window via Close button right-click"
        Me.CloseViaRightClickCheckBox.Values.ExtraText = ""
        Me.CloseViaRightClickCheckBox.Values.Image = Nothing
        Me.CloseViaRightClickCheckBox.Values.Text = "Close window via Close button right-click"
        '
        'AutoCloseGroup
        '
        Me.AutoCloseGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AutoCloseGroup.CollapseTarget = ComponentFactory.Krypton.Toolkit.HeaderGroupCollapsedTarget.CollapsedToPrimary
        Me.AutoCloseGroup.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.AutoCloseGroup.HeaderVisibleSecondary = False
        Me.AutoCloseGroup.Location = New System.Drawing.Point(3, 129)
        Me.AutoCloseGroup.Name = "CPClosingAuto"
        '
        'AutoCloseGroup.Panel
        '
        Me.AutoCloseGroup.Panel.Controls.Add(Me.InactivateDelayBox)
        Me.AutoCloseGroup.Panel.Controls.Add(Me.InactivateCheckBox)
        Me.AutoCloseGroup.Panel.Controls.Add(Me.StartupDelayBox)
        Me.AutoCloseGroup.Panel.Controls.Add(Me.StartupCheckBox)
        Me.AutoCloseGroup.Size = New System.Drawing.Size(494, 130)
        Me.AutoCloseGroup.TabIndex = 24
        Me.AutoCloseGroup.Text = "Close window automatically"
        Me.AutoCloseGroup.ValuesPrimary.Description = ""
        Me.AutoCloseGroup.ValuesPrimary.Heading = "Close window automatically"
        Me.AutoCloseGroup.ValuesPrimary.Image = Nothing
        Me.AutoCloseGroup.ValuesSecondary.Description = ""
        Me.AutoCloseGroup.ValuesSecondary.Heading = ""
        Me.AutoCloseGroup.ValuesSecondary.Image = Nothing
        '
        'InactivateDelayBox
        '
        Me.InactivateDelayBox.AutoSize = True
        Me.InactivateDelayBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.InactivateDelayBox.BackColor = System.Drawing.Color.Transparent
        Me.InactivateDelayBox.Location = New System.Drawing.Point(22, 76)
        Me.InactivateDelayBox.Margin = New System.Windows.Forms.Padding(0)
        Me.InactivateDelayBox.Name = "SDInactivate"
        Me.InactivateDelayBox.Size = New System.Drawing.Size(128, 20)
        Me.InactivateDelayBox.TabIndex = 5
        Me.InactivateDelayBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'InactivateCheckBox
        '
        Me.InactivateCheckBox.Location = New System.Drawing.Point(6, 56)
        Me.InactivateCheckBox.Name = "CBInactivate"
        Me.InactivateCheckBox.Size = New System.Drawing.Size(118, 20)
        Me.InactivateCheckBox.TabIndex = 4
        Me.InactivateCheckBox.Text = "When inactivated"
        Me.InactivateCheckBox.Values.ExtraText = ""
        Me.InactivateCheckBox.Values.Image = Nothing
        Me.InactivateCheckBox.Values.Text = "When inactivated"
        '
        'StartupDelayBox
        '
        Me.StartupDelayBox.AutoSize = True
        Me.StartupDelayBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.StartupDelayBox.BackColor = System.Drawing.Color.Transparent
        Me.StartupDelayBox.Location = New System.Drawing.Point(22, 23)
        Me.StartupDelayBox.Margin = New System.Windows.Forms.Padding(0)
        Me.StartupDelayBox.Name = "SDStartup"
        Me.StartupDelayBox.Size = New System.Drawing.Size(128, 20)
        Me.StartupDelayBox.TabIndex = 3
        Me.StartupDelayBox.SetValue(New Decimal(New Integer() {0, 0, 0, 0}))
        '
        'StartupCheckBox
        '
        Me.StartupCheckBox.Location = New System.Drawing.Point(6, 3)
        Me.StartupCheckBox.Name = "CBStartup"
        Me.StartupCheckBox.Size = New System.Drawing.Size(78, 20)
        Me.StartupCheckBox.TabIndex = 2
        Me.StartupCheckBox.Text = "At startup"
        Me.StartupCheckBox.Values.ExtraText = ""
        Me.StartupCheckBox.Values.Image = Nothing
        Me.StartupCheckBox.Values.Text = "At startup"
        '
        'ClosingOptionPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.AutoCloseGroup)
        Me.Controls.Add(Me.CPClosing)
        Me.Name = "ClosingOptionPanel"
        Me.Size = New System.Drawing.Size(500, 400)
        CType(Me.CPClosing.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CPClosing.Panel.ResumeLayout(False)
        Me.CPClosing.Panel.PerformLayout()
        CType(Me.CPClosing, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CPClosing.ResumeLayout(False)
        CType(Me.AutoCloseGroup.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AutoCloseGroup.Panel.ResumeLayout(False)
        Me.AutoCloseGroup.Panel.PerformLayout()
        CType(Me.AutoCloseGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AutoCloseGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
