<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial NotInheritable Class CreateTaskForm
    Inherits BaseForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer
    Private WithEvents ButNext As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButCancel As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents ButBack As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents CommandBar1 As MineLor.CommonTextProvider
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ButNext = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButCancel = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.ButBack = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.CommandBar1 = New MineLor.CommonTextProvider
        Me.SuspendLayout()
        '
        'ButNext
        '
        Me.CommandBar1.SetCommonText(Me.ButNext, CType(39, MineLor.CommonText))
        Me.ButNext.Location = New System.Drawing.Point(292, 408)
        Me.ButNext.Name = "ButNext"
        Me.ButNext.Size = New System.Drawing.Size(100, 24)
        Me.ButNext.TabIndex = 2
        Me.ButNext.Text = "Tiếp theo"
        Me.ButNext.Values.ExtraText = ""
        Me.ButNext.Values.Image = Nothing
        Me.ButNext.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButNext.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButNext.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButNext.Values.Text = "Tiếp theo"
        '
        'ButCancel
        '
        Me.CommandBar1.SetCommonText(Me.ButCancel, CType(7, MineLor.CommonText))
        Me.ButCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButCancel.Location = New System.Drawing.Point(12, 408)
        Me.ButCancel.Name = "ButCancel"
        Me.ButCancel.Size = New System.Drawing.Size(100, 24)
        Me.ButCancel.TabIndex = 0
        Me.ButCancel.Text = "Hủy bỏ"
        Me.ButCancel.Values.ExtraText = ""
        Me.ButCancel.Values.Image = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButCancel.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButCancel.Values.Text = "Hủy bỏ"
        '
        'ButBack
        '
        Me.CommandBar1.SetCommonText(Me.ButBack, CType(5, MineLor.CommonText))
        Me.ButBack.Location = New System.Drawing.Point(186, 408)
        Me.ButBack.Name = "ButBack"
        Me.ButBack.Size = New System.Drawing.Size(100, 24)
        Me.ButBack.TabIndex = 1
        Me.ButBack.Text = "Quay lại"
        Me.ButBack.Values.ExtraText = ""
        Me.ButBack.Values.Image = Nothing
        Me.ButBack.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.ButBack.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.ButBack.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.ButBack.Values.Text = "Quay lại"
        '
        'CreateTaskForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.ButCancel
        Me.ClientSize = New System.Drawing.Size(404, 444)
        Me.Controls.Add(Me.ButBack)
        Me.Controls.Add(Me.ButCancel)
        Me.Controls.Add(Me.ButNext)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CreateTaskForm"
        Me.ShowInTaskbar = False
        Me.Text = "Create Task"
        Me.ResumeLayout(False)

    End Sub

#Region "  Helper Code  "
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal A_0 As Boolean)
        'Clean up any resources being used.
        If A_0 Then
            If Me.components IsNot Nothing Then
                Me.components.Dispose()
            End If
        End If

        MyBase.Dispose(A_0)
    End Sub
#End Region
End Class
