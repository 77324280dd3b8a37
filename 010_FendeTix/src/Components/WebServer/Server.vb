Imports System.IO
Imports System.Net
Imports System.Web
Imports System.Web.Hosting

Namespace Components.WebServer
    ''' <summary>
    ''' The integrated web server of the DranoTro Web Client: an HttpListener on this machine
    ''' (127.0.0.1) that hands every request to ASP.NET through System.Web.Hosting. ASP.NET runs
    ''' the pages in an application domain of their own, which it recycles when the files of the
    ''' web client change; a new one is then created for the next request.
    ''' </summary>
    Public Class Server
        Private xPort As Integer
        Private xVirtualPath As String
        Private xPhysicalPath As String
        Private xListener As HttpListener
        Private xHost As Host

        Public Sub New(ByVal Port As Integer, ByVal VirtualPath As String, ByVal PhysicalPath As String)
            xPort = Port
            xVirtualPath = VirtualPath
            xPhysicalPath = Path.GetFullPath(PhysicalPath.Replace("\"c, Path.DirectorySeparatorChar))
        End Sub

        Public Sub Start()
            xHost = CreateHost()
            xListener = New HttpListener
            xListener.Prefixes.Add("http://127.0.0.1:" & xPort & xVirtualPath.TrimEnd("/"c) & "/")
            xListener.Prefixes.Add("http://localhost:" & xPort & xVirtualPath.TrimEnd("/"c) & "/")
            xListener.Start()
            xListener.BeginGetContext(AddressOf OnContext, Nothing)
        End Sub

        Public Sub [Stop]()
            If xListener IsNot Nothing Then xListener.Close()
            xListener = Nothing
        End Sub

        ''' <summary>Creates the web client's application domain; its assemblies are in bin/.</summary>
        Private Function CreateHost() As Host
            Return CType(ApplicationHost.CreateApplicationHost(GetType(Host), xVirtualPath, xPhysicalPath), Host)
        End Function

        Private Sub OnContext(ByVal Result As IAsyncResult)
            Dim Context As HttpListenerContext
            Try
                Context = xListener.EndGetContext(Result)
                xListener.BeginGetContext(AddressOf OnContext, Nothing)
            Catch ex As Exception
                Return
            End Try
            Dim Request As New Connection(Context)
            ' ASP.NET ends a page by aborting its thread (Response.End, Redirect), and under Mono such
            ' an abort may outlive the request. Each request runs on a thread of its own, so that no
            ' abort reaches the pool's other work (the server's SOAP calls, a later page).
            Dim Worker As New Threading.Thread(Sub()
                                                   Try
                                                       xHost.Process(Request)
                                                   Catch ex As AppDomainUnloadedException
                                                       xHost = CreateHost()
                                                       xHost.Process(Request)
                                                   End Try
                                               End Sub)
            Worker.IsBackground = True
            Worker.Start()
        End Sub

        ''' <summary>Lives in the web client's application domain and runs the requests there.</summary>
        Public Class Host
            Inherits MarshalByRefObject

            Public Overrides Function InitializeLifetimeService() As Object
                Return Nothing
            End Function

            Public Sub Process(ByVal Request As Connection)
                HttpRuntime.ProcessRequest(New WorkerRequest(Request))
            End Sub
        End Class

        ''' <summary>One request as the listener has it, read and answered from the application domain.</summary>
        Public Class Connection
            Inherits MarshalByRefObject
            Private xContext As HttpListenerContext

            Public Sub New(ByVal Context As HttpListenerContext)
                xContext = Context
            End Sub

            Public ReadOnly Property Request() As String()
                Get
                    With xContext.Request
                        Return New String() {.HttpMethod, .RawUrl, .Url.LocalPath, .Url.Query.TrimStart("?"c), "HTTP/" & .ProtocolVersion.ToString,
                            .RemoteEndPoint.Address.ToString, .RemoteEndPoint.Port.ToString, .LocalEndPoint.Address.ToString, .LocalEndPoint.Port.ToString}
                    End With
                End Get
            End Property

            Public ReadOnly Property Headers() As String()()
                Get
                    Dim Result As New List(Of String())
                    For Each Name As String In xContext.Request.Headers.AllKeys
                        Result.Add(New String() {Name, xContext.Request.Headers(Name)})
                    Next
                    Return Result.ToArray
                End Get
            End Property

            Public Function ReadBody(ByVal Size As Integer) As Byte()
                Dim Buffer(Size - 1) As Byte
                Dim Read As Integer = xContext.Request.InputStream.Read(Buffer, 0, Size)
                ReDim Preserve Buffer(Read - 1)
                Return Buffer
            End Function

            Public Sub Send(ByVal Status As Integer, ByVal StatusDescription As String, ByVal Headers As String()(), ByVal Body As Byte())
                Dim Response As HttpListenerResponse = xContext.Response
                Try
                    Response.StatusCode = Status
                    Response.StatusDescription = StatusDescription
                    For Each Header As String() In Headers
                        Select Case Header(0).ToLower
                            Case "content-length", "transfer-encoding", "connection", "keep-alive"
                            Case "content-type"
                                Response.ContentType = Header(1)
                            Case Else
                                Response.AppendHeader(Header(0), Header(1))
                        End Select
                    Next
                    Response.ContentLength64 = Body.Length
                    If xContext.Request.HttpMethod <> "HEAD" Then Response.OutputStream.Write(Body, 0, Body.Length)
                Finally
                    Response.Close()
                End Try
            End Sub
        End Class

        ''' <summary>ASP.NET's view of one request: keeps the answer and sends it at the end.</summary>
        Private Class WorkerRequest
            Inherits SimpleWorkerRequest
            Private xConnection As Connection
            Private xRequest As String()
            Private xRequestHeaders As New Specialized.NameValueCollection
            Private xStatus As Integer = 200
            Private xStatusDescription As String = "OK"
            Private xHeaders As New List(Of String())
            Private xBody As New MemoryStream

            Public Sub New(ByVal Connection As Connection)
                MyBase.New(Connection.Request(2).TrimStart("/"c), Connection.Request(3), TextWriter.Null)
                xConnection = Connection
                xRequest = Connection.Request
                For Each Header As String() In Connection.Headers
                    xRequestHeaders.Add(Header(0), Header(1))
                Next
            End Sub

            Public Overrides Function GetHttpVerbName() As String
                Return xRequest(0)
            End Function
            Public Overrides Function GetRawUrl() As String
                Return xRequest(1)
            End Function
            Public Overrides Function GetUriPath() As String
                Return xRequest(2)
            End Function
            Public Overrides Function GetFilePath() As String
                Return xRequest(2)
            End Function
            Public Overrides Function GetPathInfo() As String
                Return ""
            End Function
            Public Overrides Function GetQueryString() As String
                Return xRequest(3)
            End Function
            Public Overrides Function GetHttpVersion() As String
                Return xRequest(4)
            End Function
            Public Overrides Function GetRemoteAddress() As String
                Return xRequest(5)
            End Function
            Public Overrides Function GetRemotePort() As Integer
                Return CInt(xRequest(6))
            End Function
            Public Overrides Function GetLocalAddress() As String
                Return xRequest(7)
            End Function
            Public Overrides Function GetLocalPort() As Integer
                Return CInt(xRequest(8))
            End Function
            Public Overrides Function GetKnownRequestHeader(ByVal index As Integer) As String
                Return xRequestHeaders(GetKnownRequestHeaderName(index))
            End Function
            Public Overrides Function GetUnknownRequestHeader(ByVal name As String) As String
                Return xRequestHeaders(name)
            End Function
            Public Overrides Function GetUnknownRequestHeaders() As String()()
                Dim Unknown As New List(Of String())
                For Each Name As String In xRequestHeaders.AllKeys
                    If GetKnownRequestHeaderIndex(Name) < 0 Then Unknown.Add(New String() {Name, xRequestHeaders(Name)})
                Next
                Return Unknown.ToArray
            End Function
            Public Overrides Function GetPreloadedEntityBody() As Byte()
                Return Nothing
            End Function
            Public Overrides Function IsEntireEntityBodyIsPreloaded() As Boolean
                Return False
            End Function
            Public Overrides Function ReadEntityBody(ByVal buffer() As Byte, ByVal size As Integer) As Integer
                Return ReadEntityBody(buffer, 0, size)
            End Function
            Public Overrides Function ReadEntityBody(ByVal buffer() As Byte, ByVal offset As Integer, ByVal size As Integer) As Integer
                If size <= 0 Then Return 0
                Dim Data As Byte() = xConnection.ReadBody(size)
                Array.Copy(Data, 0, buffer, offset, Data.Length)
                Return Data.Length
            End Function

            Public Overrides Sub SendStatus(ByVal statusCode As Integer, ByVal statusDescription As String)
                xStatus = statusCode
                xStatusDescription = statusDescription
            End Sub
            Public Overrides Sub SendKnownResponseHeader(ByVal index As Integer, ByVal value As String)
                SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value)
            End Sub
            Public Overrides Sub SendUnknownResponseHeader(ByVal name As String, ByVal value As String)
                xHeaders.Add(New String() {name, value})
            End Sub
            Public Overrides Sub SendResponseFromMemory(ByVal data() As Byte, ByVal length As Integer)
                xBody.Write(data, 0, length)
            End Sub
            Public Overrides Sub SendResponseFromFile(ByVal filename As String, ByVal offset As Long, ByVal length As Long)
                Using File As New FileStream(filename, FileMode.Open, FileAccess.Read, FileShare.Read)
                    SendResponseFromStream(File, offset, length)
                End Using
            End Sub
            Public Overrides Sub SendResponseFromFile(ByVal handle As IntPtr, ByVal offset As Long, ByVal length As Long)
                Using File As New FileStream(New Microsoft.Win32.SafeHandles.SafeFileHandle(handle, False), FileAccess.Read)
                    SendResponseFromStream(File, offset, length)
                End Using
            End Sub
            Private Sub SendResponseFromStream(ByVal File As Stream, ByVal offset As Long, ByVal length As Long)
                If length < 0 Then length = File.Length - offset
                File.Seek(offset, SeekOrigin.Begin)
                Dim Data(CInt(length) - 1) As Byte
                Dim Read As Integer = 0
                Do While Read < length
                    Dim n As Integer = File.Read(Data, Read, CInt(length) - Read)
                    If n <= 0 Then Exit Do
                    Read += n
                Loop
                xBody.Write(Data, 0, Read)
            End Sub
            Public Overrides Sub FlushResponse(ByVal finalFlush As Boolean)
            End Sub
            Public Overrides Sub EndOfRequest()
                xConnection.Send(xStatus, xStatusDescription, xHeaders.ToArray, xBody.ToArray)
            End Sub
        End Class
    End Class
End Namespace
