Namespace Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits ThemedForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナに必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナに必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.LV = New System.Windows.Forms.ListView
        Me.LV_Empty = New System.Windows.Forms.ColumnHeader
        Me.LV_No = New System.Windows.Forms.ColumnHeader
        Me.LV_ScreenSaver = New System.Windows.Forms.ColumnHeader
        Me.LV_Path = New System.Windows.Forms.ColumnHeader
        Me.LV_DefaultAdded = New System.Windows.Forms.ColumnHeader
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CBInstall = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButAdd = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButDel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButDown = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LbInterval = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.CBRandom = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NUD = New ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
        Me.ButCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButPreview = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButConfig = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButUp = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CommonTextProvider1 = New MineLor.CommonTextProvider
        Me.LbIntro = New ComponentFactory.Krypton.Toolkit.KryptonHeader
        Me.LayoutExtender1 = New GroupArranger
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LV
        '
        Me.LV.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LV.CheckBoxes = True
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.LV_Empty, Me.LV_No, Me.LV_ScreenSaver, Me.LV_Path, Me.LV_DefaultAdded})
        Me.LV.FullRowSelect = True
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(12, 99)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(610, 313)
        Me.LV.SmallImageList = Me.ImageList1
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'LV_Empty
        '
        Me.LV_Empty.Text = ""
        Me.LV_Empty.Width = 40
        '
        'LV_No
        '
        Me.LV_No.Text = "#"
        Me.LV_No.Width = 30
        '
        'LV_ScreenSaver
        '
        Me.CommonTextProvider1.SetCommonText(Me.LV_ScreenSaver, MineLor.CommonText.Name)
        Me.LV_ScreenSaver.Text = "Tên"
        Me.LV_ScreenSaver.Width = 150
        '
        'LV_Path
        '
        Me.CommonTextProvider1.SetCommonText(Me.LV_Path, MineLor.CommonText.Path)
        Me.LV_Path.Text = "Đường dẫn"
        Me.LV_Path.Width = 250
        '
        'LV_DefaultAdded
        '
        Me.LV_DefaultAdded.Text = "Được thêm vào do mặc định"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CBInstall
        '
        Me.CBInstall.Location = New System.Drawing.Point(12, 76)
        Me.CBInstall.Name = "CBInstall"
        Me.CBInstall.Size = New System.Drawing.Size(71, 20)
        Me.CBInstall.TabIndex = 3
        Me.CBInstall.Text = "Dùng {0}"
        Me.CBInstall.Values.ExtraText = ""
        Me.CBInstall.Values.Image = Nothing
        Me.CBInstall.Values.Text = "Dùng {0}"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "*.scr|*.scr|*.exe|*.exe"
        Me.OpenFileDialog1.Multiselect = True
        '
        'ButOK
        '
        Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButOK, MineLor.CommonText.OK)
        Me.ButOK.Location = New System.Drawing.Point(416, 488)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(100, 24)
        Me.ButOK.TabIndex = 19
        Me.ButOK.Text = "Chấp nhận"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "Chấp nhận"
        '
        'ButAdd
        '
        Me.ButAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButAdd, MineLor.CommonText.Add)
        Me.ButAdd.Location = New System.Drawing.Point(12, 418)
        Me.ButAdd.Name = "ButAdd"
        Me.ButAdd.Size = New System.Drawing.Size(75, 24)
        Me.ButAdd.TabIndex = 16
        Me.ButAdd.Text = "Thêm"
        Me.ButAdd.Values.ExtraText = ""
        Me.ButAdd.Values.Image = Nothing
        Me.ButAdd.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButAdd.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButAdd.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButAdd.Values.Text = "Thêm"
        '
        'ButDel
        '
        Me.ButDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButDel, MineLor.CommonText.Delete)
        Me.ButDel.Location = New System.Drawing.Point(93, 418)
        Me.ButDel.Name = "ButDel"
        Me.ButDel.Size = New System.Drawing.Size(75, 24)
        Me.ButDel.TabIndex = 17
        Me.ButDel.Text = "Xóa"
        Me.ButDel.Values.ExtraText = ""
        Me.ButDel.Values.Image = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDel.Values.Text = "Xóa"
        '
        'ButDown
        '
        Me.ButDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButDown, MineLor.CommonText.Down)
        Me.ButDown.Location = New System.Drawing.Point(255, 418)
        Me.ButDown.Name = "ButDown"
        Me.ButDown.Size = New System.Drawing.Size(75, 24)
        Me.ButDown.TabIndex = 28
        Me.ButDown.Text = "Xuống"
        Me.ButDown.Values.ExtraText = ""
        Me.ButDown.Values.Image = Nothing
        Me.ButDown.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButDown.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButDown.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButDown.Values.Text = "Xuống"
        '
        'LbInterval
        '
        Me.LayoutExtender1.SetArrangeGroup(Me.LbInterval, 1)
        Me.LbInterval.Location = New System.Drawing.Point(3, 3)
        Me.LbInterval.Name = "LbInterval"
        Me.LbInterval.Size = New System.Drawing.Size(147, 20)
        Me.LbInterval.TabIndex = 16
        Me.LbInterval.Text = "Khoảng thời gian ( phút )"
        Me.LbInterval.Values.ExtraText = ""
        Me.LbInterval.Values.Image = Nothing
        Me.LbInterval.Values.Text = "Khoảng thời gian ( phút )"
        '
        'CBRandom
        '
        Me.CBRandom.Location = New System.Drawing.Point(3, 29)
        Me.CBRandom.Name = "CBRandom"
        Me.CBRandom.Size = New System.Drawing.Size(266, 20)
        Me.CBRandom.TabIndex = 1
        Me.CBRandom.Text = "Đổi ScreenSaver ngẫu nhiên ( 0 theo thứ tự )"
        Me.CBRandom.Values.ExtraText = ""
        Me.CBRandom.Values.Image = Nothing
        Me.CBRandom.Values.Text = "Đổi ScreenSaver ngẫu nhiên ( 0 theo thứ tự )"
        '
        'NUD
        '
        Me.LayoutExtender1.SetArrangeGroup(Me.NUD, 1)
        Me.LayoutExtender1.SetArrangeGroupIndex(Me.NUD, 1)
        Me.NUD.Location = New System.Drawing.Point(156, 2)
        Me.NUD.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.NUD.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(50, 22)
        Me.NUD.TabIndex = 15
        Me.NUD.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButCancel
        '
        Me.ButCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButCancel, MineLor.CommonText.Cancel)
        Me.ButCancel.Location = New System.Drawing.Point(522, 488)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(100, 24)
        Me.ButCancel.TabIndex = 20
        Me.ButCancel.Text = "Hủy bỏ"
        Me.ButCancel.Values.ExtraText = ""
        Me.ButCancel.Values.Image = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCancel.Values.Text = "Hủy bỏ"
        '
        'ButPreview
        '
        Me.ButPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButPreview, MineLor.CommonText.Preview)
        Me.ButPreview.Location = New System.Drawing.Point(416, 418)
        Me.ButPreview.Name = "ButPreview"
        Me.ButPreview.Size = New System.Drawing.Size(100, 24)
        Me.ButPreview.TabIndex = 22
        Me.ButPreview.Text = "Xem thử"
        Me.ButPreview.Values.ExtraText = ""
        Me.ButPreview.Values.Image = Nothing
        Me.ButPreview.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButPreview.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButPreview.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButPreview.Values.Text = "Xem thử"
        '
        'ButConfig
        '
        Me.ButConfig.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButConfig, MineLor.CommonText.Options)
        Me.ButConfig.Location = New System.Drawing.Point(522, 418)
        Me.ButConfig.Name = "ButConfig"
        Me.ButConfig.Size = New System.Drawing.Size(100, 24)
        Me.ButConfig.TabIndex = 23
        Me.ButConfig.Text = "Lựa chọn"
        Me.ButConfig.Values.ExtraText = ""
        Me.ButConfig.Values.Image = Nothing
        Me.ButConfig.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButConfig.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButConfig.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButConfig.Values.Text = "Lựa chọn"
        '
        'ButUp
        '
        Me.ButUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CommonTextProvider1.SetCommonText(Me.ButUp, MineLor.CommonText.Up)
        Me.ButUp.Location = New System.Drawing.Point(174, 418)
        Me.ButUp.Name = "ButUp"
        Me.ButUp.Size = New System.Drawing.Size(75, 24)
        Me.ButUp.TabIndex = 27
        Me.ButUp.Text = "Lên"
        Me.ButUp.Values.ExtraText = ""
        Me.ButUp.Values.Image = Nothing
        Me.ButUp.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButUp.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButUp.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButUp.Values.Text = "Lên"
        '
        'LbIntro
        '
        Me.LbIntro.Dock = System.Windows.Forms.DockStyle.Top
        Me.LbIntro.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.DockInactive
        Me.LbIntro.Location = New System.Drawing.Point(0, 0)
        Me.LbIntro.Name = "LbIntro"
        Me.LbIntro.Size = New System.Drawing.Size(634, 54)
        Me.LbIntro.TabIndex = 31
        Me.LbIntro.Text = resources.GetString("LbIntro.Text")
        Me.LbIntro.Values.Description = ""
        Me.LbIntro.Values.Heading = resources.GetString("LbIntro.Values.Heading")
        Me.LbIntro.Values.Image = Nothing
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.CBRandom)
        Me.Panel1.Controls.Add(Me.LbInterval)
        Me.Panel1.Controls.Add(Me.NUD)
        Me.Panel1.Location = New System.Drawing.Point(12, 448)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(398, 64)
        Me.Panel1.TabIndex = 32
        '
        'MainForm
        '
        Me.FormSettings.Enabled = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(634, 524)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.LbIntro)
        Me.Controls.Add(Me.CBInstall)
        Me.Controls.Add(Me.LV)
        Me.Controls.Add(Me.ButConfig)
        Me.Controls.Add(Me.ButPreview)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.ButDel)
        Me.Controls.Add(Me.ButAdd)
        Me.Controls.Add(Me.ButDown)
        Me.Controls.Add(Me.ButUp)
        Me.MinimumSize = New System.Drawing.Size(650, 560)
        Me.Name = "MainForm"
        Me.Text = "ScreenSaver Randomizer"
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents NUD As ComponentFactory.Krypton.Toolkit.KryptonNumericUpDown
    Private WithEvents LV_Empty As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_No As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_ScreenSaver As System.Windows.Forms.ColumnHeader
    Private WithEvents LV_Path As System.Windows.Forms.ColumnHeader
    Private WithEvents LV As System.Windows.Forms.ListView
    Private WithEvents ButCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButDel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LbInterval As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents CBRandom As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents CBInstall As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Private WithEvents ButAdd As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButDown As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButPreview As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButConfig As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LV_DefaultAdded As System.Windows.Forms.ColumnHeader
    Private WithEvents CommonTextProvider1 As MineLor.CommonTextProvider
    Private WithEvents ButUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LbIntro As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents LayoutExtender1 As GroupArranger
    Private WithEvents Panel1 As System.Windows.Forms.Panel

End Class
End Namespace
