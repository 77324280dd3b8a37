' The main server window, with tab pages for folders, users, connected clients, log and bulletins,
' a side panel of links that switches between them, a lock panel, and a tray icon with its own
' menu. The constructor sizes and colours the window and shows or hides the lock panel. Load
' creates and starts the ManagementService and subscribes to log and data events. The service's
' events then fill and refresh the lists, and several of them are passed to the window's thread
' with BeginInvoke before they touch controls. Closing, the tray Exit item, a database error and
' the update window can all end in [Exit], which saves settings, disconnects clients, stops the
' server and ends the process. The Minimized field, the tray menu text and the lock panel together
' track whether the window is hidden in the tray.
Imports FendeTix.ColorScheme.modColorScheme
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.BulletinManagement
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.LogManagement
Imports FendeTix.DranoTro.Components.UserManagement
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Session

''' <summary>
''' Several members reach controls through modForms.frmMain rather than Me, so they act on whichever
''' instance that reference holds.
''' </summary>
Public Class frmMain

    ''' <summary>
    ''' Assigned only in frmMain_Load; the Handles clauses below bind to it once it is assigned, so
    ''' no service event reaches this form before Load runs.
    ''' </summary>
    Public WithEvents ServerManagement As ManagementService

    ''' <summary>
    ''' Must be set before Load, which hands it to ProcessStartupCommand right after the service
    ''' starts.
    ''' </summary>
    Public StartupCommand As String   'Stores the command in which the server starts,
    ''' <summary>
    ''' Means hidden to the tray rather than the window's minimized state. HideForm and tray startup
    ''' set it to True, and the Show Server branch of mnuShow_Click sets it back.
    ''' ServerManagement_OnServerMinimizedChanged reads it to choose the tray menu text.
    ''' </summary>
    Public Minimized As Boolean = False   'True if the server is minimized

    ''' <summary>
    ''' Backing field for CurrentMode; the getter returns only this value and never reads which tab
    ''' is actually selected.
    ''' </summary>
    Private xCurrentMode As TheMainFormCurrentMode = TheMainFormCurrentMode.Folders   'Stores the current mode 

    ''' <summary>
    ''' Windows sends WM_ENDSESSION (0x16) when the user session ends; WndProc compares each
    ''' incoming message with it.
    ''' </summary>
    Private Shared WM_ENDSESSION As Integer = &H16
    Public Shared WM_SystemIsEndingSession As Boolean = False

    Sub New()

        Visible = False 'Perform no graphical rendering until initialization is complete

        InitializeComponent()

        ' Together with AllPaintingInWmPaint and UserPaint below, this makes the form paint into
        ' an off-screen buffer in its own paint pass, which avoids flicker when colours are
        ' repainted.
        MyBase.DoubleBuffered = True

        'Since System.Windows.Form is a control derived class and can respond to Mouse events.
        'Necessary for Flat style button to aficionados to be available in this form. 
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.SetStyle(ControlStyles.UserPaint, True)


        DetermineTheme()

        Try

            ' True shows the lock panel and False shows the main panel. If reading the setting
            ' throws, neither branch runs, and the panels stay as the designer left them.
            Select Case Server.CurrentSession.Settings_StartupSecurity
                Case False
                    RenderLockPanel(False)
                Case True
                    RenderLockPanel(True)
            End Select


        Catch ex As Exception
            'Perhaps the database configuration is not set up on this computer
        End Try


        ' Fills the primary screen's working area. For example, a 1920x1080 screen with a 40px
        ' taskbar gives 1920x1040. The designer's AutoScaleBaseSize would scale the window again
        ' when it is first shown wherever its font measures wider than 5x13 (as under Mono): the
        ' window would outgrow the screen, and the tab pages' right-anchored buttons, already
        ' placed for their pages, would be pushed past them.
        Me.AutoScale = False
        Me.Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)
        ' Colours the form and tab pages first and then lets the side panel apply its own colours.
        PaintForm()
        pnlMain.PaintForm()


        pnlVersion.Text = Application.ProductName & " Version " & GetMinorBuildNumber()
        Text = Application.ProductName

        'Reset and display the Server Dashboard
        CurrentMode = TheMainFormCurrentMode.Folders


        modMain.SetIcon(Me)


        ' Starting in the tray hides the window, takes it off the taskbar and sets WindowState to
        ' Minimized. A later Show Server therefore takes the minimized branch of mnuShow_Click,
        ' which restores and resizes the window.
        If Server.CurrentSession.Settings_MinimizeToTrayStartup Then
            Hide()
            ShowInTaskbar = False
            Minimized = True
            Me.WindowState = FormWindowState.Minimized
        Else
            SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        End If
        ' Applies the Explorer visual style to the folder tree's native control through its window
        ' handle.
        Global.ThemeMaker.SetWindowTheme(pnlFolders.lstFolders.Handle, "Explorer", 0)

        lstDraderelUsers.UseRendering = True



    End Sub

    ''' <summary>
    ''' The False branch undoes each step of the True branch and also re-enables pnlMain itself,
    ''' which HideForm disables when it locks. Moving the lock panel and then the tab control to the
    ''' back of the z-order uncovers the main panel.
    ''' </summary>
    Public Sub RenderLockPanel(ByVal EnableLockPanel As Boolean)  '(Here's what renders the settings upon form's initialization)

        Select Case EnableLockPanel

            Case False
                pnlMain.Show()
                pnlMain.lblStartServer.Enabled = True
                pnlMain.lblConfigFolders.Enabled = True
                pnlMain.lblConfigUsers.Enabled = True
                pnlMain.lblConfigSettings.Enabled = True
                pnlMain.lblViewConnectedClients.Enabled = True
                pnlMain.lblViewServerLog.Enabled = True
                pnlMain.Enabled = True
                pnlLock.Visible = False
                pnlLock.SendToBack()
                MainTabControl.SendToBack()


                ' Pumps pending messages so the panel change is painted at once, even when this
                ' runs inside the constructor or a longer event.
                Application.DoEvents()

            Case True
                pnlMain.Hide()

                pnlMain.lblStartServer.Enabled = False
                pnlMain.lblConfigFolders.Enabled = False
                pnlMain.lblConfigUsers.Enabled = False
                pnlMain.lblConfigSettings.Enabled = False
                pnlMain.lblViewConnectedClients.Enabled = False
                pnlMain.lblViewServerLog.Enabled = False
                pnlLock.Visible = True
                pnlLock.BringToFront()
                Application.DoEvents()

        End Select

    End Sub

    ''' <summary>
    ''' Gives the form and the five tab pages the scheme's middle-panel colour. It runs from the
    ''' constructor and again on every Paint event, so a changed scheme colour appears on the next
    ''' repaint.
    ''' </summary>
    Public Sub PaintForm()
        BackColor = Color_MiddlePanel
        tbClients.BackColor = Color_MiddlePanel
        tbFolders.BackColor = Color_MiddlePanel
        tbLog.BackColor = Color_MiddlePanel
        tbUsers.BackColor = Color_MiddlePanel
        tbBulletins.BackColor = Color_MiddlePanel
    End Sub

#Region "Form Rendering"

    Delegate Sub RenderStartup_Delegate()
    ''' <summary>
    ''' Runs on the window's thread, started through ServerManagement_OnServerInitializing. On Error
    ''' Resume Next means a step that fails is skipped and the later steps still run, so the window
    ''' can come up with some lists empty.
    ''' </summary>
    Public Sub RenderStartup()

        On Error Resume Next

        ' The folder panel's status strip stays visible while the tree loads and is hidden again
        ' at the end of this method.
        modForms.frmMain.pnlFolders.pnlStat.Visible = True

        Show()
        Application.DoEvents()
        'Place in Tray
        notificationIcon.Visible = True  'on load always show in Tray
        ' The tray icon uses the form's icon, which modMain.SetIcon set in the constructor.
        notificationIcon.Icon = Icon
        notificationIcon.ContextMenu = mnuContext
        notificationIcon.Text = Application.ProductName


        'Check License File and Serial
        RegistrationManagement.CheckRegistration(RegistrationManagement.RegisteredProduct.Server)

        LogManagement.Presentation.Log_PopulateLogEntries(lstLog)
        BulletinManagement.Presentation.Bulletin_PopulateDraderelListBox(lstBulletins)

        ' Shows the saved setting as the menu check mark; mnuHideWhenMinimized_Click keeps the two
        ' in step afterwards.
        mnuHideWhenMinimized.Checked = Server.CurrentSession.Settings_HideToTrayWhenMinimized


        ' The two MeasureTime calls bracket the folder tree fill: the first passes a label, and
        ' the second passes Nothing.
        Dim currentTimeMeasurement As New FolderManagement.TimeMeasure

        currentTimeMeasurement.MeasureTime("Getting folder", True)
        'Act..see how fast it is
        FolderManagement.Folder_PopulateTreeView(pnlFolders.lstFolders.Nodes, Nothing, True, False)
        currentTimeMeasurement.MeasureTime(Nothing, True)

        ' Setting SelectedIndex to 4 raises lstType_SelectedIndexChanged, which fills the user
        ' list. If the index is already 4, setting it again raises no event, so the list is filled
        ' directly here.
        If modForms.frmMain.lstType.SelectedIndex = 4 Then
            UserManagement.Presentation.User_PopulateMagnoListBox(lstDraderelUsers, CType(lstType.SelectedIndex, TheUserType))
        Else
            modForms.frmMain.lstType.SelectedIndex = 4
        End If

        ' Needs at least one root node; under On Error Resume Next an empty tree just skips these
        ' two lines.
        modForms.frmMain.pnlFolders.lstFolders.SelectedNode = pnlFolders.lstFolders.Nodes(0)
        modForms.frmMain.pnlFolders.lstFolders.Nodes(0).Expand()  'expand the first node

        modForms.frmMain.pnlFolders.pnlStat.Visible = False

        ' The checks run in order, so if the server is both a second instance and in safe mode,
        ' the status reads "Safe Mode".
        If Server.IsSecondInstance Then
            pnlConnection.Text = "Configuration Mode"
        End If

        If Server.IsSafeMode Then
            pnlConnection.Text = "Safe Mode"
        End If

    End Sub

    Delegate Sub RenderUpgradeComplete_Delegate()
    ''' <summary>
    ''' Shows the dialog modally with this window as owner, and clears the flag only after the
    ''' dialog closes.
    ''' </summary>
    Public Sub RenderUpgradeComplete()
        Dim currentForm As New frmUpgradeComplete
        currentForm.ShowDialog(Me)

        Server.CurrentSession.Settings_RecentlyUpgraded = False 'only show once
    End Sub

    Delegate Sub RenderTipWindow_Delegate()
    ''' <summary>
    ''' Shown on each start while the tip setting is on, but only when no upgrade notice is shown
    ''' first.
    ''' </summary>
    Public Sub RenderTipWindow()
        Dim currentForm As New frmTipOfTheDay
        currentForm.ShowDialog(Me)
    End Sub


    Delegate Sub del_BeginManagementThreads()

    ''' <summary>
    ''' The setter stores the mode, clears the bold from all five side-panel links, then selects the
    ''' matching tab and bolds its link. For example, Users selects tbUsers and bolds
    ''' lblConfigUsers. A value outside the five cases changes no tab and leaves every link
    ''' unbolded.
    ''' </summary>
    Public Property CurrentMode() As TheMainFormCurrentMode
        Get
            Return Me.xCurrentMode
        End Get
        Set(ByVal Value As TheMainFormCurrentMode)

            Me.xCurrentMode = Value

            Cursor.Current = Cursors.WaitCursor

            ' A Font of Nothing makes each label inherit its parent's font again, which removes
            ' any earlier bold.
            pnlMain.lblConfigUsers.Font = Nothing
            pnlMain.lblViewConnectedClients.Font = Nothing
            pnlMain.lblViewServerLog.Font = Nothing
            pnlMain.lblViewBulletins.Font = Nothing
            pnlMain.lblConfigFolders.Font = Nothing

            Select Case Value

                Case TheMainFormCurrentMode.Folders
                    MainTabControl.SelectedTab = tbFolders
                    ' A new bold 8.25pt Tahoma font is created on each mode change.
                    pnlMain.lblConfigFolders.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)

                Case TheMainFormCurrentMode.Users
                    MainTabControl.SelectedTab = tbUsers
                    pnlMain.lblConfigUsers.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)

                Case TheMainFormCurrentMode.Clients
                    MainTabControl.SelectedTab = tbClients
                    pnlMain.lblViewConnectedClients.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)

                Case TheMainFormCurrentMode.Log
                    MainTabControl.SelectedTab = tbLog
                    pnlMain.lblViewServerLog.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)

                Case TheMainFormCurrentMode.Bulletins
                    MainTabControl.SelectedTab = tbBulletins
                    pnlMain.lblViewBulletins.Font = New Font("Tahoma", 8.25, FontStyle.Bold, GraphicsUnit.Point)


            End Select

            Cursor.Current = Cursors.Default

        End Set
    End Property


    ''' <summary>
    ''' Returns the full Application.ProductVersion string, not one part of it; with no declared
    ''' return type the result is an Object.
    ''' </summary>
    Public Function GetMinorBuildNumber()

        Return Application.ProductVersion

    End Function

    ''' <summary>
    ''' Hides the window to the tray and sets Minimized. The tray menu text changes only when
    ''' ServerManagement_OnServerMinimizedChanged runs.
    ''' </summary>
    Public Sub HideForm()
        Hide()
        Minimized = True

        ' With locking on, this disables the main panel and shows the lock panel with an empty
        ' password box, so no earlier entry is left behind for the next person.
        If Server.CurrentSession.Settings_LockServer Then

            pnlMain.Enabled = False
            pnlLock.Visible = True
            pnlLock.txtPassword.Clear()
            pnlLock.BringToFront()
        End If

        Application.DoEvents()

        ' Tells the user that the process still runs in the tray after the window disappears.
        notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "The " & Application.ProductName & " is still running.  To exit or show the application, right-click here.", "Server still running", 15000)

    End Sub
#End Region


    ''' <summary>
    ''' A nonzero WParam on WM_ENDSESSION means the session really is ending. Closing the form runs
    ''' frmMain_Closing and its prompt. With no form reference, or if Close throws, End stops the
    ''' process at once. The base handler still processes every other message.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_ENDSESSION AndAlso m.WParam.ToInt64() <> 0 Then
            Try
                If modForms.frmMain IsNot Nothing Then
                    modForms.frmMain.Close()
                Else
                    Application.Exit()
                    End
                End If
            Catch ex As Exception
                End
            End Try
        End If
        ' call original WM handler for all normal processing

        MyBase.WndProc(m)


    End Sub

#Region "Form Events"

    ''' <summary>
    ''' A second instance exits without asking. Otherwise the close dialog decides: OK runs [Exit],
    ''' which ends the process inside this handler, and any other result cancels the close. The
    ''' WM_ENDSESSION path reaches this handler too.
    ''' </summary>
    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Exit is under way: under Mono its Application.Exit raises Closing again, which asks nothing.
        If modMain.AssemblyExiting Then Exit Sub

        If Server.IsSecondInstance Then
            [Exit]("System Disconnected")
        Else

            Dim dlg As New frmServerClose
            Dim dlgResult As DialogResult

            dlgResult = dlg.ShowDialog()
            'prompt
            If dlgResult = Windows.Forms.DialogResult.OK Then 'the form is ending
                [Exit]("System Disconnected")
            Else
                e.Cancel = True
            End If


        End If
    End Sub

    Private Sub frmMain_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter


    End Sub


    ''' <summary>
    ''' The order matters: the service is created and started, then given the startup command, and
    ''' only then are the log and data handlers attached. Events raised before AddHandler do not
    ''' reach the lists.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.DoubleBuffered = True
        Application.DoEvents()

        ServerManagement = New ManagementService
        ServerManagement.Start()
        ServerManagement.ProcessStartupCommand(StartupCommand)


        ' These use AddHandler rather than Handles because they are raised by LogManagement and
        ' DataManagement, not by the ServerManagement field. A database error goes to
        ' ServerManagement_OnErrorOccurred.
        AddHandler LogManagement.OnNewLogEntryCreated, AddressOf ServerManagement_OnNewLogEntryCreated
        AddHandler DataManagement.OnEventInvoked, AddressOf ServerManagement_OnEventInvoked
        AddHandler DataManagement.OnDatabaseError, AddressOf ServerManagement_OnErrorOccurred

        'Add jumplist
        TaskBarProgressController.EnableServerJumpList(Handle)

    End Sub

    ''' <summary>
    ''' When locking is on, the lock panel is raised as soon as the window is hidden, by any path,
    ''' so showing it again requires the password.
    ''' </summary>
    Private Sub frmMain_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        'The User might see listings in Clients, make the user feel safe


        If Visible = False AndAlso Server.CurrentSession.Settings_LockServer Then
            RenderLockPanel(True)

        End If


        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Reapplies the scheme colours on every repaint.
    ''' </summary>
    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintForm()


    End Sub

    ''' <summary>
    ''' The list position is cast straight to TheUserType, so the order of items in lstType must
    ''' match the enum's values. With no selection, -1 is cast.
    ''' </summary>
    Private Sub lstType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstType.SelectedIndexChanged
        'Populate Listbox based on current account mode selected

        UserManagement.Presentation.User_PopulateMagnoListBox(lstDraderelUsers, CType(lstType.SelectedIndex, TheUserType))


    End Sub

    ''' <summary>
    ''' The Disconnect and Message buttons are enabled while at least one client row is selected.
    ''' </summary>
    Private Sub lstClients_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstClients.SelectedIndexChanged
        Dim SelectedCount As Integer
        SelectedCount = lstClients.SelectedItems.Count

        If SelectedCount = 0 Then
            btnClientDisconnect.Enabled = False
            btnClientMessage.Enabled = False

        Else
            btnClientDisconnect.Enabled = True
            btnClientMessage.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Checks the button state and the selection again, because this handler can be reached while
    ''' the buttons are disabled. Each row's Text is the client key, the same key
    ''' btnClientDisconnect_Click uses to look clients up in TCPServer.Clients.
    ''' </summary>
    Private Sub btnClientMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClientMessage.Click


        If btnClientMessage.Enabled AndAlso lstClients.SelectedItems.Count > 0 Then
            Cursor.Current = Cursors.WaitCursor
            Dim Dialog As New frmServerMessage

            For Each item As ListViewItem In lstClients.SelectedItems

                Dialog.SelectedClients.Add(item.Text)

            Next

            Dialog.ShowDialog()

            Cursor.Current = Cursors.Default
        End If


    End Sub

    Private Sub btnClientDisconnect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClientDisconnect.Click


        Select Case MessageBox.Show("Are you sure you'd like to disconnect the selected client(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case DialogResult.Yes


                For Each item As ListViewItem In lstClients.SelectedItems

                    ' Looks the session up by the row's Text as the key into TCPServer.Clients.
                    Dim CurrentClient As DranoTro.Server.Client = CType(Server.CurrentManagement.TCPServer.Clients(item.Text), DranoTro.Server.Client)

                    ' A row is removed only if its client was found. Rows with no matching
                    ' client stay in the list. The session leaves the server's lists too, as
                    ' Server_DisconnectClient takes it out, so that a rebuild does not list it again.
                    If CurrentClient IsNot Nothing Then
                        ' The message is a command and a reason separated by a pipe; the reason is
                        ' the same default string that [Exit] sends.
                        CurrentClient.Send("Disconnect|System Disconnected")
                        Server.CurrentConnectedClients.Remove(item)
                        Server.CurrentManagement.TCPServer.Clients.Remove(item.Text)
                        item.Remove()
                    End If

                Next

            Case DialogResult.No
                'Do nothing
        End Select

    End Sub

    ''' <summary>
    ''' Nothing here refreshes the list; rows are added only by ServerManagement_OnEventInvoked on a
    ''' User Create event.
    ''' </summary>
    Private Sub btnUserNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserNew.Click
        Cursor.Current = Cursors.WaitCursor

        Dim dlg As New frmUserAddEdit
        dlg.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnUserEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserEdit.Click
        Cursor.Current = Cursors.WaitCursor


        ' Runs only with exactly one row selected; the row's Tag holds the user name that the
        ' dialog loads. Unlike the double-click path, this one does not write the result back to
        ' the list.
        If lstDraderelUsers.SelectedItems.Count = 1 Then
            Cursor.Current = Cursors.WaitCursor

            Dim dlg As New frmUserAddEdit
            dlg.CurrentUserName = CType(lstDraderelUsers.SelectedItem, MagnoListBoxItem).Tag
            dlg.ShowDialog()

            Cursor.Current = Cursors.Default
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Needs the button enabled, exactly one row selected and a Yes answer. A response other than
    ''' True shows an error. The row is removed only by ServerManagement_OnEventInvoked on a User
    ''' Delete event.
    ''' </summary>
    Private Sub btnUserDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserDelete.Click
        Dim Msgresult As DialogResult 'stores the msg result
        Dim Result As Response


        Cursor.Current = Cursors.WaitCursor
        If btnUserDelete.Enabled Then
            If lstDraderelUsers.SelectedItems.Count = 1 Then  'make sure an item is selected
                Msgresult = MessageBox.Show("Are you sure you'd like to delete the selected user?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If Msgresult = DialogResult.Yes Then

                    'User Answered Yes

                    Result = User_Delete(CStr(lstDraderelUsers.SelectedItem.Tag))
                    If Result.Response <> TheRequestResponse.[True] Then
                        MessageBox.Show("An error occurred while attempting to delete the selected user.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End If

                End If
            End If
        End If
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnLogClear_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogClear.Click

        Dim Result As DialogResult

        Result = MessageBox.Show("Are you sure you'd like to clear the current log?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        Select Case Result
            Case DialogResult.Yes

                Cursor.Current = Cursors.WaitCursor
                Application.DoEvents()

                ' The list is cleared only when the stored log was cleared, so on failure the view
                ' still matches what is stored.
                If Log_ClearAll() Then
                    lstLog.Items.Clear()
                End If


                Cursor.Current = Cursors.Default

            Case DialogResult.No
                'do nothing
        End Select

    End Sub

    Private Sub btnLogRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLogRefresh.Click
        Cursor.Current = Cursors.WaitCursor
        ' Reloads every entry from the log store, replacing rows added one at a time by
        ' ServerManagement_OnNewLogEntryCreated.
        LogManagement.Presentation.Log_PopulateLogEntries(lstLog)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuShow.Click

        ' The action depends on the menu's current text, which
        ' ServerManagement_OnServerMinimizedChanged sets; any other text does nothing. A window
        ' hidden while Normal has Minimized = True and is shown again; a minimized window is
        ' restored to the top-left corner at working-area size, as in the constructor.
        Select Case mnuShow.Text
            Case "Hide Server"
                HideForm()
            Case "Show Server"

                Select Case Me.WindowState
                    Case FormWindowState.Minimized
                        ShowInTaskbar = True
                        Show()
                        WindowState = FormWindowState.Normal
                        Minimized = False
                        Location = New Point(0, 0)
                        WindowState = FormWindowState.Normal
                        Size = New Size(Screen.PrimaryScreen.WorkingArea.Width, Screen.PrimaryScreen.WorkingArea.Height)

                        Application.DoEvents()
                    Case Else
                        Select Case Minimized
                            Case False
                                HideForm()
                            Case True
                                ShowInTaskbar = True
                                Show()
                                WindowState = FormWindowState.Normal
                                Minimized = False

                                Application.DoEvents()

                        End Select
                End Select


        End Select

    End Sub

    ''' <summary>
    ''' Follows the same path as frmMain_Closing, but nothing needs cancelling when the dialog is
    ''' dismissed.
    ''' </summary>
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuExit.Click


        If Server.IsSecondInstance Then
            [Exit]("System Disconnected")
        Else

            Dim dlg As New frmServerClose
            Dim dlgResult As DialogResult

            dlgResult = dlg.ShowDialog()
            'prompt
            If dlgResult = Windows.Forms.DialogResult.OK Then 'the form is ending
                [Exit]("System Disconnected")

            End If

        End If

    End Sub


    Delegate Sub del_GenerateRegistrationForm()

    ''' <summary>
    ''' Sets AssemblyExiting first so the Closing event raised by Application.Exit returns without
    ''' prompting. Settings are saved before clients are disconnected with the given message and the
    ''' server stops. On Error Resume Next lets later steps run if one fails, and End then stops the
    ''' process. CheckForUpdates passes this method as a delegate, so the message parameter is
    ''' optional.
    ''' </summary>
    Public Sub [Exit](Optional ByVal CustomDisconnectMessage As String = "System Disconnected")

        On Error Resume Next

        modMain.AssemblyExiting = True
        Visible = False
        Cursor = Cursors.WaitCursor
        notificationIcon.Visible = False
        Application.DoEvents()
        SettingsManagement.Settings_SaveNow()

        Server.CurrentManagement.EnableDisconnect(CustomDisconnectMessage)

        Server.CurrentManagement.Stop()

        Application.DoEvents()
        Application.Exit()
        End

    End Sub


    ''' <summary>
    ''' Runs the same show or hide logic as the tray menu, then activates the window by its title,
    ''' which the constructor set to the product name.
    ''' </summary>
    Private Sub notificationIcon_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles notificationIcon.DoubleClick
        mnuShow_Click(Me, New EventArgs())
        AppActivate(Me.Text)
    End Sub

    ''' <summary>
    ''' Minimizing sends the window to the tray only when the hide-when-minimized setting is on;
    ''' otherwise it stays an ordinary minimized window.
    ''' </summary>
    Private Sub frmMain_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        Select Case Me.WindowState

            Case FormWindowState.Minimized

                Select Case Server.CurrentSession.Settings_HideToTrayWhenMinimized
                    Case True
                        HideForm()
                    Case False

                        'Do Nothing
                End Select

        End Select
    End Sub


    ''' <summary>
    ''' Flips the setting and then reads it back into the check mark, so the menu always shows the
    ''' stored value.
    ''' </summary>
    Private Sub mnuHideWhenMinimized_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHideWhenMinimized.Click

        Server.CurrentSession.Settings_HideToTrayWhenMinimized = Not Server.CurrentSession.Settings_HideToTrayWhenMinimized
        mnuHideWhenMinimized.Checked = Server.CurrentSession.Settings_HideToTrayWhenMinimized

    End Sub


    Private Sub frmMain_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximizedBoundsChanged

    End Sub


    ''' <summary>
    ''' Edit and Delete are enabled only when exactly one bulletin is selected.
    ''' </summary>
    Private Sub lstBulletins_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBulletins.SelectedIndexChanged

        If lstBulletins.SelectedItems.Count = 1 Then
            btnBulletinDelete.Enabled = True
            btnBulletinEdit.Enabled = True
        Else
            btnBulletinDelete.Enabled = False
            btnBulletinEdit.Enabled = False
        End If

    End Sub

    Private Sub btnBulletinNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBulletinNew.Click

        Cursor.Current = Cursors.WaitCursor

        Dim dlg As New frmBulletinAddEdit
        ' Add mode opens the dialog without a bulletin; the list changes only through
        ' ServerManagement_OnEventInvoked.
        dlg.CurrentMode = TheCurrentMode.Add
        dlg.ShowDialog()


        Cursor.Current = Cursors.Default


    End Sub

    Private Sub btnBulletinEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBulletinEdit.Click

        Cursor.Current = Cursors.WaitCursor

        ' The row's Tag is converted to the bulletin's integer id, and the retrieved ReturnObject
        ' is cast to Bulletin. This path does not update the list after the dialog; the
        ' double-click path writes the edit back on OK.
        If lstBulletins.SelectedItems.Count = 1 Then
            Dim item As MagnoListBoxItem = CType(lstBulletins.SelectedItems(0), MagnoListBoxItem)

            Dim dlg As New frmBulletinAddEdit
            dlg.CurrentMode = TheCurrentMode.Edit

            dlg.CurrentBulletin = CType(Bulletin_Retrieve(CInt(item.Tag)).ReturnObject, Bulletin)
            dlg.ShowDialog()

        End If

        Cursor.Current = Cursors.Default


    End Sub

    Private Sub btnBulletinDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBulletinDelete.Click
        Cursor.Current = Cursors.WaitCursor

        ' The row is removed only by ServerManagement_OnEventInvoked when a Bulletin Delete event
        ' arrives.
        If lstBulletins.SelectedItems.Count = 1 Then
            If MessageBox.Show("Are you sure you'd like to delete the selected bulletin?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim item As MagnoListBoxItem = CType(lstBulletins.SelectedItems(0), MagnoListBoxItem)
                If Bulletin_Delete(CInt(item.Tag)).Response = TheRequestResponse.[True] Then


                End If
            End If
        End If
        Cursor.Current = Cursors.Default

    End Sub


    Private Sub lstBulletins_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstBulletins.DoubleClick
        Cursor.Current = Cursors.WaitCursor

        If lstBulletins.SelectedItems.Count = 1 Then
            Dim item As MagnoListBoxItem = CType(lstBulletins.SelectedItems(0), MagnoListBoxItem)

            Dim dlg As New frmBulletinAddEdit
            dlg.CurrentMode = TheCurrentMode.Edit
            dlg.CurrentBulletin = CType(Bulletin_Retrieve(CInt(item.Tag)).ReturnObject, Bulletin)


            ' On OK, the edited bulletin held by the dialog replaces its row at once.
            Dim Result As DialogResult = dlg.ShowDialog()

            If Result = Windows.Forms.DialogResult.OK Then
                BulletinManagement.Presentation.Bulletin_EditToListBox(lstBulletins, dlg.CurrentBulletin)
            End If


        End If

        Cursor.Current = Cursors.Default
    End Sub


    Delegate Sub del_UpdateStatus(ByVal Status As DatabaseManagement)
    ''' <summary>
    ''' Builds the status text from the database type. For example, MySQL with database "inv" gives
    ''' "Connected to inv MySQL database", and SQL Server adds the server name. Any other DbType
    ''' leaves the text as it was.
    ''' </summary>
    Private Sub RenderStatus(ByVal DatabaseManager As DatabaseManagement)

        Select Case DatabaseManager.DatabaseType
            Case DbType.Access
                pnlStat.Text = "Connected to " & DatabaseManager.DatabaseName
            Case DbType.MySQL
                pnlStat.Text = "Connected to " & DatabaseManager.DatabaseName & " MySQL database"
            Case DbType.SQLServer
                pnlStat.Text = "Connected to " & DatabaseManager.DatabaseName & " SQL Server or MSDE database on " & DatabaseManager.DatabaseServer
        End Select

        pnlStat.Refresh()
    End Sub


    ''' <summary>
    ''' Runs through BeginInvoke from ServerManagement_OnServerStarted; it marks the server online
    ''' and turns the side link into a stop action.
    ''' </summary>
    Private Sub RenderServerStart()


        pnlConnection.Text = "Server Online"
        pnlMain.lblStartServer.LinkText = "Stop Server"

        pnlStat.Refresh()

    End Sub


    Private Sub ServerManagement_OnServerStarted() Handles ServerManagement.OnServerStarted

        ' BeginInvoke queues the update on the window's thread and returns without waiting.
        BeginInvoke(New del_RenderServerStart(AddressOf RenderServerStart))


    End Sub

    Delegate Sub del_RenderServerStart()

    ''' <summary>
    ''' Reverses RenderServerStart, but runs on whichever thread raises the event, without
    ''' BeginInvoke.
    ''' </summary>
    Private Sub ServerManagement_OnServerStopped() Handles ServerManagement.OnServerStopped

        pnlConnection.Text = "Server Offline"
        pnlMain.lblStartServer.LinkText = "Start Server"

        pnlStat.Refresh()
    End Sub

    Private Sub ServerManagement_OnServerStatusChanged(ByVal Status As String) Handles ServerManagement.OnServerStatusChanged

        ' Loads a fresh DatabaseManagement from stored configuration on each status change; if
        ' loading fails, the status strip keeps its old text.
        Dim DatabaseManager As New DatabaseManagement
        If DatabaseManager.ConfigurationLoad Then
            BeginInvoke(New del_UpdateStatus(AddressOf RenderStatus), DatabaseManager)
        End If


    End Sub

    Private Sub ServerManagement_OnServerMinimizedChanged() Handles ServerManagement.OnServerMinimizedChanged

        ' Keeps the tray menu text opposite to the current state, so the menu offers the action
        ' that mnuShow_Click will perform.
        Select Case Minimized
            Case False
                mnuShow.Text = "Hide Server"
            Case True
                mnuShow.Text = "Show Server"

        End Select

    End Sub

    Private Sub ServerManagement_OnServerInitializing() Handles ServerManagement.OnServerInitializing

        ' EndInvoke waits for RenderStartup to finish, so the main window exists before a dialog
        ' is shown over it. The upgrade notice takes precedence, so at most one of the two
        ' dialogs appears. BeginInvoke always hands the call to the window's thread: under Mono
        ' this thread starts from Load while the window's handle is still being created, and
        ' Invoke would then run the call here, beside the window's thread.
        EndInvoke(BeginInvoke(New RenderStartup_Delegate(AddressOf RenderStartup)))

        If Server.CurrentSession.Settings_RecentlyUpgraded Then
            EndInvoke(BeginInvoke(New RenderUpgradeComplete_Delegate(AddressOf RenderUpgradeComplete)))
        ElseIf Server.CurrentSession.Settings_TipOfTheDay Then
            EndInvoke(BeginInvoke(New RenderTipWindow_Delegate(AddressOf RenderTipWindow)))
        End If


    End Sub

    ''' <summary>
    ''' Disables the client buttons because clearing the list drops the selection. The list is
    ''' rebuilt from the same ListViewItem objects held in Server.CurrentConnectedClients, which is
    ''' why the disconnect handler can remove a row from that collection by reference. If the
    ''' collection throws partway through, the list stays partly filled.
    ''' </summary>
    Private Sub ServerManagement_OnServerClientEventChanged() Handles ServerManagement.OnServerClientEventChanged


        btnClientDisconnect.Enabled = False
        btnClientMessage.Enabled = False
        lstClients.Items.Clear()


        Try
            For Each client As ListViewItem In Server.CurrentConnectedClients
                lstClients.Items.Add(client)
            Next

        Catch ex As Exception
            'Avoid multi-threading issues
        End Try




    End Sub

    ''' <summary>
    ''' Bound to DataManagement.OnDatabaseError. Only a normal instance, not in safe mode, acts on
    ''' it, and only once: the flag is set before the management console starts with "start" and
    ''' this process exits, so further errors during shutdown launch nothing more.
    ''' </summary>
    Private Sub ServerManagement_OnErrorOccurred(ByVal Message As String)

        If Not Server.IsSafeMode And Not Server.IsSecondInstance AndAlso Not modMain.AutoRestartInitiated Then
            modMain.AutoRestartInitiated = True
            Process.Start(IO.Path.Combine(Application.StartupPath, "Service Management Console.exe"), "start")

            [Exit]("server restart")

        End If

    End Sub

    ''' <summary>
    ''' Mirrors data changes into the lists by object type and event. For a User update, the name
    ''' from ObjectBase2 is passed as the row key and ObjectBase1 supplies the new values, just as
    ''' the double-click path passes the selected row's Tag. Bulletins are keyed by Identifier as an
    ''' Integer. A Nothing object is ignored, and exceptions are swallowed so a failed update cannot
    ''' break the thread raising the event.
    ''' </summary>
    Private Sub ServerManagement_OnEventInvoked(ByVal DataEvent As TheDataEvent, ByVal ObjectBase1 As ObjectBase, ByVal ObjectBase2 As ObjectBase, ByVal Username As String)


        Try
            If ObjectBase1 IsNot Nothing Then

                If TypeOf (ObjectBase1) Is User Then
                    Select Case DataEvent
                        Case TheDataEvent.Create
                            UserManagement.Presentation.User_AddToListBox(lstDraderelUsers, CType(ObjectBase1, User))

                        Case TheDataEvent.Update
                            UserManagement.Presentation.User_EditToListBox(lstDraderelUsers, CType(ObjectBase2, User).User_Name, CType(ObjectBase1, User))
                        Case TheDataEvent.Delete
                            UserManagement.Presentation.User_DeleteToListbox(lstDraderelUsers, CType(ObjectBase1, User).User_Name)
                    End Select
                ElseIf TypeOf (ObjectBase1) Is Bulletin Then

                    Select Case DataEvent
                        Case TheDataEvent.Delete
                            BulletinManagement.Presentation.Bulletin_DeleteToListBox(lstBulletins, CInt(ObjectBase1.Identifier))
                        Case TheDataEvent.Update
                            BulletinManagement.Presentation.Bulletin_EditToListBox(lstBulletins, CType(ObjectBase1, Bulletin))
                        Case TheDataEvent.Create
                            BulletinManagement.Presentation.Bulletin_AddToListBox(lstBulletins, CType(ObjectBase1, Bulletin).GenerateContentListItem, True)
                    End Select

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Appends one entry as it is logged; btnLogRefresh_Click reloads the whole list.
    ''' </summary>
    Private Sub ServerManagement_OnNewLogEntryCreated(ByVal Summary As String, ByVal Username As String, ByVal DateTime As System.DateTime)
        LogManagement.Presentation.Log_AddToListView(lstLog, Summary, Username, DateTime)
    End Sub

#End Region

    Private Sub btnUserConfigurePolicies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUserConfigurePolicies.Click


        Cursor.Current = Cursors.WaitCursor

        Dim currentForm As New GroupPolicyEditor
        ' Opens the policy editor in user selection mode.
        currentForm.CurrentSelectionMode = TheCurrentSelectionMode.User
        currentForm.ShowDialog()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstLog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLog.SelectedIndexChanged

    End Sub

    Private Sub lstLog_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstLog.ColumnClick
        ' Sorts the log by the clicked column.
        SortColumn(e.Column, CType(sender, ListView), True)
    End Sub

    Private Sub lstDraderelUsers_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDraderelUsers.SelectedIndexChanged

        ' One selected row enables Edit and Delete, and none disables them; any other count leaves
        ' the buttons as they were.
        Select Case lstDraderelUsers.SelectedItems.Count 'find out how many items the user selected
            Case 1  'user selected one

                btnUserEdit.Enabled = True
                btnUserDelete.Enabled = True


            Case 0  'user did not select an item (de-selected item)

                btnUserEdit.Enabled = False
                btnUserDelete.Enabled = False


        End Select
    End Sub

    Private Sub lstDraderelUsers_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDraderelUsers.DoubleClick
        Cursor.Current = Cursors.WaitCursor


        If lstDraderelUsers.SelectedItems.Count = 1 Then
            Cursor.Current = Cursors.WaitCursor

            Dim dlg As New frmUserAddEdit
            ' On OK, the row found by the old name in Tag is replaced with the dialog's
            ' CurrentUser, so a rename updates the existing row.
            dlg.CurrentUserName = lstDraderelUsers.SelectedItem.Tag

            Dim MsgResult As DialogResult = dlg.ShowDialog()
            If MsgResult = Windows.Forms.DialogResult.OK Then
                UserManagement.Presentation.User_EditToListBox(lstDraderelUsers, lstDraderelUsers.SelectedItem.Tag, dlg.CurrentUser)
            End If

            Cursor.Current = Cursors.Default
        End If

        Cursor.Current = Cursors.Default
    End Sub


    Private Sub lnkHelpCenter_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkHelpCenter.Click

        Cursor.Current = Cursors.WaitCursor
        HelpCenter.ShowHelpCenter()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lnkUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkUpdates.Click
        ' Passes False, so no confirmation prompt appears and the update window opens at once.
        CheckForUpdates(False)

    End Sub

    ''' <summary>
    ''' With NotifyUser set, the user is asked first. Either answer clears the check-this-time
    ''' setting, and No returns before any window opens. The product name, version, assembly GUID
    ''' and installation history are handed to the checker, with [Exit] as the delegate it may call
    ''' to shut the server down.
    ''' </summary>
    Public Sub CheckForUpdates(ByVal NotifyUser As Boolean)

        If NotifyUser Then
            Dim MsgRes As DialogResult

            MsgRes = MessageBox.Show("A new update was found for the " & Application.ProductName & ". Would you like to download it now?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If MsgRes = Windows.Forms.DialogResult.Yes Then
                Server.CurrentSession.Settings_CheckForUpdatesThisTime = False
            Else
                Server.CurrentSession.Settings_CheckForUpdatesThisTime = False
                Return
            End If
        End If


        Dim CheckForUpdate_Inst As New DranoTro.Components.CheckForUpdates
        CheckForUpdate_Inst.CurrentProductName = Application.ProductName
        CheckForUpdate_Inst.CurrentProductVersion = Application.ProductVersion
        CheckForUpdate_Inst.CurrentUpdateGUID = modMain.AssemblyGUID
        CheckForUpdate_Inst.CurrentProductInstallationHistory = Server.CurrentSession.Settings_CurrentInstallationHistory
        CheckForUpdate_Inst.InvokeUpdateWindow(True, AddressOf [Exit])

    End Sub

    Private Sub lnkAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lnkAbout.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' The About dialog is modal; the cursor is reset only after it closes.
        Dim currentForm As New frmAbout
        currentForm.ShowDialog()

        Cursor.Current = Cursors.Default

    End Sub
End Class
