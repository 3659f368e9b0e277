Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Shell.Interop
Imports Shell.a.a

Namespace App
''' <summary>
''' The icons of the notification area, in the tray's order: the buttons of the tray toolbar
''' (Shell_TrayWnd, TrayNotifyWnd, SysPager, ToolbarWindow32), read through its messages and the
''' memory of its process. Once read, the tray is read again every second, and the events tell
''' of icons that came, went or changed. ItemList holds the icons that are always hidden, with
''' those saved from earlier runs whose program is not in the tray now.
''' </summary>
Friend Class ItemStore
    Implements IDisposable

    Private Const TB_GETBUTTON As UInteger = &H417
    Private Const TB_BUTTONCOUNT As UInteger = &H418
    Private Const TB_MOVEBUTTON As UInteger = &H452
    Private Const TBSTATE_HIDDEN As Byte = 8
    Private Const MEM_COMMIT As Integer = &H1000
    Private Const MEM_RELEASE As Integer = &H8000
    Private Const PAGE_READWRITE As Integer = 4

    Private Structure TBBUTTON
        Public iBitmap As Integer
        Public idCommand As Integer
        Public fsState As Byte
        Public fsStyle As Byte
        Public dwData As IntPtr
        Public iString As IntPtr
    End Structure

    ''' <summary>
    ''' What a tray button's dwData points at in the tray's process.
    ''' </summary>
    Private Structure TRAYDATA
        Public hWnd As IntPtr
        Public uID As Integer
        Public uCallbackMessage As Integer
        Public Reserved1 As Integer
        Public Reserved2 As Integer
        Public hIcon As IntPtr
    End Structure

    <DllImport("user32", CharSet:=CharSet.Unicode, EntryPoint:="FindWindowExW")>
    Private Shared Function FindWindowEx(ByVal parent As IntPtr, ByVal after As IntPtr, ByVal className As String, ByVal title As String) As IntPtr
    End Function
    <DllImport("kernel32")>
    Private Shared Function VirtualAllocEx(ByVal process As IntPtr, ByVal address As IntPtr, ByVal size As IntPtr, ByVal type As Integer, ByVal protect As Integer) As IntPtr
    End Function
    <DllImport("kernel32")>
    Private Shared Function VirtualFreeEx(ByVal process As IntPtr, ByVal address As IntPtr, ByVal size As IntPtr, ByVal type As Integer) As Boolean
    End Function
    <DllImport("kernel32")>
    Private Shared Function ReadProcessMemory(ByVal process As IntPtr, ByVal address As IntPtr, ByRef button As TBBUTTON, ByVal size As IntPtr, ByVal read As IntPtr) As Boolean
    End Function
    <DllImport("kernel32")>
    Private Shared Function ReadProcessMemory(ByVal process As IntPtr, ByVal address As IntPtr, ByRef data As TRAYDATA, ByVal size As IntPtr, ByVal read As IntPtr) As Boolean
    End Function
    <DllImport("kernel32")>
    Private Shared Function ReadProcessMemory(ByVal process As IntPtr, ByVal address As IntPtr, ByVal text As Byte(), ByVal size As IntPtr, ByVal read As IntPtr) As Boolean
    End Function

    Public Event OnNewItemInserted(ByVal sender As Object, ByVal e As ItemEventArgs)
    Public Event OnItemRemoved(ByVal sender As Object, ByVal e As ItemEventArgs)
    Public Event OnItemModified(ByVal sender As Object, ByVal e As ItemStatusEventArgs)
    Public Event OnOrderChanged(ByVal sender As Object, ByVal e As GridUpdateArgs)

    Private ReadOnly m_Toolbar As IntPtr
    Private ReadOnly m_Items As New List(Of TrayItem)
    Private ReadOnly m_Saved As New List(Of TrayItem)
    Private m_Timer As Threading.Timer

    ''' <summary>
    ''' settings: the key the always hidden icons were saved to, one subkey each.
    ''' </summary>
    Public Sub New(ByVal settings As RegistryKey)
        Dim window As IntPtr = IntPtr.Zero
        For Each className As String In New String() {"Shell_TrayWnd", "TrayNotifyWnd", "SysPager", "ToolbarWindow32"}
            window = FindWindowEx(window, IntPtr.Zero, className, Nothing)
        Next
        m_Toolbar = window
        For Each name As String In settings.GetSubKeyNames()
            m_Saved.Add(New TrayItem(settings.OpenSubKey(name)))
        Next
    End Sub

    Public ReadOnly Property Items As List(Of TrayItem)
        Get
            Return m_Items
        End Get
    End Property

    Public ReadOnly Property ItemList As List(Of TrayItem)
        Get
            SyncLock m_Items
                Dim list As List(Of TrayItem) = m_Items.FindAll(Function(item) item.VisibleState)
                list.AddRange(m_Saved)
                Return list
            End SyncLock
        End Get
    End Property

    ''' <summary>
    ''' Reads the tray anew, without events.
    ''' </summary>
    Public Sub Refresh()
        SyncLock m_Items
            m_Saved.AddRange(m_Items.FindAll(Function(item) item.VisibleState))
            m_Items.Clear()
            For Each item As TrayItem In ReadToolbar()
                m_Items.Add(item)
                ApplySetting(item)
            Next
        End SyncLock
        If m_Timer Is Nothing Then m_Timer = New Threading.Timer(AddressOf Update, Nothing, 1000, 1000)
    End Sub

    ''' <summary>
    ''' Moves the icon in the tray and in the list.
    ''' </summary>
    Public Sub Move(ByVal oldIndex As Integer, ByVal newIndex As Integer)
        SyncLock m_Items
            NativeMethods.SendMessage(m_Toolbar, TB_MOVEBUTTON, New IntPtr(oldIndex), New IntPtr(newIndex))
            Dim item As TrayItem = m_Items(oldIndex)
            m_Items.RemoveAt(oldIndex)
            m_Items.Insert(newIndex, item)
        End SyncLock
        RaiseEvent OnOrderChanged(Me, New GridUpdateArgs(oldIndex, newIndex))
    End Sub

    ''' <summary>
    ''' Puts the icons in order, one move at a time; icons that compare equal keep their order.
    ''' </summary>
    Public Sub Sort(ByVal comparison As Comparison(Of TrayItem))
        Dim sorted As List(Of TrayItem) = m_Items.OrderBy(Function(item) item, Comparer(Of TrayItem).Create(comparison)).ToList()
        For i As Integer = 0 To sorted.Count - 1
            Dim index As Integer = m_Items.IndexOf(sorted(i))
            If index <> i Then Move(index, i)
        Next
    End Sub

    ''' <summary>
    ''' An icon saved as always hidden is hidden when it comes to the tray; it then stands in the
    ''' list in place of the saved one.
    ''' </summary>
    Private Sub ApplySetting(ByVal item As TrayItem)
        Dim index As Integer = m_Saved.FindIndex(Function(saved) saved.IsSameProgramIcon(item))
        If index < 0 Then Return
        m_Saved.RemoveAt(index)
        item.VisibleState = True
    End Sub

    ''' <summary>
    ''' Reads the tray again and tells what differs from the list.
    ''' </summary>
    Private Sub Update(ByVal state As Object)
        SyncLock m_Items
            Dim current As List(Of TrayItem) = ReadToolbar()
            For i As Integer = m_Items.Count - 1 To 0 Step -1
                Dim item As TrayItem = m_Items(i)
                If Not current.Exists(Function(x) x.IsSameIcon(item)) Then
                    m_Items.RemoveAt(i)
                    If item.VisibleState Then m_Saved.Add(item)
                    RaiseEvent OnItemRemoved(Me, New ItemEventArgs(i))
                End If
            Next
            For i As Integer = 0 To current.Count - 1
                Dim item As TrayItem = current(i)
                Dim index As Integer = m_Items.FindIndex(Function(x) x.IsSameIcon(item))
                If index < 0 Then
                    m_Items.Insert(i, item)
                    ApplySetting(item)
                    RaiseEvent OnNewItemInserted(Me, New ItemEventArgs(i))
                Else
                    Dim changes As ItemChanges = m_Items(index).Update(item)
                    If changes <> 0 Then RaiseEvent OnItemModified(Me, New ItemStatusEventArgs(index, changes))
                End If
            Next
        End SyncLock
    End Sub

    ''' <summary>
    ''' The toolbar writes a button into memory of its own process; it is read from there, with
    ''' the tray data and the tip that the button points at.
    ''' </summary>
    Private Function ReadToolbar() As List(Of TrayItem)
        Dim items As New List(Of TrayItem)
        Dim processId As Integer
        NativeMethods.GetWindowThreadProcessId(m_Toolbar, processId)
        Dim process As IntPtr = KernelNative.OpenProcess(ProcessAccess.VMOperation Or ProcessAccess.VMRead, False, processId)
        Dim remote As IntPtr = VirtualAllocEx(process, IntPtr.Zero, New IntPtr(Marshal.SizeOf(GetType(TBBUTTON))), MEM_COMMIT, PAGE_READWRITE)
        Dim count As Integer = NativeMethods.SendMessage(m_Toolbar, TB_BUTTONCOUNT, IntPtr.Zero, IntPtr.Zero).ToInt32()
        For i As Integer = 0 To count - 1
            Dim button As TBBUTTON
            Dim data As TRAYDATA
            Dim text(255) As Byte
            NativeMethods.SendMessage(m_Toolbar, TB_GETBUTTON, New IntPtr(i), remote)
            ReadProcessMemory(process, remote, button, New IntPtr(Marshal.SizeOf(button)), IntPtr.Zero)
            ReadProcessMemory(process, button.dwData, data, New IntPtr(Marshal.SizeOf(data)), IntPtr.Zero)
            ReadProcessMemory(process, button.iString, text, New IntPtr(text.Length), IntPtr.Zero)
            Dim tip As String = System.Text.Encoding.Unicode.GetString(text).Split(ChrW(0))(0)
            items.Add(New TrayItem(m_Toolbar, button.idCommand, (button.fsState And TBSTATE_HIDDEN) <> 0, tip, _
                                   data.hWnd, data.uID, data.uCallbackMessage, data.hIcon))
        Next
        VirtualFreeEx(process, remote, IntPtr.Zero, MEM_RELEASE)
        KernelNative.CloseHandle(process)
        Return items
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If m_Timer IsNot Nothing Then m_Timer.Dispose()
    End Sub
End Class

''' <summary>
''' What changed in an icon (ItemStatusEventArgs.Changes).
''' </summary>
<Flags()> _
Friend Enum ItemChanges
    Tip = 1
    Icon = 2
    Visibility = 4
End Enum

Friend Class ItemEventArgs
    Inherits EventArgs

    Public ReadOnly Index As Integer

    Public Sub New(ByVal index As Integer)
        Me.Index = index
    End Sub
End Class

Friend Class ItemStatusEventArgs
    Inherits ItemEventArgs

    Public ReadOnly Changes As ItemChanges

    Public Sub New(ByVal index As Integer, ByVal changes As ItemChanges)
        MyBase.New(index)
        Me.Changes = changes
    End Sub
End Class

Friend Class GridUpdateArgs
    Inherits EventArgs

    Public ReadOnly OldIndex As Integer
    Public ReadOnly NewIndex As Integer

    Public Sub New(ByVal oldIndex As Integer, ByVal newIndex As Integer)
        Me.OldIndex = oldIndex
        Me.NewIndex = newIndex
    End Sub
End Class
End Namespace
