Imports System.ComponentModel
Imports Microsoft.Win32

Namespace App
''' <summary>
''' The mouse messages an icon's owner gets from the notification area.
''' </summary>
Public Enum MouseAction
    LeftButtonDown = &H201
    LeftButtonUp = &H202
    LeftButtonDoubleClick = &H203
    RightButtonDown = &H204
    RightButtonUp = &H205
End Enum

''' <summary>
''' One icon of the notification area: a button of the tray toolbar and the window that owns it
''' (TheNICWnd), which gets the icon's mouse messages. An icon saved from an earlier run and not
''' in the tray now has only its program, id and tip.
''' </summary>
Friend Class TrayItem
    Private Const TB_HIDEBUTTON As UInteger = &H404

    Private ReadOnly m_Toolbar As IntPtr
    Private m_Command As Integer
    Private ReadOnly m_ID As Integer
    Private ReadOnly m_CallbackMessage As Integer
    Private m_IconHandle As IntPtr
    Private m_Icon As Image
    Private m_Tip As String
    Private m_Hidden As Boolean
    Private ReadOnly m_Path As String
    Private ReadOnly m_Window As IconLoader
    Private m_VisibleState As Boolean

    Public Property TheToolStrip As ToolStripItem

    Friend Sub New(ByVal toolbar As IntPtr, ByVal command As Integer, ByVal hidden As Boolean, ByVal tip As String, ByVal owner As IntPtr, ByVal id As Integer, ByVal callbackMessage As Integer, ByVal iconHandle As IntPtr)
        m_Toolbar = toolbar
        m_Command = command
        m_Hidden = hidden
        m_Tip = tip
        m_Window = New IconLoader(owner)
        m_ID = id
        m_CallbackMessage = callbackMessage
        SetIcon(iconHandle)
        Try
            m_Path = CStr(ShellHelper.GetProcessPath(m_Window.ProcessId))
        Catch ex As Win32Exception
            ' The owner's process does not let this one read it (a service, another user).
            m_Path = ""
        End Try
    End Sub

    ''' <summary>
    ''' An icon saved by SaveSettingTo; it is always hidden.
    ''' </summary>
    Friend Sub New(ByVal key As RegistryKey)
        m_Path = CStr(key.GetValue("Program", ""))
        m_ID = CInt(key.GetValue("ID", 0))
        m_Tip = CStr(key.GetValue("Tip", ""))
        m_VisibleState = True
    End Sub

    ''' <summary>
    ''' "Always hide": the icon is hidden now and each time it comes back to the tray.
    ''' </summary>
    Public Property VisibleState As Boolean
        Get
            Return m_VisibleState
        End Get
        Set(ByVal value As Boolean)
            m_VisibleState = value
            If value Then Visible = False
        End Set
    End Property

    ''' <summary>
    ''' Whether the tray shows the icon, as last read. Setting it hides or shows the button; the
    ''' store tells of the change when it reads the tray again.
    ''' </summary>
    Public Property Visible As Boolean
        Get
            Return Not m_Hidden
        End Get
        Set(ByVal value As Boolean)
            Interop.NativeMethods.SendMessage(m_Toolbar, TB_HIDEBUTTON, New IntPtr(m_Command), New IntPtr(If(value, 0, 1)))
        End Set
    End Property

    Public ReadOnly Property Icon As Image
        Get
            Return m_Icon
        End Get
    End Property

    Public ReadOnly Property Tip As String
        Get
            Return m_Tip
        End Get
    End Property

    Public ReadOnly Property ExecutablePath As String
        Get
            Return m_Path
        End Get
    End Property

    Public ReadOnly Property TheNICWnd As IconLoader
        Get
            Return m_Window
        End Get
    End Property

    Public Sub LeftClick()
        SendMouseAction(MouseAction.LeftButtonDown)
        SendMouseAction(MouseAction.LeftButtonUp)
    End Sub

    Public Sub RightClick()
        SendMouseAction(MouseAction.RightButtonDown)
        SendMouseAction(MouseAction.RightButtonUp)
    End Sub

    ''' <summary>
    ''' As Windows tells a double click: down, up, double click, up.
    ''' </summary>
    Public Sub DoubleClick()
        LeftClick()
        SendMouseAction(MouseAction.LeftButtonDoubleClick)
        SendMouseAction(MouseAction.LeftButtonUp)
    End Sub

    ''' <summary>
    ''' Posts the mouse message to the owner as the tray does: the icon's callback message, with
    ''' the icon's id and the mouse message.
    ''' </summary>
    Public Sub SendMouseAction(ByVal action As MouseAction)
        m_Window.PostMessage(CUInt(m_CallbackMessage), New IntPtr(m_ID), New IntPtr(action))
    End Sub

    Public Sub SaveSettingTo(ByVal key As RegistryKey)
        key.SetValue("Program", m_Path)
        key.SetValue("ID", m_ID)
        key.SetValue("Tip", m_Tip)
    End Sub

    ''' <summary>
    ''' The same icon of the same window, as read at another time.
    ''' </summary>
    Friend Function IsSameIcon(ByVal other As TrayItem) As Boolean
        Return m_Window IsNot Nothing AndAlso m_Window.Handle = other.m_Window.Handle AndAlso m_ID = other.m_ID
    End Function

    ''' <summary>
    ''' The same icon of the same program, in this run or another.
    ''' </summary>
    Friend Function IsSameProgramIcon(ByVal other As TrayItem) As Boolean
        Return String.Equals(m_Path, other.m_Path, StringComparison.OrdinalIgnoreCase) AndAlso m_ID = other.m_ID
    End Function

    ''' <summary>
    ''' Takes the state of the same icon read again; returns what changed.
    ''' </summary>
    Friend Function Update(ByVal newer As TrayItem) As ItemChanges
        Dim changes As ItemChanges
        m_Command = newer.m_Command
        If m_Tip <> newer.m_Tip Then changes = changes Or ItemChanges.Tip
        If m_IconHandle <> newer.m_IconHandle Then changes = changes Or ItemChanges.Icon
        If m_Hidden <> newer.m_Hidden Then changes = changes Or ItemChanges.Visibility
        m_Tip = newer.m_Tip
        m_Hidden = newer.m_Hidden
        If (changes And ItemChanges.Icon) <> 0 Then SetIcon(newer.m_IconHandle)
        Return changes
    End Function

    Private Sub SetIcon(ByVal iconHandle As IntPtr)
        m_IconHandle = iconHandle
        m_Icon = If(iconHandle = IntPtr.Zero, Nothing, System.Drawing.Icon.FromHandle(iconHandle).ToBitmap())
    End Sub
End Class
End Namespace
