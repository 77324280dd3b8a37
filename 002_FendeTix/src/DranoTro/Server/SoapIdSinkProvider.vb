Imports System.IO
Imports System.Runtime.Remoting.Channels
Imports System.Runtime.Remoting.Messaging
Namespace DranoTro.Server
''' <summary>
''' Chained before the SOAP formatter of the remoting channel: the web-services proxy writes the
''' ids of arrays as id1 and #id1, and Mono's remoting SOAP reader parses only ids of the form
''' ref-1, so each request has its ids rewritten before the formatter reads it.
''' </summary>
Public Class SoapIdSinkProvider
    Implements IServerChannelSinkProvider

    Private xNext As IServerChannelSinkProvider

    Public Property [Next]() As IServerChannelSinkProvider Implements IServerChannelSinkProvider.Next
        Get
            Return xNext
        End Get
        Set(ByVal Value As IServerChannelSinkProvider)
            xNext = Value
        End Set
    End Property

    Public Function CreateSink(ByVal Channel As IChannelReceiver) As IServerChannelSink Implements IServerChannelSinkProvider.CreateSink
        Return New SoapIdSink(xNext.CreateSink(Channel))
    End Function

    Public Sub GetChannelData(ByVal ChannelData As IChannelDataStore) Implements IServerChannelSinkProvider.GetChannelData
    End Sub

End Class

Public Class SoapIdSink
    Implements IServerChannelSink

    Private xNext As IServerChannelSink

    Public Sub New(ByVal NextSink As IServerChannelSink)
        xNext = NextSink
    End Sub

    Public ReadOnly Property NextChannelSink() As IServerChannelSink Implements IServerChannelSink.NextChannelSink
        Get
            Return xNext
        End Get
    End Property

    Public ReadOnly Property Properties() As IDictionary Implements IChannelSinkBase.Properties
        Get
            Return Nothing
        End Get
    End Property

    Public Function ProcessMessage(ByVal SinkStack As IServerChannelSinkStack, ByVal RequestMsg As IMessage, ByVal RequestHeaders As ITransportHeaders, ByVal RequestStream As Stream, ByRef ResponseMsg As IMessage, ByRef ResponseHeaders As ITransportHeaders, ByRef ResponseStream As Stream) As ServerProcessing Implements IServerChannelSink.ProcessMessage
        If RequestStream IsNot Nothing Then
            Dim Request As String = New StreamReader(RequestStream).ReadToEnd()
            Request = Request.Replace("href=""#id", "href=""#ref-").Replace(" id=""id", " id=""ref-")
            ' An empty array comes as one empty element, which the reader steps past.
            Request = Text.RegularExpressions.Regex.Replace(Request, "<(\w+):Array\b([^>]*?)\s*/>", "<$1:Array$2></$1:Array>")
            Request = AddLeftOutParameters(Request)
            RequestStream = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(Request))
        End If
        Return xNext.ProcessMessage(SinkStack, RequestMsg, RequestHeaders, RequestStream, ResponseMsg, ResponseHeaders, ResponseStream)
    End Function

    ''' <summary>
    ''' The web-services proxy leaves out a parameter that is Nothing, and the remoting reader takes
    ''' the parameters by their place, so each one left out is written back in its place as a null.
    ''' </summary>
    Private Shared Function AddLeftOutParameters(ByVal Request As String) As String
        Dim Document As New Xml.XmlDocument
        Try
            Document.LoadXml(Request)
        Catch ex As Xml.XmlException
            Return Request
        End Try
        Dim Body As Xml.XmlElement = Document.DocumentElement("Body", "http://schemas.xmlsoap.org/soap/envelope/")
        If Body Is Nothing OrElse Not TypeOf Body.FirstChild Is Xml.XmlElement Then Return Request
        Dim MethodCall As Xml.XmlElement = Body.FirstChild
        Dim Given As List(Of Xml.XmlElement) = MethodCall.ChildNodes.OfType(Of Xml.XmlElement).ToList
        For Each Method As Reflection.MethodInfo In GetType(ServerComponent).GetMethods
            If Not String.Equals(Method.Name, MethodCall.LocalName, StringComparison.OrdinalIgnoreCase) Then Continue For
            Dim Names As List(Of String) = Method.GetParameters.Select(Function(Parameter) Parameter.Name.ToLower).ToList
            If Given.Count >= Names.Count OrElse Not Given.All(Function(Element) Names.Contains(Element.LocalName.ToLower)) Then Continue For
            For Index As Integer = 0 To Names.Count - 1
                Dim Name As String = Names(Index)
                If Given.Any(Function(Element) Element.LocalName.ToLower = Name) Then Continue For
                Dim LeftOut As Xml.XmlElement = Document.CreateElement(Method.GetParameters(Index).Name)
                LeftOut.SetAttribute("null", "http://www.w3.org/2001/XMLSchema-instance", "1")
                If Index < MethodCall.ChildNodes.Count Then MethodCall.InsertBefore(LeftOut, MethodCall.ChildNodes(Index)) Else MethodCall.AppendChild(LeftOut)
            Next
            Return Document.OuterXml
        Next
        Return Request
    End Function

    Public Sub AsyncProcessResponse(ByVal SinkStack As IServerResponseChannelSinkStack, ByVal State As Object, ByVal Msg As IMessage, ByVal Headers As ITransportHeaders, ByVal Stream As Stream) Implements IServerChannelSink.AsyncProcessResponse
    End Sub

    Public Function GetResponseStream(ByVal SinkStack As IServerResponseChannelSinkStack, ByVal State As Object, ByVal Msg As IMessage, ByVal Headers As ITransportHeaders) As Stream Implements IServerChannelSink.GetResponseStream
        Return Nothing
    End Function

End Class
End Namespace
