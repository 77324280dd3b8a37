Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Namespace DranoTro.Server
''' <summary>
''' Listens on the configured port on its own thread, keeps each connected client keyed by its ID,
''' and passes the client's events on.
''' </summary>
Public Class TCPserver

    Public Event OnClientConnected(ByVal Client As Client)
    Public Event OnClientDataReceived(ByVal Client As Client, ByVal Data As String)
    Public Event OnClientDisconnected(ByVal Client As Client)

    Private xThread As Thread
    Private xTcpListener As TcpListener
    Private xClients As New Hashtable
    Private xIP As IPAddress

    Public Sub New()
        Try
            Dim obj As IPHostEntry = Dns.GetHostByName(Dns.GetHostName)
            ' Uses the first address the host lookup returns. If the lookup throws, IP stays
            ' Nothing.
            xIP = obj.AddressList(0)
        Catch ex As Exception

        End Try
    End Sub

    Public Sub Server_Start()
        xThread = New Thread(AddressOf DoListen)
        xThread.Start()
    End Sub

    Public Sub Server_Stop()
        ' Call only after Server_Start. Stopping the listener makes the blocked AcceptTcpClient
        ' throw, which ends DoListen through its empty Catch.
        xTcpListener.Stop()
        xThread.Abort()
        xThread = Nothing
    End Sub

    Private Sub DoListen()
        Try
            xTcpListener = New TcpListener(Session.Server.CurrentSession.Settings_AuxiliarTCPipPort)
            xTcpListener.Start()

            Do
                Dim newClient As New Client(xTcpListener.AcceptTcpClient)

                AddHandler newClient.OnClientConnected, AddressOf client_OnClientConnected
                AddHandler newClient.OnClientDataReceived, AddressOf client_OnClientDataReceived
                AddHandler newClient.OnClientDisconnected, AddressOf client_OnClientDisconnected

                ' The key is the client's new GUID string, so every connection gets its own entry.
                Clients.Add(newClient.ID, newClient)

                RaiseEvent OnClientConnected(newClient)
            Loop

        Catch : End Try
    End Sub

    Public ReadOnly Property IP() As IPAddress
        Get
            Return xIP
        End Get
    End Property

    Public ReadOnly Property Clients() As Hashtable
        Get
            Return xClients
        End Get
    End Property


    Private Sub client_OnClientConnected(ByVal Client As Client)
        RaiseEvent OnClientConnected(Client)
    End Sub

    Private Sub client_OnClientDataReceived(ByVal Client As Client, ByVal Data As String)
        RaiseEvent OnClientDataReceived(Client, Data)
    End Sub

    Private Sub client_OnClientDisconnected(ByVal Client As Client)
        RaiseEvent OnClientDisconnected(Client)
    End Sub

End Class
End Namespace
