' Runs the server side of the program and reports its state to listeners through events. Start
' calls InitializationProcedure, which aborts threads left in Server.CurrentLoadedThreads, opens a
' named-pipe command channel, launches low-priority background loops, and then on a separate
' thread may start the remoting and TCP servers. The Server members CurrentLoadedThreads,
' CurrentConnectedClients and CurrentSession hold the state these methods share. Data events from
' the object layer pass through ServerManagement_OnEventInvoked, which logs them, sends bulletin
' and work order notifications, and runs automation rules through Rule_CheckConditions and
' Rule_ExecuteActions. TCP "Message" lines are relayed between connected clients by client ID.
Option Strict Off
Option Explicit On
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Plugins
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.Remoting
Imports System.Data.OleDb
Imports FendeTix.DranoTro.Server
Imports FendeTix.DranoTro.Components.RegistrationManagement

Namespace DranoTro.Session
    Partial Public Class ManagementService

#Region " Declarations "
        Private varSession As Components.Session
        ''' <summary>
        ''' Nothing until Server_Start creates it, and set back to Nothing by Server_Stop once the
        ''' server has really stopped, so Nothing means fully stopped.
        ''' </summary>
        Public Server_Main As RemotingServer
        ''' <summary>
        ''' Its events are handled by the TCPServer_ methods below, and its Clients collection is
        ''' keyed by client ID.
        ''' </summary>
        Public WithEvents TCPServer As New FendeTix.DranoTro.Server.TCPserver
        ''' <summary>
        ''' Step counter for BackGroundThread, raised by one each pass; Case Else resets it, so in
        ''' practice it cycles through 1 to 7.
        ''' </summary>
        Public BackGroundThreadCount As Integer = 0
        ''' <summary>
        ''' Counts passes through step 6 of BackGroundThread; at 150 a registration check runs and
        ''' the count restarts.
        ''' </summary>
        Public BackGroundThreadCountRegistration As Integer = 0
        Public Delegate Sub del_CheckForUpdates(ByVal NotifyUser As Boolean)
#End Region

        Public Sub Start()
            InitializationProcedure()
        End Sub

        ''' <summary>
        ''' Aborts every live Thread in Server.CurrentLoadedThreads and skips entries of other
        ''' types. Each abort has its own Try, so one failure does not stop the rest. The list
        ''' itself is left as it is.
        ''' </summary>
        Public Sub [Stop]()
            Try
                ' The outer Try catches failures of the enumeration itself, for example when the
                ' list changes while it is being walked.
                For Each t As System.Object In Server.CurrentLoadedThreads
                    Try : If TypeOf t Is System.Threading.Thread Then
                            If t IsNot Nothing Then
                                With DirectCast(t, System.Threading.Thread)
                                    If .IsAlive Then
                                        .Abort()
                                    End If
                                End With
                            End If
                        End If
                    Catch ex As System.Exception
                    End Try
                Next
            Catch ex As System.Exception
            End Try
        End Sub

#Region " Server Control "
        Public Sub Server_Start()
            Try
                ' In safe mode nothing starts and no event is raised; a second instance only shows
                ' the warning.
                If Not Server.IsSafeMode() Then
                    If Server.IsSecondInstance() Then
                        MessageBox.Show("An existing DranoTro Server instance is currently serving.  To start or stop the server, access the existing DranoTro Server instance.", Application.ProductName, System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Else
                        ' The TCP server starts with the remoting server, in either branch, as
                        ' Server_Stop stops both.
                        If Me.Server_Main Is Nothing Then
                            ' Built only on the first start. A server whose start failed is kept
                            ' and retried by the ElseIf branch below.
                            Me.Server_Main = New RemotingServer()
                            Me.Server_Main.StartServer()
                            If Me.Server_Main.ServerStarted Then
                                TCPServer.Server_Start()
                                RaiseEvent OnServerStarted()
                            Else
                                ' Raised when the start fails, so listeners show the stopped state
                                ' and don't wait for a start.
                                RaiseEvent OnServerStopped()
                            End If
                        ElseIf Not Me.Server_Main.ServerStarted Then
                            ' Reached when a server object exists from an earlier failed start. If
                            ' it is already running, nothing happens and no event is raised.
                            Me.Server_Main.StartServer()
                            If Me.Server_Main.ServerStarted Then
                                TCPServer.Server_Start()
                                RaiseEvent OnServerStarted()
                            Else
                                RaiseEvent OnServerStopped()
                            End If
                        End If
                    End If
                End If
            Catch ex As System.Exception

            End Try
        End Sub

        ''' <summary>
        ''' If StopServer leaves the server running, OnServerStarted is raised and the method
        ''' returns with the clients, their lists and Server_Main untouched. Otherwise clients are
        ''' told to disconnect before the TCP server stops, because EnableDisconnect sends through
        ''' TCPServer.Clients.
        ''' </summary>
        Public Sub Server_Stop()
            Const ServerRunning = True
            If Me.Server_Main IsNot Nothing Then
                Me.Server_Main.StopServer()
                Select Case Me.Server_Main.ServerStarted
                    Case Is = ServerRunning
                        RaiseEvent OnServerStarted()
                        Exit Sub
                    Case Else
                        'Do Nothing
                End Select
                'Disconnect Clients
                EnableDisconnect()
                ' The message port closes with the server, as Server_Start opens it again, and the
                ' sessions end: only clients that log on after a start are listed.
                TCPServer.Server_Stop()
                ' Both client lists are emptied, and UpdateClients then raises
                ' OnServerClientEventChanged so listeners refresh the emptied list.
                TCPServer.Clients.Clear() : Server.CurrentConnectedClients.Clear() : UpdateClients()
                ' Clearing the reference makes the next Server_Start build a new RemotingServer.
                Me.Server_Main = Nothing
                RaiseEvent OnServerStopped()
            End If
        End Sub

        ''' <summary>
        ''' Raised by Server_Stop as well when the stop did not take effect.
        ''' </summary>
        Public Event OnServerStarted()
        Public Event OnServerStopped()
        ''' <summary>
        ''' BackGroundThread raises it with Now, which is converted to a String here under Option
        ''' Strict Off.
        ''' </summary>
        Public Event OnServerStatusChanged(ByVal Status As String)
        ''' <summary>
        ''' Raised on every pass of BackGroundThread, about once a second.
        ''' </summary>
        Public Event OnServerMinimizedChanged()
        ''' <summary>
        ''' Raised by LoadProcedure after the optional server start, whether or not that start
        ''' succeeded.
        ''' </summary>
        Public Event OnServerInitializing()
        Public Event OnServerClientEventChanged()
#End Region

#Region " Server Management "

        ''' <summary>
        ''' ObjectBase1 is the object in its new state, and for Update ObjectBase2 is its earlier
        ''' state. The first Try writes a log line, and the second sends notifications and runs
        ''' automation, so a logging failure does not block notifications. On an Update where the
        ''' captions differ, the entry reads "UPDATED: &lt;old caption&gt; to &lt;new caption&gt;".
        ''' Both local references are disposed in the Finally whatever the outcome.
        ''' </summary>
        Public Shared Sub ServerManagement_OnEventInvoked(ByVal DataEvent As TheDataEvent, ByVal ObjectBase1 As Components.ObjectBase, ByVal ObjectBase2 As Components.ObjectBase, ByVal Username As String)
            Dim toObject As Components.ObjectParent = ObjectBase1
            Dim fromObject As Components.ObjectParent = ObjectBase2
            Try
                If ObjectBase1 IsNot Nothing Then
                    Select Case DataEvent
                        Case TheDataEvent.Create : LogManagement.Log_CreateEntry("CREATED: " & toObject.GenerateCaption, Username)
                        Case TheDataEvent.Update
                            If fromObject IsNot Nothing Then
                                If toObject.GenerateCaption() <> fromObject.GenerateCaption() Then
                                    LogManagement.Log_CreateEntry("UPDATED: " & fromObject.GenerateCaption() & " to " & toObject.GenerateCaption, Username)
                                Else
                                    LogManagement.Log_CreateEntry("UPDATED: " & toObject.GenerateCaption, Username)
                                End If
                            Else
                                LogManagement.Log_CreateEntry("UPDATED: " & toObject.GenerateCaption, Username)
                            End If
                        Case TheDataEvent.Copy : LogManagement.Log_CreateEntry("COPIED: " & toObject.GenerateCaption, Username)
                        Case TheDataEvent.Move : LogManagement.Log_CreateEntry("MOVED: " & toObject.GenerateCaption, Username)
                        Case TheDataEvent.Delete : LogManagement.Log_CreateEntry("DELETED: " & toObject.GenerateCaption, Username)
                    End Select
                End If
            Catch ex As System.Exception
            End Try
            Try
                If ObjectBase1 IsNot Nothing Then
                    If TypeOf ObjectBase1 Is Bulletin Then
                        Select Case DataEvent
                            Case TheDataEvent.Create : If DirectCast(ObjectBase1, Bulletin).Bulletin_Notify Then NotificationManagement.Send_BulletinsNotification(DirectCast(ObjectBase1, Bulletin))
                            ' Sends only when this update turned the notify flag on (new True,
                            ' earlier False), so re-saving a bulletin that already notifies sends
                            ' nothing.
                            Case TheDataEvent.Update : If DirectCast(ObjectBase1, Bulletin).Bulletin_Notify And Not DirectCast(ObjectBase2, Bulletin).Bulletin_Notify Then NotificationManagement.Send_BulletinsNotification(DirectCast(ObjectBase1, Bulletin))
                        End Select
                    ElseIf TypeOf ObjectBase1 Is WorkOrder Then
                        Select Case DataEvent
                            Case TheDataEvent.Create
                                NotificationManagement.CheckForNotifications(DirectCast(ObjectBase1, WorkOrder))
                            Case TheDataEvent.Update
                                ' Receives both the new and the earlier work order, so
                                ' notifications can depend on what changed.
                                NotificationManagement.CheckForNotifications_UpdateMade(DirectCast(ObjectBase1, WorkOrder), DirectCast(ObjectBase2, WorkOrder))
                        End Select
                        'Check automation criteria
                        If Server.CurrentSession.Settings_AutomationEnabled Then
                            ' This check sits outside the Select, so rules run after any data
                            ' event on a work order, Delete included, unless the object is marked
                            ' Automation_Exclude.
                            Dim CurrentObject As Components.ObjectParent = ObjectBase1
                            If CurrentObject.RelatedItems("Automation_Exclude") <> "True" Then
                                ' True makes Rule_CheckConditions skip rules already marked as
                                ' applied on this object.
                                Rule_CheckConditions(CurrentObject, True)
                            End If
                        End If
                    ElseIf TypeOf ObjectBase1 Is User Then
                        Select Case DataEvent
                            ' On user deletion only, the name goes to UserExclude, which uses the
                            ' Active Directory plugin if one is loaded.
                            Case TheDataEvent.Delete : UserExclude(DirectCast(ObjectBase1, User).User_Name)
                        End Select
                    End If
                End If
            Catch ex As System.Exception
            Finally
                If toObject IsNot Nothing Then toObject.Dispose() : toObject = Nothing
                If fromObject IsNot Nothing Then fromObject.Dispose() : fromObject = Nothing
            End Try
        End Sub

        ''' <summary>
        ''' Handles commands arriving on the named pipe set up in InitializationProcedure. The
        ''' number passed to ShowConfigureServerOptions picks the settings tree node: 0 for server
        ''' options, 5 for automation, 4 for e-mail notifications and 2 for dbconfig. Each dialog
        ''' gets its own STA thread, because Windows Forms dialogs need a single-threaded apartment.
        ''' Unknown commands do nothing, and On Error Resume Next hides any failure.
        ''' </summary>
        Public Sub ProcessStartupCommand(ByVal [Command] As String)
            On Error Resume Next
            Select Case [Command]
                Case "Server-Configure-Server-Options" : Dim newThread As New Thread(AddressOf ShowConfigureServerOptions) : newThread.SetApartmentState(Threading.ApartmentState.STA) : newThread.Start(0)
                Case "Server-Configure-Automation" : Dim newThread As New Thread(AddressOf ShowConfigureServerOptions) : newThread.SetApartmentState(Threading.ApartmentState.STA) : newThread.Start(5)
                Case "Server-Configure-Email-Notifications"
                    Dim newThread As New Thread(AddressOf ShowConfigureServerOptions)
                    newThread.SetApartmentState(Threading.ApartmentState.STA)
                    newThread.Start(4)
                ' This dialog opens modally on the calling thread, unlike the settings commands.
                Case "Server-Add-User" : Dim frmusers As New frmUserAddEdit : frmusers.ShowDialog()
                Case "dbconfig"
                    Dim newThread As New Thread(AddressOf ShowConfigureServerOptions)
                    newThread.SetApartmentState(Threading.ApartmentState.STA)
                    newThread.Start(2)
            End Select
        End Sub

        ''' <summary>
        ''' Only one settings form is tracked. A second request while it is open reselects the node
        ''' on the existing form instead of opening another.
        ''' </summary>
        Private frmSettings As frmSettings
        Public Sub ShowConfigureServerOptions(ByVal SelectedNode As Object)
            If frmSettings Is Nothing Then
                frmSettings = New frmSettings()
                ' SelectedNode is late-bound under Option Strict Off, so an Integer picks the tree
                ' node by position.
                frmSettings.lstSettings.SelectedNode = frmSettings.lstSettings.Nodes(SelectedNode)
                frmSettings.WindowState = FormWindowState.Normal
                frmSettings.BringToFront()
                frmSettings.Activate()
                frmSettings.ShowDialog()
                ' ShowDialog blocks until the form closes. The field is then cleared, so the next
                ' request builds a new form.
                frmSettings = Nothing
            Else
                frmSettings.lstSettings.SelectedNode = frmSettings.lstSettings.Nodes(SelectedNode)
                frmSettings.WindowState = FormWindowState.Normal
                frmSettings.Activate()
                frmSettings.BringToFront()
            End If
        End Sub

        Public Sub UpdateClients()
            RaiseEvent OnServerClientEventChanged()
        End Sub
        ''' <summary>
        ''' Each new client is sent its own ID as "ClientGUID|&lt;id&gt;", the ID that other clients
        ''' put in field 2 of a Message to reach it.
        ''' </summary>
        Private Sub TCPServer_OnClientConnected(ByVal Client As DranoTro.Server.Client) Handles TCPServer.OnClientConnected
            Client.Send("ClientGUID|" & Client.ID)
        End Sub

        ''' <summary>
        ''' Data is split on "|". For "Message|a|B|text", the third field B is the target ID, and
        ''' the whole original line is forwarded unchanged to client B. With fewer than three fields
        ''' or no matching client, the sender gets "MessageError|" followed by its own line. Other
        ''' leading words are ignored.
        ''' </summary>
        Private Sub TCPServer_OnClientDataReceived(Client As DranoTro.Server.Client, Data As String) Handles TCPServer.OnClientDataReceived
            Dim Message() As String = Data.Split("|")
            Select Case Message(0)
                Case "Message"
                    If Message.Length > 2 Then
                        For Each Key As String In TCPServer.Clients.Keys
                            If TCPServer.Clients.Item(Key) IsNot Nothing Then
                                Dim clientDirect As DranoTro.Server.Client = DirectCast(TCPServer.Clients.Item(Key), DranoTro.Server.Client)
                                ' Exit Sub after a successful forward skips the error reply below.
                                If clientDirect.ID = Message(2) Then clientDirect.Send(Data) : Exit Sub
                            End If
                        Next
                    End If
                    ' Reached for every "Message" that was not forwarded, including ones too short
                    ' to name a target.
                    Client.Send("MessageError|" & Data)
            End Select
        End Sub

        ''' <summary>
        ''' The ListViewItem whose Text equals the client ID is removed together with the client's
        ''' TCPServer entry.
        ''' </summary>
        Private Sub TCPServer_OnClientDisconnected(ByVal Client As DranoTro.Server.Client) Handles TCPServer.OnClientDisconnected
            For Each Item As ListViewItem In Server.CurrentConnectedClients
                If Item.Text = Client.ID Then
                    Server.CurrentConnectedClients.Remove(Item)
                    TCPServer.Clients.Remove(Client.ID)
                    ' Leaving the loop at once is needed, because Remove changes
                    ' CurrentConnectedClients while For Each is walking it.
                    Exit For
                End If
            Next

            ' Raised even when no entry matched.
            RaiseEvent OnServerClientEventChanged()
        End Sub

#End Region

#Region " Advanced Loading "

        ''' <summary>
        ''' Stop runs first, so calling this again aborts the previous background loops instead of
        ''' doubling them. Errors after that are ignored by On Error Resume Next. A second instance
        ''' opens its pipe as "DranoTro-Server-Config", so its name does not clash with the serving
        ''' instance's "DranoTro-Server". LoadProcedure runs on its own thread, so this method
        ''' returns without waiting for the server start.
        ''' </summary>
        Public Sub InitializationProcedure()
            'Clean up server
            [Stop]()
            On Error Resume Next
            'Create configuration pipe
            With New NamedPipeManagement
                .IsWindowsServiceMode = Server.IsServiceMode
                If Server.IsSecondInstance Then
                    .StartServer("DranoTro-Server-Config")
                Else
                    .StartServer("DranoTro-Server")
                End If
                ' Pipe commands are routed to ProcessStartupCommand.
                AddHandler .CommandReceived, AddressOf ProcessStartupCommand
            End With
            'Begin management threads
            BeginManagementThreads()
            'Begin initialization thread
            With New Threading.Thread(New ThreadStart(AddressOf LoadProcedure))
                .Start()
            End With
        End Sub

        ''' <summary>
        ''' Starts the servers only when the session's start-at-startup setting is on, then signals
        ''' that initialization is done.
        ''' </summary>
        Public Sub LoadProcedure()
            If Server.CurrentSession.Settings_StartServerStartup Then
                Me.Server_Start()
            End If
            RaiseEvent OnServerInitializing()
        End Sub

        ''' <summary>
        ''' Each thread is added to Server.CurrentLoadedThreads before it starts, so Stop can abort
        ''' it. A second instance runs only BackGroundThread. Backup and the two notification loops
        ''' run only in the primary instance, and safe mode starts none of them.
        ''' </summary>
        Public Sub BeginManagementThreads()
            If Not Server.IsSafeMode Then
                'Start Server Side Services
                LogManagement.Log_CreateEntry("Starting primary management services...", "System")
                Dim threadBackground As New Thread(AddressOf BackGroundThread)
                With threadBackground
                    .Priority = ThreadPriority.Lowest
                    Server.CurrentLoadedThreads.Add(threadBackground)
                End With
                threadBackground.Start()
                If Not Server.IsSecondInstance Then
                    'Start Automated Backup Thread
                    Dim threadBackup As New Thread(AddressOf AutomatedBackupThread)
                    With threadBackup
                        .Priority = ThreadPriority.Lowest
                        Server.CurrentLoadedThreads.Add(threadBackup)
                    End With
                    threadBackup.Start()
                    'Start Notifications
                    Dim threadNotification As New Thread(AddressOf NotificationManagement.NotificationDispatchThread)
                    With threadNotification
                        .Priority = ThreadPriority.Lowest
                        Server.CurrentLoadedThreads.Add(threadNotification)
                    End With
                    threadNotification.Start()
                    Dim threadNotifScan As New Thread(AddressOf NotificationManagement.NotificationThread)
                    With threadNotifScan
                        .Priority = ThreadPriority.Lowest
                        Server.CurrentLoadedThreads.Add(threadNotifScan)
                    End With
                    threadNotifScan.Start()
                Else
                    LogManagement.Log_CreateEntry("Configuration mode: Secondary services were not started.", "System")
                End If
            Else
                LogManagement.Log_CreateEntry("Safe mode: No services were started.", "System")
            End If
        End Sub

        ''' <summary>
        ''' Converts text from a field into a value of the field's type. For DateTime, "" gives
        ''' Nothing. Text containing "day(s)" counts back from now: if dtFunctions.GetNumbers yields
        ''' 3, the result is the date three days ago at midnight. Other text is parsed as a date.
        ''' Non-numeric Number or Currency text gives 0.0. Other types return the text unchanged,
        ''' and any unexpected error returns Nothing.
        ''' </summary>
        Public Function FormatValue(ByVal Value As String, ByVal DataType As Components.Fields.FieldDataType) As Object
            Try
                Select Case DataType
                    Case Components.Fields.FieldDataType.DateTime
                        Try
                            If Value <> "" Then
                                If Value.IndexOf("day(s)") > -1 Then ' Find the day entries
                                    Dim matchedNumbers As Object = dtFunctions.GetNumbers(Value)
                                    If IsNumeric(matchedNumbers) Then
                                        Dim DateDiff As Double = CDbl(matchedNumbers)
                                        Dim currentTime As Date = Now
                                        Dim daySpan As System.TimeSpan = New System.TimeSpan(CInt(DateDiff), 0, 0, 0)
                                        Dim resultDate As Date = currentTime.Subtract(daySpan)
                                        ' Round-tripping through the short date string drops the
                                        ' time of day.
                                        Return CDate(FormatDateTime(resultDate, DateFormat.ShortDate))
                                    Else
                                        Return Nothing
                                    End If
                                End If
                                ' The general date round trip keeps date and time. Unparsable text
                                ' raises FormatException and returns Nothing.
                                Return CDate(FormatDateTime(CDate(Value), DateFormat.GeneralDate))
                            Else
                                Return Nothing
                            End If
                        Catch ex As FormatException
                            Return Nothing
                        End Try
                    Case Components.Fields.FieldDataType.Number : If IsNumeric(Value) Then Return CDbl(Value) Else Return 0.0
                    ' IsNumeric is checked on the raw text before the currency formatting is
                    ' removed.
                    Case Components.Fields.FieldDataType.Currency : If IsNumeric(Value) Then Return CDbl(dtFunctions.UnformatCurrency(Value)) Else Return 0.0
                    Case Else : Return Value
                End Select
            Catch ex As System.Exception
                Return Nothing
            End Try
        End Function
#End Region

        ''' <summary>
        ''' Endless one-second loop that stops only when the thread is aborted; On Error Resume Next
        ''' keeps it running after errors. Trace: count 0 hits Case Else and stays 0, then becomes
        ''' 1; steps 1 to 6 follow, 7 resets to 0 and becomes 1 again. Each step therefore comes
        ''' round every seven passes, about seven seconds. The registration check runs after 150
        ''' rounds, roughly 1050 seconds plus the work done.
        ''' </summary>
        Public Sub BackGroundThread()
            On Error Resume Next
Loop_Start:
            Select Case BackGroundThreadCount
                Case 1
                    RaiseEvent OnServerStatusChanged(Now)
                Case 2
                Case 3
                Case 4
                Case 5
                    ' Expired bulletins are removed about every seven seconds.
                    ManageBulletins()
                    '6: Check Registration
                Case 6
                    'If registration server type is local, then check registration
                    If Not Server.IsServiceMode Then
                        ' Counted only outside service mode, so service mode never checks
                        ' registration here.
                        BackGroundThreadCountRegistration = BackGroundThreadCountRegistration + 1
                        If BackGroundThreadCountRegistration >= 150 Then
                            CheckRegistration(RegistrationManagement.RegisteredProduct.Server)
                            BackGroundThreadCountRegistration = 0
                        End If
                    End If
                Case Else : BackGroundThreadCount = 0
            End Select
            RaiseEvent OnServerMinimizedChanged()
            Thread.Sleep(1000)
            BackGroundThreadCount = BackGroundThreadCount + 1
            GoTo Loop_Start
        End Sub

        ''' <summary>
        ''' Sleeps 3600000 × 4.5 = 16,200,000 ms, 4.5 hours, before each check, so the first
        ''' automatic backup comes 4.5 hours after start at the earliest. The setting is read after
        ''' each sleep, so changing it takes effect at the next interval.
        ''' </summary>
        Public Sub AutomatedBackupThread()
            On Error Resume Next
Loop_Start:
            '4.5 hour backup
            Thread.Sleep(3600000 * 4.5)
            If Server.CurrentSession.Settings_AutoBackupEnable Then
                BackupManagement.Backup_Automatic()
            End If
            GoTo Loop_Start
        End Sub

#Region " Rule Management "
        ''' <summary>
        ''' Actions run in order. Delete ends the method at once, without marking the rule or
        ''' saving. After the other actions, RelatedItems(RuleName) is set to "True" so later checks
        ''' with AbideByAutomationFlags skip this rule, and the object is saved; a failed save is
        ''' logged.
        ''' </summary>
        Public Shared Sub Rule_ExecuteActions(ByVal Rule As Rule, ByVal ObjectParent As Components.ObjectParent)
            Dim ThisValue As String
            Try
                For Each Act As RuleAction In Rule.RuleAction
                    Select Case Act.ActionType
                        Case TheAutomationAction.Delete
                            ObjectManagement.Automation_Delete(ObjectParent)
                            Exit Sub
                        Case TheAutomationAction.ModifyValue
                            ' The returned pair holds the field name at index 0 and the value text
                            ' at index 1.
                            Dim valueFieldArray() As String = dtFunctions.GetValueAndField(Act.ActionValueInformation)
                            If valueFieldArray Is Nothing = False Then
                                Dim ValueIndex As String = valueFieldArray(0)
                                Dim ValueData As String = valueFieldArray(1)
                                Dim Value As Object = ObjectParent.GetValue(ValueIndex)
                                Dim Index_FieldName As String = FieldManagement.Field_GetReferenceNameByFieldName(ValueIndex, TheObjectType.WorkOrder)
                                Dim fieldReference As Components.Fields.FieldDefinition = FieldManagement.Field_Retrieve(Index_FieldName, TheObjectType.WorkOrder)
                                'Check to see if it is a date, if it is, then try to AddDays
                                If fieldReference.Field_DataType = Components.Fields.FieldDataType.DateTime Then
                                    Dim DateDiff As Double = 0
                                    Dim dateResult As DateTime
                                    'Process increasing based on how many days.
                                    Try
                                        ' The start date is Now for "today", or the field's
                                        ' current value for "field" when that value is a date. Any
                                        ' other text is parsed as a literal date, and Exit Try
                                        ' skips the offset below.
                                        If dtFunctions.IsInString(ValueData, "today") Then
                                            dateResult = Now
                                        ElseIf dtFunctions.IsInString(ValueData, "field") And dtFunctions.IsDate(Value) Then
                                            dateResult = DateTime.Parse(CStr(Value))
                                        Else
                                            Try
                                                If DateDiff = 0 AndAlso dtFunctions.IsDate(ValueData) Then ThisValue = DateTime.Parse(ValueData)
                                            Catch ex As System.Exception
                                            End Try
                                            Exit Try
                                        End If
                                        ' The offset in days is 7 for "week", 31 for "month" and
                                        ' 365 for "year"; otherwise it is the number found in the
                                        ' text, so "today + 3" adds three days.
                                        If dtFunctions.IsInString(ValueData, "week") Then
                                            DateDiff = 7
                                        ElseIf dtFunctions.IsInString(ValueData, "month") Then
                                            DateDiff = 31
                                        ElseIf dtFunctions.IsInString(ValueData, "year") Then
                                            DateDiff = 365
                                        ElseIf IsNumeric(dtFunctions.GetNumbersWithDecimal(ValueData)) Then
                                            DateDiff = CDbl(dtFunctions.GetNumbersWithDecimal(ValueData))
                                        End If
                                        If DateDiff <> 0 Then
                                            ' Offsets of one or more whole days are added as days.
                                            ' A smaller fraction is read as part of a day, so 0.5
                                            ' adds 12 hours.
                                            If DateDiff >= 1 Then
                                                Dim daySpan As System.TimeSpan = New System.TimeSpan(CInt(DateDiff), 0, 0, 0)
                                                ThisValue = dateResult.Add(daySpan)
                                            Else
                                                Dim daySpan As System.TimeSpan = New System.TimeSpan(0, CInt(DateDiff * 24), 0, 0)
                                                ThisValue = dateResult.Add(daySpan)
                                            End If
                                        Else
                                            ' With no offset found, the value becomes the current
                                            ' time whatever start date was chosen.
                                            ThisValue = Now
                                        End If
                                    Catch ex As System.Exception
                                    End Try
                                Else
                                    ' Fields that are not dates take the value text as it is.
                                    ThisValue = ValueData
                                End If
                                ' ThisValue is reset so the next ModifyValue action does not reuse
                                ' it.
                                ObjectParent.SetValue(ValueIndex, ThisValue) : ThisValue = Nothing
                            End If
                        ' The action's text becomes the object's path as it stands.
                        Case TheAutomationAction.ChangePath : ObjectParent.Path = Act.ActionValueInformation
                        Case TheAutomationAction.CreateNotification
                            ' Casts to WorkOrder, so this action works only on work orders.
                            Dim Generated As Correspondence = ManagementService.GenerateAutomationNotification(DirectCast(ObjectParent, Components.WorkOrder), Act)
                            If Generated IsNot Nothing Then DirectCast(ObjectParent, Components.WorkOrder).Correspondence.Add(Generated)
                    End Select
                Next
                'Prevent looping triggers
                ObjectParent.RelatedItems(Rule.RuleName) = "True"
                'Save Request
                If ObjectManagement.Automation_Save(ObjectParent).Response <> TheRequestResponse.[True] Then dtFunctions.GenerateSystemLogEntry("Unable to save automation entry to request.")
            Catch ex As System.Exception
                ' Logs any error raised while running the actions or saving the object.
                dtFunctions.GenerateSystemLogEntry(ex)
            End Try
        End Sub

        ''' <summary>
        ''' Rules are tried in session order, and each rule has its own Try, so one failing rule
        ''' does not stop the others. After a match whose RuleStopProcess is set, no further rules
        ''' run. With AbideByAutomationFlags False, rules already marked on the object run again.
        ''' </summary>
        Public Shared Sub Rule_CheckConditions(ByVal ObjectParent As Components.ObjectParent, ByVal AbideByAutomationFlags As Boolean)
            For Each Rule As Rule In Server.CurrentSession.AutomationRules.Items
                Try
                    If AbideByAutomationFlags AndAlso ObjectParent.RelatedItems(Rule.RuleName) = "True" Then
                        Continue For
                    End If
                    If Rule.IsMatch(ObjectParent, Nothing) Then
                        Rule_ExecuteActions(Rule, ObjectParent)
                        If Rule.RuleStopProcess Then Exit Sub 'Don't Process Anymore Rules
                    End If
                Catch ex As System.Exception
                End Try
            Next
        End Sub

        ''' <summary>
        ''' Runs every rule over all work orders not marked Automation_Exclude, and records a
        ''' "Running automation..." status in the session settings. The enabled setting is read
        ''' again for each object, so turning automation off stops the run partway.
        ''' </summary>
        Public Shared Sub Rule_RunRulesNow()
            Try
                If Server.CurrentSession.Settings_AutomationEnabled Then
                    Server.CurrentSession.SetSettings("Automation_Run", "Running automation...")
                    Dim objectCollection As ObjectBaseCollection = ObjectManagement.Objects_RetrieveCollection(TheObjectType.WorkOrder, Nothing)
                    For Each ObjCollection As ObjectParent In objectCollection
                        If Server.CurrentSession.Settings_AutomationEnabled Then
                            If ObjCollection.RelatedItems("Automation_Exclude") <> "True" Then
                                Rule_CheckConditions(ObjCollection, True)
                            End If
                        End If
                    Next
                    ' The collection is emptied and released once every object has been checked.
                    If objectCollection IsNot Nothing Then objectCollection.Clear() : objectCollection = Nothing
                End If
            Catch ex As System.Exception
                dtFunctions.GenerateSystemLogEntry(ex)
            End Try
        End Sub
#End Region

        ''' <summary>
        ''' Looks for a tracked thread named "AutomationThread". A live one gives True; a dead one
        ''' is aborted, joined for up to 500 ms, removed and gives False. The Else belongs to the
        ''' inner If, and the Return right after Remove ends the enumeration. With no such thread,
        ''' the function ends with the Boolean default, False.
        ''' </summary>
        Public Function AutomationThreadIsAlive() As Boolean
            For Each t As Threading.Thread In Server.CurrentLoadedThreads
                If t.Name = "AutomationThread" Then If t.IsAlive Then Return True Else t.Abort() : t.Join(500) : Server.CurrentLoadedThreads.Remove(t) : Return False
            Next
        End Function

#Region " Automation "
        ''' <summary>
        ''' The action text picks the recipient: creator, each technician, or requester, and any
        ''' other text is used as a username. The technician branch sends to everyone listed but
        ''' returns Nothing, so Rule_ExecuteActions adds no correspondence for it.
        ''' </summary>
        Public Shared Function GenerateAutomationNotification(ByVal WorkOrder As WorkOrder, ByVal Action As RuleAction) As Correspondence 'Should be Alert
            Select Case Action.ActionValueInformation.ToString
                Case "Notify work order creator" : Return NotificationManagement.Send_WorkOrderAutomationNotification(WorkOrder.WoCreatedBy, WorkOrder, Action)
                Case "Notify work order technician(s)" : Dim nReturn As Correspondence = Nothing : For Each Tech As String In WorkOrder.WoTechnician : NotificationManagement.Send_WorkOrderAutomationNotification(Tech, WorkOrder, Action) : Next : Return nReturn
                Case "Notify work order requester" : Return NotificationManagement.Send_WorkOrderAutomationNotification(WorkOrder.WoRequester, WorkOrder, Action)
                Case Else : Dim aUsername As String = Action.ActionValueInformation : Return NotificationManagement.Send_WorkOrderAutomationNotification(aUsername, WorkOrder, Action)
            End Select
        End Function

        ''' <summary>
        ''' Returns Nothing for a missing user, an empty address or a failed lookup.
        ''' </summary>
        Public Function GetUserEmailAddress(ByVal Username As String) As String
            Try
                Dim queryUser As User = UserManagement.User_Retrieve(Username).ReturnObject
                If queryUser IsNot Nothing Then
                    If queryUser.User_Email = Nothing Or queryUser.User_Email = "" Then
                        Return Nothing
                    Else
                        Return queryUser.User_Email
                    End If
                End If
            Catch ex As System.Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' True only when both values convert to dates and the first is earlier; equal or
        ''' unconvertible dates give False.
        ''' </summary>
        Public Function DateIsOlder(ByVal OlderDate As Object, ByVal [Date] As Object) As Boolean
            Try
                If CDate(OlderDate) < CDate([Date]) Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As System.Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Finds the Active Directory integration plugin by its full type name. The SpecialMethod2
        ''' result is converted to Boolean under Option Strict Off; a missing plugin or an error
        ''' gives False.
        ''' </summary>
        Public Shared Function UserExclude(ByVal Username As String) As Boolean
            Try
                Dim pluginADI As Components.Plugin = Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration")
                If pluginADI IsNot Nothing Then Return pluginADI.SpecialMethod2(New Object() {Username})
                Return False
            Catch ex As System.Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Expired bulletins are gathered first and deleted in a second loop, so the collection is
        ''' not changed while it is enumerated. A bulletin expires once its date is earlier than
        ''' now.
        ''' </summary>
        Public Sub ManageBulletins()
            Dim Bulletins As ObjectBaseCollection = ObjectManagement.Objects_RetrieveCollection(TheObjectType.Bulletin, Nothing)
            If Bulletins IsNot Nothing Then
                Dim listDelete As New ArrayList
                For Each Bulletin As Bulletin In Bulletins
                    Dim bDate As Date = Bulletin.Bulletin_ExpirationDate
                    If bDate < Now() Then listDelete.Add(Bulletin)
                Next
                For Each Bulletin As Bulletin In listDelete
                    BulletinManagement.Bulletin_Delete(Bulletin.Identifier)
                Next
            End If
        End Sub

        Public Sub EnableDisconnect()
            EnableDisconnect("System Disconnected")
        End Sub
        ''' <summary>
        ''' Each connected client is sent "Disconnect|&lt;message&gt;". Clients are not removed
        ''' here; Server_Stop clears the lists after calling this.
        ''' </summary>
        Public Sub EnableDisconnect(ByVal CustomMessage As String)
            For Each key As Object In TCPServer.Clients.Keys
                Dim connectedClient As DranoTro.Server.Client = TCPServer.Clients.Item(key)
                If connectedClient IsNot Nothing Then connectedClient.Send("Disconnect|" & CustomMessage)
            Next
        End Sub
#End Region

    End Class
End Namespace
