' Runs the server side of a work-order help desk. Creating an instance aborts any threads still in
' the shared thread list, repairs folder data, starts six endless worker threads, and starts a
' one-off loader that may start the remoting and TCP servers. The workers share state held
' elsewhere: the collection settings and data, the pending-notification list, the
' pending-modification list and the TCP client table. They reach the UI only through the events
' declared here. Notification and automation code never sends mail itself; it queues MailMessage
' objects, and the dispatch thread drains them about once a second.
Imports FendeTix.DranoTro.Organization
Imports FendeTix.DranoTro.Organization.modOrganization
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Server
Imports System.IO
Imports System.Threading
Namespace DranoTro.Session
''' <summary>
''' Owns one RemotingServer and one TCPserver. Server_Start and Server_Stop keep the two in step,
''' and the TCP side starts only after the remoting side reports that it has started.
''' </summary>
Public Class Management

    Public Event OnServerClientEventChanged()
    Public Event OnServerInitializing()
    Public Event OnCheckRegistration()
    Public Event OnServerMinimizedChanged()
    Public Event OnServerStarted()
    ''' <summary>
    ''' Raised once per background cycle with the current time, which the call converts to its
    ''' string form.
    ''' </summary>
    Public Event OnServerStatusChanged(ByVal Status As String)
    ''' <summary>
    ''' Its client events are wired to the handlers below through Handles clauses. Clients is a
    ''' keyed table that is read by key and removed from by client ID.
    ''' </summary>
    Public WithEvents TCPServer As New TCPserver()
    Public Event OnServerStopped()

    ''' <summary>
    ''' Nothing until Server_Start runs. It is set back to Nothing only after Server_Stop sees the
    ''' remoting server report that it has stopped.
    ''' </summary>
    Public Server_Main As RemotingServer
    ''' <summary>
    ''' Step counter for BackGroundThread. It moves through 1 to 6 and is reset when it reaches 7,
    ''' with one step per second.
    ''' </summary>
    Public BackGroundThreadCount As Integer = 0
    ''' <summary>
    ''' Counts passes through step 6. At 150 the registration check event fires and the count
    ''' restarts at zero.
    ''' </summary>
    Public BackGroundThreadCountRegistration As Integer = 0


    ''' <summary>
    ''' The constructor starts all worker threads, so the events below can be raised on worker
    ''' threads as soon as the instance exists.
    ''' </summary>
    Public Sub New()
        Me.InitializationProcedure()
    End Sub

    ''' <summary>
    ''' Starts the remoting server, creating it on first use, and then the TCP server.
    ''' OnServerStarted or OnServerStopped reports which outcome happened.
    ''' </summary>
    Public Sub Server_Start()
        Try
            If Server_Main Is Nothing Then
                Server_Main = New RemotingServer
                Server_Main.StartServer()
                If Server_Main.ServerStarted Then
                    Me.TCPServer.Server_Start()
                    RaiseEvent OnServerStarted()

                Else
                    RaiseEvent OnServerStopped()
                End If
            Else

                ' An existing server that already reports running is left alone, and no event is
                ' raised.
                If Server_Main.ServerStarted = False Then
                    Server_Main.StartServer()
                    If Server_Main.ServerStarted Then
                        ' TCP starts only after a successful remoting start, so a failed remoting
                        ' start leaves the TCP side stopped.
                        Me.TCPServer.Server_Start()
                        RaiseEvent OnServerStarted()
                    Else
                        RaiseEvent OnServerStopped()
                    End If
                End If

            End If
        Catch ex As Exception
            ' Any exception from either server is shown to the user in a message box instead of
            ' being rethrown.
            MessageBox.Show(ex.Message, "DranoTro Server", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Sub Server_Stop()
        Dim Started As Boolean = True
        If Not Server_Main Is Nothing Then

            Server_Main.StopServer()
            ' Started is always True here. A server that still reports running after StopServer
            ' therefore raises OnServerStarted and returns with Server_Main kept, so a later call
            ' can try again.
            Select Case Server_Main.ServerStarted
                Case False

                Case Started
                    RaiseEvent OnServerStarted()
                    Exit Sub
                Case Else
                    Exit Sub
            End Select
            ' Clients are told to disconnect while the server objects still exist, before the
            ' reference is dropped.
            Me.EnableDisconnect()
            Server_Main = Nothing
            RaiseEvent OnServerStopped()
        End If
    End Sub

    ''' <summary>
    ''' Lets outside callers ask listeners to refresh their view of connected clients.
    ''' </summary>
    Public Sub UpdateClients()

        RaiseEvent OnServerClientEventChanged()

    End Sub
    ''' <summary>
    ''' Each new client is first told its own ID in the form ClientGUID|id. Later Message packets
    ''' use that ID as their address.
    ''' </summary>
    Private Sub TCPServer_OnClientConnected(ByVal Client As FendeTix.DranoTro.Server.Client) Handles TCPServer.OnClientConnected
        Client.Send("ClientGUID|" & Client.ID)
    End Sub
    Private Sub TCPServer_OnClientDataReceived(ByVal Client As FendeTix.DranoTro.Server.Client, ByVal Data As String) Handles TCPServer.OnClientDataReceived
        ' Packets are pipe-separated text. The first field picks the action, and any code other
        ' than Message is ignored.
        Dim DataArr As String() = Data.Split(Char.Parse("|"))
        Dim Code As String = DataArr(0)
        Select Case Code
            Case "Message"
                Dim ClientKey As String
                Dim c As Client
                ' The target client ID is the third field, so a Message packet needs at least
                ' three fields. For example, Message|x|abc is routed to the client whose ID is
                ' abc.
                If DataArr.Length > 2 Then
                    For Each ClientKey In Me.TCPServer.Clients.Keys
                        If Not Me.TCPServer.Clients.Item(ClientKey) Is Nothing Then
                            c = Me.TCPServer.Clients.Item(ClientKey)
                            If c.ID = DataArr(2) Then
                                ' The raw packet is forwarded unchanged, and the search stops at
                                ' the first client whose ID matches.
                                c.Send(Data)
                                Exit Sub
                            End If
                        End If
                    Next
                End If
                ' Reached when the packet is too short or no client has that ID. The sender gets
                ' its own packet back, prefixed with MessageError|.
                Client.Send("MessageError|" & Data)
        End Select
    End Sub
    ''' <summary>
    ''' Matches list-view items whose text equals the client ID. It removes the client from both the
    ''' list-view collection and the TCP client table, then asks listeners to refresh.
    ''' </summary>
    Private Sub TCPServer_OnClientDisconnected(ByVal Client As FendeTix.DranoTro.Server.Client) Handles TCPServer.OnClientDisconnected
        Dim Item As ListViewItem
        For Each Item In Server.CurrentConnectedClients

            If Item.Text = Client.ID Then
                Server.CurrentConnectedClients.Remove(Item)
                Me.TCPServer.Clients.Remove(Client.ID)
            End If
        Next
        RaiseEvent OnServerClientEventChanged()
    End Sub
    ''' <summary>
    ''' Aborts every live thread in the shared thread list. Entries that are not threads are
    ''' skipped, and any exception ends the loop silently.
    ''' </summary>
    Public Sub ShutdownThreads()
        Try
            Dim t As Object
            For Each t In Server.CurrentLoadedThreads
                If TypeOf (t) Is Thread Then
                    If Not t Is Nothing Then
                        If CType(t, Thread).IsAlive Then
                            CType(t, Thread).Abort()
                        End If
                    End If
                End If
            Next
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' ShutdownThreads runs first, so workers already registered in the shared list are stopped
    ''' before new ones are started.
    ''' </summary>
    Public Sub InitializationProcedure()
        Me.ShutdownThreads()
        ' From here on, errors are skipped line by line, so a failed integrity repair or path
        ' check still lets the threads start.
        On Error Resume Next
        FolderManagement.Folder_UpdateReferentialIntegrity(Collection.Folders)
        ' A missing backup folder is replaced with a generated path before the backup thread first
        ' needs it.
        If Directory.Exists(collection.Settings_AutoBackupPath) = False Then
            collection.Settings_AutoBackupPath = Collection.GenerateBackupPath
        End If
        Me.BeginManagementThreads()
        ' The loader runs on its own thread and is not added to the shared list here, so
        ' ShutdownThreads does not see it.
        Dim T1 As Thread = New Thread(AddressOf Me.LoadProcedure)
        T1.Start()

    End Sub
    ''' <summary>
    ''' Each worker is added to the shared thread list before it starts, so that ShutdownThreads can
    ''' later abort it.
    ''' </summary>
    Public Sub BeginManagementThreads()
        Dim T As Thread = New Thread(AddressOf Me.BackGroundThread)
        Server.CurrentLoadedThreads.Add(T)
        T.Start()

        Dim T2 As Thread = New Thread(AddressOf Me.NotificationThread)
        Server.CurrentLoadedThreads.Add(t2)
        T2.Start()

        Dim T3 As Thread = New Thread(AddressOf Me.AutomationThread)
        Server.CurrentLoadedThreads.Add(t3)
        T3.Start()

        Dim T4 As Thread = New Thread(AddressOf Me.AutomatedBackupThread)
        Server.CurrentLoadedThreads.Add(T4)
        T4.Start()

        Dim T5 As Thread = New Thread(AddressOf Me.NotificationDispatchThread)
        Server.CurrentLoadedThreads.Add(T5)
        T5.Start()

        Dim T6 As Thread = New Thread(AddressOf Me.AutoSaveThread)
        Server.CurrentLoadedThreads.Add(T6)
        T6.Start()

    End Sub

    ''' <summary>
    ''' Starts the servers only when the startup setting is on. It raises OnServerInitializing
    ''' either way, on the loader thread.
    ''' </summary>
    Public Sub LoadProcedure()
        If Collection.Settings_StartServerStartup Then
            Me.Server_Start()
        End If
        RaiseEvent OnServerInitializing()
    End Sub

    ''' <summary>
    ''' Converts raw field or condition text into a value that can be compared, according to the
    ''' field's user-defined type. Text of any other type comes back unchanged, and any unexpected
    ''' exception yields Nothing.
    ''' </summary>
    Public Function FormatValue(ByVal Value As String, ByVal DataType As FendeTix.DranoTro.Components.TheUserDefinedDataType) As Object
        Try
            Select Case DataType
                Case TheUserDefinedDataType.CalendarTime
                    Try
                        Dim tempStr As Object
                        If Not Value = "" Then
                            ' Relative values take the number in the text as a count of days back
                            ' from now. For example, 3 day(s) gives the date three days ago, and
                            ' the short-date round trip drops the time of day.
                            If Value.IndexOf("day(s)") > -1 Then
                                tempStr = FendeTix.DranoTro.Organization.dtFunctions.GetNumbers(Value)
                                If Not IsNumeric(tempStr) Then
                                    Return Nothing
                                End If
                                Dim Days As Double = CDbl(tempStr)
                                Dim Span As New TimeSpan(Days, 0, 0, 0)
                                Dim NewTime As DateTime
                                NewTime = Now.Subtract(Span)
                                Return CDate(FormatDateTime(NewTime, DateFormat.ShortDate))
                            Else
                                ' Absolute values are parsed and returned as a full date and time.
                                ' Text that cannot be parsed yields Nothing.
                                Return CDate(FormatDateTime(CDate(Value), DateFormat.GeneralDate))
                            End If
                        Else
                            Return Nothing
                        End If
                    Catch ex As FormatException
                        Return Nothing
                    End Try
                Case TheUserDefinedDataType.Numeric
                    If IsNumeric(Value) Then
                        Return CDbl(Value)
                    Else
                        ' Non-numeric text becomes 0 instead of Nothing, so such fields still
                        ' compare as numbers.
                        Return 0.0#
                    End If

                Case TheUserDefinedDataType.Currency
                    If IsNumeric(Value) Then
                        ' The numeric test runs on the raw text, before the currency formatting is
                        ' stripped by UnformatCurrency.
                        Return CDbl(FendeTix.DranoTro.Organization.dtFunctions.UnformatCurrency(Value))
                    Else

                        Return 0.0#
                    End If
                Case Else
                    Return Value
            End Select

        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Sleeps for the OEN dispatch delay in minutes; for example, a setting of 5 sleeps 300000 ms.
    ''' It then scans all work orders and queues overdue, new-submission and follow-up mail.
    ''' </summary>
    Public Sub NotificationThread()
        On Error Resume Next
        While (1)
            Thread.Sleep(1000 * 60 * collection.Settings_OEN_DispatchDelay)

            Dim Statuses As New ArrayList
            Dim OutSubmissions As New ArrayList
            Dim FollowUpWorkOrders As New ArrayList
            Dim stats As New Components.Statistics

            Dim OpenWorkOrders As ArrayList = Components.Statistics.RetrieveAllWorkOrders _
            (Components.FolderManagement.Locate(TheFolderType.WorkOrders, collection.Folders.Folders))

            Dim WorkOrder As WorkOrder
            For Each WorkOrder In OpenWorkOrders


                ' An order is overdue when it is not in the closure status, has not already been
                ' reported, and has a non-blank due date before now. The flag is set when the
                ' order is collected, so each order is reported once.
                If collection.Settings_OWN_Enable Then
                    If Not WorkOrder.WoStatus = collection.Settings_ClosureStatus And WorkOrder.WoProperties.Wo_SentOutdatedNotification = False Then
                        If Not WorkOrder.WoDateDue Is Nothing Then
                            If Not WorkOrder.WoDateDue.Trim.Length = 0 Then
                                If CDate(WorkOrder.WoDateDue) < Now Then
                                    WorkOrder.WoProperties.Wo_SentOutdatedNotification = True
                                    Statuses.Add(WorkOrder)
                                End If
                            End If
                        End If
                    End If
                End If

                ' Every work order not yet flagged is reported once as a new submission, whatever
                ' its status.
                If collection.Settings_NSN_Enable Then
                    If WorkOrder.WoProperties.Wo_SentOutSubmissioNotification = False Then
                        WorkOrder.WoProperties.Wo_SentOutSubmissioNotification = True
                        OutSubmissions.Add(WorkOrder)
                    End If

                End If

                ' Collects closed orders that were completed the configured number of days ago.
                ' Their sent flag is set later, by SendOutFollowUpNotifications.
                If collection.Settings_FollowUp_Enable Then
                    If WorkOrder.WoStatus = collection.Settings_ClosureStatus Then
                        If WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = False And WorkOrder.IsWorkOrderXDaysOldCompleted(collection.Settings_FollowUp_Days) Then
                            FollowUpWorkOrders.Add(WorkOrder)

                        End If
                    End If
                End If
            Next
            SendOutSubmissionNotifications(OutSubmissions)
            SendOutOudatedNotifications(Statuses)
            SendOutFollowUpNotifications(FollowUpWorkOrders)
            ' Marks the collection changed, so the flags set above are written by the next
            ' auto-save.
            FendeTix.DranoTro.Organization.ChangeNotSaved()
        End While

    End Sub
    ''' <summary>
    ''' Runs a cycle of about seven seconds. Step 1 reports the time, step 3 broadcasts
    ''' modifications to clients, step 5 expires bulletins and step 6 advances the registration
    ''' counter. The starting 0 and each 7 hit Case Else, which resets the counter, and the
    ''' increment then brings it back to 1.
    ''' </summary>
    Public Sub BackGroundThread()
        On Error Resume Next
        While (1)

            Select Case BackGroundThreadCount
                Case 1
                    RaiseEvent OnServerStatusChanged(Now)
                Case 3

                    ManageConnections()
                Case 2, 4

                Case 5

                    ManageBulletins()
                Case 6
                    ' Step 6 is reached once per seven-second cycle. So 150 passes is about 1050
                    ' seconds, roughly 17.5 minutes, between registration checks.
                    BackGroundThreadCountRegistration += 1
                    If BackGroundThreadCountRegistration >= 150 Then

                        RaiseEvent OnCheckRegistration()
                        BackGroundThreadCountRegistration = 0

                    End If
                Case Else

                    BackGroundThreadCount = 0
            End Select
            ' Raised every second, whatever the step.
            RaiseEvent OnServerMinimizedChanged()
            Thread.Sleep(1000)
            BackGroundThreadCount += 1
        End While
    End Sub
    ''' <summary>
    ''' Every 45 seconds, when automation is enabled, applies the configured automations to the work
    ''' orders in the \Work Orders folder.
    ''' </summary>
    Public Sub AutomationThread()
        On Error Resume Next
        While (1)
            Thread.Sleep(45000)
            If collection.Settings_AutomationEnabled Then

                Dim WorkOrders As ArrayList = Components.Statistics.RetrieveAllWorkOrders(Components.FolderManagement.Folder_GetFolder("\Work Orders"))
                Dim Order As WorkOrder
                For Each Order In WorkOrders
                    Dim Automation As Automation
                    Dim Action As AutomationAction
                    For Each Automation In collection.Automations
                        ' Each order records the names of the automations already applied to it.
                        ' An automation therefore fires once per order, even if its conditions
                        ' stay true on later passes.
                        If Order.WoAutomations.IndexOf(Automation.AutomationName) = -1 Then
                            If AutomationIsMatch(Order, Automation.AutomationConditions) = True Then

                                For Each Action In Automation.AutomationActions
                                    Select Case Action.ActionType
                                        Case TheAutomationAction.DeleteWorkOrder
                                            WorkOrderManagement.WorkOrder_Delete(Order.WoId)
                                        Case TheAutomationAction.TakeAction
                                            ' GetValueAndField yields the field name first and the
                                            ' new value second. A Nothing result skips this
                                            ' action.
                                            Dim Data As String() = dtFunctions.GetValueAndField(Action.ActionValueInformation)
                                            If Not Data Is Nothing Then
                                                Dim Field As String = Data(0)
                                                Dim Value As String = Data(1)
                                                Dim OldValue As Object = Order.ParseContentListItem(Field)


                                                ' A history entry is written only when SetValue
                                                ' reports success. It records the old and the new
                                                ' text of the field.
                                                If Order.SetValue(Field, Value) Then
                                                    Order.AddUpdateEntry(" --- " & Field & " changed from """ & OldValue & """ to """ & Value & """" & vbNewLine, "AUTOMATED UPDATE")
                                                End If

                                            End If
                                        Case TheAutomationAction.MoveWorkOrder
                                            WorkOrderManagement.WorkOrder_Move(Order.WoId, Action.ActionValueInformation)
                                        Case TheAutomationAction.NotifyPersonnel
                                            Me.GenerateAutomationNotification(Order, Action.ActionValueInformation)
                                    End Select
                                Next
                                ' The name is recorded after all actions have run, marking this
                                ' automation as done for the order.
                                Order.WoAutomations.Add(Automation.AutomationName)
                                ' A stop-process automation blocks later automations in the list
                                ' only for this pass. On the next pass it is already recorded and
                                ' skipped, so later automations get their turn.
                                If Automation.AutomationStopProcess Then Exit For
                            End If
                        End If
                    Next
                Next
            End If

        End While
    End Sub
    ''' <summary>
    ''' Sleeps 16200000 ms, which is 4.5 hours, between backups. It backs up only if auto-backup is
    ''' enabled when it wakes.
    ''' </summary>
    Public Sub AutomatedBackupThread()
        On Error Resume Next
        While 1
            Thread.Sleep(16200000)
            If collection.Settings_AutoBackupEnable Then
                GenerateBackup()
            End If
        End While
    End Sub

    Public Sub NotificationDispatchThread()
        While (1)
            ' The SMTP server is read again on every pass, so a settings change takes effect on
            ' the next send.
            System.Web.Mail.SmtpMail.SmtpServer = collection.Settings_OEN_SMTP
            Dim Completed As New ArrayList
            Thread.Sleep(1000)

            Dim Notification As Web.Mail.MailMessage
            ' Sends from a copy of the pending list, then removes the sent items from the real
            ' list in a second loop.
            For Each Notification In New ArrayList(Server.CurrentPendingNotifications)
                ' SendMessage returns the text True on success and the exception message
                ' otherwise. Failed messages stay queued and are retried on the next pass.
                If SendMessage(Notification) = "True" Then
                    Completed.Add(Notification)
                End If
            Next
            Dim mail2 As Web.Mail.MailMessage
            For Each mail2 In Completed
                Server.CurrentPendingNotifications.Remove(mail2)
            Next


        End While
    End Sub

    ''' <summary>
    ''' Tries a save every ten seconds. Errors are swallowed so the loop keeps running.
    ''' </summary>
    Public Sub AutoSaveThread()
        On Error Resume Next
        While (1)
            Thread.Sleep(10000)
            Me.AutoSave()
        End While

    End Sub
    ''' <summary>
    ''' Writes Collection.dt in the startup folder only when the collection is marked unsaved. It
    ''' does nothing once the assembly is exiting.
    ''' </summary>
    Public Sub AutoSave()
        If AssemblyExiting = True Then
            Exit Sub
        End If


        Try
            If Not modOrganization.CollectionSaved Then
                modOrganization.DataSave(Application.StartupPath & "\Collection.dt")
            End If
        Catch ex As Exception
            ' After any exception the save is tried once more, without checking the saved flag. A
            ' second failure goes to the caller.
            modOrganization.DataSave(Application.StartupPath & "\Collection.dt")
        End Try
    End Sub

#Region "Automation"


    ''' <summary>
    ''' Tests one condition. The work order's field value and the condition value both go through
    ''' FormatValue using the field's user-defined type, and are then compared with the chosen
    ''' operator. Any exception counts as no match.
    ''' </summary>
    Public Function AutomationIsMatch(ByVal WorkOrder As WorkOrder, ByVal Condition As AutomationCondition) As Boolean
        Try

            Dim Field As String = Condition.ConditionField
            Dim Value As Object = Condition.ConditionValue
            Dim DataType As TheUserDefinedDataType


            Dim Current As Object = WorkOrder.ParseContentListItem(Field)
            DataType = dtFunctions.GetFieldDataType(TheObjectType.Workorder, Field, collection.Settings_UserDefinedFields)

            Value = FormatValue(Value, DataType)
            Current = FormatValue(Current, DataType)

            ' A Nothing or empty field name never matches.
            If Field = Nothing Or Field = "" Then Return False

            Select Case Condition.ConditionOperator
                Case TheAutomationOperator.IsEqualTo
                    ' Comparisons are late-bound on the formatted values. For example, Numeric
                    ' texts 10 and 9.5 become 10.0 and 9.5, so MoreThan holds for a field of 10
                    ' against a condition of 9.5.
                    If Current = Value Then Return True
                Case TheAutomationOperator.MoreThan
                    If Current > Value Then Return True
                Case TheAutomationOperator.LessThan
                    If Current < Value Then Return True
                ' OlderThan and NewerThan pass the two dates to DateIsOlder in opposite orders.
                Case TheAutomationOperator.OlderThan
                    If DateIsOlder(Value, Current) Then Return True
                Case TheAutomationOperator.NewerThan
                    If DateIsOlder(Current, Value) Then Return True
                ' The condition value is the criteria, and the field's value is the text that is
                ' searched.
                Case TheAutomationOperator.Contains
                    If FendeTix.DranoTro.Organization.dtFunctions.IsCriteriaInString(Value, Current) Then Return True
            End Select
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' All conditions must match. An empty condition list matches every work order.
    ''' </summary>
    Public Function AutomationIsMatch(ByVal WorkOrder As WorkOrder, ByVal Conditions As ArrayList) As Boolean
        Dim Condition As AutomationCondition
        For Each Condition In Conditions
            If AutomationIsMatch(WorkOrder, Condition) = False Then Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Three fixed option texts select the creator, each technician or the requester. Any other
    ''' text names a user after its first colon; for example, Notify user:helpdesk mails helpdesk.
    ''' Text without a colon sends nothing.
    ''' </summary>
    Public Sub GenerateAutomationNotification(ByVal WorkOrder As WorkOrder, ByVal ActionValueInformation As String)
        Select Case ActionValueInformation
            Case "Notify work order creator"
                Me.GenerateAutomationMessage(WorkOrder.WoCreatedBy, WorkOrder)
            Case "Notify work order technician(s)"
                Dim Technician As String
                For Each Technician In WorkOrder.WoTechnician
                    Me.GenerateAutomationMessage(Technician, WorkOrder)
                Next
            Case "Notify work order requester"
                Me.GenerateAutomationMessage(WorkOrder.WoRequester, WorkOrder)
            Case Else
                If ActionValueInformation.IndexOf(":") > -1 Then
                    Dim username As String = ActionValueInformation.Substring(ActionValueInformation.IndexOf(":") + 1)
                    Me.GenerateAutomationMessage(username, WorkOrder)
                End If
        End Select
    End Sub
    ''' <summary>
    ''' Replaces both the all-upper and all-lower form of each placeholder; mixed-case forms are
    ''' left as typed. DecodeString runs after substitution, so it also applies to the inserted work
    ''' order values.
    ''' </summary>
    Public Function FormatAutomationNotificationText(ByVal WorkOrder As WorkOrder, ByVal Username As String, ByVal Text As String) As String
        Text = Text.Replace("[ID]", WorkOrder.WoId)
        Text = Text.Replace("[id]", WorkOrder.WoId)

        Text = Text.Replace("[SUMMARY]", WorkOrder.WoSummary)
        Text = Text.Replace("[summary]", WorkOrder.WoSummary)


        Text = Text.Replace("[REQUESTER]", WorkOrder.WoRequester)
        Text = Text.Replace("[requester]", WorkOrder.WoRequester)


        Text = Text.Replace("[TECHNICIAN]", WorkOrder.GenerateTechnicianString(True))
        Text = Text.Replace("[technician]", WorkOrder.GenerateTechnicianString(True))

        Text = Text.Replace("[USER]", Username)
        Text = Text.Replace("[user]", Username)

        Text = Text.Replace("[ACTIONS]", WorkOrder.WoHistory)
        Text = Text.Replace("[actions]", WorkOrder.WoHistory)

        Text = FendeTix.DranoTro.Organization.dtFunctions.DecodeString(Text)
        Return Text
    End Function
    ''' <summary>
    ''' Returns Nothing for an unknown user, for a user without an email address, or when the lookup
    ''' fails. Callers treat Nothing as a reason to skip sending.
    ''' </summary>
    Public Function GetUserEmailAddress(ByVal Username As String) As String
        Try
            Dim User As User = Components.UserManagement.GetUser(Username)
            If Not User Is Nothing Then
                If User.User_Email = Nothing Or User.User_Email = "" Then
                    Return Nothing
                Else
                    Return User.User_Email
                End If
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Queues the message without sending it; the dispatch thread delivers it. Users without an
    ''' address are skipped silently.
    ''' </summary>
    Public Function GenerateAutomationMessage(ByVal Username As String, ByVal WorkOrder As WorkOrder)
        Dim Address As String = Me.GetUserEmailAddress(Username)
        If Not Address = Nothing Then
            Dim MailMessage As New Web.Mail.MailMessage
            MailMessage.To = Address
            MailMessage.From = collection.Settings_OEN_Email
            MailMessage.Subject = FormatAutomationNotificationText(WorkOrder, Username, _
            "New Automated Action")
            ' The body template, with its {NewLine} markers, goes through the same formatter, so
            ' DecodeString sees the whole filled-in text.
            MailMessage.Body = FormatAutomationNotificationText(WorkOrder, Username, _
            "Dear [USER],{NewLine}This is an automated message generated by the DranoTro System automation engine.  " & _
            "The following actions were recently performed on work order #[ID]:{NewLine}{NewLine}" & _
            "Summary:   [SUMMARY]{NewLine}" & _
            "Requester: [REQUESTER]{NewLine}" & _
            "Technician(s): [TECHNICIAN]{NewLine}{NewLine}" & _
            "Action History:{NewLine}[ACTIONS]{NewLine}{NewLine}" & _
            "To view the exact changes made, please log on to your nearest Desktop or " & _
            "Web Client.{NewLine}Thanks,{NewLine}Help Desk")
            Server.CurrentPendingNotifications.Add(MailMessage)
        End If
    End Function
    ''' <summary>
    ''' Returns True only when the first date is strictly earlier. Equal dates give False, as does
    ''' any value that CDate cannot convert.
    ''' </summary>
    Public Function DateIsOlder(ByVal OlderDate As Object, ByVal [Date] As Object) As Boolean
        Try
            If CDate(OlderDate) < CDate([Date]) Then Return True
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function



#End Region

    ''' <summary>
    ''' NotificationDispatchThread compares this result with the text True to decide which messages
    ''' to remove from the queue.
    ''' </summary>
    Public Function SendMessage(ByVal MailMessage As Web.Mail.MailMessage) As String
        Try
            ' Set smtp port
            MailMessage.Fields("http://schemas.microsoft.com/cdo/configuration/smtpserverport") = collection.Settings_OEN_SMTP_Port

            ' If SMTP Authentication Configured, then log in
            If collection.Settings_SMTPAuthenticationEnable = True Then
                ' The authentication-mode value written depends on whether SPA is enabled.
                ' Failures while adding the credential fields are ignored, and the send is still
                ' attempted.
                Try
                    If collection.Settings_SMTPSPA = True Then
                        MailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate", "2")
                    Else
                        MailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/smtpauthenticate", "1")
                    End If
                    MailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendusername", collection.Settings_SMTPAuthenticationUsername)
                    MailMessage.Fields.Add("http://schemas.microsoft.com/cdo/configuration/sendpassword", collection.Settings_SMTPAuthenticationPassword)

                Catch ex As Exception
                    ' No user info or error.  Just move on.  
                End Try
            End If
            ' Send mail
            System.Web.Mail.SmtpMail.Send(MailMessage)
            ' The Boolean True is converted to the String True by the return.
            Return True


        Catch ex As Exception
            Return ex.Message
        End Try
    End Function

#Region "Generation"
    ''' <summary>
    ''' Sends one new-submission message to each contact whose user can be found. The variable Body
    ''' holds the subject, built from the NSN summary template, and Summary holds the message text,
    ''' built from the decoded NSN body template.
    ''' </summary>
    Public Sub SendOutSubmissionNotifications(ByVal WorkOrders As ArrayList)
        If WorkOrders.Count > 0 Then
            Dim Body As String = collection.Settings_NSN_Summary1
            Dim Summary As String = dtFunctions.DecodeString(collection.Settings_NSN_Body1)
            Dim MailM As New System.Web.Mail.MailMessage
            Dim User1 As Object()
            Dim NSNuser As String
            Dim User As User
            For Each NSNuser In collection.Settings_NSN_ContactList1
                ' Only the user name before the first pipe is used, and contacts with an unknown
                ' user are skipped.
                User1 = NSNuser.Split(Char.Parse("|"))
                If Not User1 Is Nothing Then
                    User = UserManagement.GetUser(User1(0))
                    If Not User Is Nothing Then


                        MailM = New System.Web.Mail.MailMessage
                        MailM.To = User.User_Email
                        MailM.From = collection.Settings_OEN_Email
                        ' In this file, only submission notices are given high priority.
                        MailM.Priority = System.Web.Mail.MailPriority.High
                        Body = collection.Settings_NSN_Summary1
                        Body = Body.Replace("[ADMINISTRATOR]", User.User_Name)
                        Body = Body.Replace("[USER]", User.User_Name)
                        ' Placeholders are refilled from the templates for each recipient. For
                        ' example, with three orders [SUBMISSIONTOTAL] becomes 3, and [INCOMING]
                        ' becomes the ID and path table.
                        Body = Body.Replace("[SUBMISSIONTOTAL]", WorkOrders.Count)
                        Body = Body.Replace("[INCOMING]", GenerateWorkOrderDetails(WorkOrders))

                        Body = Body.Replace("[administrator]", User.User_Name)
                        Body = Body.Replace("[user]", User.User_Name)
                        Body = Body.Replace("[submissiontotal]", WorkOrders.Count)
                        Body = Body.Replace("[incoming]", GenerateWorkOrderDetails(WorkOrders))

                        Summary = dtFunctions.DecodeString(collection.Settings_NSN_Body1)
                        Summary = Summary.Replace("[ADMINISTRATOR]", User.User_Name)
                        Summary = Summary.Replace("[USER]", User.User_Name)

                        Summary = Summary.Replace("[SUBMISSIONTOTAL]", WorkOrders.Count)
                        Summary = Summary.Replace("[INCOMING]", GenerateWorkOrderDetails(WorkOrders))

                        Summary = Summary.Replace("[administrator]", User.User_Name)
                        Summary = Summary.Replace("[user]", User.User_Name)
                        Summary = Summary.Replace("[submissiontotal]", WorkOrders.Count)
                        Summary = Summary.Replace("[incoming]", GenerateWorkOrderDetails(WorkOrders))

                        MailM.Body = Summary
                        MailM.Subject = Body


                        Server.CurrentPendingNotifications.Add(MailM)
                    End If
                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' Builds a plain table: an ID/Path header and a blank line, then one line per order holding
    ''' its ID, a run of spaces and its path.
    ''' </summary>
    Public Function GenerateWorkOrderDetails(ByVal WorkOrders As ArrayList)
        Dim Str As String = Nothing
        Str &= "ID:            Path:" & vbNewLine & vbNewLine
        Dim Order As WorkOrder
        For Each Order In WorkOrders
            Str &= Order.WoId & "            " & _
            Order.WoPath & vbNewLine
        Next
        Return Str
    End Function
    ''' <summary>
    ''' Follows the same pattern as the submission notices, but uses the OWN templates, the OWN
    ''' contact list and the OVERDUE placeholders.
    ''' </summary>
    Public Sub SendOutOudatedNotifications(ByVal WorkOrders As ArrayList)
        If WorkOrders.Count > 0 Then
            Dim Body As String = collection.Settings_OWN_Summary
            Dim Summary As String = dtFunctions.DecodeString(collection.Settings_OWN_Body)

            Dim MailM As New System.Web.Mail.MailMessage


            Dim User1 As Object()
            Dim User As User
            Dim NSNuser As String
            For Each NSNuser In collection.Settings_OWN_ContactList
                User1 = NSNuser.Split(Char.Parse("|"))
                If Not User1 Is Nothing Then
                    User = UserManagement.GetUser(User1(0))
                    If Not User Is Nothing Then

                        MailM = New System.Web.Mail.MailMessage
                        MailM.To = User.User_Email
                        MailM.From = collection.Settings_OEN_Email
                        Body = collection.Settings_OWN_Summary
                        Summary = dtFunctions.DecodeString(collection.Settings_OWN_Body)

                        Body = Body.Replace("[ADMINISTRATOR]", User.User_Name)
                        Body = Body.Replace("[USER]", User.User_Name)
                        Body = Body.Replace("[OVERDUETOTAL]", WorkOrders.Count)
                        Body = Body.Replace("[OVERDUE]", GenerateOverDueList(WorkOrders))

                        Body = Body.Replace("[administrator]", User.User_Name)
                        Body = Body.Replace("[user]", User.User_Name)
                        Body = Body.Replace("[overduetotal]", WorkOrders.Count)
                        Body = Body.Replace("[overdue]", GenerateOverDueList(WorkOrders))

                        Summary = Summary.Replace("[ADMINISTRATOR]", User.User_Name)
                        Summary = Summary.Replace("[USER]", User.User_Name)
                        Summary = Summary.Replace("[OVERDUETOTAL]", WorkOrders.Count)
                        Summary = Summary.Replace("[OVERDUE]", GenerateOverDueList(WorkOrders))

                        Summary = Summary.Replace("[administrator]", User.User_Name)
                        Summary = Summary.Replace("[user]", User.User_Name)
                        Summary = Summary.Replace("[overduetotal]", WorkOrders.Count)
                        Summary = Summary.Replace("[overdue]", GenerateOverDueList(WorkOrders))

                        MailM.Body = Summary
                        MailM.Subject = Body


                        Server.CurrentPendingNotifications.Add(MailM)
                        User = Nothing
                    End If
                End If
                User1 = Nothing
            Next
        End If
    End Sub
    ''' <summary>
    ''' Lists one work order ID per line. An empty list returns Nothing, though the callers here
    ''' pass only non-empty lists.
    ''' </summary>
    Public Function GenerateOverDueList(ByVal WorkOrders As ArrayList)
        Dim Str As String = Nothing
        Dim Order As WorkOrder
        For Each Order In WorkOrders
            Str &= Order.WoId & vbNewLine
        Next
        Return Str
    End Function

    ''' <summary>
    ''' Mails the requester of each collected closed order. The sent flag is also set when the user
    ''' is unknown, has no address, or an error occurs, so those orders are not tried again. Orders
    ''' with a blank requester stay unflagged and are collected again on the next pass.
    ''' </summary>
    Public Sub SendOutFollowUpNotifications(ByVal WorkOrders As ArrayList)

        If WorkOrders.Count > 0 Then
            Dim Body As String = collection.Settings_FollowUp_Summary
            Dim Summary As String = dtFunctions.DecodeString(collection.Settings_FollowUp_Body)

            Dim MailM As New System.Web.Mail.MailMessage
            Dim WorkOrder As WorkOrder
            For Each WorkOrder In WorkOrders
                If Not WorkOrder Is Nothing Then

                    Try
                        If WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = False Then

                            If Not WorkOrder.WoRequester = "" Then
                                Dim User As User = Components.UserManagement.GetUser(WorkOrder.WoRequester)
                                If Not User Is Nothing Then
                                    If Not User.User_Email = "" Then

                                        ' Both the subject and the text are built by
                                        ' GenerateTechKeywordString from the follow-up templates,
                                        ' for this order and this user.
                                        Body = dtFunctions.GenerateTechKeywordString(collection.Settings_FollowUp_Summary, WorkOrder, User)
                                        Summary = dtFunctions.GenerateTechKeywordString(dtFunctions.DecodeString _
                                        (collection.Settings_FollowUp_Body), WorkOrder, User)
                                        MailM = New System.Web.Mail.MailMessage
                                        MailM.Body = Summary
                                        MailM.Subject = Body
                                        MailM.To = User.User_Email
                                        MailM.From = collection.Settings_OEN_Email
                                        Server.CurrentPendingNotifications.Add(MailM)
                                        WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = True
                                        ' Records the same subject and text as a follow-up on the
                                        ' work order.
                                        AddFollowUp(WorkOrder, Body, Summary)

                                    Else
                                        WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = True

                                    End If
                                Else
                                    WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = True

                                End If


                            End If


                        End If
                    Catch ex As Exception
                        WorkOrder.WoProperties.Wo_SentOutAutomatedFollowUp = True

                    End Try
                End If

            Next
            ' Marks the collection changed, so the flags set above are saved.
            modOrganization.ChangeNotSaved()
        End If
    End Sub
    ''' <summary>
    ''' Stores the message text encoded, and generates a new follow-up ID before adding the
    ''' follow-up.
    ''' </summary>
    Public Sub AddFollowUp(ByVal WorkOrder As WorkOrder, ByVal Subject As String, ByVal Body As String)


        Dim FollowUp As FollowUp = WorkOrder.GenerateFollowUp
        FollowUp.FollowUp_Message = FendeTix.DranoTro.Organization.dtFunctions.EncodeString(Body)
        FollowUp.FollowUp_Summary = Subject
        FollowUp.FollowUp_ID = FollowUpManagement.FollowUp_GenerateNewID(50)
        FollowUpManagement.FollowUp_Add(FollowUp)

    End Sub

    ''' <summary>
    ''' Queues a receipt to the given address, sent from the supplied sender, using the RRN
    ''' templates with the ID, SUMMARY, DATESUBMITTED and REQUESTER placeholders. A missing or blank
    ''' address, or any error, queues nothing.
    ''' </summary>
    Public Sub GenerateRequesterReceiptEmail(ByVal [To] As String, ByVal AdminEmail As String, ByVal WorkOrder As WorkOrder)
        Try
            If [To] Is Nothing Then Exit Sub
            If [To].Trim.Length = 0 Then Exit Sub
            Dim Body As String
            Dim Summary As String

            Dim MailM As New System.Web.Mail.MailMessage

            MailM.From = AdminEmail
            MailM.To = [To]

            Body = collection.Settings_RRN_Summary
            Summary = dtFunctions.DecodeString(collection.Settings_RRN_Body)


            Body = Body.Replace("[ID]", WorkOrder.WoId)
            Body = Body.Replace("[SUMMARY]", WorkOrder.WoSummary)
            Body = Body.Replace("[DATESUBMITTED]", WorkOrder.WoProperties.Wo_DateCreated)
            Body = Body.Replace("[REQUESTER]", WorkOrder.WoRequester)

            Body = Body.Replace("[id]", WorkOrder.WoId)
            Body = Body.Replace("[summary]", WorkOrder.WoSummary)
            Body = Body.Replace("[datesubmitted]", WorkOrder.WoProperties.Wo_DateCreated)
            Body = Body.Replace("[requester]", WorkOrder.WoRequester)

            Summary = Summary.Replace("[ID]", WorkOrder.WoId)
            Summary = Summary.Replace("[SUMMARY]", WorkOrder.WoSummary)
            Summary = Summary.Replace("[DATESUBMITTED]", WorkOrder.WoProperties.Wo_DateCreated)
            Summary = Summary.Replace("[REQUESTER]", WorkOrder.WoRequester)

            Summary = Summary.Replace("[id]", WorkOrder.WoId)
            Summary = Summary.Replace("[summary]", WorkOrder.WoSummary)
            Summary = Summary.Replace("[datesubmitted]", WorkOrder.WoProperties.Wo_DateCreated)
            Summary = Summary.Replace("[requester]", WorkOrder.WoRequester)

            MailM.Body = Summary
            MailM.Subject = Body


            Server.CurrentPendingNotifications.Add(MailM)
        Catch ex As Exception

        End Try

    End Sub
#End Region


#Region "TCP/IP  Portion"
    ''' <summary>
    ''' Broadcasts every pending collection modification to every connected client. It then removes
    ''' exactly the broadcast messages from the shared list, so entries added in the meantime wait
    ''' for the next cycle. Send failures are ignored, and the messages are removed whether or not
    ''' delivery worked.
    ''' </summary>
    Public Sub ManageConnections()
        Dim Pending As New ArrayList(FendeTix.DranoTro.Organization.CollectionModifications)
        Try
            Dim C As String
            ' The client keys are copied, as the pending messages were, so the loops run over
            ' snapshots of the shared lists.
            For Each C In New ArrayList(Me.TCPServer.Clients.Keys)


                Try
                    If Not Me.TCPServer.Clients.Item(C) Is Nothing Then
                        Dim obj As Client = Me.TCPServer.Clients.Item(C)

                        Dim Message As String
                        For Each Message In Pending
                            Try
                                obj.Send(Message)
                            Catch ex As Exception

                            End Try
                        Next

                    End If
                Catch ex As Exception

                End Try

            Next
        Catch ex As Exception

        End Try
        Dim Sent As String
        For Each Sent In Pending
            FendeTix.DranoTro.Organization.CollectionModifications.Remove(Sent)
        Next
    End Sub
#End Region
    ''' <summary>
    ''' Removes bulletins whose expiration date has passed. They are gathered first and removed
    ''' afterwards, so the list is not changed while it is being enumerated.
    ''' </summary>
    Public Sub ManageBulletins()
        If collection.Bulletins.Count > 0 Then
            Dim Outdated As New ArrayList
            Dim CurrentBulletin As Bulletin
            Dim d As DateTime
            For Each CurrentBulletin In collection.Bulletins
                d = CDate(CurrentBulletin.Bulletin_ExpirationDate)
                If d < Now Then
                    Outdated.Add(CurrentBulletin)
                End If
            Next
            Dim bulletin2 As Bulletin
            For Each bulletin2 In Outdated
                collection.Bulletins.Remove(bulletin2)
            Next

        End If
    End Sub
#Region "Backup Utility"

    ''' <summary>
    ''' Writes a backup to the configured folder, or to a generated folder when that one is missing.
    ''' It then trims old backups and logs the event, and any error goes to the system log.
    ''' </summary>
    Public Sub GenerateBackup()
        Try
            Dim Filename As String
            Dim Path As String = collection.Settings_AutoBackupPath
            Dim Iteration As Integer = 1
            If Directory.Exists(Path) = False Then
                Path = collection.GenerateBackupPath
            End If
            Filename = Path & "\" & GenerateBackupName(Path, Iteration)
            DataCreateBackup(Filename, True)
            GenerateBackupRemoval(Path)
            Server.CreateLogEntry("Creating Backup " & Now, "System")
        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)

        End Try
    End Sub

    ''' <summary>
    ''' Picks the lowest iteration that no .dtb name in the folder contains as _[n]_. For example,
    ''' with [1] and [2] present it returns Backup_[3]_(timestamp).dtb. Iteration is ByRef, so the
    ''' caller's counter advances with each clash found in the scan.
    ''' </summary>
    Public Function GenerateBackupName(ByVal Path As String, ByRef Iteration As Integer) As String
        Dim Filename As String = "Backup_" & "[" & Iteration & "]_" & "(" & FormatDateFileSystem(Now) & ").dtb"
        Dim DirectoryInfo As DirectoryInfo
        Dim aryFi As FileInfo()
        Dim aryFi2 As FileInfo

        DirectoryInfo = New DirectoryInfo(Path)
        aryFi = DirectoryInfo.GetFiles("*.dtb")

        For Each aryFi2 In aryFi
            Dim Name As String = aryFi2.Name
            If Name.IndexOf("_[" & Iteration & "]_") > -1 Then
                Iteration += 1
                Return GenerateBackupName(Path, Iteration)
            End If
        Next
        If File.Exists(Path & "\" & Filename) = False Then Return Filename
        Return GenerateBackupName(Path, Iteration + 1)
    End Function
    ''' <summary>
    ''' Orders FileInfo objects by creation time, oldest first, for use with Array.Sort.
    ''' </summary>
    Public Class DateTimeSorter
        Implements System.Collections.IComparer
        Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim c1 As FileInfo = CType(x, FileInfo)
            Dim c2 As FileInfo = CType(y, FileInfo)

            Return Date.Compare(c1.CreationTime, c2.CreationTime)
        End Function
    End Class

    ''' <summary>
    ''' Keeps at most the configured number of .dtb files by deleting the oldest by creation time.
    ''' For example, 12 files with a maximum of 10 removes the two oldest. A file that cannot be
    ''' deleted is skipped.
    ''' </summary>
    Public Sub GenerateBackupRemoval(ByVal Path As String)
        Try
            Dim DirectoryInfo As DirectoryInfo
            Dim aryFi As FileInfo()
            Dim aryFi2 As FileInfo
            Dim Length As Integer
            Dim Counter As Integer

            DirectoryInfo = New DirectoryInfo(Path)
            aryFi = DirectoryInfo.GetFiles("*.dtb")
            If aryFi.Length > collection.Settings_AutoBackupMaxCount Then
                System.Array.Sort(aryFi, New DateTimeSorter())
                Length = aryFi.Length - collection.Settings_AutoBackupMaxCount
                For Counter = 0 To Length - 1
                    Try
                        aryFi2 = aryFi(Counter)
                        If Not aryFi2 Is Nothing Then aryFi2.Delete()
                    Catch ex As Exception

                    End Try
                Next
            End If

        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Makes the date usable in a file name by replacing the slashes and colons in its
    ''' culture-dependent ToString text with hyphens. Any error gives an empty string.
    ''' </summary>
    Public Function FormatDateFileSystem(ByVal DateToFormat As DateTime) As String
        Dim Result As String
        Try
            Result = DateToFormat.ToString
            Result = Result.Replace("/", "-")
            Result = Result.Replace(":", "-")
        Catch ex As Exception
            Result = ""

        End Try


        Return Result
    End Function
#End Region

    ''' <summary>
    ''' Sends every connected client a Disconnect|System Disconnected message, skipping table
    ''' entries that hold no client.
    ''' </summary>
    Public Sub EnableDisconnect()

        For Each s As Object In Me.TCPServer.Clients.Keys
            Dim c As Client = Me.TCPServer.Clients.Item(s)
            If Not c Is Nothing Then
                c.Send("Disconnect|System Disconnected")
            End If
        Next
    End Sub
End Class
End Namespace
