<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class DelaySelector
    Inherits System.Windows.Forms.UserControl

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Clean up any resources being used.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
    Private WithEvents NUD As System.Windows.Forms.NumericUpDown
    Private WithEvents L As ComponentFactory.Krypton.Toolkit.KryptonLabel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.NUD = New System.Windows.Forms.NumericUpDown()
        Me.L = New ComponentFactory.Krypton.Toolkit.KryptonLabel()
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NUD
        '
        Me.NUD.Location = New System.Drawing.Point(68, 0)
        Me.NUD.Margin = New System.Windows.Forms.Padding(0)
        Me.NUD.Maximum = New Decimal(New Integer() {2147483647, 0, 0, 0})
        Me.NUD.Name = "NUD"
        Me.NUD.Size = New System.Drawing.Size(60, 20)
        Me.NUD.TabIndex = 11
        '
        'L
        '
        Me.L.Location = New System.Drawing.Point(0, 0)
        Me.L.Margin = New System.Windows.Forms.Padding(0)
        Me.L.Name = "L"
        Me.L.Size = New System.Drawing.Size(68, 20)
        Me.L.TabIndex = 14
        Me.L.Text = "Delay (ms)"
        Me.L.Values.ExtraText = ""
        Me.L.Values.Image = Nothing
        Me.L.Values.Text = "Delay (ms)"
        '
        'SelectDelay
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.L)
        Me.Controls.Add(Me.NUD)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SelectDelay"
        Me.Size = New System.Drawing.Size(128, 20)
        CType(Me.NUD, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
