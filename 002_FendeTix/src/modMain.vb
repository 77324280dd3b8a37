' Starts the server process: Main checks administrator rights, wires the global event handlers,
' makes sure a database configuration exists, then reads the first command-line argument to choose
' a service, safe-mode, configuration, migration or normal desktop start. The desktop path tests
' the connection, offers a structure upgrade when the stored platform version differs from the
' product version, loads plugins, runs the registration checks and hands control to frmMain
' through Application.Run. The service path runs dtService through ServiceBase.Run instead. Flags
' set here on the server session (IsServiceMode, IsSafeMode, IsSecondInstance) steer later checks,
' so they are set before LoadPluginsAndCheckEdcVersion runs. Most failure branches end the process
' at once with Application.Exit followed by End.
Imports System
Imports System.IO
Imports System.Drawing
Imports System.Windows.Forms
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Forms
Imports System.ServiceProcess
Imports System.Threading
Imports FendeTix.DranoTro.Enumerations
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.RegistrationManagement
Imports System.Security.Principal

''' <summary>
''' Holds process-wide values read elsewhere, including the release date and tips that modForms
''' forwards to the shared forms, along with the whole startup sequence.
''' </summary>
Module modMain

    Public AssemblyDateReleased As String = "06/11/2012"
    ''' <summary>
    ''' OnRegistrationEvent passes this value to the registration dialog as the product identifier
    ''' of the server itself.
    ''' </summary>
    Public AssemblyGUID As String = "1E4EFCA2-4130-4d92-B87C-A8C06F95ED8C"
    Public AssemblyCompatibleClientGUID As String = "1E4EFCA2-4130-4d92-B87C-A8C06F95ED8C"
    Public AssemblyKey As String = "ewvzs422xzxz12345"
    Friend AssemblyRegistrationKeyExtension1Week As String = "X481288907"
    Friend AssemblyRegistrationKeyExtension2Week As String = "X481288914"
    Friend AssemblyRegistrationKeyExtension3Week As String = "X481288921"
    Friend AssemblyRegistrationKeyExtension8Week As String = "X481288956"
    ''' <summary>
    ''' The tips are separated by '|' and the last one has no trailing separator, so splitting on
    ''' '|' gives exactly ten entries and no empty one at the end.
    ''' </summary>
    Friend AssemblyTips As String = "Clicking ‘View Connected Clients’ in the left task panel allows you to view a list of DranoTro Desktop Clients which are currently connected to the server.  From here, you can also send messages to these clients as well as disconnect them.|" & _
                                    "You can quickly gain access to the DranoTro Web Client by clicking ‘View Web Client’ on the left task panel of the server window.|" & _
                                    "Securing the DranoTro Server is as simple as a few clicks of the mouse.  To ensure that unauthorized use of the DranoTro Server does not occur, click ‘Configure Server Options’ on the left task panel of the server window.  In the ‘Options’ window, check ‘Enable Startup Security’ then enter a password.  The next time the server is launched, you will be prompted for a password.|" & _
                                    "By default, the DranoTro Server log is limited 500 entries.  To change this, click ‘Configure Server Options’ in the left task panel of the server window.  In the ‘Options’ window, click the ‘Configure’ button located at the bottom.  In the ‘Other Configuration Settings’ window, modify the ‘Maximum number of log entries’ text box to your liking, then click ‘OK.’|" & _
                                    "You can change the folder into which incoming work requests will go when they are submitted by users of the Web Client.  To do this, click ‘Configure Server Options’ in the left task panel of the server window.  In the ‘Options’ window, click the ‘Configure’ button located at the bottom.  Towards the bottom of the ‘Other Configuration Settings’ window, specify the new Incoming Work Orders Folder by clicking ‘Change,’ then click ‘OK.’|" & _
                                    "Clicking ‘Export’ in the ‘View Server Log’ utility creates a well-formatted report of the current log.|" & _
                                    "You can restrict access to a certain folder by modifying its permissions.  Click ‘Configure Folders’ in the left task panel of the server window, then select the folder whose permissions you wish to change.  With this folder selected, click ‘Properties,’ then select the ‘Permissions’ tab in the folder properties window.  To set permissions for this folder, check the ‘Restricted Folder’ option then begin adding users who you wish to grant access to the folder.|" & _
                                    "Automatic Backups - The DranoTro Server automatically creates backups of your data. To adjust how many backups are stored, click Configure Server Options from the left task panel of the DranoTro Server, then select Backup & Restore.|" & _
                                    "Windows Service Management Console - You can run the DranoTro Server as a Windows service which enables the software to operate as a background process without requiring a Windows session to be logged in.  To access the Windows Service Management Console, under the Windows Start menu, point to DranoTro Server 3.5 Tools, then choose Windows Service Management Console.|" & _
                                    "Specify starting point for Identifiers - You can specify the starting identifier of system objects such as Work Orders, Assets and Knowledge Base articles.  To do so, click Configure Server Options from the left task panel of the DranoTro Server, then choose General. and then click on the Initial ID Numbers tab located toward the bottom of the window. "
    ''' <summary>
    ''' The concatenation yields "3.5.0000.0".
    ''' </summary>
    Public AssemblyClientCompatibility As String = "3." & "5" & ".0000.0"
    Public AssemblyPluginArchitectureVersion As String = "3.0"
    ''' <summary>
    ''' These are the nine characters Windows forbids in file and folder names; each one-character
    ''' string literal is converted to a Char.
    ''' </summary>
    Public RestrictedCharacters As Char() = {"\", "/", ":", "*", "?", """", "<", ">", "|"}

    Public AssemblyExiting As Boolean = False
    Public AutoRestartInitiated As Boolean = False

    ''' <summary>
    ''' The first branch is empty, so on Windows XP (5.1) or later nothing changes. For example, on
    ''' version 5.0 the Minor &gt;= 1 test fails and the else branch runs. Only a form that already
    ''' has an icon gets the replacement, and only when Legacy Icon.ico exists in the startup
    ''' folder.
    ''' </summary>
    Public Function SetIcon(ByVal Form As Form)
        If System.Environment.OSVersion.Version.Major > 5 Or (System.Environment.OSVersion.Version.Major = 5 And System.Environment.OSVersion.Version.Minor >= 1) Then
        Else
            If Not Form.Icon Is Nothing Then
                Dim IconPath As String = Application.StartupPath & "\Legacy Icon.ico"
                If File.Exists(IconPath) = True Then Form.Icon = New Icon(IconPath)
            End If
        End If
    End Function

    Sub Main(ByVal args() As String)

        ' Visual styles must be enabled before the first form is created, and the splash is shown
        ' first so something is visible during the checks below. A service has no desktop: with no
        ' window open, an error on its way is logged without a message box that would stop it.
        Application.EnableVisualStyles()
        ' The splash is skipped only when the first argument is exactly "service"; a Nothing or
        ' empty argument array still shows it.
        If args Is Nothing OrElse args.Length = 0 OrElse args(0) <> "service" Then FendeTix.DranoTro.Forms.modForms.frmSplash.Show()

        ' Lets the splash paint before the blocking checks below run on the same thread.
        Application.DoEvents()

        ' Runs before any handler is attached or any data is touched, so a non-administrator exits
        ' before anything else happens.
        CheckForAdministrativePrivileges()

        ' These handlers are attached before any data access, so events raised by the checks and
        ' dialogs below are already handled.
        AddHandler Application.ThreadException, AddressOf OnApplicationThreadError
        AddHandler FendeTix.FieldControl.OnLookupFieldInvoked, AddressOf OnLookupFieldInvoked
        AddHandler FendeTix.DranoTro.Components.RegistrationManagement.OnRegistrationEvent, AddressOf OnRegistrationEvent
        AddHandler FendeTix.DranoTro.Components.Data.DataManagement.OnEventInvoked, AddressOf FendeTix.DranoTro.Session.ManagementService.ServerManagement_OnEventInvoked

        ' Set before CheckForDatabase and every TestConnection call that follows.
        FendeTix.DranoTro.Components.Data.DataManagement.CurrentDataMode = TheDataMode.Database

        ' Passing True loads plugins before the configuration dialog appears, but only when no
        ' configuration exists yet.
        CheckForDatabase(True, args)

        ' Any unrecognized first argument ends up here and is handed to frmMain; NoCheck
        ' suppresses the second-instance prompt.
        Dim StartupCommand As String = ""
        Dim NoCheck As Boolean = False

        If Not args Is Nothing Then
            If args.Length > 0 Then
                ' Only the first argument picks the mode; "migrate" is the only mode that also
                ' reads a second one.
                Select Case args(0)
                    ' Service mode is accepted for a SQL Server Express, MySQL or Access
                    ' configuration, the types the rest of the start runs on; any other type, or
                    ' no configuration, ends the process without showing anything.
                    Case "service"
                        Dim Database As New DranoTro.Components.Data.DatabaseManagement

                        If Database.ConfigurationLoad = True Then
                            If Database.DatabaseType = DranoTro.Components.Data.DbType.SqlServer Or Database.DatabaseType = DranoTro.Components.Data.DbType.MySql Or Database.DatabaseType = DranoTro.Components.Data.DbType.Access Then
                                FendeTix.DranoTro.Session.Server.IsServiceMode = True
                            Else
                                Application.Exit() : End
                            End If
                        Else
                            Application.Exit() : End
                        End If

                        FendeTix.DranoTro.Session.Server.IsServiceMode = True
                    ' Accepted but given no action, so "update" is not forwarded as a startup
                    ' command and startup continues normally.
                    Case "update"
                    Case "safemode"
                        ' In safe mode, LoadPluginsAndCheckEdcVersion skips plugin loading, the
                        ' version write and the connector check.
                        FendeTix.DranoTro.Session.Server.IsSafeMode = True
                    Case "dbconfig"
                        ' Loads plugins with OnlyLoadEDC set before the configuration dialog
                        ' opens; the process ends whatever the dialog returns.
                        Plugins.Plugins.Plugin_LoadPlugins(True)

                        FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                        Dim DatabaseConfig As New frmDatabaseConfig()
                        DatabaseConfig.DatabaseConfiguration.CurrentParameters = "dbconfig"
                        DatabaseConfig.ShowDialog()
                        Application.Exit() : End
                    Case "migrate"
                        ' Restoring needs an existing file whose extension is exactly ".dtbx" or
                        ' ".xml". The comparison is case-sensitive, so "migrate backup.XML" skips
                        ' the restore and startup continues normally. Only a restore dialog that
                        ' does not return OK ends the process.
                        If args.Length > 1 Then
                            If File.Exists(args(1)) Then
                                Dim Info As New IO.FileInfo(args(1))
                                If Info.Extension = ".dtbx" Or Info.Extension = ".xml" Then
                                    FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                                    Dim BackupRestore As New frmBackupRestore
                                    BackupRestore.TopMost = True
                                    BackupRestore.CurrentOperation = frmBackupRestore.BackupRestoreOperation.Restore
                                    BackupRestore.CurrentPath = args(1)
                                    If BackupRestore.ShowDialog() <> DialogResult.OK Then
                                        Application.Exit() : End
                                    End If
                                End If
                            End If
                        End If
                    ' Skips only CheckForExistingInstance; every other check still runs.
                    Case "nocheck"
                        NoCheck = True
                    Case Else
                        StartupCommand = args(0).ToString
                End Select
            End If
        End If

        ' This first pass passes True to the plugin loader. Both startup paths then call this
        ' again with False, so plugins are loaded twice on every start that is not in safe mode.
        LoadPluginsAndCheckEdcVersion(True)

        If FendeTix.DranoTro.Session.Server.IsServiceMode = True Then
            FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
            InitializeServiceStartup()
        Else
            ' The second-instance prompt applies only to desktop starts that were not launched
            ' with "nocheck".
            If NoCheck = False Then CheckForExistingInstance()
            InitializeConsoleStartup(StartupCommand)
        End If


    End Sub

    ''' <summary>
    ''' Does nothing in safe mode. Otherwise it loads plugins, records the current version through
    ''' RegistrationManagement and, outside service mode, runs the connector expiry check.
    ''' </summary>
    Public Sub LoadPluginsAndCheckEdcVersion(ByVal OnlyLoadEDC As Boolean)
        If Not FendeTix.DranoTro.Session.Server.IsSafeMode = True Then
            Plugins.Plugins.Plugin_LoadPlugins(OnlyLoadEDC)

            DranoTro.Components.RegistrationManagement.CurrentVersion_Write()
            If Not FendeTix.DranoTro.Session.Server.IsServiceMode Then CheckForExpiredEDC()
        End If
    End Sub

    ''' <summary>
    ''' A non-administrator sees a message and the process ends. If the role lookup itself throws, a
    ''' message is shown but startup continues.
    ''' </summary>
    Public Sub CheckForAdministrativePrivileges()
        Dim AreAdministrator As Boolean
        Try
            Dim I As WindowsIdentity = WindowsIdentity.GetCurrent()
            Dim P As New WindowsPrincipal(I)
            AreAdministrator = P.IsInRole(WindowsBuiltInRole.Administrator)

            Select Case AreAdministrator
                Case True
                    'This is good, move along
                Case False
                    FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                    MessageBox.Show("Please run the " & Application.ProductName & " in administrative mode." & vbNewLine & vbNewLine & "To do this, right-click the " & Application.ProductName & " shortcut and then choose 'Run as Administrator'." & vbNewLine & vbNewLine & "The DranoTro Server will now exit.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Application.Exit()
                    End
            End Select
        Catch ex As Exception
            MessageBox.Show("There was an error while determining administrative privileges.  Please run the " & Application.ProductName & " as an administrator.", Application.ProductName, MessageBoxButtons.OK)
        End Try
    End Sub

    ''' <summary>
    ''' With no configuration, a service start ends silently; a desktop start opens the
    ''' configuration dialog with CheckForPreviousVersion set, reloads, and exits if there is still
    ''' no configuration. With a configuration, the work below happens only when TestConnection
    ''' succeeds; a failed test is left for InitializeConsoleStartup to handle. Of the arguments,
    ''' only "service" is checked here.
    ''' </summary>
    Public Sub CheckForDatabase(ByVal LoadPlugins As Boolean, ByVal args() As String)

        Dim Database As New DranoTro.Components.Data.DatabaseManagement
        If Database.ConfigurationLoad() = False Then

            If LoadPlugins = True Then
                Plugins.Plugins.Plugin_LoadPlugins(True)
            End If

            If Not args Is Nothing Then
                If args.Length > 0 Then
                    Select Case args(0)
                        Case "service"
                            Application.Exit() : End
                    End Select
                End If
            End If

            ' Hidden so the modal configuration dialog is not covered by the splash.
            FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()

            Application.DoEvents()

            Dim DatabaseConfig As New frmDatabaseConfig
            DatabaseConfig.DatabaseConfiguration.CurrentParameters = "dbconfig"
            DatabaseConfig.DatabaseConfiguration.CheckForPreviousVersion = True
            DatabaseConfig.ShowDialog()

            ' Reloads from storage to see whether the dialog saved a configuration.
            If Database.ConfigurationLoad = False Then
                Application.Exit() : End
            End If
        Else

            Dim Exception As Exception = Nothing

            If DranoTro.Components.Data.DataManagement.TestConnection(Exception) = TheRequestResponse.[True] Then

                ' Saves only when the counter is not already zero, so a normal start does not
                ' rewrite the configuration. For example, a count of 3 becomes 0 and is saved.
                If Database.ServiceAutoRestartCount <> 0 Then
                    Database.ServiceAutoRestartCount = 0
                    Database.ConfigurationSave()
                End If

                ' The session flag takes priority: it turns the algorithm off both in the session
                ' settings and in the saved configuration. Otherwise the saved value is copied
                ' into the session.
                If FendeTix.DranoTro.Session.Server.CurrentSession.DisableDataReaderAlgorithm Then
                    FendeTix.DranoTro.Session.Server.CurrentSession.SetSettings("DatabaseDataReaderAlgorithm", False)
                    Database.DatabaseDataReaderAlgorithm = False
                    Database.ConfigurationSave()
                Else
                    FendeTix.DranoTro.Session.Server.CurrentSession.SetSettings("DatabaseDataReaderAlgorithm", Database.DatabaseDataReaderAlgorithm)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns at once in service mode. Only SQL Server and Access configurations are checked, not
    ''' MySQL. When RegistrationComplete returns True for the connector, the expiry dialog decides
    ''' the outcome: Yes reconfigures and re-checks, OK registers, and any other result exits.
    ''' </summary>
    Public Sub CheckForExpiredEDC()
        If FendeTix.DranoTro.Session.Server.IsServiceMode = True Then GoTo ExitMe
        Dim DatabaseWorker As New DranoTro.Components.Data.DatabaseManagement
        If DatabaseWorker.ConfigurationLoad = True Then
            If DatabaseWorker.DatabaseType = DranoTro.Components.Data.DbType.SqlServer Or DatabaseWorker.DatabaseType = DranoTro.Components.Data.DbType.Access Then
                If RegistrationComplete(DranoTro.Components.RegistrationManagement.RegisteredProduct.EnterpriseDatabaseConnector) = True Then
                    If Not FendeTix.DranoTro.Forms.modForms.frmSplash Is Nothing Then FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                    Dim Pioneer As New frmPluginEdcExpired
                    Select Case Pioneer.ShowDialog()
                        Case DialogResult.Yes
                            FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                            Dim DatabaseConfig As New frmDatabaseConfig
                            DatabaseConfig.DatabaseConfiguration.CurrentParameters = "dbconfig"
                            DatabaseConfig.ShowDialog()

                            ' Re-evaluates with the new configuration; for example, switching to
                            ' MySQL ends the check. There is no depth limit, so each Yes answer
                            ' repeats the cycle.
                            CheckForExpiredEDC()
                        Case DialogResult.OK
                            ' The plugin is looked up by its full type name; if it is not loaded,
                            ' an error is shown and the process exits.
                            Dim XPlugin As DranoTro.Components.Plugin = Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.EnterpriseDatabaseConnector.PluginEnterpriseDatabaseConnector")
                            If Not XPlugin Is Nothing Then
                                Dim DataKeyDialog As New ProductRegistrationDialog
                                DataKeyDialog.CurrentProductGUID = XPlugin.PluginGUID
                                DataKeyDialog.CurrentRegisteredProduct = RegisteredProduct.EnterpriseDatabaseConnector
                                DataKeyDialog.ShowDialog()

                                XPlugin.SpecialMethod5(Nothing)

                                ' The process continues only if the registration state for this
                                ' product now reads as registered.
                                If GetRegistered(DataKeyDialog.CurrentRegisteredProduct) = False Then
                                    Application.Exit() : End
                                End If
                            Else
                                MessageBox.Show("Unable to load plugin registration information.  Please launch the Database Configuration Utility in the Windows Start menu.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Application.Exit() : End
                            End If
                        Case Else
                            Application.Exit() : End
                    End Select
                End If
            End If
        End If
ExitMe:
    End Sub

    ''' <summary>
    ''' Finds other processes with this process's name and shows frmConfigurationMode once for each
    ''' one found. OK marks this run as a second instance; any other answer exits. All exceptions
    ''' are swallowed, so if enumeration fails, startup continues as a first instance.
    ''' </summary>
    Public Sub CheckForExistingInstance()
        Try
            Dim CurrentProcess As Process = Process.GetCurrentProcess()
            Dim Processes() As Process = NamedPipeManagement.GetProcessesByName(CurrentProcess.ProcessName)
            If Not Processes Is Nothing Then
                Try
                    For Each Process As Process In Processes
                        Try
                            If Not Process.Id = CurrentProcess.Id Then
                                FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                                Dim ConfigurationMode As New frmConfigurationMode
                                Dim Response As DialogResult = ConfigurationMode.ShowDialog()
                                If Response = DialogResult.OK Then
                                    FendeTix.DranoTro.Session.Server.IsSecondInstance = True
                                Else
                                    Application.Exit() : End
                                End If
                            End If
                        Catch ex As Exception

                        End Try

                    Next
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Tests the connection and, on failure, offers the configuration dialog and tests once more.
    ''' After a successful first test, it compares versions and requires the session. It then loads
    ''' all plugins, records the first-run registration date, checks registration and blocks in
    ''' Application.Run until frmMain closes.
    ''' </summary>
    Public Sub InitializeConsoleStartup(ByVal StartupCommand As String)
        Dim Exception As Exception = Nothing

        If DranoTro.Components.Data.DataManagement.TestConnection(Exception) <> TheRequestResponse.[True] Then
            If MessageBox.Show("A connection to the database couldn't be established." & System.Environment.NewLine & System.Environment.NewLine & "Would you like to check your database settings?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()
                Dim DatabaseConfig As New frmDatabaseConfig
                DatabaseConfig.DatabaseConfiguration.CurrentParameters = "dbconfig"
                DatabaseConfig.ShowDialog()

                ' Cleared so the second test does not start from the exception left by the first.
                Exception = Nothing

                If DranoTro.Components.Data.DataManagement.TestConnection(Exception) <> TheRequestResponse.[True] Then
                    Application.Exit() : End
                End If
            Else
                Application.Exit() : End
            End If
        Else
            Dim CurrentSession As DranoTro.Components.Session = DranoTro.Components.Data.DataManagement.Session
            If Not CurrentSession Is Nothing Then
                If Not System.Windows.Forms.Application.ProductVersion = DranoTro.Components.Data.DataManagement.Session.Settings_PlatformVersion Then
                    FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()

                    Dim CheckUpgrade As New UpgradeDatabaseStructureDialog
                    Dim Response As DialogResult = CheckUpgrade.ShowDialog
                    If Response <> DialogResult.OK Then
                        Application.Exit() : End
                    End If
                End If
            Else
                MessageBox.Show("A critical error occurred while attempting to retrieve the settings and platform information at the database level.  Please check your database configuration settings.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit() : End
            End If
        End If

        ' The full plugin load, after the connection and database structure have been confirmed.
        LoadPluginsAndCheckEdcVersion(False)

        ' Runs once: the flag is cleared and the registration date is recorded only on the first
        ' run.
        If DranoTro.Components.RegistrationManagement.GetFirstRun(RegisteredProduct.Server) = True Then
            DranoTro.Components.RegistrationManagement.SetFirstRun(False, RegisteredProduct.Server)
            DranoTro.Components.RegistrationManagement.SetRegistrationDate(RegisteredProduct.Server)
        End If

        ' This may raise OnRegistrationEvent, which is handled in this module. At this point
        ' frmMain is still Nothing, so a reminder raised here shows no balloon.
        DranoTro.Components.RegistrationManagement.CheckRegistration(RegisteredProduct.Server)

        ' Stored in the shared field before Application.Run, so later code, including the reminder
        ' balloon below, can reach the main form.
        FendeTix.DranoTro.Forms.modForms.frmMain = New frmMain

        FendeTix.DranoTro.Forms.modForms.frmMain.StartupCommand = StartupCommand

        Application.DoEvents()

        FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()

        Application.Run(FendeTix.DranoTro.Forms.modForms.frmMain)
    End Sub

    ''' <summary>
    ''' Performs the full plugin load, then blocks in ServiceBase.Run while the single dtService
    ''' instance is hosted by the service control manager.
    ''' </summary>
    Public Sub InitializeServiceStartup()

        LoadPluginsAndCheckEdcVersion(False)


        Dim ServicesToRun() As System.ServiceProcess.ServiceBase

        ServicesToRun = New System.ServiceProcess.ServiceBase() {New dtService}

        ServiceBase.Run(ServicesToRun)
    End Sub

    ''' <summary>
    ''' Records unhandled UI-thread exceptions in the system log; a failure while logging is
    ''' swallowed so this handler never throws.
    ''' </summary>
    Public Sub OnApplicationThreadError(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            dtFunctions.GenerateSystemLogEntry(e.Exception)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Folders are picked with frmBrowse, and the chosen path is passed as a one-element array.
    ''' Other object types are picked with QuickSearchDialog in Select mode. Each branch registers
    ''' this handler as the control's OnLookUpFieldRemoveHandle.
    ''' </summary>
    Public Sub OnLookupFieldInvoked(ByVal ObjectType As TheObjectType, ByVal FieldControl As FendeTix.FieldControl)

        Try
            Cursor.Current = Cursors.WaitCursor
            FieldControl.OnLookUpFieldRemoveHandle = AddressOf OnLookupFieldInvoked

            If ObjectType = TheObjectType.Folder Then
                Dim LookupForm As New frmBrowse
                LookupForm.ReturnDirectory = ""
                Dim Response As DialogResult = LookupForm.ShowDialog
                If Response = DialogResult.OK Then
                    Dim Variables() As Object = {LookupForm.ReturnDirectory}
                    FieldControl.SetValueFromLookupForm(Variables, ObjectType)
                End If
            Else
                Dim LookupForm As New QuickSearchDialog
                LookupForm.CurrentObjectType = ObjectType
                LookupForm.CurrentMode = QuickSearchDialog.TheCurrentMode.[Select]
                FieldControl.OnLookUpFieldRemoveHandle = AddressOf OnLookupFieldInvoked

                Dim Choice As DialogResult = LookupForm.ShowDialog()

                If Choice = DialogResult.OK Then
                    Application.DoEvents()
                    Cursor.Current = Cursors.WaitCursor

                    ' A non-empty variable from the dialog takes precedence. Otherwise the object
                    ' is fetched by its Identifier field and set on the control only when the
                    ' response is True.
                    If Not LookupForm.CurrentVariable = "" Then
                        FieldControl.SetValueFromVariable(LookupForm.CurrentVariable)
                    Else
                        Dim Response As DranoTro.Components.Response = DranoTro.Components.ObjectManagement.Objects_RetrieveObject(New DranoTro.Components.Fields.Field("Identifier", LookupForm.CurrentObjectIdentifier), ObjectType)
                        If Response.Response = TheRequestResponse.[True] Then
                            Dim Variables() As Object = {Response.ReturnObject}
                            FieldControl.SetValueFromLookupForm(Variables, ObjectType)
                        End If
                    End If

                End If
            End If

            Cursor.Current = Cursors.Default
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' TrialComplete shows the registration dialog for the server's own GUID, then warns and exits
    ''' unless the product reads as registered; an exception during that check also exits.
    ''' TrialReminder shows a 15000 ms balloon with DaysLeft, but only once frmMain exists.
    ''' </summary>
    Public Sub OnRegistrationEvent(ByVal [Event] As FendeTix.DranoTro.Components.RegistrationManagement.RegistrationEvent, ByVal DaysLeft As Integer)
        Select Case [Event]
            Case FendeTix.DranoTro.Components.RegistrationManagement.RegistrationEvent.TrialComplete
                If Not FendeTix.DranoTro.Forms.modForms.frmSplash Is Nothing Then FendeTix.DranoTro.Forms.modForms.frmSplash.Hide()

                Dim RegistrationDialog As New ProductRegistrationDialog
                RegistrationDialog.CurrentProductGUID = AssemblyGUID
                RegistrationDialog.CurrentRegisteredProduct = RegisteredProduct.Server
                RegistrationDialog.ShowDialog()

                Try
                    If GetRegistered(RegisteredProduct.Server) = False Then
                        MessageBox.Show("Your trial evaluation has expired.  To request a trial extension, please contact Fendetix Sales and Support.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        Application.Exit() : End
                    End If
                Catch ex As Exception
                    Application.Exit() : End
                End Try
            Case FendeTix.DranoTro.Components.RegistrationManagement.RegistrationEvent.TrialReminder
                If Not FendeTix.DranoTro.Forms.modForms.frmMain Is Nothing Then FendeTix.DranoTro.Forms.modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have approximately " & DaysLeft & " day(s) until you will be required to register the " & Application.ProductName & "." & System.Environment.NewLine & System.Environment.NewLine & "To register now, select Register Product from the Help menu.", "Software Registration", 15000)
        End Select
    End Sub

End Module
