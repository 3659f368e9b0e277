' Part of the Task Scheduler stand-in (see TaskScheduler.vb): one work item and its file.

''' <summary>
''' A work item: the program it runs, with its settings and triggers. Its file holds one
''' "Key=value" line per setting and one "Trigger=" line per trigger (type, first day, time of
''' day and the three words of the repeat).
''' </summary>
Friend NotInheritable Class WorkItem
    Implements IComContainer

    Private Const E_NOTIMPL As Integer = CTaskScheduler.E_NOTIMPL
    Private Const NoMoreRuns As Integer = &H41304
    Private Const NotScheduled As Integer = &H41305
    Private Const NoValidTriggers As Integer = &H41307
    Private Const EventTrigger As Integer = &H41308

    Private ReadOnly _values As New Dictionary(Of String, String)
    Friend ReadOnly Triggers As New List(Of LayoutInfo)
    ''' <summary>
    ''' Nothing until the scheduler keeps the work item.
    ''' </summary>
    Friend File As String

    Friend Shared Function Load(ByVal path As String) As WorkItem
        Dim item As New WorkItem With {.File = path}
        item.Parse(IO.File.ReadAllLines(path))
        Return item
    End Function

    Friend Sub Save()
        IO.File.WriteAllLines(File, Lines())
    End Sub

    Private Function Lines() As String()
        Return _values.Select(Function(p) p.Key & "=" & p.Value).Concat(Triggers.Select(Function(t) "Trigger=" & String.Join(" ",
            CInt(t.Extent), t.Depth, t.Order, t.Level, t.Index, t.Span, t.Owner.Triple.First, t.Owner.Triple.Second, t.Owner.Triple.Third))).ToArray()
    End Function

    Private Sub Parse(ByVal text As String())
        _values.Clear()
        Triggers.Clear()
        For Each line As String In text
            Dim pos As Integer = line.IndexOf("="c)
            If pos < 0 Then Continue For
            If line.Remove(pos) <> "Trigger" Then
                _values(line.Remove(pos)) = line.Substring(pos + 1)
                Continue For
            End If
            Dim n As UShort() = line.Substring(pos + 1).Split(" "c).Select(Function(s) CUShort(s)).ToArray()
            Dim t As New LayoutInfo With {.Extent = CType(n(0), [Step]), .Depth = n(1), .Order = n(2), .Level = n(3), .Index = n(4), .Span = n(5)}
            t.Owner.Triple = New WordTriple With {.First = n(6), .Second = n(7), .Third = n(8)}
            Triggers.Add(t)
        Next
    End Sub

    Private Function SetValue(ByVal key As String, ByVal value As String) As Integer
        _values(key) = value
        Return 0
    End Function

    Private Function GetValue(ByVal key As String, ByRef text As IntPtr) As Integer
        Dim value As String = Nothing
        _values.TryGetValue(key, value)
        text = Runtime.InteropServices.Marshal.StringToCoTaskMemAuto(If(value, ""))
        Return 0
    End Function

    ''' <summary>
    ''' The next start of the first trigger from now: a single run on its day, the others on the
    ''' first day that fits their repeat (every so many days, the days of the week, the days of
    ''' the month in the months).
    ''' </summary>
    Private Function NextRun(ByRef start As Date) As Integer
        If Triggers.Count = 0 Then Return NoValidTriggers
        Dim t As LayoutInfo = Triggers(0)
        If t.Extent = [Step].Step7 Then Return EventTrigger
        Dim first As New Date(t.Depth, t.Order, t.Level, t.Index, t.Span, 0)
        If t.Extent = [Step].Step0 Then
            start = first
            Return If(first < Date.Now, NoMoreRuns, 0)
        End If
        For day As Integer = 0 To 400
            start = first.AddDays(day)
            If start < Date.Now Then Continue For
            Select Case t.Extent
                Case [Step].Step1
                    If day Mod Math.Max(1, CInt(t.Owner.Value.Id)) = 0 Then Return 0
                Case [Step].Step2
                    If (t.Owner.Words.High And (1 << start.DayOfWeek)) <> 0 Then Return 0
                Case [Step].Step3
                    If (t.Owner.Block.Value And (1UI << (start.Day - 1))) <> 0 AndAlso (t.Owner.Block.Style And (1 << (start.Month - 1))) <> 0 Then Return 0
            End Select
        Next
        Return NotScheduled
    End Function

    Public Function CreateTrigger(ByRef index As UShort, ByRef item As IItemAccessor) As Integer Implements IComContainer.ReadEntry
        Triggers.Add(New LayoutInfo With {.Depth = CUShort(Date.Today.Year), .Order = CUShort(Date.Today.Month), .Level = CUShort(Date.Today.Day)})
        index = CUShort(Triggers.Count - 1)
        item = New WorkItemTrigger(Me, index)
        Return 0
    End Function

    Public Function DeleteTrigger(ByVal index As UShort) As Integer Implements IComContainer.Select
        Return E_NOTIMPL
    End Function

    Public Function GetTriggerCount(ByRef count As UShort) As Integer Implements IComContainer.SelectRef
        Return E_NOTIMPL
    End Function

    Public Function GetTrigger(ByVal index As UShort, ByRef item As IItemAccessor) As Integer Implements IComContainer.WriteEntry
        Return E_NOTIMPL
    End Function

    Public Function GetTriggerString(ByVal index As UShort, ByRef text As IntPtr) As Integer Implements IComContainer.ReadHandle
        Return E_NOTIMPL
    End Function

    Public Function GetRunTimes(ByRef first As SystemTime, ByRef last As SystemTime, ByRef count As UShort, ByRef times As IntPtr) As Integer Implements IComContainer.CompareItems
        Return E_NOTIMPL
    End Function

    Public Function GetNextRunTime(ByRef time As SystemTime) As Integer Implements IComContainer.Register
        Dim start As Date
        Dim result As Integer = NextRun(start)
        If result = 0 Then time = SystemTime.FromDate(start)
        Return result
    End Function

    Public Function SetIdleWait(ByVal idle As UShort, ByVal deadline As UShort) As Integer Implements IComContainer.Swap
        Return E_NOTIMPL
    End Function

    Public Function GetIdleWait(ByRef idle As UShort, ByRef deadline As UShort) As Integer Implements IComContainer.SwapRef
        Return E_NOTIMPL
    End Function

    ''' <summary>
    ''' Starts the program with its parameters in its folder, and keeps the time of the run.
    ''' </summary>
    Public Function Run() As Integer Implements IComContainer.Reset
        Process.Start(New ProcessStartInfo(_values("Application"), If(_values.ContainsKey("Parameters"), _values("Parameters"), "")) With {
                      .UseShellExecute = False, .WorkingDirectory = If(_values.ContainsKey("WorkingDirectory"), _values("WorkingDirectory"), "")}).Dispose()
        _values("LastRun") = Date.Now.ToString("s")
        If File IsNot Nothing Then Save()
        Return 0
    End Function

    Public Function Terminate() As Integer Implements IComContainer.Flush
        Return E_NOTIMPL
    End Function

    ''' <summary>
    ''' The work item's settings as its file holds them, to be changed and kept with OK.
    ''' </summary>
    Public Function EditWorkItem(ByVal owner As IntPtr, ByVal reserved As Integer) As Integer Implements IComContainer.Seek
        Using form As New Form With {.Text = IO.Path.GetFileNameWithoutExtension(File), .ClientSize = New Size(520, 260), .StartPosition = FormStartPosition.CenterScreen}
            Dim box As New TextBox With {.Name = "Settings", .Multiline = True, .WordWrap = False, .ScrollBars = ScrollBars.Both, .Dock = DockStyle.Fill, .Text = String.Join(Environment.NewLine, Lines())}
            Dim ok As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Dock = DockStyle.Bottom}
            form.Controls.AddRange(New Control() {box, ok})
            If form.ShowDialog() = DialogResult.OK Then
                Parse(box.Lines)
                Save()
            End If
        End Using
        Return 0
    End Function

    Public Function GetMostRecentRunTime(ByRef time As SystemTime) As Integer Implements IComContainer.Unregister
        Return E_NOTIMPL
    End Function

    Public Function GetStatus(ByRef status As Integer) As Integer Implements IComContainer.GetError
        Return E_NOTIMPL
    End Function

    Public Function GetExitCode(ByRef code As Integer) As Integer Implements IComContainer.SetError
        Return E_NOTIMPL
    End Function

    Public Function SetComment(ByVal text As String) As Integer Implements IComContainer.Lookup
        Return SetValue("Comment", text)
    End Function

    Public Function GetComment(ByRef text As IntPtr) As Integer Implements IComContainer.GetHandle
        Return GetValue("Comment", text)
    End Function

    Public Function SetCreator(ByVal text As String) As Integer Implements IComContainer.Delete
        Return SetValue("Creator", text)
    End Function

    Public Function GetCreator(ByRef text As IntPtr) As Integer Implements IComContainer.ReleaseHandle
        Return GetValue("Creator", text)
    End Function

    Public Function SetWorkItemData(ByVal count As UShort, ByVal data As Byte()) As Integer Implements IComContainer.Write
        Return SetValue("Data", Convert.ToBase64String(data, 0, count))
    End Function

    Public Function GetWorkItemData(ByRef count As UShort, ByRef data As IntPtr) As Integer Implements IComContainer.ReadHandleRef
        Return E_NOTIMPL
    End Function

    Public Function SetErrorRetryCount(ByVal value As UShort) As Integer Implements IComContainer.Unselect
        Return E_NOTIMPL
    End Function

    Public Function GetErrorRetryCount(ByRef value As UShort) As Integer Implements IComContainer.UnselectRef
        Return E_NOTIMPL
    End Function

    Public Function SetErrorRetryInterval(ByVal value As UShort) As Integer Implements IComContainer.Hide
        Return E_NOTIMPL
    End Function

    Public Function GetErrorRetryInterval(ByRef value As UShort) As Integer Implements IComContainer.HideRef
        Return E_NOTIMPL
    End Function

    Public Function SetFlags(ByVal flags As OptionFlags) As Integer Implements IComContainer.Accept
        Return SetValue("Flags", CStr(CUInt(flags)))
    End Function

    Public Function GetFlags(ByRef flags As OptionFlags) As Integer Implements IComContainer.AcceptRef
        Return E_NOTIMPL
    End Function

    ''' <summary>
    ''' Only the account is kept: there is no logon here for the password to open.
    ''' </summary>
    Public Function SetAccountInformation(ByVal account As String, ByVal password As String) As Integer Implements IComContainer.Rename
        Return SetValue("Account", account)
    End Function

    Public Function GetAccountInformation(ByRef account As IntPtr) As Integer Implements IComContainer.CloseHandle
        Return E_NOTIMPL
    End Function

    Public Function SetApplicationName(ByVal path As String) As Integer Implements IComContainer.Close
        Return SetValue("Application", path)
    End Function

    Public Function GetApplicationName(ByRef path As IntPtr) As Integer Implements IComContainer.Open
        Return GetValue("Application", path)
    End Function

    Public Function SetParameters(ByVal text As String) As Integer Implements IComContainer.OpenByPath
        Return SetValue("Parameters", text)
    End Function

    Public Function GetParameters(ByRef text As IntPtr) As Integer Implements IComContainer.Commit
        Return E_NOTIMPL
    End Function

    Public Function SetWorkingDirectory(ByVal path As String) As Integer Implements IComContainer.CommitPath
        Return SetValue("WorkingDirectory", path)
    End Function

    Public Function GetWorkingDirectory(ByRef path As IntPtr) As Integer Implements IComContainer.Dispose
        Return E_NOTIMPL
    End Function

    Public Function SetPriority(ByVal priority As Integer) As Integer Implements IComContainer.SetMode
        Return SetValue("Priority", CStr(priority))
    End Function

    Public Function GetPriority(ByRef priority As Integer) As Integer Implements IComContainer.GetMode
        Return E_NOTIMPL
    End Function

    Public Function SetTaskFlags(ByVal flags As Integer) As Integer Implements IComContainer.ClearMode
        Return E_NOTIMPL
    End Function

    Public Function GetTaskFlags(ByRef flags As Integer) As Integer Implements IComContainer.GetFlags
        Return E_NOTIMPL
    End Function

    Public Function SetMaxRunTime(ByVal milliseconds As Integer) As Integer Implements IComContainer.SetFlags
        Return E_NOTIMPL
    End Function

    Public Function GetMaxRunTime(ByRef milliseconds As Integer) As Integer Implements IComContainer.GetState
        Return E_NOTIMPL
    End Function
End Class
