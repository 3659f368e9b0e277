<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeneralOptionPanel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.CBSnap = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.NUDSnapOffset = New System.Windows.Forms.NumericUpDown
        Me.CBShowTipOnSizeMove = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox
        Me.LbSnapOffset = New ComponentFactory.Krypton.Toolkit.KryptonLabel
        CType(Me.NUDSnapOffset, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CBSnap
        '
        Me.CBSnap.Location = New System.Drawing.Point(4, 3)
        Me.CBSnap.Name = "CBSnap"
        Me.CBSnap.Size = New System.Drawing.Size(418, 36)
        Me.CBSnap.TabIndex = 0
        Me.CBSnap.Text = "Automatically snap window to desktop when moved/resized with mouse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( hold down" & _
            " CTRL to ignore )"
        Me.CBSnap.Values.ExtraText = ""
        Me.CBSnap.Values.Image = Nothing
        Me.CBSnap.Values.Text = "Automatically snap window to desktop when moved/resized with mouse" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "( hold down" & _
            " CTRL to ignore )"
        '
        'NUDSnapOffset
        '
        Me.NUDSnapOffset.Location = New System.Drawing.Point(167, 45)
        Me.NUDSnapOffset.Name = "NUDSnapOffset"
        Me.NUDSnapOffset.Size = New System.Drawing.Size(120, 20)
        Me.NUDSnapOffset.TabIndex = 2
        '
        'CBShowTipOnSizeMove
        '
        Me.CBShowTipOnSizeMove.Location = New System.Drawing.Point(5, 81)
        Me.CBShowTipOnSizeMove.Name = "CBShowTipOnSizeMove"
        Me.CBShowTipOnSizeMove.Size = New System.Drawing.Size(477, 20)
        Me.CBShowTipOnSizeMove.TabIndex = 3
        Me.CBShowTipOnSizeMove.Text = "Display tooltip showing the actual window bound when moved/resized with mouse"
        Me.CBShowTipOnSizeMove.Values.ExtraText = ""
        Me.CBShowTipOnSizeMove.Values.Image = Nothing
        Me.CBShowTipOnSizeMove.Values.Text = "Display tooltip showing the actual window bound when moved/resized with mouse"
        '
        'LbSnapOffset
        '
        Me.LbSnapOffset.Location = New System.Drawing.Point(22, 45)
        Me.LbSnapOffset.Name = "LbSnapOffset"
        Me.LbSnapOffset.Size = New System.Drawing.Size(139, 20)
        Me.LbSnapOffset.TabIndex = 4
        Me.LbSnapOffset.Text = "Snapping offset ( pixel )"
        Me.LbSnapOffset.Values.ExtraText = ""
        Me.LbSnapOffset.Values.Image = Nothing
        Me.LbSnapOffset.Values.Text = "Snapping offset ( pixel )"
        '
        'GeneralOptionPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.LbSnapOffset)
        Me.Controls.Add(Me.CBSnap)
        Me.Controls.Add(Me.CBShowTipOnSizeMove)
        Me.Controls.Add(Me.NUDSnapOffset)
        Me.Name = "GeneralOptionPanel"
        Me.Size = New System.Drawing.Size(500, 383)
        CType(Me.NUDSnapOffset, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NUDSnapOffset As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBSnap As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Friend WithEvents CBShowTipOnSizeMove As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents LbSnapOffset As ComponentFactory.Krypton.Toolkit.KryptonLabel

End Class
