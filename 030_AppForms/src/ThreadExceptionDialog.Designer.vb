<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThreadExceptionDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ThreadExceptionDialog))
        Me.TB = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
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
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Chương trình {0} đã xảy ra lỗi :"
        '
        'BOK
        '
        Me.BOK.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BOK.Image = CType(resources.GetObject("BOK.Image"), System.Drawing.Image)
        Me.BOK.Location = New System.Drawing.Point(15, 289)
        Me.BOK.Name = "BOK"
        Me.BOK.Size = New System.Drawing.Size(75, 23)
        Me.BOK.TabIndex = 3
        Me.BOK.Text = "OK"
        Me.BOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BOK.UseVisualStyleBackColor = True
        '
        'ThreadExceptionDialog
        '
        Me.AcceptButton = Me.BOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BOK
        Me.ClientSize = New System.Drawing.Size(494, 324)
        Me.Controls.Add(Me.TB)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.BOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ThreadUnhandledExceptionForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TB As System.Windows.Forms.TextBox
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents BOK As System.Windows.Forms.Button
End Class
