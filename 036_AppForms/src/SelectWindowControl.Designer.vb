<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectWindowControl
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
        Me.CBEnable = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TBName = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBClass = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.TBClass = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.TBCaption = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBCaption = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RBCaptionExact = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBCaptionSubstring = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.TBProgram = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.CBProgram = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RBProgramRelative = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBProgramExact = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.ButSelectProgram = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.WF = New WindowPickerControl()
        Me.P2 = New System.Windows.Forms.Panel()
        Me.P1 = New System.Windows.Forms.Panel()
        Me.DragImage = New ActionComponent()
        Me.L1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.P2.SuspendLayout()
        Me.P1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CBEnable
        '
        Me.CBEnable.Location = New System.Drawing.Point(5, 6)
        Me.CBEnable.Name = "CBEnable"
        Me.CBEnable.Size = New System.Drawing.Size(19, 13)
        Me.CBEnable.TabIndex = 4
        Me.CBEnable.Values.ExtraText = ""
        Me.CBEnable.Values.Image = Nothing
        Me.CBEnable.Values.Text = ""
        '
        'TBName
        '
        Me.TBName.Location = New System.Drawing.Point(26, 3)
        Me.TBName.Name = "TBName"
        Me.TBName.Size = New System.Drawing.Size(300, 20)
        Me.TBName.TabIndex = 5
        '
        'CBClass
        '
        Me.CBClass.Location = New System.Drawing.Point(5, 59)
        Me.CBClass.Name = "CBClass"
        Me.CBClass.Size = New System.Drawing.Size(135, 20)
        Me.CBClass.TabIndex = 6
        Me.CBClass.Text = "Match Window class"
        Me.CBClass.Values.ExtraText = ""
        Me.CBClass.Values.Image = Nothing
        Me.CBClass.Values.Text = "Match Window class"
        '
        'TBClass
        '
        Me.TBClass.Location = New System.Drawing.Point(161, 59)
        Me.TBClass.Name = "TBClass"
        Me.TBClass.Size = New System.Drawing.Size(300, 20)
        Me.TBClass.TabIndex = 7
        '
        'TBCaption
        '
        Me.TBCaption.Location = New System.Drawing.Point(161, 85)
        Me.TBCaption.Name = "TBCaption"
        Me.TBCaption.Size = New System.Drawing.Size(300, 20)
        Me.TBCaption.TabIndex = 9
        '
        'CBCaption
        '
        Me.CBCaption.Location = New System.Drawing.Point(5, 85)
        Me.CBCaption.Name = "CBCaption"
        Me.CBCaption.Size = New System.Drawing.Size(150, 20)
        Me.CBCaption.TabIndex = 8
        Me.CBCaption.Text = "Match Window caption"
        Me.CBCaption.Values.ExtraText = ""
        Me.CBCaption.Values.Image = Nothing
        Me.CBCaption.Values.Text = "Match Window caption"
        '
        'RBCaptionExact
        '
        Me.RBCaptionExact.Location = New System.Drawing.Point(0, 1)
        Me.RBCaptionExact.Name = "RBCaptionExact"
        Me.RBCaptionExact.Size = New System.Drawing.Size(97, 20)
        Me.RBCaptionExact.TabIndex = 10
        Me.RBCaptionExact.Text = "Match exactly"
        Me.RBCaptionExact.Values.ExtraText = ""
        Me.RBCaptionExact.Values.Image = Nothing
        Me.RBCaptionExact.Values.Text = "Match exactly"
        '
        'RBCaptionSubstring
        '
        Me.RBCaptionSubstring.Location = New System.Drawing.Point(106, 1)
        Me.RBCaptionSubstring.Name = "RBCaptionSubstring"
        Me.RBCaptionSubstring.Size = New System.Drawing.Size(111, 20)
        Me.RBCaptionSubstring.TabIndex = 11
        Me.RBCaptionSubstring.Text = "Match substring"
        Me.RBCaptionSubstring.Values.ExtraText = ""
        Me.RBCaptionSubstring.Values.Image = Nothing
        Me.RBCaptionSubstring.Values.Text = "Match substring"
        '
        'TBProgram
        '
        Me.TBProgram.Location = New System.Drawing.Point(161, 135)
        Me.TBProgram.Name = "TBProgram"
        Me.TBProgram.Size = New System.Drawing.Size(300, 20)
        Me.TBProgram.TabIndex = 13
        '
        'CBProgram
        '
        Me.CBProgram.Location = New System.Drawing.Point(5, 135)
        Me.CBProgram.Name = "CBProgram"
        Me.CBProgram.Size = New System.Drawing.Size(108, 20)
        Me.CBProgram.TabIndex = 12
        Me.CBProgram.Text = "Match Program"
        Me.CBProgram.Values.ExtraText = ""
        Me.CBProgram.Values.Image = Nothing
        Me.CBProgram.Values.Text = "Match Program"
        '
        'RBProgramRelative
        '
        Me.RBProgramRelative.Location = New System.Drawing.Point(106, 1)
        Me.RBProgramRelative.Name = "RBProgramRelative"
        Me.RBProgramRelative.Size = New System.Drawing.Size(128, 20)
        Me.RBProgramRelative.TabIndex = 15
        Me.RBProgramRelative.Text = "Match relative path"
        Me.RBProgramRelative.Values.ExtraText = ""
        Me.RBProgramRelative.Values.Image = Nothing
        Me.RBProgramRelative.Values.Text = "Match relative path"
        '
        'RBProgramExact
        '
        Me.RBProgramExact.Location = New System.Drawing.Point(0, 1)
        Me.RBProgramExact.Name = "RBProgramExact"
        Me.RBProgramExact.Size = New System.Drawing.Size(97, 20)
        Me.RBProgramExact.TabIndex = 14
        Me.RBProgramExact.Text = "Match exactly"
        Me.RBProgramExact.Values.ExtraText = ""
        Me.RBProgramExact.Values.Image = Nothing
        Me.RBProgramExact.Values.Text = "Match exactly"
        Me.DragImage.SetCommonText(Me.RBProgramExact, UiResources.CommonText.None)
        Me.DragImage.SetShowText(Me.RBProgramExact, False)
        '
        'ButSelectProgram
        '
        Me.ButSelectProgram.Location = New System.Drawing.Point(467, 134)
        Me.ButSelectProgram.Name = "ButSelectProgram"
        Me.ButSelectProgram.Size = New System.Drawing.Size(25, 24)
        Me.ButSelectProgram.TabIndex = 16
        Me.ButSelectProgram.Values.ExtraText = ""
        Me.ButSelectProgram.Values.Image = Nothing
        Me.ButSelectProgram.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSelectProgram.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSelectProgram.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSelectProgram.Values.Text = ""
        '
        'WF
        '
        Me.WF.Location = New System.Drawing.Point(2, 29)
        Me.WF.MaximumSize = New System.Drawing.Size(24, 24)
        Me.WF.MinimumSize = New System.Drawing.Size(24, 24)
        Me.WF.Name = "WF"
        Me.WF.Size = New System.Drawing.Size(24, 24)
        Me.WF.TabIndex = 0
        '
        'P2
        '
        Me.P2.AutoSize = True
        Me.P2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.P2.BackColor = System.Drawing.Color.Transparent
        Me.P2.Controls.Add(Me.RBProgramExact)
        Me.P2.Controls.Add(Me.RBProgramRelative)
        Me.P2.Location = New System.Drawing.Point(26, 158)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(237, 24)
        Me.P2.TabIndex = 18
        '
        'P1
        '
        Me.P1.AutoSize = True
        Me.P1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.P1.BackColor = System.Drawing.Color.Transparent
        Me.P1.Controls.Add(Me.RBCaptionExact)
        Me.P1.Controls.Add(Me.RBCaptionSubstring)
        Me.P1.Location = New System.Drawing.Point(26, 108)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(220, 24)
        Me.P1.TabIndex = 17
        '
        'L1
        '
        Me.L1.Location = New System.Drawing.Point(32, 33)
        Me.L1.Name = "L1"
        Me.L1.Size = New System.Drawing.Size(406, 20)
        Me.L1.TabIndex = 18
        Me.L1.Text = "Drag this icon over a window to select it , then release the mouse button"
        Me.L1.Values.ExtraText = ""
        Me.L1.Values.Image = Nothing
        Me.L1.Values.Text = "Drag this icon over a window to select it , then release the mouse button"
        '
        'SelectWindow
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.L1)
        Me.Controls.Add(Me.WF)
        Me.Controls.Add(Me.P1)
        Me.Controls.Add(Me.TBName)
        Me.Controls.Add(Me.P2)
        Me.Controls.Add(Me.CBClass)
        Me.Controls.Add(Me.ButSelectProgram)
        Me.Controls.Add(Me.TBClass)
        Me.Controls.Add(Me.CBCaption)
        Me.Controls.Add(Me.CBEnable)
        Me.Controls.Add(Me.TBCaption)
        Me.Controls.Add(Me.CBProgram)
        Me.Controls.Add(Me.TBProgram)
        Me.Name = "SelectWindow"
        Me.Size = New System.Drawing.Size(495, 185)
        Me.P2.ResumeLayout(False)
        Me.P2.PerformLayout()
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents CBEnable As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents WF As WindowPickerControl
    Private WithEvents TBName As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBClass As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents TBClass As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TBCaption As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBCaption As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents RBCaptionExact As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBCaptionSubstring As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TBProgram As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents CBProgram As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents RBProgramRelative As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBProgramExact As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents ButSelectProgram As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents P2 As System.Windows.Forms.Panel
    Private WithEvents P1 As System.Windows.Forms.Panel
    Private WithEvents DragImage As ActionComponent
    Private WithEvents L1 As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
