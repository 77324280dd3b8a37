' Turns work-order events into queued e-mail and sends that queue over SMTP. Event-driven paths
' (creation, edits, bulletins, automation actions, password recovery) build one MailMessage per
' recipient and hand it to Send_Message(Email, ...), which appends it to the shared
' CurrentPendingNotifications list. NotificationThread is an endless timed loop that walks every
' work order, runs automation rules, sets overdue, submission and follow-up flags, then mails
' batched summaries to configured recipients. NotificationDispatchThread is a second endless loop
' that drains the pending list through SMTP and keeps failed messages for a later attempt. The
' threads and the event paths meet in that pending list and in the session settings.
Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Components
''' <summary>
''' Every member except GenerateWorkOrderDetails is Shared, so callers use the class without
''' creating an instance.
''' </summary>
Public Class NotificationManagement
    Inherits DataManagement

#Region "Notification Thread"
    ''' <summary>
    ''' Handles one work order during a timed pass: runs automation rules, then decides which of
    ''' three notification kinds it now qualifies for. Overdue and submission items are only
    ''' collected into the caller's caches for a batched summary, while follow-ups are mailed at
    ''' once. Each kind sets a sent flag in RelatedItems so it fires once per work order, and all
    ''' flag changes are saved by one WorkOrder_Edit at the end. The caches are filled in place; the
    ''' caller owns and disposes them.
    ''' </summary>
    Public Shared Sub NotificationAndAutomationWorkSubroutine(ByVal WorkOrder As WorkOrder, ByRef TempCache_OverdueItems As ObjectBaseCollection, ByRef TempCache_NewSubmissionItems As ObjectBaseCollection, ByRef TempCache_FollowUpItems As ObjectBaseCollection)
        'Conduct automation
        Try
            ' Automation runs unless RelatedItems marks the order excluded; any exception from the
            ' rule engine is swallowed so the notification checks below still run.
            If WorkOrder.RelatedItems("Automation_Exclude") <> "True" Then
                DranoTro.Session.ManagementService.Rule_CheckConditions(WorkOrder, True)
            End If
        Catch ex As Exception
        End Try

        'Conduct notifications...
        Try
            ' Tracks whether any sent flag changed, so the work order is written back only when
            ' needed.
            Dim Modified As Boolean = False

            ' Index 2 gates the overdue check, which requires the order not to be in the closure
            ' status, not to be flagged already, and to have a due date.
            If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(2) Then
                If WorkOrder.WoStatus <> DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus AndAlso WorkOrder.RelatedItems("WorkOrder_Overdue_Notification_Sent") <> "True" AndAlso WorkOrder.WoDateDue <> Nothing Then
                    ' The due date must parse as a date and lie in the past; a due date of
                    ' yesterday qualifies, while an unparsable value is skipped without error.
                    If IsDate(WorkOrder.WoDateDue) AndAlso CDate(WorkOrder.WoDateDue) < Now() Then
                        WorkOrder.RelatedItems("WorkOrder_Overdue_Notification_Sent") = "True"

                        ' Queued for the summary mailed after the whole pass, not mailed now.
                        TempCache_OverdueItems.Add(WorkOrder)

                        Modified = True
                    End If
                End If
            End If

            ' Index 3 gates the new-submission check, which looks only at orders never flagged for
            ' it and having a creation date.
            If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(3) Then
                If WorkOrder.RelatedItems("WorkOrder_Submission_Notification_Sent") <> "True" AndAlso WorkOrder.DateCreated <> Nothing Then
                    Dim DailyWorkOrder As New Rule
                    ' Asks Rule.IsMatch_Date to compare DateCreated with the moment seven days
                    ' before now using the MoreThan operator; the threshold is passed as text
                    ' produced by DateTime.ToString.
                    Dim FoundWorkOrder As Boolean = DailyWorkOrder.IsMatch_Date(RuleCondition.ConditionOperatorType.MoreThan, WorkOrder.DateCreated, (Now.Subtract(New TimeSpan(7, 0, 0, 0))).ToString)

                    If FoundWorkOrder Then
                        WorkOrder.RelatedItems("WorkOrder_Submission_Notification_Sent") = "True"

                        TempCache_NewSubmissionItems.Add(WorkOrder)

                        Modified = True
                    End If
                End If
            End If

            ' Index 4 gates follow-ups: the order must be in the closure status, pass
            ' IsWorkOrderXDaysOldCompleted for the configured follow-up day count, and not be
            ' flagged yet.
            If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(4) Then
                If WorkOrder.WoStatus = DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus AndAlso WorkOrder.IsWorkOrderXDaysOldCompleted(DranoTro.Session.Server.CurrentSession.Settings_FollowUp_Days) AndAlso WorkOrder.RelatedItems("WorkOrder_FollowUp_Notification_Sent") <> "True" Then
                    WorkOrder.RelatedItems("WorkOrder_FollowUp_Notification_Sent") = "True"

                    TempCache_FollowUpItems.Add(WorkOrder)

                    Modified = True

                    ' Unlike overdue and submission items, the follow-up mail is queued
                    ' immediately for this single order; its cache entry is used by the caller
                    ' only for disposal.
                    Send_WorkOrderFollowUpNotification(WorkOrder)
                End If
            End If

            If Modified = True Then
                ' Saves the sent flags, so later passes, which reload each order from storage,
                ' skip notifications already raised.
                Components.WorkOrderManagement.WorkOrder_Edit(WorkOrder)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Background loop that never returns: each pass waits the configured delay, then, if
    ''' automation is enabled, loads every work order by identifier, runs
    ''' NotificationAndAutomationWorkSubroutine on it and finally mails the batched submission and
    ''' overdue summaries. Exceptions are logged and the loop starts a new pass.
    ''' </summary>
    Public Shared Sub NotificationThread()
        ' The three caches are created fresh at the start of each pass and released in Finally, so
        ' each summary contains only orders found in that pass.
        Dim TempCache_OverdueItems As ObjectBaseCollection = Nothing
        Dim TempCache_NewSubmissionItems As ObjectBaseCollection = Nothing
        Dim TempCache_FollowUpItems As ObjectBaseCollection = Nothing

        Do
            Dim WorkOrders() As String = Nothing

            Try
                ' Settings_Email_DispatchDelay is in minutes; multiplying by 60000 gives
                ' milliseconds, so a setting of 5 yields 300000 ms.
                Dim DispatchDelay As Integer = 60000 * DranoTro.Session.Server.CurrentSession.Settings_Email_DispatchDelay

                ' Publishes the next run time as a status setting; dividing by 1000 converts back
                ' to seconds, so a setting of 5 shows now plus 300 seconds.
                DranoTro.Session.Server.CurrentSession.SetSettings("Automation_Run", "Next automation run will occur on: " & Now.Add(New TimeSpan(0, 0, CInt(DispatchDelay / 1000))).ToString)

                Threading.Thread.Sleep(DispatchDelay)

                If DranoTro.Session.Server.CurrentSession.Settings_AutomationEnabled Then
                    DranoTro.Session.Server.CurrentSession.SetSettings("Automation_Run", "Running automation...")

                    ' Only identifiers are fetched up front; each full work order is loaded one at
                    ' a time below, so the orders are not all held in memory at once.
                    WorkOrders = Components.ObjectManagement.Objects_RetrieveIdentifiersOnly(TheObjectType.WorkOrder)

                    ' Exit Try still runs the Finally block, which skips the caches while they are
                    ' still Nothing.
                    If WorkOrders Is Nothing Then Exit Try

                    TempCache_OverdueItems = New ObjectBaseCollection
                    TempCache_NewSubmissionItems = New ObjectBaseCollection
                    TempCache_FollowUpItems = New ObjectBaseCollection

                    For Each SubmittedWorkOrder As String In WorkOrders
                        ' Retrieval is by the Identifier field; the ReturnObject is cast to
                        ' WorkOrder and may be Nothing, which is checked below.
                        Dim WorkOrder As WorkOrder = CType(Components.ObjectManagement.Objects_RetrieveObject(New Fields.Field("Identifier", SubmittedWorkOrder), TheObjectType.WorkOrder).ReturnObject, WorkOrder)

                        ' The setting is re-read for every order, so switching automation off
                        ' mid-pass makes the remaining identifiers be stepped through without
                        ' processing, only updating the status text.
                        If DranoTro.Session.Server.CurrentSession.Settings_AutomationEnabled Then
                            If WorkOrder IsNot Nothing Then
                                NotificationAndAutomationWorkSubroutine(WorkOrder, TempCache_OverdueItems, TempCache_NewSubmissionItems, TempCache_FollowUpItems)
                            End If

                            ' Pauses after every processed identifier, one second for SQLite and
                            ' half a second otherwise; for example 120 orders on SQLite add at
                            ' least two minutes to a pass.
                            If DataProvider() = DBProvider.SQLitePlatform Then
                                Threading.Thread.Sleep(1000)
                            Else
                                Threading.Thread.Sleep(500)
                            End If
                        Else
                            DranoTro.Session.Server.CurrentSession.SetSettings("Automation_Run", "Automation and notification subsystems disabled")
                        End If

                        ' Drops the local reference; orders placed in a cache stay alive until the
                        ' Finally block disposes them.
                        WorkOrder = Nothing
                    Next

                    'Dispatch notification messages
                    Send_WorkOrderSubmissionNotification(TempCache_NewSubmissionItems)
                    ' Both summary senders return at once for an empty collection, so a pass with
                    ' no qualifying orders mails nothing.
                    Send_WorkOrderOverdueNotification(TempCache_OverdueItems)

                    WorkOrders = Nothing
                Else
                    ' Reached when automation is off at the start of a pass; the next iteration
                    ' still waits the full delay before checking again.
                    DranoTro.Session.Server.CurrentSession.SetSettings("Automation_Run", "Automation and notification subsystems disabled")
                End If
            Catch ex As Exception
                ' A logged error ends only the current pass; the Do loop then continues with a new
                ' delay.
                GenerateSystemLogEntry(ex)
            Finally
                WorkOrders = Nothing

                'Dispose of caches
                If TempCache_OverdueItems IsNot Nothing Then
                    ' Cached work orders were kept alive for the summary mails, whose text has
                    ' already been built by this point, so they are disposed here.
                    For Each CachedWorkOrder As WorkOrder In TempCache_OverdueItems
                        CachedWorkOrder.Dispose()
                        CachedWorkOrder = Nothing
                    Next

                    TempCache_OverdueItems.Clear()
                    TempCache_OverdueItems = Nothing
                End If

                If TempCache_NewSubmissionItems IsNot Nothing Then
                    For Each CachedWorkOrder As WorkOrder In TempCache_NewSubmissionItems
                        CachedWorkOrder.Dispose()
                        CachedWorkOrder = Nothing
                    Next

                    TempCache_NewSubmissionItems.Clear()
                    TempCache_NewSubmissionItems = Nothing
                End If

                If TempCache_FollowUpItems IsNot Nothing Then
                    For Each CachedWorkOrder As WorkOrder In TempCache_FollowUpItems
                        CachedWorkOrder.Dispose()
                        CachedWorkOrder = Nothing
                    Next

                    TempCache_FollowUpItems.Clear()
                    TempCache_FollowUpItems = Nothing
                End If

                ' Forces a full garbage collection at the end of every pass, whether the pass
                ' succeeded or failed.
                GC.Collect()
            End Try
        Loop
    End Sub

    ''' <summary>
    ''' Second background loop that empties the shared pending list: on each pass it tries to send
    ''' every queued MailMessage over SMTP, removes and disposes those that were sent, and leaves
    ''' failed ones queued for the next attempt.
    ''' </summary>
    Public Shared Sub NotificationDispatchThread()
        Do
            Dim DeleteCache As New ArrayList

            Try
                ' Iterates over a Clone of the shared list, so Add calls from other threads and
                ' the Remove calls below do not disturb this enumeration.
                For Each NotificationMessage As Net.Mail.MailMessage In DranoTro.Session.Server.CurrentPendingNotifications.Clone
                    Try
                        ' Send_Message(MailMessage) returns the string True on success and an
                        ' exception message otherwise; only an exact True marks a message for
                        ' removal.
                        If CStr(Send_Message(NotificationMessage)) = "True" Then
                            DeleteCache.Add(NotificationMessage)
                        End If
                    Catch ex As Exception
                    End Try
                Next

                ' Each sent message is removed from the shared list and then disposed; the Finally
                ' disposes it even if Remove throws.
                For Each NotificationMessage As Net.Mail.MailMessage In DeleteCache
                    Try
                        DranoTro.Session.Server.CurrentPendingNotifications.Remove(NotificationMessage)
                    Catch ex As Exception
                    Finally
                        ' Disposing releases the message's resources once it has left the pending
                        ' list.
                        NotificationMessage.Dispose()
                        NotificationMessage = Nothing
                    End Try
                Next

                ' The five-second pause follows each full pass, so a failing message is retried
                ' roughly every five seconds plus the time spent sending.
                Threading.Thread.Sleep(5000)
            Catch ex As Exception
                GenerateSystemLogEntry(ex)
            Finally
                DeleteCache.Clear()
                DeleteCache = Nothing
            End Try
        Loop
    End Sub
#End Region

    ''' <summary>
    ''' Sends one message of every notification type for a synthetic work order, without checking
    ''' which types are enabled, so mail settings and templates can be exercised. Requester and
    ''' technician are set to the configured sender address, so the requester- and
    ''' technician-directed messages go there, while the two summaries go to their configured
    ''' recipients.
    ''' </summary>
    Public Shared Sub TestNotificationSubsystems()

        Dim WorkOrder As New WorkOrder
        WorkOrder.Identifier = 1

        ' Fills every text, yes/no, number and node field with the field's Field_Name, so each
        ' expanded template shows which field a value came from.
        For Each FieldDefinition As Fields.FieldDefinition In FieldManagement.CachedObjects(TheObjectType.WorkOrder)
            Select Case FieldDefinition.Field_DataType
                Case TheDataType.Text_Multiple_Line
                    WorkOrder.ObjectFieldCollection(FieldDefinition.Field_ReferenceName).Field_Value = FieldDefinition.Field_Name
                Case TheDataType.Text_Single_Line
                    WorkOrder.ObjectFieldCollection(FieldDefinition.Field_ReferenceName).Field_Value = FieldDefinition.Field_Name
                Case TheDataType.Text_YesNo
                    WorkOrder.ObjectFieldCollection(FieldDefinition.Field_ReferenceName).Field_Value = FieldDefinition.Field_Name
                Case TheDataType.Number
                    WorkOrder.ObjectFieldCollection(FieldDefinition.Field_ReferenceName).Field_Value = FieldDefinition.Field_Name
                Case TheDataType.Node_Variable
                    WorkOrder.ObjectFieldCollection(FieldDefinition.Field_ReferenceName).Field_Value = FieldDefinition.Field_Name
            End Select
        Next

        ' With the sender address as requester and technician, the requester and technician
        ' lookups either resolve to a user with that address or fall back to using it as a raw
        ' address.
        WorkOrder.WoRequester = DranoTro.Session.Server.CurrentSession.Settings_Email_Email
        WorkOrder.WoTechnician.Add(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

        Dim TempNewItems As ObjectBaseCollection = New ObjectBaseCollection
        TempNewItems.Add(WorkOrder)

        Send_WorkOrderCompletionNotification(WorkOrder)

        Send_WorkOrderAssignmentNotification(WorkOrder)

        Send_WorkOrderUpdateNotification(WorkOrder)
        'SPECIAL NOTIFICATIONS

        Send_WorkOrderSubmissionReceipt(WorkOrder)

        ' Sends only if a user with the configured sender address exists, and that mail carries
        ' the user's stored password like any other recovery message.
        Send_PasswordRecoveryNotification(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

        ' Besides queuing mail, this call creates a follow-up record through FollowUpManagement
        ' whenever the message gets a recipient.
        Send_WorkOrderFollowUpNotification(WorkOrder)

        'CHECKED EVENTS

        Send_WorkOrderSubmissionNotification(TempNewItems)

        ' The single-item collection is passed to both summary senders, which mail the configured
        ' recipients of each type.
        Send_WorkOrderOverdueNotification(TempNewItems)
    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Picks subject text in order: an explicit CustomSubject, the configured Notification's
    ''' subject, then the type's default, and expands it with Notification.GenerateRuntimeText for
    ''' the work order, which is Nothing for summary and bulletin types. VB compares a string with
    ''' Nothing as with an empty string, so an empty custom subject also falls through to the
    ''' configured one.
    ''' </summary>
    Public Shared Function GenerateRuntimeSubject(ByVal NotificationType As TheNotificationType, ByVal WorkOrder As WorkOrder, Optional ByVal CustomSubject As String = Nothing) As String
        Dim Notification As Notification = DranoTro.Session.Server.CurrentSession.Notifications.Item(NotificationType)

        Dim GenSubject As String

        If CustomSubject = Nothing Then
            If Notification IsNot Nothing Then
                GenSubject = Notification.NotificationSubject
            Else
                GenSubject = Components.Notification.GetDefaultSubjectLine(NotificationType)
            End If
        Else
            GenSubject = CustomSubject
        End If

        Dim FinishedSubject As String = Components.Notification.GenerateRuntimeText(GenSubject, NotificationType, WorkOrder, Nothing)

        Return FinishedSubject
    End Function

    ''' <summary>
    ''' Chooses body text in the same order as GenerateRuntimeSubject but passes it through
    ''' dtFunctions.DecodeString before expansion, so stored, default and custom bodies are all
    ''' treated as encoded text; subjects are not decoded.
    ''' </summary>
    Public Shared Function GenerateRuntimeBody(ByVal NotificationType As TheNotificationType, ByVal WorkOrder As WorkOrder, Optional ByVal CustomBody As String = Nothing) As String
        Dim Notification As Notification = DranoTro.Session.Server.CurrentSession.Notifications.Item(NotificationType)
        Dim GenBody As String

        If CustomBody = Nothing Then
            If Notification IsNot Nothing Then
                GenBody = Notification.NotificationBody
            Else
                GenBody = Components.Notification.GetDefaultBodyLine(NotificationType)
            End If
        Else
            GenBody = CustomBody
        End If

        Dim FinishedBody As String = Components.Notification.GenerateRuntimeText(dtFunctions.DecodeString(GenBody), NotificationType, WorkOrder, Nothing)

        Return FinishedBody
    End Function

    ''' <summary>
    ''' Instance method, unlike the rest of the class, and declared without a return type, so it
    ''' returns Object. Builds the same ID/Path table as Generate_WorkorderSubmissionDetails but
    ''' from an ArrayList; Temp starts as Nothing, which &amp;= treats as an empty string.
    ''' </summary>
    Public Function GenerateWorkOrderDetails(ByVal WorkOrders As ArrayList)
        Dim Temp As String

        Temp &= "ID:            Path:" & vbCrLf & vbCrLf

        For Each WorkOrder As WorkOrder In WorkOrders
            Temp &= WorkOrder.Identifier & "            " & WorkOrder.Path & vbCrLf
        Next

        Return Temp
    End Function
#End Region

    ''' <summary>
    ''' Called with the saved and the prior state of an edited order. On Error Resume Next lets each
    ''' of the three checks run even if an earlier one raises.
    ''' </summary>
    Public Shared Sub CheckForNotifications_UpdateMade(ByVal UpdatedWorkOrder As WorkOrder, ByVal PreviousWorkOrder As WorkOrder)
        On Error Resume Next

        ' Index 1 gates completion mail, sent only on the transition into the closure status: the
        ' prior state was not closed and the new one is. Plain And evaluates every operand, unlike
        ' AndAlso.
        If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(1) Then
            If PreviousWorkOrder IsNot Nothing Then
                If PreviousWorkOrder.WoStatus <> DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus And UpdatedWorkOrder.WoStatus = DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus And PreviousWorkOrder.WoRequester IsNot Nothing Then

                    Send_WorkOrderCompletionNotification(UpdatedWorkOrder)
                End If
            End If
        End If

        If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(0) Then
            ' Index 0 gates assignment mail; passing the prior state makes
            ' Send_WorkOrderAssignmentNotification mail only technicians who were not assigned
            ' before.
            Send_WorkOrderAssignmentNotification(UpdatedWorkOrder, PreviousWorkOrder)
        End If

        ' Index 6 gates update mail, which goes to every current technician on each edit, with no
        ' comparison to the prior state.
        If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(6) Then
            Send_WorkOrderUpdateNotification(UpdatedWorkOrder)
        End If
    End Sub

    ''' <summary>
    ''' Called for a newly created order: sends the submitter a receipt, sends completion mail if
    ''' the order is created already in the closure status with a requester, and mails every
    ''' assigned technician since there is no prior state.
    ''' </summary>
    Public Shared Sub CheckForNotifications(ByVal NewWorkOrder As WorkOrder)
        If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(5) Then
            Send_WorkOrderSubmissionReceipt(NewWorkOrder)
        End If

        If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(1) Then
            If NewWorkOrder IsNot Nothing Then
                If NewWorkOrder.WoStatus = DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus AndAlso NewWorkOrder.WoRequester IsNot Nothing Then

                    Send_WorkOrderCompletionNotification(NewWorkOrder)
                End If
            End If
        End If

        If DranoTro.Session.Server.CurrentSession.Notifications.IsEnabled(0) Then
            Send_WorkOrderAssignmentNotification(NewWorkOrder)
        End If
    End Sub


#Region "Core Notifications"

    ''' <summary>
    ''' Mails the requester that the order is closed. When WoRequester resolves to a User, the
    ''' completion tokens such as [REQUESTER], [EMAIL] and [ID] are filled in; otherwise WoRequester
    ''' is used directly as an address and those tokens are left as written.
    ''' </summary>
    Public Shared Sub Send_WorkOrderCompletionNotification(ByVal WorkOrder As WorkOrder)
        Try
            If WorkOrder IsNot Nothing Then
                Dim Notification_Completion As New System.Net.Mail.MailMessage

                Notification_Completion.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderCompletion, WorkOrder)
                Notification_Completion.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderCompletion, WorkOrder)
                Notification_Completion.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                Dim Requester As User = CType(UserManagement.User_Retrieve(WorkOrder.WoRequester).ReturnObject, User)

                If Requester IsNot Nothing Then
                    Notification_Completion.Subject = Generate_WorkOrderCompletionDetails(Notification_Completion.Subject, WorkOrder, Requester)
                    Notification_Completion.Body = Generate_WorkOrderCompletionDetails(Notification_Completion.Body, WorkOrder, Requester)

                    Send_Message(Requester, Notification_Completion)

                    ' Send_Message has already added the user's address to the message's To list,
                    ' so the User object is no longer needed here.
                    Requester.Dispose()
                    Requester = Nothing
                Else
                    Send_Message(WorkOrder.WoRequester, Notification_Completion)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mails each technician on the order, building one MailMessage per technician because
    ''' Send_Message adds the recipient to the message's To list and queues that same object, so a
    ''' shared message would gather every address. With PreviousWorkOrder given, a technician
    ''' already in its list is skipped.
    ''' </summary>
    Public Shared Sub Send_WorkOrderAssignmentNotification(ByVal WorkOrder As WorkOrder, Optional ByVal PreviousWorkOrder As WorkOrder = Nothing)
        Try
            For Each Technician As String In WorkOrder.WoTechnician.Technicians

                Dim Notification_Assignment As New System.Net.Mail.MailMessage

                Notification_Assignment.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderAssignment, WorkOrder)
                Notification_Assignment.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderAssignment, WorkOrder)
                Notification_Assignment.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                Dim Assignee As User = CType(UserManagement.User_Retrieve(Technician).ReturnObject, User)

                If Assignee IsNot Nothing Then
                    ' Array.IndexOf returns -1 when the name is absent, so the test means not
                    ' assigned before; for example previous {t1, t2} and current {t2, t3} mails
                    ' only t3.
                    If PreviousWorkOrder Is Nothing OrElse Array.IndexOf(PreviousWorkOrder.WoTechnician.Technicians, Technician) <= -1 Then
                        Send_Message(Assignee, Notification_Assignment)
                        Assignee.Dispose()
                        Assignee = Nothing
                    End If
                ElseIf PreviousWorkOrder Is Nothing OrElse Array.IndexOf(PreviousWorkOrder.WoTechnician.Technicians, Technician) <= -1 Then
                    Send_Message(Technician, Notification_Assignment)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same per-technician pattern as assignment mail but without the prior-state filter, so every
    ''' technician on the order is mailed.
    ''' </summary>
    Public Shared Sub Send_WorkOrderUpdateNotification(ByVal WorkOrder As WorkOrder)
        Try
            For Each Technician As String In WorkOrder.WoTechnician.Technicians

                Dim Notification_Update As New System.Net.Mail.MailMessage

                Notification_Update.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderUpdate, WorkOrder)
                Notification_Update.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderUpdate, WorkOrder)
                Notification_Update.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                Dim Assignee As User = CType(UserManagement.User_Retrieve(Technician).ReturnObject, User)

                If Assignee IsNot Nothing Then
                    Send_Message(Assignee, Notification_Update)
                    Assignee.Dispose()
                    Assignee = Nothing
                Else
                    Send_Message(Technician, Notification_Update)
                End If
            Next
        Catch ex As Exception
        End Try
    End Sub

#End Region

#Region "Special Notifications"

    ''' <summary>
    ''' Sends the submitter a receipt, resolving WoRequester to a User when possible and otherwise
    ''' using it as an address; an order with no requester gets no receipt.
    ''' </summary>
    Public Shared Sub Send_WorkOrderSubmissionReceipt(ByVal WorkOrder As WorkOrder)
        Try
            If WorkOrder IsNot Nothing Then
                Dim Notification_Receipt As New System.Net.Mail.MailMessage

                Notification_Receipt.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderSubmissionReceipt, WorkOrder)
                Notification_Receipt.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderSubmissionReceipt, WorkOrder)
                Notification_Receipt.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                If WorkOrder.WoRequester <> Nothing Then
                    Dim User As User = CType(UserManagement.User_Retrieve(WorkOrder.WoRequester).ReturnObject, User)

                    If User IsNot Nothing Then
                        Send_Message(User, Notification_Receipt)
                        User.Dispose()
                        User = Nothing
                    Else
                        Send_Message(WorkOrder.WoRequester, Notification_Receipt)
                    End If
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Looks up the user by e-mail and mails them their stored password, using the default
    ''' password-recovery templates rather than configured ones. An empty password is shown as
    ''' [Blank Password], and nothing is sent when the lookup response is not True.
    ''' </summary>
    Public Shared Sub Send_PasswordRecoveryNotification(ByVal Email As String)
        Try
            Dim Response As Response = UserManagement.User_Retrieve_ByEmail(Email)

            If Response.Response = TheRequestResponse.[True] Then
                Dim User As User = CType(Response.ReturnObject, User)

                If User IsNot Nothing Then
                    Dim Subject As String = dtFunctions.DecodeString(Notification.GetDefaultSubjectLine(TheNotificationType.PasswordRecoveryNotification))
                    Dim Body As String = dtFunctions.DecodeString(Notification.GetDefaultBodyLine(TheNotificationType.PasswordRecoveryNotification))

                    Dim SPassword As String

                    If User.User_Password = "" Then
                        SPassword = "[Blank Password]"
                    Else
                        SPassword = User.User_Password
                    End If


                    ' String.Replace is case-sensitive, so the upper- and lower-case forms of each
                    ' token are replaced separately; mixed-case forms such as [User] stay
                    ' unchanged.
                    Subject = Subject.Replace("[PASSWORD]", SPassword)
                    Subject = Subject.Replace("[USER]", User.User_Name)

                    Body = Body.Replace("[PASSWORD]", SPassword)
                    Body = Body.Replace("[USER]", User.User_Name)

                    Subject = Subject.Replace("[password]", SPassword)
                    Subject = Subject.Replace("[user]", User.User_Name)

                    Body = Body.Replace("[password]", SPassword)
                    Body = Body.Replace("[user]", User.User_Name)

                    Dim Notification_Message As New System.Net.Mail.MailMessage
                    Notification_Message.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)
                    Notification_Message.Body = Body
                    Notification_Message.Subject = Subject

                    Send_Message(User, Notification_Message)

                    User.Dispose()
                    User = Nothing
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Mails the requester a follow-up for a closed order, then records it as a FollowUp when the
    ''' message actually received a recipient.
    ''' </summary>
    Public Shared Sub Send_WorkOrderFollowUpNotification(ByVal WorkOrder As WorkOrder)
        Try
            If WorkOrder IsNot Nothing Then
                Dim Notification_FollowUp As New System.Net.Mail.MailMessage

                Notification_FollowUp.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderFollowUp, WorkOrder)
                Notification_FollowUp.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderFollowUp, WorkOrder)
                Notification_FollowUp.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                Dim Requester As User = CType(UserManagement.User_Retrieve(WorkOrder.WoRequester).ReturnObject, User)

                If Requester IsNot Nothing Then
                    Send_Message(Requester, Notification_FollowUp)
                    Requester.Dispose()
                    Requester = Nothing
                Else
                    Send_Message(WorkOrder.WoRequester, Notification_FollowUp)
                End If

                ' Each follow-up mailed is kept, with its subject and message, for Configure Follow-ups.
                If Notification_FollowUp.To.Count > 0 Then
                    ' To.Count is above zero only when Send_Message accepted a valid address; at
                    ' that point the message is queued, not yet sent over SMTP. The body is stored
                    ' encoded with dtFunctions.EncodeString.
                    Dim FollowUp As FollowUp = WorkOrder.GenerateFollowUp
                    FollowUp.FollowUp_Summary = Notification_FollowUp.Subject
                    FollowUp.FollowUp_Message = dtFunctions.EncodeString(Notification_FollowUp.Body)
                    FollowUpManagement.FollowUp_Create(FollowUp)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Sends one summary of newly submitted orders to each recipient configured for the submission
    ''' notification. Each recipient entry is split on the pipe character and its first part is used
    ''' as a user name; entries that do not resolve to a User are skipped, and nothing is sent when
    ''' the collection is Nothing or empty or the notification is not configured.
    ''' </summary>
    Public Shared Sub Send_WorkOrderSubmissionNotification(ByVal WorkOrderCollection As ObjectBaseCollection)
        Try
            'Check for submissions
            If WorkOrderCollection IsNot Nothing AndAlso WorkOrderCollection.Count > 0 Then

                Dim Notification As Notification = DranoTro.Session.Server.CurrentSession.Notifications.Item(TheNotificationType.WorkOrderSubmission)

                If Notification IsNot Nothing Then
                    For Each NotificationRecipient As String In Notification.NotificationRecipients
                        Dim RecipientInfo() As Object = CType(NotificationRecipient, String).Split("|")

                        If RecipientInfo IsNot Nothing Then
                            Dim User As User = CType(UserManagement.User_Retrieve(RecipientInfo(0).ToString()).ReturnObject, User)

                            If User IsNot Nothing Then
                                Dim Notification_Submission As New System.Net.Mail.MailMessage

                                ' Rendered with no work order because the summary covers many; the
                                ' per-recipient and per-batch tokens are substituted below.
                                Notification_Submission.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderSubmission, Nothing)
                                Notification_Submission.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderSubmission, Nothing)
                                Notification_Submission.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                                ' [ADMINISTRATOR] and [USER] both become the recipient's name,
                                ' [SUBMISSIONTOTAL] the number of orders (3 for a batch of three)
                                ' and [INCOMING] the ID/Path table; each token is replaced in
                                ' upper and lower case, in subject and body.
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[ADMINISTRATOR]", User.User_Name)
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[USER]", User.User_Name)
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[SUBMISSIONTOTAL]", WorkOrderCollection.Count)
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[INCOMING]", Generate_WorkorderSubmissionDetails(WorkOrderCollection))

                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[administrator]", User.User_Name)
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[user]", User.User_Name)
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[submissiontotal]", WorkOrderCollection.Count)
                                Notification_Submission.Subject = Notification_Submission.Subject.Replace("[incoming]", Generate_WorkorderSubmissionDetails(WorkOrderCollection))

                                Notification_Submission.Body = Notification_Submission.Body.Replace("[ADMINISTRATOR]", User.User_Name)
                                Notification_Submission.Body = Notification_Submission.Body.Replace("[USER]", User.User_Name)
                                Notification_Submission.Body = Notification_Submission.Body.Replace("[SUBMISSIONTOTAL]", WorkOrderCollection.Count)
                                Notification_Submission.Body = Notification_Submission.Body.Replace("[INCOMING]", Generate_WorkorderSubmissionDetails(WorkOrderCollection))

                                Notification_Submission.Body = Notification_Submission.Body.Replace("[administrator]", User.User_Name)
                                Notification_Submission.Body = Notification_Submission.Body.Replace("[user]", User.User_Name)
                                Notification_Submission.Body = Notification_Submission.Body.Replace("[submissiontotal]", WorkOrderCollection.Count)
                                Notification_Submission.Body = Notification_Submission.Body.Replace("[incoming]", Generate_WorkorderSubmissionDetails(WorkOrderCollection))

                                Send_Message(User, Notification_Submission)

                                If User IsNot Nothing Then
                                    User.Dispose()
                                    User = Nothing
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' Failures in this summary are written to the system log.
            GenerateSystemLogEntry(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Overdue counterpart of the submission summary with the same recipient handling, using
    ''' [OVERDUETOTAL] as the count and [OVERDUE] as a list of identifiers, one per line.
    ''' </summary>
    Public Shared Sub Send_WorkOrderOverdueNotification(ByVal WorkOrderCollection As ObjectBaseCollection)
        Try
            'Check for overdues
            If WorkOrderCollection IsNot Nothing AndAlso WorkOrderCollection.Count > 0 Then

                Dim Notification As Notification = DranoTro.Session.Server.CurrentSession.Notifications.Item(TheNotificationType.WorkOrderOverdue)

                If Notification IsNot Nothing Then
                    For Each NotificationRecipient As String In Notification.NotificationRecipients

                        Dim RecipientInfo() As Object = CType(NotificationRecipient, String).Split("|")

                        If RecipientInfo IsNot Nothing Then
                            Dim User As User = CType(UserManagement.User_Retrieve(RecipientInfo(0)).ReturnObject, User)

                            If User IsNot Nothing Then
                                Dim Notification_Overdue As New System.Net.Mail.MailMessage

                                Notification_Overdue.Subject = GenerateRuntimeSubject(TheNotificationType.WorkOrderOverdue, Nothing)
                                Notification_Overdue.Body = GenerateRuntimeBody(TheNotificationType.WorkOrderOverdue, Nothing)
                                Notification_Overdue.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[ADMINISTRATOR]", User.User_Name)
                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[USER]", User.User_Name)
                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[OVERDUETOTAL]", WorkOrderCollection.Count)
                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[OVERDUE]", Generate_WorkOrderOverdueDetails(WorkOrderCollection))

                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[administrator]", User.User_Name)
                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[user]", User.User_Name)
                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[overduetotal]", WorkOrderCollection.Count)
                                Notification_Overdue.Subject = Notification_Overdue.Subject.Replace("[overdue]", Generate_WorkOrderOverdueDetails(WorkOrderCollection))

                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[ADMINISTRATOR]", User.User_Name)
                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[USER]", User.User_Name)
                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[OVERDUETOTAL]", WorkOrderCollection.Count)
                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[OVERDUE]", Generate_WorkOrderOverdueDetails(WorkOrderCollection))

                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[administrator]", User.User_Name)
                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[user]", User.User_Name)
                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[overduetotal]", WorkOrderCollection.Count)
                                Notification_Overdue.Body = Notification_Overdue.Body.Replace("[overdue]", Generate_WorkOrderOverdueDetails(WorkOrderCollection))

                                Send_Message(User, Notification_Overdue)
                            End If
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a message from RuleAction's own subject and body, falling back to the configured or
    ''' default text when they are empty, sets [USER] to Username, mails that user or treats
    ''' Username as an address, and returns a Correspondence describing the message. Returns Nothing
    ''' when WorkOrder is Nothing or any step throws.
    ''' </summary>
    Public Shared Function Send_WorkOrderAutomationNotification(ByVal Username As String, ByVal WorkOrder As WorkOrder, ByVal RuleAction As RuleAction) As Correspondence
        Try
            If WorkOrder IsNot Nothing Then
                Dim Notification_Message As New System.Net.Mail.MailMessage

                Notification_Message.Subject = GenerateRuntimeSubject(TheNotificationType.AutomationAction, WorkOrder, RuleAction.ActionNotificationSubject)
                Notification_Message.Body = GenerateRuntimeBody(TheNotificationType.AutomationAction, WorkOrder, RuleAction.ActionNotificationBody)
                Notification_Message.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                Notification_Message.Subject = Notification_Message.Subject.Replace("[USER]", Username)
                Notification_Message.Subject = Notification_Message.Subject.Replace("[user]", Username)

                Notification_Message.Body = Notification_Message.Body.Replace("[USER]", Username)
                Notification_Message.Body = Notification_Message.Body.Replace("[user]", Username)

                Dim User As User = CType(UserManagement.User_Retrieve(Username).ReturnObject, User)

                If User IsNot Nothing Then
                    Send_Message(User, Notification_Message)
                Else
                    Send_Message(Username, Notification_Message)
                End If

                ' The Correspondence is built from the queued message, so its To field holds the
                ' address Send_Message added, or stays unset when none was valid.
                Return ConvertMailMessageToCorrespondence(Notification_Message)
            End If
        Catch ex As Exception
            Return Nothing
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Copies a MailMessage into a Correspondence record marked as sent and dated now. Recipient
    ''' addresses are joined in order with a comma and space, so recipients A and B become A, B. A
    ''' Nothing message reaches the end of the function, whose default return is Nothing, and an
    ''' exception also yields Nothing.
    ''' </summary>
    Public Shared Function ConvertMailMessageToCorrespondence(ByVal MailMessage As System.Net.Mail.MailMessage) As Correspondence
        Try
            If MailMessage IsNot Nothing Then
                Dim Result As New Correspondence

                For Each MailAddress As System.Net.Mail.MailAddress In MailMessage.To
                    ' IndexOf equal to 0 identifies the first recipient, which starts the string;
                    ' later ones are appended after a comma.
                    If MailMessage.To.IndexOf(MailAddress) = 0 Then
                        Result.Correspondence_To = MailAddress.Address
                    Else
                        Result.Correspondence_To &= ", " & MailAddress.Address
                    End If
                Next

                Result.Correspondence_Subject = MailMessage.Subject
                Result.Correspondence_Body = MailMessage.Body
                Result.Correspondence_Sent = True
                ' Stored as local time formatted by the current culture through ToString.
                Result.Correspondence_Date = Now.ToString
                Result.Correspondence_From = MailMessage.From.Address

                Return Result
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
#End Region

#Region "Custom Notifications"

    ''' <summary>
    ''' Mails a bulletin to users matched by its username entries. Each entry is compared with
    ''' User_Name, and the four group phrases below also select every user of a given type. All
    ''' users are loaded once and every entry is compared with every user.
    ''' </summary>
    Public Shared Sub Send_BulletinsNotification(ByVal Bulletin As Bulletin)

        Try
            Dim UserCollection As ObjectBaseCollection = UserManagement.User_RetrieveUsers()

            If UserCollection IsNot Nothing Then
                For Each E_BulletinUsername As Components.BulletinUser In Bulletin.Bulletin_Usernames
                    For Each User As User In UserCollection
                        Dim AlertType As TheUserType = TheUserType.None

                        ' ToLower makes the group phrases case-insensitive, so All Technicians
                        ' selects every Technician-type user.
                        Select Case E_BulletinUsername.Username.ToLower
                            Case "all customers"
                                AlertType = TheUserType.Customer
                            Case "all staff members"
                                AlertType = TheUserType.Staff
                            Case "all technicians"
                                AlertType = TheUserType.Technician
                            Case "all administrators"
                                AlertType = TheUserType.Administrator
                            Case Else
                                AlertType = TheUserType.None
                        End Select


                        If (User.User_Name = E_BulletinUsername.Username) Or (User.User_Type = AlertType) Then
                            Dim Notification_Message As New System.Net.Mail.MailMessage

                            ' The bulletin template is rendered without a work order; the
                            ' per-recipient substitution here is [USER].
                            Notification_Message.Subject = GenerateRuntimeSubject(TheNotificationType.BulletinNotification, Nothing)
                            Notification_Message.Body = GenerateRuntimeBody(TheNotificationType.BulletinNotification, Nothing)
                            Notification_Message.From = New System.Net.Mail.MailAddress(DranoTro.Session.Server.CurrentSession.Settings_Email_Email)

                            Notification_Message.Subject = Notification_Message.Subject.Replace("[USER]", User.User_Name)
                            Notification_Message.Subject = Notification_Message.Subject.Replace("[user]", User.User_Name)

                            Notification_Message.Body = Notification_Message.Body.Replace("[USER]", User.User_Name)
                            Notification_Message.Body = Notification_Message.Body.Replace("[user]", User.User_Name)

                            Send_Message(User, Notification_Message)
                        End If
                    Next
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

#End Region


#Region "Message Dispatch"
    ''' <summary>
    ''' Builds the [INCOMING] table: a header line, a blank line, then one row per order with
    ''' identifier, spaces and path; two orders therefore give four lines.
    ''' </summary>
    Public Shared Function Generate_WorkorderSubmissionDetails(ByVal WorkOrderCollection As ObjectBaseCollection) As String
        Dim Temp As String

        Temp &= "ID:            Path:" & vbCrLf & vbCrLf

        For Each WorkOrder As WorkOrder In CType(WorkOrderCollection, ObjectBaseCollection)
            Temp &= WorkOrder.Identifier & "            " & WorkOrder.Path & vbCrLf
        Next

        Return Temp
    End Function

    ''' <summary>
    ''' Builds the [OVERDUE] list as one identifier per line with no header; an empty collection
    ''' leaves Temp as Nothing.
    ''' </summary>
    Public Shared Function Generate_WorkOrderOverdueDetails(ByVal WorkOrderCollection As ObjectBaseCollection) As String
        Dim Temp As String

        For Each WorkOrder As WorkOrder In CType(WorkOrderCollection, ObjectBaseCollection)
            Temp &= WorkOrder.Identifier & vbCrLf
        Next

        Return Temp
    End Function

    ''' <summary>
    ''' Fills the completion tokens in MessageText from the order and requester. [TECHNICIANEMAIL]
    ''' comes from the first technician only and stays N/A when there is none, the lookup throws, or
    ''' that user has no e-mail. Requester must not be Nothing, which the caller checks, and only
    ''' the upper-case tokens are replaced.
    ''' </summary>
    Public Shared Function Generate_WorkOrderCompletionDetails(ByVal MessageText As String, ByVal WorkOrder As WorkOrder, ByVal Requester As User) As String
        Dim Result As String

        Dim TechnicianEmail As String = "N/A"

        Try
            If WorkOrder.WoTechnician.Count > 0 Then
                Dim Technician As User = CType(UserManagement.User_Retrieve(WorkOrder.WoTechnician(0).ToString()).ReturnObject, User)

                If Technician IsNot Nothing AndAlso Technician.User_Email <> "" Then
                    TechnicianEmail = Technician.User_Email
                End If
            End If
        Catch ex As Exception
        End Try

        Result = MessageText

        Result = Result.Replace("[REQUESTER]", Requester.User_Name)
        Result = Result.Replace("[EMAIL]", Requester.User_Email)
        Result = Result.Replace("[ID]", WorkOrder.Identifier)
        Result = Result.Replace("[SUMMARY]", WorkOrder.WoSummary)
        Result = Result.Replace("[DATESUBMITTED]", WorkOrder.DateCreated)
        Result = Result.Replace("[TECHNICIANEMAIL]", TechnicianEmail)

        Return Result
    End Function

    ''' <summary>
    ''' Resolves a User to an address: User_Email if it is a valid e-mail, otherwise User_Name if
    ''' that is one; a user with neither gets no message and no error.
    ''' </summary>
    Public Shared Sub Send_Message(ByVal User As User, ByVal MailMessage As System.Net.Mail.MailMessage)
        If User IsNot Nothing Then
            If dtFunctions.IsValidEmail(User.User_Email) Then
                Send_Message(User.User_Email, MailMessage)
            ElseIf dtFunctions.IsValidEmail(User.User_Name) Then
                Send_Message(User.User_Name, MailMessage)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Queues a message for one address: adds it to MailMessage.To, logs the subject against the
    ''' address, and appends the message object to the shared list drained by
    ''' NotificationDispatchThread. Invalid addresses are dropped without error. Calling this twice
    ''' with one message would add two recipients and queue the same object twice; callers build one
    ''' message per recipient.
    ''' </summary>
    Public Shared Sub Send_Message(ByVal Email As String, ByVal MailMessage As System.Net.Mail.MailMessage)
        If dtFunctions.IsValidEmail(Email) Then
            MailMessage.To.Add(Email)

            LogManagement.Log_CreateEntry("Notification: " & MailMessage.Subject, Email)

            DranoTro.Session.Server.CurrentPendingNotifications.Add(MailMessage)
        End If
    End Sub

    ''' <summary>
    ''' Sends one message synchronously with a new SmtpClient built from the session host and port,
    ''' and returns the string True on success or the exception message on failure, typed as Object
    ''' since no return type is declared. Credentials are set only when SMTP authentication is
    ''' enabled, and EnableSsl follows Settings_SMTPSPA.
    ''' </summary>
    Public Shared Function Send_Message(ByVal MailMessage As System.Net.Mail.MailMessage)
        Dim Client As New System.Net.Mail.SmtpClient(DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP, CType(DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP_Port, Integer))

        Try
            If DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationEnable Then
                Try

                    Client.Credentials = New Net.NetworkCredential(DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationUsername, DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationPassword)
                Catch ex As Exception
                    ' A failure while setting credentials returns its message before any send;
                    ' Finally still disposes the client.
                    Return ex.Message
                End Try
            End If

            If DranoTro.Session.Server.CurrentSession.Settings_SMTPSPA Then
                Client.EnableSsl = True
            Else
                Client.EnableSsl = False
            End If

            ' Send blocks until the server accepts or rejects the message, so a slow server delays
            ' the whole dispatch pass.
            Client.Send(MailMessage)

            Return "True"
        Catch ex As Exception
            Return ex.Message
        Finally
            Client.Dispose()
            Client = Nothing
        End Try
    End Function
#End Region

End Class
End Namespace
