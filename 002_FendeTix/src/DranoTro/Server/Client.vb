Imports System.Net.Sockets
Imports System.Text
Namespace DranoTro.Server
''' <summary>
''' Wraps one accepted connection. It reads in chunks of up to 1024 bytes and reports text and
''' disconnects through events.
''' </summary>
Public Class Client

    Public Event OnClientConnected(ByVal Client As Client)
    Public Event OnClientDataReceived(ByVal Client As Client, ByVal Data As String)
    Public Event OnClientDisconnected(ByVal Client As Client)

    Private mgID As Guid = Guid.NewGuid
    ''' <summary>
    ''' A VB bound of 1024 gives 1025 bytes, but reads fill only the first 1024.
    ''' </summary>
    Private marData(1024) As Byte
    Private mobjClient As TcpClient

    Public Sub New(ByVal connection As TcpClient)
        mobjClient = connection
        RaiseEvent OnClientConnected(Me)

        'start the async receive
        mobjClient.GetStream.BeginRead(marData, 0, 1024, _
                                   AddressOf DoStreamReceive, Nothing)
    End Sub
    Public ReadOnly Property ID() As String
        Get
            Return mgID.ToString
        End Get
    End Property
    Private Sub DoStreamReceive(ByVal ar As IAsyncResult)
        Try
            'get the network stream
            Dim objNS As NetworkStream = mobjClient.GetStream

            Dim intRead As Integer
            SyncLock objNS
                intRead = mobjClient.GetStream.EndRead(ar)
            End SyncLock


            ' EndRead returns 0 when the remote side closes. That is reported as a disconnect, and
            ' no new read is started.
            If intRead < 1 Then
                'disconnected
                RaiseEvent OnClientDisconnected(Me)
                mobjClient.Close()
                Exit Sub
            Else
                'send the data
                Try
                    ' Each chunk is decoded as ASCII on its own. One message may arrive over
                    ' several events, or several messages may arrive in one.
                    RaiseEvent OnClientDataReceived(Me, Text.Encoding.ASCII.GetString(marData, 0, intRead))
                Catch ex As Exception
                    RaiseEvent OnClientDisconnected(Me)
                    mobjClient.Close()
                    Exit Sub
                End Try

                'start the async read over again
                Try
                    ' The next read starts only after the handler returns, so marData is not
                    ' refilled while it is being decoded.
                    SyncLock mobjClient.GetStream
                        mobjClient.GetStream.BeginRead(marData, 0, 1024, _
                                                       AddressOf DoStreamReceive, Nothing)
                    End SyncLock
                Catch ex As Exception
                    RaiseEvent OnClientDisconnected(Me)
                    mobjClient.Close()
                    Exit Sub
                End Try
            End If
        Catch ex As Exception
            RaiseEvent OnClientDisconnected(Me)
            mobjClient.Close()
        End Try
    End Sub

    Public Sub Send(ByVal Data As String)
        Dim byt() As Byte = Text.Encoding.ASCII.GetBytes(Data)
        Send(byt, 0, byt.Length)
    End Sub

    Public Sub Send(ByVal Data() As Byte, ByVal offset As Integer, ByVal count As Integer)
        Try
            SyncLock mobjClient.GetStream
                ' No callback is given, so a failed write is never seen here.
                mobjClient.GetStream.BeginWrite(Data, offset, count, Nothing, Nothing)
            End SyncLock
        Catch ex As InvalidOperationException
            ' A connection closed on its disconnect takes no more writes: its client refuses them
            ' (disposed, or no longer connected), or its stream, once the socket under it is closed.
        Catch ex As IO.IOException
        End Try
    End Sub

End Class
End Namespace
