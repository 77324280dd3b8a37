' Drives the log-on window of the desktop client. A click on Log In, or auto log-on at load, runs
' PreConnection on the UI thread. That starts Connect on a new thread, which checks the server,
' authenticates the user, opens the auxiliary TCP link and loads server data. Connect reports back
' only through Invoke, to RenderFrmLogin on failure or RenderPostLogin on success. The
' threadConnection field and the Cancel/Close caption of btnCancel together record whether an
' attempt is live; cancelling clears the field, so a worker that finishes late posts no result.
Imports System.ComponentModel
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.RemoteAccess.Service
Imports FendeTix.DranoTro.Settings
Imports Services = FendeTix.DranoTro.Components.WebServicesLayer.Services

Public Class frmLogin
    ''' <summary>
    ''' Set False only when Connect runs to its end; the early Return and Exit Sub paths leave it
    ''' unchanged.
    ''' </summary>
    Public FirstStart As Boolean = True
    ''' <summary>
    ''' Identifies the one connection attempt whose results count: Connect compares it to the
    ''' current thread before posting results, and btnCancel_Click sets it to Nothing to disown a
    ''' running attempt.
    ''' </summary>
    Public threadConnection As Threading.Thread
    ''' <summary>
    ''' Passed to the main form in ShowMainForm just before GetInitialSystem.
    ''' </summary>
    Public StartupCommand As String = ""

    ''' <summary>
    ''' &amp;H16 is the Windows WM_ENDSESSION message, matched in WndProc.
    ''' </summary>
    Private Shared WM_ENDSESSION As Integer = &H16
    Public Shared WM_SystemIsEndingSession As Boolean = False

    Sub New()
        MyBase.New()

        InitializeComponent()
        SetInitialLabel()

        ' The fixed 500 by 369 size is set here, after the designer layout.
        Size = New Size(500, 341 + 28)
        Text = System.Windows.Forms.Application.ProductName
        lblAppName.Text = System.Windows.Forms.Application.ProductName

        btnCancel.Text = "&Close"
        btnLogin.Enabled = True
        pnlHide.Visible = False
        pnlLogin.Enabled = True

        txtUserName.Select()
        txtPassword.PasswordChar = "•"c

        System.Windows.Forms.Application.DoEvents()


        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    ''' <summary>
    ''' These delegates let the connection thread run UI updates on the form's thread through
    ''' Me.Invoke.
    ''' </summary>
    Delegate Sub del_UpdateStatus(ByVal Text As String)
    Delegate Sub del_RenderFrmLogin(ByVal ErrorMessage As String, ByVal ConnectionError As TheConnectionError)
    Delegate Sub del_PreConnection()
    Delegate Sub del_RenderPostLogin()
    Delegate Sub del_RenderMainForm()

    ''' <summary>
    ''' Runs on threadConnection. A new service object is built on each attempt, so a changed Host
    ''' or Port in the settings takes effect on the next log-on. The version check comes before
    ''' authentication, and authentication before the permission check. Only a user who passes all
    ''' three, and whose TCP link connects, reaches RenderPostLogin.
    ''' </summary>
    Public Sub Connect()
        Me.Invoke(New del_UpdateStatus(AddressOf UpdateStatus), "Connecting to " & dtFunctions.FormatHost(ModSettings.Host))

        ' Cached objects from any earlier session are dropped before a new server is contacted.
        DataManagement.CachedObjects.Clear()

        Try
            If Services.Service IsNot Nothing Then
                Services.Service.Abort()
                Services.Service = Nothing
            End If

            Services.Service = New Global.FendeTix.DranoTro.Components.Services.Server.ServerComponentService
            Services.Service.Url = "http://" & dtFunctions.FormatHost(ModSettings.Host) & ":" & ModSettings.Port & "/DranoTro.soap"

            Dim result = Services.Service.IsConnected()
            If result = False Then
                Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), "The DranoTro was unable to connect to the remote server.  " _
                        & "To rectify this, try changing your connection settings.", TheConnectionError.FatalTryConnectionSettings)
                Return
            Else : Me.Invoke(New del_UpdateStatus(AddressOf UpdateStatus), "Authenticating " & txtUserName.Text & "...")
            End If
        Catch ex As Exception
            ' A thread that was cancelled or replaced reports nothing here.
            If threadConnection Is Threading.Thread.CurrentThread Then
                Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), "The DranoTro was unable to connect to the remote server.  " _
                       & "To rectify this, try changing your connection settings.", TheConnectionError.FatalTryConnectionSettings)
            End If
            Exit Sub
        End Try
        Try
            ' If the user cancelled between the two Try blocks, the whole log-on sequence is
            ' skipped.
            If threadConnection Is Threading.Thread.CurrentThread Then
                Dim versionResponse = modService.Server_CheckVersion()
                Select Case versionResponse
                    Case TheRequestResponse.[True]
                        ' Each failure on the path to a user object, whether a failed authenticate
                        ' or a Nothing user, ends in the same "Incorrect username or password"
                        ' message.
                        If modService.User_Authenticate(txtUserName.Text, txtPassword.Text) = True Then
                            Dim r = modService.User_GetUserByLogin(txtUserName.Text, txtPassword.Text)
                            If r IsNot Nothing Then
                                If r.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.EnterClientInterface) = True Then
                                    'Log in success
                                    CurrentSession.CurrentUser = r
                                    ' The user is stored both on the session and on the
                                    ' web-service layer before the TCP link opens, so both are set
                                    ' even if that link then fails.
                                    Services.CurrentUser = r

                                    'Start the client connection
                                    Try
                                        CurrentSession.CurrentClient = New TCPConnection
                                        ' The TCP link uses AuxPort, not the SOAP Port.
                                        CurrentSession.CurrentClient.Connect(ModSettings.Host, ModSettings.AuxPort)
                                    Catch ex As Exception
                                        Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), "The DranoTro was unable to connect to the remote server.  " _
                     & "To rectify this, try changing your connection settings.", TheConnectionError.FatalTryConnectionSettings)
                                        Exit Sub
                                    End Try

                                    ' This is checked again here because the TCP connect may have
                                    ' taken long enough for the user to cancel.
                                    If threadConnection Is Threading.Thread.CurrentThread Then
                                        CurrentSession.CurrentHost = ModSettings.Host
                                        GetServerProperties()
                                        Me.Invoke(New del_RenderPostLogin(AddressOf RenderPostLogin))
                                    End If
                                Else
                                    If threadConnection Is Threading.Thread.CurrentThread Then
                                        Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), "You do not have permission to access the client interface.  " _
                                                & "Please use a different username and password.", TheConnectionError.Failure)
                                    End If
                                End If
                            Else
                                RenderIncorrectPassword()
                            End If
                        Else
                            RenderIncorrectPassword()
                        End If
                    Case Else
                        If threadConnection Is Threading.Thread.CurrentThread Then
                            ' Only a server mismatch gets the ServerMismatch kind, which
                            ' RenderFrmLogin turns into a visible Check for Updates button. Every
                            ' other version response is shown as a plain failure.
                            If versionResponse <> TheRequestResponse.CancelledErrorServerMismatch Then
                                Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), dtFunctions.ErrorGenerator(versionResponse), TheConnectionError.Failure)
                            Else 'Denotes that the server is running a newer (incompatible) version of DT. To incure backwards competability, allow access to Upgrade Center
                                Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), dtFunctions.ErrorGenerator(versionResponse), TheConnectionError.ServerMismatch)
                            End If
                        End If
                End Select
            End If
        Catch ex As Exception
            If threadConnection Is Threading.Thread.CurrentThread Then
                Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), "The DranoTro was unable to connect to the remote server.  " _
                       & "To rectify this, try changing your connection settings.", TheConnectionError.FatalTryConnectionSettings)
            End If
        End Try

        FirstStart = False
    End Sub

    ''' <summary>
    ''' Runs on the connection thread, and its only UI update goes through Invoke. Any exception is
    ''' rethrown, so Connect's outer Catch reports it as a connection failure and RenderPostLogin is
    ''' not reached.
    ''' </summary>
    Public Sub GetServerProperties()
        Try
            Me.Invoke(New del_UpdateStatus(AddressOf UpdateStatus), "Retrieving server properties and settings... ")
            FieldManagement.Field_RetrieveFields(TheObjectType.WorkOrder)
            FieldManagement.Field_RetrieveFields(TheObjectType.WorkOrder)
            FieldManagement.Field_RetrieveFields(TheObjectType.KnowledgeBase)
            FieldManagement.Field_RetrieveFields(TheObjectType.IA)
            FieldManagement.Field_RetrieveFields(TheObjectType.Asset)

            Dim p = modService.Server_GetServerProperties()
            ' When the server returns no properties, an empty ServerProperties stands in. The
            ' notification and default-status settings then keep whatever values they already had.
            If p IsNot Nothing Then
                CurrentSession.CurrentServerProperties = p

                ' One server flag drives two client settings: the client notification property and
                ' EnableClientManager.
                ModSettings.ClientProperties.Client_EnableClientNotification = p.Settings_ClientEnableClientNotification
                ModSettings.EnableClientManager = p.Settings_ClientEnableClientNotification
                CurrentSession.CurrentDefaultStatus = p.Settings_DefaultStatus
            Else : CurrentSession.CurrentServerProperties = New ServerProperties
            End If

            CurrentSession.CurrentWorkOrderCategories = modService.Collection_GetAll(TheObjectType.WorkOrderCategory)
            CurrentSession.CurrentWorkOrderStatuses = modService.Collection_GetAll(TheObjectType.WorkOrderStatus)
            CurrentSession.CurrentDepartments = modService.Collection_GetAll(TheObjectType.Department)
            CurrentSession.CurrentLocations = modService.Collection_GetAll(TheObjectType.Location)
            CurrentSession.CurrentKbCategories = modService.Collection_GetAll(TheObjectType.CMCategory)
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Sub SetInitialLabel()
        ' An unregistered desktop client shows the evaluation credentials hint. A registered one
        ' names the host it will connect to.
        If RegistrationManagement.GetRegistered(RegistrationManagement.RegisteredProduct.DesktopClient) = False Then 'User has not registered
            lblDescription.Text = "For this evaluation, the default username is 'Administrator' and the password is blank."
        Else
            lblDescription.Text = "Please enter your username and password to connect to " + ModSettings.Host + "."
        End If
        txtUserName.Select()
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' When Windows ends the session, the main form is closed if there is one; otherwise the
        ' application exits and the process ends. The message is then still passed to the base
        ' WndProc.
        If (m.Msg = WM_ENDSESSION) Then
            Try
                If (modForms.frmMain IsNot Nothing) Then
                    modForms.frmMain.Close()
                Else
                    Application.Exit()
                    End
                End If
            Catch ex As Exception
                End
            End Try


        End If

        MyBase.WndProc(m)
    End Sub


    ''' <summary>
    ''' Fills the primary screen's working area from the top-left corner. It needs
    ''' CurrentSession.CurrentUser to be set, which Connect does before RenderPostLogin.
    ''' </summary>
    Public Sub UpdateMainForm()
        With modForms.frmMain
            .pnlUser.Text = CurrentSession.CurrentUser.User_Name
            .mnuLogOff.Caption = "Log Off " + CurrentSession.CurrentUser.User_Name

            .Location = New Point(0, 0)
            .Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

            'Menu Items
            .mnuCtxtShowHideDT.Enabled = True
            .mnuCtxtExit.Enabled = True
        End With
    End Sub

    Public Sub ShowMainForm()
        ' An existing main form from an earlier log-on is reused, not rebuilt.
        If modForms.frmMain Is Nothing Then
            modForms.frmMain = New frmMain
        End If
        MainFormClosed = False
        modForms.frmMain.DisableFeaturesExtended(True, True)
        modForms.frmMain.StartupCommand = StartupCommand
        modForms.frmMain.GetInitialSystem()
        modForms.frmMain.Show()
        ' Sized to the screen once shown: showing first scales the form to its font.
        UpdateMainForm()
        ' A main window kept from the last session is not loaded again, so its Load does not close
        ' the loading window of this log-on.
        If frmLoading IsNot Nothing Then frmLoading.Close() : frmLoading = Nothing
        ' Lets pending paint and close messages run before control returns to the Invoke caller on
        ' the connection thread.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke. It proceeds only while an attempt is marked live, that
    ''' is, with a thread set and the button still reading Cancel.
    ''' </summary>
    Public Sub RenderPostLogin()
        If threadConnection IsNot Nothing AndAlso btnCancel.Text = "&Cancel" Then

            ' The loading dialog is shown before the login window hides, so some window stays on
            ' screen until ShowMainForm closes the dialog.
            If frmLoading Is Nothing Then
                frmLoading = New RestrictionsRenderingDialog
                frmLoading.Show()
            End If

            Me.Hide()
            pnlHide.Visible = False
            ' The login window returns to its idle state, ready for a later log-off, while hidden.
            btnCancel.Text = "&Close"
            btnConnectionSettings.Enabled = True
            ShowMainForm()
        End If
    End Sub

    ''' <summary>
    ''' Called from the connection thread, so the message is marshalled with Invoke and is dropped
    ''' if the attempt was cancelled.
    ''' </summary>
    Public Sub RenderIncorrectPassword()
        If threadConnection Is Threading.Thread.CurrentThread Then 'Check to see if the connection has been cancelled by the user.
            Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), "Incorrect username or password.  Please try again.", TheConnectionError.Failure)
        End If
    End Sub

    Public Sub UpdateStatus(ByVal Text As String)
        ' Sets the taskbar button to an indeterminate progress state while the status text
        ' changes.
        TaskBarProgressController.SetIntermediate(Handle)
        lblStat.Text = Text
    End Sub

    ''' <summary>
    ''' Always resets the controls to the idle Close state. The error balloon appears only if a
    ''' message is given and the attempt is still live. Cancelling passes Nothing, which VB compares
    ''' equal to vbNullString, so a cancel just resets the controls. Each error kind points the
    ''' balloon at the control the user should act on next: settings, password or the update button.
    ''' </summary>
    Public Sub RenderFrmLogin(ByVal ErrorMessage As String, ByVal ConnectionError As TheConnectionError)
        Me.Cursor = Cursors.Default
        pnlHide.Visible = False

        If ErrorMessage <> vbNullString Then
            If threadConnection IsNot Nothing Then 'Check to see if the connection has been cancelled by the user.
                If btnCancel.Text = "&Cancel" Then
                    Select Case ConnectionError
                        Case TheConnectionError.FatalTryConnectionSettings
                            TaskBarProgressController.SetError(Handle)
                            Me.MagnoBalloon.Show(ErrorMessage, System.Windows.Forms.Application.ProductName, BalloonTooltipIcon.Error, Me.btnConnectionSettings, BalloonAlignment.BelowMiddle, True, False, 15)
                        Case TheConnectionError.Failure
                            TaskBarProgressController.SetError(Handle)
                            Me.MagnoBalloon.Show(ErrorMessage, System.Windows.Forms.Application.ProductName, BalloonTooltipIcon.Error, Me.txtPassword, BalloonAlignment.BelowMiddle, True, False, 15)
                        Case TheConnectionError.Cancelled
                            TaskBarProgressController.SetNone(Handle)
                            Me.MagnoBalloon.Show(ErrorMessage, System.Windows.Forms.Application.ProductName, BalloonTooltipIcon.Error, Me.txtPassword, BalloonAlignment.BelowMiddle, True, True, 15)
                        Case TheConnectionError.ServerMismatch
                            TaskBarProgressController.SetNone(Handle)
                            btnCheckForUpdates.Visible = True
                            ' The update button is made visible and painted before the balloon
                            ' anchors to it.
                            Application.DoEvents()
                            Me.MagnoBalloon.Show(ErrorMessage, System.Windows.Forms.Application.ProductName, BalloonTooltipIcon.Error, Me.btnCheckForUpdates, BalloonAlignment.BelowMiddle, True, False, 15)
                    End Select
                End If
            End If
        End If

        btnCancel.Text = "&Close"
        pnlLogin.Enabled = True
        btnLogin.Enabled = True
        btnConnectionSettings.Enabled = True
        btnHelp.Enabled = True
        lblStat.Visible = False
        txtUserName.SelectAll()
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        TaskBarProgressController.SetNone(Handle)

        ' The caption doubles as state: Cancel while a connection runs, Close when idle.
        Select Case btnCancel.Text
            Case "&Cancel"
                ' Clearing the field disowns the running thread without stopping it; its later
                ' results fail the current-thread checks.
                threadConnection = Nothing
                Me.Invoke(New del_RenderFrmLogin(AddressOf RenderFrmLogin), Nothing, TheConnectionError.Cancelled)
            Case "&Close"
                Me.Close()
                Application.Exit()
                End
        End Select
    End Sub

    Sub btnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLogin.Click
        ' The button is disabled before the attempt starts so a second click cannot start a second
        ' thread.
        If btnLogin.Enabled = True Then
            btnLogin.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            Me.Invoke(New del_PreConnection(AddressOf PreConnection))
        End If
    End Sub

    ''' <summary>
    ''' Same as a Log In click, callable from code without sender or event arguments.
    ''' </summary>
    Sub AutoConnect()
        If btnLogin.Enabled = True Then
            btnLogin.Enabled = False
            System.Windows.Forms.Application.DoEvents()
            Me.Invoke(New del_PreConnection(AddressOf PreConnection))
        End If
    End Sub


    Public Sub SetUsernameAndPasswordSettings()
        ' Unchecking also turns auto log-on off, so the next start shows the dialog instead of
        ' connecting with blank saved credentials.
        If chkRememberUsernamePassword.Checked = True Then
            ModSettings.AuthenticationRemember2 = True
            ModSettings.DefaultUserName = txtUserName.Text
            ModSettings.DefaultPassword = txtPassword.Text
        Else
            ModSettings.DefaultUserName = ""
            ModSettings.DefaultPassword = ""
            ModSettings.AuthenticationRemember2 = False
            ModSettings.EnableAutoLogOn = False
        End If
    End Sub

    Sub GetUsernameAndPasswordSettings()
        ' When remembering is off, the text boxes keep what they already hold.
        If ModSettings.AuthenticationRemember2 = True Then
            txtUserName.Text = ModSettings.DefaultUserName
            txtPassword.Text = ModSettings.DefaultPassword
            chkRememberUsernamePassword.Checked = ModSettings.AuthenticationRemember2
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. pnlHide is laid exactly over pnlLogin to cover the inputs during the
    ''' attempt.
    ''' </summary>
    Sub PreConnection()
        btnCancel.Text = "&Cancel"

        Cursor.Current = Cursors.AppStarting
        pnlHide.Location = pnlLogin.Location
        pnlHide.Size = pnlLogin.Size
        pnlHide.Visible = True

        btnHelp.Enabled = False
        btnLogin.Enabled = False
        pnlLogin.Enabled = False
        lblStat.Visible = True
        btnConnectionSettings.Enabled = False

        ' Credentials are saved before the thread starts, from the text boxes the worker then
        ' reads.
        SetUsernameAndPasswordSettings()
        ' The new thread is stored before Start, so its first current-thread check in Connect
        ' already matches.
        threadConnection = New Threading.Thread(AddressOf Connect)
        threadConnection.Priority = Threading.ThreadPriority.Highest
        threadConnection.SetApartmentState(Threading.ApartmentState.STA)
        threadConnection.Start()
        Cursor.Current = Cursors.AppStarting
    End Sub

    ''' <summary>
    ''' Credentials are written to settings before the dialog and read back after it, so the dialog
    ''' works on the current entries and the form shows any changes it made.
    ''' </summary>
    Private Sub btnSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectionSettings.Click
        If btnConnectionSettings.Enabled = True Then
            Cursor.Current = Cursors.WaitCursor
            SetUsernameAndPasswordSettings()
            Dim z As New frmConnectionSettings : z.ShowDialog()
            GetUsernameAndPasswordSettings()
            Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub frmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim m As New GlassMaker
        ' Called for its own work; the returned value is not used.
        m.IsWindowsVista7()
        GetUsernameAndPasswordSettings()

        TaskBarProgressController.EnableDesktopClientJumpList(Handle, RecentItems.modRecentItems.GetRecentItems, RecentItems.modRecentItems.GetRecentFolders)

        ' With auto log-on on, the log-on starts during Load, before the form is first shown.
        Select Case ModSettings.EnableAutoLogOn
            Case False 'Show Dialog
            Case True ' Connect Automatically
                FirstStart = True
                pnlHide.Visible = True
                Me.btnLogin_Click(Me, New EventArgs)
        End Select

        Me.Show()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Any close that is not an OK dialog result ends the process. The tray icon is hidden and
    ''' disposed first so it does not linger, and settings are saved before End.
    ''' </summary>
    Private Sub frmLogin_Closing(ByVal sender As Object, ByVal e As ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.SetUsernameAndPasswordSettings()

        Select Case Me.DialogResult
            Case System.Windows.Forms.DialogResult.OK
            Case Else
                Try
                    Me.Hide()
                    If modForms.frmMain IsNot Nothing AndAlso modForms.frmMain.notificationIcon IsNot Nothing Then
                        modForms.frmMain.notificationIcon.Visible = False
                        modForms.frmMain.notificationIcon.Dispose()
                    End If
                    ModSettings.SaveSettings()
                    End
                Catch ex As Exception
                    End
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Refreshes the hint, since Host or registration may have changed while the window was
    ''' inactive. Removing before adding stops repeated activations from adding more subscriptions
    ''' of the handler.
    ''' </summary>
    Public Sub frmLogin_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        Me.SetInitialLabel()
        RemoveHandler Closing, AddressOf frmLogin_Closing
        AddHandler Closing, AddressOf frmLogin_Closing
    End Sub

    Private Sub btnCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckForUpdates.Click
        Cursor.Current = Cursors.WaitCursor
        ' The update dialog gets the version and installation history it needs to find a newer
        ' build.
        Dim f As New frmUpdate With {.CurrentWebService = Services.DraderelService, .CurrentProductName = Application.ProductName, .CurrentProductVersion = Application.ProductVersion, .CurrentUpdateGUID = AssemblyGUID}
        f.CurrentProductInstallationHistory = ModSettings.CurrentInstallationHistory
        Dim Result = f.ShowDialog

        ' On OK the update name is recorded and the download is launched. Closing then goes
        ' through frmLogin_Closing, which ends the process unless the form's DialogResult is OK.
        If Result = Windows.Forms.DialogResult.OK Then
            ModSettings.CurrentInstallationHistory.Add(f.CurrentProductUpdateName)
            Process.Start(f.CurrentDownloadPath)
            Me.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkRememberUsernamePassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRememberUsernamePassword.CheckedChanged
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        HelpCenter.ShowHelp_ConnectingToServer()
    End Sub
End Class
