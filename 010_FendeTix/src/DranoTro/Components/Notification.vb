' Holds per-type notification settings (subject, body, type code, enabled flag and recipients) and
' shared helpers. The helpers give each TheNotificationType value a default name, description and
' template, and fill the bracketed short codes in a template with work order data.
' GenerateRuntimeText runs ParseMessage and passes the result through DecodeString. ParseMessage
' applies caller-supplied "code=value" pairs first, then work order field reference codes with
' their user sub-codes, then a chain of older fixed codes, recursing once for each older code it
' finds, and does every substitution through ReplaceValue, which matches any letter case.
' NotificationCollection keeps Notification objects in an ArrayList and finds them by type with a
' linear scan that stops at the first match.
Namespace DranoTro.Components
<Serializable()> Public Class Notification

    Private varNotificationSubject As String
    Public Property NotificationSubject() As String
        Get
            Return varNotificationSubject
        End Get
        Set(ByVal value As String)
            varNotificationSubject = value
        End Set
    End Property

    Private varNotificationBody As String
    Public Property NotificationBody() As String
        Get
            Return varNotificationBody
        End Get
        Set(ByVal value As String)
            varNotificationBody = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as an Integer while the shared helpers take TheNotificationType;
    ''' NotificationCollection finds a notification by comparing this value with the enum argument
    ''' it is given.
    ''' </summary>
    Private varNotificationType As Integer
    Public Property NotificationType() As Integer
        Get
            Return varNotificationType
        End Get
        Set(ByVal value As Integer)
            varNotificationType = value
        End Set
    End Property

    ''' <summary>
    ''' Starts False, so a new notification stays off until it is switched on;
    ''' NotificationCollection.IsEnabled reads this flag.
    ''' </summary>
    Private varNotificationEnabled As Boolean = False
    Public Property NotificationEnabled() As Boolean
        Get
            Return varNotificationEnabled
        End Get
        Set(ByVal value As Boolean)
            varNotificationEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty ArrayList so recipients can be added to a new instance at once; the
    ''' setter accepts any list, including Nothing.
    ''' </summary>
    Private varNotificationRecipients As New ArrayList
    Public Property NotificationRecipients() As ArrayList
        Get
            Return varNotificationRecipients
        End Get
        Set(ByVal value As ArrayList)
            varNotificationRecipients = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the explanatory text for a type; bulletin and password recovery map to an empty
    ''' string, and a value not listed in the Select reaches the end of the function and yields
    ''' Nothing, as in the other lookups here.
    ''' </summary>
    Public Shared Function GetNotificationDescription(ByVal NotificationType As TheNotificationType) As String
        Select Case NotificationType
            Case TheNotificationType.BulletinNotification
                Return ""
            Case TheNotificationType.PasswordRecoveryNotification
                Return ""
            Case TheNotificationType.RuleNotificationCustom
                Return "Automated rule custom notification..."
            Case TheNotificationType.RuleNotification
                Return "Automated rule notification..."
            Case TheNotificationType.WorkOrderAssignment
                Return "An email is sent to technicians when a new work order has been assigned to them..."
            Case TheNotificationType.WorkOrderCompletion
                Return "An email is sent to requesters once their work orders have been completed..."
            Case TheNotificationType.WorkOrderUpdate
                Return "Notifies assigned technicians when their work orders have been updated or modified..."
            Case TheNotificationType.WorkOrderFollowUp
                Return "Helps ensure customer satisfaction by dispatching a follow-up email after work order completion..."
            Case TheNotificationType.WorkOrderOverdue
                Return "An email is sent to selected users notifying them of any recent overdue work orders..."
            Case TheNotificationType.WorkOrderSubmission
                Return "An email is sent to selected users notifying them of when a new work order has been submitted..."
            Case TheNotificationType.WorkOrderSubmissionReceipt
                Return "A receipt email is sent to the requester of a new work order upon submission..."
        End Select
    End Function

    ''' <summary>
    ''' Bracketed tokens are short codes for ParseMessage to fill, so a token like [Identifier] is
    ''' replaced only when a work order field uses that reference name. "[dt-ticket-[Identifier]]"
    ''' nests one: if [Identifier] becomes 42, the subject ends in "[dt-ticket-42]". [OVERDUETOTAL]
    ''' and [SUBMISSIONTOTAL] are in none of ParseMessage's fixed lists, so they are filled only by
    ''' an AdditionalInsertText pair such as "OVERDUETOTAL=3", unless a work order field has that
    ''' name. Both rule types share one subject.
    ''' </summary>
    Public Shared Function GetDefaultSubjectLine(ByVal NotificationType As TheNotificationType) As String
        Select Case NotificationType
            Case TheNotificationType.BulletinNotification
                Return "New Bulletin Posted"
            Case TheNotificationType.PasswordRecoveryNotification
                Return "Your DranoTro Web Client Account Password"
            Case TheNotificationType.RuleNotification
                Return "Automated Event: #[Identifier] - [Work_Order_Summary] -  [dt-ticket-[Identifier]]"
            Case TheNotificationType.RuleNotificationCustom
                Return "Automated Event: #[Identifier] - [Work_Order_Summary] -  [dt-ticket-[Identifier]]"
            Case TheNotificationType.WorkOrderAssignment
                Return "New Work Order Assigned: #[Identifier] - [Work_Order_Summary] -  [dt-ticket-[Identifier]]"
            Case TheNotificationType.WorkOrderCompletion
                Return "Work Order [Identifier] Completed - [Work_Order_Summary] -  [dt-ticket-[Identifier]]"
            Case TheNotificationType.WorkOrderUpdate
                Return "Work Order Update: #[Identifier] - [Work_Order_Summary] -  [dt-ticket-[Identifier]]"
            Case TheNotificationType.WorkOrderFollowUp
                Return "Follow-up on work order #[ID]"
            Case TheNotificationType.WorkOrderOverdue
                Return "[OVERDUETOTAL] Work Orders Overdue"
            Case TheNotificationType.WorkOrderSubmission
                Return "[SUBMISSIONTOTAL] New Web Client Submission(s)"
            Case TheNotificationType.WorkOrderSubmissionReceipt
                Return "Request Receipt:  #[Identifier] - [Work_Order_Summary] -  [dt-ticket-[Identifier]]"
        End Select
    End Function

    ''' <summary>
    ''' "{NewLine}" stays in the returned string as a literal marker, not a line break; the receipt
    ''' body is the only one that also inserts a real character, vbTab, to line up its labels. The
    ''' follow-up body uses the older upper-case codes ([ID], [SUMMARY], [REQUESTER] and so on) that
    ''' ParseMessage's legacy chain handles, while most of the others use reference-name codes such
    ''' as [Work_Order_Summary].
    ''' </summary>
    Public Shared Function GetDefaultBodyLine(ByVal NotificationType As TheNotificationType) As String
        Select Case NotificationType
            Case TheNotificationType.BulletinNotification
                Return "Dear [USER]," & "{NewLine}" & "In the last few minutes, a new bulletin which applies to you, has been posted.  You may view further details regarding this newly-posted bulletin by logging into the DranoTro Web Client." & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.PasswordRecoveryNotification
                Return "Dear [USER]," & "{NewLine}" & "You asked to be sent your DranoTro Web Client account password earlier today, which returned the following: [PASSWORD]" & "{NewLine}{NewLine}" & "If you have any questions, please email us at admin@email.com." & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.RuleNotification
                Return "Dear [USER]," & "{NewLine}" & "This is an automated message generated by the DranoTro System automation engine.  The following actions were recently performed on work order #[ID]:" & "{NewLine}{NewLine}" & "Summary:   [Work_Order_Summary]" & "{NewLine}" & "Requester: [Work_Order_Requester]" & "{NewLine}" & "Technician(s): [work_orders_technicians]" & "{NewLine}{NewLine}" & "Activity Log:" & "{NewLine}" & "[Activity_Log]" & "{NewLine}{NewLine}" & "To view the exact changes made, please log on to your nearest Desktop or Web Client." & "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk"
            Case TheNotificationType.RuleNotificationCustom
                Return "Dear [USER]," & "{NewLine}" & "This is an automated message generated by the DranoTro System automation engine.  The following actions were recently performed on work order #[ID]:" & "{NewLine}{NewLine}" & "Summary:   [Work_Order_Summary]" & "{NewLine}" & "Requester: [Work_Order_Requester]" & "{NewLine}" & "Technician(s): [work_orders_technicians]" & "{NewLine}{NewLine}" & "Activity Log:" & "{NewLine}" & "[Activity_Log]" & "{NewLine}{NewLine}" & "To view the exact changes made, please log on to your nearest Desktop or Web Client." & "{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk"
            Case TheNotificationType.WorkOrderAssignment
                Return "Dear [work_orders_technicians]," & "{NewLine}" & "You have recently been assigned work order #[Identifier].  Shown below is a summary of the work order:" & "{NewLine}{NewLine}" & "Work Order #: [Identifier]" & "{NewLine}" & "Summary: [Work_Order_Summary]" & "{NewLine}" & "Description: [Work_Order_Description]" & "{NewLine}{NewLine}" & "Requester: [Work_Order_Requester]" & "{NewLine}" & "Location: [Work_Order_Location]" & "{NewLine}" & "Department: [Work_Order_Department]" & "{NewLine}" & "Priority: [Work_Order_Priority]" & "{NewLine}" & "Date: [Work_Order_DateAssigned]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.WorkOrderCompletion
                Return "Dear [Work_Order_Requester]," & "{NewLine}" & "We thought you would like to know the work request you submitted, #[ID], has been completed.  Should you have any questions regarding the completion of this request, please contact us at admin@email.com." & "{NewLine}{NewLine}" & "Request Number: [Identifier]" & "{NewLine}" & "Summary: [Work_Order_Summary]" & "{NewLine}" & "Date Submitted: [Object_DateCreated]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.WorkOrderUpdate
                Return "Dear [work_orders_technicians]," & "{NewLine}" & "In the last few moments, work order #[Identifier] has been updated.  Please check this work order for more details." & "{NewLine}{NewLine}" & "Here is a brief history of the changes made:" & "{NewLine}{NewLine}" & "[Activity_Log]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff "
            Case TheNotificationType.WorkOrderFollowUp
                Return "Dear [Work_Order_Requester]," & "{NewLine}" & "We wanted to ensure your satisfaction by following-up on your recently-completed work request.  If the work performed was unsatisfactory or incomplete, please contact us at admin@email.com.  Shown below is a summary of the work order:" & "{NewLine}{NewLine}" & "Work Order #: [ID]" & "{NewLine}" & "Summary: [SUMMARY]" & "{NewLine}" & "Description: [DESCRIPTION]" & "{NewLine}{NewLine}" & "Requester: [REQUESTER]" & "{NewLine}" & "Location: [LOCATION]" & "{NewLine}" & "Department: [DEPARTMENT]" & "{NewLine}" & "Priority: [PRIORITY]" & "{NewLine}" & "Date: [DATEASSIGNED]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.WorkOrderOverdue
                Return "Dear [USER]," & "{NewLine}" & "In the last few minutes, it has been determined that [OVERDUETOTAL] work order(s) are overdue, which have yet to be completed.  The following work orders are currently past due:" & "{NewLine}{NewLine}" & "[OVERDUE]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.WorkOrderSubmission
                Return "Dear [ADMINISTRATOR]," & "{NewLine}" & "In the last few minutes, [SUBMISSIONTOTAL] new work order(s) have been submitted via the Web Client.  Please check the appropriate folder(s) for details." & "{NewLine}{NewLine}" & "[INCOMING]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
            Case TheNotificationType.WorkOrderSubmissionReceipt
                Return "Dear [Work_Order_Requester]," & "{NewLine}" & "We thought you would like to know the work request you submitted, #[Identifier], has been successfully received.  Should you have any questions regarding the status of this request, please contact us at admin@email.com." & "{NewLine}{NewLine}" & "Request Number:" & vbTab & "[Identifier]" & "{NewLine}" & "Summary:" & vbTab & "[Work_Order_Summary]" & "{NewLine}" & "Date Submitted:" & vbTab & "[Object_DateCreated]" & "{NewLine}{NewLine}" & "Thanks," & "{NewLine}" & "Help Desk Staff"
        End Select
    End Function

    ''' <summary>
    ''' Display name for each type; a value not listed here yields Nothing.
    ''' </summary>
    Public Shared Function GetNotificationName(ByVal NotificationType As TheNotificationType) As String
        Select Case NotificationType
            Case TheNotificationType.BulletinNotification
                Return "New Bulletin Notification"
            Case TheNotificationType.PasswordRecoveryNotification
                Return "Password Recovery Notification"
            Case TheNotificationType.RuleNotification
                Return "Rule Action Notification"
            Case TheNotificationType.RuleNotificationCustom
                Return "Custom Rule Action Notification"
            Case TheNotificationType.WorkOrderAssignment
                Return "Work Order Assignment Notification for Technicians"
            Case TheNotificationType.WorkOrderCompletion
                Return "Work Order Completion Notification for Requesters"
            Case TheNotificationType.WorkOrderUpdate
                Return "Work Order Update Notification"
            Case TheNotificationType.WorkOrderFollowUp
                Return "Work Order Follow-up Notification"
            Case TheNotificationType.WorkOrderOverdue
                Return "Overdue Work Order Notification"
            Case TheNotificationType.WorkOrderSubmission
                Return "New Work Order Submission Notification"
            Case TheNotificationType.WorkOrderSubmissionReceipt
                Return "Work Order Submission Receipt Notification"
        End Select
    End Function

    ''' <summary>
    ''' Returns False only for password recovery, plain rule and bulletin notifications; every other
    ''' value, including RuleNotificationCustom, returns True.
    ''' </summary>
    Public Shared Function IsAutomatedNotification(ByVal NotificationType As TheNotificationType) As Boolean
        Select Case NotificationType
            Case TheNotificationType.PasswordRecoveryNotification, TheNotificationType.RuleNotification, TheNotificationType.BulletinNotification
                Return False
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Substitutes short codes with ParseMessage and then decodes the result; the NotificationType
    ''' argument is not read, and ObjectParent is handed to ParseMessage's WorkOrder parameter.
    ''' </summary>
    Public Shared Function GenerateRuntimeText(ByVal MessageText As String, ByVal NotificationType As TheNotificationType, ByVal ObjectParent As ObjectParent, _
                                               Optional ByVal AdditionalInsertText As String() = Nothing) As String
        Return DecodeString(ParseMessage(MessageText, ObjectParent, AdditionalInsertText))
    End Function

    ''' <summary>
    ''' Returns Text with its short codes replaced; when WorkOrder is Nothing, only the
    ''' AdditionalInsertText pairs are applied. The result is declared as Object but is the string
    ''' built here.
    ''' </summary>
    Public Shared Function ParseMessage(ByVal Text As String, ByVal WorkOrder As WorkOrder, Optional ByVal AdditionalInsertText As String() = Nothing) As Object

        ' CompareSource is a lower-case copy used only to test whether a code appears in any case;
        ' it is refreshed after every replacement so that later tests never look at stale text.
        Dim CompareSource As String = Text.ToLower
        If AdditionalInsertText IsNot Nothing Then
            'parse search criteria, this is to allow for custom additional text short codes
            For Each Ins As String In AdditionalInsertText
                ' Each entry has the form "code=value" and is split at its first "=", so the value
                ' may itself contain "="; for example "OVERDUETOTAL=3" turns "[overduetotal]" or
                ' "[OVERDUETOTAL]" into "3". Entries with no "=" are skipped.
                If Ins.IndexOf("=") > -1 Then
                    Dim InsertShortCode As String = Ins.Substring(0, Ins.IndexOf("="))
                    Dim InsertShortCodeValue As String = Ins.Substring(Ins.IndexOf("=") + 1)
                    If CompareSource.IndexOf("[" & InsertShortCode.ToLower & "]") > -1 Then
                        Text = ReplaceValue(Text, "[" & InsertShortCode & "]", InsertShortCodeValue)
                        CompareSource = Text.ToLower
                    End If
                End If
            Next
        End If


        'DEVNOTE: Insert & value form fields into email template w/object reference field definitions
        If Not WorkOrder Is Nothing Then
            'for each field definition, replace any text short code with actual values
            For Each FieldDefinition As FendeTix.DranoTro.Components.Fields.FieldDefinition In FieldManagement.CachedObjects(TheObjectType.WorkOrder)
                ' A field definition from FieldManagement's cached work order fields is processed
                ' only when "[ReferenceName]" appears in the text in some letter case.
                If CompareSource.IndexOf("[" & FieldDefinition.Field_ReferenceName.ToLower & "]") > -1 Then

                    ' Dotted sub-codes such as "[Work_Order_Requester].[SomeField]" name a field
                    ' of the user linked to the work order. They are resolved before the plain
                    ' code, because replacing "[Work_Order_Requester]" first would leave
                    ' "value.[SomeField]" with nothing left to match.
                    Dim SubCodeLookup As String = "[" & FieldDefinition.Field_ReferenceName & "].["

                    Dim FoundMore As Boolean = True
                    While FoundMore
                        ' This lookup matches the reference name's exact case. Each pass replaces
                        ' the occurrence it found, in every case form, through ReplaceValue, so
                        ' the loop stops once no such sub-code remains.
                        If Text.IndexOf(SubCodeLookup) > -1 Then
                            ' Example: in "[Work_Order_Requester].[Phone] x", StartIndex points
                            ' just past ".[", and SubCode becomes "Phone", the text up to the next
                            ' "]".
                            Dim StartIndex As Integer = Text.IndexOf(SubCodeLookup) + SubCodeLookup.Length
                            Dim SubCode = Text.Substring(StartIndex)
                            SubCode = SubCode.Substring(0, SubCode.IndexOf("]"))

                            ' Only three reference names resolve to a user: the requester, the
                            ' first listed technician and the support representative. For any
                            ' other field, CachedUserObject stays Nothing and the sub-code is
                            ' replaced with an empty string.
                            Dim CachedUserObject As User = Nothing
                            Select Case FieldDefinition.Field_ReferenceName
                                Case "Work_Order_Requester"
                                    If WorkOrder.WoRequester <> Nothing Then
                                        CachedUserObject = UserManagement.User_Retrieve(WorkOrder.WoRequester).ReturnObject
                                    End If
                                Case "work_orders_technicians"
                                    If WorkOrder.WoTechnician.Count > 0 Then
                                        CachedUserObject = UserManagement.User_Retrieve(WorkOrder.WoTechnician(0).Name).ReturnObject
                                    End If
                                Case "Work_Order_Support_Representative"
                                    If WorkOrder.WoSupportRepresentative <> Nothing Then
                                        CachedUserObject = UserManagement.User_Retrieve(WorkOrder.WoSupportRepresentative).ReturnObject
                                    End If
                            End Select

                            ' When there is no linked user, or the user has no field named
                            ' SubCode, the whole sub-code becomes an empty string, which also lets
                            ' the While loop move on.
                            If CachedUserObject IsNot Nothing Then
                                Dim CachedUserObjectFieldDefinition As Fields.FieldDefinition = FieldManagement.Field_Retrieve(SubCode, TheObjectType.User)
                                If CachedUserObjectFieldDefinition IsNot Nothing Then
                                    Text = ReplaceValue(Text, SubCodeLookup & SubCode & "]", CStr(CachedUserObject.GetValue(CachedUserObjectFieldDefinition)))
                                Else
                                    Text = ReplaceValue(Text, SubCodeLookup & SubCode & "]", "")
                                End If
                            Else
                                Text = ReplaceValue(Text, SubCodeLookup & SubCode & "]", "")
                            End If

                        Else
                            FoundMore = False
                        End If
                    End While

                    ' HTML text fields are passed through FormatFieldMemoValueStripHtmlForCompare
                    ' before insertion; every other data type inserts GetValue as it is.
                    If FieldDefinition.Field_DataType = DataType.htmLtext Then
                        Text = ReplaceValue(Text, "[" & FieldDefinition.Field_ReferenceName & "]", WorkOrder.FormatFieldMemoValueStripHtmlForCompare(WorkOrder.GetValue(FieldDefinition)))
                    Else
                        Text = ReplaceValue(Text, "[" & FieldDefinition.Field_ReferenceName & "]", WorkOrder.GetValue(FieldDefinition))
                    End If


                    ' Refreshed so that later field tests and the legacy chain see the substituted
                    ' text.
                    CompareSource = Text.ToLower
                End If
            Next



            'DEPRECIATED VALUES
            If CompareSource.IndexOf("[id]") > -1 Then
                Text = ReplaceValue(Text, "[id]", WorkOrder.Identifier)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[technician]") > -1 Then
                Text = ReplaceValue(Text, "[technician]", WorkOrder.FormatWorkOrderTechnicianContent(True))
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[summary]") > -1 Then
                Text = ReplaceValue(Text, "[summary]", WorkOrder.WoSummary)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[description]") > -1 Then
                Text = ReplaceValue(Text, "[description]", WorkOrder.FormatFieldMemoValueStripHtmlForCompare(WorkOrder.WoProblemDescription))
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[location]") > -1 Then
                Text = ReplaceValue(Text, "[location]", WorkOrder.WoLocation)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[department]") > -1 Then
                Text = ReplaceValue(Text, "[department]", WorkOrder.WoDepartment)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[company]") > -1 Then
                Text = ReplaceValue(Text, "[company]", WorkOrder.WoCompany)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[priority]") > -1 Then
                Text = ReplaceValue(Text, "[priority]", CType(WorkOrder.WoPriority, TheWorkOrderPriority).ToString)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[dateassigned]") > -1 Then
                Text = ReplaceValue(Text, "[dateassigned]", WorkOrder.WoDateAssigned)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[location]") > -1 Then
                Text = ReplaceValue(Text, "[location]", WorkOrder.WoLocation)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[requester]") > -1 Then
                Text = ReplaceValue(Text, "[requester]", WorkOrder.WoRequester)
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[actionhistory]") > -1 Then
                Text = ReplaceValue(Text, "[actionhistory]", DecodeString(WorkOrder.ActivityLog))
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("{actionhistory}") > -1 Then
                Text = ReplaceValue(Text, "{actionhistory}", DecodeString(WorkOrder.ActivityLog))
                Return ParseMessage(Text, WorkOrder)
            ElseIf CompareSource.IndexOf("[datesubmitted]") > -1 Then
                Text = ReplaceValue(Text, "[datesubmitted]", WorkOrder.WoDateCreated)
                Return ParseMessage(Text, WorkOrder)
            Else
                ' Every code tested in the chain is gone by this point, so of these replacements
                ' only [ACTIONS] and {ACTIONS}, which the chain does not test, can still match, in
                ' any letter case.
                Text = ReplaceValue(Text, "[TECHNICIAN]", WorkOrder.FormatWorkOrderTechnicianContent(True))
                Text = ReplaceValue(Text, "[ID]", WorkOrder.Identifier)
                Text = ReplaceValue(Text, "[SUMMARY]", WorkOrder.WoSummary)
                Text = ReplaceValue(Text, "[DESCRIPTION]", DecodeString(WorkOrder.WoProblemDescription))
                Text = ReplaceValue(Text, "[REQUESTER]", WorkOrder.WoRequester)
                Text = ReplaceValue(Text, "[LOCATION]", WorkOrder.WoLocation)
                Text = ReplaceValue(Text, "[DEPARTMENT]", WorkOrder.WoDepartment)
                Text = ReplaceValue(Text, "[PRIORITY]", CType(WorkOrder.WoPriority, TheWorkOrderPriority).ToString)
                Text = ReplaceValue(Text, "[DATEASSIGNED]", WorkOrder.WoDateAssigned)

                Text = ReplaceValue(Text, "[ACTIONHISTORY]", DecodeString(WorkOrder.ActivityLog))
                Text = ReplaceValue(Text, "{ACTIONHISTORY}", DecodeString(WorkOrder.ActivityLog))
                Text = ReplaceValue(Text, "[ACTIONS]", DecodeString(WorkOrder.ActivityLog))
                Text = ReplaceValue(Text, "{ACTIONS}", DecodeString(WorkOrder.ActivityLog))

            End If

        End If

        ' Also the point where each recursive call returns.
        Return Text
    End Function

    ''' <summary>
    ''' Replaces every occurrence of OldValue whatever its letter case. The three plain Replace
    ''' calls cover the exact, all-lower and all-upper forms, and the loop catches mixed forms.
    ''' Example: for "Hi [Id]" with "[ID]" and "42", no plain call matches; IndexOf finds index 3,
    ''' four characters are removed and "42" is inserted, giving "Hi 42".
    ''' </summary>
    Public Shared Function ReplaceValue(ByVal Text As String, ByVal OldValue As String, ByVal NewValue As String) As String

        'note: they cover all cases
        Text = Text.Replace(OldValue, NewValue)
        Text = Text.Replace(OldValue.ToLower, NewValue)
        Text = Text.Replace(OldValue.ToUpper, NewValue)
        Dim Index As Integer = Text.IndexOf(OldValue, StringComparison.OrdinalIgnoreCase)
        While Index > -1
            Text = Text.Remove(Index, OldValue.Length).Insert(Index, NewValue & "")
            ' The next search starts after the inserted text, so this loop never rescans a
            ' NewValue that contains OldValue and always ends. NewValue & "" turns Nothing into an
            ' empty string for both Insert and Length.
            Index = Text.IndexOf(OldValue, Index + (NewValue & "").Length, StringComparison.OrdinalIgnoreCase)
        End While
        Return Text
    End Function

End Class

''' <summary>
''' XmlInclude tells XmlSerializer to expect Notification objects, which it cannot infer from the
''' untyped ArrayList in Items.
''' </summary>
<Serializable(), System.Xml.Serialization.XmlInclude(GetType(Notification))> _
Public Class NotificationCollection
    Private varItems As New ArrayList
    Public Property Items() As ArrayList
        Get
            Return varItems
        End Get
        Set(ByVal value As ArrayList)
            varItems = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the ArrayList index. Several notifications of one type may be added, but Item,
    ''' IsEnabled and Remove by type see only the first.
    ''' </summary>
    Public Function Add(ByVal Notification As Notification) As Integer
        Return varItems.Add(Notification)
    End Function

    Public Sub Remove(ByVal Notification As Notification)
        varItems.Remove(Notification)
    End Sub

    ''' <summary>
    ''' Removes the first notification of that type; when there is none, Item returns Nothing and
    ''' ArrayList.Remove leaves the list unchanged.
    ''' </summary>
    Public Sub Remove(ByVal NotificationType As TheNotificationType)
        varItems.Remove(Item(NotificationType))
    End Sub

    ''' <summary>
    ''' Linear scan that returns the first notification whose Integer type equals the enum value, or
    ''' Nothing.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal NotificationType As TheNotificationType) As Notification
        Get
            For Each NotificationObject As Notification In varItems
                If NotificationObject.NotificationType = NotificationType Then
                    Return NotificationObject
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Gives the enabled flag of the first notification of that type; when none exists, the getter
    ''' ends without a Return and yields False.
    ''' </summary>
    Public ReadOnly Property IsEnabled(ByVal NotificationType As TheNotificationType) As Boolean
        Get
            For Each NotificationObject As Notification In varItems
                If NotificationObject.NotificationType = NotificationType Then
                    Return NotificationObject.NotificationEnabled
                End If
            Next
        End Get
    End Property
End Class
End Namespace
