<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class RunForm
    Inherits App.Controls.BaseForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BRun = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBParameter = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBsaveparam = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BDeleteParam = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LPriority = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CbBPriority = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.LWinStyle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CbBWinStyle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBPassPath = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BDeleteProgram = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBsaveprog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butprogsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBProgram = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBIsDocument = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.BDeleteCmd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBSetDefault = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBsavecmd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBCommand = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.ToolTipProvider1 = New MineLor.CommonTextProvider
        Me.StatusProvider1 = New App.Controls.GroupArranger
        Me.KH = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.LParams = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.LCommand = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ProgramGroupBox = New System.Windows.Forms.GroupBox
        Me.ParamsGroupBox = New System.Windows.Forms.GroupBox
        Me.CBConstrain = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBDontClose = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        CType(Me.ToolTipProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ProgramGroupBox.SuspendLayout()
        Me.ParamsGroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'BRun
        '
        Me.ToolTipProvider1.SetCommonText(Me.BRun, MineLor.CommonText.Run)
        Me.BRun.Location = New System.Drawing.Point(160, 397)
        Me.BRun.Name = "BRun"
        Me.BRun.Size = New System.Drawing.Size(100, 25)
        Me.BRun.TabIndex = 6
        Me.BRun.Text = "Chạy"
        Me.BRun.Values.ExtraText = ""
        Me.BRun.Values.Image = Nothing
        Me.BRun.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BRun.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BRun.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BRun.Values.Text = "Chạy"
        '
        'CbBParameter
        '
        Me.CbBParameter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CbBParameter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CbBParameter.DropDownWidth = 400
        Me.CbBParameter.FormattingEnabled = False
        Me.CbBParameter.Location = New System.Drawing.Point(47, 72)
        Me.CbBParameter.Name = "CbBParameter"
        Me.CbBParameter.Size = New System.Drawing.Size(400, 21)
        Me.CbBParameter.TabIndex = 4
        '
        'CBsaveparam
        '
        Me.CBsaveparam.Checked = True
        Me.CBsaveparam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolTipProvider1.SetCommonText(Me.CBsaveparam, MineLor.CommonText.Remember)
        Me.ToolTipProvider1.SetShowText(Me.CBsaveparam, False)
        Me.CBsaveparam.Location = New System.Drawing.Point(453, 77)
        Me.CBsaveparam.Name = "CBsaveparam"
        Me.CBsaveparam.Size = New System.Drawing.Size(19, 13)
        Me.CBsaveparam.TabIndex = 21
        Me.CBsaveparam.Values.ExtraText = ""
        Me.CBsaveparam.Values.Image = Nothing
        Me.CBsaveparam.Values.Text = ""
        '
        'BDeleteParam
        '
        Me.ToolTipProvider1.SetCommonText(Me.BDeleteParam, MineLor.CommonText.Delete)
        Me.ToolTipProvider1.SetShowText(Me.BDeleteParam, False)
        Me.BDeleteParam.Location = New System.Drawing.Point(497, 71)
        Me.BDeleteParam.Name = "BDeleteParam"
        Me.BDeleteParam.Size = New System.Drawing.Size(25, 24)
        Me.BDeleteParam.TabIndex = 24
        Me.BDeleteParam.Values.ExtraText = ""
        Me.BDeleteParam.Values.Image = Nothing
        Me.BDeleteParam.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BDeleteParam.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BDeleteParam.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BDeleteParam.Values.Text = ""
        '
        'LPriority
        '
        Me.StatusProvider1.SetArrangeGroup(Me.LPriority, 1)
        Me.LPriority.Location = New System.Drawing.Point(12, 311)
        Me.LPriority.Name = "LPriority"
        Me.LPriority.Size = New System.Drawing.Size(76, 22)
        Me.LPriority.TabIndex = 14
        Me.LPriority.Text = "Mức ưu tiên"
        Me.LPriority.Values.ExtraText = ""
        Me.LPriority.Values.Image = Nothing
        Me.LPriority.Values.Text = "Mức ưu tiên"
        '
        'CbBPriority
        '
        Me.StatusProvider1.SetArrangeGroup(Me.CbBPriority, 1)
        Me.StatusProvider1.SetArrangeGroupIndex(Me.CbBPriority, 1)
        Me.CbBPriority.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBPriority.DropDownWidth = 200
        Me.CbBPriority.FormattingEnabled = False
        Me.CbBPriority.Items.AddRange(New Object() {"Thời gian thực", "Cao", "Cao hơn thường", "Bình thường", "Thấp hơn thường", "Chạy khi CPU rảnh"})
        Me.CbBPriority.Location = New System.Drawing.Point(94, 311)
        Me.CbBPriority.Name = "CbBPriority"
        Me.CbBPriority.Size = New System.Drawing.Size(200, 21)
        Me.CbBPriority.TabIndex = 15
        '
        'LWinStyle
        '
        Me.StatusProvider1.SetArrangeGroup(Me.LWinStyle, 2)
        Me.LWinStyle.Location = New System.Drawing.Point(12, 338)
        Me.LWinStyle.Name = "LWinStyle"
        Me.LWinStyle.Size = New System.Drawing.Size(169, 22)
        Me.LWinStyle.TabIndex = 16
        Me.LWinStyle.Text = "Kiểu cửa sổ của chương trình"
        Me.LWinStyle.Values.ExtraText = ""
        Me.LWinStyle.Values.Image = Nothing
        Me.LWinStyle.Values.Text = "Kiểu cửa sổ của chương trình"
        '
        'CbBWinStyle
        '
        Me.StatusProvider1.SetArrangeGroup(Me.CbBWinStyle, 2)
        Me.StatusProvider1.SetArrangeGroupIndex(Me.CbBWinStyle, 1)
        Me.CbBWinStyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBWinStyle.DropDownWidth = 200
        Me.CbBWinStyle.FormattingEnabled = False
        Me.CbBWinStyle.Items.AddRange(New Object() {"Ẩn", "Bình thường", "Thu nhỏ", "Phóng lớn"})
        Me.CbBWinStyle.Location = New System.Drawing.Point(187, 338)
        Me.CbBWinStyle.Name = "CbBWinStyle"
        Me.CbBWinStyle.Size = New System.Drawing.Size(200, 21)
        Me.CbBWinStyle.TabIndex = 17
        '
        'CBPassPath
        '
        Me.CBPassPath.Checked = True
        Me.CBPassPath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBPassPath.Location = New System.Drawing.Point(6, 72)
        Me.CBPassPath.Name = "CBPassPath"
        Me.CBPassPath.Size = New System.Drawing.Size(413, 22)
        Me.CBPassPath.TabIndex = 27
        Me.CBPassPath.Text = "Nếu không tìm thấy '%1' , đưa đường dẫn tập tin vào dòng lệnh đầy đủ"
        Me.CBPassPath.Values.ExtraText = ""
        Me.CBPassPath.Values.Image = Nothing
        Me.CBPassPath.Values.Text = "Nếu không tìm thấy '%1' , đưa đường dẫn tập tin vào dòng lệnh đầy đủ"
        '
        'BDeleteProgram
        '
        Me.ToolTipProvider1.SetCommonText(Me.BDeleteProgram, MineLor.CommonText.Delete)
        Me.ToolTipProvider1.SetShowText(Me.BDeleteProgram, False)
        Me.BDeleteProgram.Location = New System.Drawing.Point(485, 41)
        Me.BDeleteProgram.Name = "BDeleteProgram"
        Me.BDeleteProgram.Size = New System.Drawing.Size(25, 24)
        Me.BDeleteProgram.TabIndex = 25
        Me.BDeleteProgram.Values.ExtraText = ""
        Me.BDeleteProgram.Values.Image = Nothing
        Me.BDeleteProgram.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BDeleteProgram.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BDeleteProgram.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BDeleteProgram.Values.Text = ""
        '
        'CBsaveprog
        '
        Me.CBsaveprog.Checked = True
        Me.CBsaveprog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolTipProvider1.SetCommonText(Me.CBsaveprog, MineLor.CommonText.Remember)
        Me.ToolTipProvider1.SetShowText(Me.CBsaveprog, False)
        Me.CBsaveprog.Location = New System.Drawing.Point(441, 47)
        Me.CBsaveprog.Name = "CBsaveprog"
        Me.CBsaveprog.Size = New System.Drawing.Size(19, 13)
        Me.CBsaveprog.TabIndex = 24
        Me.CBsaveprog.Values.ExtraText = ""
        Me.CBsaveprog.Values.Image = Nothing
        Me.CBsaveprog.Values.Text = ""
        '
        'Butprogsl
        '
        Me.ToolTipProvider1.SetCommonText(Me.Butprogsl, MineLor.CommonText.Browse)
        Me.ToolTipProvider1.SetShowText(Me.Butprogsl, False)
        Me.Butprogsl.Location = New System.Drawing.Point(5, 43)
        Me.Butprogsl.Name = "Butprogsl"
        Me.Butprogsl.Size = New System.Drawing.Size(25, 24)
        Me.Butprogsl.TabIndex = 22
        Me.Butprogsl.Values.ExtraText = ""
        Me.Butprogsl.Values.Image = Nothing
        Me.Butprogsl.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butprogsl.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butprogsl.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butprogsl.Values.Text = ""
        '
        'CbBProgram
        '
        Me.CbBProgram.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CbBProgram.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CbBProgram.DropDownWidth = 400
        Me.CbBProgram.FormattingEnabled = False
        Me.CbBProgram.Location = New System.Drawing.Point(35, 43)
        Me.CbBProgram.Name = "CbBProgram"
        Me.CbBProgram.Size = New System.Drawing.Size(400, 21)
        Me.CbBProgram.TabIndex = 23
        '
        'CBIsDocument
        '
        Me.CBIsDocument.Location = New System.Drawing.Point(6, 17)
        Me.CBIsDocument.Name = "CBIsDocument"
        Me.CBIsDocument.Size = New System.Drawing.Size(431, 22)
        Me.CBIsDocument.TabIndex = 18
        Me.CBIsDocument.Text = "Đây không phải là tập tin có thể chạy được , mở nó dùng chương trình này"
        Me.CBIsDocument.Values.ExtraText = ""
        Me.CBIsDocument.Values.Image = Nothing
        Me.CBIsDocument.Values.Text = "Đây không phải là tập tin có thể chạy được , mở nó dùng chương trình này"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "*.exe|*.exe|*|*"
        '
        'BDeleteCmd
        '
        Me.ToolTipProvider1.SetCommonText(Me.BDeleteCmd, MineLor.CommonText.Delete)
        Me.ToolTipProvider1.SetShowText(Me.BDeleteCmd, False)
        Me.BDeleteCmd.Location = New System.Drawing.Point(496, 43)
        Me.BDeleteCmd.Name = "BDeleteCmd"
        Me.BDeleteCmd.Size = New System.Drawing.Size(25, 24)
        Me.BDeleteCmd.TabIndex = 26
        Me.BDeleteCmd.Values.ExtraText = ""
        Me.BDeleteCmd.Values.Image = Nothing
        Me.BDeleteCmd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BDeleteCmd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BDeleteCmd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BDeleteCmd.Values.Text = ""
        '
        'CBSetDefault
        '
        Me.CBSetDefault.Location = New System.Drawing.Point(46, 72)
        Me.CBSetDefault.Name = "CBSetDefault"
        Me.CBSetDefault.Size = New System.Drawing.Size(211, 22)
        Me.CBSetDefault.TabIndex = 26
        Me.CBSetDefault.Text = "Chọn dòng lệnh này làm mặc định"
        Me.CBSetDefault.Values.ExtraText = ""
        Me.CBSetDefault.Values.Image = Nothing
        Me.CBSetDefault.Values.Text = "Chọn dòng lệnh này làm mặc định"
        '
        'CBsavecmd
        '
        Me.CBsavecmd.Checked = True
        Me.CBsavecmd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolTipProvider1.SetCommonText(Me.CBsavecmd, MineLor.CommonText.Remember)
        Me.ToolTipProvider1.SetShowText(Me.CBsavecmd, False)
        Me.CBsavecmd.Location = New System.Drawing.Point(452, 49)
        Me.CBsavecmd.Name = "CBsavecmd"
        Me.CBsavecmd.Size = New System.Drawing.Size(19, 13)
        Me.CBsavecmd.TabIndex = 24
        Me.CBsavecmd.Values.ExtraText = ""
        Me.CBsavecmd.Values.Image = Nothing
        Me.CBsavecmd.Values.Text = ""
        '
        'CbBCommand
        '
        Me.CbBCommand.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CbBCommand.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CbBCommand.DropDownWidth = 433
        Me.CbBCommand.FormattingEnabled = False
        Me.CbBCommand.Location = New System.Drawing.Point(13, 45)
        Me.CbBCommand.Name = "CbBCommand"
        Me.CbBCommand.Size = New System.Drawing.Size(433, 21)
        Me.CbBCommand.TabIndex = 23
        '
        'KH
        '
        Me.KH.AutoSize = False
        Me.KH.Dock = System.Windows.Forms.DockStyle.Top
        Me.KH.Location = New System.Drawing.Point(0, 0)
        Me.KH.Name = "KH"
        Me.KH.Size = New System.Drawing.Size(594, 40)
        Me.KH.TabIndex = 23
        Me.KH.Values.Description = ""
        Me.KH.Values.Heading = ""
        Me.KH.Values.Image = Nothing
        '
        'LParams
        '
        Me.LParams.Location = New System.Drawing.Point(12, 46)
        Me.LParams.Name = "LParams"
        Me.LParams.Size = New System.Drawing.Size(227, 22)
        Me.LParams.TabIndex = 14
        Me.LParams.Text = "Chạy tập tin này với những tham số sau"
        Me.LParams.Values.ExtraText = ""
        Me.LParams.Values.Image = Nothing
        Me.LParams.Values.Text = "Chạy tập tin này với những tham số sau"
        '
        'LCommand
        '
        Me.LCommand.Location = New System.Drawing.Point(6, 19)
        Me.LCommand.Name = "LCommand"
        Me.LCommand.Size = New System.Drawing.Size(314, 22)
        Me.LCommand.TabIndex = 25
        Me.LCommand.Text = "Dòng lệnh đầy đủ , chương trình dùng cái này để 'Chạy'"
        Me.LCommand.Values.ExtraText = ""
        Me.LCommand.Values.Image = Nothing
        Me.LCommand.Values.Text = "Dòng lệnh đầy đủ , chương trình dùng cái này để 'Chạy'"
        '
        'ProgramGroupBox
        '
        Me.ProgramGroupBox.Controls.Add(Me.CBPassPath)
        Me.ProgramGroupBox.Controls.Add(Me.CbBProgram)
        Me.ProgramGroupBox.Controls.Add(Me.BDeleteProgram)
        Me.ProgramGroupBox.Controls.Add(Me.CBIsDocument)
        Me.ProgramGroupBox.Controls.Add(Me.CBsaveprog)
        Me.ProgramGroupBox.Controls.Add(Me.Butprogsl)
        Me.ProgramGroupBox.Location = New System.Drawing.Point(12, 99)
        Me.ProgramGroupBox.Name = "GroupBox1"
        Me.ProgramGroupBox.Size = New System.Drawing.Size(570, 100)
        Me.ProgramGroupBox.TabIndex = 27
        Me.ProgramGroupBox.TabStop = False
        '
        'ParamsGroupBox
        '
        Me.ParamsGroupBox.Controls.Add(Me.LCommand)
        Me.ParamsGroupBox.Controls.Add(Me.CbBCommand)
        Me.ParamsGroupBox.Controls.Add(Me.BDeleteCmd)
        Me.ParamsGroupBox.Controls.Add(Me.CBsavecmd)
        Me.ParamsGroupBox.Controls.Add(Me.CBSetDefault)
        Me.ParamsGroupBox.Location = New System.Drawing.Point(12, 205)
        Me.ParamsGroupBox.Name = "GroupBox2"
        Me.ParamsGroupBox.Size = New System.Drawing.Size(570, 100)
        Me.ParamsGroupBox.TabIndex = 28
        Me.ParamsGroupBox.TabStop = False
        '
        'CBConstrain
        '
        Me.CBConstrain.Location = New System.Drawing.Point(12, 366)
        Me.CBConstrain.Name = "CBConstrain"
        Me.CBConstrain.Size = New System.Drawing.Size(167, 22)
        Me.CBConstrain.TabIndex = 29
        Me.CBConstrain.Text = "Chạy với quyền bị hạn chế"
        Me.CBConstrain.Values.ExtraText = ""
        Me.CBConstrain.Values.Image = Nothing
        Me.CBConstrain.Values.Text = "Chạy với quyền bị hạn chế"
        '
        'CBDontClose
        '
        Me.CBDontClose.Location = New System.Drawing.Point(268, 400)
        Me.CBDontClose.Name = "CBDontClose"
        Me.CBDontClose.Size = New System.Drawing.Size(160, 22)
        Me.CBDontClose.TabIndex = 30
        Me.CBDontClose.Text = "Đừng đóng chương trình"
        Me.CBDontClose.Values.ExtraText = ""
        Me.CBDontClose.Values.Image = Nothing
        Me.CBDontClose.Values.Text = "Đừng đóng chương trình"
        '
        'RunForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(594, 434)
        Me.Controls.Add(Me.CBDontClose)
        Me.Controls.Add(Me.CBConstrain)
        Me.Controls.Add(Me.KH)
        Me.Controls.Add(Me.ProgramGroupBox)
        Me.Controls.Add(Me.ParamsGroupBox)
        Me.Controls.Add(Me.LPriority)
        Me.Controls.Add(Me.CbBPriority)
        Me.Controls.Add(Me.LWinStyle)
        Me.Controls.Add(Me.CbBWinStyle)
        Me.Controls.Add(Me.CBsaveparam)
        Me.Controls.Add(Me.BDeleteParam)
        Me.Controls.Add(Me.LParams)
        Me.Controls.Add(Me.CbBParameter)
        Me.Controls.Add(Me.BRun)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormSettings.Enabled = True
        Me.CloseOnEscape = True
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "Run ..."
        CType(Me.ToolTipProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ProgramGroupBox.ResumeLayout(False)
        Me.ProgramGroupBox.PerformLayout()
        Me.ParamsGroupBox.ResumeLayout(False)
        Me.ParamsGroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents BRun As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBParameter As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBsaveparam As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents BDeleteParam As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LPriority As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBPriority As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents LWinStyle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBWinStyle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBSetDefault As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents BDeleteProgram As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBsaveprog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Butprogsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBProgram As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBIsDocument As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents BDeleteCmd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBPassPath As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBsavecmd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CbBCommand As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents ToolTipProvider1 As MineLor.CommonTextProvider
    Private WithEvents StatusProvider1 As App.Controls.GroupArranger
    Private WithEvents KH As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents LParams As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LCommand As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Friend WithEvents ProgramGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ParamsGroupBox As System.Windows.Forms.GroupBox
    Private WithEvents CBConstrain As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBDontClose As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
End Class
