' Stands in for the vendor's "Central" web service, which is not to be had: a plain SOAP 1.1 responder
' on 127.0.0.1 for the operations the suite calls through 010's proxy (Services.Central.Service, whose
' address is the application setting CentralServiceUrl, by default this stand-in). It answers as a
' Central that holds no licences and no products: every licence validation refuses, the update check
' finds no version, and feedback is accepted (and written to the console). Other operations get a SOAP
' fault. Start: mono bin/Central.exe [prefix], by default http://127.0.0.1:1990/.
Imports System.Net
Imports System.Security
Imports System.Text
Imports System.Threading
Imports System.Xml

Public Module StandIn
    Public Const DefaultPrefix As String = "http://127.0.0.1:1990/"
    Private Const ServiceNamespace As String = "http://tempuri.org/"
    Private Const SoapNamespace As String = "http://schemas.xmlsoap.org/soap/envelope/"

    Public Sub Main(ByVal Args() As String)
        Start(If(Args.Length > 0, Args(0), DefaultPrefix))
        Console.WriteLine("Central stand-in on " & If(Args.Length > 0, Args(0), DefaultPrefix))
        Thread.Sleep(Timeout.Infinite)
    End Sub

    ''' <summary>
    ''' Listens on Prefix and answers each request on a background thread, until the listener is stopped.
    ''' </summary>
    Public Function Start(ByVal Prefix As String) As HttpListener
        Dim Listener As New HttpListener
        Listener.Prefixes.Add(Prefix)
        Listener.Start()
        Dim Worker As New Thread(Sub()
                                     Do
                                         Dim Context As HttpListenerContext
                                         Try
                                             Context = Listener.GetContext()
                                         Catch ex As Exception
                                             Exit Do ' the listener was stopped
                                         End Try
                                         Try
                                             Answer(Context)
                                         Catch ex As Exception
                                             Console.Error.WriteLine(ex.Message)
                                         End Try
                                     Loop
                                 End Sub) With {.IsBackground = True}
        Worker.Start()
        Return Listener
    End Function

    ''' <summary>
    ''' Reads the operation from the envelope's body and writes its Response element, or a fault.
    ''' </summary>
    Private Sub Answer(ByVal Context As HttpListenerContext)
        Dim Request As New XmlDocument
        Request.Load(Context.Request.InputStream)
        Dim Names As New XmlNamespaceManager(Request.NameTable)
        Names.AddNamespace("soap", SoapNamespace)
        Dim Operation As XmlElement = CType(Request.SelectSingleNode("/soap:Envelope/soap:Body/*", Names), XmlElement)
        Dim Result As String = If(Operation Is Nothing OrElse Operation.NamespaceURI <> ServiceNamespace, Nothing, Reply(Operation))

        Dim Body As New StringBuilder("<?xml version=""1.0"" encoding=""utf-8""?><soap:Envelope xmlns:soap=""" & SoapNamespace & """><soap:Body>")
        If Result Is Nothing Then
            Context.Response.StatusCode = 500
            Body.Append("<soap:Fault><faultcode>soap:Client</faultcode><faultstring>" & SecurityElement.Escape("Central has no operation " & If(Operation Is Nothing, "", Operation.LocalName)) & "</faultstring></soap:Fault>")
        Else
            Body.Append("<" & Operation.LocalName & "Response xmlns=""" & ServiceNamespace & """><" & Operation.LocalName & "Result>" & SecurityElement.Escape(Result) & "</" & Operation.LocalName & "Result></" & Operation.LocalName & "Response>")
        End If
        Body.Append("</soap:Body></soap:Envelope>")
        Dim Bytes() As Byte = Encoding.UTF8.GetBytes(Body.ToString)
        Context.Response.ContentType = "text/xml; charset=utf-8"
        Context.Response.ContentLength64 = Bytes.Length
        Context.Response.OutputStream.Write(Bytes, 0, Bytes.Length)
        Context.Response.Close()
    End Sub

    ''' <summary>
    ''' The result of an operation, as its XML text; Nothing for an operation Central does not serve here.
    ''' </summary>
    Private Function Reply(ByVal Operation As XmlElement) As String
        Select Case Operation.LocalName
            Case "IsConnected"
                Return "true"
            Case "Account_ValidateLicense", "Account_ValidateLicense_3_5"
                ' No licence was ever sold through this Central: every key is refused.
                Return "false"
            Case "Products_getVersion", "Products_getUpdateInfo"
                ' No product is known, so there is no version and no update list.
                Return ""
            Case "Products_SubmitRequestOrDefect"
                Console.WriteLine("Feedback: " & Operation.Item("Summary", ServiceNamespace)?.InnerText & " (" & Operation.Item("Email", ServiceNamespace)?.InnerText & ")")
                Return "true"
            Case Else
                Return Nothing
        End Select
    End Function
End Module
