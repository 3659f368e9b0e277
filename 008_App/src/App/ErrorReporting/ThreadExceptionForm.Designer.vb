Namespace App.ErrorReporting
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class ThreadExceptionForm
	Inherits System.Windows.Forms.Form
	
	'Form overrides dispose to clean up the component list.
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
		Me.TB = New System.Windows.Forms.TextBox
		Me.LTITLE = New System.Windows.Forms.Label
		Me.BBugsFile = New System.Windows.Forms.Button
		Me.BOK = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'TB
		'
		Me.TB.Location = New System.Drawing.Point(12, 38)
		Me.TB.Multiline = True
		Me.TB.Name = "TB"
		Me.TB.ReadOnly = True
		Me.TB.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
		Me.TB.Size = New System.Drawing.Size(470, 245)
		Me.TB.TabIndex = 1
		Me.TB.AutoSize = True
		'
		'LTITLE
		'
		Me.LTITLE.Location = New System.Drawing.Point(12, 9)
		Me.LTITLE.Name = "Label1"
		Me.LTITLE.Size = New System.Drawing.Size(137, 26)
		Me.LTITLE.TabIndex = 0
		Me.LTITLE.Text = "1 lỗi đã xảy ra" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Gởi dùm tui tập tin 'Bugs.txt'"
		Me.LTITLE.Image = Global.My.Resources.ImageResources.misc_16
		'
		'BBugsFile
		'
		Me.BBugsFile.Location = New System.Drawing.Point(12, 289)
		Me.BBugsFile.Name = "BBugsFile"
		Me.BBugsFile.Size = New System.Drawing.Size(100, 23)
		Me.BBugsFile.TabIndex = 2
		Me.BBugsFile.Text = "Bugs.txt"
		Me.BBugsFile.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BBugsFile.UseVisualStyleBackColor = True
		'
		'BOK
		'
		Me.BOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BOK.Image = Global.My.Resources.ImageResources.ok_16
		Me.BOK.Location = New System.Drawing.Point(407, 289)
		Me.BOK.Name = "BOK"
		Me.BOK.Size = New System.Drawing.Size(75, 23)
		Me.BOK.TabIndex = 3
		Me.BOK.Text = "OK"
		Me.BOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.BOK.UseVisualStyleBackColor = True
		'
		'ThreadUnhandledExceptionForm
		'
		Me.AcceptButton = Me.BOK
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.BOK
		Me.ClientSize = New System.Drawing.Size(494, 324)
		Me.Controls.Add(Me.BOK)
		Me.Controls.Add(Me.TB)
		Me.Controls.Add(Me.LTITLE)
		Me.Controls.Add(Me.BBugsFile)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "ThreadUnhandledExceptionForm"
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Private WithEvents BBugsFile As System.Windows.Forms.Button
	Private WithEvents TB As System.Windows.Forms.TextBox
	Private WithEvents LTITLE As System.Windows.Forms.Label
	Private WithEvents BOK As System.Windows.Forms.Button
End Class
End Namespace
