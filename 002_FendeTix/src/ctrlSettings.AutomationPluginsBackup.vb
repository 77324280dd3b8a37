' Backs the settings control's automation, plugin, backup and numbering tabs by turning button
' clicks, list selections and text edits into calls on the session, automation, backup and
' settings managers. The automation list box mirrors the session's rule collection, with each
' item's Text and Tag both holding the rule name, so rules are looked up by name and moves are
' made in the session collection before the list. Automation changes that succeed are saved
' immediately through Settings_SaveNow. Other edits only enable the parent form's Apply button and
' leave saving to that form. A timer keeps the Run Now button and the next-run label in step with
' background automation work.
Imports DraderelBar
Imports SandDock
Imports System.Windows.Forms

Imports FendeTix.DranoTro.Client.WCF.Management
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Session

Imports System.IO

Partial Public Class ctrlSettings
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Each of the category, department, location and product-type buttons opens the same
    ''' collection-management dialog modally, and differs only in the CurrentMode it assigns first.
    ''' </summary>
    Private Sub btnConfigureCategories_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigureCategories.Click
        Cursor.Current = Cursors.WaitCursor
        Dim formCollectionManagement As New frmCollectionManagement
        ' CurrentMode has to be set before ShowDialog, because ShowDialog blocks until the dialog
        ' closes and nothing is passed to the dialog after that.
        formCollectionManagement.CurrentMode = TheObjectType.WorkOrderCategory
        formCollectionManagement.ShowDialog()
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub btnConfigureDepartments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigureDepartments.Click
        Cursor.Current = Cursors.WaitCursor
        Dim formCollectionManagement As New frmCollectionManagement
        formCollectionManagement.CurrentMode = TheObjectType.Department
        formCollectionManagement.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnConfigureLocations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigureLocations.Click
        Cursor.Current = Cursors.WaitCursor
        Dim formCollectionManagement As New frmCollectionManagement
        formCollectionManagement.CurrentMode = TheObjectType.Location
        formCollectionManagement.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnConfigureProductTypes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigureProductTypes.Click
        Cursor.Current = Cursors.WaitCursor
        Dim formCollectionManagement As New frmCollectionManagement
        formCollectionManagement.CurrentMode = TheObjectType.ProductType
        formCollectionManagement.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when attached with AddHandler. Like the
    ''' other change handlers, it marks Apply as needed, and it skips that while CurrentParent is
    ''' Nothing.
    ''' </summary>
    Private Sub chkWindowsService_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If CurrentParent IsNot Nothing Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub chkStandAloneApplication_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Per-item actions are enabled only when exactly one rule is selected. Up is disabled at the
    ''' first index and Down at the last. For example, with 3 items and index 2 selected, Up is
    ''' enabled and Down is disabled because 2 = 3 - 1. The enable checkbox also calls this with
    ''' Nothing arguments to recompute the buttons, which works because the arguments are never
    ''' read.
    ''' </summary>
    Private Sub lstAutomations_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAutomations.SelectedIndexChanged
        If (lstAutomations.SelectedItems.Count = 1) Then
            btnAutomationDelete.Enabled = True
            btnAutomationEdit.Enabled = True
            btnAutomationExport.Enabled = True
            If lstAutomations.SelectedIndex <> 0 Then
                btnAutomationUp.Enabled = True
            Else
                btnAutomationUp.Enabled = False
            End If
            If lstAutomations.SelectedIndex <> lstAutomations.Items.Count - 1 Then
                btnAutomationDown.Enabled = True
            Else
                btnAutomationDown.Enabled = False
            End If
        Else
            btnAutomationDelete.Enabled = False
            btnAutomationEdit.Enabled = False
            btnAutomationUp.Enabled = False
            btnAutomationDown.Enabled = False
            btnAutomationExport.Enabled = False
        End If


    End Sub
    ''' <summary>
    ''' The list item is built from the rule the dialog reports on OK, using RuleName for both Text
    ''' and Tag. Up/Down later look the rule up by Tag, while Edit, Delete and Export use Text, so
    ''' the two must stay equal.
    ''' </summary>
    Private Sub btnAutomationAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutomationAdd.Click
        Cursor.Current = Cursors.WaitCursor
        Dim formAutomationAddEdit As New frmAutomationAddEdit
        Dim formResult As DialogResult = formAutomationAddEdit.ShowDialog
        If (formResult = Windows.Forms.DialogResult.OK) Then

            Dim newItem As New MagnoListBoxItem(formAutomationAddEdit.CurrentAutomation.RuleName, formAutomationAddEdit.CurrentAutomation.RuleName)
            lstAutomations.Items.Add(newItem)
            ' Selecting the new item raises SelectedIndexChanged, which enables Edit/Delete/Export
            ' and sets Up/Down for its position at the end of the list.
            lstAutomations.SelectedItem = newItem

            If lstAutomations.Items.Count = 0 Then
                pnlAutomationTip.Visible = True
            Else
                pnlAutomationTip.Visible = False
            End If
            ' DoEvents processes pending window messages so the list shows its new item before the
            ' save runs on the same thread.
            Application.DoEvents()
            SettingsManagement.Settings_SaveNow()
        End If
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnAutomationEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutomationEdit.Click
        Cursor.Current = Cursors.WaitCursor
        ' Edit does nothing unless exactly one item is selected. The dialog receives the current
        ' rule name so it can load that rule.
        If (lstAutomations.SelectedItems.Count = 1) Then
            Dim formAutomationAddEdit As New frmAutomationAddEdit
            formAutomationAddEdit.CurrentAutomationName = CType(lstAutomations.SelectedItem, MagnoListBoxItem).Text
            Dim formResult As DialogResult = formAutomationAddEdit.ShowDialog
            If (formResult = Windows.Forms.DialogResult.OK) Then
                ' A rename in the dialog is copied into both Text and Tag, which keeps the later
                ' name lookups in step with the session's rule.
                CType(lstAutomations.SelectedItem, MagnoListBoxItem).Text = formAutomationAddEdit.CurrentAutomation.RuleName
                CType(lstAutomations.SelectedItem, MagnoListBoxItem).Tag = formAutomationAddEdit.CurrentAutomation.RuleName
                ' Refresh repaints the list so the changed text of the item that is already there
                ' shows at once.
                lstAutomations.Refresh()
                Application.DoEvents()
                SettingsManagement.Settings_SaveNow()
            End If
        End If
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub btnAutomationDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutomationDelete.Click
        Cursor.Current = Cursors.WaitCursor
        If (lstAutomations.SelectedItems.Count = 1) Then
            Dim formResult As DialogResult = MessageBox.Show("Are you sure you'd like to remove the selected entry?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If (formResult = Windows.Forms.DialogResult.Yes) Then
                ' The list item is removed only when the automation manager reports
                ' TheRequestResponse.True. On any other response a warning is shown and the list
                ' stays as it was.
                If AutomationManagement.Automation_Delete(CType(lstAutomations.SelectedItem, MagnoListBoxItem).Text) = TheRequestResponse.[True] Then
                    ' The index is captured before removal so a neighbour can be reselected.
                    ' Delete index 2 of 3: 2 remain, and since 2 <= 2 index 1 is selected. Delete
                    ' index 0 of 3: 2 <= 0 is false, so the second branch selects 0. Delete index
                    ' 1 of 3: neither branch matches, so nothing is selected. Delete the only
                    ' item: the count is 0 and nothing is selected.
                    Dim lastSelectedIndex As Integer = lstAutomations.SelectedIndex
                    lstAutomations.Items.RemoveAt(lstAutomations.SelectedIndex)

                    If lstAutomations.Items.Count <= lastSelectedIndex And lstAutomations.Items.Count <> 0 Then
                        lstAutomations.SelectedIndex = lastSelectedIndex - 1
                    ElseIf (lstAutomations.Items.Count > 0 AndAlso lastSelectedIndex = 0) Then
                        lstAutomations.SelectedIndex = 0
                    End If

                    ' With no rules left, the tip panel is shown in place of the empty list.
                    If lstAutomations.Items.Count = 0 Then
                        pnlAutomationTip.Visible = True
                    Else
                        pnlAutomationTip.Visible = False
                    End If

                    SettingsManagement.Settings_SaveNow()
                Else
                    MessageBox.Show("Unable to remove the selected item.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdvanced.Click
        Cursor.Current = Cursors.WaitCursor
        Dim formProgramInfo As New frmConfigOther
        formProgramInfo.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnAutomationUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutomationUp.Click

        ' The rule is fetched by the item's Tag. It is moved in the session's AutomationRules
        ' collection first, and the list item is moved only if that succeeds, so both orders stay
        ' the same.
        If (lstAutomations.SelectedItems.Count = 1) Then
            If (lstAutomations.SelectedIndex <> 0) Then

                Dim selectedItem As MagnoListBoxItem = CType(lstAutomations.SelectedItem, MagnoListBoxItem)
                Dim automationRule As Rule = AutomationManagement.Automation_Retrieve(CType(selectedItem.Tag, String))

                If Not automationRule Is Nothing Then
                    If dtFunctions.ListMoveUp(automationRule, Server.CurrentSession.AutomationRules.Items) Then
                        If dtFunctions.ListMoveUp(selectedItem, lstAutomations.Items) Then
                            ' Reselecting the moved item changes the selected index, which raises
                            ' SelectedIndexChanged and updates Up/Down for the new position.
                            lstAutomations.SelectedItem = selectedItem
                        End If
                    End If
                End If

            End If
        End If

    End Sub
    Private Sub btnAutomationDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutomationDown.Click

        If (lstAutomations.SelectedItems.Count = 1) Then
            ' This mirrors Up: the last item cannot move down. The session collection moves first
            ' and the list follows only on success.
            If (lstAutomations.SelectedIndex <> lstAutomations.Items.Count - 1) Then
                Dim selectedItem As MagnoListBoxItem = CType(lstAutomations.SelectedItem, MagnoListBoxItem)
                Dim automationRule As Rule = AutomationManagement.Automation_Retrieve(CType(selectedItem.Tag, String))

                If Not automationRule Is Nothing Then

                    If dtFunctions.ListMoveDown(automationRule, Server.CurrentSession.AutomationRules.Items) Then
                        If dtFunctions.ListMoveDown(selectedItem, lstAutomations.Items) Then
                            lstAutomations.SelectedItem = selectedItem
                        End If
                    End If
                End If

            End If
        End If

    End Sub
    Private Sub txtSettingsNotification_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
    Private Sub chkAutomationEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutomationEnable.CheckedChanged
        ' The list, Add, Import, Run Now and the tip panel follow the checkbox directly. The
        ' per-item buttons need a single selection, so they are handled separately below.
        lstAutomations.Enabled = chkAutomationEnable.Checked
        btnAutomationAdd.Enabled = chkAutomationEnable.Checked
        pnlAutomationTip.Enabled = chkAutomationEnable.Checked
        btnAutomationImport.Enabled = chkAutomationEnable.Checked
        btnAutomationRunNow.Enabled = chkAutomationEnable.Checked
        ' Unchecking turns every per-item button off. Checking does not turn them all on; it
        ' recomputes them from the current selection.
        If Not chkAutomationEnable.Checked Then
            btnAutomationEdit.Enabled = chkAutomationEnable.Checked
            btnAutomationDelete.Enabled = chkAutomationEnable.Checked
            btnAutomationUp.Enabled = chkAutomationEnable.Checked
            btnAutomationDown.Enabled = chkAutomationEnable.Checked
            btnAutomationExport.Enabled = chkAutomationEnable.Checked
        Else
            lstAutomations_SelectedIndexChanged(Nothing, Nothing)
        End If

        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
    Private Sub txtCity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCity.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtState_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtState.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
    Private Sub btnPluginConfigure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPluginConfigure.Click
        Cursor.Current = Cursors.WaitCursor
        ' Only the first selected plugin is acted on, and its Plugin object comes from the list
        ' item's Tag.
        If lstPlugins.SelectedItems.Count > 0 Then
            Dim selectedItem As ListViewItem = lstPlugins.SelectedItems(0)
            Dim selectedPlugin As Plugin = CType(selectedItem.Tag, Plugin)

            ' One plugin is recognised by its exact display-name string and is set up through the
            ' database configuration control instead of its own Configure. This assumes that
            ' control is the first child of pnlDbConfig.
            If (selectedPlugin.PluginName = "DranoTro Enterprise Database Connector") Then
                Dim ctrlDbConfig As ctrlDatabaseConfig = CType(pnlDbConfig.Controls(0), ctrlDatabaseConfig)
                ctrlDbConfig.ShowSetupWizard(frmDatabaseWizard.TheCurrentMode.None, TheCurrentStep.None)
            Else
                selectedPlugin.Configure()

                ' PluginEnabled is read again after Configure, and the status text in sub-item 1
                ' and the toggle caption are rewritten from it.
                If selectedPlugin.PluginEnabled Then
                    selectedItem.SubItems(1).Text = "Enabled"
                    btnPluginEnable.Text = "Disable"
                Else
                    selectedItem.SubItems(1).Text = "Disabled"
                    btnPluginEnable.Text = "Enable"
                End If
            End If
        End If
        Cursor.Current = Cursors.Default

    End Sub
    Private Sub btnPluginEnable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPluginEnable.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            If btnPluginEnable.Enabled Then
                If lstPlugins.SelectedItems.Count > 0 Then
                    Dim selectedItem As ListViewItem = lstPlugins.SelectedItems(0)
                    Dim selectedPlugin As Plugin = CType(selectedItem.Tag, Plugin)
                    ' The flag is flipped first, and the row text and button caption are then set
                    ' from its new value, so the displayed state follows the plugin rather than
                    ' the old text.
                    selectedPlugin.PluginEnabled = Not selectedPlugin.PluginEnabled
                    If selectedPlugin.PluginEnabled Then
                        selectedItem.SubItems(1).Text = "Enabled"
                        btnPluginEnable.Text = "Disable"
                    Else
                        selectedItem.SubItems(1).Text = "Disabled"
                        btnPluginEnable.Text = "Enable"
                    End If
                    lstPlugins.Refresh()
                End If

            End If
        Catch ex As Exception
            ' Any exception from the toggle is reported with its message, together with a note
            ' that a restart is needed for settings to take effect.
            MessageBox.Show("An error occurred while attempting to enable or disable the selected plugin.  Please exit and relaunch the DranoTro Server software for settings to take effect. The error returned was: " & vbNewLine & vbNewLine & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub lstPlugins_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPlugins.SelectedIndexChanged
        ' enabledValue is always True, so the ElseIf branch is simply the enabled case.
        Dim enabledValue As Boolean = True
        If (lstPlugins.SelectedItems.Count > 0) Then
            Dim selectedItem As ListViewItem = lstPlugins.SelectedItems(0)
            Dim selectedPlugin As Plugin = CType(selectedItem.Tag, Plugin)
            Dim selectedValue As Boolean = selectedPlugin.PluginEnabled

            If selectedValue = False Then
                btnPluginEnable.Text = "Enable"
            ElseIf selectedValue = enabledValue Then
                btnPluginEnable.Text = "Disable"
            End If
            btnPluginUpdates.Enabled = True
            btnPluginEnable.Enabled = True
            btnPluginConfigure.Enabled = True
            btnPluginRegister.Enabled = True

            ' The database connector plugin, matched by its exact name, can be configured but
            ' never toggled from here.
            If (selectedPlugin.PluginName = "DranoTro Enterprise Database Connector") Then
                btnPluginEnable.Enabled = False
            End If
        Else
            ' With nothing selected, every plugin action button is disabled.
            btnPluginEnable.Enabled = False
            btnPluginConfigure.Enabled = False
            btnPluginUpdates.Enabled = False
            btnPluginRegister.Enabled = False
        End If
    End Sub
    Private Sub lstPlugins_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPlugins.DoubleClick
        Cursor.Current = Cursors.WaitCursor
        ' A double-click reuses the Configure handler, which does not read its arguments.
        btnPluginConfigure_Click(Nothing, Nothing)
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub lblPluginsGetMore_LinkClicked(ByVal Sender As Object) Handles lblPluginsGetMore.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        ' Process.Start hands the address to the shell, which opens it in the default browser.
        Process.Start("http://www.plugins.example/Default.aspx?CurrentPage=13")
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnConfigEmailServerSettings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnConfigEmailServerSettings.Click
        Cursor.Current = Cursors.WaitCursor
        Dim notificationSettingsForm As New NotificationSettingsForm
        notificationSettingsForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub txtAutoBackupMax_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoBackupMax.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' The spinner changes the backup count by 1 but never lets it drop below 1. "5" down becomes
    ''' "4", "1.5" down becomes 1 because 1.5 &lt; 2, and "1.5" up becomes "2.5". Blank text becomes
    ''' 1 in either direction, while other non-numeric text is left as it is. Each change raises
    ''' TextChanged, which enables Apply, and any exception is ignored.
    ''' </summary>
    Private Sub DraderelUp1_OnValueChanged(ByVal UpDown As MagnoUp.UpDown) Handles MagnoUp1.OnValueChanged
        Try
            Select Case UpDown
                Case MagnoUp.UpDown.Up
                    If IsNumeric(Me.txtAutoBackupMax.Text) Then
                        Me.txtAutoBackupMax.Text = CType(CType(Me.txtAutoBackupMax.Text, Double) + 1, String)
                    Else
                        If Me.txtAutoBackupMax.Text.Trim.Length = 0 Then
                            Me.txtAutoBackupMax.Text = 1
                        End If
                    End If
                Case MagnoUp.UpDown.Down
                    If IsNumeric(Me.txtAutoBackupMax.Text) Then
                        If CType(Me.txtAutoBackupMax.Text, Double) >= 2 Then
                            Me.txtAutoBackupMax.Text = CType(CType(Me.txtAutoBackupMax.Text, Double) - 1, String)
                        Else
                            Me.txtAutoBackupMax.Text = 1
                        End If
                    Else
                        If Me.txtAutoBackupMax.Text.Trim.Length = 0 Then
                            Me.txtAutoBackupMax.Text = 1
                        End If
                    End If
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub txtAutoBackupPath_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAutoBackupPath.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
    Private Sub btnBackup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Cursor.Current = Cursors.WaitCursor
        ' The backup, with its own prompts, is carried out entirely by the backup manager.
        BackupManagement.Backup_WithInterface()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRestore_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRestore.Click
        Cursor.Current = Cursors.WaitCursor

        ' Restoring from inside the running program needs explicit confirmation, and answering No
        ' changes nothing.
        Dim formResult As DialogResult = MessageBox.Show("It is recommended that you exit the DranoTro Server and use the Database Configuration Utility found in the Windows Start menu under DranoTro Server Tools to perform a restore." _
                          & vbNewLine & vbNewLine & "Are you sure you wish to proceed?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning)
        If (formResult = Windows.Forms.DialogResult.Yes) Then
            Dim successfulRestore As Boolean = BackupManagement.Restore_WithInterface()
            If successfulRestore Then
                ' Only a restore that reports success triggers DatabaseConfig_OnSettingsChanged.
                DatabaseConfig_OnSettingsChanged()
            End If
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub chkAutoBackupEnable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoBackupEnable.CheckedChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
        ' The auto-backup options panel is enabled only while automatic backup is checked.
        pnlAutoBackup.Enabled = chkAutoBackupEnable.Checked
    End Sub

    Private Sub btnAutoBackupBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutoBackupBrowse.Click
        Try
            Dim fd As New FolderBrowserDialog
            fd.RootFolder = Environment.SpecialFolder.Desktop
            ' The browser opens at the path already typed. Only OK writes the chosen folder back,
            ' and that TextChanged enables Apply. Any exception is ignored, leaving the text box
            ' unchanged.
            fd.SelectedPath = Me.txtAutoBackupPath.Text
            fd.ShowNewFolderButton = True
            fd.Description = "Select the Automatic Backup path."
            Dim fdl As DialogResult = fd.ShowDialog

            If fdl = Windows.Forms.DialogResult.OK Then
                Dim strFolderName As String = fd.SelectedPath
                Me.txtAutoBackupPath.Text = strFolderName
            End If
        Catch ex As Exception

        End Try
    End Sub


    Private Sub lstAutomations_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstAutomations.DoubleClick
        ' A double-click on a rule opens it for editing through the Edit handler, which checks for
        ' a single selection itself.
        btnAutomationEdit_Click(Nothing, Nothing)
    End Sub

    Private Sub btnAutomationExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutomationExport.Click

        ' This sets the control's own Cursor property, unlike most handlers here, which set
        ' Cursor.Current.
        Cursor = Cursors.WaitCursor
        If Me.lstAutomations.SelectedIndex > -1 Then
            Try
                Dim exportDialog As New SaveFileDialog
                exportDialog.Filter = "Automation Rule|*.xml"
                exportDialog.Title = "Export Automation Rule"
                ' The rule name is offered as the default file name, and the save filter supplies
                ' the .xml extension.
                exportDialog.FileName = CType(Me.lstAutomations.SelectedItem, MagnoListBoxItem).Text
                Dim dialogResult As DialogResult = exportDialog.ShowDialog
                If dialogResult = Windows.Forms.DialogResult.OK Then
                    Dim objText As String = CType(Me.lstAutomations.SelectedItem, MagnoListBoxItem).Text

                    ' The rule is looked up by the item's Text. If no rule has that name, the same
                    ' error message is shown and no file is written.
                    Dim automationExport As Rule = AutomationManagement.Automation_Retrieve(objText)

                    If Not automationExport Is Nothing Then

                        Dim streamWriter As StreamWriter = Nothing
                        Try
                            ' Passing False overwrites any existing file, and the rule is written
                            ' as UTF-8 XML by XmlSerializer.
                            streamWriter = New StreamWriter(exportDialog.FileName, False, System.Text.Encoding.UTF8)
                            Dim objSerializer As New System.Xml.Serialization.XmlSerializer(GetType(Rule))
                            objSerializer.Serialize(streamWriter, automationExport)
                        Catch ex As Exception
                            MessageBox.Show("An unexpected error occurred while attempting to export the selected rule.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Finally
                            ' The writer is closed in Finally, so the file handle is released even
                            ' when serialization fails partway.
                            If streamWriter IsNot Nothing Then
                                streamWriter.Close()
                                streamWriter = Nothing
                            End If
                        End Try
                    Else
                        MessageBox.Show("An unexpected error occurred while attempting to export the selected rule.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub btnAutomationImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutomationImport.Click
        Me.Cursor = Cursors.WaitCursor
        Dim importLoginDialog As New OpenFileDialog
        importLoginDialog.Title = "Import Automation Rule"
        importLoginDialog.Filter = "Automation Rule|*.xml"
        ' Several files can be imported at once. Each one is read and deserialized on its own, so
        ' a bad file shows an error and the loop carries on with the next.
        importLoginDialog.Multiselect = True
        Dim importLoginResult As DialogResult = importLoginDialog.ShowDialog
        If importLoginResult = Windows.Forms.DialogResult.OK Then
            For Each tmpFile As String In importLoginDialog.FileNames
                Dim streamReader As StreamReader = Nothing
                Try
                    streamReader = New StreamReader(tmpFile)
                    Dim objDeserializer As New System.Xml.Serialization.XmlSerializer(GetType(Rule))
                    Dim automation As Rule = CType(objDeserializer.Deserialize(streamReader), Rule)
                    If automation IsNot Nothing Then
                        ' ImportRule adds the rule under a name not yet in use and saves settings
                        ' after each rule.
                        ImportRule(automation)
                    End If

                Catch ex As Exception
                    MessageBox.Show("An unexpected error occurred while attempting to import the selected rule.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Finally
                    If streamReader IsNot Nothing Then
                        streamReader.Close()
                        streamReader = Nothing
                    End If
                End Try

            Next
        End If
        ' After importing, the tip panel shows only if the list is still empty.
        If Me.lstAutomations.Items.Count = 0 Then
            pnlAutomationTip.Visible = True
        Else
            pnlAutomationTip.Visible = False
        End If

        Me.Cursor = Cursors.Default

    End Sub
    ''' <summary>
    ''' Name clashes are resolved by recursion. Iteration 1 tries the rule's own name, and each
    ''' further call appends a space and the iteration number. If "Backup" and "Backup 2" already
    ''' exist, the rule is added as "Backup 3" after three lookups.
    ''' </summary>
    Public Sub ImportRule(ByVal AutomationRule As Rule, Optional ByVal Iteration As Integer = 1)
        Dim modifiedName As String
        Select Case Iteration
            Case 1
                modifiedName = AutomationRule.RuleName
            Case Else
                modifiedName = AutomationRule.RuleName & " " & Iteration.ToString
        End Select
        Dim existingObject As Rule = AutomationManagement.Automation_Retrieve(modifiedName)
        If existingObject Is Nothing Then
            ' The caller's Rule object is renamed in place before it is added, so the passed rule
            ' ends up with the final name.
            AutomationRule.RuleName = modifiedName
            AutomationManagement.Automation_Add(AutomationRule)
            Dim newItem As New MagnoListBoxItem(AutomationRule.RuleName, AutomationRule.RuleName)
            lstAutomations.Items.Add(newItem)
            lstAutomations.SelectedItem = newItem
            Application.DoEvents()
            SettingsManagement.Settings_SaveNow()
        Else
            ImportRule(AutomationRule, Iteration + 1)
        End If
    End Sub

    Private Sub btnAutomationRunNow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutomationRunNow.Click
        ' A new run starts only when the automation thread is not alive, so two runs are never
        ' started from here at the same time.
        If Server.CurrentManagement.AutomationThreadIsAlive = False Then

            ' Rule_RunRulesNow runs on a separate, named, lowest-priority thread so the UI stays
            ' responsive. The thread is also added to Server.CurrentLoadedThreads.
            Dim Thread1 As New Threading.Thread(New System.Threading.ThreadStart(AddressOf ManagementService.Rule_RunRulesNow))
            Thread1.Name = "AutomationThread"
            Server.CurrentLoadedThreads.Add(Thread1)
            Thread1.Priority = Threading.ThreadPriority.Lowest
            Thread1.Start()

            ' Run Now stays disabled until the timer sees the status change and enables it again.
            btnAutomationRunNow.Enabled = False

            MessageBox.Show("The automation rules are presently being processed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The automation rules are presently being processed.  Please wait until the service has completed and then try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    Private Sub chkEnablePlugins_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkEnablePlugins.CheckedChanged
        ' The plugin panel is enabled only while plugins are enabled, and the change marks Apply
        ' as needed.
        pnlPluginsEnable.Enabled = chkEnablePlugins.Checked
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub DockControl10_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DockControl10.Closing

    End Sub

    Private Sub txtIDWorkOrders_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDWorkOrders.KeyPress
        ' Control characters such as Backspace and Ctrl shortcuts pass through. Any other typed
        ' character that is not 0 to 9 is swallowed by setting Handled, so only digits can be
        ' typed.
        Dim valid As String = "0123456789"
        If Char.IsControl(e.KeyChar) Then
            'allow ctrl-keys
            e.Handled = False
        Else
            If (valid.IndexOf(e.KeyChar) = -1) Then
                'eat it
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtIDWorkOrders_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIDWorkOrders.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtIDAssets_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDAssets.KeyPress
        ' This is the same digit-only typing filter used for the work-order ID box.
        Dim valid As String = "0123456789"
        If Char.IsControl(e.KeyChar) Then
            'allow ctrl-keys
            e.Handled = False
        Else
            If (valid.IndexOf(e.KeyChar) = -1) Then
                'eat it
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtIDAssets_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIDAssets.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtIDKnowledgebase_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIDKnowledgebase.KeyPress
        ' This is the same digit-only typing filter used for the other ID boxes.
        Dim valid As String = "0123456789"
        If Char.IsControl(e.KeyChar) Then
            'allow ctrl-keys
            e.Handled = False
        Else
            If (valid.IndexOf(e.KeyChar) = -1) Then
                'eat it
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub txtIDKnowledgebase_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIDKnowledgebase.TextChanged
        If (CurrentParent IsNot Nothing) Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub


    Private Sub timerStat_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timerStat.Tick
        ' Run Now availability depends on an exact match of the status label text. It is then
        ' forced off whenever automation is disabled, whatever the status says.
        If lblStatus.Text = "Running automation..." Then
            btnAutomationRunNow.Enabled = False
        Else
            btnAutomationRunNow.Enabled = True
        End If
        If Not chkAutomationEnable.Checked Then
            btnAutomationRunNow.Enabled = False
        End If
        ' The next-run text comes from the session's Automation_Run setting, and the given
        ' fallback text is shown when that value cannot be found.
        lblAutomationRun.Text = Server.CurrentSession.GetSettings("Automation_Run", "Unable to determine next automation run.")
    End Sub

End Class
