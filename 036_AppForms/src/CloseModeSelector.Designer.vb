<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend NotInheritable Class CloseModeSelector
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
        Me.CB = New ComponentFactory.Krypton.Toolkit.KryptonCheckBox()
        Me.RBIgnore = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.RBConfirm = New ComponentFactory.Krypton.Toolkit.KryptonRadioButton()
        Me.SuspendLayout()
        '
        'CB
        '
        Me.CB.Checked = False
        Me.CB.CheckState = System.Windows.Forms.CheckState.Unchecked
        Me.CB.Location = New System.Drawing.Point(0, 0)
        Me.CB.Name = "CB"
        Me.CB.Size = New System.Drawing.Size(208, 20)
        Me.CB.TabIndex = 5
        Me.CB.Text = "Prevent window's accidental close"
        Me.CB.Values.ExtraText = ""
        Me.CB.Values.Image = Nothing
        Me.CB.Values.Text = "Prevent window's accidental close"
        '
        'RBIgnore
        '
        Me.RBIgnore.Enabled = False
        Me.RBIgnore.Location = New System.Drawing.Point(22, 23)
        Me.RBIgnore.Name = "RBIgnore"
        Me.RBIgnore.Size = New System.Drawing.Size(190, 20)
        Me.RBIgnore.TabIndex = 6
        Me.RBIgnore.Text = "Ignore ""Close"" button left-click"
        Me.RBIgnore.Values.ExtraText = ""
        Me.RBIgnore.Values.Image = Nothing
        Me.RBIgnore.Values.Text = "Ignore ""Close"" button left-click"
        '
        'RBConfirm
        '
        Me.RBConfirm.Enabled = False
        Me.RBConfirm.Location = New System.Drawing.Point(22, 46)
        Me.RBConfirm.Name = "RBConfirm"
        Me.RBConfirm.Size = New System.Drawing.Size(97, 20)
        Me.RBConfirm.TabIndex = 6
        Me.RBConfirm.Text = "Confirm close"
        Me.RBConfirm.Values.ExtraText = ""
        Me.RBConfirm.Values.Image = Nothing
        Me.RBConfirm.Values.Text = "Confirm close"
        '
        'SelectPreventAccidentalCloseMode
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.RBConfirm)
        Me.Controls.Add(Me.CB)
        Me.Controls.Add(Me.RBIgnore)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "SelectPreventAccidentalCloseMode"
        Me.Size = New System.Drawing.Size(215, 69)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

    Private WithEvents CB As ComponentFactory.Krypton.Toolkit.KryptonCheckBox
    Private WithEvents RBIgnore As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
    Private WithEvents RBConfirm As ComponentFactory.Krypton.Toolkit.KryptonRadioButton
End Class
