Imports Rebex.Net
Imports FendeTix.DranoTro.Components


Namespace DranoTro.Plugins.Receiver.Protocols
''' <summary>
''' The IMAP twin of PopManagement: reads one folder of the account and raises EventMessageProcessed
''' for each message that passes the account's IMAP-only conversion options.
''' </summary>
Public Class ImapManagement
    Public Property MailBox As Rebex.Net.Imap

    Public Event EventStatus(ByVal MailServer As MailServer, ByVal EventMessage As String)

    Public Event EventMessageProcessed(ByVal MailBox As Rebex.Net.Imap, ByVal MailServer As MailServer, ByVal Message As Rebex.Net.ImapMessageInfo, ByVal Iteration As Integer, ByVal Count As Integer)


    Public Function Connect(ByVal MailServer As MailServer) As Boolean

        Try

            If MailBox Is Nothing Then
                MailBox = New Rebex.Net.Imap

                Dim tls As TlsParameters = PopManagement.TlsSettings(MailServer)

                RaiseEvent EventStatus(MailServer, "Connecting to the remote server...")

                Select Case MailServer.MailSecurity
                    Case MailServer.AccountSecurity.None
                        MailBox.Connect(MailServer.MailServer, CInt(MailServer.MailServerPort))
                    Case MailServer.AccountSecurity.Implicit
                        MailBox.Connect(MailServer.MailServer, CInt(MailServer.MailServerPort), tls, Rebex.Net.ImapSecurity.Implicit)
                    Case MailServer.AccountSecurity.Explicit
                        MailBox.Connect(MailServer.MailServer, CInt(MailServer.MailServerPort), tls, Rebex.Net.ImapSecurity.Explicit)
                End Select
                Return True
            Else
                MailBox.Abort()
                MailBox = Nothing
                Return Connect(MailServer)
            End If
        Catch ex As ImapException
            If ex.Status = ImapExceptionStatus.SecureConnectionRequired Then
                RaiseEvent EventStatus(MailServer, "Server does not support SSL/TLS security, disconnecting.")
            Else
                RaiseEvent EventStatus(MailServer, "An error occurred while attempting to reach the remote server.")
            End If
            MailBox.Abort()
        Catch tex As TlsException
            RaiseEvent EventStatus(MailServer, "TLS negotiation failed, disconnecting.")
            MailBox.Abort()
        Catch ex As Exception
            RaiseEvent EventStatus(MailServer, "An error occurred while attempting to reach the remote server.")
        End Try

        Return False
    End Function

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
    ''' The options the account form offers for IMAP only: unread mail only, and one date limit
    ''' (today's mail, mail within the last N days/weeks/months/years, or mail newer than a date).
    ''' </summary>
    Public Function IsWithinConversionOptions(ByVal MailServer As MailServer, ByVal Message As Rebex.Net.ImapMessageInfo) As Boolean
        If MailServer.MailConversionUnreadOnly = True AndAlso Message.IsSeen = True Then Return False
        If MailServer.MailConversionDateTodays = True Then Return Message.Date.Date = Today
        If MailServer.MailConversionDateTimeFrame = True Then
            Dim Amount As Integer = MailServer.MailConversionDateTimeAmount
            Select Case MailServer.MailConversionDateTimeSelection
                Case MailServer.AccountConversionTimeFrame.Day : Return Message.Date >= Today.AddDays(-Amount)
                Case MailServer.AccountConversionTimeFrame.Week : Return Message.Date >= Today.AddDays(-7 * Amount)
                Case MailServer.AccountConversionTimeFrame.Month : Return Message.Date >= Today.AddMonths(-Amount)
                Case MailServer.AccountConversionTimeFrame.Year : Return Message.Date >= Today.AddYears(-Amount)
            End Select
        End If
        If MailServer.MailConversionDate <> Nothing Then Return Message.Date >= MailServer.MailConversionDate
        Return True
    End Function

    Public Sub ProcessMessages(ByVal MailServer As MailServer, ByVal Folder As String, Optional ByVal StartIndex As Integer = 0, Optional ByVal EndIndex As Integer = 0)

        RaiseEvent EventStatus(MailServer, "Accessing \" & Folder)

        If MailBox.State = Rebex.Net.ImapState.Closed Then
            Connect(MailServer)
            Login(MailServer)
        End If

        If MailBox.State <> Rebex.Net.ImapState.Closed Then

            Try
                MailBox.SelectFolder(Folder)
                RaiseEvent EventStatus(MailServer, "Total message count: " & MailBox.GetMessageCount.ToString)
                RaiseEvent EventStatus(MailServer, "Retrieving message list...")

                Dim MessageCollection As Rebex.Net.ImapMessageCollection = MailBox.GetMessageList()

                If MessageCollection.Count > 0 Then

                    Dim LastIndex As Integer = MessageCollection.Count - 1

                    If StartIndex >= LastIndex Then StartIndex = 0
                    If EndIndex > LastIndex Then StartIndex = 0

                    For Index As Integer = StartIndex To LastIndex

                        MailServer.MailErrorIndex = Index
                        MailServer.MailEndIndex = LastIndex

                        If IsWithinConversionOptions(MailServer, MessageCollection(Index)) = True Then
                            RaiseEvent EventMessageProcessed(MailBox, MailServer, MessageCollection(Index), Index + 1, MessageCollection.Count)
                        End If
                    Next
                    ' Deleted messages are expunged on Disconnect, so the next check starts over.
                    If MailServer.MailDeleteMessageOffServer = True Then MailServer.MailErrorIndex = 0

                    RaiseEvent EventStatus(MailServer, "Last check completed on " & Now.ToString & ".")
                Else
                    RaiseEvent EventStatus(MailServer, "No messages found.")
                End If
            Catch ex As Exception
                RaiseEvent EventStatus(MailServer, ex.Message)
            End Try
        Else
            RaiseEvent EventStatus(MailServer, "Disconnected from the remote server.")
        End If

    End Sub

    Public Sub Disconnect()
        If MailBox Is Nothing = False AndAlso MailBox.State <> Rebex.Net.ImapState.Closed Then MailBox.Disconnect()
    End Sub

End Class

End Namespace
