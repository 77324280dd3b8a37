' Keeps the client's session state in module fields behind properties, and acts on the text
' commands that arrive on the current TCP connection. Each received string is split on "|", and
' its first field picks the action: store the client GUID and register with the server, show a
' message or note on frmMain's UI thread, raise a tray balloon, drop a deleted row from the main
' list, or disconnect. A "server restart" disconnect sets UseDelayedDisconnect, so the
' Disconnected handler stands aside while a background thread waits ten seconds and then either
' reconnects or disconnects.
Imports FendeTix.DranoTro.Components.WebServicesLayer.Services
Imports FendeTix.DranoTro.Forms

Namespace DranoTro.Management.CurrentSession
Module modCurrentSession
    Private xCurrentServerProperties As Components.ServerProperties
    Private xCurrentUser As Components.User
    ''' <summary>
    ''' WithEvents means that assigning a new connection through CurrentClient moves the
    ''' DataReceived and Disconnected handlers from the old object to the new one, so the handlers
    ''' always follow whichever connection is current.
    ''' </summary>
    Private WithEvents xCurrentClient As Components.TCPConnection
    Private xLogOnInformation As New Components.LogOnInformation
    ''' <summary>
    ''' DataReceived sets this to True once a ClientGUID command has been handled.
    ''' </summary>
    Private xConnectedTCP As Boolean = False
    Private xCurrentHost As String
    ''' <summary>
    ''' Holds every split field of the last Notification, Update or SubmissionNotification command,
    ''' so those fields outlive the handler that received them.
    ''' </summary>
    Private xCurrentNotification() As String
    Private xCurrentManagementMode As TheManagementMode = TheManagementMode.Browse
    Private xCurrentModeIsUpdate As Boolean = False
    Private xCurrentClosureStatus As String = "Completed"
    Private xCurrentDefaultStatus As String = "Pending"
    Private xCurrentDepartments() As Object
    Private xCurrentLocations() As Object
    Private xCurrentWorkOrderCategories() As Object
    Private xCurrentWorkOrderStatuses() As Object
    Private xCurrentKbCategories() As Object
    Private xCurrentCompanies() As Object
    ''' <summary>
    ''' Made once so DataReceived can pass it to frmMain.Invoke, which runs ShowMessage on the
    ''' form's thread and not on the receiving thread.
    ''' </summary>
    Private ShowMessageHandler As New del_ShowMessage(AddressOf ShowMessage)

    Public Delegate Sub del_ShowMessage(ByVal From As String, ByVal Recipient As String, ByVal SenderGUID As String, ByVal ReceiverGUID As String, ByVal Message As String)

#Region "Properties"
    Public Property ConnectedTCP() As Boolean
        Get
            Return xConnectedTCP
        End Get
        Set(ByVal Value As Boolean)
            xConnectedTCP = Value
        End Set
    End Property

    Public Property CurrentServerProperties() As Components.ServerProperties
        Get
            Return xCurrentServerProperties
        End Get
        Set(ByVal Value As Components.ServerProperties)
            xCurrentServerProperties = Value
        End Set
    End Property

    Public Property CurrentUser() As Components.User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal Value As Components.User)
            xCurrentUser = Value
        End Set
    End Property

    Public Property CurrentClient() As Components.TCPConnection
        Get
            Return xCurrentClient
        End Get
        Set(ByVal Value As Components.TCPConnection)
            xCurrentClient = Value
        End Set
    End Property
    Public Property CurrentHost() As String
        Get
            Return xCurrentHost
        End Get
        Set(ByVal Value As String)
            xCurrentHost = Value
        End Set
    End Property
    Public Property CurrentNotification() As String()
        Get
            Return xCurrentNotification
        End Get
        Set(ByVal Value As String())
            xCurrentNotification = Value
        End Set
    End Property
    Public Property CurrentManagementMode() As TheManagementMode
        Get
            Return xCurrentManagementMode
        End Get
        Set(ByVal Value As TheManagementMode)
            xCurrentManagementMode = Value
        End Set
    End Property
    Public Property CurrentClosureStatus() As String
        Get
            Return xCurrentClosureStatus
        End Get
        Set(ByVal Value As String)
            xCurrentClosureStatus = Value
        End Set
    End Property
    Public Property CurrentDefaultStatus() As String
        Get
            Return xCurrentDefaultStatus
        End Get
        Set(ByVal Value As String)
            xCurrentDefaultStatus = Value
        End Set
    End Property
    Public Property CurrentModeIsUpdate() As Boolean
        Get
            Return xCurrentModeIsUpdate
        End Get
        Set(ByVal Value As Boolean)
            xCurrentModeIsUpdate = Value
        End Set
    End Property
    Public Property CurrentDepartments() As Object()
        Get
            Return xCurrentDepartments
        End Get
        Set(ByVal Value As Object())
            xCurrentDepartments = Value
        End Set
    End Property
    Public Property CurrentLocations() As Object()
        Get
            Return xCurrentLocations
        End Get
        Set(ByVal Value As Object())
            xCurrentLocations = Value
        End Set
    End Property
    Public Property CurrentWorkOrderCategories() As Object()
        Get
            Return xCurrentWorkOrderCategories
        End Get
        Set(ByVal Value As Object())
            xCurrentWorkOrderCategories = Value
        End Set
    End Property
    Public Property CurrentWorkOrderStatuses() As Object()
        Get
            Return xCurrentWorkOrderStatuses
        End Get
        Set(ByVal Value As Object())
            xCurrentWorkOrderStatuses = Value
        End Set
    End Property
    Public Property CurrentKbCategories() As Object()
        Get
            Return xCurrentKbCategories
        End Get
        Set(ByVal Value As Object())
            xCurrentKbCategories = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Builds a read-only, minimized, flashing incoming-message window whose send button becomes
    ''' Reply. The body arrives encoded and is decoded here, and the title adds the local time of
    ''' arrival. It creates a form, so it must run on the UI thread; DataReceived reaches it through
    ''' Invoke.
    ''' </summary>
    Public Sub ShowMessage(ByVal From As String, ByVal Recipient As String, ByVal SenderGUID As String, ByVal ReceiverGUID As String, ByVal Message As String)
        Dim IncomingMessage As New frmMessage
        IncomingMessage.txtFrom.Text = From
        IncomingMessage.txtTo.Text = Recipient
        IncomingMessage.Message_SenderGUID = SenderGUID
        IncomingMessage.Message_ReceiverGUID = ReceiverGUID
        IncomingMessage.txtMessage.Text = dtFunctions.DecodeString(Message)
        IncomingMessage.txtMessage.ReadOnly = True
        IncomingMessage.btnSend.Text = "&Reply"
        IncomingMessage.WindowState = FormWindowState.Minimized
        IncomingMessage.Text = "Message from " & IncomingMessage.txtFrom.Text & " at " & Now()
        IncomingMessage.Show()
        frmMessage.FlashWindow(IncomingMessage.Handle.ToInt32, True)
    End Sub

    ''' <summary>
    ''' Shared between threads: DataReceived sets it on "server restart", and DelayedDisconnect
    ''' clears it when it ends. While it is True, a dropped connection does not disconnect the main
    ''' form.
    ''' </summary>
    Public UseDelayedDisconnect As Boolean
    ''' <summary>
    ''' Runs on its own thread and sleeps ten one-second steps, about 10 s in all, so the server can
    ''' restart. If Service then reports no connection, the main form disconnects. Otherwise a fresh
    ''' TCPConnection connects to the configured Host and AuxPort, and a failed connect also
    ''' disconnects.
    ''' </summary>
    Private Sub DelayedDisconnect()
        Try
            For I As Integer = 0 To 9
                Threading.Thread.Sleep(1000)
            Next
            If Not Service.IsConnected = True Then
                modForms.frmMain.Disconnect()
            Else
                ' A new object is assigned rather than the old one reused; because the field is
                ' WithEvents, the handlers move to it.
                CurrentClient = New Components.TCPConnection
                Try
                    CurrentClient.Connect(Settings.ModSettings.Host, Settings.ModSettings.AuxPort)
                Catch ex As Exception
                    modForms.frmMain.Disconnect()
                End Try
            End If
        Catch ex As Exception
        End Try
        ' Sits outside the Try, so the flag is cleared even when the wait or the reconnect throws.
        UseDelayedDisconnect = False
    End Sub
    ''' <summary>
    ''' Commands are "|"-separated, with the verb in field 0. A case that reads a field the command
    ''' lacks raises IndexOutOfRangeException, which only the Delete case catches.
    ''' </summary>
    Private Sub xCurrentClient_DataReceived(ByVal sender As Components.TCPConnection, ByVal Data As String, ByVal BytesReceived As Long) Handles xCurrentClient.DataReceived
        Dim DataArguments() As String = Data.Split("|")
        Select Case DataArguments(0)
            Case Is = "ClientGUID"
                ' The GUID is stored before Server_CreateClient runs, and ConnectedTCP is set only
                ' after that call returns. If the call throws, ConnectedTCP stays False.
                Settings.ModSettings.ClientProperties.Client_GUID = DataArguments(1)
                RemoteAccess.Service.modService.Server_CreateClient()
                ConnectedTCP = True
            Case Is = "Message"
                ' The fields map by position. For example, "Message|sG|rG|body|Ann|Bob" calls
                ' ShowMessage("Ann", "Bob", "sG", "rG", "body").
                modForms.frmMain.Invoke(ShowMessageHandler, New Object() {DataArguments(4), DataArguments(5), DataArguments(1), DataArguments(2), DataArguments(3)})
            Case Is = "Notification"
                ' Field 1 is the user who logged on, and field 2 is shown as the sender. Nothing
                ' is stored or shown when client notifications are turned off.
                If Settings.ModSettings.ClientProperties.Client_EnableClientNotification Then
                    xCurrentNotification = DataArguments
                    modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "From: " & DataArguments(2), DataArguments(1) & " has just logged on.", 6000)
                End If
            Case Is = "Disconnect"
                ' The reason is lowercased before matching, so "Disconnect|Server Restart" takes
                ' the delayed path. A reason that matches neither case does nothing, and a command
                ' with no reason disconnects at once.
                If DataArguments.Length > 1 Then
                    Select Case DataArguments(1).ToString.ToLower
                        Case Is = "system disconnected"
                            modForms.frmMain.Disconnect()
                        Case Is = "server restart"
                            UseDelayedDisconnect = True
                            ' The ten-second wait runs on a separate thread so that it does not
                            ' hold up this receive handler.
                            Dim NewThread As New Threading.Thread(AddressOf DelayedDisconnect)
                            NewThread.Start()
                    End Select
                Else
                    modForms.frmMain.Disconnect()
                End If

            Case Is = "Update"
                ' Unlike the notifications, an Update is stored and shown whatever the client
                ' notification setting is.
                xCurrentNotification = DataArguments
                modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "To download this update, click this balloon.", "New Updates Found", 10000)
            Case Is = "Add"
            Case Is = "Edit"
            ' Field 1 is matched against the text of sub-item 1 of rows whose Tag is a String.
            ' Field 2 is the sender's GUID, so deletions sent by this client are skipped. For
            ' example, "Delete|57|otherGUID" removes rows whose second column reads "57".
            Case Is = "Delete"
                Try
                    If Not DataArguments(2) = Settings.ModSettings.ClientProperties.Client_GUID Then
                        For Each I As System.Windows.Forms.ListViewItem In modForms.frmMain.CenterListViewPanel.lstMain.Items
                            If TypeOf I.Tag Is String Then
                                If I.SubItems(1).Text = DataArguments(1) Then
                                    I.Remove()
                                End If
                            End If
                        Next
                        dtFunctions.RefreshListView(modForms.frmMain.CenterListViewPanel.lstMain)
                    End If
                Catch ex As Exception
                End Try


            Case Is = "ServerMessage"
                ' Made and shown on frmMain's UI thread, as a message is: a form made on this pool
                ' thread leaves it a Windows Forms synchronization context, and Mono's calls to the
                ' server that later finish on the thread then wait for the UI thread, so that one
                ' the UI thread waits on (a Disconnect's) hangs and holds a connection to the server.
                modForms.frmMain.Invoke(New MethodInvoker(Sub()
                                                              Dim frmNote As New frmNote
                                                              frmNote.txtNote.Text = dtFunctions.DecodeString(DataArguments(1))
                                                              frmNote.Text = "Server Notification"
                                                              frmNote.ShowDialog()
                                                          End Sub))
            ' Field 1 is the work order number, field 2 is the submitter, and field 3 is the name
            ' shown in quotes for the user to check.
            Case Is = "SubmissionNotification"
                If Settings.ModSettings.ClientProperties.Client_EnableClientNotification Then
                    xCurrentNotification = DataArguments
                    modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "In the last few moments, work order #" & DataArguments(1) & " was submitted by " & DataArguments(2) & " via the DranoTro Web Client or Email Receiver." & vbCrLf & vbCrLf & _
                                                               "Please check """ & DataArguments(3) & """ for more information.", "New Web Client Submission", 6000)
                End If
            Case Is = "MessageError"
                MessageBox.Show("An error occurred while attempting")
        End Select
    End Sub

    ''' <summary>
    ''' When UseDelayedDisconnect is set, the drop caused by the server restarting is ignored, so
    ''' DelayedDisconnect can reconnect instead.
    ''' </summary>
    Private Sub xCurrentClient_Disconnected(ByVal sender As Components.TCPConnection) Handles xCurrentClient.Disconnected
        If UseDelayedDisconnect = False Then
            modForms.frmMain.Disconnect()
        End If
    End Sub

    Public Function SecurityRestrictions(ByVal UserSecurityRestrictions As Components.UserSecurityPolicy) As Boolean

    End Function
End Module
End Namespace
