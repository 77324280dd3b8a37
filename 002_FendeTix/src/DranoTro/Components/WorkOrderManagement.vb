' Manages work orders held in the shared folder tree under Collection.Folders.Folders. Create,
' Edit, Move, Copy and Delete take credentials and check folder permissions through
' UserManagement.UserAuthenticated, and Move and Delete then hand off to overloads without
' credentials that change the tree. Orders are found by a depth-first search that also records
' each match's parent folder, which the mutating methods then use. Creation and edits feed the
' notification methods, which build MailMessage objects from settings templates with keyword
' substitution and queue them on Server.CurrentPendingNotifications. A separate path deserializes
' work order strings, groups them by a field and builds nested ArrayList statistics for a
' ReportQuery.
Imports System.Collections.Generic
Imports System.Web.Mail
Imports FendeTix.DranoTro.Organization
Imports FendeTix.dtFunctions

Namespace DranoTro.Components
''' <summary>
''' All members are Shared, so the class has no instance state; it works on the global Collection
''' and Server objects and on the single shared mail message field.
''' </summary>
Public Class WorkOrderManagement

    ''' <summary>
    ''' SendEmail sends whatever message is stored here, so it must be assigned before SendEmail is
    ''' called; no method in this class assigns it.
    ''' </summary>
    Public Shared AutomaticRequesterNotificationMailMessage As MailMessage

    ''' <summary>
    ''' Reports whether an order with WoID exists anywhere in the folder tree, and treats any
    ''' exception as not existing. The credentials are only handed to WorkOrder_Retrieve, which
    ''' passes them along its recursion.
    ''' </summary>
    Public Shared Function WorkOrder_Exists(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As Boolean

        Try
            ' WorkOrder_Retrieve returns Nothing when no folder at any depth holds the ID, so
            ' Nothing maps to False.
            Select Case WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders) Is Nothing
                Case True
                    Return False
                Case Else
                    Return True
            End Select

        Catch exErr As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Declared without a return type, so the Boolean is returned as Object; WorkOrder_GetNewID
    ''' compares this result with False.
    ''' </summary>
    Public Shared Function WorkOrder_Exists(ByVal WoID As Integer)
        Select Case WorkOrder_Retrieve(WoID, Collection.Folders.Folders) Is Nothing
            Case True
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Steps the shared counter Collection.WorkOrderIds up by one until it reaches an ID not found
    ''' in the tree, and leaves the counter on that ID. Example: the counter is at 41, orders 42 and
    ''' 43 exist, and 44 does not, so 42, 43 and 44 are tested and 44 is returned with the counter
    ''' left at 44. IDs below the counter are never tested again here.
    ''' </summary>
    Public Shared Function WorkOrder_GetNewID() As Integer
        Do
            Collection.WorkOrderIds += 1

            If WorkOrder_Exists(Collection.WorkOrderIds) = False Then
                Return Collection.WorkOrderIds
            End If
        Loop
    End Function

    ''' <summary>
    ''' Decides which notifications an edit triggers by comparing the stored order (OldWorkOrder)
    ''' with the incoming one. The requester is mailed only when the status changes into
    ''' Settings_ClosureStatus. The assignment mail goes only to technicians who were not on the old
    ''' order, and the update mail goes to every technician when its setting and the order's flag
    ''' are both on. The function returns Nothing.
    ''' </summary>
    Public Shared Function WorkOrder_CheckAutomaticNotification(ByVal OldWorkOrder As WorkOrder, ByVal NewWorkOrder As WorkOrder)
        ' With On Error Resume Next, a failing statement is skipped and the statements after it
        ' still run, so an error in the requester part does not stop the technician checks.
        On Error Resume Next

        ' If either switch is off, the requester block is skipped and control goes straight to the
        ' technician checks.
        If NewWorkOrder.WoProperties.Wo_SendRequesterNotification = False Then GoTo CheckTechnician
        If Collection.Settings_AutomaticRequesterNotificationEnabled = False Then GoTo CheckTechnician
        If Not OldWorkOrder Is Nothing Then
            ' Only a change into the closure status qualifies, so saving an order that was already
            ' closed does not mail the requester again.
            If OldWorkOrder.WoStatus <> Collection.Settings_ClosureStatus And NewWorkOrder.WoStatus = Collection.Settings_ClosureStatus Then
                ' The requester is checked on the old order, but WorkOrder_SendNotification takes
                ' the recipient from NewWorkOrder.WoRequester.
                If Not OldWorkOrder.WoRequester Is Nothing Then
                    WorkOrder_SendNotification(NewWorkOrder)
                End If
            End If
        Else
            ' When there is no stored order, only a closed order reaches the removal below.
            If Not NewWorkOrder.WoStatus = Collection.Settings_ClosureStatus Then GoTo CheckTechnician
            ' The ID is removed from Server.WoIdAutomaticNotificationSent only when IndexOf finds
            ' it at position 0 or above.
            Dim intCountWOIdInAutoSent As Integer = Server.WoIdAutomaticNotificationSent.IndexOf(NewWorkOrder.WoId)
            If intCountWOIdInAutoSent > -1 Then
                Server.WoIdAutomaticNotificationSent.Remove(NewWorkOrder.WoId)
            End If
        End If
' Both requester paths end here, so the technician checks run whatever the requester outcome.
CheckTechnician:
        ' Passing OldWorkOrder makes WorkOrder_SendTechNotification skip technicians already
        ' listed on the stored order.
        If NewWorkOrder.WoProperties.Wo_SendTechNotification = True Then
            If Collection.Settings_AutomaticTechnicianNotificationEnabled = True Then
                WorkOrder_SendTechNotification(NewWorkOrder, OldWorkOrder)
            End If
        End If
        ' The update mail is independent of the assignment mail, so a newly added technician can
        ' receive both from one save.
        If Collection.Settings_AutomaticTechnicianNotificationUpdate Then
            If NewWorkOrder.WoProperties.Wo_SendTechnicianUpdateNotification = True Then
                WorkOrder_SendTechNotificationUpdate(NewWorkOrder)
            End If
        End If


    End Function

    ''' <summary>
    ''' Used on creation, where there is no earlier version. The requester is mailed only if the new
    ''' order is already in the closure status and has a requester. Every listed technician gets the
    ''' assignment mail, because no previous order is passed. Exceptions are swallowed and the
    ''' function returns Nothing.
    ''' </summary>
    Public Shared Function WorkOrder_CheckAutomaticNotification(ByVal NewWorkOrder As WorkOrder, ByVal SendRequesterNotification As Boolean, ByVal SendTechnicianNotification As Boolean)

        Try

            If SendRequesterNotification Then
                If Collection.Settings_AutomaticRequesterNotificationEnabled Then

                    If Not NewWorkOrder Is Nothing Then
                        If NewWorkOrder.WoStatus = Collection.Settings_ClosureStatus Then
                            If Not NewWorkOrder.WoRequester Is Nothing Then
                                WorkOrder_SendNotification(NewWorkOrder)
                            End If
                        End If
                    End If
                End If
            End If

            ' Each flag is checked on its own, so turning off the requester mail does not affect
            ' technicians.
            If SendTechnicianNotification Then
                If Collection.Settings_AutomaticTechnicianNotificationEnabled Then
                    If Not NewWorkOrder Is Nothing Then
                        WorkOrder_SendTechNotification(NewWorkOrder)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

    End Function

    ''' <summary>
    ''' Builds the requester mail from the settings templates and adds it to
    ''' Server.CurrentPendingNotifications; nothing is sent here. Nothing is queued when the order
    ''' is Nothing, the requester is not a known user, or the user's address is blank. Exceptions
    ''' are swallowed.
    ''' </summary>
    Public Shared Function WorkOrder_SendNotification(ByVal WorkOrder As WorkOrder)
        Try
            If Not WorkOrder Is Nothing Then
                Dim User As User = UserManagement.GetUser(WorkOrder.WoRequester)

                If Not User Is Nothing Then
                    ' Trim makes an address made only of spaces count as missing.
                    If User.User_Email.Trim.Length > 0 Then

                        ' Only the body template goes through DecodeString before keyword
                        ' substitution; the subject template is used as stored.
                        Dim Body As String = GenerateRequesterKeywordString(DecodeString(Collection.Settings_AutomaticRequesterNotificationBody), WorkOrder, User)
                        Dim Subject As String = GenerateRequesterKeywordString(Collection.Settings_AutomaticRequesterNotificationSubject, WorkOrder, User)

                        Dim MailMessage As New MailMessage
                        MailMessage.Subject = Subject
                        MailMessage.Body = Body
                        MailMessage.From = Collection.Settings_OEN_Email
                        MailMessage.To = User.User_Email

                        Server.CurrentPendingNotifications.Add(MailMessage)

                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Queues one assignment mail for each technician name in WorkOrder.WoTechnician that resolves
    ''' to a user with a non-blank address. When PreviousWorkOrder is given, technicians already on
    ''' it are skipped. Example: previous list {t1, t2} and new list {t2, t3} mail only t3. The Try
    ''' wraps the whole loop, so one exception ends it for the remaining technicians.
    ''' </summary>
    Public Shared Sub WorkOrder_SendTechNotification(ByVal WorkOrder As WorkOrder, Optional ByVal PreviousWorkOrder As WorkOrder = Nothing)
        Try
            For Each i As String In WorkOrder.WoTechnician

                Dim User As User = UserManagement.GetUser(i)

                If Not User Is Nothing Then
                    If User.User_Email.Trim.Length > 0 Then

                        ' IndexOf gives -1 for a name that is absent. OrElse keeps
                        ' PreviousWorkOrder.WoTechnician from being read when there is no previous
                        ' order.
                        If PreviousWorkOrder Is Nothing OrElse PreviousWorkOrder.WoTechnician.IndexOf(i) <= -1 Then
                            ' Body and subject are built inside the loop because the keyword text
                            ' depends on the recipient User.
                            Dim Body As String = GenerateTechKeywordString(DecodeString(Collection.Settings_AutomaticTechnicianNotificationBody), WorkOrder, User)
                            Dim Subject As String = GenerateTechKeywordString(Collection.Settings_AutomaticTechnicianNotificationSubject, WorkOrder, User)

                            Dim MailMessage As New MailMessage
                            MailMessage.Subject = Subject
                            MailMessage.Body = Body
                            MailMessage.From = Collection.Settings_OEN_Email
                            MailMessage.To = User.User_Email

                            Server.CurrentPendingNotifications.Add(MailMessage)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Queues the update mail to every technician on the order who has a usable address, with no
    ''' comparison to an earlier version. As with the assignment mail, the body template is decoded
    ''' and both parts go through GenerateTechKeywordString.
    ''' </summary>
    Public Shared Sub WorkOrder_SendTechNotificationUpdate(ByVal WorkOrder As WorkOrder)
        Try
            For Each i As String In WorkOrder.WoTechnician

                Dim User As User = UserManagement.GetUser(i)

                If Not User Is Nothing Then
                    If User.User_Email.Trim.Length > 0 Then

                        Dim Body As String = GenerateTechKeywordString(DecodeString(Collection.Settings_AutomaticTechnicianNotificationUpdateBody), WorkOrder, User)
                        Dim Subject As String = GenerateTechKeywordString(Collection.Settings_AutomaticTechnicianNotificationUpdateSubject, WorkOrder, User)

                        Dim MailMessage As New MailMessage
                        MailMessage.Subject = Subject
                        MailMessage.Body = Body
                        MailMessage.From = Collection.Settings_OEN_Email
                        MailMessage.To = User.User_Email

                        Server.CurrentPendingNotifications.Add(MailMessage)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fills the requester template by plain text replacement of bracketed keywords. Replace is
    ''' case-sensitive, so "[id]" stays as written, and absent keywords leave the text unchanged.
    ''' Example: "Order [ID] for [REQUESTER]" with WoId 57 and User_Name "jdoe" gives "Order 57 for
    ''' jdoe".
    ''' </summary>
    Public Shared Function GenerateRequesterKeywordString(ByVal OriginalString As String, ByVal WorkOrder As WorkOrder, ByVal Requester As User) As String

        ' Stays "N/A" when the order has no technicians, the first one is not a known user, that
        ' user's address is empty, or the lookup throws.
        Dim TechEmail As String = "N/A"


        Try
            ' Only the first listed technician's address is used, even when several are assigned.
            If WorkOrder.WoTechnician.Count > 0 Then
                Dim User As User = UserManagement.GetUser(WorkOrder.WoTechnician(0))
                If Not User Is Nothing Then
                    If User.User_Email <> "" Then
                        TechEmail = User.User_Email
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

        ' The function name serves as the result variable, and each following line rewrites it
        ' with one more keyword replaced.
        GenerateRequesterKeywordString = OriginalString
        GenerateRequesterKeywordString = GenerateRequesterKeywordString.Replace("[REQUESTER]", Requester.User_Name)
        GenerateRequesterKeywordString = GenerateRequesterKeywordString.Replace("[EMAIL]", Requester.User_Email)
        ' WoId is converted to its decimal text for the replacement; the creation date on the next
        ' line is likewise converted to text.
        GenerateRequesterKeywordString = GenerateRequesterKeywordString.Replace("[ID]", WorkOrder.WoId)
        GenerateRequesterKeywordString = GenerateRequesterKeywordString.Replace("[SUMMARY]", WorkOrder.WoSummary)
        GenerateRequesterKeywordString = GenerateRequesterKeywordString.Replace("[DATESUBMITTED]", WorkOrder.WoProperties.Wo_DateCreated)
        ' "[TECHNICIANEMAIL]" does not contain "[EMAIL]" as a substring, so the earlier [EMAIL]
        ' replacement leaves it intact for this step.
        GenerateRequesterKeywordString = GenerateRequesterKeywordString.Replace("[TECHNICIANEMAIL]", TechEmail)

    End Function

    ''' <summary>
    ''' Sends AutomaticRequesterNotificationMailMessage through System.Web.Mail.SmtpMail to the SMTP
    ''' server named in the settings; any failure is swallowed and not reported.
    ''' </summary>
    Public Shared Sub SendEmail()
        Try
            ' SmtpServer is a shared property of SmtpMail, so setting it here also applies to any
            ' later SmtpMail.Send in the process.
            SmtpMail.SmtpServer = Collection.Settings_OEN_SMTP
            SmtpMail.Send(AutomaticRequesterNotificationMailMessage)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Adds a new order to the folder at Path if the caller authenticates on that folder and has
    ''' Write permission. On success the new ID is returned as the numeric value of the
    ''' TheRequestResponse return type. Otherwise the result is Folder_NotFound,
    ''' InvalidUsernameOrPassword, Permissions_WriteRestriction, or Unknown on any exception.
    ''' </summary>
    Public Shared Function WorkOrder_Create(ByVal UserName As String, ByVal Password As String, ByVal WorkOrder As WorkOrder, ByVal Path As String) As TheRequestResponse
        Try
            Dim ParentFolder As Folder = FolderManagement.Locate(Path, Collection.Folders.Folders)
            Dim PermissionEntry As FolderPermissionEntry

            If ParentFolder Is Nothing Then
                Return TheRequestResponse.Folder_NotFound
            Else
                ' PermissionEntry is read only after UserAuthenticated reports True for
                ' ParentFolder.
                If UserManagement.UserAuthenticated(UserName, Password, ParentFolder, PermissionEntry) = TheRequestResponse.[True] Then

                    If PermissionEntry.Write Then


                        ' The ID is always allocated here, so any WoId the caller set is
                        ' overwritten.
                        WorkOrder.WoId = WorkOrder_GetNewID()
                        WorkOrder.WoPath = Path
                        ' A creation date supplied by the caller is kept; only an unset one is
                        ' replaced with the current time.
                        If WorkOrder.WoProperties.Wo_DateCreated = Nothing Then WorkOrder.WoProperties.Wo_DateCreated = Now
                        WorkOrder.WoProperties.Wo_DateModified = Now
                        ' A new order starts with the automated follow-up marked as not sent.
                        WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = False

                        ' The order is added to the folder before notifications are queued, so it
                        ' is already in the tree while the mails are built.
                        ParentFolder.FolderItems.Add(WorkOrder)

                        ' Creation uses the overload without an old order, driven by the order's
                        ' own two notification flags.
                        WorkOrder_CheckAutomaticNotification(WorkOrder, WorkOrder.WoProperties.Wo_SendRequesterNotification, WorkOrder.WoProperties.Wo_SendTechNotification)


                        ChangeNotSaved()
                        ' Compare is called with Nothing as the earlier order and a text naming
                        ' the creating user; Move and Copy log their events in the same form.
                        WorkOrder.Compare(Nothing, "WORK ORDER CREATED BY " & UserName)
                        Return WorkOrder.WoId

                    Else
                        Return TheRequestResponse.Permissions_WriteRestriction
                    End If
                Else
                    Return TheRequestResponse.InvalidUsernameOrPassword
                End If
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Deletes each old attachment whose GUID does not appear in the new list, then returns the new
    ''' list unchanged. Example: old {A, B} and new {B, C} delete only A. A failure on one
    ''' attachment is caught inside the loop, so the remaining attachments are still processed.
    ''' </summary>
    Public Shared Function WorkOrder_ProcessAttachments(ByVal OldWorkOrderAttachments As ArrayList, ByVal NewWorkOrderAttachments As ArrayList) As ArrayList

        Try
            For Each OldWorkOrderAttachment As WorkOrderAttachment In OldWorkOrderAttachments
                Try
                    For Each NewWorkOrderAttachment As WorkOrderAttachment In NewWorkOrderAttachments
                        ' A matching GUID jumps past the delete, which acts as a continue for the
                        ' outer loop.
                        If NewWorkOrderAttachment.AttachmentGUID = OldWorkOrderAttachment.AttachmentGUID Then GoTo NextAttachment
                    Next
                    AttachmentManagement.Attachment_Delete(OldWorkOrderAttachment.AttachmentGUID)
NextAttachment:
                Catch ex As Exception

                End Try
            Next
            Return NewWorkOrderAttachments
        Catch ex As Exception
            Return NewWorkOrderAttachments
        End Try

    End Function

    ''' <summary>
    ''' Deserializes each element of WorkOrderCollection into a WorkOrder and groups the orders in a
    ''' Hashtable keyed by "Field: value". With an empty Field, every order goes into one
    ''' "Statistics" group. Example: Field "Status" with values "Open", "" and "Open" gives "Status:
    ''' Open" with two orders and "Status: No Value" with one. Hashtable enumeration order is not
    ''' defined, so groups come out in no fixed order.
    ''' </summary>
    Public Shared Function WorkOrder_DeliniateCollectionByField(ByVal WorkOrderCollection() As Object, ByVal Field As String) As Hashtable

        Dim ReturnTable As New Hashtable
        Dim StandardizedField As String
        Dim WorkOrders As ArrayList
        Dim CurrentWorkOrder As WorkOrder
        Dim CurrentWorkOrderString As String
        Dim CurrentValue As String

        For Each CurrentWorkOrderString In WorkOrderCollection
            CurrentWorkOrder = CType(GetDeserializedClass(CurrentWorkOrderString, GetType(WorkOrder)), WorkOrder)
            ' Reset for each order, so a blank Field always maps to the single "Statistics" group.
            StandardizedField = "Statistics"
            ' In Visual Basic an empty string compares equal to Nothing, so both tests reject the
            ' same values.
            If Field <> "" And Field <> Nothing Then
                ' Both branches make the same call, so "Technician" gets no special handling here.
                If Field = "Technician" Then
                    CurrentValue = CurrentWorkOrder.ParseContentListItem("Technician").ToString
                Else
                    CurrentValue = CurrentWorkOrder.ParseContentListItem(Field).ToString
                End If

                If CurrentValue = "" Then
                    StandardizedField = Field & ": No Value"
                Else
                    StandardizedField = Field & ": " & CurrentValue
                End If
            End If

            ' The group list is created the first time a key is seen; later orders with the same
            ' key are appended to the ArrayList already stored in the table.
            If ReturnTable.Contains(StandardizedField) Then
                WorkOrders = CType(ReturnTable.Item(StandardizedField), ArrayList)
            Else
                WorkOrders = New ArrayList
                ReturnTable.Add(StandardizedField, WorkOrders)
            End If

            WorkOrders.Add(CurrentWorkOrder)
        Next

        Return ReturnTable

    End Function

    ''' <summary>
    ''' Turns each group from WorkOrder_DeliniateCollectionByField into a nested table built through
    ''' FormatProperty: a list of [sectionName, list of [fieldName, value]]. Counters are summed per
    ''' order, and averages and totals are added after each group's loop. The result holds one
    ''' [groupName, formatted sections] pair per group.
    ''' </summary>
    Public Shared Function WorkOrder_StatisticsGenerate(ByVal WorkOrderCollection() As Object, ByVal GroupBy As String) As ArrayList

        Dim WorkOrders As Hashtable = WorkOrder_DeliniateCollectionByField(WorkOrderCollection, GroupBy)

        Dim ReturnArray As New ArrayList
        Dim ParsedFunction As ArrayList
        Dim CurrentWorkOrder As WorkOrder
        Dim ReturnStatisticsProperties As ArrayList
        Dim CurrentStatisticsProperties As ArrayList
        Dim CurrentGroupName As String
        Dim CurrentTimeResponse As TimeSpan = Nothing
        Dim WorkOrdersTimed As Integer = Nothing
        Dim CurrentTimeElapsed As TimeSpan
        Dim CurrentTimeElapsed2 As TimeSpan
        Dim ResponseTime As TimeSpan
        Dim WorkOrdersTimed2 As Integer
        Dim CurrentChargeQuantity As Double
        Dim WorkOrdersCharged As Integer
        Dim CurrentHoursQuantity As Double
        Dim WorkOrdersHoured As Integer
        Dim TotalCharge As Double
        Dim TotalHours As Double

        For Each de As DictionaryEntry In WorkOrders
            CurrentGroupName = de.Key
            CurrentStatisticsProperties = de.Value

            ReturnStatisticsProperties = New ArrayList
            ' Every accumulator is reset per group, so no figures carry over from the previous
            ' group.
            CurrentTimeResponse = New TimeSpan
            ResponseTime = New TimeSpan
            WorkOrdersTimed = 0
            WorkOrdersTimed2 = 0
            CurrentChargeQuantity = 0
            WorkOrdersCharged = 0
            CurrentHoursQuantity = 0
            WorkOrdersHoured = 0
            TotalCharge = 0
            TotalHours = 0

            For Each CurrentWorkOrder In CurrentStatisticsProperties
                If Not CurrentWorkOrder Is Nothing Then

                    ' For a group's first non-Nothing order this is the first FormatProperty call,
                    ' so "General" becomes the first section and "Total Work Orders" its first
                    ' field. FormatStatistics relies on that order to know the total before it
                    ' computes percentages.
                    FormatProperty(ReturnStatisticsProperties, "General", "Total Work Orders", 1)

                    ' Only closed orders whose assigned and completed dates are both present and
                    ' parseable count toward completion time, measured from assignment to
                    ' completion.
                    If CurrentWorkOrder.WoStatus = Collection.Settings_ClosureStatus And CurrentWorkOrder.WoDateAssigned <> "" And CurrentWorkOrder.WoDateCompleted <> "" And IsDate(CurrentWorkOrder.WoDateAssigned) And IsDate(CurrentWorkOrder.WoDateCompleted) Then
                        CurrentTimeElapsed = CType(CurrentWorkOrder.WoDateCompleted, Date).Subtract(CType(CurrentWorkOrder.WoDateAssigned, Date))
                        CurrentTimeResponse = CurrentTimeResponse.Add(CurrentTimeElapsed)
                        WorkOrdersTimed += 1
                    End If

                    ' An order counts as overdue only when it is not closed and its due date
                    ' parses and lies before the current time.
                    If CurrentWorkOrder.WoStatus <> Collection.Settings_ClosureStatus Then
                        If CurrentWorkOrder.WoDateDue <> "" Then
                            If IsDate(CurrentWorkOrder.WoDateDue) Then
                                If CType(CurrentWorkOrder.WoDateDue, Date) < Now Then
                                    FormatProperty(ReturnStatisticsProperties, "General", "Overdue Work Orders", 1)
                                End If
                            End If
                        End If
                    End If

                    ' Empty or non-numeric charges are left out of both the sum and the count, so
                    ' they do not lower the average. Example: charges "10", "abc" and "30" give a
                    ' total of 40 over 2 orders, an average of 20.
                    If CurrentWorkOrder.WoCharge <> "" And IsNumeric(CurrentWorkOrder.WoCharge) Then
                        CurrentChargeQuantity += CType(CurrentWorkOrder.WoCharge, Double)
                        WorkOrdersCharged += 1
                        TotalCharge += CType(CurrentWorkOrder.WoCharge, Double)
                    End If

                    ' Hours follow the same rule as charges.
                    If CurrentWorkOrder.WoHours <> "" And IsNumeric(CurrentWorkOrder.WoHours) Then
                        CurrentHoursQuantity += CType(CurrentWorkOrder.WoHours, Double)
                        WorkOrdersHoured += 1
                        TotalHours += CType(CurrentWorkOrder.WoHours, Double)
                    End If

                    ' Response time runs from creation to assignment and, unlike completion time,
                    ' is counted for orders of any status.
                    If CurrentWorkOrder.WoProperties.Wo_DateCreated <> "" And CurrentWorkOrder.WoDateAssigned <> "" And IsDate(CurrentWorkOrder.WoProperties.Wo_DateCreated) And IsDate(CurrentWorkOrder.WoDateAssigned) Then
                        CurrentTimeElapsed2 = CType(CurrentWorkOrder.WoDateAssigned, Date).Subtract(CType(CurrentWorkOrder.WoProperties.Wo_DateCreated, Date))
                        ResponseTime = ResponseTime.Add(CurrentTimeElapsed2)
                        WorkOrdersTimed2 += 1
                    End If

                    ' Adding 0 for values that do not match still creates their field, so every
                    ' priority, status and category appears in the report even with no orders.
                    ' Matching ignores case, and the field takes the list's spelling.
                    For Each CurrentPriority As String In New Object() {"High", "Medium", "Low"}
                        If CurrentWorkOrder.WoPriority.ToString.ToLower = CurrentPriority.ToLower Then
                            FormatProperty(ReturnStatisticsProperties, "Priority", CurrentPriority, 1)
                        Else
                            FormatProperty(ReturnStatisticsProperties, "Priority", CurrentPriority, 0)
                        End If
                    Next

                    For Each CurrentStatus As String In Collection.WorkOrderStatuses
                        If CurrentWorkOrder.WoStatus.ToString.ToLower = CurrentStatus.ToLower Then
                            FormatProperty(ReturnStatisticsProperties, "Status", CurrentStatus, 1)
                        Else
                            FormatProperty(ReturnStatisticsProperties, "Status", CurrentStatus, 0)
                        End If
                    Next

                    For Each CurrentCategory As String In Collection.WorkOrderCategories
                        If CurrentWorkOrder.WoCategory.ToString.ToLower = CurrentCategory.ToLower Then
                            FormatProperty(ReturnStatisticsProperties, "Category", CurrentCategory, 1)
                        Else
                            FormatProperty(ReturnStatisticsProperties, "Category", CurrentCategory, 0)
                        End If
                    Next

                    ' Both approval fields are touched on every order, so each exists with a
                    ' count.
                    If CurrentWorkOrder.WoApproved Then
                        FormatProperty(ReturnStatisticsProperties, "Approval", "Approved", 1)
                        FormatProperty(ReturnStatisticsProperties, "Approval", "Not Approved", 0)
                    Else
                        FormatProperty(ReturnStatisticsProperties, "Approval", "Approved", 0)
                        FormatProperty(ReturnStatisticsProperties, "Approval", "Not Approved", 1)
                    End If

                End If

            Next

            Try
                ' With no timed orders the division is 0/0, which gives NaN. TimeSpan.FromSeconds
                ' then throws and the Catch leaves the average out. The False argument stores the
                ' text instead of adding to it.
                CurrentTimeResponse = TimeSpan.FromSeconds(CurrentTimeResponse.TotalSeconds / WorkOrdersTimed)
                FormatProperty(ReturnStatisticsProperties, "General", "Average Completion Time (Date Assigned to Date Completed)", FormatTime(CurrentTimeResponse).ToString, False)
            Catch ex As Exception

            End Try

            Try
                ' The same guard applies to the response-time average, which is based on
                ' WorkOrdersTimed2.
                ResponseTime = TimeSpan.FromSeconds(ResponseTime.TotalSeconds / WorkOrdersTimed2)
                FormatProperty(ReturnStatisticsProperties, "General", "Average Response Time (Date Created to Date Assigned)", FormatTime(ResponseTime).ToString, False)
            Catch ex As Exception

            End Try

            ' The count checks avoid dividing by zero for the hours and charge averages.
            If WorkOrdersHoured > 0 Then
                FormatProperty(ReturnStatisticsProperties, "General", "Average Hours per Work Order", CurrentHoursQuantity / WorkOrdersHoured, False)
            End If

            If WorkOrdersCharged > 0 Then

                FormatProperty(ReturnStatisticsProperties, "General", "Average Charge per Work Order", CurrentChargeQuantity / WorkOrdersCharged, False)
            End If

            ' Totals of zero are omitted instead of being shown as 0.
            If TotalCharge > 0 Then
                FormatProperty(ReturnStatisticsProperties, "General", "Total Charge", TotalCharge, False)
            End If

            If TotalHours > 0 Then
                ' Total Hours is formatted to two decimals here, and FormatStatistics leaves this
                ' field untouched.
                FormatProperty(ReturnStatisticsProperties, "General", "Total Hours", Format(TotalHours, "0.00"), False)
            End If

            ' Each entry of the result is a two-item list: the group key and its formatted
            ' sections.
            ParsedFunction = New ArrayList
            ParsedFunction.Add(CurrentGroupName)
            ParsedFunction.Add(FormatStatistics(ReturnStatisticsProperties))
            ReturnArray.Add(ParsedFunction)
        Next

        Return ReturnArray

    End Function

    ''' <summary>
    ''' Wraps the grouped statistics in a ReportQuery of type Statistics. A Nothing collection, or
    ''' any exception during generation, yields Nothing.
    ''' </summary>
    Public Shared Function WorkOrder_Statistics(ByVal WorkOrderCollection() As Object, ByVal GroupBy As String) As ReportQuery

        Try
            If Not WorkOrderCollection Is Nothing Then
                Dim WorkOrdersStatistics As ArrayList = WorkOrder_StatisticsGenerate(WorkOrderCollection, GroupBy)

                Dim NewReportQuery As New ReportQuery

                NewReportQuery.ReportQuery_Type = TheCurrentReportType.Statistics
                NewReportQuery.ReportQuery_Data = WorkOrdersStatistics

                Return NewReportQuery
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Adds or updates one field in the nested table. It finds the section whose name matches Group
    ''' ignoring case and creates it at the end if absent, then looks for the field named FieldName.
    ''' An existing field gets Value added when AddValue is True, or replaced when it is False; a
    ''' missing field is appended with Value. Example: calling ("Priority", "High", 1) twice gives
    ''' ["High", 2]. True is returned only when an existing field was updated; otherwise the result
    ''' is Nothing.
    ''' </summary>
    Private Shared Function FormatProperty(ByRef StatisticsProperties As ArrayList, ByVal Group As String, ByVal FieldName As String, ByVal Value As Object, Optional AddValue As Boolean = True)
        Try
            Dim GroupPropertiesArray As ArrayList
            Dim FieldPropertiesArray As ArrayList

            For Each SubArray As ArrayList In StatisticsProperties
                If SubArray(0).ToString.ToLower = Group.ToLower Then
                    GroupPropertiesArray = SubArray(1)
                    ' Once a matching section is found, control jumps past the code that creates a
                    ' new section.
                    GoTo FindField
                End If
            Next

            GroupPropertiesArray = New ArrayList
            FieldPropertiesArray = New ArrayList
            FieldPropertiesArray.Add(Group)
            FieldPropertiesArray.Add(GroupPropertiesArray)
            StatisticsProperties.Add(FieldPropertiesArray)
FindField:
            For Each SubArray As ArrayList In GroupPropertiesArray
                ' This comparison is late-bound between Object and String, so unlike the section
                ' lookup it is case-sensitive under the default binary text comparison.
                If SubArray(0) = FieldName Then
                    If AddValue Then
                        ' With numeric values this sums the counts, and the sum replaces the
                        ' stored value.
                        SubArray(1) += Value
                    Else
                        SubArray(1) = Value
                    End If
                    Return True
                End If
            Next


            FieldPropertiesArray = New ArrayList

            FieldPropertiesArray.Add(FieldName)
            FieldPropertiesArray.Add(Value)

            GroupPropertiesArray.Add(FieldPropertiesArray)
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Renders a duration as days, hours and minutes, drops seconds, and leaves out days when there
    ''' are none. Example: 93,300 seconds is 1 day, 1 hour and 55 minutes, rendered "1 days, 1
    ''' hours, 55 minutes", while 2,700 seconds gives "0 hours, 45 minutes".
    ''' </summary>
    Private Shared Function FormatTime(ByVal TimeSpan As TimeSpan) As String
        If TimeSpan.Days > 0 Then
            ' The result starts as Nothing, which string concatenation treats as empty.
            FormatTime += TimeSpan.Days & " days, "
        End If
        FormatTime += TimeSpan.Hours & " hours, "
        FormatTime += TimeSpan.Minutes & " minutes"
    End Function

    ''' <summary>
    ''' Formats the nested table in place and returns the same list. Charge figures become currency
    ''' text, average hours get two decimals and " hours", and any other numeric count gets its
    ''' share of Total Work Orders appended as a percentage. Example: 3 High orders out of 8 become
    ''' "3 (38%)", because the Integer conversion rounds 37.5 to the even 38.
    ''' </summary>
    Private Shared Function FormatStatistics(ByVal StatisticsProperties As ArrayList)

        ' Set from the "Total Work Orders" field, which is the first field of the first section,
        ' so it is known before any percentage is computed.
        Dim TotalWorkOrders As Integer
        For Each CurrentField As ArrayList In StatisticsProperties
            Dim CurrentFieldName As ArrayList = CurrentField(1)
            For Each CurrentProperty As ArrayList In CurrentFieldName
                Dim Name As String = CurrentProperty(0).ToString

                ' The empty branches below keep the time averages and Total Hours out of the
                ' percentage rule at the end; Total Hours is numeric text and would otherwise get
                ' one.
                If Name = "Total Work Orders" Then
                    TotalWorkOrders = CType(CurrentProperty(1), Integer)
                ElseIf Name = "Average Completion Time (Date Assigned to Date Completed)" Then

                ElseIf Name = "Average Response Time (Date Created to Date Assigned)" Then

                ElseIf Name = "Total Charge" Then
                    ' Currency formatting follows the current culture's currency settings.
                    CurrentProperty(1) = Format(CurrentProperty(1), "Currency")

                ElseIf Name = "Average Hours per Work Order" Then
                    ' The IsNumeric check skips a value that is already text.
                    If IsNumeric(CurrentProperty(1)) Then
                        CurrentProperty(1) = Format(CurrentProperty(1), "0.00") & " hours"
                    End If

                ElseIf Name = "Average Charge per Work Order" Then
                    CurrentProperty(1) = Format(CurrentProperty(1), "Currency")

                ElseIf Name = "Total Hours" Then

                Else
                    Try
                        If IsNumeric(CurrentProperty(1)) Then
                            ' This applies to every remaining numeric field, including Overdue
                            ' Work Orders and zero counts, which become "0 (0%)". A failure is
                            ' swallowed and leaves the value unformatted.
                            CurrentProperty(1) = CurrentProperty(1) & " (" & CType(CurrentProperty(1) / TotalWorkOrders * 100, Integer) & "%)"
                        End If
                    Catch ex As Exception

                    End Try
                End If

            Next
        Next

        Return StatisticsProperties

    End Function

    ''' <summary>
    ''' Replaces the stored order that has the same WoId with the incoming WorkOrder, after
    ''' authenticating on its folder and checking Modify permission. The save is rejected as
    ''' OutdatedResponce when the incoming Wo_DateModified is older than the stored one, unless the
    ''' caller is the last recorded modifier. A changed WoPath moves the order first, using the
    ''' caller's credentials, and the replacement keeps the order's position in its folder.
    ''' </summary>
    Public Shared Function WorkOrder_Edit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrder As WorkOrder) As TheRequestResponse
        Try
            Dim WorkOrderInCollection As WorkOrder
            Dim ParentFolder As Folder
            Dim PermissionEntry As FolderPermissionEntry

            WorkOrderInCollection = WorkOrder_Retrieve(UserName, Password, WorkOrder.WoId, Collection.Folders.Folders)
            If WorkOrderInCollection Is Nothing Then Return TheRequestResponse.WorkOrder_NotFound

            ' WorkOrder_Retrieve set WoParentFolder during its search, so this is the folder that
            ' currently holds the order.
            ParentFolder = WorkOrderInCollection.WoParentFolder
            If ParentFolder Is Nothing Then Return TheRequestResponse.Folder_NotFound

            If UserManagement.UserAuthenticated(UserName, Password, ParentFolder, PermissionEntry) <> TheRequestResponse.[True] Then Return TheRequestResponse.InvalidUsernameOrPassword

            If PermissionEntry.Modify = False Then Return TheRequestResponse.Permissions_ModifyRestriction


            Dim CurrentModifier As String

            Dim IsAuthenticated As TheRequestResponse = TheRequestResponse.[True]

            Try
                ' Each history entry is a two-item list [userName, time], and the last one names
                ' the most recent modifier. With an empty history, Count - 1 is -1 and the lookup
                ' throws; the caller is then treated as the last modifier, which lets the save
                ' through.
                Dim CurrentModifierArray As ArrayList = CType(WorkOrderInCollection.WoProperties.Wo_ModificationHistory.Item(WorkOrderInCollection.WoProperties.Wo_ModificationHistory.Count - 1), ArrayList)
                CurrentModifier = CType(CurrentModifierArray.Item(0), String)
            Catch ex As Exception
                CurrentModifier = UserName
            End Try

            ' CDate throws on a date it cannot parse, which ends in Unknown through the outer
            ' Catch. Example: stored as modified at 10:05 by another user and incoming at 10:00 is
            ' rejected, but the same times from the same user are accepted. User names are
            ' compared ignoring case.
            If CDate(WorkOrder.WoProperties.Wo_DateModified) >= CDate(WorkOrderInCollection.WoProperties.Wo_DateModified) Or CurrentModifier.ToLower = UserName.ToLower Then
                ' Moving first applies the checks of the authenticated WorkOrder_Move (Write on
                ' the destination, Read and Modify on the source), and any result other than True
                ' is returned as is.
                If WorkOrderInCollection.WoPath <> WorkOrder.WoPath Then IsAuthenticated = WorkOrder_Move(UserName, Password, WorkOrderInCollection.WoId, WorkOrder.WoPath)

                If IsAuthenticated = TheRequestResponse.[True] Then
                    ' Looked up again because a move changes the parent folder.
                    ParentFolder = WorkOrder_Retrieve(UserName, Password, WorkOrder.WoId, Collection.Folders.Folders).WoParentFolder
                    If ParentFolder Is Nothing Then Return TheRequestResponse.Folder_NotFound

                    ' The stored instance is located by reference in the folder's items. After a
                    ' move it was appended to the destination, so Index is its new position.
                    Dim Index As Integer = ParentFolder.FolderItems.IndexOf(WorkOrderInCollection)
                    If Index <> -1 Then

                        ' Notifications compare the stored order with the incoming one before the
                        ' incoming one replaces it.
                        WorkOrder_CheckAutomaticNotification(WorkOrderInCollection, WorkOrder)

                        Dim ModifiyHistory As New ArrayList
                        ModifiyHistory.Add(UserName)
                        ModifiyHistory.Add(Now)

                        ' The entry goes onto the incoming order's modification list, so the
                        ' caller's copy of that list is the one that gets extended.
                        WorkOrder.WoProperties.Wo_ModificationHistory.Add(ModifiyHistory)
                        WorkOrder.WoProperties.Wo_DateModified = CType(Now, String)

                        ' WoHistory is taken from the stored order, so any history sent by the
                        ' caller is discarded before Compare adds the update entry.
                        WorkOrder.WoHistory = WorkOrderInCollection.WoHistory

                        WorkOrder.Compare(WorkOrderInCollection, "UPDATE BY " & UserName)

                        ' RemoveAt followed by Insert at the same index keeps the folder's item
                        ' order unchanged.
                        ParentFolder.FolderItems.RemoveAt(Index)
                        ParentFolder.FolderItems.Insert(Index, WorkOrder)

                        ChangeNotSaved()
                        Return TheRequestResponse.[True]
                    Else
                        Return TheRequestResponse.WorkOrder_NotFound
                    End If
                Else
                    Return IsAuthenticated
                End If
            Else
                Return TheRequestResponse.OutdatedResponce
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Deletes after authenticating on the order's folder and checking Delete permission. The
    ''' removal itself is done by the overload without credentials, which finds the order again.
    ''' </summary>
    Public Shared Function WorkOrder_Delete(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer) As TheRequestResponse
        Try

            Dim WorkOrderToDelete As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
            Dim PermissionEntry As FolderPermissionEntry

            If WorkOrderToDelete Is Nothing Then
                Return TheRequestResponse.WorkOrder_NotFound
            End If

            ChangeNotSaved()


            Dim ParentFolder As Folder = WorkOrderToDelete.WoParentFolder
            If UserManagement.UserAuthenticated(UserName, Password, ParentFolder, PermissionEntry) <> TheRequestResponse.[True] Then Return TheRequestResponse.InvalidUsernameOrPassword

            If PermissionEntry.Delete = False Then Return TheRequestResponse.Permissions_DeleteRestriction

            If Not ParentFolder Is Nothing Then
                Return WorkOrder_Delete(WoID)
            Else
                Return TheRequestResponse.Unknown
            End If

        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Removes the order from its parent folder without any permission check, and returns Unknown
    ''' when no parent folder is recorded.
    ''' </summary>
    Public Shared Function WorkOrder_Delete(ByVal WoID As Integer) As TheRequestResponse
        Try

            Dim WorkOrderInCollection As WorkOrder = WorkOrder_Retrieve(WoID, Collection.Folders.Folders)
            If Not WorkOrderInCollection Is Nothing Then
                ChangeNotSaved()

                Dim ParentFolder As Folder = WorkOrderInCollection.WoParentFolder
                If Not ParentFolder Is Nothing Then
                    ParentFolder.FolderItems.Remove(WorkOrderInCollection)
                    Return TheRequestResponse.[True]
                Else
                    Return TheRequestResponse.Unknown
                End If
            Else
                Return TheRequestResponse.WorkOrder_NotFound
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Moves an order after two permission checks: Write on the destination folder, and both Read
    ''' and Modify on the folder that currently holds it. The check that fails decides the code
    ''' returned, and Modify is reported before Read when both are missing.
    ''' </summary>
    Public Shared Function WorkOrder_Move(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse
        Try

            Dim DestinationFolder As Folder = FolderManagement.Locate(DestinationPath, Collection.Folders.Folders)
            Dim PermissionEntry As FolderPermissionEntry

            If DestinationFolder Is Nothing Then
                Return TheRequestResponse.Folder_NotFound
            Else
                If UserManagement.UserAuthenticated(UserName, Password, DestinationFolder, PermissionEntry) = TheRequestResponse.[True] Then

                    If PermissionEntry.Write Then
                        ' Despite its name, ParentFolder holds the work order; its WoParentFolder
                        ' is the source folder.
                        Dim ParentFolder As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
                        If Not ParentFolder Is Nothing Then
                            Dim ParentFolder2 As Folder = ParentFolder.WoParentFolder
                            If Not ParentFolder2 Is Nothing Then
                                Dim PermissionEntry2 As FolderPermissionEntry
                                If UserManagement.UserAuthenticated(UserName, Password, ParentFolder2, PermissionEntry2) = TheRequestResponse.[True] Then
                                    If PermissionEntry2.Read = True And PermissionEntry2.Modify = True Then
                                        Return WorkOrder_Move(WoID, DestinationPath)
                                    ElseIf PermissionEntry2.Modify = False Then
                                        Return TheRequestResponse.Permissions_ModifyRestriction
                                    ElseIf PermissionEntry2.Read = False Then
                                        Return TheRequestResponse.Permissions_ReadRestriction
                                    End If
                                Else
                                    Return TheRequestResponse.InvalidUsernameOrPassword
                                End If
                            Else
                                Return TheRequestResponse.Unknown
                            End If
                        Else
                            Return TheRequestResponse.WorkOrder_NotFound
                        End If
                    Else
                        Return TheRequestResponse.Permissions_WriteRestriction
                    End If
                Else
                    Return TheRequestResponse.InvalidUsernameOrPassword
                End If
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Moves an order without permission checks, but only into folders of type Folder or
    ''' WorkOrders; any other type is reported as Permissions_WriteRestriction. The order is removed
    ''' from its current folder, given the new path and parent, appended to the destination, and the
    ''' move is logged through Compare.
    ''' </summary>
    Public Shared Function WorkOrder_Move(ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse
        Try

            Dim DestinationFolder As Folder = FolderManagement.Locate(DestinationPath, Collection.Folders.Folders)


            If DestinationFolder Is Nothing Then
                Return TheRequestResponse.Folder_NotFound
            Else
                If DestinationFolder.FolderType = TheFolderType.Folder Or DestinationFolder.FolderType = TheFolderType.WorkOrders Then

                    Dim WorkOrder As WorkOrder = WorkOrder_Retrieve(WoID, Collection.Folders.Folders)

                    If Not WorkOrder Is Nothing Then
                        Dim ParentFolder As Folder = WorkOrder.WoParentFolder
                        If Not ParentFolder Is Nothing Then

                            Dim i As Integer = ParentFolder.FolderItems.IndexOf(WorkOrder)
                            ' An order whose recorded parent does not list it falls through to
                            ' Unknown below.
                            If i <> -1 Then

                                WorkOrder.WoProperties.Wo_DateModified = Now

                                ParentFolder.FolderItems.Remove(WorkOrder)
                                ChangeNotSaved()

                                WorkOrder.WoPath = DestinationPath
                                WorkOrder.WoParentFolder = DestinationFolder
                                ' The order is appended at the end of the destination's items, so
                                ' it does not keep its earlier position.
                                DestinationFolder.FolderItems.Add(WorkOrder)
                                WorkOrder.Compare(Nothing, "MOVED TO FOLDER """ & DestinationPath & """")

                                Return TheRequestResponse.[True]

                            End If
                        End If
                        Return TheRequestResponse.Unknown

                    Else
                        Return TheRequestResponse.WorkOrder_NotFound
                    End If
                Else
                    Return TheRequestResponse.Permissions_WriteRestriction
                End If
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Creates a new order in DestinationPath from an existing one and returns the new ID as the
    ''' numeric value of the TheRequestResponse return type. The destination must be of type Folder
    ''' or WorkOrders with Write permission for the caller, and the caller needs Read on the source
    ''' folder.
    ''' </summary>
    Public Shared Function WorkOrder_Copy(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal DestinationPath As String) As TheRequestResponse
        Try

            Dim DestinationFolder As Folder = FolderManagement.Locate(DestinationPath, Collection.Folders.Folders)
            Dim PermissionEntry As FolderPermissionEntry

            If DestinationFolder Is Nothing Then
                Return TheRequestResponse.Folder_NotFound
            Else
                If DestinationFolder.FolderType = TheFolderType.WorkOrders Or DestinationFolder.FolderType = TheFolderType.Folder Then
                    If UserManagement.UserAuthenticated(UserName, Password, DestinationFolder, PermissionEntry) = TheRequestResponse.[True] Then
                        If PermissionEntry.Write Then

                            Dim WorkOrderToCopy As WorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, Collection.Folders.Folders)
                            If Not WorkOrderToCopy Is Nothing Then
                                Dim ParentFolder As Folder = WorkOrderToCopy.WoParentFolder
                                If Not ParentFolder Is Nothing Then
                                    Dim PermissionEntry2 As FolderPermissionEntry
                                    If UserManagement.UserAuthenticated(UserName, Password, ParentFolder, PermissionEntry2) = TheRequestResponse.[True] Then
                                        If PermissionEntry2.Read = False Then
                                            Return TheRequestResponse.Permissions_ReadRestriction
                                        End If
                                    Else
                                        Return TheRequestResponse.InvalidUsernameOrPassword
                                    End If
                                Else
                                    Return TheRequestResponse.Unknown
                                End If
                                ' Fields are set one by one. WoId is freshly allocated and WoPath
                                ' takes the destination; the dates and history entry are set
                                ' below.
                                Dim NewWorkOrder As New WorkOrder
                                NewWorkOrder.WoId = WorkOrder_GetNewID()
                                NewWorkOrder.WoCharge = WorkOrderToCopy.WoCharge
                                NewWorkOrder.WoDateAssigned = WorkOrderToCopy.WoDateAssigned
                                NewWorkOrder.WoDateCompleted = WorkOrderToCopy.WoDateCompleted
                                NewWorkOrder.WoDepartment = WorkOrderToCopy.WoDepartment
                                NewWorkOrder.WoHours = WorkOrderToCopy.WoHours
                                NewWorkOrder.WoLocation = WorkOrderToCopy.WoLocation
                                NewWorkOrder.WoPriority = WorkOrderToCopy.WoPriority
                                NewWorkOrder.WoProblemDescription = WorkOrderToCopy.WoProblemDescription
                                NewWorkOrder.WoProblemResolution = WorkOrderToCopy.WoProblemResolution
                                NewWorkOrder.WoRequester = WorkOrderToCopy.WoRequester
                                NewWorkOrder.WoStatus = WorkOrderToCopy.WoStatus
                                NewWorkOrder.WoSummary = WorkOrderToCopy.WoSummary
                                NewWorkOrder.WoTechnician = WorkOrderToCopy.WoTechnician
                                NewWorkOrder.WoPath = DestinationPath
                                NewWorkOrder.WoApproved = WorkOrderToCopy.WoApproved
                                NewWorkOrder.WoAssetInformation = WorkOrderToCopy.WoAssetInformation
                                NewWorkOrder.WoCategory = WorkOrderToCopy.WoCategory
                                NewWorkOrder.WoCompany = WorkOrderToCopy.WoCompany
                                NewWorkOrder.WoDateDue = WorkOrderToCopy.WoDateDue
                                NewWorkOrder.WoEquipment = WorkOrderToCopy.WoEquipment
                                NewWorkOrder.WoFileAttachments = WorkOrderToCopy.WoFileAttachments
                                NewWorkOrder.WoHistory = WorkOrderToCopy.WoHistory
                                NewWorkOrder.WoSupportRepresentative = WorkOrderToCopy.WoSupportRepresentative
                                NewWorkOrder.WoUserDefinedInformation = WorkOrderToCopy.WoUserDefinedInformation
                                ' The new order's WoItems list is cleared and then filled with the
                                ' source's items one at a time.
                                NewWorkOrder.WoItems.Clear()
                                For Each i As WorkOrderItem In WorkOrderToCopy.WoItems
                                    NewWorkOrder.WoItems.Add(i)
                                Next


                                Dim ModifyStructure As New ArrayList
                                ModifyStructure.Add(UserName)
                                ModifyStructure.Add(Now)

                                NewWorkOrder.WoProperties.Wo_ModificationHistory.Add(ModifyStructure)
                                NewWorkOrder.WoParentFolder = DestinationFolder
                                NewWorkOrder.WoProperties.Wo_DateModified = Now
                                NewWorkOrder.WoProperties.Wo_DateCreated = Now
                                ' The copy event is logged on the source order, not on the new
                                ' one.
                                WorkOrderToCopy.Compare(Nothing, "COPY CREATED AT """ & DestinationPath & """")

                                DestinationFolder.FolderItems.Add(NewWorkOrder)
                                ChangeNotSaved()

                                Return NewWorkOrder.WoId
                            Else
                                Return TheRequestResponse.WorkOrder_NotFound
                            End If
                        Else
                            Return TheRequestResponse.Permissions_WriteRestriction
                        End If
                    Else
                        Return TheRequestResponse.InvalidUsernameOrPassword
                    End If
                Else
                    Return TheRequestResponse.Permissions_WriteRestriction
                End If
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function

    ''' <summary>
    ''' Returns the folder's FolderItems as they stand once the caller authenticates on that folder;
    ''' only authentication is checked, not a permission flag. An unknown path gives an empty list,
    ''' and failed authentication gives Nothing. An exception also yields Nothing, because the
    ''' function then reaches its end without a return value.
    ''' </summary>
    Public Shared Function WorkOrder_GetWorkOrders(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As ArrayList

        Try
            Dim Folder As Folder = FolderManagement.Locate(Path, Collection.Folders.Folders)


            If Not Folder Is Nothing Then
                If UserManagement.UserAuthenticated(UserName, Password, Folder) = TheRequestResponse.[True] Then
                    Return Folder.FolderItems
                Else
                    Return Nothing
                End If
            Else
                Return New ArrayList
            End If

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Refills the ListView with one row per item in the folder at Path, showing ID, summary and
    ''' status. Every item is cast to WorkOrder, and any exception is not caught here.
    ''' </summary>
    Public Shared Sub Populate(ByVal Path As String, ByVal ListView As ListView)

        ListView.Items.Clear()

        Dim WorkOrders As ArrayList = WorkOrder_GetWorkOrders("administrator", "ADMIN_PASSWORD_PLACEHOLDER", Path)

        ' WorkOrder_GetWorkOrders gives Nothing on failed authentication, which leaves the cleared
        ' list empty.
        If Not WorkOrders Is Nothing Then
            For i As Integer = 0 To WorkOrders.Count - 1
                Dim CurrentItem As New ListViewItem
                CurrentItem.Text = CType(WorkOrders.Item(i), WorkOrder).WoId
                CurrentItem.SubItems.Add(CType(WorkOrders.Item(i), WorkOrder).WoSummary)
                CurrentItem.SubItems.Add(CType(WorkOrders.Item(i), WorkOrder).WoStatus)
                ListView.Items.Add(CurrentItem)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Depth-first search for the order with WoID. A folder's own items are scanned before its
    ''' subfolders are searched recursively, and the first match wins. As a side effect the match's
    ''' WoParentFolder is set to the folder that holds it, which the edit, delete, move and copy
    ''' methods rely on. UserName and Password are only passed to the recursive calls.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Collection As ArrayList) As WorkOrder
        Dim FolderWorkOrder As WorkOrder
        Try
            If Not Collection Is Nothing Then
                For Each F As Folder In Collection

                    ' FolderItems can hold objects other than work orders, so each item's type is
                    ' checked before its ID is compared.
                    For Each i As Object In F.FolderItems
                        If TypeOf i Is WorkOrder Then
                            If CType(i, WorkOrder).WoId = WoID Then
                                ' This assignment on an Object is late-bound, and it sets the
                                ' parent reference that the callers read.
                                i.WoParentFolder = F
                                Return CType(i, WorkOrder)
                            End If
                        End If
                    Next

                    FolderWorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, F.Folders)

                    If Not FolderWorkOrder Is Nothing Then
                        Return FolderWorkOrder
                    End If

                Next

            End If
            ' Nothing when no folder at any depth matched.
            Return FolderWorkOrder
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Runs the same search, and also fills ParentFolderPermissionEntry by authenticating against
    ''' the folder that holds the match. Subfolders are searched with the four-argument overload, so
    ''' the permission lookup happens only once, at this level. When no order matches,
    ''' FolderWorkOrder is Nothing at the final authentication, the member access throws, and the
    ''' Catch returns Nothing. UserGUID is not read.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal UserName As String, ByVal Password As String, ByVal WoID As Integer, ByVal Collection As ArrayList, ByRef ParentFolderPermissionEntry As FolderPermissionEntry, ByVal UserGUID As String) As WorkOrder
        Dim FolderWorkOrder As WorkOrder
        Try
            If Not Collection Is Nothing Then
                For Each F As Folder In Collection
                    For Each Item As Object In F.FolderItems
                        Dim WorkOrder As WorkOrder = TryCast(Item, WorkOrder)

                        If Not WorkOrder Is Nothing AndAlso WorkOrder.WoId = WoID Then

                            WorkOrder.WoParentFolder = F
                            UserManagement.UserAuthenticated(UserName, Password, F, ParentFolderPermissionEntry)
                            Return WorkOrder

                        End If
                    Next

                    FolderWorkOrder = WorkOrder_Retrieve(UserName, Password, WoID, F.Folders)

                    If Not FolderWorkOrder Is Nothing Then

                        UserManagement.UserAuthenticated(UserName, Password, FolderWorkOrder.WoParentFolder, ParentFolderPermissionEntry)
                        Return FolderWorkOrder

                    End If

                Next
            End If
            UserManagement.UserAuthenticated(UserName, Password, FolderWorkOrder.WoParentFolder, ParentFolderPermissionEntry)
            Return FolderWorkOrder
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Version of the same depth-first search without credentials, used by the internal overloads
    ''' and by ID allocation; it also sets WoParentFolder on the match.
    ''' </summary>
    Public Shared Function WorkOrder_Retrieve(ByVal WoID As Integer, ByVal Collection As ArrayList) As WorkOrder
        Dim FolderWorkOrder As WorkOrder
        Try

            If Not Collection Is Nothing Then
                For Each F As Folder In Collection

                    For Each i As Object In F.FolderItems

                        If TypeOf i Is WorkOrder Then
                            If CType(i, WorkOrder).WoId = WoID Then
                                i.WoParentFolder = F
                                Return CType(i, WorkOrder)
                            End If
                        End If
                    Next


                    FolderWorkOrder = WorkOrder_Retrieve(WoID, F.Folders)

                    If Not FolderWorkOrder Is Nothing Then
                        Return FolderWorkOrder
                    End If

                Next

            End If
            Return FolderWorkOrder
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function WorkOrder_SendReceiptNotification(ByVal WorkOrder As WorkOrder)

        If Collection.Settings_RRN_Enable = True Then

        End If

    End Function
End Class
End Namespace
