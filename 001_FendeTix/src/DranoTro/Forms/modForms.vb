' Starts and runs the desktop client. Main shows a splash screen and wires global handlers for
' exceptions, lookups, registration and rich-text e-mail actions. It then starts a low-priority
' loop thread and either stops early for an 'update' argument or opens a named-pipe server and
' runs the log-on form. The module holds the shared form references, such as frmMain and frmLogin,
' through which the loop thread, event handlers and pipe commands reach the user interface. Work
' raised off the UI thread is passed to frmMain with Invoke before any control is touched.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.Data
Imports FendeTix.DranoTro.Forms
Imports System.Security
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Management.Session
Imports FendeTix.DranoTro.Management.CurrentSession.modCurrentSession
Imports System.Security.Principal
Imports Microsoft.Win32
Imports FendeTix.DranoTro.Management.Favorites
Imports FendeTix.ColorScheme

Namespace DranoTro.Forms
Module modForms

#Region " Assembly Information "
    Friend AssemblyDateReleased As String = "06/11/2012"
    Friend AssemblyGUID As String = "1E4EFCA2-4130-4d92-B87C-A8C06F95ED8C"
    Friend AssemblyKey As String = "YOUR_ASSEMBLY_KEY"

    ''' <summary>
    ''' Tips are separated by '|', so splitting this string on that character gives one tip per
    ''' element. A tip's text must therefore never contain '|'.
    ''' </summary>
    Friend AssemblyTips As String = "You can quickly view a certain work order’s modification history as well as track its changes by viewing its properties.  To view the properties for a work order, select it in the list view, right-click, and then click ‘Properties.’|" & _
    "To quickly navigate through the various folders, click ‘Folders’ from the toolbar.  In the left pane, a tree view of folders representing the folder hierarchy is shown, allowing you to swiftly gain access to any folder.|" & _
    "The DranoTro Desktop Client includes a comprehensive set of search tools, allowing you to quickly find any data you require.  To search for a certain work order, click ‘Search’ from the toolbar.  Specify any criteria you require, then click ‘Search.’|" & _
    "You can tell the priority of a work order by its icon color.  Red-colored work orders are high priority, blue-colored work orders are medium priority, and green-colored work orders are low priority.|" & _
    "You can view who’s logged on to the DranoTro Server as well as send messages to them by using the ‘Current Connections’ utility.  To access the ‘Current Connections’ utility, click ‘Tools’ from the menu, then select ‘View Current Connections,’ or press F9 on your keyboard.|" & _
    "You can quickly move work orders from one folder to another by using drag and drop.  Simply click and drag a selected work order, or multiple work orders, into a folder in either the tree view or the list view.|" & _
    "Much like the functionality included in Microsoft Windows, the DranoTro Desktop Client supports cutting, copying, and pasting of work orders.  To quickly create a copy of a work order, or multiple work orders, select the work order(s) from the list view.  While selected, click ‘Edit’ from the menu, select ‘Copy,’ then select ‘Edit’ again, and ‘Paste.’|" & _
    "To quickly print the contents of the current folder, click ‘File’ then ‘Print,’ or select ‘Print a Report’ from the left task pane.|" & _
    "The DranoTro System sports a comprehensive set of user security restrictions and permissions, dictating what a user can and cannot do while logged in.  To modify a user's security or group policy, navigate to the Users folder, open or create a new user, then click  'Change Security Policy' from the left task panel.|" & _
    "You can swiftly launch the DranoTro Web Client from within the DranoTro Desktop Client by clicking ‘Tools’ from the menu, then selecting ‘Launch DranoTro Web Client.’|" & _
    "It’s possible to view detailed information regarding a certain folder by viewing its properties.  To view the properties of a certain folder, right-click it in either the tree or list view, then select ‘Properties’.|" & _
    "To send a message to a co-worker using the DranoTro Desktop Client, simply access the ‘Current Connections’ utility, accessible in the ‘Tools’ menu.  In the ‘Current Connections’ window, select the client to which you’d like to send a message, then click ‘Message.’|" & _
    "Color Labeling - You can improve visibility of requests by changing the color of work orders within folders on the Desktop Client.  First, select the work order(s) that you would like to change, then right click and choose Batch-edit Item(s). Scroll down to Highlight Color to choose a color or format, then click Batch-edit. |" & _
    "Customize Your Searches - You can track information such as a user’s work order history or how often a certain category is submitted, via the Search feature on the Desktop Client.  To do this, click the Search toolbar button at the top of the Desktop Client, then click 'Add or remove search criteria...’  Select the appropriate criteria you wish to search for and then click Search.|" & _
    "Windows 7 Jump Lists - Windows 7 users can right-click on the DranoTro Desktop Client and Server taskbar icons to access the ‘Jump List’ menu.  This menu contains customized shortcuts for quickly launching items and performing tasks such as viewing recently accessed work orders and related tasks.|" &
    "Activity log - The Activity log shows a detailed history of what changes have been made to work orders, users, knowledge base articles and assets. The Activity Log for each of these items can be accessed by clicking the Activity Log tab from the bottom of an open work order, user, knowledge base article or asset.|" & _
    "Reset Automation for a work order - You can view and reset the automation rules that have affected a selected work order by accessing its properties via the Desktop Client.  To view a work order’s properties, right-click a selected work order, then choose Properties."

    ''' <summary>
    ''' Starts as True, and nothing in this module changes it.
    ''' </summary>
    Public MainFormClosed As Boolean = True

#End Region

#Region " Main Background Process "
    'Form/process management
    Public BackgroundProcess As New Threading.Thread(AddressOf BackgroundThread)
    ''' <summary>
    ''' Created when the module initializes and kept for the life of the process, so
    ''' OnRegistrationEvent can still hide it if a trial event fires during startup.
    ''' </summary>
    Dim xFrmSplash As New frmSplash
    Public NamedPipesServer As New NamedPipeManagement

    ''' <summary>
    ''' Counts passes of BackgroundThread and is reset at 3500. It is only read and written by that
    ''' loop here.
    ''' </summary>
    Private xBackgroundThreadCount As Integer = 0
    Public RunBackgroundProcess As Boolean = True

    ''' <summary>
    ''' The order matters. Handlers are attached before CheckRegistration so that a TrialComplete
    ''' event raised during startup reaches OnRegistrationEvent. The loop thread starts before
    ''' frmMain exists, which is why it checks frmMain for Nothing.
    ''' </summary>
    <STAThread()> Sub Main(ByVal args As String())
        'Enable visual styles (including XP)
        Application.EnableVisualStyles()
        Application.DoEvents()
        xFrmSplash.Show()

        Dim xStartupCommand As String = ""

        AddHandler Application.ThreadException, AddressOf OnThreadException
        AddHandler FieldControl.OnLookupFieldInvoked, AddressOf OnLookupFieldInvoked
        AddHandler Components.RegistrationManagement.OnRegistrationEvent, AddressOf OnRegistrationEvent

        'Catch exceptions not normally handleable automatically
        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf OnUnhandledThreadException

        AddHandler VelvoTia.DranoTro.Components.SpellCheckTextBox.EmailAddUser, AddressOf OnRtfEmailAddUser
        AddHandler VelvoTia.DranoTro.Components.SpellCheckTextBox.EmailSendEmail, AddressOf OnRtfEmailSend

        ' The data mode is set before any registration check or form can load data.
        Components.Data.DataManagement.CurrentDataMode = TheDataMode.WebService

        ' On the first launch, the first-run flag is cleared and the registration date is stored
        ' before CheckRegistration reads them.
        If RegistrationManagement.GetFirstRun(RegistrationManagement.RegisteredProduct.DesktopClient) = True Then
            Components.RegistrationManagement.SetFirstRun(False, RegistrationManagement.RegisteredProduct.DesktopClient)
            Components.RegistrationManagement.SetRegistrationDate(Components.RegistrationManagement.RegisteredProduct.DesktopClient)
        End If

        Components.RegistrationManagement.CheckRegistration(Components.RegistrationManagement.RegisteredProduct.DesktopClient)

        'Start the background task
        BackgroundProcess.Priority = Threading.ThreadPriority.Lowest
        ' The thread is started here, before the 'update' early exit, so it runs in both paths.
        BackgroundProcess.Start()

        If args.Length > 0 Then
            ' With 'update', Main returns before the pipe server, log-on form and settings are set
            ' up, and it never calls Application.Run. Any other first argument is kept and passed
            ' to the log-on form as its startup command.
            If args(0).ToLower = "update" Then
                xFrmSplash.Hide()
                Management.CurrentSession.modCurrentSession.CurrentModeIsUpdate = True
                Exit Sub
            Else : xStartupCommand = args(0).ToString
            End If
        End If

        AddHandler NamedPipesServer.CommandReceived, AddressOf ProcessStartupCommand
        ' Commands arriving on the pipe named "DranoTro-Client" are routed to
        ' ProcessStartupCommand, so a sender must use the same name.
        NamedPipesServer.StartServer("DranoTro-Client")

        ' The log-on form is stored in the module property first, so a pipe command that arrives
        ' before frmMain is shown can be parked in frmLogin.StartupCommand.
        frmLogin = New frmLogin
        frmLogin.StartupCommand = xStartupCommand
        ' Settings are loaded after the log-on form is built but before Application.Run shows it.
        Settings.ModSettings.LoadSettings()
        xFrmSplash.Hide()
        Application.Run(frmLogin)

    End Sub

    ''' <summary>
    ''' Restores a minimized or maximized window to normal size and brings it forward. It assumes
    ''' frmMain is set.
    ''' </summary>
    Public Sub SetWindowStateNormal()
        'Put the main widow in focus
        frmMain.WindowState = FormWindowState.Normal
        frmMain.BringToFront()
        frmMain.Activate()
    End Sub

    ''' <summary>
    ''' If the user holds the Administrator role, the method returns. Otherwise it shows a message
    ''' and ends the process with End, which stops at once without further cleanup. If the role
    ''' check itself throws, a message is shown and the method returns, so startup goes on.
    ''' </summary>
    Public Sub CheckForAdministrativePrivileges()
        Try
            Dim xPrincipal As New WindowsPrincipal(WindowsIdentity.GetCurrent)
            Dim xUserIsAdministrator As Boolean = xPrincipal.IsInRole(WindowsBuiltInRole.Administrator)
            If xUserIsAdministrator = True Then
                Exit Sub
            Else
                MessageBox.Show("Please run the " & Application.ProductName & " in administrative mode." & vbNewLine & vbNewLine & _
                "To do this, right-click the " & Application.ProductName & " shortcut and then choose 'Run as Administrator'." & _
                vbNewLine & vbNewLine & "The " & Application.ProductName & " will now exit.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Application.Exit()
                End
            End If
        Catch ex As Exception
            MessageBox.Show("There was an error while determining administrative privileges.  Please run the " & Application.ProductName & " as an administrator.", Application.ProductName, MessageBoxButtons.OK)
            Exit Sub
        End Try
    End Sub

    'New instance for complete single instancing
    Private xFrmLoading As RestrictionsRenderingDialog
    ''' <summary>
    ''' The form properties below only store and return a reference, with no lazy creation, so each
    ''' one is Nothing until something assigns it.
    ''' </summary>
    Public Property frmLoading() As RestrictionsRenderingDialog
        Get
            Return xFrmLoading
        End Get
        Set(ByVal Value As RestrictionsRenderingDialog)
            xFrmLoading = Value
        End Set
    End Property

    Private xFrmMain As frmMain
    Public Property frmMain() As frmMain
        Get
            Return xFrmMain
        End Get
        Set(ByVal Value As frmMain)
            xFrmMain = Value
        End Set
    End Property

    Private xFrmLogin As frmLogin
    Public Property frmLogin() As frmLogin
        Get
            Return xFrmLogin
        End Get
        Set(ByVal Value As frmLogin)
            xFrmLogin = Value
        End Set
    End Property

    Private xFrmAuthentication As frmAuthentication
    Public Property frmAuthentication() As frmAuthentication
        Get
            Return xFrmAuthentication
        End Get
        Set(ByVal Value As frmAuthentication)
            xFrmAuthentication = Value
        End Set
    End Property

    Private xfrmTipOfTheDay As frmTipOfTheDay
    Public Property frmTipOfTheDay() As frmTipOfTheDay
        Get
            Return xfrmTipOfTheDay
        End Get
        Set(ByVal Value As frmTipOfTheDay)
            xfrmTipOfTheDay = Value
        End Set
    End Property

    Private xFrmExport As frmExport
    Public Property frmExport() As frmExport
        Get
            Return xFrmExport
        End Get
        Set(ByVal Value As frmExport)
            xFrmExport = Value
        End Set
    End Property

    Private Delegate Sub del_StandardDelegate()
    ''' <summary>
    ''' Public so other code can read or reset the counter that BackgroundThread uses to schedule
    ''' registration checks.
    ''' </summary>
    Public Property BackGroundThreadCount() As Integer
        Get
            Return xBackgroundThreadCount
        End Get
        Set(ByVal Value As Integer)
            xBackgroundThreadCount = Value
        End Set
    End Property


    ''' <summary>
    ''' Loops every 500 ms for as long as RunBackgroundProcess is True. The counter reaches 3500
    ''' after about 3500 × 0.5 s = 1750 s, roughly 29 minutes plus the time spent in each pass, and
    ''' then registration is checked again on this thread.
    ''' </summary>
    Public Sub BackgroundThread()
        While RunBackgroundProcess = True
            ' The stored colour is compared with the current system highlight, so a change to the
            ' Windows colour scheme triggers DetermineTheme on the next pass.
            If modColorScheme.Color_CurrentARGB <> SystemColors.Highlight.ToArgb Then
                DetermineTheme()
            End If
            If frmMain IsNot Nothing AndAlso frmMain.Visible = True Then
                ' Controls may only be touched on the thread that created them. Invoke runs the
                ' update on the UI thread and blocks this loop until it finishes.
                ' The window may close between the check and this call.
                Try
                    frmMain.Invoke(New del_StandardDelegate(AddressOf BackgroundUpdateMainForm))
                Catch ex As InvalidOperationException
                End Try
            End If
            BackGroundThreadCount = BackGroundThreadCount + 1
            If BackGroundThreadCount = 3500 Then
                BackGroundThreadCount = 0
                Components.RegistrationManagement.CheckRegistration(Components.RegistrationManagement.RegisteredProduct.DesktopClient)
            End If
            Threading.Thread.Sleep(500)
        End While
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke from BackgroundThread. It assumes frmMain is set. Any
    ''' management mode not listed leaves the window title unchanged, while the object count is
    ''' refreshed on every pass.
    ''' </summary>
    Public Sub BackgroundUpdateMainForm()
        Select Case frmMain.CurrentManagementMode
            Case TheCurrentManagementMode.None
                frmMain.Text = Application.ProductName
            Case TheCurrentManagementMode.Search
                frmMain.Text = Application.ProductName & " - Search"
            Case TheCurrentManagementMode.Folder
                frmMain.Text = Application.ProductName & " - Folders"
        End Select

        frmMain.DetermineObjectCount()
        Exit Sub
    End Sub


    Private Delegate Sub del_ParameterDelegate(ByVal Object1 As Object, ByVal Object2 As Object)


    ''' <summary>
    ''' Handles exceptions from any thread that no code caught. It logs them, and a failure while
    ''' logging is swallowed so the handler itself never throws.
    ''' </summary>
    Public Sub OnUnhandledThreadException(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
        Try
            dtFunctions.GenerateSystemLogEntry(CType(e.ExceptionObject, Exception))
        Catch ex As Exception
            'Uh oh
        End Try
    End Sub

    ''' <summary>
    ''' Handles exceptions thrown on the Windows Forms UI thread. Logging failures are swallowed
    ''' here as well.
    ''' </summary>
    Public Sub OnThreadException(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            dtFunctions.GenerateSystemLogEntry(e.Exception)
        Catch ex As Exception
            'Uh oh
        End Try
    End Sub

    ''' <summary>
    ''' Group lookups open a folder browser, and the single chosen directory is passed on wrapped in
    ''' a one-element array. All other object types open a multi-select browser whose selected items
    ''' are passed on as they are. Cancelling either dialog leaves the field unchanged. Using
    ''' disposes each dialog, and any exception is swallowed.
    ''' </summary>
    Public Sub OnLookupFieldInvoked(ByVal ObjectType As TheObjectType, ByVal FieldControl As FieldControl)
        Try
            If ObjectType = TheObjectType.Group Then
                Using xFrmBrowseForFolder As New frmBrowseForFolder(TheFolderRetrievalMode.Client)
                Dim xResult As DialogResult = xFrmBrowseForFolder.ShowDialog
                If xResult = DialogResult.OK Then
                    FieldControl.SetValueFromLookupForm(New Object() {xFrmBrowseForFolder.ReturnDirectory}, ObjectType)
                    Exit Sub
                End If
                End Using
            Else
                Using xFrmBrowseForItem As New frmObjectBrowser
                xFrmBrowseForItem.CurrentBrowseMode = ObjectType
                xFrmBrowseForItem.CurrentSideBarMode = TheCurrentSideBarMode.None
                xFrmBrowseForItem.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
                Dim xResult As DialogResult = xFrmBrowseForItem.ShowDialog
                If xResult = DialogResult.OK Then
                    If xFrmBrowseForItem.CurrentSelectedItems IsNot Nothing Then
                        FieldControl.SetValueFromLookupForm(xFrmBrowseForItem.CurrentSelectedItems, ObjectType)
                    End If
                End If
                End Using
            End If
        Catch ex As Exception
            'Uh oh
        End Try
    End Sub

    ''' <summary>
    ''' TrialComplete can fire from the CheckRegistration call in Main, before the log-on form is
    ''' shown, which is why the splash is hidden first. After the modal registration dialog closes,
    ''' an unregistered product ends the process.
    ''' </summary>
    Public Sub OnRegistrationEvent(ByVal [Event] As Components.RegistrationManagement.RegistrationEvent, ByVal DaysLeft As Integer)
        Select Case [Event]
            Case Components.RegistrationManagement.RegistrationEvent.TrialComplete

                If xFrmSplash IsNot Nothing Then
                    xFrmSplash.Hide()
                End If

                Dim xProductRegistrationDialog As New ProductRegistrationDialog
                xProductRegistrationDialog.CurrentProductGUID = modForms.AssemblyGUID
                xProductRegistrationDialog.CurrentRegisteredProduct = RegistrationManagement.RegisteredProduct.DesktopClient
                xProductRegistrationDialog.ShowDialog()

                If Components.RegistrationManagement.GetRegistered(Components.RegistrationManagement.RegisteredProduct.DesktopClient) = False Then
                    Try
                        MessageBox.Show("Your trial evaluation has expired.  To request a trial extension, please contact FendeTix Sales and Support.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' During startup frmMain is still Nothing, so Close throws. The Catch then
                        ' exits the application the same way.
                        frmMain.Close()
                        Application.Exit()
                        End
                    Catch ex As Exception
                        Application.Exit()
                        End
                    End Try
                    Exit Sub
                End If

            Case Components.RegistrationManagement.RegistrationEvent.TrialReminder
                ' This is skipped when frmMain is Nothing, so a reminder raised before the main
                ' window exists shows no balloon.
                If frmMain IsNot Nothing Then frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have approximately " & DaysLeft & " day(s) until you will be required to register the " & Application.ProductName & "." & vbCrLf & vbCrLf & "To register now, select Register Product from the Help menu.", "Software Registration", 15000)

        End Select
    End Sub

    Private Delegate Sub del_ParameterDelegate1(ByVal Object1 As Object)
    ''' <summary>
    ''' The spell-check box may raise this event off the UI thread, so the work is passed to frmMain
    ''' with Invoke. Nothing happens while frmMain is Nothing.
    ''' </summary>
    Public Sub OnRtfEmailAddUser(ByVal EmailAddress As String)
        If frmMain IsNot Nothing Then frmMain.Invoke(New del_ParameterDelegate1(AddressOf AddUserInvoke), New Object() {EmailAddress})
    End Sub

    ''' <summary>
    ''' Opens a modal user editor with the e-mail address pre-filled as the user name. The dialog
    ''' result has no effect on what follows.
    ''' </summary>
    Public Sub AddUserInvoke(ByVal EmailAddress As String)
        Cursor.Current = Cursors.WaitCursor
        Dim xFrmEditUserLimited As New frmEditUserLimited
        xFrmEditUserLimited.CurrentUserName = EmailAddress
        Dim xDialogResult As DialogResult = xFrmEditUserLimited.ShowDialog

        If xDialogResult = Windows.Forms.DialogResult.OK Then
            'Show must go on!
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub OnRtfEmailSend(ByVal EmailAddress As String)
        If frmMain IsNot Nothing Then frmMain.Invoke(New del_ParameterDelegate1(AddressOf SendEmailInvoke), New Object() {EmailAddress})
    End Sub

    ''' <summary>
    ''' Acts only when the active document's first control is a work-order control. The send form
    ''' then gets that work order, its control and the address, and it is shown modelessly. Any
    ''' other document, or no document, does nothing.
    ''' </summary>
    Public Sub SendEmailInvoke(ByVal EmailAddress As String)
        Cursor.Current = Cursors.WaitCursor

        Dim xDocument As TD.SandDock.DockControl = frmMain.CenterDocumentContainer.ActiveDocument
        If xDocument IsNot Nothing AndAlso xDocument.Controls.Count > 0 AndAlso TypeOf xDocument.Controls(0) Is ctrlWorkOrder Then
            Dim xFrmSendEmail As New SendEmail
            xFrmSendEmail.CurrentWorkOrder = DirectCast(xDocument.Controls(0), ctrlWorkOrder).CurrentWorkOrder
            xFrmSendEmail.CurrentWorkOrderControl = DirectCast(xDocument.Controls(0), ctrlWorkOrder)
            xFrmSendEmail.CurrentEmailAddress = EmailAddress
            xFrmSendEmail.Show()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs a command from the launcher, a second start or a jump list: Client-New-WO, -User,
    ''' -Company, -KB and -Asset open a new item, a number opens that work order, and a path (with a
    ''' backslash, maybe in quotes) opens that folder. Before log-on the command waits in frmLogin
    ''' and runs once the first folder is shown.
    ''' </summary>
    Public Sub ProcessStartupCommand(ByVal Command As String)
        ' The command is parked whenever the main window is missing or hidden, including when it
        ' is minimized to the tray. If frmLogin is also Nothing, the command is dropped.
        If Command Is Nothing OrElse Command = "" Then Exit Sub
        If frmMain Is Nothing OrElse frmMain.Visible = False Then
            If frmLogin IsNot Nothing Then frmLogin.StartupCommand = Command
            Exit Sub
        End If
        ' Pipe commands arrive on the pipe server's thread. This call re-enters the same method on
        ' the UI thread, then returns.
        If frmMain.InvokeRequired Then
            frmMain.Invoke(New del_ParameterDelegate1(AddressOf ProcessStartupCommand), New Object() {Command})
            Exit Sub
        End If
        SetWindowStateNormal()
        Select Case Command
            Case "Client-New-WO" : frmMain.WorkOrder_Add()
            Case "Client-New-User" : frmMain.User_Add()
            Case "Client-New-Company" : frmMain.Company_Add()
            Case "Client-New-KB" : frmMain.Article_Add()
            Case "Client-New-Asset" : frmMain.Asset_Add()
            Case Else
                ' A numeric command opens a work order. For example, '42' opens item 42. IsNumeric
                ' also accepts '1.5', which CInt rounds to 2.
                If IsNumeric(Command) Then
                    frmMain.Open_WorkOrderItem(CInt(Command), True)
                ElseIf Command.Contains("\") Then
                    ' Quote characters are stripped anywhere in the text, so '"\Work Orders"'
                    ' becomes '\Work Orders'. Text that is neither a known command, a number nor a
                    ' path with a backslash is ignored.
                    frmMain.SetCurrentDirectory(Command.Replace(ControlChars.Quote, ""))
                End If
        End Select
    End Sub

#End Region

End Module
End Namespace
