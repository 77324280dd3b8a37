' Turns messages in configured POP3 and IMAP mailboxes into work orders, either by creating a new
' one or by adding correspondence to an existing one found through a "dt-ticket-" tag. A
' background thread from Enable runs Server_BeginMonitoring, which calls Server_CheckAccounts on a
' timer; that calls Server_CheckMessages for each account, which wires the MailMessageProcessed
' handlers into the protocol helper so that each message reaches Server_ConvertMessageToWorkOrder.
' Exclusion rules (IsExcluded, IsCondition, ReturnMailFieldValue) are checked before any
' conversion. The settings object, with its accounts and per-account message-ID caches, is loaded
' from XML in the constructor, saved after every monitoring cycle and shared with the
' configuration dialog. The Checking flag keeps two check cycles from overlapping.
Imports System.Xml
Imports System.IO
Imports System.Text.RegularExpressions
Imports Rebex.Net
Imports Rebex.Mail
Imports Rebex.Mime
Imports Rebex.Mime.Headers
Imports Rebex.Mail.Attachment
Imports System.Reflection
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Plugins.Receiver.Protocols
Imports FendeTix.DranoTro.Plugins.Receiver.Accounts.PluginReceiver
Imports FendeTix.DranoTro.Plugins.Receiver.Protocols.PopManagement
Imports FendeTix.DranoTro.Plugins.Receiver.Protocols.ImapManagement
Imports FendeTix.DranoTro.Components.RegistrationManagement

Namespace DranoTro.Plugins.Receiver.Accounts
    ''' <summary>
    ''' DefaultEvent makes OnUpdateStatus the event a designer selects first; the class is the
    ''' plugin entry point that the host drives through the overridden Plugin members.
    ''' </summary>
    <Serializable(), System.ComponentModel.DefaultEvent("OnUpdateStatus")> _
    Public Class PluginReceiver
        Inherits Components.Plugin

        Private Const AssemblySecurityKey As String = "YOUR_ASSEMBLY_SECURITY_KEY"

#Region " Variables "
        ''' <summary>
        ''' The settings XML sits beside the executable, so every instance started from the same
        ''' folder reads and overwrites the same file.
        ''' </summary>
        Private varSettingsPath As String = Application.StartupPath & "\email_receiver_settings.xml"
        ''' <summary>
        ''' Cached SOAP proxy, which the CurrentService getter rebuilds whenever the plugin server
        ''' port changes.
        ''' </summary>
        Private varCurrentService As Components.Services.Server.ServerComponentService
        ''' <summary>
        ''' The monitoring thread; Enable and Disable abort it and then clear this field and the
        ''' Checking flag together.
        ''' </summary>
        Private varCurrentIterationThread As Threading.Thread
        Private varSettings As PluginReceiveSettings
        ''' <summary>
        ''' Set for the length of one Server_CheckAccounts cycle so that a second caller returns at
        ''' once instead of polling the same mailboxes in parallel.
        ''' </summary>
        Private varChecking As Boolean = False
#End Region

        ''' <summary>
        ''' Raised with progress text for one account; the protocol helpers' own status events are
        ''' relayed through UpdateInnerStatus, so listeners subscribe only here.
        ''' </summary>
        Public Event OnUpdateStatus(ByVal EmailAccount As Components.MailServer, ByVal Status As String)
        ''' <summary>
        ''' Raised True when a check cycle starts and False when it ends, including after an
        ''' exception inside the account loop.
        ''' </summary>
        Public Event OnCheck(ByVal Checking As Boolean)

        Public Sub New()
            ' Settings must be loaded before PluginEnabled is read, because its getter returns
            ' Settings.PluginEnabled and has side effects on PluginExpired.
            Settings_Load()   'Load all user settings
            If Me.PluginEnabled = True Then
                Me.Enable()    'Determine if module should be enabled.
            End If
        End Sub


#Region " Settings Management "

        ''' <summary>
        ''' Every failure path (no file, deserialization returning Nothing, any exception) leaves
        ''' varSettings as a fresh default object, so callers never see Nothing afterwards.
        ''' </summary>
        Public Sub Settings_Load()
            Try
                'First check if there are any settings to load.  If settings file doesn't exist - exit procedure.
                If System.IO.File.Exists(varSettingsPath) = False Then
                    'Create new settings and attach to the module.
                    varSettings = New PluginReceiveSettings
                    Exit Sub
                End If

                Dim Reader As StreamReader
                Dim XMLData As String
                Dim LoadedSettings As PluginReceiveSettings
                ' The reader is closed before deserializing, so the file is released even if
                ' GetDeserializedClass throws.
                Reader = New StreamReader(varSettingsPath)
                XMLData = Reader.ReadToEnd()
                Reader.Close()

                ' GetDeserializedClass is given the expected type; a result of Nothing is treated
                ' the same as a missing file.
                LoadedSettings = dtFunctions.GetDeserializedClass(XMLData, GetType(PluginReceiveSettings))

                If LoadedSettings Is Nothing = False Then
                    varSettings = LoadedSettings
                Else
                    varSettings = New PluginReceiveSettings
                End If
            Catch ex As Exception
                varSettings = New PluginReceiveSettings
            End Try
        End Sub

        ''' <summary>
        ''' Writes the whole settings object, including account caches and log entries, over the
        ''' existing file.
        ''' </summary>
        Public Sub Settings_Save()
            Try
                Dim Writer As StreamWriter
                ' Append is False, so each save replaces the file instead of adding to it.
                Writer = New StreamWriter(varSettingsPath, False)
                ' A failure while serializing or writing is handled here by closing the writer
                ' only; just a failure to open the file reaches the outer handler and is logged.
                Try
                    Writer.Write(dtFunctions.GetSerializedClass(varSettings, varSettings.GetType()))
                    Writer.Close()
                Catch ex As Exception
                    Writer.Close()
                End Try
            Catch ex As Exception
                Components.LogManagement.Log_CreateEntry("Email Receiver Error: Unable to save settings. " & ex.Message, "Email Receiver")
            End Try
        End Sub

        ''' <summary>
        ''' Both accessors call RegistrationComplete for the EmailReceiver product and set
        ''' PluginExpired from it, so reading this property also updates the expiry state.
        ''' </summary>
        Public Overrides Property PluginEnabled() As Boolean
            Get
                ' Single-line If: when RegistrationComplete returns False the plugin is not
                ' expired and the stored flag is returned below; when it returns True,
                ' PluginExpired is set and the getter returns False without reading settings.
                If Not RegistrationComplete(RegisteredProduct.EmailReceiver) Then PluginExpired = False Else PluginExpired = True : Return False
                Return Settings.PluginEnabled
            End Get
            Set(ByVal value As Boolean)
                Dim TrueState As Boolean = True
                ' The new value is stored and the monitoring thread started or stopped only when
                ' the plugin is not expired; an expired plugin ignores the value.
                If Not RegistrationComplete(RegisteredProduct.EmailReceiver) Then
                    PluginExpired = False
                    Settings.PluginEnabled = value
                    ' Turning the flag on always calls Enable, which aborts any existing thread
                    ' and starts a new one, so setting True twice restarts monitoring.
                    If value = False Then Disable() Else If value = TrueState Then Enable()
                Else
                    PluginExpired = True
                End If
                ' Saved on both branches, so an expired plugin still rewrites the settings file
                ' unchanged.
                Settings_Save()
            End Set
        End Property

        ''' <summary>
        ''' Always reports the CurrentArchitectureVersion constant; assignments are ignored.
        ''' </summary>
        Public Overrides Property PluginArchitectureVersion() As String
            Get
                Return CurrentArchitectureVersion
            End Get
            Set(ByVal value As String)

            End Set
        End Property

        Private Const CurrentArchitectureVersion As String = "3.0"

        Public Overrides ReadOnly Property PluginGUID() As String
            Get
                Return CurrentGUID
            End Get
        End Property

        Private Const CurrentGUID As String = "E5BC1305-C77E-4ea6-9C70-405ABBAA1449"

        ''' <summary>
        ''' The getter loads from disk on first use, so this property is never Nothing after it
        ''' returns.
        ''' </summary>
        Public Property Settings() As PluginReceiveSettings
            Get
                If varSettings Is Nothing Then Settings_Load()
                Return varSettings
            End Get
            Set(ByVal value As PluginReceiveSettings)

            End Set
        End Property

        ''' <summary>
        ''' Plain flag read by Server_CheckAccounts and reset by Enable and Disable when the thread
        ''' is aborted.
        ''' </summary>
        Public Property Checking() As Boolean
            Get
                Return varChecking
            End Get
            Set(ByVal value As Boolean)
                varChecking = value
            End Set
        End Property


        Public Property CurrentService() As Components.Services.Server.ServerComponentService
            Get
                Dim ServerURI As String = "http://localhost:" & PluginServerPort & "/FendeTix/DranoTro.soap"
                ' A new proxy is made both when none exists and when the stored Url no longer
                ' matches, so a port change in settings takes effect on the next access.
                If varCurrentService Is Nothing Then
                    varCurrentService = New Components.Services.Server.ServerComponentService
                    varCurrentService.Url = ServerURI
                ElseIf varCurrentService.Url <> ServerURI Then
                    varCurrentService = New Components.Services.Server.ServerComponentService
                    varCurrentService.Url = ServerURI
                End If
                Return varCurrentService
            End Get
            Set(ByVal Value As Components.Services.Server.ServerComponentService)
                varCurrentService = Value
            End Set
        End Property


        Public Property CurrentIterationThread() As System.Threading.Thread
            Get
                Return varCurrentIterationThread
            End Get
            Set(ByVal Value As System.Threading.Thread)
                varCurrentIterationThread = Value
            End Set
        End Property

#End Region


#Region " Client Functions "


        ''' <summary>
        ''' Tests SMTP by sending a real test message from the account to its own MailEmailAddress;
        ''' it shows a message box on failure.
        ''' </summary>
        Public Shared Function Server_TestSMTPSeverConnection(ByVal EmailAccount As MailServer) As Boolean
            Try
                ' Single-line If: when the send returns False both the message box and Return
                ' False run; otherwise the method goes on to return True.
                If Components.ObjectManagement.DatabaseAccess.Server_SendMail("Test Notification", "This is an automatically-generated message by the DranoTro Email Receiver Plugin.", New String() {EmailAccount.MailEmailAddress}, EmailAccount.MailAccountName, Nothing, EmailAccount) = False Then MessageBox.Show("The test email message was unable to be sent.  Please check your SMTP settings and try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information) : Return False
                Return True
            Catch ex As Exception
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        End Function


        ''' <summary>
        ''' Interactive test for the configuration window: connects and logs in with the account's
        ''' protocol, disconnects, then, if MailSMTP is set, also sends an SMTP test message, and
        ''' reports each outcome in a message box.
        ''' </summary>
        Public Shared Function Server_TestMailServerConnection(ByVal EmailAccount As MailServer)
            Select Case EmailAccount.MailAccountType
                Case MailServer.AccountType.POP3
                    Dim POP As New PopManagement
                    Try
                        ' Login is tried only after Connect succeeds, so the two warning texts
                        ' tell a network failure apart from a credentials failure.
                        If POP.Connect(EmailAccount) = True Then
                            If POP.Login(EmailAccount) = True Then
                                POP.Disconnect()
                                ' The mailbox session is closed before the SMTP test so that no
                                ' POP3 connection stays open while the test message is sent.
                                If EmailAccount.MailSMTP = True Then
                                    Dim SMTPConnection As Boolean = Server_TestSMTPSeverConnection(EmailAccount)
                                    If SMTPConnection = False Then
                                        MessageBox.Show("Although a connection was successfully established to the " & EmailAccount.MailAccountType.ToString & " server, the system was unable to access the SMTP server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    ElseIf SMTPConnection = True Then
                                        MessageBox.Show("Connection was successfully established to both the " & EmailAccount.MailAccountType.ToString & " and SMTP servers.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                Else
                                    MessageBox.Show("Connection was successfully established to the " & EmailAccount.MailAccountType.ToString & " server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Else
                                MessageBox.Show("A connection to the server was established, however the system was unable to login to the mailbox.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        Else
                            MessageBox.Show("Unable to establish a connection to the remote server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Catch ex As Exception
                        ' Disconnect is called on any exception, including one thrown by Connect
                        ' itself, before the error text is shown.
                        POP.Disconnect()
                        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                ' Same sequence as the POP3 branch, using the IMAP helper.
                Case MailServer.AccountType.IMAP
                    Dim IMAP As New ImapManagement
                    Try
                        If IMAP.Connect(EmailAccount) = True Then
                            If IMAP.Login(EmailAccount) = True Then
                                IMAP.Disconnect()
                                If EmailAccount.MailSMTP = True Then
                                    Dim SMTPConnection As Boolean = Server_TestSMTPSeverConnection(EmailAccount)
                                    If SMTPConnection = False Then
                                        MessageBox.Show("Although a connection was successfully established to the " & EmailAccount.MailAccountType.ToString & " server, the system was unable to access the SMTP server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                                    ElseIf SMTPConnection = True Then
                                        MessageBox.Show("Connection was successfully established to both the " & EmailAccount.MailAccountType.ToString & " and SMTP servers.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                    End If
                                Else
                                    MessageBox.Show("Connection was successfully established to the " & EmailAccount.MailAccountType.ToString & " server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                                End If
                            Else
                                MessageBox.Show("A connection to the server was established, however the system was unable to login to the mailbox.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                            End If
                        Else
                            MessageBox.Show("Unable to establish a connection to the remote server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        End If
                    Catch ex As Exception
                        IMAP.Disconnect()
                        MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
            End Select
        End Function

        ''' <summary>
        ''' Tests the local DranoTro server: first whether the proxy reports a connection, then
        ''' whether the configured credentials resolve to a user.
        ''' </summary>
        Public Function Server_TestDtServerConnection()
            Try
                If CurrentService.IsConnected = True Then

                    ' A lookup that returns Nothing is taken as a wrong username or password even
                    ' though the connection worked.
                    If CurrentService.User_GetUserByLogin(PluginServerUsername, PluginServerPassword) <> Nothing Then
                        MessageBox.Show("The connection was successfully established.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Else
                        MessageBox.Show("While a connection to the server was established, you have specified an incorrect username or password.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                Else
                    MessageBox.Show("The connection to the DranoTro Server could not be established.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If

            Catch ex As Exception
                MessageBox.Show("The connection to the DranoTro Server could not be established." & ControlChars.NewLine & ControlChars.NewLine & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End Function

#End Region

#Region " Server Functions "

        ''' <summary>
        ''' Returns the text between "[dt-ticket-" and the next "]", in lower case; for "Re:
        ''' [DT-Ticket-42] help" the tag starts at index 4, TempText is "[dt-ticket-42] help", its
        ''' "]" is at 13, and Substring(15, 13 - 11) gives "42".
        ''' </summary>
        Public Function Server_GetTag(ByVal Text As String) As String
            If Text <> "" Then
                Dim WorkingText As String = Text.ToLower
                Dim WorkingTag As String = "[dt-ticket-"
                If WorkingText.Contains(WorkingTag) = True Then
                    Dim StartIndex As Integer = WorkingText.IndexOf(WorkingTag)
                    Dim TempText As String = WorkingText.Substring(StartIndex)
                    ' The length is measured from the tag start in TempText, so the first "]"
                    ' after the tag ends the result, not an earlier "]" in the text.
                    Return WorkingText.Substring(StartIndex + WorkingTag.Length, TempText.IndexOf("]") - WorkingTag.Length)
                End If
            End If
            Return Nothing
        End Function


        ''' <summary>
        ''' Looks for a ticket tag in the subject, then the plain-text body, then the HTML body, and
        ''' returns the matching work order, or Nothing when no tag is found.
        ''' </summary>
        Public Function Server_CheckIfRequestExistsOnDranoTro(ByVal MailMessage As Rebex.Mail.MailMessage) As Components.WorkOrder
            ' With Resume Next, an error such as a tag that is not a number skips the failing
            ' assignment and reaches Exit Function, so the function returns Nothing.
            On Error Resume Next
            Dim TagSubject As New Components.EmailManagement.EmailTagging(MailMessage.Subject, "dt-ticket-")
            Dim TagText As New Components.EmailManagement.EmailTagging(MailMessage.BodyText, "dt-ticket-")
            Dim TagHTML As New Components.EmailManagement.EmailTagging(MailMessage.BodyHtml, "dt-ticket-")
            Dim WorkingTag As String
            ' The first place where a tag is found wins, so a tag in the subject overrides any
            ' different tag quoted in the body.
            If TagSubject.TagFound = True Then 'Subject section of email
                WorkingTag = TagSubject.TagTicketNumber
            ElseIf TagText.TagFound = True Then 'Plain text
                WorkingTag = TagText.TagTicketNumber
            ElseIf TagHTML.TagFound = True Then 'HTML
                WorkingTag = TagHTML.TagTicketNumber
            Else : WorkingTag = Nothing
            End If
            If WorkingTag <> Nothing Then
                ' The tag text is converted to an Integer work-order number; the retrieved
                ' ReturnObject is cast straight to a WorkOrder.
                Server_CheckIfRequestExistsOnDranoTro = CType(Components.WorkOrderManagement.WorkOrder_Retrieve(CType(WorkingTag, Integer)).ReturnObject, Components.WorkOrder)
                Exit Function
            End If
            Server_CheckIfRequestExistsOnDranoTro = Nothing
        End Function

        ''' <summary>
        ''' Downloads one message, applies the exclusion rules, then either appends it as
        ''' correspondence to an existing tagged work order or creates a new work order. True tells
        ''' the caller the message counts as handled, so it may be deleted and cached; False leaves
        ''' it on the server to be retried.
        ''' </summary>
        Public Function Server_ConvertMessageToWorkOrder(ByVal MailBox As Object, ByVal MailServer As MailServer, ByVal MailMessageEnvelope As Object) As Boolean
            If Not MailMessageEnvelope Is Nothing Then
                Dim WorkingMessage As New MimeMessage
                Dim MemoryStream As New MemoryStream
                Dim WorkingMessageUniqueId As String = ""
                Select Case MailServer.MailAccountType

                    ' MailBox is late-bound: for IMAP the message is fetched by its UniqueId.
                    Case MailServer.AccountType.IMAP : MailBox.GetMessage(CType(MailMessageEnvelope, ImapMessageInfo).UniqueId, MemoryStream)
                        WorkingMessageUniqueId = CType(MailMessageEnvelope, ImapMessageInfo).UniqueId
                    ' POP3 fetches by SequenceNumber, which is valid only for this session, but
                    ' stores the UniqueId so the duplicate check below can compare across
                    ' sessions.
                    Case MailServer.AccountType.POP3 : MailBox.GetMessage(CType(MailMessageEnvelope, Pop3MessageInfo).SequenceNumber, MemoryStream)
                        WorkingMessageUniqueId = CType(MailMessageEnvelope, Pop3MessageInfo).UniqueId
                End Select
                ' GetMessage leaves the stream position at the end, so it is reset to 0 before the
                ' MIME parser reads it.
                MemoryStream.Position = 0
                WorkingMessage.Load(MemoryStream)
                Dim WorkingMailMessage As New Rebex.Mail.MailMessage(WorkingMessage)
                ' A message that meets the account's exclusion conditions is left on the server unconverted.
                If IsExcluded(MailServer, WorkingMailMessage) = True Then Return False
                Dim UpdateWorkOrder As Boolean = False

                'See if message already has been processed before:
                Dim ReturnResult As Components.Response
                Dim WorkOrder As Components.WorkOrder = Server_CheckIfRequestExistsOnDranoTro(WorkingMailMessage)
                ' An existing work order is updated instead of a new one created; UpdateWorkOrder
                ' chooses between WorkOrder_Edit and WorkOrder_Create below.
                If WorkOrder Is Nothing Then WorkOrder = New Components.WorkOrder Else UpdateWorkOrder = True
                ' Marks the work order as having new mail, both for new ones and for updated ones.
                WorkOrder.HighlightColor = "Bold"
                Try
                    'Process all attachments.
                    RaiseEvent OnUpdateStatus(MailServer, "Download attachments for: """ & WorkingMailMessage.Subject & """")
                    If Not WorkingMailMessage Is Nothing Then
                        If WorkingMailMessage.Attachments.Count > 0 Then
                            'Process any attachments
                            Dim AttachCounter As Integer
                            ' Each attachment has its own Try, so one attachment that cannot be
                            ' saved or uploaded is logged and skipped while the rest are still
                            ' processed.
                            For AttachCounter = 0 To WorkingMailMessage.Attachments.Count - 1
                                Try 'Added 10/18/07 to get around a problem upon processing certain attachments.
                                    Dim AttachMemoryStream As New MemoryStream
                                    Dim AttachLabel As Rebex.Mail.Attachment = WorkingMailMessage.Attachments(AttachCounter)
                                    WorkingMailMessage.Attachments(AttachCounter).Save(AttachMemoryStream)
                                    Dim Attachment As New Components.Attachment
                                    Attachment.Attachment_ByteData = AttachMemoryStream.ToArray
                                    Attachment.Attachment_FileExtension = dtFunctions.GetFileExtension(AttachLabel.FileName)
                                    ' The base name is the file name with the last occurrence of
                                    ' the extension string removed, so the extension is stored
                                    ' separately from the name.
                                    Attachment.Attachment_FileName = AttachLabel.FileName.Remove(AttachLabel.FileName.LastIndexOf(Attachment.Attachment_FileExtension), Attachment.Attachment_FileExtension.Length)
                                    Attachment.Attachment_ObjectType = TheObjectType.Correspondence
                                    Attachment.Attachment_Type = TheAttachmentType.ProblemNotice
                                    Try
                                        Dim UploadAttachment As Components.Response = Components.AttachmentManagement.Attachment_Upload(Attachment)
                                        If UploadAttachment.Response = TheRequestResponse.[True] Then
                                            Attachment.Attachment_GUID = UploadAttachment.ReturnGUID
                                            ' After a successful upload the bytes are dropped and
                                            ' only the returned GUID stays on the attachment, so
                                            ' the work order sent to the server refers to the
                                            ' stored file instead of carrying it.
                                            Attachment.Attachment_ByteData = Nothing
                                            WorkOrder.Attachments.Add(Attachment)
                                        Else
                                            Components.LogManagement.Log_CreateEntry("Email Receiver Error: Unable to process attachment """ & AttachLabel.FileName & """ for message """ & WorkingMailMessage.Subject & """ from " & WorkingMailMessage.From.Item(0).Address, "Email Receiver")
                                        End If
                                    Catch ex As Exception
                                        Components.LogManagement.Log_CreateEntry("Email Receiver Error: " & ex.Message & " " & ex.StackTrace & " " & ex.Source, "Email Receiver")
                                    End Try
                                    AttachMemoryStream.Close()
                                Catch ex As Exception
                                    Components.LogManagement.Log_CreateEntry("Email Receiver Error: " & ex.Message & " " & ex.StackTrace & " " & ex.Source, "Email Receiver")
                                End Try
                            Next
                        End If
                    End If

                    Dim BodyText As String = ""
                    ' Only the plain-text body is kept, passed through EncodeString; a message
                    ' with only an HTML body gets an empty correspondence body.
                    If WorkingMailMessage.BodyText <> "" Then BodyText = dtFunctions.EncodeString(WorkingMailMessage.BodyText)

                    Dim ResponseMessage As Components.Correspondence = New Components.Correspondence
                    ResponseMessage.Correspondence_Subject = WorkingMailMessage.Subject
                    ResponseMessage.Correspondence_Body = BodyText
                    If WorkingMailMessage.From.Count > 0 Then ResponseMessage.Correspondence_From = WorkingMailMessage.From.Item(0).Address
                    ResponseMessage.Correspondence_Sent = True
                    If Not WorkingMailMessage.Date Is Nothing Then ResponseMessage.Correspondence_Date = FormatDateTime(WorkingMailMessage.Date.LocalTime, DateFormat.GeneralDate)
                    ResponseMessage.Correspondence_UniqueId = WorkingMessageUniqueId

                    ' Recipient addresses are joined with ", " and no trailing separator; for a@x
                    ' and b@y the result is "a@x, b@y".
                    For Counter As Integer = 0 To WorkingMailMessage.To.Count - 1
                        If Counter = WorkingMailMessage.To.Count - 1 Then
                            ResponseMessage.Correspondence_To &= WorkingMailMessage.To.Item(Counter).Address
                        Else
                            ResponseMessage.Correspondence_To &= WorkingMailMessage.To.Item(Counter).Address & ", "
                        End If
                    Next

                    'Before adding, lets make sure we haven't already processed the correspondence....based on unique identifier.
                    If Not WorkOrder Is Nothing Then
                        ' A message whose UniqueId is already in the work order's correspondence
                        ' returns True at once, so the caller can cache or delete it without
                        ' adding it twice.
                        For Each Correspondence As Components.Correspondence In WorkOrder.Correspondence
                            If Correspondence.Correspondence_UniqueId = WorkingMessageUniqueId Then
                                Return True
                            End If
                        Next
                    End If

                    WorkOrder.Correspondence.Add(ResponseMessage)

                    ' Updating returns True only when WorkOrder_Edit reports True; otherwise
                    ' control leaves the Try and the function returns its default False, so the
                    ' message is retried next cycle.
                    If UpdateWorkOrder = True Then
                        'Update the existing work order on server.
                        Try
                            If Components.WorkOrderManagement.WorkOrder_Edit(WorkOrder).Response = TheRequestResponse.[True] Then Return True
                        Catch ex As Exception
                            Components.LogManagement.Log_CreateEntry("Email Receiver Error: Unable to submit message """ & WorkingMailMessage.Subject & """ from " & WorkingMailMessage.From.Item(0).Address, "Email Receiver")
                        End Try
                    Else  'Is New
                        WorkOrder.WoSummary = WorkingMailMessage.Subject
                        ' The length test uses the raw plain-text body, while the description
                        ' stores the encoded BodyText; bodies of 1000 characters or more are left
                        ' to the correspondence entry.
                        If WorkingMailMessage.BodyText.Length < 1000 Then WorkOrder.WoProblemDescription = BodyText Else WorkOrder.WoProblemDescription = "See correspondence for additional details."
                        WorkOrder.WoPriority = TheWorkOrderPriority.Medium
                        If Not WorkingMailMessage.Date Is Nothing Then WorkOrder.WoDateCreated = WorkingMailMessage.Date.LocalTime
                        WorkOrder.Path = MailServer.MailIncomingFolder
                        If WorkingMailMessage.From.Count > 0 Then
                            ' Server_GetRequesterByEmail always returns four elements, so indexes
                            ' 0 to 3 are present even when no user matches the sender.
                            Dim UserInformation() As String = Server_GetRequesterByEmail(WorkingMailMessage.From.Item(0).Address)
                            WorkOrder.WoRequester = UserInformation(0)
                            WorkOrder.WoCompany = UserInformation(1)
                            WorkOrder.WoDepartment = UserInformation(2)
                            WorkOrder.WoLocation = UserInformation(3)
                        End If
                        'Now create workorder on server.
                        Try : Dim WO As String = dtFunctions.GetSerializedClass(WorkOrder, WorkOrder.GetType)
                            ' The work order is serialized and deserialized first, and
                            ' WorkOrder_Create is called only when that round trip yields an
                            ' object, so a work order that cannot be serialized is never
                            ' submitted.
                            Dim newWO As Components.WorkOrder = dtFunctions.GetDeserializedClass(WO, WorkOrder.GetType)
                            If newWO Is Nothing = False Then
                                ' The original WorkOrder is sent, not the deserialized copy.
                                ReturnResult = Components.WorkOrderManagement.WorkOrder_Create(WorkOrder)
                            End If
                        Catch ex As Exception
                            Components.LogManagement.Log_CreateEntry("Email Receiver Error: Unable to submit message """ & WorkingMailMessage.Subject & """ from " & WorkingMailMessage.From.Item(0).Address, "Email Receiver")
                        End Try
                        ' ReturnResult stays Nothing when creation was skipped or threw, and that
                        ' is reported as False.
                        If Not ReturnResult Is Nothing Then
                            If ReturnResult.Response = TheRequestResponse.[True] Then
                                Return True
                            Else
                                Components.LogManagement.Log_CreateEntry("Email Receiver Error: Unable to submit message """ & WorkingMailMessage.Subject & """ from " & WorkingMailMessage.From.Item(0).Address, "Email Receiver")
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    End If

                Catch ex As Exception
                    Components.LogManagement.Log_CreateEntry("Email Receiver Error: " & ex.Message & " " & ex.StackTrace & " " & ex.Source, "Email Receiver")
                    Return False
                Finally
                    ' The Finally block runs on every return inside the Try, including the early
                    ' duplicate return, so the work order is always disposed.
                    WorkOrder.Dispose()
                    WorkOrder = Nothing
                End Try
            Else
                Return False
            End If
        End Function

        ''' <summary>
        ''' Returns the requester name, company, department and location for a sender address; when
        ''' no user is found, or the lookup fails, the name is the address itself and the other
        ''' three are empty.
        ''' </summary>
        Public Function Server_GetRequesterByEmail(ByVal Email As String) As String()
            Try
                Dim WorkingResponse As Components.Response = Components.UserManagement.User_Retrieve_ByEmail(Email)
                If WorkingResponse.Response = TheRequestResponse.[True] Then
                    Dim WorkingUser As Components.User = CType(WorkingResponse.ReturnObject, Components.User)
                    If Not WorkingUser Is Nothing Then
                        Return New String() {WorkingUser.User_Name, WorkingUser.User_Company, WorkingUser.User_Department, WorkingUser.User_Location}
                    Else
                        Return New String() {Email, "", "", ""}
                    End If
                Else
                    Return New String() {Email, "", "", ""}
                End If
            Catch ex As Exception
                Return New String() {Email, "", "", ""}
            End Try
        End Function

        ''' <summary>
        ''' Opens one mailbox, logs in and lets the protocol helper walk its messages, raising
        ''' EventMessageProcessed for each one into the matching handler below.
        ''' </summary>
        Public Sub Server_CheckMessages(ByVal EmailAccount As MailServer)
            Try
                Select Case EmailAccount.MailAccountType

                    Case MailServer.AccountType.POP3
                        RaiseEvent OnUpdateStatus(EmailAccount, "Connecting to " & EmailAccount.MailServer & " via port " & EmailAccount.MailServerPort.ToString)
                        Dim POP As New PopManagement
                        ' Status from the helper is relayed to OnUpdateStatus; the handler is
                        ' removed after Disconnect so the helper does not keep this plugin
                        ' referenced.
                        AddHandler POP.EventStatus, AddressOf UpdateInnerStatus
                        If POP.Connect(EmailAccount) = True Then
                            RaiseEvent OnUpdateStatus(EmailAccount, "Logging in to " & EmailAccount.MailServer & " via port " & EmailAccount.MailServerPort.ToString)
                            If POP.Login(EmailAccount) = True Then
                                AddHandler POP.EventMessageProcessed, AddressOf MailMessageProcessedPOP
                                ' A positive MailErrorIndex makes processing resume at the message
                                ' after it, up to MailEndIndex; otherwise 0 and 0 are passed as
                                ' the range.
                                If EmailAccount.MailErrorIndex > 0 Then
                                    POP.ProcessMessages(EmailAccount, EmailAccount.MailInboxPath, EmailAccount.MailErrorIndex + 1, EmailAccount.MailEndIndex)
                                Else
                                    POP.ProcessMessages(EmailAccount, EmailAccount.MailInboxPath, 0, 0)
                                End If
                                ' The per-message handler is attached only for the duration of
                                ' ProcessMessages, so messages are converted only after a
                                ' successful login.
                                RemoveHandler POP.EventMessageProcessed, AddressOf MailMessageProcessedPOP
                            End If
                            POP.Disconnect()
                        End If
                        RemoveHandler POP.EventStatus, AddressOf UpdateInnerStatus
                        POP = Nothing
                    Case MailServer.AccountType.IMAP
                        RaiseEvent OnUpdateStatus(EmailAccount, "Connecting to " & EmailAccount.MailServer & " via port " & EmailAccount.MailServerPort.ToString)
                        Dim IMAP As New ImapManagement
                        AddHandler IMAP.EventStatus, AddressOf UpdateInnerStatus
                        If IMAP.Connect(EmailAccount) = True Then
                            RaiseEvent OnUpdateStatus(EmailAccount, "Logging in to " & EmailAccount.MailServer & " via port " & EmailAccount.MailServerPort.ToString)
                            If IMAP.Login(EmailAccount) = True Then
                                AddHandler IMAP.EventMessageProcessed, AddressOf MailMessageProcessedIMAP
                                If EmailAccount.MailErrorIndex > 0 Then
                                    IMAP.ProcessMessages(EmailAccount, EmailAccount.MailInboxPath, EmailAccount.MailErrorIndex + 1, EmailAccount.MailEndIndex)
                                Else
                                    IMAP.ProcessMessages(EmailAccount, EmailAccount.MailInboxPath, 0, 0)
                                End If
                                RemoveHandler IMAP.EventMessageProcessed, AddressOf MailMessageProcessedIMAP
                            End If
                            IMAP.Disconnect()
                        End If
                        RemoveHandler IMAP.EventStatus, AddressOf UpdateInnerStatus
                        IMAP = Nothing

                End Select
            Catch ex As Exception
                ' Any error in connecting, logging in or processing ends this account's check
                ' here, so Server_CheckAccounts goes on to the next account.
                RaiseEvent OnUpdateStatus(EmailAccount, "Error while attempting to access the remote mailbox.")
                ' Overwrites the last slot of the log-entry array with a pipe-separated record of
                ' five fields: type, title, text, source and the current time.
                Settings.PluginCurrentLogEntries(Settings.PluginCurrentLogEntries.Length - 1) = "Error" & "|" & "Receive Error" & "|" & "Unable to receive messages from the mail server." & "|" & "Unknown" & "|" & Now()
            End Try
        End Sub

        ''' <summary>
        ''' Runs forever on the monitoring thread and ends only when Disable or Enable aborts it.
        ''' </summary>
        Public Sub Server_BeginMonitoring()
            Do While True
                ' With PluginMonitorIntervalRate 2 the thread waits 10 seconds before the first
                ' check, then checks all accounts, saves, and waits 2 minutes before looping.
                Threading.Thread.Sleep(Settings.PluginMonitorIntervalRate * 5000)
                Server_CheckAccounts()
                ' Saving after every cycle stores each account's updated message-ID cache, so
                ' restarted monitoring does not convert the same messages again.
                Settings_Save()
                Threading.Thread.Sleep(Settings.PluginMonitorIntervalRate * 60000)  'Sleep for minutes.
            Loop
        End Sub

        ''' <summary>
        ''' Runs one check cycle over every configured account, one after another.
        ''' </summary>
        Public Sub Server_CheckAccounts()

            ' A call made while a cycle is running returns without doing anything and without
            ' raising OnCheck.
            If Checking = False Then
                Checking = True
                RaiseEvent OnCheck(True)

                Dim AccountCount As Integer

                Try
                    ' An exception escaping one account stops the remaining accounts for this
                    ' cycle, but the flag reset and the OnCheck(False) below still run.
                    For AccountCount = 0 To Settings.PluginEmailAccounts.Count - 1
                        Dim WorkingAccount As MailServer = Settings.PluginEmailAccounts(AccountCount)
                        Server_CheckMessages(WorkingAccount)
                        WorkingAccount = Nothing
                    Next
                Catch ex As Exception

                End Try

                Checking = False

                RaiseEvent OnCheck(False)
            End If

        End Sub


        ''' <summary>
        ''' Turns an HTML body into plain text for rule matching: it keeps only what follows the
        ''' body tag, then applies a fixed series of regex replacements.
        ''' </summary>
        Public Function ConvertHTMLtoText(ByVal HTML As String) As String
            Dim WorkingText As String = HTML

            ' Only exactly lower-case "<body" or upper-case "<BODY" is recognised; for mixed case,
            ' or no body tag, the whole input is used.
            If WorkingText.IndexOf("<body") > -1 Then
                WorkingText = WorkingText.Substring(WorkingText.IndexOf("<body") + 5)
                WorkingText = WorkingText.Substring(WorkingText.IndexOf(">") + 1)
            ElseIf WorkingText.IndexOf("<BODY") > -1 Then
                WorkingText = WorkingText.Substring(WorkingText.IndexOf("<BODY") + 5)
                WorkingText = WorkingText.Substring(WorkingText.IndexOf(">") + 1)
            End If

            ' Patterns are regexes used in array order and paired by index with HTMLReplacement,
            ' so the two arrays must stay the same length and order; "</td><td>" becomes four
            ' spaces before the "</td>" rule can turn the closing tag into one space.
            Dim HTMLTags As String() = New String() {"<br />", "<br>", "<hr>", "<hr />", "</p>", "</td><td>", "</tr>", "</td>", "<([^<])*>", " ", "<", ">", "&", """", ChrW(&HAD), "&nbsp;", "&#8217;"}
            Dim HTMLReplacement As String() = New String() {"", "", "", "", "", "    ", "", " ", "", " ", "<", ">", "&", """", "-", "", "'"}
            Dim BeginLooping As Integer
            ' The catch-all pattern "<([^<])*>" comes after the specific tags, so any tag not
            ' listed earlier is removed entirely.
            For BeginLooping = 0 To HTMLTags.Length - 1
                Dim _Regex As New Regex(HTMLTags(BeginLooping), RegexOptions.IgnoreCase Or RegexOptions.Compiled)
                WorkingText = _Regex.Replace(WorkingText, HTMLReplacement(BeginLooping))
            Next

            Return WorkingText
        End Function

        ''' <summary>
        ''' Decides whether a message is skipped: in All mode every rule must match, in Any mode one
        ''' match is enough; no rules, a missing account or any exception means not excluded.
        ''' </summary>
        Public Function IsExcluded(ByVal EmailAccount As MailServer, ByVal MailMessage As Object) As Boolean
            Try
                If Not EmailAccount Is Nothing Then
                    Dim Condition As Boolean = True
                    For Each SearchRule As Accounts.Rule In EmailAccount.MailRules
                        ' The match mode is read for each rule, but its value does not change
                        ' inside the loop.
                        Select Case EmailAccount.MailConditionMatch
                            Case MailServer.AccountConditionMatch.All
                                If IsCondition(SearchRule, MailMessage) = False Then
                                    Condition = False
                                End If
                            Case MailServer.AccountConditionMatch.Any
                                If IsCondition(SearchRule, MailMessage) = True Then Return True
                        End Select
                    Next
                    ' Checked after the loop because with no rules Condition is still True, which
                    ' in All mode would otherwise exclude every message.
                    If EmailAccount.MailRules.Count = 0 Then Return False
                    If EmailAccount.MailConditionMatch = MailServer.AccountConditionMatch.All Then Return Condition Else Return False
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Tests one rule against one message field; an operand not handled here, or any exception,
        ''' gives False, so such a rule never matches.
        ''' </summary>
        Public Function IsCondition(ByVal Condition As Rule, ByVal MailMessage As Object) As Boolean
            Try
                Select Case Condition.RuleOperand
                    Case MailServer.AccountRuleOperand.Contains
                        Return dtFunctions.IsCriteriaInString(Condition.RuleCriteria, ReturnMailFieldValue(Condition.RuleField, MailMessage), False)
                    Case MailServer.AccountRuleOperand.DoesntContain
                        Return Not dtFunctions.IsCriteriaInString(Condition.RuleCriteria, ReturnMailFieldValue(Condition.RuleField, MailMessage), False)
                    Case MailServer.AccountRuleOperand.[Is]
                        ' Is and Isnt compare the whole field with the criteria after lower-casing
                        ' both, so "HELP" matches "help" but not "help me".
                        Return Condition.RuleCriteria.ToLower = ReturnMailFieldValue(Condition.RuleField, MailMessage).ToLower
                    Case MailServer.AccountRuleOperand.Isnt
                        Return Condition.RuleCriteria.ToLower <> ReturnMailFieldValue(Condition.RuleField, MailMessage).ToLower
                End Select
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Reads a field by the display name stored in the rule, through late binding on the
        ''' message object; an unknown field name returns Nothing.
        ''' </summary>
        Public Function ReturnMailFieldValue(ByVal Field As String, ByVal MailMessage As Object) As String
            Select Case Field
                Case "Subject" : Return CType(MailMessage.Subject, String)
                Case "Sender email" : Return CType(MailMessage.FromAddress, String)
                ' Body prefers the plain-text part and falls back to the HTML part converted by
                ' ConvertHTMLtoText; when both are empty the result is Nothing.
                Case "Body"
                    If Not MailMessage.BodyText = "" Then Return CType(MailMessage.BodyText, String)
                    If Not MailMessage.BodyHtml = "" Then Return ConvertHTMLtoText(CType(MailMessage.BodyHtml, String))
            End Select
        End Function

        ''' <summary>
        ''' Relay for the protocol helpers' EventStatus, so callers see one status stream per
        ''' account.
        ''' </summary>
        Public Sub UpdateInnerStatus(ByVal MailServer As MailServer, ByVal Message As String)
            RaiseEvent OnUpdateStatus(MailServer, Message)
        End Sub


        ''' <summary>
        ''' Handler for each IMAP message: it skips IDs already in the account's cache, converts the
        ''' rest, and on success deletes them from the server if configured and adds their ID to the
        ''' cache.
        ''' </summary>
        Public Sub MailMessageProcessedIMAP(ByVal MailBox As Imap, ByVal MailServer As MailServer, ByVal Message As ImapMessageInfo, ByVal Iteration As Integer, ByVal Count As Integer)
            If Message Is Nothing = False Then
                Dim MessageIdentifier As String
                Try
                    RaiseEvent OnUpdateStatus(MailServer, "Analyzing message " & Iteration.ToString & " of " & Count.ToString & ": """ & Message.Subject & """")
                    MessageIdentifier = Message.UniqueId
                    ' The cache lives on the account inside the settings, so it persists through
                    ' Settings_Save and keeps messages left on the server from being converted
                    ' again.
                    If MailServer.MailMessageIDCache.Contains(MessageIdentifier) = False Then

                        RaiseEvent OnUpdateStatus(MailServer, "Converting message " & Iteration.ToString & " of " & Count.ToString & ": """ & Message.Subject & """")
                        If Server_ConvertMessageToWorkOrder(MailBox, MailServer, Message) = True Then
                            ' Deletion happens only after a True result, so excluded or failed
                            ' messages stay on the server; IMAP deletes by UniqueId.
                            If MailServer.MailDeleteMessageOffServer = True Then
                                MailBox.DeleteMessage(MessageIdentifier)
                            End If
                            ' Checked again before adding so that the cache holds no duplicate
                            ' IDs.
                            If MailServer.MailMessageIDCache.Contains(MessageIdentifier) = False Then
                                MailServer.MailMessageIDCache.Add(MessageIdentifier)
                            End If
                        End If

                    End If
                Catch ex As Exception
                    RaiseEvent OnUpdateStatus(MailServer, "Error: " & ex.Message)
                End Try
            End If
        End Sub

        ''' <summary>
        ''' POP3 version of the IMAP handler, with the same cache, conversion and delete order.
        ''' </summary>
        Public Sub MailMessageProcessedPOP(ByVal MailBox As Pop3, ByVal MailServer As MailServer, ByVal Message As Pop3MessageInfo, ByVal Iteration As Integer, ByVal Count As Integer)
            If Message Is Nothing = False Then
                Dim MessageIdentifier As String
                Try
                    RaiseEvent OnUpdateStatus(MailServer, "Analyzing message " & Iteration.ToString & " of " & Count.ToString & ": """ & Message.Subject & """")
                    MessageIdentifier = Message.UniqueId
                    If MailServer.MailMessageIDCache.Contains(MessageIdentifier) = False Then

                        RaiseEvent OnUpdateStatus(MailServer, "Converting message " & Iteration.ToString & " of " & Count.ToString & ": """ & Message.Subject & """")
                        If Server_ConvertMessageToWorkOrder(MailBox, MailServer, Message) = True Then
                            If MailServer.MailDeleteMessageOffServer = True Then
                                ' POP3 deletes by the session's sequence number, while the cache
                                ' is keyed by UniqueId.
                                MailBox.Delete(Message.SequenceNumber)
                            End If
                            If MailServer.MailMessageIDCache.Contains(MessageIdentifier) = False Then
                                MailServer.MailMessageIDCache.Add(MessageIdentifier)
                            End If
                        End If

                    End If
                Catch ex As Exception
                    RaiseEvent OnUpdateStatus(MailServer, "Error: " & ex.Message)
                End Try
            End If
        End Sub

#End Region

#Region "    Methods     "

        ''' <summary>
        ''' Returns, as an ArrayList, the configured accounts that have MailSMTP set; the arguments
        ''' are not used.
        ''' </summary>
        Public Overrides Function SpecialMethod1(ByVal Arguments() As Object) As Object
            Dim AccountList As New ArrayList
            For Each MailServer As MailServer In Settings.PluginEmailAccounts
                If MailServer.MailSMTP = True Then AccountList.Add(MailServer)
            Next
            Return AccountList
        End Function

        Public Overrides Function SpecialMethod5(ByVal Arguments() As Object) As Object

            ' Single-line If with two statements per branch: it returns False and clears
            ' PluginExpired when RegistrationComplete is False, and otherwise sets PluginExpired
            ' and returns True.
            If Not RegistrationComplete(RegisteredProduct.EmailReceiver) Then PluginExpired = False : Return False Else PluginExpired = True : Return True
        End Function

        ''' <summary>
        ''' Shows the configuration window modally on this plugin instance, then saves whatever the
        ''' window changed in Settings.
        ''' </summary>
        Public Overrides Sub Configure()
            Dim ConfigurationWindow As New frmReceive
            ConfigurationWindow.Plugin = Me
            ConfigurationWindow.ShowDialog()
            Settings_Save()
        End Sub


        ''' <summary>
        ''' Stops monitoring by aborting the thread; it does nothing if no thread is running.
        ''' </summary>
        Public Overrides Sub Disable()
            If varCurrentIterationThread Is Nothing = False Then
                varCurrentIterationThread.Abort()
                varCurrentIterationThread = Nothing
                ' The aborted thread may have been in the middle of Server_CheckAccounts with
                ' Checking still True; without this reset, later cycles would always skip.
                Checking = False
            End If
        End Sub


        ''' <summary>
        ''' Restarts monitoring: any running thread is aborted and cleared first, so exactly one
        ''' monitoring thread is left afterwards.
        ''' </summary>
        Public Overrides Sub Enable()
            If varCurrentIterationThread Is Nothing = False Then
                varCurrentIterationThread.Abort()
                varCurrentIterationThread = Nothing
                Checking = False
            End If
            ' The new thread starts with the initial wait in Server_BeginMonitoring, so the first
            ' mailbox check comes only after that delay, not at once.
            varCurrentIterationThread = New Threading.Thread(AddressOf Server_BeginMonitoring)
            varCurrentIterationThread.SetApartmentState(Threading.ApartmentState.STA)
            varCurrentIterationThread.Start()
        End Sub

#End Region
    End Class
End Namespace
