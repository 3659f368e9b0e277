Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs a program's own start (its Sub Main) on an STA thread of its own, as the program runs,
''' and lets the test act on the window it opens, on that window's thread.
''' </summary>
Public NotInheritable Class ProgramRun
    Implements IDisposable

    Private ReadOnly _thread As Thread
    Private ReadOnly _before As HashSet(Of Form)
    Private _window As Form
    Private _failure As Exception

    Public Sub New(ByVal main As Action)
        _before = New HashSet(Of Form)(OpenForms())
        _thread = New Thread(Sub()
                                 Try
                                     main()
                                 Catch ex As Exception
                                     _failure = ex
                                 End Try
                             End Sub) With {.IsBackground = True}
        _thread.SetApartmentState(ApartmentState.STA)
        _thread.Start()
    End Sub

    ''' <summary>
    ''' The first window the start opened, once it is shown.
    ''' </summary>
    Public ReadOnly Property Window As Form
        Get
            If _window Is Nothing Then
                WaitUntil(Function() OpenForms().Any(Function(f) Not _before.Contains(f) AndAlso f.IsHandleCreated AndAlso f.Visible))
                _window = OpenForms().First(Function(f) Not _before.Contains(f) AndAlso f.Visible)
                WaitUntil(Function() IsShown(_window))
            End If
            Return _window
        End Get
    End Property

    ''' <summary>
    ''' Runs the action on the window's thread.
    ''' </summary>
    Public Sub [Do](ByVal action As Action(Of Form))
        Window.Invoke(action, Window)
    End Sub

    Public Function [Get](Of T)(ByVal read As Func(Of Form, T)) As T
        Return DirectCast(Window.Invoke(read, Window), T)
    End Function

    ''' <summary>
    ''' True once the form's Shown has been raised: Mono makes a form visible before its Load
    ''' handlers have run.
    ''' </summary>
    Public Shared Function IsShown(ByVal form As Form) As Boolean
        Dim shown As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.Instance Or BindingFlags.NonPublic)
        Return shown Is Nothing OrElse CBool(shown.GetValue(form))
    End Function

    ''' <summary>
    ''' True when the start returned within the time; what it threw is thrown here.
    ''' </summary>
    Public Function WaitForExit(Optional ByVal seconds As Integer = 20) As Boolean
        Dim ended As Boolean = _thread.Join(seconds * 1000)
        If _failure IsNot Nothing Then Throw New TargetInvocationException(_failure)
        Return ended
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _thread.IsAlive AndAlso _window IsNot Nothing AndAlso Not _window.IsDisposed Then _window.BeginInvoke(New MethodInvoker(AddressOf _window.Close))
        WaitForExit()
    End Sub

    Private Shared Function OpenForms() As Form()
        For attempt As Integer = 1 To 10
            Try
                Return Application.OpenForms.Cast(Of Form)().ToArray()
            Catch ex As InvalidOperationException ' the collection changed while read
            End Try
        Next
        Return New Form() {}
    End Function

    ''' <summary>
    ''' Waits until the condition holds; fails the test after the time.
    ''' </summary>
    Public Shared Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 20)
        Dim limit As Date = Date.Now.AddSeconds(seconds)
        Do Until condition()
            If Date.Now > limit Then Throw New TimeoutException("condition not met")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>
    ''' Runs the action on an STA thread of its own (the clipboard and forms need one).
    ''' </summary>
    Public Shared Sub Sta(ByVal action As Action)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(Sub()
                                     Try
                                         action()
                                     Catch ex As Exception
                                         failure = ex
                                     End Try
                                 End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Throw New TargetInvocationException(failure)
    End Sub

    ''' <summary>
    ''' A private field of the program's object.
    ''' </summary>
    Public Shared Function Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target)
    End Function

    ''' <summary>
    ''' Calls a private method of the program's object, as the control it handles would.
    ''' </summary>
    Public Shared Function [Call](ByVal target As Object, ByVal name As String, ByVal ParamArray args As Object()) As Object
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function
End Class
