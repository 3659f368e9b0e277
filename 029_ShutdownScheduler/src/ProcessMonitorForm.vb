' Lets the user pick running processes, copy them into a watch list and, once every watched
' process has shown zero CPU for long enough (or has exited), run the chosen shutdown or run
' action. LoadItems fills LV1 directly, or through ObjectSelect when system-owned processes are
' hidden. A double-click wraps the selected entries into MonitoredProcess objects stored in LV2
' tags. Timer1_Tick samples each one and, once all are stalled while monitoring is armed, calls
' DoActionAndShowMessageBox with the settings taken from the options dialog. ButStart needs those
' settings first, and ProcessExited keeps both lists in step with processes that end.
Imports System.Management

Partial Friend NotInheritable Class ProcessMonitorForm
    Inherits BaseForm
    Implements IMenuVisitor


    ''' <summary>
    ''' Set only when the options dialog returns OK; ButStart_Click refuses to arm monitoring until
    ''' then.
    ''' </summary>
    Private IsExist As Boolean
    ''' <summary>
    ''' True while monitoring is armed; it is also passed to each new MonitoredProcess as its
    ''' initial running state.
    ''' </summary>
    Private IsEnable As Boolean
    Private IsExist2 As Boolean
    Private IsStop As Boolean
    ''' <summary>
    ''' Settings captured from the options dialog and read by DoActionAndShowMessageBox when the
    ''' action fires.
    ''' </summary>
    Private model1 As TaskSettings
    Private ep As New ErrorNotifier

    ''' <summary>
    ''' Created on first use and then reused, so the dialog keeps its previous choices between
    ''' openings.
    ''' </summary>
    Private LF As MonitorOptionsForm


    ''' <summary>
    ''' The list is filled before MyBase.OnLoad, so Load event handlers already see the populated
    ''' process list.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As System.EventArgs)
        Me.Icon = Assets.ShutdownResources.ExitIcon
        Me.LI1.ApplyTexts()
        Me.BalloonTip1.Arrange()
        FormChrome.Apply(Me)
        FormRegistry.RegisterVisitor(Me)
        FormRegistry.FormProcessing(Me)
        LoadItems()
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>
    ''' Rebuilds LV1 from scratch; the image list is not cleared, so icons keyed by process id
    ''' accumulate across refreshes.
    ''' </summary>
    Private Sub LoadItems()
        LV1.Items.Clear()
        '--------------------------
        If Me.CBHideSys.Checked Then
            Dim obj As New ActionRunner
            obj.SetCallback(New ActionRunner.ActionCallback(AddressOf ObjectSelect))
            obj.Run()
            Exit Sub
        Else
            For Each proc As Process In Process.GetProcesses

                ' Any failure while opening or reading a process skips only that process, and the
                ' loop carries on with the next.
                Try
                    proc.EnableRaisingEvents = True
                    ' Tying the process to the form makes Exited arrive on the UI thread, so
                    ' ProcessExited can change the list views directly.
                    proc.SynchronizingObject = Me
                    AddHandler proc.Exited, AddressOf ProcessExited
                    Dim Lv As ListViewItem = LV1.Items.Add(proc.ProcessName)
                    Lv.SubItems.Add(proc.MainWindowTitle)
                    Lv.Tag = proc.Id
                    Dim ico As Icon = ShellHelper.GetProcessIcon(proc, True)
                    ' The process id, converted to text, serves as both the image key and the
                    ' item's ImageKey; CopyDataLVI reuses that key for LV2.
                    ImageList1.Images.Add(proc.Id, ico)
                    Lv.ImageKey = proc.Id

                Catch

                End Try

            Next
        End If
    End Sub

    ''' <summary>
    ''' Lists only processes whose WMI owner is a real user account, building all items first and
    ''' adding them to LV1 in one call.
    ''' </summary>
    Private Sub ObjectSelect(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim lvi As New List(Of ListViewItem)
        Dim wmiProcessClass As New ManagementClass("Win32_Process")
        For Each item As ManagementObject In wmiProcessClass.GetInstances()
            Dim s(1) As String
            ' GetOwner writes the user name into s(0) and the domain into s(1).
            item.InvokeMethod("GetOwner", s)
            ' Processes with no owner, an empty owner, or the SYSTEM or NETWORK SERVICE accounts
            ' (case-insensitive) are left out.
            If s(0) IsNot Nothing AndAlso String.Compare(s(0), "system", True) <> 0 AndAlso String.Compare(s(0), "network service", True) <> 0 AndAlso s(0).Length > 0 Then
                Try
                    Dim procces As Process = Process.GetProcessById(CInt(item("ProcessId")))
                    procces.EnableRaisingEvents = True
                    procces.SynchronizingObject = Me
                    AddHandler procces.Exited, AddressOf ProcessExited
                    Dim Lv As New ListViewItem(procces.ProcessName)
                    Lv.SubItems.Add(procces.MainWindowTitle)
                    Lv.Tag = procces.Id
                    Dim ico As Icon = ShellHelper.GetProcessIcon(procces, True)
                    ImageList1.Images.Add(procces.Id, ico)
                    Lv.ImageKey = procces.Id
                    lvi.Add(Lv)
                Catch

                End Try
            End If
        Next
        LV1.Items.AddRange(lvi.ToArray)
    End Sub

    ''' <summary>
    ''' Runs when a listed process ends and removes its entries. LV1 tags hold the bare process id,
    ''' while LV2 tags hold a MonitoredProcess.
    ''' </summary>
    Private Sub ProcessExited(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim pcess As Process = DirectCast(sender, Process)
        For Each lvi As ListViewItem In LV1.Items
            If lvi.Tag = pcess.Id Then
                lvi.Remove()
            End If
        Next
        For Each lvi As ListViewItem In LV2.Items
            Dim id As Integer = DirectCast(lvi.Tag, MonitoredProcess).ProcessId
            If id = pcess.Id Then
                lvi.Remove()
            End If
        Next
    End Sub

    Private Sub LVLst_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles LV1.DoubleClick
        For Each LstSelected As ListViewItem In LV1.SelectedItems
            Dim ID As Integer = CInt(LstSelected.Tag)
            ' This local shadows the field of the same name, so the duplicate check never touches
            ' the options flag.
            Dim IsExist As Boolean = False
            For Each LstFromSelected As ListViewItem In LV2.Items
                Dim p As MonitoredProcess = DirectCast(LstFromSelected.Tag, MonitoredProcess)
                Dim pId As Integer = p.ProcessId
                ' A process already in the watch list is not added again; the comparison is by
                ' process id only.
                If pId = ID Then
                    IsExist = True
                    Exit For
                End If
            Next
            If Not IsExist Then
                LV2.Items.Add(CopyDataLVI(LstSelected))
            End If
        Next
    End Sub

    Private Function CopyDataLVI(ByVal source As ListViewItem) As ListViewItem
        Dim Lv As New ListViewItem(source.Text, source.ImageKey)
        Lv.SubItems.Add("")
        ' The idle limit is minutes times 60; for example, NUD = 5 gives 300. Kill-on-stop and the
        ' running state are copied from the current UI.
        Lv.Tag = New MonitoredProcess(CInt(source.Tag), source.Text, CInt(Me.NUD.Value * 60), Me.CBKill.Checked, Me.IsEnable)
        Return Lv
    End Function

    Private Sub ButRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButRefresh.Click
        LoadItems()
    End Sub

    Private Sub LLbOption_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LLbOption.LinkClicked
        If (LF Is Nothing) Then
            LF = New MonitorOptionsForm
        End If
        If LF.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.IsExist = True
            Me.model1 = LF.GetSettings()
        End If
    End Sub

    Private Sub NUD_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NUD.ValueChanged
        For Each LV As ListViewItem In LV2.Items
            Dim act As MonitoredProcess = DirectCast(LV.Tag, MonitoredProcess)
            ' Existing entries pick up the new limit immediately, including ones already being
            ' monitored.
            act._idleLimit = Me.NUD.Value * 60
        Next
    End Sub

    Private Sub CBKill_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBKill.CheckedChanged
        For Each LV As ListViewItem In LV2.Items
            Dim act As MonitoredProcess = DirectCast(LV.Tag, MonitoredProcess)
            act._killOnStop = CBKill.Checked
        Next
    End Sub

    ''' <summary>
    ''' When the watch list becomes empty, monitoring is disarmed so the timer cannot treat the
    ''' empty list as "all stalled".
    ''' </summary>
    Private Sub ButDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButDel.Click
        For Each LV As ListViewItem In LV2.SelectedItems
            LV.Remove()
        Next
        If LV2.Items.Count = 0 Then
            LV2.Enabled = True
            ButStop.Enabled = False
            Me.IsEnable = False
        End If
    End Sub

    ''' <summary>
    ''' Arming needs both chosen options and at least one watched process. Only when both hold are
    ''' errors cleared and each entry set to running.
    ''' </summary>
    Private Sub ButStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButStart.Click
        If Not IsExist Then
            ep.SetError(Me.LLbOption, Utilities.Messages(7))
            Exit Sub
        End If
        If LV2.Items.Count = 0 Then
            ep.ShowError(Me.LV2, 2)
            Exit Sub
        Else
            ep.Clear()
        End If
        For Each LVI As ListViewItem In LV2.Items
            CType(LVI.Tag, MonitoredProcess).SetKillWhenStalled(True)
        Next
        LV2.Enabled = False
        ButStop.Enabled = True
        Me.IsEnable = True
    End Sub

    ''' <summary>
    ''' Disarming resets each entry's idle count and cancels any pending kill before the list is
    ''' unlocked.
    ''' </summary>
    Private Sub ButStop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButStop.Click
        For Each LVI As ListViewItem In LV2.Items
            CType(LVI.Tag, MonitoredProcess).SetKillWhenStalled(False)
        Next
        LV2.Enabled = True
        ButStop.Enabled = False
        Me.IsEnable = False
    End Sub

    ''' <summary>
    ''' Updates each entry's CPU column and checks whether every watched process is done, then fires
    ''' the action once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim IsChecked As Boolean = True
        For Each LVI As ListViewItem In LV2.Items
            Dim p As MonitoredProcess = DirectCast(LVI.Tag, MonitoredProcess)
            LVI.SubItems(1).Text = p.SampleCpuUsage()
            ' An entry blocks the action while it is still active or while its kill is in
            ' progress; it stops blocking once it exits and ProcessExited removes it.
            If Not p.IsStalled OrElse p._killRequested Then
                IsChecked = False
            End If
        Next
        ' With an empty list IsChecked stays True, so if every watched process exits while armed,
        ' the action fires as well.
        If IsChecked AndAlso Me.IsEnable Then
            Me.IsEnable = False
            LV2.Items.Clear()
            LV2.Enabled = True
            ButStop.Enabled = False
            ButDel.Enabled = True
            DoActionAndShowMessageBox()
        End If
    End Sub

    ''' <summary>
    ''' Either shuts down at once or hands the chosen settings to a NotifierForm, depending on the
    ''' mode and notifier options.
    ''' </summary>
    Private Sub DoActionAndShowMessageBox()
        With Me.model1
            ' Without a notifier in this mode, the shutdown runs directly with the stored message
            ' and no form is shown.
            If .Mode = Toggle.Disabled AndAlso Not .UseNotifier Then
                ShellHelper.Shutdown(.Message)
                Exit Sub
            End If

            Dim md As New ScheduleOptions
            md._mode = .Mode
            If .Mode = Toggle.Disabled Then
                md._title = .ShutdownTitle
                md._password = .ShutdownPassword
                md._time = .ShutdownTime
                md._trigger = .Message
                ' Only the shutdown content is hashed before it is handed to the notifier; the
                ' other fields are copied as they are.
                md._content = Utilities.HashPassword(.ShutdownContent)
            ElseIf .Mode = Toggle.Enabled Then
                md._title = .RunTitle
                md._password = .RunPassword
                md._time = .RunTime
            End If

            md._silent = .Silent
            md._soundFile = .SoundFile
            Dim frm As New NotifierForm
            frm.Settings = md
            frm.Show()
        End With
    End Sub

    Private Sub ReceiveFromThread(ByVal i As ConfigNode) Implements IMenuVisitor.Visit

    End Sub

    Private Sub ReceiveFromMain(ByVal i As ConfigNode) Implements IMenuVisitor.Leave

    End Sub

    ''' <summary>
    ''' Fixed identifier returned to the visitor registry that OnLoad registered this form with.
    ''' </summary>
    Private Function MyName() As String Implements IMenuVisitor.GetName
        Return "ShutdownScheduler.MonitorProcessForm"
    End Function

    ''' <summary>
    ''' Tracks one watched process. It counts consecutive zero-CPU samples, reports a stall at the
    ''' limit, and can close or kill the process on a background thread.
    ''' </summary>
    Private NotInheritable Class MonitoredProcess
        Public ProcessId As Integer
        Private _counter As PerformanceCounter
        Private _running As Boolean
        Private _idleSeconds As Integer
        ''' <summary>
        ''' Measured in samples, not seconds of wall time; each SampleCpuUsage call adds at most
        ''' one.
        ''' </summary>
        Public _idleLimit As Integer
        Public _killOnStop As Boolean
        Public _killRequested As Boolean
        Private _killThread As System.Threading.Thread

        Public Sub New(ByVal id As Integer, ByVal name As String, ByVal idleLimit As Integer, ByVal killOnStop As Boolean, ByVal running As Boolean)
            ProcessId = id
            _idleLimit = idleLimit
            _killOnStop = killOnStop
            _running = running
            ' Windows names the counter's instance after the process; Mono names it "<id>/<name>".
            _counter = New PerformanceCounter("Process", "% Processor Time", If(Type.GetType("Mono.Runtime") Is Nothing, name, id & "/" & name))
        End Sub

        ''' <summary>
        ''' Each call reads one counter value and, while running, either extends the zero streak or
        ''' resets it. The very first NextValue of a rate counter returns 0, so it counts as idle.
        ''' </summary>
        Public Function SampleCpuUsage() As Single
            Dim value As Single = _counter.NextValue()
            If _running Then
                If value = 0.0F Then
                    _idleSeconds += 1
                    ' The _killRequested flag makes the kill start only once per stall, even
                    ' though sampling continues afterwards.
                    If IsStalled AndAlso _killOnStop AndAlso Not _killRequested Then
                        _killRequested = True
                        ' The kill runs on its own thread, so the up-to-20-second wait in
                        ' KillProcess does not block the timer.
                        _killThread = New System.Threading.Thread(AddressOf KillProcess)
                        _killThread.Start()
                    End If
                Else
                    _idleSeconds = 0
                End If
            End If
            Return value
        End Function

        ''' <summary>
        ''' Passing False clears the idle streak and kill flag, and aborts a kill still in progress,
        ''' so re-arming starts from zero.
        ''' </summary>
        Public Sub SetKillWhenStalled(ByVal value As Boolean)
            _running = value
            If Not value Then
                _idleSeconds = 0
                _killRequested = False
                If _killThread IsNot Nothing AndAlso _killThread.IsAlive Then
                    _killThread.Abort()
                End If
            End If
        End Sub

        ''' <summary>
        ''' For example, with a limit of 300 the process counts as stalled from its 300th
        ''' consecutive zero sample. A limit of 0 makes it stalled at once.
        ''' </summary>
        Public ReadOnly Property IsStalled As Boolean
            Get
                Return _idleSeconds >= _idleLimit
            End Get
        End Property

        ''' <summary>
        ''' Asks the process to close its main window, waits up to 20000 ms, then kills it if it is
        ''' still running. Errors such as the process already being gone are swallowed.
        ''' </summary>
        Private Sub KillProcess()
            Try
                Dim proc As Process = Process.GetProcessById(ProcessId)
                proc.CloseMainWindow()
                proc.WaitForExit(20000)
                If Not proc.HasExited Then
                    proc.Kill()
                End If
            Catch

            End Try
        End Sub
    End Class

End Class
