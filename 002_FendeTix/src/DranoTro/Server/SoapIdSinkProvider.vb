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
            RequestStream = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(Request))
        End If
        Return xNext.ProcessMessage(SinkStack, RequestMsg, RequestHeaders, RequestStream, ResponseMsg, ResponseHeaders, ResponseStream)
    End Function

    Public Sub AsyncProcessResponse(ByVal SinkStack As IServerResponseChannelSinkStack, ByVal State As Object, ByVal Msg As IMessage, ByVal Headers As ITransportHeaders, ByVal Stream As Stream) Implements IServerChannelSink.AsyncProcessResponse
    End Sub

    Public Function GetResponseStream(ByVal SinkStack As IServerResponseChannelSinkStack, ByVal State As Object, ByVal Msg As IMessage, ByVal Headers As ITransportHeaders) As Stream Implements IServerChannelSink.GetResponseStream
        Return Nothing
    End Function

End Class
End Namespace
