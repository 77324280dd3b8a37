' Drives a POP3 mailbox through the Rebex client. Connect builds a client using TLS settings taken
' from the account, Login authenticates, and ProcessMessages lists the mailbox and raises one
' event per message with its full headers. The MailBox property is the state all these methods
' share. Connect must run before Login and the others, though ProcessMessages reconnects and logs
' in by itself when the client is closed. Progress and failures are reported as EventStatus text
' rather than thrown, and PopCertificateVerifier passes certificate checks to the library's
' default verifier.
Imports Rebex.Security.Certificates
Imports Rebex.Net
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data


Namespace DranoTro.Plugins.Receiver.Protocols
Public Class PopManagement
    ''' <summary>
    ''' Created by Connect and replaced by each later Connect; Nothing until the first one.
    ''' </summary>
    Public Property MailBox As Rebex.Net.Pop3

    ''' <summary>
    ''' Carries progress and error text for the account; apart from the Boolean results of Connect
    ''' and Login, callers learn of failures only through this event.
    ''' </summary>
    Public Event EventStatus(ByVal MailServer As MailServer, ByVal EventMessage As String)

    ''' <summary>
    ''' Raised once per message with the open client, so a handler can act on that message;
    ''' Iteration is one-based and Count is the number of listed messages.
    ''' </summary>
    Public Event EventMessageProcessed(ByVal MailBox As Rebex.Net.Pop3, ByVal MailServer As MailServer, ByVal Message As Rebex.Net.Pop3MessageInfo, ByVal Iteration As Integer, ByVal Count As Integer)


    ''' <summary>
    ''' Returns True only after the client was built and the connect branch finished; every caught
    ''' failure is reported through EventStatus and ends in False.
    ''' </summary>
    Public Function Connect(ByVal MailServer As MailServer) As Boolean

        Try

            If MailBox Is Nothing Then
                MailBox = New Rebex.Net.Pop3

                Dim tls As TlsParameters = TlsSettings(MailServer)

                RaiseEvent EventStatus(MailServer, "Connecting to the remote server...")

                Select Case MailServer.MailSecurity
                    Case MailServer.AccountSecurity.None
                        MailBox.Connect(MailServer.MailServer, CInt(MailServer.MailServerPort))
                    Case MailServer.AccountSecurity.Implicit
                        MailBox.Connect(MailServer.MailServer, CInt(MailServer.MailServerPort), tls, Rebex.Net.Pop3Security.Implicit)
                    Case MailServer.AccountSecurity.Explicit
                        MailBox.Connect(MailServer.MailServer, CInt(MailServer.MailServerPort), tls, Rebex.Net.Pop3Security.Explicit)
                End Select
                Return True
            Else
                ' An existing client is aborted and dropped, then the recursive call finds MailBox
                ' Nothing and builds a fresh one, so the recursion goes only one level deep.
                MailBox.Abort()
                MailBox = Nothing
                Return Connect(MailServer)
            End If
        Catch ex As Pop3Exception
            If ex.Status = Pop3ExceptionStatus.SecureConnectionRequired Then
                RaiseEvent EventStatus(MailServer, "Server does not support SSL/TLS security, disconnecting.")
            Else
                RaiseEvent EventStatus(MailServer, "An error occurred while attempting to reach the remote server.")
            End If
            MailBox.Disconnect()
        Catch tex As TlsException
            Console.WriteLine(tex.Message)
            RaiseEvent EventStatus(MailServer, "TLS negotiation failed, disconnecting.")
            MailBox.Disconnect()
        Catch ex As Exception
            RaiseEvent EventStatus(MailServer, "An error occurred while attempting to reach the remote server.")
        End Try

        Return False
    End Function


    ''' <summary>The TLS settings of an account, or Nothing when it asks for no security; IMAP uses them too.</summary>
    Public Shared Function TlsSettings(ByVal MailServer As MailServer) As TlsParameters
        Dim tls As TlsParameters = Nothing

        ' For an account with no security this returns Nothing, and Connect never passes it on in
        ' that case.
        If MailServer.MailSecurity <> FendeTix.DranoTro.Components.MailServer.AccountSecurity.None Then
            tls = New TlsParameters
            tls.CertificateVerifier = New PopCertificateVerifier
            ' Any other cipher-suite choice leaves AllowedSuites as the new TlsParameters set it.
            Select Case MailServer.MailTLSCipherSuite
                Case FendeTix.DranoTro.Components.MailServer.AccountTLSCipherSuite.All
                    tls.AllowedSuites = 2147483647
                Case FendeTix.DranoTro.Components.MailServer.AccountTLSCipherSuite.Secure
                    tls.AllowedSuites = 15001156
            End Select

            ' Any other protocol choice leaves Version as the new TlsParameters set it.
            Select Case MailServer.MailTLSProtocol
                Case FendeTix.DranoTro.Components.MailServer.AccountTLSProtocol.Any
                    tls.Version = Rebex.Net.TlsVersion.Any
                Case FendeTix.DranoTro.Components.MailServer.AccountTLSProtocol.SSL
                    tls.Version = Rebex.Net.TlsVersion.Ssl30
                Case FendeTix.DranoTro.Components.MailServer.AccountTLSProtocol.TLS
                    tls.Version = Rebex.Net.TlsVersion.Tls10
                Case FendeTix.DranoTro.Components.MailServer.AccountTLSProtocol.TLS1_1
                    tls.Version = Rebex.Net.TlsVersion.None
            End Select
        End If
        Return tls
    End Function

    ''' <summary>
    ''' Needs a connected MailBox; any exception, not only a rejected password, is reported as
    ''' failed authentication.
    ''' </summary>
    Public Function Login(ByVal MailServer As MailServer) As Boolean
        Try
            RaiseEvent EventStatus(MailServer, "Logging in to the remote mailbox...")

            MailBox.Login(MailServer.MailUsername, MailServer.MailPassword)
            Return True
        Catch ex As Exception
            RaiseEvent EventStatus(MailServer, "Unable to authenticate username or password.")
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Fast list is used here only for its sequence numbers; ProcessMessages then fetches full
    ''' headers one message at a time.
    ''' </summary>
    Public Function GenerateMessageList(ByVal MailServer As MailServer) As Rebex.Net.Pop3MessageCollection
        Return MailBox.GetMessageList(Rebex.Net.Pop3ListFields.Fast)
    End Function

    Public Sub ProcessMessages(ByVal MailServer As MailServer, ByVal Folder As String, Optional ByVal StartIndex As Integer = 0, Optional ByVal EndIndex As Integer = 0)

        RaiseEvent EventStatus(MailServer, "Accessing \" & Folder)

        ' The results of Connect and Login are not checked here; the state test below decides
        ' whether processing goes on.
        If MailBox.State = Rebex.Net.Pop3State.Closed Then
            Connect(MailServer)
            Login(MailServer)
        End If

        RaiseEvent EventStatus(MailServer, "Total message count: " & MailBox.GetMessageCount.ToString)
        RaiseEvent EventStatus(MailServer, "Retrieving message list...")

        If MailBox.State <> Rebex.Net.Pop3State.Closed Then

            Try
                Dim MessageCollection As Rebex.Net.Pop3MessageCollection

                MessageCollection = GenerateMessageList(MailServer)

                ' "Is Nothing = False" reads as not Nothing, so an empty or missing list gives the
                ' "No messages found" status.
                If MessageCollection Is Nothing = False AndAlso MessageCollection.Count > 0 Then

                    Dim LastIndex As Integer = MessageCollection.Count - 1

                    ' Example: with 5 messages LastIndex is 4, so a StartIndex of 4 or more is
                    ' reset to 0 and the whole list is walked again.
                    If StartIndex >= LastIndex Then StartIndex = 0
                    If EndIndex > LastIndex Then StartIndex = 0

                    For Index As Integer = StartIndex To LastIndex

                        ' Set before the fetch, so after the Exit Sub below MailErrorIndex still
                        ' holds the index of the message that failed, and MailEndIndex holds this
                        ' list's last index.
                        MailServer.MailErrorIndex = Index
                        MailServer.MailEndIndex = LastIndex

                        Dim MessageInfo As Rebex.Net.Pop3MessageInfo = Nothing
                        Try
                            ' The sequence number comes from the list taken at the start of this
                            ' pass; the full headers are then requested for that one message.
                            MessageInfo = MailBox.GetMessageInfo(MessageCollection(Index).SequenceNumber, Rebex.Net.Pop3ListFields.FullHeaders)
                            RaiseEvent EventMessageProcessed(MailBox, MailServer, MessageInfo, Index + 1, MessageCollection.Count)
                        Catch ex As Exception
                            ' One failed message ends the whole pass, leaving the rest of the list
                            ' for a later check.
                            RaiseEvent EventStatus(MailServer, "Error while attempting to download messages.  Retrying in a few moments or click Check Now.")
                            Exit Sub
                        End Try

                        If DataManagement.DataProvider = Components.Data.DbProvider.OLEDB Then
                            'Allow access db time to process data
                            System.Threading.Thread.Sleep(1000)
                        End If


                    Next
                    ' Deleted messages shift the sequence numbers, so the next check starts over.
                    If MailServer.MailDeleteMessageOffServer = True Then MailServer.MailErrorIndex = 0

                    RaiseEvent EventStatus(MailServer, "Last check completed on " & Now.ToString & ".")
                Else
                    RaiseEvent EventStatus(MailServer, "No messages found.")
                End If

                MessageCollection = Nothing
            Catch ex As Exception
                RaiseEvent EventStatus(MailServer, ex.Message)
            End Try
        Else
            RaiseEvent EventStatus(MailServer, "Disconnected from the remote server.")
        End If

    End Sub

    Public Sub Disconnect()
        ' Does nothing when no client exists or it is already closed, so it may be called after a
        ' failed Connect.
        If MailBox Is Nothing = False AndAlso MailBox.State <> Rebex.Net.Pop3State.Closed Then MailBox.Disconnect()
    End Sub

End Class

Public Class PopCertificateVerifier
        Implements ICertificateVerifier

        ''' <summary>
        ''' Returns whatever the library's default verifier decides for the same socket, name and
        ''' chain, adding no checks of its own.
        ''' </summary>
        Public Function Verify(ByVal socket As TlsSocket, ByVal commonName As String, ByVal certificateChain As CertificateChain) As TlsCertificateAcceptance Implements ICertificateVerifier.Verify
            Return CertificateVerifier.Default.Verify(socket, commonName, certificateChain)
        End Function

    End Class

End Namespace
