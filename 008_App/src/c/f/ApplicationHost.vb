Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports App.ErrorReporting
Imports MineLor.WellaLor

Namespace c.f
    ''' <summary>
    ''' The host every program of the suite starts through: it takes the command line, the type of
    ''' the main form and the program's name, and runs the main form until it closes.
    ''' </summary>
    Public Class ApplicationHost
        Implements IApplicationHost

        Private Shared _current As ApplicationHost

        Private _commandLine As String()
        Private ReadOnly _mainFormType As Type
        Private ReadOnly _name As ApplicationName
        Private ReadOnly _settings As ApplicationSettings
        Private _singleInstance As Boolean
        Private _startupHandlers As IApplicationHost.StartupHandler
        Private _mainForm As Form
        Private _instanceListener As TcpListener
        Private ReadOnly _laterStarts As New Queue(Of String())

        Public Sub New(ByVal args As String(), ByVal mainFormType As Type, ByVal name As ApplicationName)
            _commandLine = If(args, New String() {})
            _mainFormType = mainFormType
            _name = name
            _settings = New ApplicationSettings(name)
            _current = Me
        End Sub

        ''' <summary>
        ''' The host of this process, Nothing before one is created.
        ''' </summary>
        Public Shared ReadOnly Property Current As ApplicationHost
            Get
                Return _current
            End Get
        End Property

        Public ReadOnly Property Name As ApplicationName
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Settings As ApplicationSettings
            Get
                Return _settings
            End Get
        End Property

        ''' <summary>
        ''' The colours the suite's tool strips and menus draw with.
        ''' </summary>
        Public ReadOnly Property Theme As App.Controls.ColorTheme
            Get
                Return App.Controls.ThemeRenderer.Instance.Theme
            End Get
        End Property

        ''' <summary>
        ''' True when the program was started at logon (its Run value holds the logon switch).
        ''' </summary>
        Public ReadOnly Property StartedAtLogOn As Boolean
            Get
                Return Array.Exists(_commandLine, Function(arg) String.Equals(arg, ApplicationSettings.LogOnSwitch, StringComparison.OrdinalIgnoreCase))
            End Get
        End Property

        ''' <summary>
        ''' Nothing until Run has created it.
        ''' </summary>
        Public ReadOnly Property MainForm As Form
            Get
                Return _mainForm
            End Get
        End Property

        Public Property SingleInstance As Boolean Implements IApplicationHost.SingleInstance
            Get
                Return _singleInstance
            End Get
            Set(ByVal value As Boolean)
                _singleInstance = value
            End Set
        End Property

        ''' <summary>
        ''' How the main form shows; a top-level window of its own is the only way here.
        ''' </summary>
        Public Property WindowBehaviour As DisplayMode

        ''' <summary>
        ''' False: the main form shows itself and may hand over to another window as it loads; the
        ''' run lasts while the window shown then stays open.
        ''' </summary>
        Public Property Visible As Boolean = True

        Public ReadOnly Property CommandLine As String() Implements IApplicationHost.CommandLine
            Get
                Return _commandLine
            End Get
        End Property

        Public Sub AddStartupHandler(ByVal handler As IApplicationHost.StartupHandler) Implements IApplicationHost.AddStartupHandler
            _startupHandlers = DirectCast([Delegate].Combine(_startupHandlers, handler), IApplicationHost.StartupHandler)
        End Sub

        Public Sub Run() Implements IApplicationHost.Run
            If _singleInstance AndAlso Not ClaimInstance() Then Return
            Application.EnableVisualStyles()
            If Not _singleInstance AndAlso _startupHandlers IsNot Nothing Then
                Dim e As New StartupEventArgs(_commandLine)
                _startupHandlers.Invoke(Me, e)
                If e.Cancel Then Return
            End If
            AddHandler Application.ThreadException, AddressOf OnThreadException
            _mainForm = DirectCast(Activator.CreateInstance(_mainFormType), Form)
            AddHandler _mainForm.HandleCreated, AddressOf OnMainFormHandleCreated
            If _mainForm.IsHandleCreated Then OnMainFormHandleCreated(_mainForm, EventArgs.Empty)
            If Visible Then
                Application.Run(_mainForm)
            Else
                _mainForm.Show()
                Dim shown As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible)
                If shown IsNot Nothing Then Application.Run(shown)
            End If
            If _instanceListener IsNot Nothing Then _instanceListener.Stop()
            RemoveHandler Application.ThreadException, AddressOf OnThreadException
        End Sub

        Private Sub OnThreadException(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
            ThreadExceptionForm.Instance.ShowException(e.Exception)
        End Sub

#Region " Single instance "
        ''' <summary>
        ''' The first instance listens on a loopback port of its own (from the program's name and
        ''' the user); a later one finds the port taken, sends its command line there and gives way.
        ''' </summary>
        Private Function ClaimInstance() As Boolean
            Dim port As Integer = InstancePort()
            Try
                _instanceListener = New TcpListener(IPAddress.Loopback, port)
                _instanceListener.Start()
            Catch ex As SocketException
                _instanceListener = Nothing
                Using client As New TcpClient()
                    client.Connect(IPAddress.Loopback, port)
                    Using writer As New IO.StreamWriter(client.GetStream(), Text.Encoding.UTF8)
                        writer.Write(String.Join(vbNullChar, _commandLine))
                    End Using
                End Using
                Return False
            End Try
            _instanceListener.BeginAcceptTcpClient(AddressOf OnNextInstance, Nothing)
            Return True
        End Function

        Private Function InstancePort() As Integer
            Dim hash As Integer
            For Each ch As Char In _name.ToString() & Environment.UserName
                hash = (hash * 31 + AscW(ch)) And &HFFFFFF
            Next
            Return 49152 + hash Mod 16000
        End Function

        Private Sub OnNextInstance(ByVal result As IAsyncResult)
            Dim text As String
            Try
                Using client As TcpClient = _instanceListener.EndAcceptTcpClient(result)
                    Using reader As New IO.StreamReader(client.GetStream(), System.Text.Encoding.UTF8)
                        text = reader.ReadToEnd()
                    End Using
                End Using
            Catch ex As ObjectDisposedException
                Return ' the listener stopped when the main form closed
            End Try
            _instanceListener.BeginAcceptTcpClient(AddressOf OnNextInstance, Nothing)
            Dim args As String() = If(text.Length = 0, New String() {}, text.Split(vbNullChar(0)))
            If _startupHandlers Is Nothing Then Return
            ' A start that comes while the main form is still being made waits for its window.
            SyncLock _laterStarts
                _laterStarts.Enqueue(args)
            End SyncLock
            If _mainForm IsNot Nothing AndAlso _mainForm.IsHandleCreated Then _mainForm.BeginInvoke(New MethodInvoker(AddressOf HandOnLaterStarts))
        End Sub

        Private Sub OnMainFormHandleCreated(ByVal sender As Object, ByVal e As EventArgs)
            _mainForm.BeginInvoke(New MethodInvoker(AddressOf HandOnLaterStarts))
        End Sub

        ''' <summary>
        ''' Hands the later starts to the startup handlers on the window's thread, in the order they came.
        ''' </summary>
        Private Sub HandOnLaterStarts()
            Do
                Dim args As String()
                SyncLock _laterStarts
                    If _laterStarts.Count = 0 Then Return
                    args = _laterStarts.Dequeue()
                End SyncLock
                ' CommandLine becomes that start's: the windows its handlers open read it.
                _commandLine = args
                _startupHandlers.Invoke(Me, New StartupEventArgs(args))
            Loop
        End Sub
#End Region
    End Class
End Namespace
