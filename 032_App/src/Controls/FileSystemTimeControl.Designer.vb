Namespace Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class FileSystemTimeControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso (Not components Is Nothing) Then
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
        Me.LLNow = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.LLEarliest = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.LLLatest = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
        Me.TextHelper = New MineLor.CommonTextProvider
        Me.BApply = New ComponentFactory.Krypton.Toolkit.KryptonButton
        Me.DTP = New System.Windows.Forms.DateTimePicker
        Me.SuspendLayout()
        '
        'LLNow
        '
        Me.LLNow.Location = New System.Drawing.Point(173, 35)
        Me.LLNow.Name = "LLNow"
        Me.LLNow.Size = New System.Drawing.Size(51, 20)
        Me.LLNow.TabIndex = 12
        Me.LLNow.Text = "Bây giờ"
        Me.LLNow.Values.ExtraText = ""
        Me.LLNow.Values.Image = Nothing
        Me.LLNow.Values.Text = "Bây giờ"
        '
        'LLEarliest
        '
        Me.LLEarliest.Location = New System.Drawing.Point(3, 35)
        Me.LLEarliest.Name = "LLEarliest"
        Me.LLEarliest.Size = New System.Drawing.Size(53, 20)
        Me.LLEarliest.TabIndex = 10
        Me.LLEarliest.Text = "Cũ nhất"
        Me.LLEarliest.Values.ExtraText = ""
        Me.LLEarliest.Values.Image = Nothing
        Me.LLEarliest.Values.Text = "Cũ nhất"
        '
        'LLLatest
        '
        Me.LLLatest.Location = New System.Drawing.Point(87, 35)
        Me.LLLatest.Name = "LLLatest"
        Me.LLLatest.Size = New System.Drawing.Size(60, 20)
        Me.LLLatest.TabIndex = 11
        Me.LLLatest.Text = "Mới nhất"
        Me.LLLatest.Values.ExtraText = ""
        Me.LLLatest.Values.Image = Nothing
        Me.LLLatest.Values.Text = "Mới nhất"
        '
        'BApply
        '
        Me.TextHelper.SetCommonText(Me.BApply, MineLor.CommonText.Apply)
        Me.BApply.Location = New System.Drawing.Point(259, 1)
        Me.BApply.Name = "BApply"
        Me.BApply.Size = New System.Drawing.Size(100, 24)
        Me.BApply.TabIndex = 9
        Me.BApply.Text = "Chấp nhận"
        Me.BApply.Values.ExtraText = ""
        Me.BApply.Values.Image = Nothing
        Me.BApply.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BApply.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BApply.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BApply.Values.Text = "Chấp nhận"
        '
        'DTP
        '
        Me.DTP.CustomFormat = "dddd,MMMMdd,yyyy,h:mm:ss tt"
        Me.DTP.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTP.Location = New System.Drawing.Point(3, 3)
        Me.DTP.Name = "DTP"
        Me.DTP.Size = New System.Drawing.Size(250, 20)
        Me.DTP.TabIndex = 8
        '
        'FileSystemTimeControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LLNow)
        Me.Controls.Add(Me.LLEarliest)
        Me.Controls.Add(Me.LLLatest)
        Me.Controls.Add(Me.BApply)
        Me.Controls.Add(Me.DTP)
        Me.Name = "FileSystemTimeControl"
        Me.Size = New System.Drawing.Size(362, 58)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents LLNow As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents LLEarliest As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents LLLatest As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Private WithEvents TextHelper As MineLor.CommonTextProvider
    Private WithEvents BApply As ComponentFactory.Krypton.Toolkit.KryptonButton
    Private WithEvents DTP As System.Windows.Forms.DateTimePicker

End Class
End Namespace
