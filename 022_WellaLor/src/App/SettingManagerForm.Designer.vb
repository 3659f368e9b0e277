Imports c.c
Imports Localization

Namespace App
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SettingManagerForm
    Inherits FormBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose2(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose2(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.Tb_name = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.Lv_Saveaspath = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TBnote = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.LbSave = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.ButExplr = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButView = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.LV = New SettingsListView
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.Lv_del = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lv_loadbkup = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.Lv_saveasname = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.TB_BackuPath = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButBrowsePath = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny
        Me.Dlg_BrowseBackupFile = New System.Windows.Forms.OpenFileDialog
        Me.But_LoadBackupPath = New ContainerPanel
        Me.KryptonHeaderGroup1 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.KryptonHeaderGroup2 = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        Me.But_Loadfrompath = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup1.Panel.SuspendLayout()
        Me.KryptonHeaderGroup1.SuspendLayout()
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.KryptonHeaderGroup2.Panel.SuspendLayout()
        Me.KryptonHeaderGroup2.SuspendLayout()
        CType(Me.But_Loadfrompath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.But_Loadfrompath.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.But_Loadfrompath.Panel.SuspendLayout()
        Me.But_Loadfrompath.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(308, 30)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bạn chọn tên , những setting có trong WellaLor sẽ được lưu trong thư mục chứa chươn" & _
            "g trình"
        Me.Label1.Values.ExtraText = ""
        Me.Label1.Values.Image = Nothing
        Me.Label1.Values.Text = "Bạn chọn tên , những setting có trong WellaLor sẽ được lưu trong thư mục chứa chươn" & _
            "g trình"
        '
        'Tb_name
        '
        Me.Tb_name.Location = New System.Drawing.Point(80, 4)
        Me.Tb_name.Name = "TB"
        Me.Tb_name.Size = New System.Drawing.Size(250, 22)
        Me.Tb_name.TabIndex = 1
        '
        'Lv_Saveaspath
        '
        Me.TextLocalizer.SetCommonText(Me.Lv_Saveaspath, CommonText.Save)
        Me.Lv_Saveaspath.Location = New System.Drawing.Point(336, 16)
        Me.Lv_Saveaspath.Name = "Butsave"
        Me.Lv_Saveaspath.Size = New System.Drawing.Size(75, 24)
        Me.Lv_Saveaspath.TabIndex = 2
        Me.Lv_Saveaspath.Text = "Lưu"
        Me.Lv_Saveaspath.Values.ExtraText = ""
        Me.Lv_Saveaspath.Values.Image = Nothing
        Me.Lv_Saveaspath.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Lv_Saveaspath.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Lv_Saveaspath.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Lv_Saveaspath.Values.Text = "Lưu"
        '
        'TBnote
        '
        Me.TBnote.Location = New System.Drawing.Point(80, 33)
        Me.TBnote.Name = "TBnote"
        Me.TBnote.Size = New System.Drawing.Size(250, 22)
        Me.TBnote.TabIndex = 4
        '
        'LbSave
        '
        Me.LbSave.Location = New System.Drawing.Point(3, 3)
        Me.LbSave.Name = "LbSave"
        Me.LbSave.Size = New System.Drawing.Size(62, 52)
        Me.LbSave.TabIndex = 5
        Me.LbSave.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chú thích"
        Me.LbSave.Values.ExtraText = ""
        Me.LbSave.Values.Image = Nothing
        Me.LbSave.Values.Text = "Tên" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chú thích"
        '
        'ButExplr
        '
        Me.TextLocalizer.SetCommonText(Me.ButExplr, CommonText.Browse)
        Me.ButExplr.Location = New System.Drawing.Point(291, 166)
        Me.ButExplr.Name = "ButExplr"
        Me.ButExplr.Size = New System.Drawing.Size(75, 24)
        Me.ButExplr.TabIndex = 4
        Me.ButExplr.Text = "Duyệt"
        Me.ButExplr.Values.ExtraText = ""
        Me.ButExplr.Values.Image = Nothing
        Me.ButExplr.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButExplr.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButExplr.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButExplr.Values.Text = "Duyệt"
        '
        'ButView
        '
        Me.TextLocalizer.SetCommonText(Me.ButView, CommonText.View)
        Me.ButView.Location = New System.Drawing.Point(210, 166)
        Me.ButView.Name = "ButView"
        Me.ButView.Size = New System.Drawing.Size(75, 24)
        Me.ButView.TabIndex = 3
        Me.ButView.Text = "Xem"
        Me.ButView.Values.ExtraText = ""
        Me.ButView.Values.Image = Nothing
        Me.ButView.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButView.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButView.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButView.Values.Text = "Xem"
        '
        'LV
        '
        Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader1})
        Me.LV.FullRowSelect = True
        Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.LV.HideSelection = False
        Me.LV.Location = New System.Drawing.Point(3, 3)
        Me.LV.Name = "LV"
        Me.LV.Size = New System.Drawing.Size(408, 157)
        Me.LV.TabIndex = 2
        Me.LV.UseCompatibleStateImageBehavior = False
        Me.LV.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader2
        '
        Me.TextLocalizer.SetCommonText(Me.ColumnHeader2, CommonText.Name)
        Me.ColumnHeader2.Text = "Tên"
        Me.ColumnHeader2.Width = 100
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Thời gian tạo"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.TextLocalizer.SetCommonText(Me.ColumnHeader4, CommonText.Comment)
        Me.ColumnHeader4.Text = "Chú thích"
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Phiên bản"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Số lượng settings"
        '
        'Lv_del
        '
        Me.TextLocalizer.SetCommonText(Me.Lv_del, CommonText.Delete)
        Me.Lv_del.Location = New System.Drawing.Point(119, 166)
        Me.Lv_del.Name = "Butdel"
        Me.Lv_del.Size = New System.Drawing.Size(85, 24)
        Me.Lv_del.TabIndex = 1
        Me.Lv_del.Text = "Xóa"
        Me.Lv_del.Values.ExtraText = ""
        Me.Lv_del.Values.Image = Nothing
        Me.Lv_del.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Lv_del.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Lv_del.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Lv_del.Values.Text = "Xóa"
        '
        'Lv_loadbkup
        '
        Me.TextLocalizer.SetCommonText(Me.Lv_loadbkup, CommonText.Load)
        Me.Lv_loadbkup.Location = New System.Drawing.Point(28, 166)
        Me.Lv_loadbkup.Name = "Butload"
        Me.Lv_loadbkup.Size = New System.Drawing.Size(85, 24)
        Me.Lv_loadbkup.TabIndex = 0
        Me.Lv_loadbkup.Text = "Nạp"
        Me.Lv_loadbkup.Values.ExtraText = ""
        Me.Lv_loadbkup.Values.Image = Nothing
        Me.Lv_loadbkup.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Lv_loadbkup.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Lv_loadbkup.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Lv_loadbkup.Values.Text = "Nạp"
        '
        'Lv_saveasname
        '
        Me.TextLocalizer.SetCommonText(Me.Lv_saveasname, CommonText.Load)
        Me.Lv_saveasname.Location = New System.Drawing.Point(336, 4)
        Me.Lv_saveasname.Name = "ButLoad2"
        Me.Lv_saveasname.Size = New System.Drawing.Size(75, 24)
        Me.Lv_saveasname.TabIndex = 3
        Me.Lv_saveasname.Values.ExtraText = ""
        Me.Lv_saveasname.Values.Image = Nothing
        Me.Lv_saveasname.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.Lv_saveasname.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.Lv_saveasname.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.Lv_saveasname.Values.Text = ""
        '
        'TB_BackuPath
        '
        Me.TB_BackuPath.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.ButBrowsePath})
        Me.TB_BackuPath.Location = New System.Drawing.Point(3, 5)
        Me.TB_BackuPath.Name = "TBload"
        Me.TB_BackuPath.Size = New System.Drawing.Size(327, 26)
        Me.TB_BackuPath.TabIndex = 2
        '
        'ButBrowsePath
        '
        Me.TextLocalizer.SetCommonText(Me.ButBrowsePath, CommonText.Open)
        Me.ButBrowsePath.ExtraText = ""
        Me.ButBrowsePath.Image = Nothing
        Me.ButBrowsePath.Text = "Mở"
        Me.ButBrowsePath.ToolTipImage = Nothing
        Me.ButBrowsePath.UniqueName = "53EABCFB783C45E353EABCFB783C45E3"
        '
        'Dlg_BrowseBackupFile
        '
        Me.Dlg_BrowseBackupFile.Filter = "*.xml ; *.AllUser.xml|*.xml"
        '
        'KryptonHeaderGroup1
        '
        Me.TextLocalizer.SetCommonText(Me.KryptonHeaderGroup1, CommonText.Save)
        Me.KryptonHeaderGroup1.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup1.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup1.Location = New System.Drawing.Point(12, 12)
        Me.KryptonHeaderGroup1.Name = "KryptonHeaderGroup1"
        '
        'KryptonHeaderGroup1.Panel
        '
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.Tb_name)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.LbSave)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.Lv_Saveaspath)
        Me.KryptonHeaderGroup1.Panel.Controls.Add(Me.TBnote)
        Me.KryptonHeaderGroup1.Size = New System.Drawing.Size(420, 85)
        Me.KryptonHeaderGroup1.TabIndex = 6
        Me.KryptonHeaderGroup1.Text = "Lưu"
        Me.KryptonHeaderGroup1.ValuesPrimary.Description = ""
        Me.KryptonHeaderGroup1.ValuesPrimary.Heading = "Lưu"
        Me.KryptonHeaderGroup1.ValuesPrimary.Image = Nothing
        Me.KryptonHeaderGroup1.ValuesSecondary.Description = ""
        Me.KryptonHeaderGroup1.ValuesSecondary.Heading = "Description"
        Me.KryptonHeaderGroup1.ValuesSecondary.Image = Nothing
        '
        'KryptonHeaderGroup2
        '
        Me.TextLocalizer.SetCommonText(Me.KryptonHeaderGroup2, CommonText.Load)
        Me.KryptonHeaderGroup2.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.KryptonHeaderGroup2.HeaderVisibleSecondary = False
        Me.KryptonHeaderGroup2.Location = New System.Drawing.Point(12, 103)
        Me.KryptonHeaderGroup2.Name = "KryptonHeaderGroup2"
        '
        'KryptonHeaderGroup2.Panel
        '
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.ButExplr)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.LV)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.ButView)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Lv_loadbkup)
        Me.KryptonHeaderGroup2.Panel.Controls.Add(Me.Lv_del)
        Me.KryptonHeaderGroup2.Size = New System.Drawing.Size(420, 220)
        Me.KryptonHeaderGroup2.TabIndex = 7
        Me.KryptonHeaderGroup2.Text = "Nạp"
        Me.KryptonHeaderGroup2.ValuesPrimary.Description = ""
        Me.KryptonHeaderGroup2.ValuesPrimary.Heading = "Nạp"
        Me.KryptonHeaderGroup2.ValuesPrimary.Image = Nothing
        Me.KryptonHeaderGroup2.ValuesSecondary.Description = ""
        Me.KryptonHeaderGroup2.ValuesSecondary.Heading = "Description"
        Me.KryptonHeaderGroup2.ValuesSecondary.Image = Nothing
        '
        'But_Loadfrompath
        '
        Me.TextLocalizer.SetCommonText(Me.But_Loadfrompath, CommonText.Load)
        Me.But_Loadfrompath.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.But_Loadfrompath.HeaderVisibleSecondary = False
        Me.But_Loadfrompath.Location = New System.Drawing.Point(12, 329)
        Me.But_Loadfrompath.Name = "GB3"
        '
        'But_Loadfrompath.Panel
        '
        Me.But_Loadfrompath.Panel.Controls.Add(Me.Lv_saveasname)
        Me.But_Loadfrompath.Panel.Controls.Add(Me.TB_BackuPath)
        Me.But_Loadfrompath.Size = New System.Drawing.Size(420, 55)
        Me.But_Loadfrompath.TabIndex = 8
        Me.But_Loadfrompath.Text = "Nạp từ vị trí khác"
        Me.But_Loadfrompath.ValuesPrimary.Description = ""
        Me.But_Loadfrompath.ValuesPrimary.Heading = "Nạp từ vị trí khác"
        Me.But_Loadfrompath.ValuesPrimary.Image = Nothing
        Me.But_Loadfrompath.ValuesSecondary.Description = ""
        Me.But_Loadfrompath.ValuesSecondary.Heading = "Description"
        Me.But_Loadfrompath.ValuesSecondary.Image = Nothing
        '
        'SettingManagerForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(444, 394)
        Me.TextLocalizer.SetCommonText(Me, CommonText.Save)
        Me.Controls.Add(Me.But_Loadfrompath)
        Me.Controls.Add(Me.KryptonHeaderGroup2)
        Me.Controls.Add(Me.KryptonHeaderGroup1)
        Me.TextLocalizer.SetAutoLocalize(Me, False)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SettingManagerForm"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Save / Load settings"
        CType(Me.KryptonHeaderGroup1.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.Panel.ResumeLayout(False)
        Me.KryptonHeaderGroup1.Panel.PerformLayout()
        CType(Me.KryptonHeaderGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup1.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.Panel.ResumeLayout(False)
        CType(Me.KryptonHeaderGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.KryptonHeaderGroup2.ResumeLayout(False)
        CType(Me.But_Loadfrompath.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.But_Loadfrompath.Panel.ResumeLayout(False)
        Me.But_Loadfrompath.Panel.PerformLayout()
        CType(Me.But_Loadfrompath, System.ComponentModel.ISupportInitialize).EndInit()
        Me.But_Loadfrompath.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents Tb_name As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents Lv_Saveaspath As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents TBnote As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents LV As SettingsListView
    Private WithEvents Lv_loadbkup As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents Lv_del As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents LbSave As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents Lv_saveasname As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Private WithEvents TB_BackuPath As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButBrowsePath As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Private WithEvents Dlg_BrowseBackupFile As System.Windows.Forms.OpenFileDialog
    Private WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Private WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Private WithEvents But_LoadBackupPath As ContainerPanel
    Private WithEvents ButView As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButExplr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents KryptonHeaderGroup1 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents KryptonHeaderGroup2 As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Private WithEvents But_Loadfrompath As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
End Class
End Namespace
