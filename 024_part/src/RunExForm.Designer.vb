<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RunExForm
    Inherits BaseForm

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
        Me.Butrun = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Butcancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBParameter = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GBparam = New System.Windows.Forms.GroupBox
        Me.CBsaveparam = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BDeleteParam = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lbpri = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CbBpri = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Lbwinstyle = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CbBwinstyle = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.GBnonexe = New System.Windows.Forms.GroupBox
        Me.CBpasspath = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.BDeleteProgram = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBsaveprog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.Butprogsl = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CbBProgram = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.CBprog = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.GBcmd = New System.Windows.Forms.GroupBox
        Me.BDeleteCmd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CBcmddf = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CBsavecmd = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.CbBCommand = New ComponentFactory.Krypton.Toolkit.KryptonComboBox
        Me.Buthelp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TP = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.ContextHelper1 = New MineLor.CommonTextProvider
        Me.FormLayout1 = New GroupArranger
        Me.GBparam.SuspendLayout()
        Me.GBnonexe.SuspendLayout()
        Me.GBcmd.SuspendLayout()
        Me.SuspendLayout()
        '
        'Butrun
        '
        Me.ContextHelper1.SetCommonText(Me.Butrun, ResourceKeys.CommonText.Run)
        Me.Butrun.Location = New System.Drawing.Point(157, 357)
        Me.Butrun.Name = "Butrun"
        Me.Butrun.Size = New System.Drawing.Size(75, 24)
        Me.Butrun.TabIndex = 6
        Me.Butrun.Text = "Chạy"
        Me.Butrun.Values.ExtraText = ""
        Me.Butrun.Values.Image = Nothing
        Me.Butrun.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butrun.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butrun.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butrun.Values.Text = "Chạy"
        '
        'Butcancel
        '
        Me.ContextHelper1.SetCommonText(Me.Butcancel, ResourceKeys.CommonText.Cancel)
        Me.Butcancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Butcancel.Location = New System.Drawing.Point(238, 357)
        Me.Butcancel.Name = "Butcancel"
        Me.Butcancel.Size = New System.Drawing.Size(75, 24)
        Me.Butcancel.TabIndex = 7
        Me.Butcancel.Text = "Hủy bỏ"
        Me.Butcancel.Values.ExtraText = ""
        Me.Butcancel.Values.Image = Nothing
        Me.Butcancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butcancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butcancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butcancel.Values.Text = "Hủy bỏ"
        '
        'CbBParameter
        '
        Me.CbBParameter.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.CbBParameter.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.CbBParameter.DropDownWidth = 400
        Me.CbBParameter.FormattingEnabled = False
        Me.CbBParameter.ItemHeight = 15
        Me.CbBParameter.Location = New System.Drawing.Point(39, 22)
        Me.CbBParameter.Name = "CbBParameter"
        Me.CbBParameter.Size = New System.Drawing.Size(400, 23)
        Me.CbBParameter.TabIndex = 4
        '
        'GBparam
        '
        Me.GBparam.Controls.Add(Me.CbBParameter)
        Me.GBparam.Controls.Add(Me.CBsaveparam)
        Me.GBparam.Controls.Add(Me.BDeleteParam)
        Me.GBparam.Location = New System.Drawing.Point(12, 46)
        Me.GBparam.Name = "GBparam"
        Me.GBparam.Size = New System.Drawing.Size(520, 50)
        Me.GBparam.TabIndex = 13
        Me.GBparam.TabStop = False
        Me.GBparam.Text = "Chạy tập tin này với những tham số sau"
        '
        'CBsaveparam
        '
        Me.CBsaveparam.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ContextHelper1.SetCommonText(Me.CBsaveparam, ResourceKeys.CommonText.Remember)
        Me.ContextHelper1.SetShowText(Me.CBsaveparam, False)
        Me.CBsaveparam.Location = New System.Drawing.Point(445, 27)
        Me.CBsaveparam.Name = "CBsaveparam"
        Me.CBsaveparam.Size = New System.Drawing.Size(19, 13)
        Me.CBsaveparam.TabIndex = 21
        Me.CBsaveparam.Values.ExtraText = ""
        Me.CBsaveparam.Values.Image = Nothing
        Me.CBsaveparam.Values.Text = ""
        '
        'BDeleteParam
        '
        Me.ContextHelper1.SetCommonText(Me.BDeleteParam, ResourceKeys.CommonText.Delete)
        Me.ContextHelper1.SetShowText(Me.BDeleteParam, False)
        Me.BDeleteParam.Location = New System.Drawing.Point(489, 21)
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
        'Lbpri
        '
        Me.FormLayout1.SetArrangeGroup(Me.Lbpri, 1)
        Me.Lbpri.Location = New System.Drawing.Point(18, 292)
        Me.Lbpri.Name = "Lbpri"
        Me.Lbpri.Size = New System.Drawing.Size(76, 20)
        Me.Lbpri.TabIndex = 14
        Me.Lbpri.Text = "Mức ưu tiên"
        Me.Lbpri.Values.ExtraText = ""
        Me.Lbpri.Values.Image = Nothing
        Me.Lbpri.Values.Text = "Mức ưu tiên"
        '
        'CbBpri
        '
        Me.FormLayout1.SetArrangeGroup(Me.CbBpri, 1)
        Me.FormLayout1.SetArrangeGroupIndex(Me.CbBpri, 1)
        Me.CbBpri.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBpri.DropDownWidth = 200
        Me.CbBpri.FormattingEnabled = False
        Me.CbBpri.ItemHeight = 15
        Me.CbBpri.Items.AddRange(New Object() {"Thời gian thực", "Cao", "Cao hơn thường", "Bình thường", "Thấp hơn thường", "Chạy khi CPU rảnh"})
        Me.CbBpri.Location = New System.Drawing.Point(100, 289)
        Me.CbBpri.Name = "CbBpri"
        Me.CbBpri.Size = New System.Drawing.Size(200, 23)
        Me.CbBpri.TabIndex = 15
        '
        'Lbwinstyle
        '
        Me.FormLayout1.SetArrangeGroup(Me.Lbwinstyle, 2)
        Me.Lbwinstyle.Location = New System.Drawing.Point(18, 321)
        Me.Lbwinstyle.Name = "Lbwinstyle"
        Me.Lbwinstyle.Size = New System.Drawing.Size(169, 20)
        Me.Lbwinstyle.TabIndex = 16
        Me.Lbwinstyle.Text = "Kiểu cửa sổ của chương trình"
        Me.Lbwinstyle.Values.ExtraText = ""
        Me.Lbwinstyle.Values.Image = Nothing
        Me.Lbwinstyle.Values.Text = "Kiểu cửa sổ của chương trình"
        '
        'CbBwinstyle
        '
        Me.FormLayout1.SetArrangeGroup(Me.CbBwinstyle, 2)
        Me.FormLayout1.SetArrangeGroupIndex(Me.CbBwinstyle, 1)
        Me.CbBwinstyle.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBwinstyle.DropDownWidth = 200
        Me.CbBwinstyle.FormattingEnabled = False
        Me.CbBwinstyle.ItemHeight = 15
        Me.CbBwinstyle.Items.AddRange(New Object() {"Ẩn", "Bình thường", "Thu nhỏ", "Phóng lớn"})
        Me.CbBwinstyle.Location = New System.Drawing.Point(193, 318)
        Me.CbBwinstyle.Name = "CbBwinstyle"
        Me.CbBwinstyle.Size = New System.Drawing.Size(200, 23)
        Me.CbBwinstyle.TabIndex = 17
        '
        'GBnonexe
        '
        Me.GBnonexe.Controls.Add(Me.CBpasspath)
        Me.GBnonexe.Controls.Add(Me.BDeleteProgram)
        Me.GBnonexe.Controls.Add(Me.CBsaveprog)
        Me.GBnonexe.Controls.Add(Me.Butprogsl)
        Me.GBnonexe.Controls.Add(Me.CbBProgram)
        Me.GBnonexe.Controls.Add(Me.CBprog)
        Me.GBnonexe.Location = New System.Drawing.Point(12, 102)
        Me.GBnonexe.Name = "GBnonexe"
        Me.GBnonexe.Size = New System.Drawing.Size(520, 100)
        Me.GBnonexe.TabIndex = 19
        Me.GBnonexe.TabStop = False
        '
        'CBpasspath
        '
        Me.CBpasspath.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CBpasspath.Location = New System.Drawing.Point(9, 71)
        Me.CBpasspath.Name = "CBpasspath"
        Me.CBpasspath.Size = New System.Drawing.Size(413, 20)
        Me.CBpasspath.TabIndex = 27
        Me.CBpasspath.Text = "Nếu không tìm thấy '%1' , đưa đường dẫn tập tin vào dòng lệnh đầy đủ"
        Me.CBpasspath.Values.ExtraText = ""
        Me.CBpasspath.Values.Image = Nothing
        Me.CBpasspath.Values.Text = "Nếu không tìm thấy '%1' , đưa đường dẫn tập tin vào dòng lệnh đầy đủ"
        '
        'BDeleteProgram
        '
        Me.ContextHelper1.SetCommonText(Me.BDeleteProgram, ResourceKeys.CommonText.Delete)
        Me.ContextHelper1.SetShowText(Me.BDeleteProgram, False)
        Me.BDeleteProgram.Location = New System.Drawing.Point(489, 43)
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
        Me.CBsaveprog.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ContextHelper1.SetCommonText(Me.CBsaveprog, ResourceKeys.CommonText.Remember)
        Me.ContextHelper1.SetShowText(Me.CBsaveprog, False)
        Me.CBsaveprog.Location = New System.Drawing.Point(445, 48)
        Me.CBsaveprog.Name = "CBsaveprog"
        Me.CBsaveprog.Size = New System.Drawing.Size(19, 13)
        Me.CBsaveprog.TabIndex = 24
        Me.CBsaveprog.Values.ExtraText = ""
        Me.CBsaveprog.Values.Image = Nothing
        Me.CBsaveprog.Values.Text = ""
        '
        'Butprogsl
        '
        Me.ContextHelper1.SetCommonText(Me.Butprogsl, ResourceKeys.CommonText.Browse)
        Me.ContextHelper1.SetShowText(Me.Butprogsl, False)
        Me.Butprogsl.Location = New System.Drawing.Point(9, 40)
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
        Me.CbBProgram.ItemHeight = 15
        Me.CbBProgram.Location = New System.Drawing.Point(39, 43)
        Me.CbBProgram.Name = "CbBProgram"
        Me.CbBProgram.Size = New System.Drawing.Size(400, 23)
        Me.CbBProgram.TabIndex = 23
        '
        'CBprog
        '
        Me.CBprog.Checked = False
        Me.CBprog.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBprog.Location = New System.Drawing.Point(6, 19)
        Me.CBprog.Name = "CBprog"
        Me.CBprog.Size = New System.Drawing.Size(431, 20)
        Me.CBprog.TabIndex = 18
        Me.CBprog.Text = "Đây không phải là tập tin có thể chạy được , mở nó dùng chương trình này"
        Me.CBprog.Values.ExtraText = ""
        Me.CBprog.Values.Image = Nothing
        Me.CBprog.Values.Text = "Đây không phải là tập tin có thể chạy được , mở nó dùng chương trình này"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.exe|*.exe|*|*"
        '
        'GBcmd
        '
        Me.GBcmd.Controls.Add(Me.BDeleteCmd)
        Me.GBcmd.Controls.Add(Me.CBcmddf)
        Me.GBcmd.Controls.Add(Me.CBsavecmd)
        Me.GBcmd.Controls.Add(Me.CbBCommand)
        Me.GBcmd.Location = New System.Drawing.Point(12, 208)
        Me.GBcmd.Name = "GBcmd"
        Me.GBcmd.Size = New System.Drawing.Size(523, 75)
        Me.GBcmd.TabIndex = 21
        Me.GBcmd.TabStop = False
        Me.GBcmd.Text = "Dòng lệnh đầy đủ , chương trình dùng cái này để 'Chạy'"
        '
        'BDeleteCmd
        '
        Me.ContextHelper1.SetCommonText(Me.BDeleteCmd, ResourceKeys.CommonText.Delete)
        Me.ContextHelper1.SetShowText(Me.BDeleteCmd, False)
        Me.BDeleteCmd.Location = New System.Drawing.Point(489, 23)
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
        'CBcmddf
        '
        Me.CBcmddf.Checked = False
        Me.CBcmddf.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CBcmddf.Location = New System.Drawing.Point(39, 50)
        Me.CBcmddf.Name = "CBcmddf"
        Me.CBcmddf.Size = New System.Drawing.Size(211, 20)
        Me.CBcmddf.TabIndex = 26
        Me.CBcmddf.Text = "Chọn dòng lệnh này làm mặc định"
        Me.CBcmddf.Values.ExtraText = ""
        Me.CBcmddf.Values.Image = Nothing
        Me.CBcmddf.Values.Text = "Chọn dòng lệnh này làm mặc định"
        '
        'CBsavecmd
        '
        Me.CBsavecmd.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ContextHelper1.SetCommonText(Me.CBsavecmd, ResourceKeys.CommonText.Remember)
        Me.ContextHelper1.SetShowText(Me.CBsavecmd, False)
        Me.CBsavecmd.Location = New System.Drawing.Point(445, 28)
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
        Me.CbBCommand.ItemHeight = 15
        Me.CbBCommand.Location = New System.Drawing.Point(6, 23)
        Me.CbBCommand.Name = "CbBCommand"
        Me.CbBCommand.Size = New System.Drawing.Size(433, 23)
        Me.CbBCommand.TabIndex = 23
        '
        'Buthelp
        '
        Me.ContextHelper1.SetCommonText(Me.Buthelp, ResourceKeys.CommonText.Help)
        Me.Buthelp.Location = New System.Drawing.Point(319, 357)
        Me.Buthelp.Name = "Buthelp"
        Me.Buthelp.Size = New System.Drawing.Size(75, 24)
        Me.Buthelp.TabIndex = 22
        Me.Buthelp.Text = "Giúp"
        Me.Buthelp.Values.ExtraText = ""
        Me.Buthelp.Values.Image = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Buthelp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Buthelp.Values.Text = "Giúp"
        '
        'TP
        '
        Me.TP.Dock = System.Windows.Forms.DockStyle.Top
        Me.TP.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TP.ForeColor = System.Drawing.Color.White
        Me.TP.Values.Image = Nothing
        Me.TP.Location = New System.Drawing.Point(0, 0)
        Me.TP.Name = "TP"
        Me.TP.Size = New System.Drawing.Size(544, 40)
        Me.TP.TabIndex = 23
        '
        'RunExForm
        '
        Me.AllowDrop = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(544, 394)
        Me.Controls.Add(Me.TP)
        Me.Controls.Add(Me.GBcmd)
        Me.Controls.Add(Me.Buthelp)
        Me.Controls.Add(Me.GBnonexe)
        Me.Controls.Add(Me.CbBwinstyle)
        Me.Controls.Add(Me.Lbwinstyle)
        Me.Controls.Add(Me.CbBpri)
        Me.Controls.Add(Me.Lbpri)
        Me.Controls.Add(Me.GBparam)
        Me.Controls.Add(Me.Butcancel)
        Me.Controls.Add(Me.Butrun)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RunExForm"
        Me.Text = "Run ..."
        Me.GBparam.ResumeLayout(False)
        Me.GBparam.PerformLayout()
        Me.GBnonexe.ResumeLayout(False)
        Me.GBnonexe.PerformLayout()
        Me.GBcmd.ResumeLayout(False)
        Me.GBcmd.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Butrun As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Butcancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBParameter As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents GBparam As System.Windows.Forms.GroupBox
    Private WithEvents Lbpri As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBpri As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents Lbwinstyle As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CbBwinstyle As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents GBnonexe As System.Windows.Forms.GroupBox
    Private WithEvents Butprogsl As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CbBProgram As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents CBprog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents CbBCommand As ComponentFactory.Krypton.Toolkit.KryptonComboBox
    Private WithEvents GBcmd As System.Windows.Forms.GroupBox
    Private WithEvents CBsavecmd As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBsaveparam As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBsaveprog As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents Buthelp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CBpasspath As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBcmddf As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents BDeleteCmd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BDeleteParam As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BDeleteProgram As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TP As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents ContextHelper1 As MineLor.CommonTextProvider
    Private WithEvents FormLayout1 As GroupArranger
End Class
