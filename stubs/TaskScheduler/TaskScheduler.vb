Imports System.IO
Imports System.Runtime.InteropServices

' Stand-in for the Task Scheduler 1.0 service (the COM classes CTaskScheduler and CTask of
' mstask.dll), which does not exist off Windows. The files of this folder are compiled into
' 029_ShutdownScheduler, whose scheduler interfaces they implement. Each work item is kept as a
' file "<name>.job" in ~/.tasks, in a plain text of its own (not the Windows format), so that the
' program's own scheduler code runs through it. A work item runs when it is asked to (Run): there
' is no service here that starts it at its time. Members the program does not call answer
' E_NOTIMPL.

''' <summary>
''' The scheduler: the work items in its folder, by name.
''' </summary>
<Guid("148BD52A-A2AB-11CE-B11F-00AA00530503")>
Friend NotInheritable Class CTaskScheduler
    Implements IComStore

    Friend Const E_NOTIMPL As Integer = &H80004001
    Private Const FileNotFound As Integer = &H80070002
    Private Const FileExists As Integer = &H80070050

    Friend Shared ReadOnly Property Folder As String
        Get
            Return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), ".tasks")
        End Get
    End Property

    ''' <summary>
    ''' The file of a work item, named with or without ".job".
    ''' </summary>
    Private Shared Function FileOf(ByVal name As String) As String
        If Not name.EndsWith(".job", StringComparison.OrdinalIgnoreCase) Then name &= ".job"
        Return Path.Combine(Folder, name)
    End Function

    Public Function SetTargetComputer(ByVal name As String) As Integer Implements IComStore.OpenByName
        Return E_NOTIMPL
    End Function

    Public Function GetTargetComputer(ByRef name As IntPtr) As Object Implements IComStore.GetObject
        Return E_NOTIMPL
    End Function

    Public Function EnumWorkItems(ByRef enumerator As IStringEnumerator) As Integer Implements IComStore.Attach
        Directory.CreateDirectory(Folder)
        enumerator = New WorkItemNames(Directory.GetFiles(Folder, "*.job").Select(Function(f) Path.GetFileName(f)).ToArray())
        Return 0
    End Function

    Public Function Activate(ByVal name As String, ByRef interfaceId As Guid, ByRef instance As IntPtr) As Integer Implements IComStore.OpenWithGuid
        If Not File.Exists(FileOf(name)) Then Return FileNotFound
        instance = Marshal.GetIUnknownForObject(WorkItem.Load(FileOf(name)))
        Return 0
    End Function

    Public Function Delete(ByVal name As String) As Integer Implements IComStore.Remove
        If Not File.Exists(FileOf(name)) Then Return FileNotFound
        File.Delete(FileOf(name))
        Return 0
    End Function

    ''' <summary>
    ''' A new work item, kept only once AddWorkItem stores it.
    ''' </summary>
    Public Function NewWorkItem(ByVal name As String, ByRef classId As Guid, ByRef interfaceId As Guid, ByRef instance As IntPtr) As Integer Implements IComStore.Create
        If File.Exists(FileOf(name)) Then Return FileExists
        instance = Marshal.GetIUnknownForObject(New WorkItem())
        Return 0
    End Function

    Public Function AddWorkItem(ByVal name As String, ByVal item As IComContainer) As Integer Implements IComStore.Bind
        If File.Exists(FileOf(name)) Then Return FileExists
        Directory.CreateDirectory(Folder)
        DirectCast(item, WorkItem).File = FileOf(name)
        DirectCast(item, WorkItem).Save()
        Return 0
    End Function

    Public Function IsOfType(ByVal name As String, ByRef interfaceId As Guid) As Integer Implements IComStore.Query
        Return E_NOTIMPL
    End Function
End Class

''' <summary>
''' The names of the work items, handed out a few at a time.
''' </summary>
Friend NotInheritable Class WorkItemNames
    Implements IStringEnumerator

    Private ReadOnly _names As String()
    Private _position As Integer

    Public Sub New(ByVal names As String())
        _names = names
    End Sub

    ''' <summary>
    ''' S_FALSE (1) when fewer than count names are left.
    ''' </summary>
    Public Function [Next](ByVal count As UInteger, ByRef names() As String, ByRef fetched As UInteger) As Integer Implements IStringEnumerator.Next
        names = _names.Skip(_position).Take(CInt(count)).ToArray()
        fetched = CUInt(names.Length)
        _position += names.Length
        Return If(fetched = count, 0, 1)
    End Function

    Public Function Skip(ByVal count As Integer) As Integer Implements IStringEnumerator.Skip
        Return CTaskScheduler.E_NOTIMPL
    End Function

    Public Function Reset() As Integer Implements IStringEnumerator.Reset
        Return CTaskScheduler.E_NOTIMPL
    End Function

    Public Function Clone(ByRef enumerator As IStringEnumerator) As Integer Implements IStringEnumerator.Clone
        Return CTaskScheduler.E_NOTIMPL
    End Function
End Class

''' <summary>
''' A trigger of a work item, written back into it.
''' </summary>
Friend NotInheritable Class WorkItemTrigger
    Implements IItemAccessor

    Private ReadOnly _item As WorkItem
    Private ReadOnly _index As Integer

    Public Sub New(ByVal item As WorkItem, ByVal index As Integer)
        _item = item
        _index = index
    End Sub

    Public Function SetTrigger(ByRef info As LayoutInfo) As Integer Implements IItemAccessor.Get
        _item.Triggers(_index) = info
        Return 0
    End Function

    Public Function GetTrigger(ByRef info As LayoutInfo) As Integer Implements IItemAccessor.Put
        Return CTaskScheduler.E_NOTIMPL
    End Function

    Public Function GetTriggerString(ByRef text As IntPtr) As Integer Implements IItemAccessor.GetHandle
        Return CTaskScheduler.E_NOTIMPL
    End Function
End Class
