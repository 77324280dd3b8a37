' Shows the server's database configuration in a user control: it lists the configured database,
' opens the setup wizard, existing-database, backup/restore and repair dialogs, and saves the data
' reader option. RenderDatabases is the one place the list, panel and checkbox are rebuilt from
' DatabaseManager. The wizard and existing-database paths call it and then raise OnSettingsChanged
' so the host can react. CurrentParameters is read at click time and decides whether the wizard
' and backup dialog run here or are passed to the host. CheckForPreviousVersion must be set before
' Load for the old-settings import to run.
Imports FendeTix.DranoTro.Components.Data
''' <summary>
''' Handles all database configuration options for the server
''' </summary>
''' <remarks></remarks>
<System.ComponentModel.DefaultEvent("OnSettingsChanged")> _
Public Class ctrlDatabaseConfig
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Mode string from the host. Only the exact value "dbconfig" enables the in-control wizard and
    ''' backup dialog; any other value, including Nothing, takes the fallback paths.
    ''' </summary>
    Private varCurrentParameters As String
    ''' <summary>
    ''' Read only in the Load handler, so setting it after the control has loaded has no effect.
    ''' </summary>
    Private varCheckForPreviousVersion As Boolean = False
    Public Property CurrentParameters() As String
        Get
            Return varCurrentParameters
        End Get
        Set(ByVal Value As String)
            varCurrentParameters = Value
        End Set
    End Property
    Public Property CheckForPreviousVersion() As Boolean
        Get
            Return varCheckForPreviousVersion
        End Get
        Set(ByVal Value As Boolean)
            varCheckForPreviousVersion = Value
        End Set
    End Property

    ''' <summary>
    ''' Raised after the wizard, the existing-database dialog or the data reader option may have
    ''' changed the stored configuration.
    ''' </summary>
    Public Event OnSettingsChanged()
    ''' <summary>
    ''' Raised instead of showing the backup dialog when the control is not in "dbconfig" mode, so
    ''' the host supplies the backup screen.
    ''' </summary>
    Public Event OnBackupRaised()
    Public Event OnRepairRaised()

    ''' <summary>
    ''' A value of -1 cast to each enum marks an argument as not supplied, and the wizard's own
    ''' default is then left alone. Example: the upgrade link passes UpgradeMigrate but no step, so
    ''' only CurrentMode is set.
    ''' </summary>
    Public Sub ShowSetupWizard(Optional ByVal CurrentMode As frmDatabaseWizard.TheCurrentMode = CType(-1, frmDatabaseWizard.TheCurrentMode), Optional ByVal CurrentStep As TheCurrentStep = CType(-1, TheCurrentStep))
        'Loads the database setup wizard. If successful, then prompts the user for other changes.
        Cursor.Current = Cursors.WaitCursor
        If Me.CurrentParameters = "dbconfig" Then
            Dim wizard As New frmDatabaseWizard()
            If CurrentMode <> CType(-1, frmDatabaseWizard.TheCurrentMode) Then wizard.CurrentMode = CurrentMode
            If CurrentStep <> CType(-1, TheCurrentStep) Then wizard.CurrentStep = CurrentStep
            Dim result As DialogResult = wizard.ShowDialog
            wizard.Dispose()
            ' A result of Ignore from the wizard leads into the existing-database dialog. OK there
            ' raises OnSettingsChanged at once, and the event is raised again below whatever the
            ' result was.
            If result = Windows.Forms.DialogResult.Ignore Then
                Dim frmNewLogin As New frmDatabaseUseExistingDatabase
                Dim resultNewlogin As DialogResult = frmNewLogin.ShowDialog
                frmNewLogin.Dispose()
                If resultNewlogin = Windows.Forms.DialogResult.OK Then
                    RaiseEvent OnSettingsChanged()
                End If
            End If
            ' Lets pending window messages from the closed dialogs be processed before the list is
            ' rebuilt.
            Application.DoEvents()
            ' Runs whatever the wizard returned, so even a cancelled wizard reloads the
            ' configuration and refreshes the list.
            RenderDatabases()
            RaiseEvent OnSettingsChanged()
        Else
            MessageBox.Show("To use the Database Setup Wizard, please exit the DranoTro Server and run the Database Configuration Utility under Fendetix DranoTro Server Tools in the Windows Start menu.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub RenderDatabases()

        'Clear the list
        lstDatabase.Items.Clear()
        ' The load result chooses between the configured view and the placeholder view. The list
        ' was cleared first, so it ends with at most one item.
        If DatabaseManager.ConfigurationLoad() Then
            pnlConfig.Enabled = True
            ' Disabled here, but the selection handler enables it again once an item is selected.
            btnConfigure.Enabled = False
            ' Access and Other show the database name, MySql and SqlServer show the server name,
            ' and each is joined to its label with a pipe.
            Select Case DatabaseManager.DatabaseType
                Case FendeTix.DranoTro.Components.Data.DbType.Access
                    lstDatabase.Items.Add(New MagnoListBoxItem("Microsoft Access Database|" & DatabaseManager.DatabaseName, imgData.Image))
                Case FendeTix.DranoTro.Components.Data.DbType.MySql
                    lstDatabase.Items.Add(New MagnoListBoxItem("MySQL Database|" & DatabaseManager.DatabaseServer, imgData.Image))
                Case FendeTix.DranoTro.Components.Data.DbType.Other
                    lstDatabase.Items.Add(New MagnoListBoxItem("ODBC Database|" & DatabaseManager.DatabaseName, imgData.Image))
                Case FendeTix.DranoTro.Components.Data.DbType.SqlServer
                    lstDatabase.Items.Add(New MagnoListBoxItem("Microsoft SQL Server or MSDE Database|" & DatabaseManager.DatabaseServer, imgData.Image))
            End Select

            ' reset the cache
            DranoTro.Components.Data.DataManagement.CachedObjects.Clear()
            ' Setting Checked in code does not raise the checkbox's Click event, so loading the
            ' saved value does not write the configuration back.
            chkDataReader.Checked = DatabaseManager.DatabaseDataReaderAlgorithm
            'Select the first item
            lstDatabase.SelectedIndex = 0
        Else
            ' With no configuration, the checkbox shows True and the disabled panel stops it from
            ' being changed.
            chkDataReader.Checked = True
            pnlConfig.Enabled = False
            lstDatabase.Items.Add(New MagnoListBoxItem("Database not configured.  Click Database Setup Wizard.", Nothing, imgDataNotExists.Image, False))
        End If
    End Sub

    Private Sub ctrlDatabaseConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The old-settings import runs only when the host asked for it. The list is rendered
        ' either way at the end.
        If CheckForPreviousVersion Then
            Dim frmRendering As New RestrictionsRenderingDialog
            ' Shown without blocking, and DoEvents lets it paint before the file work starts.
            frmRendering.Show()
            Application.DoEvents()

            'Check for a previous version of DranoTro.  If it exists, and the database is Access based, then it suggests that it be used
            Dim strPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFiles).ToString & "\Fendetix Systems\DranoTro System 3.0\DranoTro Server\"
            Dim strFile As String = strPath & "Database Configuration Settings.xml"
            If System.IO.File.Exists(strFile) Then
                Dim dbxs As New System.Xml.Serialization.XmlSerializer(GetType(FendeTix.DranoTro.Components.Data.DatabaseConfigurationSettings))
                Dim dbfile As New System.IO.StreamReader(strFile)
                ' The result is an Object and is assigned without a cast, so the disposed reader's
                ' content becomes the settings object here.
                Dim dbSG As DatabaseConfigurationSettings = dbxs.Deserialize(dbfile)
                dbfile.Close()
                If Not dbSG Is Nothing Then
                    If dbSG.DatabaseType = DbType.Access Then
                        ' A bare file name is relative to the old install folder. For example,
                        ' "dranotro.mdb" becomes strPath & "dranotro.mdb". The old settings file
                        ' is rewritten with that full path before it is copied, so the copy still
                        ' points at the old location.
                        If Not dbSG.DatabaseName.Contains("\") Then
                            dbSG.DatabaseName = strPath & dbSG.DatabaseName
                            Dim dbfile2 As New System.IO.StreamWriter(strFile)
                            dbxs.Serialize(dbfile2, dbSG)
                            dbfile2.Close()
                        End If
                    End If
                    ' The prompt shows the type and the name on separate lines, for example the
                    ' Access type followed by the full file path built above.
                    Dim strSettings As String = ""
                    strSettings &= dbSG.DatabaseType.ToString & vbCrLf
                    strSettings &= dbSG.DatabaseName
                    If MessageBox.Show("A database linked to DranoTro System 3.0 has been detected." & vbCrLf & vbCrLf & _
                    strSettings & vbCrLf & vbCrLf & _
                    "Would you like to use this database?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' File.Copy overwrites any settings file already in the startup folder,
                        ' since the user chose to use this database.
                        System.IO.File.Copy(strFile, Application.StartupPath & "\Database Configuration Settings.xml", True)
                    End If
                End If
            End If

            ' Closed on every path through the import, including when no file exists.
            frmRendering.Close()
        End If
        ' Runs after any copy, so a settings file copied in just now is the one loaded.
        RenderDatabases()

    End Sub

    Private Sub lstDatabase_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDatabase.SelectedIndexChanged
        ' An index of -1 means nothing is selected. Any selected item enables all three buttons
        ' together.
        btnConfigure.Enabled = lstDatabase.SelectedIndex > -1
        btnBackupRestore.Enabled = lstDatabase.SelectedIndex > -1
        btnRepair.Enabled = lstDatabase.SelectedIndex > -1
    End Sub

    Private Sub lstDatabase_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDatabase.DoubleClick
        ' Opens the wizard with no mode or step preset, the same as the wizard button, link and
        ' image.
        ShowSetupWizard()
    End Sub

    Private Sub btnDatabaseSetupWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDatabaseSetupWizard.Click
        ShowSetupWizard()
    End Sub

    Private Sub btnConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigure.Click
        ' Unlike ShowSetupWizard, this path is not gated on CurrentParameters and re-renders only
        ' when the dialog returns OK.
        Cursor.Current = Cursors.WaitCursor
        'Launch the Open Existing Login screen
        Dim frmNewLogin As New frmDatabaseUseExistingDatabase
        Dim resultNewlogin As DialogResult = frmNewLogin.ShowDialog
        frmNewLogin.Dispose()
        If resultNewlogin = Windows.Forms.DialogResult.OK Then
            RenderDatabases()
            RaiseEvent OnSettingsChanged()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lnkDatabaseCreate_LinkClicked(ByVal Sender As System.Object) Handles lnkDatabaseCreate.LinkClicked
        ' Opens in CreateDatabase mode at the Second step, the same preset as
        ' imgDatabaseCreate_Click.
        ShowSetupWizard(frmDatabaseWizard.TheCurrentMode.CreateDatabase, TheCurrentStep.Second)
    End Sub

    Private Sub imgDatabaseCreate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgDatabaseCreate.Click
        ShowSetupWizard(frmDatabaseWizard.TheCurrentMode.CreateDatabase, TheCurrentStep.Second)
    End Sub

    Private Sub lnkDatabaseUpgradeMigrate_LinkClicked(ByVal Sender As System.Object) Handles lnkDatabaseUpgradeMigrate.LinkClicked
        ' Presets only the mode. The step argument is left at its sentinel, so the wizard keeps
        ' its own starting step.
        ShowSetupWizard(frmDatabaseWizard.TheCurrentMode.UpgradeMigrate)
    End Sub

    Private Sub imgDatabaseUpgradeMigrate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgDatabaseUpgradeMigrate.Click
        ShowSetupWizard(frmDatabaseWizard.TheCurrentMode.UpgradeMigrate)
    End Sub

    Private Sub lnkDatabaseSetupWizard_LinkClicked(ByVal Sender As System.Object) Handles lnkDatabaseSetupWizard.LinkClicked
        ShowSetupWizard()
    End Sub

    Private Sub imgDatabaseSetupWizard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgDatabaseSetupWizard.Click
        ShowSetupWizard()
    End Sub

    Private Sub btnBackupRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackupRestore.Click
        'Launch the backup wizard.
        Cursor.Current = Cursors.WaitCursor
        ' In "dbconfig" mode the dialog is shown here. Otherwise the host is signalled and decides
        ' what to show.
        If Me.CurrentParameters = "dbconfig" Then
            'Bring up internal copy to support 3 tier environments
            Dim BackupRestore As New frmBackupRestoreOptions
            BackupRestore.ShowDialog()
            BackupRestore.Dispose()
        Else
            RaiseEvent OnBackupRaised()
        End If
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub btnRepair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRepair.Click
        'Launch the repair wizard.
        Cursor.Current = Cursors.WaitCursor
        ' Button2 makes No the default, so pressing Enter does not start a repair.
        Dim MsgResult As DialogResult = MessageBox.Show("Are you sure you wish to repair the selected database?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If MsgResult = Windows.Forms.DialogResult.Yes Then
            Dim UpgradeDatabaseStructure As New UpgradeDatabaseStructureDialog
            Dim resultUpgradeResult As DialogResult = UpgradeDatabaseStructure.ShowDialog
            UpgradeDatabaseStructure.Dispose()
            If resultUpgradeResult = Windows.Forms.DialogResult.OK Then

            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub


    Private Sub chkDataReader_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDataReader.CheckedChanged

    End Sub


    Private Sub chkDataReader_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDataReader.CheckStateChanged

    End Sub

    Private Sub chkDataReader_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDataReader.Click
        ' Clears the session flag before saving, so a choice made here applies even if the
        ' algorithm had been switched off for the session.
        FendeTix.DranoTro.Components.Data.DataManagement.Session.DisableDataReaderAlgorithm = False
        DatabaseManager.DatabaseDataReaderAlgorithm = chkDataReader.Checked
        DatabaseManager.ConfigurationSave()
        RaiseEvent OnSettingsChanged()
    End Sub


    Private Sub pnlConfig_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlConfig.Paint

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor.Current = Cursors.WaitCursor
        ' Only non-Access types go to DatabaseManager.DeleteDatabase, after a confirmation. For
        ' DbType.Access the user is told to delete the file by hand.
        If DatabaseManager.DatabaseType <> DbType.Access Then
            Dim Result As DialogResult = MessageBox.Show("Are you sure you wish to delete the selected database?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            If Result = Windows.Forms.DialogResult.Yes Then
                DatabaseManager.DeleteDatabase()
            End If
        Else
            MessageBox.Show("To delete an Access database, please locate the file manually and then delete it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
        Cursor.Current = Cursors.Default
    End Sub

End Class
