Imports ComponentFactory.Krypton.Toolkit

''' <summary>
''' The scheduler's window: the tasks this program made (their creator is the scheduler), with
''' commands to make one with the wizard, to run, edit or delete the chosen ones, and to open the
''' process monitor.
''' </summary>
Friend NotInheritable Class MainForm
    Inherits BaseForm

    Private Const Creator As String = "WellaLor - Shutdown Scheduler"

    Private ReadOnly LVTasks As New ColumnListView With {.Name = "LVTasks", .Dock = DockStyle.Fill, .View = View.Details, .HideSelection = False}
    Private WithEvents ButCreate As New KryptonButton With {.Name = "ButCreate"}
    Private WithEvents ButRun As New KryptonButton With {.Name = "ButRun"}
    Private WithEvents ButEdit As New KryptonButton With {.Name = "ButEdit"}
    Private WithEvents ButDelete As New KryptonButton With {.Name = "ButDelete"}
    Private WithEvents ButMonitor As New KryptonButton With {.Name = "ButMonitor", .Text = "Theo dõi tiến trình", .Width = 140}

    Public Sub New()
        LVTasks.InitializeStyle()
        MineLor.CommonTextProvider.SetText(LVTasks.Columns.Add("", 180), MineLor.CommonText.Name)
        LVTasks.Columns.Add("Next run time", 130)
        MineLor.CommonTextProvider.SetText(LVTasks.Columns.Add("", 200), MineLor.CommonText.Description)
        MineLor.CommonTextProvider.SetText(ButCreate, MineLor.CommonText.Create)
        MineLor.CommonTextProvider.SetText(ButRun, MineLor.CommonText.Run)
        MineLor.CommonTextProvider.SetText(ButEdit, MineLor.CommonText.Properties)
        MineLor.CommonTextProvider.SetText(ButDelete, MineLor.CommonText.Delete)
        Dim bar As New FlowLayoutPanel With {.Dock = DockStyle.Bottom, .Height = 34}
        bar.Controls.AddRange(New Control() {ButCreate, ButRun, ButEdit, ButDelete, ButMonitor})
        Controls.AddRange(New Control() {LVTasks, bar})
        ClientSize = New Size(560, 320)
        Icon = Assets.ShutdownResources.ExitIcon
        Name = "MainForm"
        Text = "Shutdown Scheduler"
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        LoadTasks()
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Lists the scheduler's tasks that this program made, keyed by their file names.
    ''' </summary>
    Private Sub LoadTasks()
        LVTasks.Items.Clear()
        For Each name As String In Program.ShutdownApp.GetTasks()
            Dim task As TaskDefinition = Program.ShutdownApp.OpenTask(name)
            If task.Creator() = Creator Then
                Dim item As ListViewItem = LVTasks.Items.Add(name, IO.Path.GetFileNameWithoutExtension(name), "")
                item.SubItems.Add(task.NextRunTime())
                item.SubItems.Add(task.Comment())
            End If
        Next
    End Sub

    Private Function SelectedNames() As String()
        Return LVTasks.SelectedItems.Cast(Of ListViewItem).Select(Function(item) item.Name).ToArray()
    End Function

    Private Sub ButCreate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButCreate.Click
        Using wizard As New CreateTaskForm
            If wizard.ShowDialog(Me) = DialogResult.OK Then LoadTasks()
        End Using
    End Sub

    Private Sub ButRun_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButRun.Click
        For Each name As String In SelectedNames()
            Program.ShutdownApp.OpenTask(name).Run()
        Next
    End Sub

    Private Sub ButEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButEdit.Click
        For Each name As String In SelectedNames()
            Program.ShutdownApp.OpenTask(name).kj()
        Next
        LoadTasks()
    End Sub

    Private Sub ButDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButDelete.Click
        For Each name As String In SelectedNames()
            Program.ShutdownApp.DeleteTask(name)
        Next
        LoadTasks()
    End Sub

    Private Sub ButMonitor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButMonitor.Click
        Call New ProcessMonitorForm().Show(Me)
    End Sub
End Class
