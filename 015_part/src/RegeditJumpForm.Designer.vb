<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegeditJumpForm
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
        Me.Label1 = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        Me.TB1 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.TB2 = New ComponentFactory.Krypton.Toolkit.KryptonTextBox
        Me.ButOK = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ContextHelper1 = New ContextHelper
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 52)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Value"
        Me.Label1.Values.ExtraText = ""
        Me.Label1.Values.Image = Nothing
        Me.Label1.Values.Text = "Key" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Value"
        '
        'TB1
        '
        Me.TB1.AutoCompleteCustomSource.AddRange(New String() {"HKLM", "HKU", "HKCU", "HKCR", "HKCC", "HKCR\CLSID", "HKLM\Software", "HKCU\Software"})
        Me.TB1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TB1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TB1.Location = New System.Drawing.Point(59, 12)
        Me.TB1.Name = "TB1"
        Me.TB1.Size = New System.Drawing.Size(400, 22)
        Me.TB1.TabIndex = 0
        '
        'TB2
        '
        Me.TB2.Location = New System.Drawing.Point(59, 38)
        Me.TB2.Name = "TB2"
        Me.TB2.Size = New System.Drawing.Size(300, 22)
        Me.TB2.TabIndex = 1
        '
        'ButOK
        '
        Me.ContextHelper1.SetCommonText(Me.ButOK, MineLor.CommonText.OK)
        Me.ButOK.Location = New System.Drawing.Point(146, 66)
        Me.ButOK.Name = "ButOK"
        Me.ButOK.Size = New System.Drawing.Size(75, 24)
        Me.ButOK.TabIndex = 2
        Me.ButOK.Text = "OK"
        Me.ButOK.Values.ExtraText = ""
        Me.ButOK.Values.Image = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButOK.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButOK.Values.Text = "OK"
        '
        'ButCancel
        '
        Me.ContextHelper1.SetCommonText(Me.ButCancel, MineLor.CommonText.Cancel)
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(227, 66)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(75, 24)
        Me.ButCancel.TabIndex = 4
        Me.ButCancel.Text = "Cancel"
        Me.ButCancel.Values.ExtraText = ""
        Me.ButCancel.Values.Image = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCancel.Values.Text = "Cancel"
        '
        'RegeditJumpForm
        '
        Me.AcceptButton = Me.ButOK
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(464, 99)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButOK)
        Me.Controls.Add(Me.TB2)
        Me.Controls.Add(Me.TB1)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(480, 135)
        Me.MinimumSize = New System.Drawing.Size(480, 135)
        Me.Name = "RegeditJump"
        Me.Text = "RegEdit Jump"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents Label1 As ComponentFactory.Krypton.Toolkit.KryptonLabel
    Private WithEvents TB1 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents TB2 As ComponentFactory.Krypton.Toolkit.KryptonTextBox
    Private WithEvents ButOK As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ContextHelper1 As ContextHelper
End Class
