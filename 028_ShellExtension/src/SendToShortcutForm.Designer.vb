<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class SendToShortcutForm
    Inherits ShortcutCreatorForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.BBrowse = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.SuspendLayout()
        '
        'TB
        '
        Me.NameTextBox.Size = New System.Drawing.Size(200, 20)
        '
        'BBrowse
        '
        Me.ManagerComponent.SetCommonText(Me.BBrowse, MineLor.CommonText.Browse)
        Me.ManagerComponent.SetShowText(Me.BBrowse, False)
        Me.BBrowse.Location = New System.Drawing.Point(348, 44)
        Me.BBrowse.Name = "BBrowse"
        Me.BBrowse.Size = New System.Drawing.Size(25, 24)
        Me.BBrowse.TabIndex = 16
        Me.BBrowse.Values.ExtraText = ""
        Me.BBrowse.Values.Image = Nothing
        Me.BBrowse.Values.ImageStates.ImageCheckedNormal = Nothing
        Me.BBrowse.Values.ImageStates.ImageCheckedPressed = Nothing
        Me.BBrowse.Values.ImageStates.ImageCheckedTracking = Nothing
        Me.BBrowse.Values.Text = ""
        Me.BBrowse.Visible = False
        '
        'SendToShortcutForm
        '
        Me.ClientSize = New System.Drawing.Size(444, 74)
        Me.Controls.Add(Me.BBrowse)
        Me.Name = "SendToShortcutCreatorForm"
        Me.Controls.SetChildIndex(Me.NameTextBox, 0)
        Me.Controls.SetChildIndex(Me.BBrowse, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents BBrowse As ComponentFactory.Krypton.Toolkit.KryptonButton

End Class
