Imports ComponentFactory.Krypton.Toolkit

Namespace UninstallManager
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class UninstallForm
	Inherits BaseForm
	
	#Region "Component Forms"
	Private components As System.ComponentModel.IContainer
	
	Private WithEvents LV1 As App.Controls.ColumnListView
	Private WithEvents ButDel As KryptonButton
	Private WithEvents c1 As System.Windows.Forms.ColumnHeader
	Private WithEvents c2 As System.Windows.Forms.ColumnHeader
	Private WithEvents ButUninstall As KryptonButton
	Private WithEvents ButRefresh As KryptonButton
	Private WithEvents LML As System.Windows.Forms.ImageList
	Private WithEvents ButOK As KryptonButton
	Private WithEvents TBcmd As System.Windows.Forms.TextBox
	Private WithEvents TBname As System.Windows.Forms.TextBox
	Private WithEvents TC As App.Controls.RibbonTabControl
	Private WithEvents TP1 As System.Windows.Forms.TabPage
	Private WithEvents TP2 As System.Windows.Forms.TabPage
	Private WithEvents LV2 As App.Controls.ColumnListView
	Private WithEvents c3 As System.Windows.Forms.ColumnHeader
	Private WithEvents nr As MineLor.CommonTextProvider
	#End Region
	
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing Then
			If components IsNot Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(disposing)
	End Sub
	
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.LV1 = New App.Controls.ColumnListView
		Me.c1 = New System.Windows.Forms.ColumnHeader
		Me.c2 = New System.Windows.Forms.ColumnHeader
		Me.LML = New System.Windows.Forms.ImageList(Me.components)
		Me.ButDel = New KryptonButton
		Me.ButUninstall = New KryptonButton
		Me.ButRefresh = New KryptonButton
		Me.ButOK = New KryptonButton
		Me.TBcmd = New System.Windows.Forms.TextBox
		Me.TBname = New System.Windows.Forms.TextBox
		Me.TC = New App.Controls.RibbonTabControl
		Me.TP1 = New System.Windows.Forms.TabPage
		Me.TP2 = New System.Windows.Forms.TabPage
		Me.LV2 = New App.Controls.ColumnListView
		Me.c3 = New System.Windows.Forms.ColumnHeader
		Me.nr = New MineLor.CommonTextProvider
		Me.LV1.SuspendLayout
		Me.TP1.SuspendLayout
		Me.TP2.SuspendLayout
		Me.SuspendLayout
		'
		'LV1
		'
		Me.LV1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.c1, Me.c2})
		Me.LV1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LV1.FullRowSelect = true
		Me.LV1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.LV1.HideSelection = false
		Me.LV1.Location = New System.Drawing.Point(0, 0)
		Me.LV1.Name = "LV1"
		Me.LV1.Size = New System.Drawing.Size(525, 342)
		Me.LV1.SmallImageList = Me.LML
		Me.LV1.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.LV1.TabIndex = 1
		Me.LV1.UseCompatibleStateImageBehavior = false
		Me.LV1.View = System.Windows.Forms.View.Details
		Me.nr.SetCommonText(Me.c1, MineLor.CommonText.ProgramName)
		Me.c1.Text = "Tên chương trình"
		Me.c1.Width = 145
		Me.nr.SetCommonText(Me.c2, MineLor.CommonText.Command)
		Me.c2.Text = "Command"
		Me.c2.Width = 328
		'
		'LML
		'
		Me.LML.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
		Me.LML.ImageSize = New System.Drawing.Size(16, 16)
		Me.LML.TransparentColor = System.Drawing.Color.Transparent
		'
		'ButDel
		'
		Me.ButDel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.nr.SetCommonText(Me.ButDel, MineLor.CommonText.Delete)
		Me.ButDel.Location = New System.Drawing.Point(195, 432)
		Me.ButDel.Name = "ButDel"
		Me.ButDel.Size = New System.Drawing.Size(100, 24)
		Me.ButDel.TabIndex = 2
		Me.ButDel.Text = "Xóa"
		Me.ButDel.Values.ExtraText = ""
		Me.ButDel.Values.Image = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButDel.Values.Text = "Xóa"
		'
		'ButUninstall
		'
		Me.ButUninstall.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.ButUninstall.Location = New System.Drawing.Point(89, 432)
		Me.ButUninstall.Name = "ButUninstall"
		Me.ButUninstall.Size = New System.Drawing.Size(100, 24)
		Me.ButUninstall.TabIndex = 4
		Me.ButUninstall.Text = "Uninstall"
		Me.ButUninstall.Values.ExtraText = ""
		Me.ButUninstall.Values.Image = Nothing
		Me.ButUninstall.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButUninstall.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButUninstall.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButUninstall.Values.Text = "Uninstall"
		'
		'ButRefresh
		'
		Me.ButRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.nr.SetCommonText(Me.ButRefresh, MineLor.CommonText.Refresh)
		Me.ButRefresh.Location = New System.Drawing.Point(301, 432)
		Me.ButRefresh.Name = "ButRefresh"
		Me.ButRefresh.Size = New System.Drawing.Size(100, 24)
		Me.ButRefresh.TabIndex = 5
		Me.ButRefresh.Text = "Làm tươi"
		Me.ButRefresh.Values.ExtraText = ""
		Me.ButRefresh.Values.Image = Nothing
		Me.ButRefresh.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButRefresh.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButRefresh.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButRefresh.Values.Text = "Làm tươi"
		'
		'ButOK
		'
		Me.ButOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.nr.SetCommonText(Me.ButOK, MineLor.CommonText.Accept)
		Me.ButOK.Location = New System.Drawing.Point(409, 388)
		Me.ButOK.Name = "ButOK"
		Me.ButOK.Size = New System.Drawing.Size(100, 24)
		Me.ButOK.TabIndex = 8
		Me.ButOK.Text = "Chấp nhận"
		Me.ButOK.Values.ExtraText = ""
		Me.ButOK.Values.Image = Nothing
		Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButOK.Values.Text = "Chấp nhận"
		'
		'TBcmd
		'
		Me.TBcmd.AcceptsReturn = true
		Me.TBcmd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.TBcmd.Location = New System.Drawing.Point(14, 403)
		Me.TBcmd.Name = "TBcmd"
		Me.TBcmd.Size = New System.Drawing.Size(389, 20)
		Me.TBcmd.TabIndex = 7
		'
		'TBname
		'
		Me.TBname.AcceptsReturn = true
		Me.TBname.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
		Me.TBname.Location = New System.Drawing.Point(14, 377)
		Me.TBname.Name = "TBname"
		Me.TBname.Size = New System.Drawing.Size(389, 20)
		Me.TBname.TabIndex = 9
		'
		'TC
		'
		Me.TC.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
		Me.TC.Controls.Add(Me.TP1)
		Me.TC.Controls.Add(Me.TP2)
		Me.TC.Location = New System.Drawing.Point(0, 0)
		Me.TC.Name = "TC"
		Me.TC.SelectedIndex = 0
		Me.TC.Size = New System.Drawing.Size(533, 371)
		Me.TC.TabIndex = 10
		'
		'TP1
		'
		Me.TP1.Controls.Add(Me.LV1)
		Me.TP1.Location = New System.Drawing.Point(4, 25)
		Me.TP1.Name = "TP1"
		Me.TP1.Size = New System.Drawing.Size(525, 342)
		Me.TP1.TabIndex = 0
		Me.TP1.Text = "1"
		'
		'TP2
		'
		Me.TP2.Controls.Add(Me.LV2)
		Me.TP2.Location = New System.Drawing.Point(4, 25)
		Me.TP2.Name = "TP2"
		Me.TP2.Size = New System.Drawing.Size(525, 342)
		Me.TP2.TabIndex = 1
		Me.TP2.Text = "2"
		'
		'LV2
		'
		Me.LV2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.c3})
		Me.LV2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.LV2.FullRowSelect = true
		Me.LV2.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.LV2.HideSelection = false
		Me.LV2.Location = New System.Drawing.Point(0, 0)
		Me.LV2.Name = "LV2"
		Me.LV2.Size = New System.Drawing.Size(525, 342)
		Me.LV2.SmallImageList = Me.LML
		Me.LV2.Sorting = System.Windows.Forms.SortOrder.Ascending
		Me.LV2.TabIndex = 2
		Me.LV2.UseCompatibleStateImageBehavior = false
		Me.LV2.View = System.Windows.Forms.View.Details
		Me.nr.SetCommonText(Me.c3, MineLor.CommonText.ProgramName)
		Me.c3.Text = "Tên chương trình"
		Me.c3.Width = 465
		'
		'UninstallForm
		'
		Me.FormSettings.Enabled = true
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(534, 464)
		Me.Controls.Add(Me.TC)
		Me.Controls.Add(Me.ButRefresh)
		Me.Controls.Add(Me.ButOK)
		Me.Controls.Add(Me.TBcmd)
		Me.Controls.Add(Me.TBname)
		Me.Controls.Add(Me.ButUninstall)
		Me.Controls.Add(Me.ButDel)
		Me.Name = "MainForm"
		Me.Text = "Uninstall Manager"
		Me.LV1.ResumeLayout(false)
		Me.TP1.ResumeLayout(false)
		Me.TP2.ResumeLayout(false)
		Me.ResumeLayout(false)
		Me.PerformLayout
		
	End Sub
	
End Class
End Namespace
