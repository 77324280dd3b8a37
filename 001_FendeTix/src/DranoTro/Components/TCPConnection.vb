Imports System.Net.Sockets
Imports System.Text
Namespace DranoTro.Components
''' <summary>
''' The client end of the server's message channel on the auxiliary port: it reads the server's
''' "|"-separated notices in chunks of up to 1024 bytes, as ASCII, and reports them through events.
''' State is 1 while connected and 0 otherwise.
''' </summary>
Public Class TCPConnection

    Public Event DataReceived(ByVal sender As TCPConnection, ByVal Data As String, ByVal BytesReceived As Long)
    Public Event Disconnected(ByVal sender As TCPConnection)

    Private xClient As TcpClient
    Private xData(1024) As Byte
    Private xState As Integer = 0

    Public ReadOnly Property State() As Integer
        Get
            Return xState
        End Get
    End Property

    Public Sub Connect(ByVal Host As String, ByVal Port As Integer)
        xClient = New TcpClient(Host, Port)
        xState = 1
        xClient.GetStream.BeginRead(xData, 0, 1024, AddressOf DoStreamReceive, Nothing)
    End Sub

    Public Sub Send(ByVal Data As String)
        Dim xBytes() As Byte = Encoding.ASCII.GetBytes(Data)
        SyncLock xClient.GetStream
            xClient.GetStream.Write(xBytes, 0, xBytes.Length)
        End SyncLock
    End Sub

    Public Sub Close()
        xState = 0
        If xClient IsNot Nothing Then xClient.Close()
    End Sub

    Private Sub DoStreamReceive(ByVal ar As IAsyncResult)
        Dim xRead As Integer
        Try
            xRead = xClient.GetStream.EndRead(ar)
        Catch ex As Exception
            xRead = 0
        End Try
        If xRead < 1 Then
            If xState = 1 Then xState = 0 : RaiseEvent Disconnected(Me)
            Exit Sub
        End If
        Try
            RaiseEvent DataReceived(Me, Encoding.ASCII.GetString(xData, 0, xRead), xRead)
        Catch ex As Exception
        End Try
        Try
            xClient.GetStream.BeginRead(xData, 0, 1024, AddressOf DoStreamReceive, Nothing)
        Catch ex As Exception
            If xState = 1 Then xState = 0 : RaiseEvent Disconnected(Me)
        End Try
    End Sub

End Class
End Namespace
