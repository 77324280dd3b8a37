' Stands in for Rebex.Net (paid, not to be used): the POP3 and IMAP clients, TLS settings and
' certificate check that the mail-receiver plug-in calls, handing on to the served MailKit.
Imports System.IO
Imports System.Net.Security
Imports System.Security.Authentication
Imports MailKit
Imports MailKit.Net.Imap
Imports MailKit.Net.Pop3
Imports MailKit.Security
Imports Rebex.Security.Certificates

Namespace Rebex.Net

    Public Enum TlsVersion
        None = 0   ' the system's default protocols
        Ssl30 = 1
        Tls10 = 2
        Any = 3    ' SSL 3.0 and every TLS version
    End Enum

    Public Enum TlsCertificateAcceptance
        Accept
        Reject
    End Enum

    Public Interface ICertificateVerifier
        Function Verify(ByVal socket As TlsSocket, ByVal commonName As String, ByVal certificateChain As CertificateChain) As TlsCertificateAcceptance
    End Interface

    ''' <summary>The TLS connection whose server certificate is being verified.</summary>
    Public Class TlsSocket
        Friend Sub New()
        End Sub
    End Class

    ''' <summary>Default accepts a certificate only when the system's own chain and name checks pass.</summary>
    Public Class CertificateVerifier
        Implements ICertificateVerifier
        Public Shared ReadOnly Property [Default] As ICertificateVerifier = New CertificateVerifier

        Public Function Verify(ByVal socket As TlsSocket, ByVal commonName As String, ByVal certificateChain As CertificateChain) As TlsCertificateAcceptance Implements ICertificateVerifier.Verify
            If certificateChain.PolicyErrors = SslPolicyErrors.None Then Return TlsCertificateAcceptance.Accept
            Return TlsCertificateAcceptance.Reject
        End Function
    End Class

    Public Class TlsParameters
        Public Property CertificateVerifier As ICertificateVerifier = Net.CertificateVerifier.Default
        ' A mask of cipher suites. SslStream on .NET Framework and Mono takes its suites from the
        ' system, so the mask is kept but cannot be handed on.
        Public Property AllowedSuites As Long = Integer.MaxValue
        Public Property Version As TlsVersion = TlsVersion.Any

        Friend Sub Apply(ByVal Client As MailService, ByVal ServerName As String)
            Select Case Version
                Case TlsVersion.Ssl30 : Client.SslProtocols = SslProtocols.Ssl3
                Case TlsVersion.Tls10 : Client.SslProtocols = SslProtocols.Tls
                Case TlsVersion.Any : Client.SslProtocols = SslProtocols.Ssl3 Or SslProtocols.Tls Or SslProtocols.Tls11 Or SslProtocols.Tls12
                Case Else : Client.SslProtocols = SslProtocols.None
            End Select
            Dim Verifier As ICertificateVerifier = If(CertificateVerifier, Net.CertificateVerifier.Default)
            Client.ServerCertificateValidationCallback =
                Function(sender, certificate, chain, errors) Verifier.Verify(New TlsSocket(), ServerName, New CertificateChain(certificate, chain, errors)) = TlsCertificateAcceptance.Accept
        End Sub
    End Class

    Public Class TlsException
        Inherits Exception
        Public Sub New(ByVal Message As String, ByVal Inner As Exception)
            MyBase.New(Message, Inner)
        End Sub
    End Class

    ''' <summary>SecureConnectionRequired: TLS was asked for, but the server does not offer it.</summary>
    Public Enum Pop3ExceptionStatus
        ProtocolError
        SecureConnectionRequired
    End Enum

    Public Class Pop3Exception
        Inherits Exception
        Public ReadOnly Property Status As Pop3ExceptionStatus
        Public Sub New(ByVal Message As String, ByVal Status As Pop3ExceptionStatus, ByVal Inner As Exception)
            MyBase.New(Message, Inner)
            Me.Status = Status
        End Sub
    End Class

    Public Enum ImapExceptionStatus
        ProtocolError
        SecureConnectionRequired
    End Enum

    Public Class ImapException
        Inherits Exception
        Public ReadOnly Property Status As ImapExceptionStatus
        Public Sub New(ByVal Message As String, ByVal Status As ImapExceptionStatus, ByVal Inner As Exception)
            MyBase.New(Message, Inner)
            Me.Status = Status
        End Sub
    End Class

    ''' <summary>Runs a MailKit call and hands its failure on as the exception the plug-in catches.</summary>
    Friend Module MailKitCalls
        Friend Function Run(Of T)(ByVal Work As Func(Of T), ByVal Failure As Func(Of Exception, Boolean, Exception)) As T
            Try
                Return Work()
            Catch ex As SslHandshakeException
                Throw New TlsException(ex.Message, ex)
            Catch ex As System.Security.Authentication.AuthenticationException
                Throw New TlsException(ex.Message, ex)
            Catch ex As NotSupportedException
                ' MailKit's answer when STLS or STARTTLS is asked of a server that lacks it.
                Throw Failure(ex, True)
            Catch ex As Exception
                Throw Failure(ex, False)
            End Try
        End Function

        Friend Function SocketOptions(ByVal Security As Integer) As SecureSocketOptions
            Select Case Security
                Case 1 : Return SecureSocketOptions.SslOnConnect
                Case 2 : Return SecureSocketOptions.StartTls
            End Select
            Return SecureSocketOptions.None
        End Function
    End Module

#Region " POP3 "

    Public Enum Pop3Security
        Unsecure = 0
        Implicit = 1
        Explicit = 2
    End Enum

    Public Enum Pop3State
        Closed
        Connected
        Authenticated
    End Enum

    ''' <summary>Fast lists sequence numbers and unique ids; FullHeaders also reads each message's headers.</summary>
    Public Enum Pop3ListFields
        Fast
        FullHeaders
    End Enum

    Public Class Pop3MessageInfo
        Public Property SequenceNumber As Integer
        Public Property UniqueId As String
        Public Property Subject As String
    End Class

    Public Class Pop3MessageCollection
        Inherits List(Of Pop3MessageInfo)
    End Class

    ''' <summary>A POP3 mailbox. Sequence numbers start at 1; deletions take effect on Disconnect.</summary>
    Public Class Pop3
        Private ReadOnly Client As New Pop3Client

        Private Function Run(Of T)(ByVal Work As Func(Of T)) As T
            Return MailKitCalls.Run(Work, Function(ex, Secure) New Pop3Exception(ex.Message, If(Secure, Pop3ExceptionStatus.SecureConnectionRequired, Pop3ExceptionStatus.ProtocolError), ex))
        End Function

        Public ReadOnly Property State As Pop3State
            Get
                If Not Client.IsConnected Then Return Pop3State.Closed
                If Client.IsAuthenticated Then Return Pop3State.Authenticated
                Return Pop3State.Connected
            End Get
        End Property

        Public Sub Connect(ByVal serverName As String, ByVal serverPort As Integer)
            Connect(serverName, serverPort, Nothing, Pop3Security.Unsecure)
        End Sub

        Public Sub Connect(ByVal serverName As String, ByVal serverPort As Integer, ByVal parameters As TlsParameters, ByVal security As Pop3Security)
            If parameters IsNot Nothing Then parameters.Apply(Client, serverName)
            Run(Function()
                    Client.Connect(serverName, serverPort, SocketOptions(security))
                    Return True
                End Function)
        End Sub

        Public Sub Login(ByVal userName As String, ByVal password As String)
            Run(Function()
                    Client.Authenticate(If(userName, ""), If(password, ""))
                    Return True
                End Function)
        End Sub

        Public Function GetMessageCount() As Integer
            Return Run(Function() Client.Count)
        End Function

        Public Function GetMessageList(ByVal fields As Pop3ListFields) As Pop3MessageCollection
            Return Run(Function()
                           Dim List As New Pop3MessageCollection
                           Dim Uids As IList(Of String) = Client.GetMessageUids()
                           For Index As Integer = 0 To Uids.Count - 1
                               List.Add(Info(Index, Uids(Index), fields))
                           Next
                           Return List
                       End Function)
        End Function

        Public Function GetMessageInfo(ByVal sequenceNumber As Integer, ByVal fields As Pop3ListFields) As Pop3MessageInfo
            Return Run(Function() Info(sequenceNumber - 1, Client.GetMessageUid(sequenceNumber - 1), fields))
        End Function

        Private Function Info(ByVal Index As Integer, ByVal Uid As String, ByVal Fields As Pop3ListFields) As Pop3MessageInfo
            Dim Result As New Pop3MessageInfo With {.SequenceNumber = Index + 1, .UniqueId = Uid}
            If Fields = Pop3ListFields.FullHeaders Then Result.Subject = Client.GetMessageHeaders(Index)(MimeKit.HeaderId.Subject)
            Return Result
        End Function

        ''' <summary>Writes the whole message, as the server holds it, to the stream.</summary>
        Public Sub GetMessage(ByVal sequenceNumber As Integer, ByVal output As Stream)
            Run(Function()
                    Using Source As Stream = Client.GetStream(sequenceNumber - 1)
                        Source.CopyTo(output)
                    End Using
                    Return True
                End Function)
        End Sub

        Public Sub Delete(ByVal sequenceNumber As Integer)
            Run(Function()
                    Client.DeleteMessage(sequenceNumber - 1)
                    Return True
                End Function)
        End Sub

        ''' <summary>Says goodbye to the server, which then removes the messages marked for deletion.</summary>
        Public Sub Disconnect()
            Run(Function()
                    If Client.IsConnected Then Client.Disconnect(True)
                    Return True
                End Function)
        End Sub

        ''' <summary>Drops the connection without a goodbye: nothing is deleted.</summary>
        Public Sub Abort()
            Try
                Client.Disconnect(False)
            Catch
            End Try
        End Sub
    End Class

#End Region

#Region " IMAP "

    Public Enum ImapSecurity
        Unsecure = 0
        Implicit = 1
        Explicit = 2
    End Enum

    Public Enum ImapState
        Closed
        Connected
        Authenticated
        Selected
    End Enum

    Public Class ImapMessageInfo
        Public Property UniqueId As String
        Public Property Subject As String
        ''' <summary>The sending date, or the server's arrival date when the message has none.</summary>
        Public Property [Date] As DateTime
        Public Property IsSeen As Boolean
    End Class

    Public Class ImapMessageCollection
        Inherits List(Of ImapMessageInfo)
    End Class

    ''' <summary>An IMAP mailbox. Messages are named by their unique ids in the selected folder;
    ''' deleted ones are expunged on Disconnect.</summary>
    Public Class Imap
        Private ReadOnly Client As New ImapClient
        Private Folder As IMailFolder

        Private Function Run(Of T)(ByVal Work As Func(Of T)) As T
            Return MailKitCalls.Run(Work, Function(ex, Secure) New ImapException(ex.Message, If(Secure, ImapExceptionStatus.SecureConnectionRequired, ImapExceptionStatus.ProtocolError), ex))
        End Function

        Public ReadOnly Property State As ImapState
            Get
                If Not Client.IsConnected Then Return ImapState.Closed
                If Folder IsNot Nothing AndAlso Folder.IsOpen Then Return ImapState.Selected
                If Client.IsAuthenticated Then Return ImapState.Authenticated
                Return ImapState.Connected
            End Get
        End Property

        Public Sub Connect(ByVal serverName As String, ByVal serverPort As Integer)
            Connect(serverName, serverPort, Nothing, ImapSecurity.Unsecure)
        End Sub

        Public Sub Connect(ByVal serverName As String, ByVal serverPort As Integer, ByVal parameters As TlsParameters, ByVal security As ImapSecurity)
            If parameters IsNot Nothing Then parameters.Apply(Client, serverName)
            Run(Function()
                    Client.Connect(serverName, serverPort, SocketOptions(security))
                    Return True
                End Function)
        End Sub

        Public Sub Login(ByVal userName As String, ByVal password As String)
            Run(Function()
                    Client.Authenticate(If(userName, ""), If(password, ""))
                    Return True
                End Function)
        End Sub

        ''' <summary>Opens a folder for reading and deleting; an empty path is the inbox.</summary>
        Public Sub SelectFolder(ByVal folderPath As String)
            Run(Function()
                    Folder = If(String.IsNullOrEmpty(folderPath), Client.Inbox, Client.GetFolder(folderPath))
                    Folder.Open(FolderAccess.ReadWrite)
                    Return True
                End Function)
        End Sub

        Public Function GetMessageCount() As Integer
            Return Run(Function() Folder.Count)
        End Function

        Public Function GetMessageList() As ImapMessageCollection
            Return Run(Function()
                           Dim List As New ImapMessageCollection
                           For Each Summary As IMessageSummary In Folder.Fetch(0, -1, MessageSummaryItems.UniqueId Or MessageSummaryItems.Envelope Or MessageSummaryItems.Flags Or MessageSummaryItems.InternalDate)
                               List.Add(New ImapMessageInfo With {
                                   .UniqueId = Summary.UniqueId.ToString(),
                                   .Subject = Summary.Envelope.Subject,
                                   .Date = If(Summary.Envelope.Date, Summary.InternalDate.GetValueOrDefault()).LocalDateTime,
                                   .IsSeen = Summary.Flags.GetValueOrDefault().HasFlag(MessageFlags.Seen)})
                           Next
                           Return List
                       End Function)
        End Function

        ''' <summary>Writes the whole message to the stream, leaving its seen flag as it was.</summary>
        Public Sub GetMessage(ByVal uniqueId As String, ByVal output As Stream)
            Run(Function()
                    Using Source As Stream = Folder.GetStream(MailKit.UniqueId.Parse(uniqueId))
                        Source.CopyTo(output)
                    End Using
                    Return True
                End Function)
        End Sub

        Public Sub DeleteMessage(ByVal uniqueId As String)
            Run(Function()
                    Folder.AddFlags(MailKit.UniqueId.Parse(uniqueId), MessageFlags.Deleted, True)
                    Return True
                End Function)
        End Sub

        Public Sub Disconnect()
            Run(Function()
                    If Folder IsNot Nothing AndAlso Folder.IsOpen Then Folder.Close(True)
                    If Client.IsConnected Then Client.Disconnect(True)
                    Return True
                End Function)
        End Sub

        Public Sub Abort()
            Try
                Client.Disconnect(False)
            Catch
            End Try
        End Sub
    End Class

#End Region

End Namespace
