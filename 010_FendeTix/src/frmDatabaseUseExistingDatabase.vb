' A Windows Forms dialog that lets the user point the program at an existing Access, SQL Server or
' MySQL database. The selected list index stands for the database type, and RenderForm uses it to
' switch which input controls can be used. On load, saved configuration fills the controls. Test
' and OK both build the DatabaseManager from the controls through GenerateDatabaseManager, then
' pass it to a connection-testing dialog. OK also saves the configuration, reloads the session and
' may run a structure upgrade before the form returns OK.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data

Public Class frmDatabaseUseExistingDatabase

    ''' <summary>
    ''' The enum value and the list index are converted directly in both directions, so item N in
    ''' lstDatabaseType must be the DbType whose value is N. When nothing is selected, the getter
    ''' gives -1, which matches no Case anywhere in this form.
    ''' </summary>
    Public Property CurrentDatabaseType() As FendeTix.DranoTro.Components.Data.DbType
        Set(ByVal value As FendeTix.DranoTro.Components.Data.DbType)
            lstDatabaseType.SelectedIndex = value
        End Set
        Get
            Return lstDatabaseType.SelectedIndex
        End Get
    End Property

    Public Sub RenderForm()
        ' A type with no Case here leaves every control as it was.
        Select Case CurrentDatabaseType
            Case FendeTix.DranoTro.Components.Data.DbType.Access
                ' Access needs no credentials, so they are wiped and locked. The path can then
                ' come only from the browse button, because the text box is read-only.
                txtDatabaseUsername.Clear()
                txtDatabasePassword.Clear()
                pnlAuthenticationCredentials.Enabled = False
                txtDatabaseName.ReadOnly = True
                btnBrowseObject.Visible = True

            Case FendeTix.DranoTro.Components.Data.DbType.SqlServer
                txtDatabaseName.ReadOnly = False
                btnBrowseObject.Visible = True
                pnlAuthenticationCredentials.Enabled = True
                chkUseWindowsAuthentication.Enabled = True

            Case FendeTix.DranoTro.Components.Data.DbType.MySql
                txtDatabaseName.ReadOnly = False
                btnBrowseObject.Visible = False
                pnlAuthenticationCredentials.Enabled = True
                ' MySQL forces database authentication and locks the Windows option, so
                ' GenerateDatabaseManager always sends credentials for it.
                chkUseDatabaseAuthentication.Checked = True
                chkUseWindowsAuthentication.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' This fills the designer-created DatabaseManager in place and returns that same instance, or
    ''' Nothing if any setting throws. For SQL Server and MySQL the text box holds the server and
    ''' the database name is always "dranotro". For Access the text box holds the file path, used
    ''' as the database name.
    ''' </summary>
    Public Function GenerateDatabaseManager() As FendeTix.DranoTro.Components.Data.DatabaseManagement
        ' If no Case matches (index -1), the provider, type, name and server keep whatever values
        ' the shared DatabaseManager already held.
        Try
            'Generating the database manager
            Select Case CurrentDatabaseType
                Case FendeTix.DranoTro.Components.Data.DbType.SqlServer
                    DatabaseManager.DatabaseProvider = DbProvider.SqlServer
                    DatabaseManager.DatabaseType = DbType.SqlServer
                    DatabaseManager.DatabaseName = "dranotro"
                    DatabaseManager.DatabaseServer = txtDatabaseName.Text
                Case FendeTix.DranoTro.Components.Data.DbType.MySql
                    DatabaseManager.DatabaseProvider = DbProvider.MySql
                    DatabaseManager.DatabaseType = DbType.MySql
                    DatabaseManager.DatabaseName = "dranotro"
                    DatabaseManager.DatabaseServer = txtDatabaseName.Text
                Case FendeTix.DranoTro.Components.Data.DbType.Access
                    DatabaseManager.DatabaseProvider = DbProvider.OLEDB
                    DatabaseManager.DatabaseType = DbType.Access
                    DatabaseManager.DatabaseName = txtDatabaseName.Text
            End Select

            'Choosing the authentication type
            If chkUseWindowsAuthentication.Checked Then
                DatabaseManager.DatabaseAuthenticationType = FendeTix.DranoTro.Components.Data.DatabaseManagement.AuthenticationType.WindowsAuthentication
            Else
                DatabaseManager.DatabaseAuthenticationType = FendeTix.DranoTro.Components.Data.DatabaseManagement.AuthenticationType.DatabaseAuthentication
            End If
            ' Credentials are copied even under Windows authentication. For Access they are empty,
            ' because RenderForm cleared them.
            DatabaseManager.DatabaseUsername = txtDatabaseUsername.Text
            DatabaseManager.DatabasePassword = txtDatabasePassword.Text

            Return DatabaseManager
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Sub lstDatabaseType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDatabaseType.SelectedIndexChanged
        'Rendering the screen
        txtDatabaseName.Clear()
        RenderForm()
    End Sub

    Private Sub frmDatabaseUseExistingDatabase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not dtFunctions.Is64Bit = True Then
            Me.Height = 456
        End If
        ' Setting the type raises SelectedIndexChanged, which clears txtDatabaseName. For that
        ' reason the saved name or server is written only after the stored type has been applied.
        ' The other order would wipe it.
        CurrentDatabaseType = DbType.Access
        ' When no configuration loads, the form stays on Access with empty fields.
        If DatabaseManager.ConfigurationLoad() = True Then
            CurrentDatabaseType = DatabaseManager.DatabaseType
            Select Case CurrentDatabaseType
                Case DbType.Access
                    txtDatabaseName.Text = DatabaseManager.DatabaseName
                Case DbType.SqlServer
                    txtDatabaseName.Text = DatabaseManager.DatabaseServer
                Case DbType.MySql
                    txtDatabaseName.Text = DatabaseManager.DatabaseServer
            End Select

            Select Case DatabaseManager.DatabaseAuthenticationType
                Case DatabaseManagement.AuthenticationType.WindowsAuthentication
                    ' Each assignment raises the matching CheckedChanged handler, so
                    ' pnlSubAuthentication is updated here as well.
                    chkUseWindowsAuthentication.Checked = True
                Case DatabaseManagement.AuthenticationType.DatabaseAuthentication
                    chkUseDatabaseAuthentication.Checked = True
            End Select

            txtDatabaseUsername.Text = DatabaseManager.DatabaseUsername
            txtDatabasePassword.Text = DatabaseManager.DatabasePassword
        End If

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        Cursor.Current = Cursors.WaitCursor
        Dim oDatabaseTestingConnections As New frmDatabaseTestingConnection
        ' GenerateDatabaseManager returns Nothing if a setting throws, and that Nothing is handed
        ' to the testing dialog as it is.
        oDatabaseTestingConnections.DatabaseManager = GenerateDatabaseManager()

        Dim oDResult As DialogResult = oDatabaseTestingConnections.ShowDialog()
        ' Only OK gets feedback here; any other result closes silently.
        If oDResult = Windows.Forms.DialogResult.OK Then
            MessageBox.Show("A connection to the database was successfully established!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        oDatabaseTestingConnections.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnBrowseObject_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseObject.Click
        Cursor.Current = Cursors.WaitCursor

        Select Case CurrentDatabaseType
            Case DbType.Access
                Dim objOpenFileDialog As New OpenFileDialog
                ' Only .mdb files are offered.
                objOpenFileDialog.Filter = "Microsoft Access Database|*.mdb"
                objOpenFileDialog.Title = "Browse for Microsoft Access Database"

                Dim objResult As DialogResult = objOpenFileDialog.ShowDialog()
                If objResult = Windows.Forms.DialogResult.OK Then
                    txtDatabaseName.Text = objOpenFileDialog.FileName
                End If

            Case DbType.SqlServer
                Dim objBrowseSQLServersDialog As New frmDatabaseBrowseSQLServers
                Dim objResult As DialogResult = objBrowseSQLServersDialog.ShowDialog()
                If objResult = Windows.Forms.DialogResult.OK Then
                    ' If the server browser returns OK with no selection, SelectedItem is Nothing
                    ' and the text box ends up empty.
                    txtDatabaseName.Text = objBrowseSQLServersDialog.lstSQLServers.SelectedItem
                End If

            ' The browse button is hidden for MySQL by RenderForm, so nothing happens here.
            Case DbType.MySql

        End Select

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub txtDatabaseName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDatabaseName.TextChanged

    End Sub

    Private Sub chkUseWindowsAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseWindowsAuthentication.CheckedChanged
        ' Both checkbox handlers read chkUseDatabaseAuthentication, so the username/password panel
        ' follows that box no matter which one changed.
        pnlSubAuthentication.Enabled = chkUseDatabaseAuthentication.Checked
    End Sub

    Private Sub chkUseDatabaseAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseDatabaseAuthentication.CheckedChanged
        pnlSubAuthentication.Enabled = chkUseDatabaseAuthentication.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        Dim oDialog As New frmDatabaseTestingConnection
        ' The connection is tested before anything is saved, so a configuration that failed the
        ' test is never written.
        oDialog.DatabaseManager = GenerateDatabaseManager()

        Select Case oDialog.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                Application.DoEvents()
                ' The configuration is reloaded right after saving, so DatabaseManager matches
                ' what was stored before the session is retrieved from the database.
                DatabaseManager.ConfigurationSave()
                DatabaseManager.ConfigurationLoad()
                DataManagement.Session = SessionManagement.Session_Retrieve
                ' A stored platform version that differs from the running product version starts
                ' the structure upgrade. Example: stored "1.0" against a running "1.1" opens
                ' UpgradeDatabaseStructureDialog.
                If Application.ProductVersion <> DataManagement.Session.Settings_PlatformVersion Then
                    'Changes to platform version have occured.
                    Dim oUpgradeDatabaseStructure As UpgradeDatabaseStructureDialog = New UpgradeDatabaseStructureDialog
                    Dim oDResult As DialogResult = oUpgradeDatabaseStructure.ShowDialog()
                    oUpgradeDatabaseStructure.Dispose()

                    ' Anything other than OK from the upgrade ends the application instead of
                    ' returning to the caller.
                    If oDResult <> Windows.Forms.DialogResult.OK Then
                        'Something went wrong.
                        Application.Exit()
                        oDialog.Dispose()
                        Exit Sub
                    End If
                End If
                ' When the caller opened this form with ShowDialog, setting DialogResult closes it
                ' and returns OK.
                Me.DialogResult = Windows.Forms.DialogResult.OK
            ' Cancel in the testing dialog leaves this form open without a message, so the user
            ' can change the settings.
            Case Windows.Forms.DialogResult.Cancel

            Case Else
                'Unable to establish a connection with the database server.
                MessageBox.Show("Unable to establish a connection with the database server.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Select
        oDialog.Dispose()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult to Cancel closes a modally shown form without saving.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
