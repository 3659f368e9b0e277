Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' One task of the Task Scheduler: the program it runs, with what, for whom and when.
''' </summary>
Friend NotInheritable Class TaskDefinition
    Private ReadOnly pScheduler As IComStore
    Private ReadOnly pTask As IComContainer

    Friend Sub New(ByVal scheduler As IComStore, ByVal task As IComContainer)
        pScheduler = scheduler
        pTask = task
    End Sub

    ''' <summary>
    ''' A value of the program's own, kept with the task as its data.
    ''' </summary>
    Public Sub a(ByVal tag As Object)
        Dim data As Byte()
        Using stream As New IO.MemoryStream
            Call New BinaryFormatter().Serialize(stream, tag)
            data = stream.ToArray()
        End Using
        Marshal.ThrowExceptionForHR(pTask.Write(CUShort(data.Length), data))
    End Sub

    ''' <summary>
    ''' The program the task runs.
    ''' </summary>
    Public Sub e(ByVal path As String)
        Marshal.ThrowExceptionForHR(pTask.Close(path))
    End Sub

    Public Function c() As String
        Dim text As IntPtr
        Marshal.ThrowExceptionForHR(pTask.Open(text))
        Return Utilities.ReadUnmanagedString(text)
    End Function

    ''' <summary>
    ''' The program's command line.
    ''' </summary>
    Public Sub a(ByVal parameters As String)
        Marshal.ThrowExceptionForHR(pTask.OpenByPath(parameters))
    End Sub

    ''' <summary>
    ''' The task's comment.
    ''' </summary>
    Public Sub b(ByVal comment As String)
        Marshal.ThrowExceptionForHR(pTask.Lookup(comment))
    End Sub

    ''' <summary>
    ''' Who made the task.
    ''' </summary>
    Public Sub d(ByVal creator As String)
        Marshal.ThrowExceptionForHR(pTask.Delete(creator))
    End Sub

    ''' <summary>
    ''' The folder the program starts in.
    ''' </summary>
    Public Sub c(ByVal folder As String)
        Marshal.ThrowExceptionForHR(pTask.CommitPath(folder))
    End Sub

    ''' <summary>
    ''' The account the task runs under.
    ''' </summary>
    Public Sub a(ByVal user As String, ByVal password As String)
        Marshal.ThrowExceptionForHR(pTask.Rename(user, password))
    End Sub

    Public Sub a(ByVal priority As ProcessPriorityClass)
        Marshal.ThrowExceptionForHR(pTask.SetMode(CInt(priority)))
    End Sub

    Public Sub a(ByVal flags As OptionFlags)
        Marshal.ThrowExceptionForHR(pTask.Accept(flags))
    End Sub

    ''' <summary>
    ''' A new trigger of the task.
    ''' </summary>
    Public Function kl() As TriggerDefinition
        Dim index As UShort
        Dim trigger As IItemAccessor = Nothing
        Marshal.ThrowExceptionForHR(pTask.ReadEntry(index, trigger))
        Return New TriggerDefinition(trigger)
    End Function

    ''' <summary>
    ''' Hands the new task to the scheduler under the name.
    ''' </summary>
    Public Sub f(ByVal name As String)
        Marshal.ThrowExceptionForHR(pScheduler.Bind(name, pTask))
    End Sub

    ''' <summary>
    ''' Opens the scheduler's properties of the task.
    ''' </summary>
    Public Sub kj()
        Marshal.ThrowExceptionForHR(pTask.Seek(IntPtr.Zero, 0))
    End Sub

    ''' <summary>
    ''' Runs the task now.
    ''' </summary>
    Public Sub Run()
        Marshal.ThrowExceptionForHR(pTask.Reset())
    End Sub

    Public Function Creator() As String
        Dim text As IntPtr
        Marshal.ThrowExceptionForHR(pTask.ReleaseHandle(text))
        Return Utilities.ReadUnmanagedString(text)
    End Function

    Public Function Comment() As String
        Dim text As IntPtr
        Marshal.ThrowExceptionForHR(pTask.GetHandle(text))
        Return Utilities.ReadUnmanagedString(text)
    End Function

    ''' <summary>
    ''' When the task runs next, as text; empty when no time is set (a run at logon, or a single
    ''' run that has passed).
    ''' </summary>
    Public Function NextRunTime() As String
        Dim time As SystemTime
        If pTask.Register(time) <> 0 Then Return ""
        Return time.ToDate().ToString("g")
    End Function
End Class
