Imports ComponentFactory.Krypton.Toolkit

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class HashForm
    Inherits App.Controls.BaseForm

    Private components As System.ComponentModel.IContainer
    Private WithEvents CbBMethod As KryptonComboBox
    Private WithEvents BStart As KryptonButton
    Private WithEvents BStop As KryptonButton
    Private WithEvents TBcs As KryptonTextBox
    Private WithEvents BCopy As KryptonButton
    Private WithEvents TextProvider As MineLor.CommonTextProvider
    Private WithEvents HPath As KryptonHeader
    Private WithEvents CBAutoHash As KryptonCheckBox
    Private WithEvents CBAutoCopy As KryptonCheckBox
    Private WithEvents CBLower As KryptonCheckBox

    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso (Not components Is Nothing) Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BCopy = New KryptonButton
        Me.BStop = New KryptonButton
        Me.TBcs = New KryptonTextBox
        Me.BStart = New KryptonButton
        Me.CbBMethod = New KryptonComboBox
        Me.HPath = New KryptonHeader
        Me.TextProvider = New MineLor.CommonTextProvider
        Me.CBAutoHash = New KryptonCheckBox
        Me.CBAutoCopy = New KryptonCheckBox
        Me.CBLower = New KryptonCheckBox
        Me.SuspendLayout()
        '
        'BCopy
        '
        Me.BCopy.Location = New System.Drawing.Point(12, 159)
        Me.BCopy.Name = "BCopy"
        Me.BCopy.Size = New System.Drawing.Size(100, 24)
        Me.BCopy.TabIndex = 4
        Me.BCopy.Text = "Copy"
        Me.BCopy.Values.ExtraText = ""
        Me.BCopy.Values.Image = Nothing
        Me.BCopy.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BCopy.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BCopy.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BCopy.Values.Text = "Copy"
        '
        'BStop
        '
        Me.TextProvider.SetCommonText(Me.BStop, CType(68, MineLor.CommonText))
        Me.BStop.Location = New System.Drawing.Point(12, 103)
        Me.BStop.Name = "BStop"
        Me.BStop.Size = New System.Drawing.Size(100, 24)
        Me.BStop.TabIndex = 3
        Me.BStop.Text = "Dừng lại"
        Me.BStop.Values.ExtraText = ""
        Me.BStop.Values.Image = Nothing
        Me.BStop.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BStop.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BStop.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BStop.Values.Text = "Dừng lại"
        '
        'TBcs
        '
        Me.TBcs.BackColor = System.Drawing.SystemColors.Window
        Me.TBcs.Location = New System.Drawing.Point(12, 133)
        Me.TBcs.Name = "TBcs"
        Me.TBcs.ReadOnly = True
        Me.TBcs.Size = New System.Drawing.Size(370, 20)
        Me.TBcs.TabIndex = 2
        '
        'BStart
        '
        Me.TextProvider.SetCommonText(Me.BStart, CType(67, MineLor.CommonText))
        Me.BStart.Location = New System.Drawing.Point(12, 73)
        Me.BStart.Name = "BStart"
        Me.BStart.Size = New System.Drawing.Size(100, 24)
        Me.BStart.TabIndex = 1
        Me.BStart.Text = "Bắt đầu"
        Me.BStart.Values.ExtraText = ""
        Me.BStart.Values.Image = Nothing
        Me.BStart.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BStart.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BStart.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BStart.Values.Text = "Bắt đầu"
        '
        'CbBMethod
        '
        Me.CbBMethod.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CbBMethod.DropDownWidth = 121
        Me.CbBMethod.FormattingEnabled = False
        Me.CbBMethod.Location = New System.Drawing.Point(12, 46)
        Me.CbBMethod.Name = "CbBMethod"
        Me.CbBMethod.Size = New System.Drawing.Size(121, 21)
        Me.CbBMethod.TabIndex = 0
        '
        'HPath
        '
        Me.HPath.AutoSize = False
        Me.HPath.Dock = System.Windows.Forms.DockStyle.Top
        Me.HPath.HeaderStyle = CType(2, ComponentFactory.Krypton.Toolkit.HeaderStyle)
        Me.HPath.Location = New System.Drawing.Point(0, 0)
        Me.HPath.Name = "HPath"
        Me.HPath.Size = New System.Drawing.Size(394, 40)
        Me.HPath.TabIndex = 15
        Me.HPath.Text = "Kéo 1 tập tin thả dô đây "
        Me.HPath.Values.Description = ""
        Me.HPath.Values.Heading = "Kéo 1 tập tin thả dô đây "
        Me.HPath.Values.Image = Nothing
        '
        'CBAutoHash
        '
        Me.CBAutoHash.Location = New System.Drawing.Point(154, 46)
        Me.CBAutoHash.Name = "CBAutoHash"
        Me.CBAutoHash.Size = New System.Drawing.Size(153, 22)
        Me.CBAutoHash.TabIndex = 16
        Me.CBAutoHash.Text = "Tự động tính Checksum"
        Me.CBAutoHash.Values.ExtraText = ""
        Me.CBAutoHash.Values.Image = Nothing
        Me.CBAutoHash.Values.Text = "Tự động tính Checksum"
        '
        'CBAutoCopy
        '
        Me.CBAutoCopy.Location = New System.Drawing.Point(154, 72)
        Me.CBAutoCopy.Name = "CBAutoCopy"
        Me.CBAutoCopy.Size = New System.Drawing.Size(158, 22)
        Me.CBAutoCopy.TabIndex = 17
        Me.CBAutoCopy.Text = "Tự động copy Checksum"
        Me.CBAutoCopy.Values.ExtraText = ""
        Me.CBAutoCopy.Values.Image = Nothing
        Me.CBAutoCopy.Values.Text = "Tự động copy Checksum"
        '
        'CBLower
        '
        Me.CBLower.Location = New System.Drawing.Point(154, 100)
        Me.CBLower.Name = "CBLower"
        Me.CBLower.Size = New System.Drawing.Size(89, 22)
        Me.CBLower.TabIndex = 18
        Me.CBLower.Text = "Chữ thường"
        Me.CBLower.Values.ExtraText = ""
        Me.CBLower.Values.Image = Nothing
        Me.CBLower.Values.Text = "Chữ thường"
        '
        'MainForm
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 194)
        Me.Controls.Add(Me.CBLower)
        Me.Controls.Add(Me.CBAutoCopy)
        Me.Controls.Add(Me.CBAutoHash)
        Me.Controls.Add(Me.BCopy)
        Me.Controls.Add(Me.TBcs)
        Me.Controls.Add(Me.BStop)
        Me.Controls.Add(Me.HPath)
        Me.Controls.Add(Me.CbBMethod)
        Me.Controls.Add(Me.BStart)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.FormSettings.RememberSplitter = True
        Me.FormSettings.RememberLocation = True
        Me.FormSettings.RememberColumns = True
        Me.FormSettings.RememberSize = True
        Me.FormSettings.RememberState = True
        Me.FormSettings.RememberTab = True
        Me.MaximizeBox = False
        Me.Name = "MainForm"
        Me.Text = "Checksum"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
