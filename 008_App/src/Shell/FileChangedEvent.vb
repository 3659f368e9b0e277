' Event argument types: one carries a path array with three shell-operation flags, one carries a
' cancelable path array, and one pairs a thread exception with a fatal marker.
Namespace Shell

Public Class PathsEventArgs
    Inherits System.EventArgs

    ''' <summary>
    ''' All three flags start True, and ClearFlags turns them all off.
    ''' </summary>
    Public ShowUi As Boolean = True
    Public Confirm As Boolean = True
    Public AllowUndo As Boolean = True

    Public Sub New(ByVal fileNames() As String)
        MyBase.New()
        ' Each field is assigned to itself, so this overload keeps the initializer values and
        ' yields all three flags True.
        Me.ShowUi = ShowUi
        Me.Confirm = Confirm
        ' The caller's array reference is stored as is, so later changes to that array show
        ' through Paths.
        Me.m_paths = fileNames
    End Sub

    Public Sub New(ByVal fileNames() As String, ByVal showUiValue As Boolean, ByVal confirmValue As Boolean, ByVal allowUndoValue As Boolean)
        MyBase.New()
        Me.ShowUi = showUiValue
        Me.Confirm = confirmValue
        Me.AllowUndo = allowUndoValue
        Me.m_paths = fileNames
    End Sub

    Public ReadOnly Property Paths() As String()
        Get
            Return m_paths
        End Get
    End Property

    Public Sub ClearFlags()
        Me.ShowUi = False
        Me.Confirm = False
        Me.AllowUndo = False
    End Sub

    Private m_paths() As String

End Class

''' <summary>
''' Cancel comes from CancelEventArgs, so a handler can set it to veto the operation on Files.
''' </summary>
Public Class CancelPathsEventArgs
    Inherits System.ComponentModel.CancelEventArgs

    Public Sub New(ByVal paths() As String)
        MyBase.New()
        Me.m_files = paths
    End Sub

    Public ReadOnly Property Files() As String()
        Get
            Return Me.m_files
        End Get
    End Property

    Private m_files() As String
End Class

Public Class ThreadFaultEventArgs
    Inherits System.Threading.ThreadExceptionEventArgs

    ''' <summary>
    ''' Lets a handler tell a fault that should end the program from one it can report and survive.
    ''' </summary>
    Public IsFatal As Boolean

    Public Sub New(ByVal fatal As Boolean, ByVal e As Exception)
        MyBase.New(e)
        Me.IsFatal = fatal
    End Sub
End Class
End Namespace
