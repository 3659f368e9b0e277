<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class MainForm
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
        Me.components = New System.ComponentModel.Container()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.Butstart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.RBRandom = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBUSDoD = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBQuick = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBZero = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.CBRename = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.FolderBrowserDialog2 = New System.Windows.Forms.FolderBrowserDialog()
        Me.LV = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.Butdel = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.NUD = New System.Windows.Forms.NumericUpDown()
        Me.LPass = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PBtotal = New System.Windows.Forms.ProgressBar()
        Me.LProgress = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.PBfile = New System.Windows.Forms.ProgressBar()
        Me.Butstop = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.InfoBar1 = New MineLor.CommonTextProvider()
        Me.TSMIAddFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.TSMIAddFolder = New System.Windows.Forms.ToolStripMenuItem()
        Me.GBMethod = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.ButtonSpecHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.KDBAdd = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolbarStrip1 = New ToolbarStrip()
        Me.Panel1 = New System.Windows.Forms.Panel()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GBMethod.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBMethod.Panel.SuspendLayout()
        Me.GBMethod.SuspendLayout()
        Me.CMS.SuspendLayout()
        CType(Me.ToolbarStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "*.*|*.*"
        Me.OpenFileDialog.Multiselect = True
        '
        'Butstart
        '
        Me.Butstart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolbarStrip1.SetCommonText(Me.Butstart, CType(67, MineLor.CommonText))
        Me.Butstart.Location = New System.Drawing.Point(227, 437)
        Me.Butstart.Name = "Butstart"
        Me.Butstart.Size = New System.Drawing.Size(100, 25)
        Me.Butstart.TabIndex = 2
        Me.Butstart.Text = "Bắt đầu"
        Me.Butstart.Values.ExtraText = ""
        Me.Butstart.Values.Image = Nothing
        Me.Butstart.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butstart.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butstart.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butstart.Values.Text = "Bắt đầu"
        '
        'RBRandom
        '
        Me.RBRandom.Location = New System.Drawing.Point(3, 62)
        Me.RBRandom.Name = "RBRandom"
        Me.RBRandom.Size = New System.Drawing.Size(195, 20)
        Me.RBRandom.TabIndex = 9
        Me.RBRandom.Text = "Ghi đè bằng dữ liệu ngẫu nhiên"
        Me.RBRandom.Values.ExtraText = ""
        Me.RBRandom.Values.Image = Nothing
        Me.RBRandom.Values.Text = "Ghi đè bằng dữ liệu ngẫu nhiên"
        '
        'RBUSDoD
        '
        Me.RBUSDoD.Location = New System.Drawing.Point(3, 85)
        Me.RBUSDoD.Name = "RBUSDoD"
        Me.RBUSDoD.Size = New System.Drawing.Size(193, 36)
        Me.RBUSDoD.TabIndex = 8
        Me.RBUSDoD.Text = "US DoD 5220.22-M" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chậm hơn vài lần , an toàn hơn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.RBUSDoD.Values.ExtraText = ""
        Me.RBUSDoD.Values.Image = Nothing
        Me.RBUSDoD.Values.Text = "US DoD 5220.22-M" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chậm hơn vài lần , an toàn hơn" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'RBQuick
        '
        Me.RBQuick.Location = New System.Drawing.Point(3, 3)
        Me.RBQuick.Name = "RBQuick"
        Me.RBQuick.Size = New System.Drawing.Size(461, 36)
        Me.RBQuick.TabIndex = 5
        Me.RBQuick.Text = "Siêu nhanh . Cách này sẽ bịp được những chương trình phục hồi dữ liệu dựa vào" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " h" &
            "ệ thống tập tin , đừng dùng nếu bạn có yêu cầu cao"
        Me.RBQuick.Values.ExtraText = ""
        Me.RBQuick.Values.Image = Nothing
        Me.RBQuick.Values.Text = "Siêu nhanh . Cách này sẽ bịp được những chương trình phục hồi dữ liệu dựa vào" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " h" &
            "ệ thống tập tin , đừng dùng nếu bạn có yêu cầu cao"
        '
        'RBZero
        '
        Me.RBZero.Location = New System.Drawing.Point(3, 39)
        Me.RBZero.Name = "RBZero"
        Me.RBZero.Size = New System.Drawing.Size(199, 20)
        Me.RBZero.TabIndex = 6
        Me.RBZero.Text = "Ghi đè lên tập tin bằng dữ liệu 0"
        Me.RBZero.Values.ExtraText = ""
        Me.RBZero.Values.Image = Nothing
        Me.RBZero.Values.Text = "Ghi đè lên tập tin bằng dữ liệu 0"
        '
        'CBRename
        '
        Me.CBRename.Location = New System.Drawing.Point(3, 153)
        Me.CBRename.Name = "CBRename"
        Me.CBRename.Size = New System.Drawing.Size(241, 20)
        Me.CBRename.TabIndex = 7
        Me.CBRename.Text = "Đổi tên tập tin trước khi xóa , sẽ tốt hơn"
        Me.CBRename.Values.ExtraText = ""
        Me.CBRename.Values.Image = Nothing
        Me.CBRename.Values.Text = "Đổi tên tập tin trước khi xóa , sẽ tốt hơn"
        '
        'LV
        '
        Me.LV.AllowDrop = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader1})
        Me.LV.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(0, 198)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(480, 221)
        Me.LV.TabIndex = 6
        Me.LV.TileSize = New System.Drawing.Size(275, 15)
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.ToolbarStrip1.SetCommonText(Me.ColumnHeader2, CType(24, MineLor.CommonText))
        Me.ColumnHeader2.Text = "Tập tin"
        Me.ColumnHeader2.Width = 350
        '
        'ColumnHeader1
        '
        Me.ToolbarStrip1.SetCommonText(Me.ColumnHeader1, CType(66, MineLor.CommonText))
        Me.ColumnHeader1.Text = "Kích thước"
        Me.ColumnHeader1.Width = 100
        '
        'Butdel
        '
        Me.Butdel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolbarStrip1.SetBackStyle(Me.Butdel, 2)
        Me.ToolbarStrip1.SetColorStyle(Me.Butdel, 3)
        Me.ToolbarStrip1.SetCommonText(Me.Butdel, CType(53, MineLor.CommonText))
        Me.Butdel.Location = New System.Drawing.Point(121, 437)
        Me.Butdel.Name = "Butdel"
        Me.Butdel.Size = New System.Drawing.Size(100, 25)
        Me.Butdel.TabIndex = 3
        Me.Butdel.Text = "Xóa"
        Me.Butdel.Values.ExtraText = ""
        Me.Butdel.Values.Image = Nothing
        Me.Butdel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butdel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butdel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butdel.Values.Text = "Xóa"
        '
        'NUD
        '
        Me.ToolbarStrip1.SetBackStyle(Me.NUD, 1)
        Me.ToolbarStrip1.SetColorStyle(Me.NUD, 1)
        Me.NUD.Location = New System.Drawing.Point(164, 127)
        Me.NUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(75, 20)
        Me.NUD.TabIndex = 5
        Me.NUD.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'LPass
        '
        Me.ToolbarStrip1.SetBackStyle(Me.LPass, 1)
        Me.ToolbarStrip1.SetCommonText(Me.LPass, CType(55, MineLor.CommonText))
        Me.ToolbarStrip1.SetFontScaling(Me.LPass, False)
        Me.LPass.Location = New System.Drawing.Point(3, 127)
        Me.LPass.Name = "LPass"
        Me.LPass.Size = New System.Drawing.Size(155, 20)
        Me.LPass.TabIndex = 4
        Me.LPass.Text = "Số lần lặp lại quá trình xóa"
        Me.LPass.Values.ExtraText = ""
        Me.LPass.Values.Image = Nothing
        Me.LPass.Values.Text = "Số lần lặp lại quá trình xóa"
        '
        'PBtotal
        '
        Me.PBtotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolbarStrip1.SetBackStyle(Me.PBtotal, 3)
        Me.ToolbarStrip1.SetColorStyle(Me.PBtotal, 1)
        Me.PBtotal.Location = New System.Drawing.Point(110, 473)
        Me.PBtotal.Name = "PBtotal"
        Me.PBtotal.Size = New System.Drawing.Size(300, 15)
        Me.PBtotal.Step = 1
        Me.PBtotal.TabIndex = 9
        '
        'LProgress
        '
        Me.LProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolbarStrip1.SetBackStyle(Me.LProgress, 3)
        Me.LProgress.Location = New System.Drawing.Point(12, 467)
        Me.LProgress.Name = "LProgress"
        Me.LProgress.Size = New System.Drawing.Size(92, 52)
        Me.LProgress.TabIndex = 10
        Me.LProgress.Text = "Tổng quá trình" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tập" &
            " tin hiện tại"
        Me.LProgress.Values.ExtraText = ""
        Me.LProgress.Values.Image = Nothing
        Me.LProgress.Values.Text = "Tổng quá trình" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Tập" &
            " tin hiện tại"
        '
        'PBfile
        '
        Me.PBfile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolbarStrip1.SetBackStyle(Me.PBfile, 3)
        Me.ToolbarStrip1.SetColorStyle(Me.PBfile, 1)
        Me.PBfile.Location = New System.Drawing.Point(110, 504)
        Me.PBfile.Name = "PBfile"
        Me.PBfile.Size = New System.Drawing.Size(300, 15)
        Me.PBfile.Step = 1
        Me.PBfile.TabIndex = 11
        '
        'Butstop
        '
        Me.Butstop.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ToolbarStrip1.SetCommonText(Me.Butstop, CType(68, MineLor.CommonText))
        Me.Butstop.Enabled = False
        Me.Butstop.Location = New System.Drawing.Point(333, 437)
        Me.Butstop.Name = "Butstop"
        Me.Butstop.Size = New System.Drawing.Size(100, 25)
        Me.Butstop.TabIndex = 12
        Me.Butstop.Text = "Dừng lại"
        Me.Butstop.Values.ExtraText = ""
        Me.Butstop.Values.Image = Nothing
        Me.Butstop.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Butstop.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Butstop.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Butstop.Values.Text = "Dừng lại"
        '
        'TSMIAddFile
        '
        Me.ToolbarStrip1.SetCommonText(Me.TSMIAddFile, CType(24, MineLor.CommonText))
        Me.TSMIAddFile.Name = "TSMIAddFile"
        Me.TSMIAddFile.Size = New System.Drawing.Size(122, 22)
        Me.TSMIAddFile.Text = "Tập tin"
        '
        'TSMIAddFolder
        '
        Me.ToolbarStrip1.SetCommonText(Me.TSMIAddFolder, CType(26, MineLor.CommonText))
        Me.TSMIAddFolder.Name = "TSMIAddFolder"
        Me.TSMIAddFolder.Size = New System.Drawing.Size(122, 22)
        Me.TSMIAddFolder.Text = "Thư mục"
        '
        'GBMethod
        '
        Me.GBMethod.AutoSize = True
        Me.GBMethod.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.ButtonSpecHeaderGroup1})
        Me.ToolbarStrip1.SetCommonText(Me.GBMethod, CType(43, MineLor.CommonText))
        Me.GBMethod.Dock = System.Windows.Forms.DockStyle.Top
        Me.ToolbarStrip1.SetFontScaling(Me.GBMethod, False)
        Me.GBMethod.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.GBMethod.HeaderVisibleSecondary = False
        Me.GBMethod.Location = New System.Drawing.Point(0, 0)
        Me.GBMethod.Name = "GBMethod"
        '
        'GBMethod.Panel
        '
        Me.GBMethod.Panel.Controls.Add(Me.RBQuick)
        Me.GBMethod.Panel.Controls.Add(Me.RBRandom)
        Me.GBMethod.Panel.Controls.Add(Me.LPass)
        Me.GBMethod.Panel.Controls.Add(Me.NUD)
        Me.GBMethod.Panel.Controls.Add(Me.CBRename)
        Me.GBMethod.Panel.Controls.Add(Me.RBZero)
        Me.GBMethod.Panel.Controls.Add(Me.RBUSDoD)
        Me.GBMethod.Size = New System.Drawing.Size(480, 198)
        Me.GBMethod.TabIndex = 13
        Me.GBMethod.Text = "Cách xóa"
        Me.GBMethod.ValuesPrimary.Description = ""
        Me.GBMethod.ValuesPrimary.Heading = "Cách xóa"
        Me.GBMethod.ValuesPrimary.Image = Nothing
        Me.GBMethod.ValuesSecondary.Description = ""
        Me.GBMethod.ValuesSecondary.Heading = "Description"
        Me.GBMethod.ValuesSecondary.Image = Nothing
        '
        'ButtonSpecHeaderGroup1
        '
        Me.ButtonSpecHeaderGroup1.ExtraText = ""
        Me.ButtonSpecHeaderGroup1.Image = Nothing
        Me.ButtonSpecHeaderGroup1.Text = ""
        Me.ButtonSpecHeaderGroup1.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.ArrowUp
        Me.ButtonSpecHeaderGroup1.UniqueName = "C7D8430D204F4162C7D8430D204F4162"
        '
        'KDBAdd
        '
        Me.ToolbarStrip1.SetCommonText(Me.KDBAdd, CType(1, MineLor.CommonText))
        Me.KDBAdd.ContextMenuStrip = Me.CMS
        Me.KDBAdd.Location = New System.Drawing.Point(12, 437)
        Me.KDBAdd.Name = "KDBAdd"
        Me.KDBAdd.Size = New System.Drawing.Size(100, 25)
        Me.KDBAdd.TabIndex = 15
        Me.KDBAdd.Text = "Thêm"
        Me.KDBAdd.Values.ExtraText = ""
        Me.KDBAdd.Values.Image = Nothing
        Me.KDBAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.KDBAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.KDBAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.KDBAdd.Values.Text = "Thêm"
        '
        'CMS
        '
        Me.CMS.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSMIAddFile, Me.TSMIAddFolder})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(123, 48)
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.LV)
        Me.Panel1.Controls.Add(Me.GBMethod)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(480, 419)
        Me.Panel1.TabIndex = 14
        '
        'MainForm
        '
        Me.Caption.PanelVisible = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(504, 524)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.KDBAdd)
        Me.Controls.Add(Me.Butstart)
        Me.Controls.Add(Me.Butstop)
        Me.Controls.Add(Me.PBfile)
        Me.Controls.Add(Me.LProgress)
        Me.Controls.Add(Me.PBtotal)
        Me.Controls.Add(Me.Butdel)
        Me.Name = "MainForm"
        Me.RightToLeftLayout = True
        Me.Text = "SecureDelete"
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GBMethod.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMethod.Panel.ResumeLayout(False)
        Me.GBMethod.Panel.PerformLayout()
        CType(Me.GBMethod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBMethod.ResumeLayout(False)
        Me.CMS.ResumeLayout(False)
        CType(Me.ToolbarStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents Butstart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents RBQuick As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBZero As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents FolderBrowserDialog2 As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents Butdel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents NUD As System.Windows.Forms.NumericUpDown
    Private WithEvents LPass As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents LV As System.Windows.Forms.ListView
    Private WithEvents CBRename As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents PBtotal As System.Windows.Forms.ProgressBar
    Private WithEvents LProgress As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents PBfile As System.Windows.Forms.ProgressBar
    Private WithEvents Butstop As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents RBUSDoD As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBRandom As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents InfoBar1 As MineLor.CommonTextProvider
    Private WithEvents ToolbarStrip1 As ToolbarStrip
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents TSMIAddFile As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents TSMIAddFolder As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ButtonSpecHeaderGroup1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Private WithEvents GBMethod As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents Panel1 As System.Windows.Forms.Panel
    Private WithEvents KDBAdd As ComponentFactory.Krypton.Toolkit.KryptonDropButton
End Class
