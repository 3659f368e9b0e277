<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MiscForm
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
		Me.Lb1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
		Me.LV = New CheckListView
		Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
		Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
		Me.LLbShortcut = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
		Me.LLbRun = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
		Me.ContextHelper1 = New ContextHelper
		Me.SuspendLayout()
		'
		'Lb1
		'
		Me.Lb1.Location = New System.Drawing.Point(12, 9)
		Me.Lb1.Name = "Lb1"
		Me.Lb1.Size = New System.Drawing.Size(336, 36)
		Me.Lb1.TabIndex = 0
		Me.Lb1.Text = "Đây là vài chương trình nhỏ mà có thể sẽ có ích" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chi tiết về Command Line , coi trong Help.ch" & _
			"m ( tiếng Anh )"
		Me.Lb1.Values.ExtraText = ""
		Me.Lb1.Values.Image = Nothing
		Me.Lb1.Values.Text = "Đây là vài chương trình nhỏ mà có thể sẽ có ích" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Chi tiết về Command Line , coi trong Help.ch" & _
			"m ( tiếng Anh )"
		'
		'LV
		'
		Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
		Me.LV.FullRowSelect = True
		Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
		Me.LV.HideSelection = False
		Me.LV.Location = New System.Drawing.Point(12, 47)
		Me.LV.MultiSelect = False
		Me.LV.Name = "LV"
		Me.LV.Size = New System.Drawing.Size(370, 100)
		Me.LV.TabIndex = 1
		Me.LV.UseCompatibleStateImageBehavior = False
		Me.LV.View = System.Windows.Forms.View.Details
		'
		'ColumnHeader1
		'
		Me.ContextHelper1.SetCommonText(Me.ColumnHeader1, MineLor.CommonText.Name)
		Me.ColumnHeader1.Text = "Tên"
		Me.ColumnHeader1.Width = 200
		'
		'ColumnHeader2
		'
		Me.ContextHelper1.SetCommonText(Me.ColumnHeader2, MineLor.CommonText.Command)
		Me.ColumnHeader2.Text = "Command"
		Me.ColumnHeader2.Width = 100
		'
		'LLbShortcut
		'
		Me.LLbShortcut.Location = New System.Drawing.Point(9, 188)
		Me.LLbShortcut.Name = "LLbShortcut"
		Me.LLbShortcut.Size = New System.Drawing.Size(393, 20)
		Me.LLbShortcut.TabIndex = 4
		Me.LLbShortcut.Text = "Tạo Shortcut trong thư mục 'Start Menu\Programs\WellaLor\MiscTools'"
		Me.LLbShortcut.Values.ExtraText = ""
		Me.LLbShortcut.Values.Image = Nothing
		Me.LLbShortcut.Values.Text = "Tạo Shortcut trong thư mục 'Start Menu\Programs\WellaLor\MiscTools'"
		'
		'LLbRun
		'
		Me.LLbRun.Location = New System.Drawing.Point(9, 166)
		Me.LLbRun.Name = "LLbRun"
		Me.LLbRun.Size = New System.Drawing.Size(173, 20)
		Me.LLbRun.TabIndex = 5
		Me.LLbRun.Text = "Chạy chương trình được chọn"
		Me.LLbRun.Values.ExtraText = ""
		Me.LLbRun.Values.Image = Nothing
		Me.LLbRun.Values.Text = "Chạy chương trình được chọn"
		'
		'MainForm
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(414, 214)
		Me.Controls.Add(Me.LV)
		Me.Controls.Add(Me.LLbShortcut)
		Me.Controls.Add(Me.LLbRun)
		Me.Controls.Add(Me.Lb1)
		Me.MaximizeBox = False
		Me.MaximumSize = New System.Drawing.Size(430, 250)
		Me.MinimumSize = New System.Drawing.Size(430, 250)
		Me.Name = "MainForm"
		Me.Text = "WellaLor - Misc tools"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private WithEvents Lb1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
	Private WithEvents LV As CheckListView
	Private WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
	Private WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
	Private WithEvents LLbShortcut As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
	Private WithEvents LLbRun As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
	Private WithEvents ContextHelper1 As ContextHelper

End Class
