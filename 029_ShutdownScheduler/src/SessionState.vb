Imports System.Runtime.InteropServices

''' <summary>
''' The program's link to the Task Scheduler: its work items (tasks), each a file "name.job" of
''' the scheduler, made, opened and deleted by name.
''' </summary>
Friend NotInheritable Class SessionState
    ''' <summary>
    ''' The class of a new work item (CLSID_CTask), asked for through the task interface.
    ''' </summary>
    Private Shared ReadOnly TaskClassId As New Guid("148BD520-A2AB-11CE-B11F-00AA00530503")
    Private Shared ReadOnly TaskInterfaceId As Guid = GetType(IComContainer).GUID

    Private ReadOnly pScheduler As IComStore = CType(New CTaskScheduler(), IComStore)

    ''' <summary>
    ''' A new, empty task, kept by the scheduler once TaskDefinition.f adds it under the name.
    ''' </summary>
    Public Function b(ByVal name As String) As TaskDefinition
        Dim instance As IntPtr
        Marshal.ThrowExceptionForHR(pScheduler.Create(name, TaskClassId, TaskInterfaceId, instance))
        Return New TaskDefinition(pScheduler, ToTask(instance))
    End Function

    Public Function OpenTask(ByVal name As String) As TaskDefinition
        Dim instance As IntPtr
        Marshal.ThrowExceptionForHR(pScheduler.OpenWithGuid(name, TaskInterfaceId, instance))
        Return New TaskDefinition(pScheduler, ToTask(instance))
    End Function

    Public Sub DeleteTask(ByVal name As String)
        Marshal.ThrowExceptionForHR(pScheduler.Remove(name))
    End Sub

    ''' <summary>
    ''' The file names of all tasks, as "name.job".
    ''' </summary>
    Public Function GetTasks() As String()
        Dim items As IStringEnumerator = Nothing
        Marshal.ThrowExceptionForHR(pScheduler.Attach(items))
        Dim names As New List(Of String)
        Dim batch As String() = Nothing
        Dim fetched As UInteger
        ' S_FALSE (1) hands back the last names; the call after it fetches none.
        Do While items.Next(10, batch, fetched) >= 0 AndAlso fetched > 0
            names.AddRange(batch.Take(CInt(fetched)))
        Loop
        Return names.ToArray()
    End Function

    Public Function IsTaskExist(ByVal fileName As String) As Boolean
        Return GetTasks().Contains(fileName, StringComparer.OrdinalIgnoreCase)
    End Function

    Private Shared Function ToTask(ByVal instance As IntPtr) As IComContainer
        Try
            Return CType(Marshal.GetObjectForIUnknown(instance), IComContainer)
        Finally
            Marshal.Release(instance)
        End Try
    End Function
End Class
