<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class OpacitySelector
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.NUDOpacity = New System.Windows.Forms.NumericUpDown()
        Me.RBOpacity = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBAlpha = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.NUDAlpha = New System.Windows.Forms.NumericUpDown()
        CType(Me.NUDOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUDAlpha, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NUDOpacity
        '
        Me.NUDOpacity.Location = New System.Drawing.Point(81, 0)
        Me.NUDOpacity.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDOpacity.Name = "NUDOpacity"
        Me.NUDOpacity.Size = New System.Drawing.Size(50, 20)
        Me.NUDOpacity.TabIndex = 1
        '
        'RBOpacity
        '
        Me.RBOpacity.Location = New System.Drawing.Point(3, 1)
        Me.RBOpacity.Margin = New System.Windows.Forms.Padding(0)
        Me.RBOpacity.Name = "RBOpacity"
        Me.RBOpacity.Size = New System.Drawing.Size(78, 20)
        Me.RBOpacity.TabIndex = 2
        Me.RBOpacity.Text = "Opacity %"
        Me.RBOpacity.Values.ExtraText = ""
        Me.RBOpacity.Values.Image = Nothing
        Me.RBOpacity.Values.Text = "Opacity %"
        '
        'RBAlpha
        '
        Me.RBAlpha.Location = New System.Drawing.Point(3, 24)
        Me.RBAlpha.Margin = New System.Windows.Forms.Padding(0)
        Me.RBAlpha.Name = "RBAlpha"
        Me.RBAlpha.Size = New System.Drawing.Size(54, 20)
        Me.RBAlpha.TabIndex = 5
        Me.RBAlpha.Text = "Alpha"
        Me.RBAlpha.Values.ExtraText = ""
        Me.RBAlpha.Values.Image = Nothing
        Me.RBAlpha.Values.Text = "Alpha"
        '
        'NUDAlpha
        '
        Me.NUDAlpha.Location = New System.Drawing.Point(81, 23)
        Me.NUDAlpha.Margin = New System.Windows.Forms.Padding(0)
        Me.NUDAlpha.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NUDAlpha.Name = "NUDAlpha"
        Me.NUDAlpha.Size = New System.Drawing.Size(50, 20)
        Me.NUDAlpha.TabIndex = 4
        '
        'SelectOpacity
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.NUDOpacity)
        Me.Controls.Add(Me.NUDAlpha)
        Me.Controls.Add(Me.RBAlpha)
        Me.Controls.Add(Me.RBOpacity)
        Me.Name = "SelectOpacity"
        Me.Size = New System.Drawing.Size(131, 44)
        CType(Me.NUDOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUDAlpha, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Private WithEvents NUDOpacity As System.Windows.Forms.NumericUpDown
    Private WithEvents RBOpacity As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBAlpha As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents NUDAlpha As System.Windows.Forms.NumericUpDown
End Class
