' Stand-in for Microsoft.VisualStudio.WebHost.Server, the ASP.NET development server: serves one
' folder as an ASP.NET application on this machine only (loopback). Requests run in System.Web's
' own hosting (an application domain made by ApplicationHost); plain files are sent as they are.
Imports System.IO
Imports System.Net
Imports System.Web.Hosting

Public Class Server
    Private ReadOnly _port As Integer
    Private ReadOnly _virtualPath As String
    Private ReadOnly _physicalPath As String
    Private _listener As HttpListener
    Private _host As Host

    Public Sub New(ByVal port As Integer, ByVal virtualPath As String, ByVal physicalPath As String)
        _port = port
        _virtualPath = virtualPath
        _physicalPath = Path.GetFullPath(physicalPath)
    End Sub

    ''' <summary>
    ''' "http://localhost:80/WebApp" for port 80 and the virtual path "/WebApp".
    ''' </summary>
    Public ReadOnly Property RootUrl As String
        Get
            Return "http://localhost:" & _port & _virtualPath
        End Get
    End Property

    Public Sub Start()
        _listener = New HttpListener()
        _listener.Prefixes.Add("http://localhost:" & _port & "/")
        _listener.Prefixes.Add("http://127.0.0.1:" & _port & "/")
        Try
            _listener.Start()
        Catch ex As HttpListenerException
            ' A server of this process has the port: taken, as for any other program.
            Throw New Sockets.SocketException(Sockets.SocketError.AddressAlreadyInUse)
        End Try
        ' The application's domain loads the host type from the application's bin folder.
        Dim bin As String = Path.Combine(_physicalPath, "bin")
        Directory.CreateDirectory(bin)
        File.Copy(GetType(Host).Assembly.Location, Path.Combine(bin, Path.GetFileName(GetType(Host).Assembly.Location)), True)
        _host = DirectCast(ApplicationHost.CreateApplicationHost(GetType(Host), _virtualPath, _physicalPath), Host)
        _listener.BeginGetContext(AddressOf OnRequest, Nothing)
    End Sub

    Public Sub [Stop]()
        If _host Is Nothing Then Return ' never started
        _listener.Close()
        _host.Unload()
    End Sub

    Private Sub OnRequest(ByVal result As IAsyncResult)
        Dim context As HttpListenerContext
        Try
            context = _listener.EndGetContext(result)
        Catch ex As ObjectDisposedException
            Return ' stopped
        Catch ex As HttpListenerException
            Return
        End Try
        ' The next request is taken at once: a page may fetch files from this server while it runs.
        _listener.BeginGetContext(AddressOf OnRequest, Nothing)
        Using response As HttpListenerResponse = context.Response
            Dim path As String = Uri.UnescapeDataString(context.Request.Url.AbsolutePath)
            If Not path.StartsWith(_virtualPath & "/", StringComparison.OrdinalIgnoreCase) Then
                response.StatusCode = 404
                Return
            End If
            Dim local As String = path.Substring(_virtualPath.Length + 1)
            Dim page As Integer = local.IndexOf(".aspx", StringComparison.OrdinalIgnoreCase) + 5
            Dim answer As PageResponse
            If page < 5 AndAlso File.Exists(IO.Path.Combine(_physicalPath, local)) Then
                answer = New PageResponse With {.Body = File.ReadAllBytes(IO.Path.Combine(_physicalPath, local)), .ContentType = ContentType(IO.Path.GetExtension(local))}
            Else
                ' "Default.aspx/Title=41006200" runs Default.aspx with the path info "/Title=41006200";
                ' other names (WebResource.axd, missing files) go to the runtime as they are.
                If page < 5 Then page = local.Length
                answer = _host.Process(local.Substring(0, page), local.Substring(page), context.Request.Url.Query.TrimStart("?"c), _port)
            End If
            response.StatusCode = answer.Status
            If answer.ContentType IsNot Nothing Then response.ContentType = answer.ContentType
            response.ContentLength64 = answer.Body.Length
            response.OutputStream.Write(answer.Body, 0, answer.Body.Length)
        End Using
    End Sub

    Private Shared Function ContentType(ByVal extension As String) As String
        Select Case extension.ToLowerInvariant()
            Case ".png" : Return "image/png"
            Case ".xml" : Return "text/xml"
            Case Else : Return "application/octet-stream"
        End Select
    End Function
End Class

''' <summary>
''' Runs in the application's domain and hands each request to the ASP.NET runtime.
''' </summary>
Public Class Host
    Inherits MarshalByRefObject

    Public Function Process(ByVal page As String, ByVal pathInfo As String, ByVal query As String, ByVal port As Integer) As PageResponse
        Dim request As New PageRequest(page, pathInfo, query, port)
        System.Web.HttpRuntime.ProcessRequest(request)
        request.Done.WaitOne()
        request.Answer.Body = request.Output.ToArray()
        Return request.Answer
    End Function

    Public Sub Unload()
        System.Web.HttpRuntime.UnloadAppDomain()
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing ' lives as long as its domain
    End Function
End Class

<Serializable()>
Public Class PageResponse
    Public Status As Integer = 200
    Public ContentType As String
    Public Body As Byte()
End Class

''' <summary>
''' One request as the runtime sees it; the answer is kept in bytes, so images pass unchanged.
''' </summary>
Friend Class PageRequest
    Inherits SimpleWorkerRequest

    Private ReadOnly _pathInfo As String
    Private ReadOnly _port As Integer
    Public ReadOnly Done As New Threading.ManualResetEvent(False)
    Public ReadOnly Output As New MemoryStream()
    Public ReadOnly Answer As New PageResponse()

    Public Sub New(ByVal page As String, ByVal pathInfo As String, ByVal query As String, ByVal port As Integer)
        MyBase.New(page, query, TextWriter.Null)
        _pathInfo = pathInfo
        _port = port
    End Sub

    Public Overrides Function GetPathInfo() As String
        Return _pathInfo
    End Function

    Public Overrides Function GetLocalPort() As Integer
        Return _port
    End Function

    Public Overrides Function GetServerName() As String
        Return "127.0.0.1"
    End Function

    Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
        Answer.Status = statusCode
    End Sub

    Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
        If index = HeaderContentType Then Answer.ContentType = value
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data As Byte(), ByVal length As Integer)
        Output.Write(data, 0, length)
    End Sub

    Public Overrides Sub SendResponseFromMemory(ByVal data As IntPtr, ByVal length As Integer)
        Dim bytes(length - 1) As Byte
        System.Runtime.InteropServices.Marshal.Copy(data, bytes, 0, length)
        Output.Write(bytes, 0, length)
    End Sub

    Public Overrides Sub EndOfRequest()
        Done.Set()
    End Sub
End Class
