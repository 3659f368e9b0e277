Namespace App.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AboutForm
	Inherits System.Windows.Forms.Form

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso Not components Is Nothing Then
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
		Me.LApplication = New System.Windows.Forms.Label
		Me.LProduct = New System.Windows.Forms.Label
		Me.LHomepage = New System.Windows.Forms.Label
		Me.LForum = New System.Windows.Forms.Label
		Me.TLP = New System.Windows.Forms.TableLayoutPanel
		Me.LLHomepage = New System.Windows.Forms.LinkLabel
		Me.LLForum = New System.Windows.Forms.LinkLabel
		Me.LCopyright = New System.Windows.Forms.Label
		Me.C = New System.Windows.Forms.Control
		Me.TLP.SuspendLayout()
		Me.SuspendLayout()
		'
		'LApplication
		'
		Me.LApplication.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LApplication.Location = New System.Drawing.Point(50, 119)
		Me.LApplication.Name = "LApplication"
		Me.LApplication.Size = New System.Drawing.Size(232, 26)
		Me.LApplication.TabIndex = 2
		Me.LApplication.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.LApplication.UseMnemonic = False
		'
		'LProduct
		'
		Me.LProduct.AutoSize = True
		Me.LProduct.Location = New System.Drawing.Point(3, 0)
		Me.LProduct.Name = "LProduct"
		Me.LProduct.Size = New System.Drawing.Size(44, 13)
		Me.LProduct.TabIndex = 0
		Me.LProduct.Text = "Product"
		'
		'LHomepage
		'
		Me.LHomepage.AutoSize = True
		Me.LHomepage.Location = New System.Drawing.Point(3, 48)
		Me.LHomepage.Name = "LHomepage"
		Me.LHomepage.Size = New System.Drawing.Size(59, 13)
		Me.LHomepage.TabIndex = 1
		Me.LHomepage.Text = "Homepage"
		'
		'LForum
		'
		Me.LForum.AutoSize = True
		Me.LForum.Location = New System.Drawing.Point(3, 72)
		Me.LForum.Name = "LForum"
		Me.LForum.Size = New System.Drawing.Size(36, 13)
		Me.LForum.TabIndex = 3
		Me.LForum.Text = "Forum"
		'
		'TLP
		'
		Me.TLP.ColumnCount = 2
		Me.TLP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.TLP.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
		Me.TLP.Controls.Add(Me.LProduct, 0, 0)
		Me.TLP.Controls.Add(Me.LForum, 0, 2)
		Me.TLP.Controls.Add(Me.LHomepage, 0, 1)
		Me.TLP.Controls.Add(Me.LLHomepage, 1, 1)
		Me.TLP.Controls.Add(Me.LLForum, 1, 2)
		Me.TLP.Controls.Add(Me.LCopyright, 1, 0)
		Me.TLP.Location = New System.Drawing.Point(12, 12)
		Me.TLP.Name = "TLP"
		Me.TLP.RowCount = 4
		Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
		Me.TLP.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
		Me.TLP.Size = New System.Drawing.Size(270, 98)
		Me.TLP.TabIndex = 0
		'
		'LLHomepage
		'
		Me.LLHomepage.AutoSize = True
		Me.LLHomepage.Location = New System.Drawing.Point(68, 48)
		Me.LLHomepage.Name = "LLHomepage"
		Me.LLHomepage.Size = New System.Drawing.Size(59, 13)
		Me.LLHomepage.TabIndex = 2
		Me.LLHomepage.TabStop = True
		Me.LLHomepage.Text = "Homepage"
		'
		'LLForum
		'
		Me.LLForum.AutoSize = True
		Me.LLForum.Location = New System.Drawing.Point(68, 72)
		Me.LLForum.Name = "LLForum"
		Me.LLForum.Size = New System.Drawing.Size(59, 13)
		Me.LLForum.TabIndex = 4
		Me.LLForum.TabStop = True
		Me.LLForum.Text = "Homepage"
		'
		'LCopyright
		'
		Me.LCopyright.AutoSize = True
		Me.TLP.SetColumnSpan(Me.LCopyright, 2)
		Me.LCopyright.Location = New System.Drawing.Point(3, 24)
		Me.LCopyright.Name = "LCopyright"
		Me.LCopyright.Size = New System.Drawing.Size(51, 13)
		Me.LCopyright.TabIndex = 5
		Me.LCopyright.Text = "Copyright"
		'
		'C
		'
		Me.C.Location = New System.Drawing.Point(12, 116)
		Me.C.Name = "C"
		Me.C.Size = New System.Drawing.Size(32, 32)
		Me.C.TabIndex = 1
		'
		'AboutForm
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(294, 154)
		Me.Controls.Add(Me.C)
		Me.Controls.Add(Me.TLP)
		Me.Controls.Add(Me.LApplication)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "AboutForm"
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "About"
		Me.TLP.ResumeLayout(False)
		Me.TLP.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Private WithEvents LApplication As System.Windows.Forms.Label
	Private WithEvents LProduct As System.Windows.Forms.Label
	Private WithEvents LHomepage As System.Windows.Forms.Label
	Private WithEvents LForum As System.Windows.Forms.Label
	Private WithEvents LLHomepage As System.Windows.Forms.LinkLabel
	Private WithEvents LLForum As System.Windows.Forms.LinkLabel
	Private WithEvents C As System.Windows.Forms.Control
	Private WithEvents TLP As System.Windows.Forms.TableLayoutPanel
	Private WithEvents LCopyright As System.Windows.Forms.Label
End Class
End Namespace
