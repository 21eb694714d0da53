' Stand-in for the IIS web server that hosted the suite's ASMX web service: a small exe that serves
' ws.asmx (the class ws) under Mono's System.Web. An HttpListener on the authority of the ServiceUrl
' setting hands each request to ASP.NET through ApplicationHost and a SimpleWorkerRequest. It prints
' one line when it listens and runs until it is killed.
Imports System.Configuration
Imports System.IO
Imports System.Net
Imports System.Threading
Imports System.Web
Imports System.Web.Hosting

Public Class Host
    Inherits MarshalByRefObject

    ''' <summary>Npgsql connection string built from the shared settings; set in the ASP.NET domain.</summary>
    Friend Shared ConnectionString As String

    Public Shared Sub Main()
        Dim settings = ConfigurationManager.AppSettings
        Dim url As New Uri(settings("ServiceUrl"))
        ' The output folder is the application's physical folder; its bin/ holds a copy of this exe.
        Dim aspNet As Host = CType(ApplicationHost.CreateApplicationHost(GetType(Host), "/", AppDomain.CurrentDomain.BaseDirectory), Host)
        aspNet.Start(url.GetLeftPart(UriPartial.Authority) & "/", _
            String.Format("Host={0};Database={1};Username={2};Password={3}", _
                settings("DbServer"), settings("DbName"), settings("DbUser"), settings("DbPassword")))
        Console.WriteLine("WebServices listening on " & url.ToString())
        Thread.Sleep(Timeout.Infinite)
    End Sub

    Public Overrides Function InitializeLifetimeService() As Object
        Return Nothing
    End Function

    ''' <summary>Runs in the ASP.NET domain: listens on prefix and serves each request on the thread pool.</summary>
    Public Sub Start(ByVal prefix As String, ByVal connection As String)
        ConnectionString = connection
        Dim listener As New HttpListener
        listener.Prefixes.Add(prefix)
        listener.Start()
        Dim loopThread As New Thread(Sub()
                                         Do
                                             Dim context As HttpListenerContext = listener.GetContext()
                                             ThreadPool.QueueUserWorkItem(Sub(state) Serve(context))
                                         Loop
                                     End Sub)
        loopThread.IsBackground = True
        loopThread.Start()
    End Sub

    Private Shared Sub Serve(ByVal context As HttpListenerContext)
        Try
            Dim request As New Request(context)
            HttpRuntime.ProcessRequest(request)
            request.Done.WaitOne()
            request.Reply()
        Catch ex As Exception
            Console.Error.WriteLine(ex.ToString())
            context.Response.StatusCode = 500
        Finally
            context.Response.Close()
        End Try
    End Sub

    ''' <summary>Passes the listener's verb, headers and body to ASP.NET and keeps its status, headers and body.</summary>
    Private Class Request
        Inherits SimpleWorkerRequest

        Friend ReadOnly Done As New ManualResetEvent(False)
        Private ReadOnly context As HttpListenerContext
        Private ReadOnly body As Byte()
        Private ReadOnly output As New MemoryStream
        Private ReadOnly headers As New List(Of KeyValuePair(Of String, String))
        Private status As Integer = 200
        Private statusText As String = "OK"

        Public Sub New(ByVal context As HttpListenerContext)
            MyBase.New(context.Request.Url.AbsolutePath.TrimStart("/"c), context.Request.Url.Query.TrimStart("?"c), Nothing)
            Me.context = context
            Using buffer As New MemoryStream
                context.Request.InputStream.CopyTo(buffer)
                body = buffer.ToArray()
            End Using
        End Sub

        Public Overrides Function GetHttpVerbName() As String
            Return context.Request.HttpMethod
        End Function

        Public Overrides Function GetLocalPort() As Integer
            Return context.Request.LocalEndPoint.Port
        End Function

        Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
            Return context.Request.Headers(GetKnownRequestHeaderName(index))
        End Function

        Public Overrides Function GetUnknownRequestHeaders() As String()()
            Return (From name In context.Request.Headers.AllKeys
                    Where GetKnownRequestHeaderIndex(name) < 0
                    Select New String() {name, context.Request.Headers(name)}).ToArray()
        End Function

        ''' <summary>The whole path names the file (Mono's base makes all after the first "/" path info).</summary>
        Public Overrides Function GetPathInfo() As String
            Return ""
        End Function

        Public Overrides Function GetFilePath() As String
            Return context.Request.Url.AbsolutePath
        End Function

        Public Overrides Function GetFilePathTranslated() As String
            Return Path.Combine(HttpRuntime.AppDomainAppPath, context.Request.Url.AbsolutePath.TrimStart("/"c))
        End Function

        Public Overrides Function GetPreloadedEntityBody() As Byte()
            Return body
        End Function

        Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
            Return True
        End Function

        Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
            status = statusCode
            statusText = statusDescription
        End Sub

        Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
            SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
        End Sub

        Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
            headers.Add(New KeyValuePair(Of String, String)(name, value))
        End Sub

        Public Overrides Sub SendResponseFromMemory(ByVal data As Byte(), ByVal length As Integer)
            output.Write(data, 0, length)
        End Sub

        ''' <summary>A static file (an uploaded image) is sent as its bytes (Mono's base sends nothing).</summary>
        Public Overrides Sub SendResponseFromFile(ByVal filename As String, ByVal offset As Long, ByVal length As Long)
            Dim data As Byte() = File.ReadAllBytes(filename)
            output.Write(data, CInt(offset), CInt(If(length < 0, data.Length - offset, length)))
        End Sub

        Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
        End Sub

        Public Overrides Sub EndOfRequest()
            Done.Set()
        End Sub

        ''' <summary>Writes what ASP.NET sent to the listener's response; the listener sets the length itself.</summary>
        Friend Sub Reply()
            Dim response As HttpListenerResponse = context.Response
            response.StatusCode = status
            response.StatusDescription = statusText
            For Each header In headers
                Select Case header.Key.ToLowerInvariant()
                    Case "content-type"
                        response.ContentType = header.Value
                    Case "content-length", "transfer-encoding", "connection", "keep-alive", "server", "date"
                    Case Else
                        response.AddHeader(header.Key, header.Value)
                End Select
            Next
            response.ContentLength64 = output.Length
            output.WriteTo(response.OutputStream)
        End Sub
    End Class
End Class
