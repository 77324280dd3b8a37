''' <summary>
''' Edits the Active Directory plugin's shared settings in a dialog: LoadSettings copies the static
''' Settings values into the controls, and SaveSettings copies them back and calls Settings_Save.
''' Every edit handler enables Apply, and Apply or OK saves and disables it again, so the button
''' shows whether there are unsaved edits. A tree on the left chooses which settings panel is in
''' front. The test, excluded-users and import buttons open modal dialogs. The last two save the
''' shared settings again after their dialog closes.
''' </summary>
Public Class frmConfig
    Public Property CurrentPlugin As FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration

    ''' <summary>
    ''' Fills the controls from the shared Settings object, not from CurrentPlugin, so it can run
    ''' before CurrentPlugin is assigned.
    ''' </summary>
    Public Sub LoadSettings()
        Me.chkAdEnable.Checked = DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.PluginEnabled
        Me.txtAdServer.Text = DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdServer
        Me.txtAdUserName.Text = DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdUsername
        Me.txtAdPassword.Text = DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdPassword
        Me.chkEnableUserAccountsSync.Checked = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdEnableSync
        Me.txtTable.Text = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportTableName

        ' Setting the controls above fires their changed handlers, and those enable Apply.
        ' Disabling it last makes a freshly loaded form show no pending edits.
        Me.btnApply.Enabled = False
    End Sub

    ''' <summary>
    ''' CurrentPlugin must be set before this runs, or the first assignment throws a
    ''' NullReferenceException.
    ''' </summary>
    Public Sub SaveSettings()
        ' Only the enabled flag goes through the plugin instance. Every other value is written to
        ' the shared Settings.
        Me.CurrentPlugin.PluginEnabled = Me.chkAdEnable.Checked
        DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdServer = Me.txtAdServer.Text
        DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdUsername = Me.txtAdUserName.Text
        DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdPassword = Me.txtAdPassword.Text
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdEnableSync = Me.chkEnableUserAccountsSync.Checked
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportTableName = Me.txtTable.Text

        ' Persists the shared Settings once all fields have been copied. Changing the order would
        ' save stale values.
        DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings_Save()
        Me.btnApply.Enabled = False
    End Sub

    Private Sub frmConfig_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.imgContainer.ConvertItemsToImageList(Me.imgList, True)

        LoadSettings()

        ' Needs at least one tree node. Selecting it raises AfterSelect, which brings the matching
        ' panel to the front.
        Me.lstSettings.SelectedNode = Me.lstSettings.Nodes(0)
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnAdTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdTestConnection.Click
        Cursor.Current = Cursors.WaitCursor
        Dim osd As New frmEstablishConnection
        ' Passes the current text box values, so unsaved edits are tested without being applied.
        osd.CurrentPassword = Me.txtAdPassword.Text
        osd.CurrentServer = Me.txtAdServer.Text
        osd.CurrentUsername = Me.txtAdUserName.Text
        Dim sRsp As DialogResult = osd.ShowDialog
        osd.Dispose()
        ' Only an OK result counts as success. Any other result, including the user cancelling the
        ' dialog, shows the failure message.
        If sRsp = Windows.Forms.DialogResult.OK Then
            MessageBox.Show("A connection to the domain controller was successfully established!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("A connection to the domain controller could not be established.  Please check your connection and authentication settings.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkAdEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdEnable.CheckedChanged
        Me.btnApply.Enabled = True
        ' Unchecking greys out both the connection and the sync panels, though their values are
        ' kept and still saved.
        Me.pnlAdConnectionSettings.Enabled = Me.chkAdEnable.Checked
        Me.pnlAdSync.Enabled = Me.chkAdEnable.Checked
    End Sub

    Private Sub txtAdServer_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdServer.TextChanged
        Me.btnApply.Enabled = True
    End Sub

    Private Sub txtAdUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdUserName.TextChanged
        Me.btnApply.Enabled = True
    End Sub

    Private Sub txtAdPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAdPassword.TextChanged
        Me.btnApply.Enabled = True
    End Sub

    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        SaveSettings()
    End Sub

    Private Sub lstSettings_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstSettings.AfterSelect
        Dim nodeName As String = e.Node.Text
        ' Matches the node caption exactly. Any other caption leaves the current panel in front.
        Select Case nodeName
            Case "General"
                Me.pnlAdGeneral.BringToFront()
            Case "User Accounts Auto-Import"
                Me.pnlAdSync.BringToFront()
        End Select
    End Sub

    Private Sub btnExcludedUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcludedUsers.Click
        Cursor.Current = Cursors.WaitCursor
        Dim osd As New frmExcludedUsers
        osd.ShowDialog()
        osd.Dispose()
        ' Saves the shared Settings when the dialog closes. Edits still sitting in this form's
        ' text boxes are not included, because only SaveSettings copies them into Settings.
        DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings_Save()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkEnableUserAccountsSync_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableUserAccountsSync.CheckedChanged
        Me.btnExcludedUsers.Enabled = Me.chkEnableUserAccountsSync.Checked
        Me.btnApply.Enabled = True
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' On a modal form, setting DialogResult closes it. Changes already saved with Apply are
        ' not undone.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Saves before closing, so OK always writes the settings, even when Apply is disabled.
        Me.SaveSettings()

        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnImportSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportSettings.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmImportSettings As New frmSynchronizationSettings()
        frmImportSettings.ShowDialog()
        frmImportSettings.Dispose()
        ' Same pattern as the excluded-users button: it persists Settings but does not pick up
        ' pending edits from this form.
        DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings_Save()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Like the other edit handlers, this only marks the form as having unsaved edits. The table
    ''' name is stored when SaveSettings runs.
    ''' </summary>
    Private Sub txtTable_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtTable.TextChanged
        Me.btnApply.Enabled = True
    End Sub
End Class
