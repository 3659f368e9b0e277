Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' Chooses what the process monitor does once the programs it watches stop working: the choices
''' of the task wizard's first page (shut down, with or without a warning, or show a message).
''' </summary>
Friend NotInheritable Class MonitorOptionsForm
    Inherits BaseForm

    Private ReadOnly Page As New TaskInformationControl()
    Private WithEvents ButOK As New KryptonButton With {.Location = New Point(192, 388), .Size = New Size(100, 24)}

    Public Sub New()
        Dim ButCancel As New KryptonButton With {.DialogResult = DialogResult.Cancel, .Location = New Point(298, 388), .Size = New Size(100, 24)}
        MineLor.CommonTextProvider.SetText(ButOK, MineLor.CommonText.OK)
        MineLor.CommonTextProvider.SetText(ButCancel, MineLor.CommonText.Cancel)
        Controls.AddRange(New Control() {Page, ButOK, ButCancel})
        CancelButton = ButCancel
        ClientSize = New Size(404, 420)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        ShowInTaskbar = False
        Text = "Shutdown Scheduler"
    End Sub

    Private Sub ButOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButOK.Click
        If Page.SaveToTask() Then DialogResult = DialogResult.OK
    End Sub

    Public Function GetSettings() As TaskSettings
        Return Page.Task
    End Function
End Class
