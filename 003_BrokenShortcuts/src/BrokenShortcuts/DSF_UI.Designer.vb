Imports ComponentFactory.Krypton.Toolkit

Namespace BrokenShortcuts
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class DuplicateSkippedForm
	Inherits KryptonForm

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
		Me.LV = New ListView
		Me.H = New System.Windows.Forms.ColumnHeader
		Me.ButDel = New KryptonButton
		Me.ButAdd = New KryptonButton
		Me.KryptonAdded = New KryptonAdded
		Me.SuspendLayout()
		'
		'LV
		'
		Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.H})
		Me.LV.FullRowSelect = True
		Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.LV.HideSelection = False
		Me.LV.LabelEdit = True
		Me.LV.Location = New System.Drawing.Point(12, 12)
		Me.LV.Name = "LV"
		Me.LV.Size = New System.Drawing.Size(220, 200)
		Me.LV.TabIndex = 3
		Me.LV.UseCompatibleStateImageBehavior = False
		Me.LV.View = System.Windows.Forms.View.Details
		'
		'H
		'
		Me.H.Text = ""
		Me.H.Width = 200
		'
		'ButDel
		'
		Me.KryptonAdded.SetCommonText(Me.ButDel, MineLor.CommonText.Delete)
		Me.ButDel.Location = New System.Drawing.Point(126, 218)
		Me.ButDel.Name = "ButDel"
		Me.ButDel.Size = New System.Drawing.Size(100, 25)
		Me.ButDel.TabIndex = 4
		Me.ButDel.Text = "Xóa"
		Me.ButDel.Values.ExtraText = ""
		Me.ButDel.Values.Image = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButDel.Values.Text = "Xóa"
		'
		'ButAdd
		'
		Me.KryptonAdded.SetCommonText(Me.ButAdd, MineLor.CommonText.Add)
		Me.ButAdd.Location = New System.Drawing.Point(20, 218)
		Me.ButAdd.Name = "ButAdd"
		Me.ButAdd.Size = New System.Drawing.Size(100, 25)
		Me.ButAdd.TabIndex = 5
		Me.ButAdd.Text = "Thêm"
		Me.ButAdd.Values.ExtraText = ""
		Me.ButAdd.Values.Image = Nothing
		Me.ButAdd.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButAdd.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButAdd.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButAdd.Values.Text = "Thêm"
		'
		'DuplicatedSkippedFile
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(244, 251)
		Me.Controls.Add(Me.ButAdd)
		Me.Controls.Add(Me.ButDel)
		Me.Controls.Add(Me.LV)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "DuplicatedSkippedFile"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)

	End Sub
	Private WithEvents LV As ListView
	Private WithEvents H As System.Windows.Forms.ColumnHeader
	Private WithEvents ButDel As KryptonButton
	Private WithEvents ButAdd As KryptonButton
	Private WithEvents KryptonAdded As KryptonAdded
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class JunkSkippedForm
	Inherits KryptonForm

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
		Me.LV = New ListView
		Me.H = New System.Windows.Forms.ColumnHeader
		Me.KryptonAdded = New KryptonAdded
		Me.ButDel = New KryptonButton
		Me.ButAdd = New KryptonButton
		Me.SuspendLayout()
		'
		'LV
		'
		Me.LV.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.H})
		Me.LV.FullRowSelect = True
		Me.LV.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
		Me.LV.HideSelection = False
		Me.LV.LabelEdit = True
		Me.LV.Location = New System.Drawing.Point(12, 12)
		Me.LV.Name = "LV"
		Me.LV.Size = New System.Drawing.Size(220, 200)
		Me.LV.TabIndex = 3
		Me.LV.UseCompatibleStateImageBehavior = False
		Me.LV.View = System.Windows.Forms.View.Details
		'
		'H
		'
		Me.H.Text = ""
		Me.H.Width = 200
		'
		'ButDel
		'
		Me.KryptonAdded.SetCommonText(Me.ButDel, MineLor.CommonText.Delete)
		Me.ButDel.Location = New System.Drawing.Point(125, 218)
		Me.ButDel.Name = "ButDel"
		Me.ButDel.Size = New System.Drawing.Size(100, 25)
		Me.ButDel.TabIndex = 6
		Me.ButDel.Text = "Xóa"
		Me.ButDel.Values.ExtraText = ""
		Me.ButDel.Values.Image = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButDel.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButDel.Values.Text = "Xóa"
		'
		'ButAdd
		'
		Me.KryptonAdded.SetCommonText(Me.ButAdd, MineLor.CommonText.Add)
		Me.ButAdd.Location = New System.Drawing.Point(19, 218)
		Me.ButAdd.Name = "ButAdd"
		Me.ButAdd.Size = New System.Drawing.Size(100, 25)
		Me.ButAdd.TabIndex = 7
		Me.ButAdd.Text = "Thêm"
		Me.ButAdd.Values.ExtraText = ""
		Me.ButAdd.Values.Image = Nothing
		Me.ButAdd.Values.ImageStates.ImageCheckedNormal = Nothing
		Me.ButAdd.Values.ImageStates.ImageCheckedPressed = Nothing
		Me.ButAdd.Values.ImageStates.ImageCheckedTracking = Nothing
		Me.ButAdd.Values.Text = "Thêm"
		'
		'JunkSkippedFile
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(244, 251)
		Me.Controls.Add(Me.ButDel)
		Me.Controls.Add(Me.ButAdd)
		Me.Controls.Add(Me.LV)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "JunkSkippedFile"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.ResumeLayout(False)

	End Sub
	Private WithEvents LV As ListView
	Private WithEvents H As System.Windows.Forms.ColumnHeader
	Private WithEvents KryptonAdded As KryptonAdded
	Private WithEvents ButDel As KryptonButton
	Private WithEvents ButAdd As KryptonButton
End Class
End Namespace
