<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExplorerColumnControl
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
        Me.ButReset = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButDelete = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButSave = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBPattern = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.BHelp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.GOrder = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ButtonSpecHeaderGroup3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.BOrdinalStringNote = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.NUDOrdinalPadding = New System.Windows.Forms.NumericUpDown
        Me.RBOrdinalString = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.LOrdinalPadding = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.RBOrdinalNumber = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.TBOrdinalString = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.NUDOrdinalNumber = New System.Windows.Forms.NumericUpDown
        Me.CBUpperOrdinalString = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBDateFormat = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GDateFormat = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
        Me.GridLayout1 = New App.Controls.GroupArranger
        Me.SPS = New StartPositionSelector
        Me.RBNewNameOnly = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.RBNewNameInsert = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton
        Me.ExtraOptionsPanel1 = New MineLor.CommonTextProvider
        Me.GridLayout2 = New App.Controls.GroupArranger
        CType(Me.GOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GOrder.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GOrder.Panel.SuspendLayout()
        Me.GOrder.SuspendLayout()
        CType(Me.NUDOrdinalPadding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDOrdinalNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GDateFormat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GDateFormat.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GDateFormat.Panel.SuspendLayout()
        Me.GDateFormat.SuspendLayout()
        CType(Me.GridLayout1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridLayout2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButReset
        '
        Me.ExtraOptionsPanel1.SetCommonText(Me.ButReset, MineLor.CommonText.ClearAll)
        Me.ButReset.Location = New System.Drawing.Point(182, 59)
        Me.ButReset.Name = "ButReset"
        Me.ButReset.Size = New System.Drawing.Size(85, 24)
        Me.ButReset.TabIndex = 4
        Me.ButReset.Text = "Xóa tất cả"
        Me.ButReset.Values.ExtraText = ""
        Me.ButReset.Values.Image = Nothing
        Me.ButReset.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButReset.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButReset.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButReset.Values.Text = "Xóa tất cả"
        '
        'ButDelete
        '
        Me.ExtraOptionsPanel1.SetCommonText(Me.ButDelete, MineLor.CommonText.Delete)
        Me.ButDelete.Location = New System.Drawing.Point(91, 59)
        Me.ButDelete.Name = "ButDelete"
        Me.ButDelete.Size = New System.Drawing.Size(85, 24)
        Me.ButDelete.TabIndex = 3
        Me.ButDelete.Text = "Xóa"
        Me.ButDelete.Values.ExtraText = ""
        Me.ButDelete.Values.Image = Nothing
        Me.ButDelete.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDelete.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDelete.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDelete.Values.Text = "Xóa"
        '
        'ButSave
        '
        Me.ExtraOptionsPanel1.SetCommonText(Me.ButSave, MineLor.CommonText.Save)
        Me.ButSave.Location = New System.Drawing.Point(0, 59)
        Me.ButSave.Name = "ButSave"
        Me.ButSave.Size = New System.Drawing.Size(85, 24)
        Me.ButSave.TabIndex = 2
        Me.ButSave.Text = "Lưu lại"
        Me.ButSave.Values.ExtraText = ""
        Me.ButSave.Values.Image = Nothing
        Me.ButSave.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButSave.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButSave.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButSave.Values.Text = "Lưu lại"
        '
        'CbBPattern
        '
        Me.CbBPattern.DropDownWidth = 250
        Me.CbBPattern.FormattingEnabled = False
        Me.CbBPattern.Location = New System.Drawing.Point(0, 30)
        Me.CbBPattern.Name = "CbBPattern"
        Me.CbBPattern.Size = New System.Drawing.Size(250, 21)
        Me.CbBPattern.TabIndex = 1
        '
        'BHelp
        '
        Me.ExtraOptionsPanel1.SetCommonText(Me.BHelp, MineLor.CommonText.Help)
        Me.BHelp.Location = New System.Drawing.Point(0, 0)
        Me.BHelp.Name = "BHelp"
        Me.BHelp.Size = New System.Drawing.Size(85, 24)
        Me.BHelp.TabIndex = 0
        Me.BHelp.Text = "Bày nè"
        Me.BHelp.Values.ExtraText = ""
        Me.BHelp.Values.Image = Nothing
        Me.BHelp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BHelp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BHelp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BHelp.Values.Text = "Bày nè"
        '
        'GOrder
        '
        Me.GridLayout1.SetArrangeGroup(Me.GOrder, 1)
        Me.GridLayout1.SetArrangeGroupIndex(Me.GOrder, 1)
        Me.GOrder.AutoSize = True
        Me.GOrder.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup3})
        Me.GOrder.Collapsed = True
        Me.GOrder.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GOrder.HeaderVisibleSecondary = False
        Me.GOrder.Location = New System.Drawing.Point(0, 242)
        Me.GOrder.Name = "GOrder"
        '
        'GOrder.Panel
        '
        Me.GOrder.Panel.Controls.Add(Me.BOrdinalStringNote)
        Me.GOrder.Panel.Controls.Add(Me.NUDOrdinalPadding)
        Me.GOrder.Panel.Controls.Add(Me.RBOrdinalString)
        Me.GOrder.Panel.Controls.Add(Me.LOrdinalPadding)
        Me.GOrder.Panel.Controls.Add(Me.RBOrdinalNumber)
        Me.GOrder.Panel.Controls.Add(Me.TBOrdinalString)
        Me.GOrder.Panel.Controls.Add(Me.NUDOrdinalNumber)
        Me.GOrder.Panel.Controls.Add(Me.CBUpperOrdinalString)
        Me.GOrder.Size = New System.Drawing.Size(82, 22)
        Me.GOrder.TabIndex = 8
        Me.GOrder.Text = "Số thứ tự"
        Me.GOrder.ValuesPrimary.Description = ""
        Me.GOrder.ValuesPrimary.Heading = "Số thứ tự"
        Me.GOrder.ValuesPrimary.Image = Nothing
        Me.GOrder.ValuesSecondary.Description = ""
        Me.GOrder.ValuesSecondary.Heading = "Description"
        Me.GOrder.ValuesSecondary.Image = Nothing
        '
        'ButtonSpecHeaderGroup3
        '
        Me.ButtonSpecHeaderGroup3.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.ButtonSpecHeaderGroup3.ExtraText = ""
        Me.ButtonSpecHeaderGroup3.Image = Nothing
        Me.ButtonSpecHeaderGroup3.Text = ""
        Me.ButtonSpecHeaderGroup3.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.ButtonSpecHeaderGroup3.UniqueName = "F1FD7ED023C54A17F1FD7ED023C54A17"
        '
        'BOrdinalStringNote
        '
        Me.GridLayout2.SetArrangeGroup(Me.BOrdinalStringNote, 2)
        Me.GridLayout2.SetArrangeGroupIndex(Me.BOrdinalStringNote, 3)
        Me.ExtraOptionsPanel1.SetCommonText(Me.BOrdinalStringNote, MineLor.CommonText.Help)
        Me.ExtraOptionsPanel1.SetShowText(Me.BOrdinalStringNote, False)
        Me.BOrdinalStringNote.Location = New System.Drawing.Point(198, 30)
        Me.BOrdinalStringNote.Name = "BOrdinalStringNote"
        Me.BOrdinalStringNote.Size = New System.Drawing.Size(25, 24)
        Me.BOrdinalStringNote.TabIndex = 5
        Me.BOrdinalStringNote.Values.ExtraText = ""
        Me.BOrdinalStringNote.Values.Image = Nothing
        Me.BOrdinalStringNote.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BOrdinalStringNote.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BOrdinalStringNote.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BOrdinalStringNote.Values.Text = ""
        '
        'NUDOrdinalPadding
        '
        Me.GridLayout2.SetArrangeGroup(Me.NUDOrdinalPadding, 3)
        Me.GridLayout2.SetArrangeGroupIndex(Me.NUDOrdinalPadding, 1)
        Me.NUDOrdinalPadding.Location = New System.Drawing.Point(102, 58)
        Me.NUDOrdinalPadding.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUDOrdinalPadding.Name = "NUDOrdinalPadding"
        Me.NUDOrdinalPadding.Size = New System.Drawing.Size(50, 20)
        Me.NUDOrdinalPadding.TabIndex = 7
        Me.NUDOrdinalPadding.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDOrdinalPadding.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'RBOrdinalString
        '
        Me.GridLayout2.SetArrangeGroup(Me.RBOrdinalString, 2)
        Me.RBOrdinalString.Location = New System.Drawing.Point(3, 32)
        Me.RBOrdinalString.Name = "RBOrdinalString"
        Me.RBOrdinalString.Size = New System.Drawing.Size(63, 20)
        Me.RBOrdinalString.TabIndex = 2
        Me.RBOrdinalString.Text = "Chữ cái"
        Me.RBOrdinalString.Values.ExtraText = ""
        Me.RBOrdinalString.Values.Image = Nothing
        Me.RBOrdinalString.Values.Text = "Chữ cái"
        '
        'LOrdinalPadding
        '
        Me.GridLayout2.SetArrangeGroup(Me.LOrdinalPadding, 3)
        Me.LOrdinalPadding.Location = New System.Drawing.Point(3, 58)
        Me.LOrdinalPadding.Name = "LOrdinalPadding"
        Me.LOrdinalPadding.Size = New System.Drawing.Size(93, 20)
        Me.LOrdinalPadding.TabIndex = 6
        Me.LOrdinalPadding.Text = "Số ký tự ít nhất"
        Me.LOrdinalPadding.Values.ExtraText = ""
        Me.LOrdinalPadding.Values.Image = Nothing
        Me.LOrdinalPadding.Values.Text = "Số ký tự ít nhất"
        '
        'RBOrdinalNumber
        '
        Me.GridLayout2.SetArrangeGroup(Me.RBOrdinalNumber, 1)
        Me.RBOrdinalNumber.Location = New System.Drawing.Point(3, 6)
        Me.RBOrdinalNumber.Name = "RBOrdinalNumber"
        Me.RBOrdinalNumber.Size = New System.Drawing.Size(60, 20)
        Me.RBOrdinalNumber.TabIndex = 0
        Me.RBOrdinalNumber.Text = "Chữ số"
        Me.RBOrdinalNumber.Values.ExtraText = ""
        Me.RBOrdinalNumber.Values.Image = Nothing
        Me.RBOrdinalNumber.Values.Text = "Chữ số"
        '
        'TBOrdinalString
        '
        Me.GridLayout2.SetArrangeGroup(Me.TBOrdinalString, 2)
        Me.GridLayout2.SetArrangeGroupIndex(Me.TBOrdinalString, 1)
        Me.TBOrdinalString.Location = New System.Drawing.Point(67, 30)
        Me.TBOrdinalString.Name = "TBOrdinalString"
        Me.TBOrdinalString.Size = New System.Drawing.Size(50, 20)
        Me.TBOrdinalString.TabIndex = 3
        Me.TBOrdinalString.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NUDOrdinalNumber
        '
        Me.GridLayout2.SetArrangeGroup(Me.NUDOrdinalNumber, 1)
        Me.GridLayout2.SetArrangeGroupIndex(Me.NUDOrdinalNumber, 1)
        Me.NUDOrdinalNumber.Location = New System.Drawing.Point(67, 6)
        Me.NUDOrdinalNumber.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.NUDOrdinalNumber.Name = "NUDOrdinalNumber"
        Me.NUDOrdinalNumber.Size = New System.Drawing.Size(50, 20)
        Me.NUDOrdinalNumber.TabIndex = 1
        Me.NUDOrdinalNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUDOrdinalNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'CBUpperOrdinalString
        '
        Me.GridLayout2.SetArrangeGroup(Me.CBUpperOrdinalString, 2)
        Me.GridLayout2.SetArrangeGroupIndex(Me.CBUpperOrdinalString, 2)
        Me.CBUpperOrdinalString.Location = New System.Drawing.Point(123, 30)
        Me.CBUpperOrdinalString.Name = "CBUpperOrdinalString"
        Me.CBUpperOrdinalString.Size = New System.Drawing.Size(69, 20)
        Me.CBUpperOrdinalString.TabIndex = 4
        Me.CBUpperOrdinalString.Text = "Chữ hoa"
        Me.CBUpperOrdinalString.Values.ExtraText = ""
        Me.CBUpperOrdinalString.Values.Image = Nothing
        Me.CBUpperOrdinalString.Values.Text = "Chữ hoa"
        '
        'CbBDateFormat
        '
        Me.CbBDateFormat.DropDownWidth = 258
        Me.CbBDateFormat.FormattingEnabled = False
        Me.CbBDateFormat.Items.AddRange(New Object() {"D", "yy-MM-dd", "hh-mm-ss-tt", "yy-MM-dd , HH-mm-ss", "yyyy-MMMM-dddd , hh-mm-ss-tt"})
        Me.CbBDateFormat.Location = New System.Drawing.Point(3, 3)
        Me.CbBDateFormat.Name = "CbBDateFormat"
        Me.CbBDateFormat.Size = New System.Drawing.Size(250, 21)
        Me.CbBDateFormat.TabIndex = 51
        '
        'GDateFormat
        '
        Me.GridLayout1.SetArrangeGroup(Me.GDateFormat, 1)
        Me.GridLayout1.SetArrangeGroupIndex(Me.GDateFormat, 2)
        Me.GDateFormat.AutoSize = True
        Me.GDateFormat.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1})
        Me.GDateFormat.Collapsed = True
        Me.GDateFormat.CollapseTarget = ComponentFactory.Krypton.Toolkit.HeaderGroupCollapsedTarget.CollapsedToBoth
        Me.GDateFormat.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GDateFormat.Location = New System.Drawing.Point(0, 270)
        Me.GDateFormat.Name = "GDateFormat"
        '
        'GDateFormat.Panel
        '
        Me.GDateFormat.Panel.Controls.Add(Me.CbBDateFormat)
        Me.GDateFormat.Size = New System.Drawing.Size(118, 44)
        Me.GDateFormat.TabIndex = 9
        Me.GDateFormat.Text = "Định dạng ngày"
        Me.GDateFormat.ValuesPrimary.Description = ""
        Me.GDateFormat.ValuesPrimary.Heading = "Định dạng ngày"
        Me.GDateFormat.ValuesPrimary.Image = Nothing
        Me.GDateFormat.ValuesSecondary.Description = ""
        Me.GDateFormat.ValuesSecondary.Heading = "Description"
        Me.GDateFormat.ValuesSecondary.Image = Nothing
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.ButtonSpecHeaderGroup1.ExtraText = ""
        Me.ButtonSpecHeaderGroup1.Image = Nothing
        Me.ButtonSpecHeaderGroup1.Text = ""
        Me.ButtonSpecHeaderGroup1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowDown
        Me.ButtonSpecHeaderGroup1.UniqueName = "A8CABDCC485044E2A8CABDCC485044E2"
        '
        'SPS
        '
        Me.SPS.FromEnd = True
        Me.GridLayout1.SetArrangeGroup(Me.SPS, 1)
        Me.SPS.AutoSize = True
        Me.SPS.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SPS.BackColor = System.Drawing.Color.Transparent
        Me.SPS.Location = New System.Drawing.Point(0, 144)
        Me.SPS.Name = "SPS"
        Me.SPS.Size = New System.Drawing.Size(215, 92)
        Me.SPS.TabIndex = 7
        '
        'RBNewNameOnly
        '
        Me.RBNewNameOnly.Location = New System.Drawing.Point(0, 89)
        Me.RBNewNameOnly.Name = "RBNewNameOnly"
        Me.RBNewNameOnly.Size = New System.Drawing.Size(118, 20)
        Me.RBNewNameOnly.TabIndex = 5
        Me.RBNewNameOnly.Text = "Chỉ dùng tên mới"
        Me.RBNewNameOnly.Values.ExtraText = ""
        Me.RBNewNameOnly.Values.Image = Nothing
        Me.RBNewNameOnly.Values.Text = "Chỉ dùng tên mới"
        '
        'RBNewNameInsert
        '
        Me.RBNewNameInsert.Location = New System.Drawing.Point(0, 116)
        Me.RBNewNameInsert.Name = "RBNewNameInsert"
        Me.RBNewNameInsert.Size = New System.Drawing.Size(143, 20)
        Me.RBNewNameInsert.TabIndex = 6
        Me.RBNewNameInsert.Text = "Thêm tên mới tại vị trí"
        Me.RBNewNameInsert.Values.ExtraText = ""
        Me.RBNewNameInsert.Values.Image = Nothing
        Me.RBNewNameInsert.Values.Text = "Thêm tên mới tại vị trí"
        '
        'ExplorerColumnControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.SPS)
        Me.Controls.Add(Me.GOrder)
        Me.Controls.Add(Me.BHelp)
        Me.Controls.Add(Me.GDateFormat)
        Me.Controls.Add(Me.RBNewNameInsert)
        Me.Controls.Add(Me.ButSave)
        Me.Controls.Add(Me.CbBPattern)
        Me.Controls.Add(Me.ButDelete)
        Me.Controls.Add(Me.RBNewNameOnly)
        Me.Controls.Add(Me.ButReset)
        Me.Name = "ExplorerColumnControl"
        Me.Size = New System.Drawing.Size(270, 317)
        CType(Me.GOrder.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GOrder.Panel.ResumeLayout(False)
        Me.GOrder.Panel.PerformLayout()
        CType(Me.GOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GOrder.ResumeLayout(False)
        CType(Me.NUDOrdinalPadding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDOrdinalNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GDateFormat.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GDateFormat.Panel.ResumeLayout(False)
        CType(Me.GDateFormat, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GDateFormat.ResumeLayout(False)
        CType(Me.GridLayout1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridLayout2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents ButReset As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButDelete As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButSave As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBPattern As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents BHelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents GOrder As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents BOrdinalStringNote As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUDOrdinalPadding As System.Windows.Forms.NumericUpDown
    Private WithEvents RBOrdinalString As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents LOrdinalPadding As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents RBOrdinalNumber As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents TBOrdinalString As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents NUDOrdinalNumber As System.Windows.Forms.NumericUpDown
    Private WithEvents CBUpperOrdinalString As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CbBDateFormat As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents GDateFormat As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents SPS As StartPositionSelector
    Private WithEvents RBNewNameOnly As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBNewNameInsert As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents ButtonSpecHeaderGroup3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents GridLayout1 As App.Controls.GroupArranger
    Private WithEvents ExtraOptionsPanel1 As MineLor.CommonTextProvider
    Private WithEvents GridLayout2 As App.Controls.GroupArranger
End Class
