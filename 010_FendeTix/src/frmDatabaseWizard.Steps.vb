' Runs a step-by-step database setup wizard. Next and Back change CurrentStep, and its setter
' calls RenderStep, which brings forward the panel for the current mode, step and database type.
' ValidateStep then decides which navigation buttons are enabled, and UpdateStatus refreshes the
' caption and outline. SQL Server discovery and the upgrade-file search run on background threads
' and hand their results back through Me.Invoke, as does creation progress from DatabaseManager.
' GenerateDatabaseManager copies the form's inputs onto the shared DatabaseManager before each
' connection test or creation, and CurrentMode must be set before CurrentStep because the step
' setter renders at once.
Imports FendeTix.Components.Setup
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Data.DatabaseManagement
Imports FendeTix.DranoTro.Components

Partial Public Class frmDatabaseWizard
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The setter only stores the value and does not re-render, so callers set the mode first and
    ''' then the step, as the link handlers do.
    ''' </summary>
    Public Property CurrentMode() As TheCurrentMode
        Get
            Return varCurrentMode
        End Get
        Set(ByVal value As TheCurrentMode)
            varCurrentMode = value
        End Set
    End Property

    ''' <summary>
    ''' Every assignment, including the -= 1 and += 1 forms, re-renders synchronously. Assigning it
    ''' from inside a render method therefore re-enters RenderStep before the assigning method
    ''' returns.
    ''' </summary>
    Public Property CurrentStep() As TheCurrentStep
        Get
            Return varCurrentStep
        End Get
        Set(ByVal value As TheCurrentStep)
            varCurrentStep = value
            Me.RenderStep()
        End Set
    End Property

    ''' <summary>
    ''' Chosen from the type checkboxes in RenderStep_CreateDatabase, then read by
    ''' ValidateStep_CreateDatabase, UpdateStatus and GenerateDatabaseManager to pick per-type
    ''' behaviour.
    ''' </summary>
    Public Property CurrentDatabaseType() As Data.DbType
        Get
            Return varCurrentDatabaseType
        End Get
        Set(ByVal value As Data.DbType)
            varCurrentDatabaseType = value
        End Set
    End Property

    ''' <summary>
    ''' Shows the wait cursor, renders the panel for the current state, then recomputes button
    ''' states and captions. DoEvents lets the newly fronted panel paint before the cursor returns
    ''' to normal.
    ''' </summary>
    Public Sub RenderStep()
        Me.Cursor = Cursors.WaitCursor
        If CurrentStep = TheCurrentStep.First Then
            ' Returning to the welcome panel stops the upgrade-file search thread, so it does not
            ' keep scanning directories after the user has left that path.
            If Not IsNothing(varCurrentFindFileThread) Then
                varCurrentFindFileThread.Abort()
                varCurrentFindFileThread = Nothing
            End If
            pnlWelcome.BringToFront()
        Else
            'Configure Authentication
            chkUseWindowsAuthentication.Enabled = True
            chkUseDatabaseAuthentication.Enabled = True
            Select Case CurrentMode
                Case TheCurrentMode.CreateDatabase
                    Me.RenderStep_CreateDatabase()
                Case TheCurrentMode.UpgradeMigrate
                    Me.RenderStep_UpgradeMigrate()
            End Select
        End If
        ValidateStep()
        UpdateStatus()
        Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Step two shows the type selection; every later step maps the checkboxes to a type in a fixed
    ''' order: SQL Server first, then MySQL, then Access. If both the MySQL and Access boxes are
    ''' checked, for example, MySQL wins.
    ''' </summary>
    Public Sub RenderStep_CreateDatabase()
        Select Case CurrentStep
            Case TheCurrentStep.Second
                pnlCreateDatabaseSelection.BringToFront()
            Case Else
                ' Server databases are offered only when EdcEnabled is true, while Access passes
                ' this gate regardless. Otherwise the disabled notice is shown and Next is turned
                ' off.
                If Data.DataManagement.EdcEnabled = True Or chkCreateAccess.Checked = True Then
                    If chkCreateSQL.Checked = True Then
                        CurrentDatabaseType = DbType.SqlServer
                        RenderStep_SqlServer()
                    ElseIf chkCreateMySQL.Checked = True Then
                        CurrentDatabaseType = DbType.MySql
                        RenderStep_MySql()
                    ElseIf chkCreateAccess.Checked = True Then
                        CurrentDatabaseType = DbType.Access
                        RenderStep_Access()
                    End If
                Else
                    pnlEdcDisabled.BringToFront()
                    btnNext.Enabled = False
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Step three picks the server and starts discovery, step four collects credentials, and step
    ''' five tests the connection in a modal dialog before creating the database.
    ''' </summary>
    Public Sub RenderStep_SqlServer()
        Select Case CurrentStep
            Case TheCurrentStep.Third
                pnlSqlDatabaseCreateServer.BringToFront()
                RetrieveSqlServers()
            Case TheCurrentStep.Fourth
                pnlAuthentication.BringToFront()
            Case TheCurrentStep.Fifth
                Dim frmTestingConnection As New frmDatabaseTestingConnection
                ' GenerateDatabaseManager returns Nothing if copying the inputs throws, and the
                ' test form receives that value as it is.
                frmTestingConnection.DatabaseManager = GenerateDatabaseManager()
                If frmTestingConnection.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    ' The inputs are copied onto DatabaseManager again right before
                    ' CreateDatabase, which reports progress through OnCreationStatusUpdated and
                    ' so drives CreateDatabase_UpdateStatus.
                    Me.GenerateDatabaseManager()
                    progCreation.Value = 0
                    pnlDatabaseCreation.BringToFront()
                    DatabaseManager.CreateDatabase()
                Else
                    ' A failed or cancelled test steps back, which re-renders the authentication
                    ' panel through the setter before the error message appears.
                    CurrentStep -= 1
                    MessageBox.Show("Unable to establish a connection with the database server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frmTestingConnection.Dispose()

        End Select
    End Sub

    ''' <summary>
    ''' MySQL offers only database authentication, so step four forces that choice and puts focus on
    ''' the username box.
    ''' </summary>
    Public Sub RenderStep_MySql()
        Select Case CurrentStep
            Case TheCurrentStep.Third
                txtMySqlServerName.Select()
                pnlMySqlSpecifyDatabase.BringToFront()
            Case TheCurrentStep.Fourth
                chkUseWindowsAuthentication.Enabled = False
                chkUseDatabaseAuthentication.Enabled = True
                chkUseDatabaseAuthentication.Checked = True
                pnlAuthentication.BringToFront()
                txtDatabaseUsername.Select()
            Case TheCurrentStep.Fifth
                Dim frmTestingConnection As New frmDatabaseTestingConnection
                frmTestingConnection.DatabaseManager = GenerateDatabaseManager()
                If frmTestingConnection.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Me.GenerateDatabaseManager()
                    progCreation.Value = 0
                    pnlDatabaseCreation.BringToFront()
                    DatabaseManager.CreateDatabase()
                Else
                    CurrentStep -= 1
                    MessageBox.Show("Unable to establish a connection with the database server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                frmTestingConnection.Dispose()
        End Select
    End Sub

    ''' <summary>
    ''' Access has no server or authentication step, so creation starts directly on step four once a
    ''' file path is chosen; step five runs the same creation sequence.
    ''' </summary>
    Public Sub RenderStep_Access()
        Select Case CurrentStep
            Case TheCurrentStep.Third
                pnlCreateAccessDatabasePath.BringToFront()
            Case TheCurrentStep.Fourth
                Me.GenerateDatabaseManager()
                progCreation.Value = 0
                pnlDatabaseCreation.BringToFront()
                DatabaseManager.CreateDatabase()
            Case TheCurrentStep.Fifth

                Me.GenerateDatabaseManager()
                progCreation.Value = 0
                pnlDatabaseCreation.BringToFront()
                DatabaseManager.CreateDatabase()

        End Select

    End Sub

    ''' <summary>
    ''' Upgrading requires DatabaseManager.ConfigurationLoad to return True. Otherwise the user is
    ''' warned and sent back to the welcome step.
    ''' </summary>
    Public Sub RenderStep_UpgradeMigrate()
        Select Case CurrentStep
            Case TheCurrentStep.Second
                If DatabaseManager.ConfigurationLoad = True Then
                    pnlUpgradeMigratePath.BringToFront()
                    FindUpgradeFiles()
                Else
                    MessageBox.Show("Before you can upgrade and migrate your existing data you must either create a new database or connect to an existing database.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Me.CurrentStep = TheCurrentStep.First
                End If
            Case TheCurrentStep.Third
                ' The file existence check is repeated here, and the upgrade program is launched
                ' only when the chosen path exists; otherwise the wizard steps back to the path
                ' panel.
                If IO.File.Exists(txtUpgradePath.Text) = True Then
                    LaunchDranoTroUpgrade()
                    ' The whole application exits once the external upgrade process has been
                    ' started, and the upgrade carries on in that separate process.
                    Application.Exit()
                Else
                    CurrentStep -= 1
                End If
        End Select
    End Sub

    ''' <summary>
    ''' In create mode, any running database operation is cancelled first. Setting DialogResult
    ''' closes the wizard when it is shown modally, and the caller sees Cancel.
    ''' </summary>
    Public Sub RenderStep_Cancel()
        Select Case CurrentMode
            Case TheCurrentMode.CreateDatabase
                DatabaseManager.CancelOperations()
            Case TheCurrentMode.UpgradeMigrate
        End Select
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub


    Public Sub RenderStep_UseExisting()

    End Sub

    ''' <summary>
    ''' Dispatches by mode; for modes not listed here, the button states are left as they are.
    ''' </summary>
    Public Sub ValidateStep()
        Select Case CurrentMode
            Case TheCurrentMode.CreateDatabase
                ValidateStep_CreateDatabase()
            Case TheCurrentMode.UpgradeMigrate
                ValidateStep_UpgradeMigrate()
        End Select
    End Sub

    ''' <summary>
    ''' On the welcome step, both buttons are off because the user leaves it through the links. On
    ''' step two, Next needs at least one database type checked.
    ''' </summary>
    Public Sub ValidateStep_CreateDatabase()
        Select Case Me.CurrentStep
            Case TheCurrentStep.First
                Me.btnNext.Enabled = False
                Me.btnBack.Enabled = False
            Case TheCurrentStep.Second
                Me.btnBack.Enabled = True
                If chkCreateAccess.Checked = True Or chkCreateMySQL.Checked = True Or chkCreateSQL.Checked = True Then
                    Me.btnNext.Enabled = True
                Else
                    Me.btnNext.Enabled = False
                End If
            ' Steps after type selection are validated according to the type fixed in
            ' RenderStep_CreateDatabase.
            Case Else
                Select Case CurrentDatabaseType
                    Case Data.DbType.Access
                        ValidateStep_Access()
                    Case Data.DbType.MySql
                        ValidateStep_MySQL()
                    Case Data.DbType.SqlServer
                        ValidateStep_SqlServer()
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Each option enables only its own input panel. Next needs a typed server name or a selected
    ''' list entry, and if neither option is checked, Next stays off.
    ''' </summary>
    Public Sub ValidateStep_SqlServer()
        Select Case CurrentStep
            Case TheCurrentStep.Third

                btnBack.Enabled = True
                btnNext.Enabled = False

                If chkSqlServerSpecifyServerName.Checked = True Then
                    pnlSqlServerSpecifyExistingServerName.Enabled = True
                    pnlSearchingSqlServers.Enabled = False
                    If txtSqlServerName.Text.Length > 0 Then
                        btnNext.Enabled = True
                    End If
                ElseIf chkSqlServerUseList.Checked = True Then
                    pnlSearchingSqlServers.Enabled = True
                    pnlSqlServerSpecifyExistingServerName.Enabled = False
                    If lstSQLServers.SelectedItems.Count > 0 Then
                        btnNext.Enabled = True
                    Else
                        btnNext.Enabled = False
                    End If
                End If
            ' Windows authentication alone is enough to continue. Otherwise a non-empty username
            ' is required, while the password may be left empty.
            Case TheCurrentStep.Fourth
                btnNext.Enabled = False
                If chkUseWindowsAuthentication.Checked = True Then
                    btnNext.Enabled = True
                    pnlDatabaseAuthentication.Enabled = False
                Else
                    pnlDatabaseAuthentication.Enabled = True
                    If txtDatabaseUsername.Text.Length > 0 Then
                        btnNext.Enabled = True
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Only the server name is required. Step four sets nothing, so the buttons keep whatever state
    ''' the previous validation left.
    ''' </summary>
    Public Sub ValidateStep_MySQL()
        Select Case CurrentStep
            Case TheCurrentStep.Third
                btnBack.Enabled = True
                btnNext.Enabled = False
                If txtMySqlServerName.Text.Length > 0 Then
                    btnNext.Enabled = True
                End If
            Case TheCurrentStep.Fourth

        End Select
    End Sub


    Public Sub ValidateStep_Access()
        Select Case CurrentStep
            Case TheCurrentStep.Third
                btnBack.Enabled = True
                btnNext.Enabled = False
                ' The path box starts with this prompt text, and any other text enables Next; the
                ' actual file location is picked through the save dialog.
                If txtAccessPath.Text <> "Click Browse to specify where to create the database..." Then
                    btnNext.Enabled = True
                End If
            Case TheCurrentStep.Fourth
        End Select
    End Sub

    ''' <summary>
    ''' Next is rechecked against the file system on every validation, so deleting or renaming the
    ''' file disables it again.
    ''' </summary>
    Public Sub ValidateStep_UpgradeMigrate()
        Select Case CurrentStep
            Case TheCurrentStep.First
                Me.btnNext.Enabled = False
                Me.btnBack.Enabled = False
            Case TheCurrentStep.Second
                Me.btnBack.Enabled = True
                Me.btnNext.Enabled = IO.File.Exists(Me.txtUpgradePath.Text)
        End Select
    End Sub

    ''' <summary>
    ''' Discovery starts only when list mode is active, or when neither option is chosen yet, and
    ''' only if the list is empty or a refresh was requested. This lets a return to step three keep
    ''' the earlier results.
    ''' </summary>
    Public Sub RetrieveSqlServers(Optional ByVal Refresh As Boolean = False)
        ValidateStep()
        If (chkSqlServerUseList.Checked = True Or (chkSqlServerUseList.Checked = False And chkSqlServerSpecifyServerName.Checked = False)) AndAlso (lstSQLServers.Items.Count = 0 Or Refresh = True) Then
            btnNext.Enabled = False
            ' Status 0 switches the panel to its searching state and checks the list option before
            ' the thread starts.
            Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf RenderFoundSqlServersList), 0)

            Dim varThread As System.Threading.Thread
            ' Server enumeration can be slow, so it runs off the UI thread; all control updates
            ' come back through Invoke.
            varThread = New System.Threading.Thread(AddressOf Me.RetrieveSqlServers_Thread)
            varThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' A non-null array fills the list and reports status 2. A null array or any exception reports
    ''' status 1, which falls back to manual name entry.
    ''' </summary>
    Public Sub RetrieveSqlServers_Thread()
        Try

            Dim sqlinfo As New SQLInfoEnumerator()
            Dim arr As String()
            ' Enumerate All Local SQL Server Instances
            arr = sqlinfo.EnumerateSQLServers()

            If Not IsNothing(arr) Then
                Me.Invoke(New RenderSqlServerList_Delegate(AddressOf RenderSQLServerList), arr)
                Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf RenderFoundSqlServersList), 2)
            Else
                Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf RenderFoundSqlServersList), 1) 'We found no SQL Servers.'
            End If
        Catch ex As Exception
            Me.Invoke(New RenderFoundSqlServersList_Delegate(AddressOf RenderFoundSqlServersList), 1) 'We found no SQL Servers.'
        End Try
    End Sub

    ''' <summary>
    ''' Clearing first means a refresh replaces the previous results instead of appending to them.
    ''' </summary>
    Public Sub RenderSQLServerList(ByVal SqlServers As String())
        lstSQLServers.Items.Clear()
        For Each item As String In SqlServers
            lstSQLServers.Items.Add(item)
        Next
    End Sub

    ''' <summary>
    ''' Status codes: 0 means searching, 1 means nothing was found, and 2 means results are shown.
    ''' Validation runs last because each case changes the checkboxes and panels that decide whether
    ''' Next is enabled.
    ''' </summary>
    Public Sub RenderFoundSqlServersList(ByVal Status As Integer)
        Select Case Status
            Case 0
                chkSqlServerUseList.Checked = True
                btnSqlServerRefreshList.Enabled = False
                pnlSearchingSqlServers.Enabled = True
                pnlSearchingSqlServersStatus.Visible = True
                lblSearchSqlServersStatus.Text = "Searching for existing instances..."
                progSearchingSqlServers.Visible = True
            Case 1
                pnlSearchingSqlServers.Enabled = False
                pnlSearchingSqlServersStatus.Visible = True
                lblSearchSqlServersStatus.Text = "No existing instances were found."
                progSearchingSqlServers.Visible = False
                ' Checking this option raises its CheckedChanged handler, which focuses the server
                ' name box and revalidates.
                chkSqlServerSpecifyServerName.Checked = True
                btnSqlServerRefreshList.Enabled = True
            Case 2
                pnlSearchingSqlServers.Enabled = True
                pnlSearchingSqlServersStatus.Visible = False
                btnSqlServerRefreshList.Enabled = True
        End Select
        ValidateStep()
    End Sub

    ''' <summary>
    ''' Cases 0 and 1 compare against the step's numeric value. Later steps set a caption only in
    ''' create mode; the upgrade and existing-database captions are blank, and the outline is not
    ''' advanced for them.
    ''' </summary>
    Public Sub UpdateStatus()
        Select Case Me.CurrentStep
            Case 0
                lblStatus.Text = "Create, Upgrade and Migrate to the database of your choice"
                Me.WizardOutline.Step1 = "Welcome"
                Me.WizardOutline.Step2 = "Database Setup"
                Me.WizardOutline.Step3 = ""
                Me.WizardOutline.Step4 = ""
                Me.WizardOutline.Step5 = ""
                Me.WizardOutline.CurrentStep = TheCurrentStep.First
            Case 1
                lblStatus.Text = "Create, Upgrade and Migrate to the database of your choice"
                Me.WizardOutline.Step1 = "Welcome"
                Me.WizardOutline.Step2 = "Select Database Type"
                Me.WizardOutline.Step3 = "Configure Database"
                Me.WizardOutline.CurrentStep = TheCurrentStep.Second
            Case Else
                Select Case CurrentMode
                    Case TheCurrentMode.CreateDatabase
                        Select Case CurrentDatabaseType
                            Case Data.DbType.Access
                                lblStatus.Text = "Create Access database"
                            Case Data.DbType.MySql
                                lblStatus.Text = "Create MySQL database"
                            Case Data.DbType.SqlServer
                                lblStatus.Text = "Create SQL Server 2000 or 2005 database"
                            Case Data.DbType.Other
                                lblStatus.Text = "Create ODBC database"
                        End Select
                        ' In create mode, the outline stays on its third entry for every step from
                        ' three onwards.
                        Me.WizardOutline.CurrentStep = TheCurrentStep.Third

                    Case TheCurrentMode.UpgradeMigrate
                        Select Case CurrentDatabaseType
                            Case Data.DbType.Access
                                lblStatus.Text = ""
                            Case Data.DbType.MySql
                                lblStatus.Text = ""
                            Case Data.DbType.SqlServer
                                lblStatus.Text = ""
                            Case Data.DbType.Other
                                lblStatus.Text = ""
                        End Select

                    Case TheCurrentMode.UseExisting
                        Select Case CurrentDatabaseType
                            Case Data.DbType.Access
                                lblStatus.Text = ""
                            Case Data.DbType.MySql
                                lblStatus.Text = ""
                            Case Data.DbType.SqlServer
                                lblStatus.Text = ""
                            Case Data.DbType.Other
                                lblStatus.Text = ""
                        End Select
                End Select
        End Select

    End Sub

    Public Sub LaunchDranoTroUpgrade()
        ' Starts the upgrade executable from the Upgrade folder under the startup directory.
        ' Chr(34) wraps the data file path in double quotes so a path with spaces arrives as one
        ' argument.
        Process.Start(IO.Path.Combine(Application.StartupPath, "Upgrade", "DranoTro Server.exe"), Chr(34) & txtUpgradePath.Text & Chr(34))
    End Sub

    ''' <summary>
    ''' The thread is kept in a field so that RenderStep can stop it when the user returns to the
    ''' welcome step.
    ''' </summary>
    Public Sub FindUpgradeFiles()
        DraderelProgressUpgrade.Visible = True
        DraderelProgressUpgrade.CurrentlyEnabled = True
        varCurrentFindFileThread = New System.Threading.Thread(AddressOf Me.FindUpgradeFiles_Thread)
        varCurrentFindFileThread.Start()
    End Sub

    Public Sub FindUpgradeFiles_Thread()
        ' Passing Nothing makes FindFile start at the Program Files folder. The result, or the
        ' lack of one, is marshalled back to the UI thread.
        Dim RetrievedPath As String = FindFile(Nothing, "Collection.dt")
        If RetrievedPath <> Nothing Then
            Me.Invoke(New FindUpgradeUpdateStatus_Delegate(AddressOf FindUpgradeUpdateStatus), True, RetrievedPath)
        Else
            Me.Invoke(New FindUpgradeUpdateStatus_Delegate(AddressOf FindUpgradeUpdateStatus), False, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A found path is written into txtUpgradePath, and the closing ValidateStep then enables Next
    ''' if that file exists.
    ''' </summary>
    Public Sub FindUpgradeUpdateStatus(ByVal IsFound As Boolean, ByVal Path As String)
        If IsFound = False Then
            DraderelProgressUpgrade.Visible = False
            lblUpgradeStatus.Text = "Unable to locate any data files to upgrade.  DranoTro System 2003 and 2005 utilize data files named Collection.dt."
        Else
            DraderelProgressUpgrade.Visible = False
            txtUpgradePath.Text = Path
            lblUpgradeStatus.Text = "A likely match was found.  To begin the data upgrade and migration process, click Next."
        End If
        ValidateStep()
    End Sub

    ''' <summary>
    ''' Searches depth-first: it checks the current folder's .dt files first, then recurses into
    ''' each subfolder in the order returned, and the first match wins. Folders that throw, such as
    ''' ones with access denied, are skipped silently, and no match anywhere returns Nothing.
    ''' </summary>
    Public Function FindFile(ByVal Path As String, Optional ByVal FileName As String = "Collection.dt") As String
        Try
            If Path = Nothing Then Path = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles)
            Dim varRoot As New IO.DirectoryInfo(Path)
            Dim varFiles() As IO.FileInfo = varRoot.GetFiles("*.dt")
            If varFiles IsNot Nothing Then
                For Each item As IO.FileInfo In varFiles
                    ' The comparison ignores case, so a file named COLLECTION.DT matches a request
                    ' for Collection.dt.
                    If item.Name.ToLower = FileName.ToLower Then
                        Return item.FullName
                    End If
                Next
            End If
            Dim varDirectories() As IO.DirectoryInfo = varRoot.GetDirectories
            For Each item As IO.DirectoryInfo In varDirectories
                Try
                    Dim varPath As String = FindFile(item.FullName, FileName)
                    If varPath <> Nothing Then Return varPath
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
        Return Nothing

    End Function


    ''' <summary>
    ''' Runs on the UI thread via Invoke. PercentComplete must lie within the progress bar's Minimum
    ''' to Maximum range, or setting Value throws.
    ''' </summary>
    Private Sub CreateDatabase_UpdateStatus(ByVal CreationStatus As DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer)
        progCreation.Value = PercentComplete
        lblCreationStatus.Text = StatusMessage
        Select Case CreationStatus

            ' Navigation is locked while the database is being created, so the user cannot move
            ' away mid-operation.
            Case DatabaseManagement.CreationStatus.Creating
                Me.Cursor = Cursors.WaitCursor
                btnBack.Enabled = False
                btnNext.Enabled = False
            Case DatabaseManagement.CreationStatus.DatabaseExists
                Me.Cursor = Cursors.Default
            ' After an error, Back and Next stay disabled, and the Cancel button is relabelled
            ' Close, so the only way out is RenderStep_Cancel.
            Case DatabaseManagement.CreationStatus.Error
                Me.Cursor = Cursors.Default
                btnBack.Enabled = False
                btnNext.Enabled = False
                btnCancel.Text = "&Close"
                pnlCreationError.Visible = True
                lblCreationError.Text = StatusMessage
            Case DatabaseManagement.CreationStatus.Complete
                Me.Cursor = Cursors.Default
                ' The configuration is saved only on Complete, not on Error or DatabaseExists.
                DatabaseManager.ConfigurationSave()

                pnlCreationComplete.BringToFront()
        End Select
    End Sub

    ''' <summary>
    ''' Fills in and returns the single shared DatabaseManager rather than a new object, so the test
    ''' dialog and creation both use the same instance. Any exception while reading the inputs
    ''' returns Nothing.
    ''' </summary>
    Public Function GenerateDatabaseManager() As DatabaseManagement
        Try
            Select Case CurrentDatabaseType
                Case Data.DbType.SqlServer
                    DatabaseManager.DatabaseProvider = Data.DbProvider.SqlServer
                    DatabaseManager.DatabaseType = Data.DbType.SqlServer
                    ' The server types connect through a fixed database name ("master" or "test"),
                    ' while Access uses the chosen file path as its database name and sets no
                    ' server.
                    DatabaseManager.DatabaseName = "master"
                    If chkSqlServerUseList.Checked = True Then
                        ' The list holds Object items and SelectedItem is Nothing when nothing is
                        ' selected; validation keeps Next off in that case.
                        DatabaseManager.DatabaseServer = lstSQLServers.SelectedItem
                    Else
                        DatabaseManager.DatabaseServer = txtSqlServerName.Text
                    End If
                Case Data.DbType.MySql
                    DatabaseManager.DatabaseProvider = Data.DbProvider.MySql
                    DatabaseManager.DatabaseType = Data.DbType.MySql
                    DatabaseManager.DatabaseName = "test"
                    DatabaseManager.DatabaseServer = txtMySqlServerName.Text
                Case Data.DbType.Access
                    DatabaseManager.DatabaseProvider = Data.DbProvider.OLEDB
                    DatabaseManager.DatabaseType = Data.DbType.Access
                    DatabaseManager.DatabaseName = txtAccessPath.Text
            End Select
            ' Username and password are copied only when Windows authentication is unchecked;
            ' otherwise whatever credentials were stored earlier are left in place.
            If chkUseWindowsAuthentication.Checked = True Then
                DatabaseManager.DatabaseAuthenticationType = DatabaseManagement.AuthenticationType.WindowsAuthentication

            Else
                DatabaseManager.DatabaseAuthenticationType = DatabaseManagement.AuthenticationType.DatabaseAuthentication
                DatabaseManager.DatabaseUsername = txtDatabaseUsername.Text
                DatabaseManager.DatabasePassword = txtDatabasePassword.Text
            End If
            Return DatabaseManager
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#Region "Method Shortcut Handlers"
    Private Sub frmDatabaseWizard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me)
        ' On a 64-bit system, the Access option is disabled, so only server databases can be
        ' chosen there.
        If Is64Bit() = True Then
            chkCreateAccess.Enabled = False
        End If
    End Sub
    Private Sub frmDatabaseWizard_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Sets both labels' backgrounds to the welcome panel's colour on every repaint, so they
        ' match it.
        lblWelcome.BackColor = Me.pnlWelcome.BackColor
        lblDatabaseCreationComplete.BackColor = Me.pnlWelcome.BackColor
    End Sub

    Private Sub lstCreateDatabaseType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' The Enabled check is repeated before changing the step; the setter then renders the new
        ' step.
        If btnBack.Enabled = True Then
            Me.CurrentStep -= 1
        End If
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnNext.Enabled = True Then
            Me.CurrentStep += 1
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RenderStep_Cancel()
    End Sub

    Private Sub lblCreateDatabase_LinkClicked(ByVal Sender As Object) Handles lblCreateDatabase.LinkClicked
        ' The mode is set before the step because the step setter renders immediately using the
        ' mode.
        Me.CurrentMode = TheCurrentMode.CreateDatabase
        Me.CurrentStep = TheCurrentStep.Second
    End Sub

    Private Sub imgCreateDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles imgCreateDatabase.Click
        Me.CurrentMode = TheCurrentMode.CreateDatabase
        Me.CurrentStep = TheCurrentStep.Second
    End Sub

    Private Sub chkCreateMySQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateMySQL.CheckedChanged
        ValidateStep()
    End Sub

    Private Sub chkCreateSQL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateSQL.CheckedChanged
        ValidateStep()
    End Sub
    Private Sub chkCreateAccess_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkCreateAccess.CheckedChanged
        ValidateStep()
    End Sub

    Private Sub lstSQLServers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSQLServers.SelectedIndexChanged
        ' Selecting a server switches to list mode, so GenerateDatabaseManager reads the server
        ' from the list.
        chkSqlServerUseList.Checked = True
        ValidateStep()
    End Sub

    Private Sub btnSqlServerRefreshList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSqlServerRefreshList.Click
        Me.RetrieveSqlServers(True)
    End Sub

    Private Sub chkSqlServerSpecifyServerName_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSqlServerSpecifyServerName.CheckedChanged
        txtSqlServerName.Select()
        ValidateStep()
    End Sub

    Private Sub chkSqlServerUseList_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSqlServerUseList.CheckedChanged
        ValidateStep()
    End Sub

    Private Sub txtSqlServerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSqlServerName.TextChanged
        ValidateStep()
    End Sub

    Private Sub chkUseWindowsAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWindowsAuthentication.CheckedChanged
        ValidateStep()
    End Sub

    Private Sub chkUseDatabaseAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseDatabaseAuthentication.CheckedChanged
        ValidateStep()
    End Sub

    ''' <summary>
    ''' Tests the connection without advancing the wizard. OK shows a success message, Cancel shows
    ''' nothing, and any other result shows the error message.
    ''' </summary>
    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        Cursor.Current = Cursors.WaitCursor

        Dim frmTestingConnection As New frmDatabaseTestingConnection
        frmTestingConnection.DatabaseManager = GenerateDatabaseManager()
        Select Case frmTestingConnection.ShowDialog

            Case Windows.Forms.DialogResult.OK
                MessageBox.Show("A connection to the database server was successfully established!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case Windows.Forms.DialogResult.Cancel
            Case Else
                MessageBox.Show("Unable to establish a connection with the database server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
        frmTestingConnection.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub DatabaseManagement_OnCreationStatusUpdated(ByVal CreationStatus As DranoTro.Components.Data.DatabaseManagement.CreationStatus, ByVal StatusMessage As String, ByVal PercentComplete As Integer) Handles DatabaseManager.OnCreationStatusUpdated
        ' Invoke runs the update on the form's UI thread, whichever thread raised the event, and
        ' waits for it to finish.
        Me.Invoke(New CreateDatabase_UpdateStatus_Delegate(AddressOf CreateDatabase_UpdateStatus), CreationStatus, StatusMessage, PercentComplete)
    End Sub

    Private Sub txtMySqlServerName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMySqlServerName.TextChanged
        ValidateStep()
    End Sub

    Private Sub btnAccessBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAccessBrowse.Click
        Cursor.Current = Cursors.WaitCursor
        ' The save dialog is limited to .mdb files and suggests a default name. Only OK updates
        ' the path, and that change triggers revalidation.
        Dim frmSaveFileDialog As New SaveFileDialog
        frmSaveFileDialog.Filter = "Microsoft Access|*.mdb"
        frmSaveFileDialog.FileName = ("dranotro.mdb")
        Dim varResult As DialogResult
        varResult = frmSaveFileDialog.ShowDialog()
        If varResult = Windows.Forms.DialogResult.OK Then
            txtAccessPath.Text = frmSaveFileDialog.FileName
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtAccessPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAccessPath.TextChanged
        ValidateStep()
    End Sub

    Private Sub lblUseExistingDatabase_LinkClicked(ByVal Sender As Object)

    End Sub

    Private Sub lblConnectToExistingDatabase_LinkClicked(ByVal Sender As Object) Handles lblConnectToExistingDatabase.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        ' Returning Ignore closes the wizard and leaves it to the caller to connect to an existing
        ' database.
        Me.DialogResult = Windows.Forms.DialogResult.Ignore
        Cursor.Current = Cursors.Default
    End Sub
#End Region

End Class
