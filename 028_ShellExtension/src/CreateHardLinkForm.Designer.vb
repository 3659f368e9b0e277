Imports MineLor

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CreateHardLinkForm
    Inherits BaseForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.LV = New ColumnListView()
        Me.CHPath = New System.Windows.Forms.ColumnHeader()
        Me.CHType = New System.Windows.Forms.ColumnHeader()
        Me.CMS = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MIsla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIdsla = New System.Windows.Forms.ToolStripMenuItem()
        Me.MIdel = New System.Windows.Forms.ToolStripMenuItem()
        Me.CM = New System.Windows.Forms.ImageList(Me.components)
        Me.Lbdest = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        Me.TBDestination = New ComponentFactory.Krypton.Toolkit.KryptonTextBox()
        Me.BDestination = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.FBD = New System.Windows.Forms.FolderBrowserDialog()
        Me.BStart = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.CB1 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.CB2 = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.MenuCommands = New MineLor.CommonTextProvider()
        Me.AppStatus = New GroupArranger()
        Me.CMS.SuspendLayout()
        DirectCast(Me.LV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.CHPath, Me.CHType})
        Me.LV.ContextMenuStrip = Me.CMS
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 12)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(452, 216)
        Me.LV.SmallImageList = Me.CM
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'CHPath
        '
        Me.MenuCommands.SetCommonText(Me.CHPath, CommonText.Path)
        Me.CHPath.Text = "Đường dẫn"
        Me.CHPath.Width = 300
        '
        'CHType
        '
        Me.MenuCommands.SetCommonText(Me.CHType, CommonText.IsDirectory)
        Me.CHType.Text = "Là thư mục"
        Me.CHType.Width = 100
        '
        'CMS
        '
        Me.CMS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MIsla, Me.MIdsla, Me.MIdel})
        Me.CMS.Name = "CMS"
        Me.CMS.Size = New System.Drawing.Size(124, 70)
        '
        'MIsla
        '
        Me.MIsla.Name = "MIsla"
        Me.MIsla.Size = New System.Drawing.Size(123, 22)
        Me.MIsla.Text = "Chọn hết"
        '
        'MIdsla
        '
        Me.MIdsla.Name = "MIdsla"
        Me.MIdsla.Size = New System.Drawing.Size(123, 22)
        Me.MIdsla.Text = "Bỏ hết"
        '
        'MIdel
        '
        Me.MIdel.Name = "MIdel"
        Me.MIdel.Size = New System.Drawing.Size(123, 22)
        Me.MIdel.Text = "Xóa"
        '
        'CM
        '
        Me.CM.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.CM.ImageSize = New System.Drawing.Size(16, 16)
        Me.CM.TransparentColor = System.Drawing.Color.Transparent
        '
        'Lbdest
        '
        Me.Lbdest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AppStatus.SetArrangeGroup(Me.Lbdest, 1)
        Me.MenuCommands.SetCommonText(Me.Lbdest, CommonText.Destination)
        Me.Lbdest.Location = New System.Drawing.Point(12, 241)
        Me.Lbdest.Name = "Lbdest"
        Me.Lbdest.Size = New System.Drawing.Size(35, 22)
        Me.Lbdest.TabIndex = 3
        Me.Lbdest.Text = "Đích"
        Me.Lbdest.Values.ExtraText = ""
        Me.Lbdest.Values.Image = Nothing
        Me.Lbdest.Values.Text = "Đích"
        '
        'TBDestination
        '
        Me.TBDestination.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AppStatus.SetArrangeGroup(Me.TBDestination, 1)
        Me.AppStatus.SetArrangeGroupIndex(Me.TBDestination, 1)
        Me.TBDestination.Location = New System.Drawing.Point(53, 241)
        Me.TBDestination.Name = "TBDestination"
        Me.TBDestination.Size = New System.Drawing.Size(350, 20)
        Me.TBDestination.TabIndex = 4
        '
        'BDestination
        '
        Me.BDestination.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AppStatus.SetArrangeGroup(Me.BDestination, 1)
        Me.AppStatus.SetArrangeGroupIndex(Me.BDestination, 2)
        Me.MenuCommands.SetCommonText(Me.BDestination, CommonText.Browse)
        Me.MenuCommands.SetShowText(Me.BDestination, False)
        Me.BDestination.Location = New System.Drawing.Point(409, 239)
        Me.BDestination.Name = "BDestination"
        Me.BDestination.Size = New System.Drawing.Size(25, 25)
        Me.BDestination.TabIndex = 5
        Me.BDestination.Values.ExtraText = ""
        Me.BDestination.Values.Image = Nothing
        Me.BDestination.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BDestination.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BDestination.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BDestination.Values.Text = ""
        '
        'BStart
        '
        Me.BStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MenuCommands.SetCommonText(Me.BStart, CommonText.Start)
        Me.BStart.Location = New System.Drawing.Point(12, 328)
        Me.BStart.Name = "BStart"
        Me.BStart.Size = New System.Drawing.Size(100, 24)
        Me.BStart.TabIndex = 6
        Me.BStart.Text = "Bắt đầu"
        Me.BStart.Values.ExtraText = ""
        Me.BStart.Values.Image = Nothing
        Me.BStart.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BStart.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BStart.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BStart.Values.Text = "Bắt đầu"
        '
        'CB1
        '
        Me.CB1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB1.Location = New System.Drawing.Point(12, 267)
        Me.CB1.Name = "CB1"
        Me.CB1.Size = New System.Drawing.Size(179, 22)
        Me.CB1.TabIndex = 9
        Me.CB1.Text = "Tạo HardLink cho các tập tin"
        Me.CB1.Values.ExtraText = ""
        Me.CB1.Values.Image = Nothing
        Me.CB1.Values.Text = "Tạo HardLink cho các tập tin"
        '
        'CB2
        '
        Me.CB2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CB2.Location = New System.Drawing.Point(12, 290)
        Me.CB2.Name = "CB2"
        Me.CB2.Size = New System.Drawing.Size(282, 22)
        Me.CB2.TabIndex = 10
        Me.CB2.Text = "Tạo HardLink cho các tập tin trong các thư mục"
        Me.CB2.Values.ExtraText = ""
        Me.CB2.Values.Image = Nothing
        Me.CB2.Values.Text = "Tạo HardLink cho các tập tin trong các thư mục"
        '
        'CreateHardLinkForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(484, 364)
        Me.Controls.Add(Me.CB2)
        Me.Controls.Add(Me.CB1)
        Me.Controls.Add(Me.BDestination)
        Me.Controls.Add(Me.BStart)
        Me.Controls.Add(Me.TBDestination)
        Me.Controls.Add(Me.Lbdest)
        Me.Controls.Add(Me.LV)
        Me.FormSettings.RememberLocation = True
        Me.FormSettings.RememberSize = True
        Me.FormSettings.RememberState = True
        Me.FormSettings.RememberTab = True
        Me.FormSettings.RememberColumns = True
        Me.FormSettings.RememberSplitter = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 400)
        Me.Name = "CreateHardLinkForm"
        Me.Text = "Create HardLink"
        Me.CMS.ResumeLayout(False)
        DirectCast(Me.LV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private FBD As System.Windows.Forms.FolderBrowserDialog
    Private WithEvents LV As ColumnListView
    Private WithEvents CHPath As System.Windows.Forms.ColumnHeader
    Private WithEvents CHType As System.Windows.Forms.ColumnHeader
    Private WithEvents Lbdest As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TBDestination As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents BDestination As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents BStart As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CMS As System.Windows.Forms.ContextMenuStrip
    Private WithEvents MIdel As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CM As System.Windows.Forms.ImageList
    Private WithEvents MIsla As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents MIdsla As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CB1 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CB2 As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents MenuCommands As MineLor.CommonTextProvider
    Private WithEvents AppStatus As GroupArranger
End Class
