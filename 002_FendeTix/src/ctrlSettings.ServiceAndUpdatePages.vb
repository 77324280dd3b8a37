' These are the event handlers behind several pages of the settings control. They import and
' export field definition XML files, choose an attachments folder, check for updates to the
' application or a selected plugin, register a plugin, and react to option checkboxes. Handlers
' that change a pending setting only update the control and enable the parent's Apply button; they
' do not save anything themselves. Plugin handlers act on the Plugin stored in the Tag of the
' first selected list item.
Imports FendeTix.DranoTro.Session
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms.modForms

Partial Public Class ctrlSettings
    Inherits UserControl

#Region "Fields"

#End Region

#Region "Methods"

#Region "Tree 1 - General"

    ''' <summary>
    ''' Importing replaces field definitions from every XML file in the chosen folder. Cancelling
    ''' the dialog does nothing except restore the cursor.
    ''' </summary>
    Private Sub btnImport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnImport.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim fbd As New FolderBrowserDialog

        fbd.Description = "Specify a folder that contains DranoTro Field Definition Information (XML) files."
        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then

            ' Field_ImportAll reports success as True; only then is LoadSettings called, so the
            ' page is refilled with the imported definitions.
            If FieldManagement.Field_ImportAll(fbd.SelectedPath) = True Then

                Call LoadSettings()

            Else

                MessageBox.Show("An error occurred while attempting to import the field definition information.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Unlike import, only a False result is acted on: a successful export is silent and nothing is
    ''' reloaded, since no local setting changed.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnExport.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim fbd As New FolderBrowserDialog

        fbd.Description = "Select a folder in which to export your DranoTro Field Definition Information (XML) files."
        ' Personal makes the dialog start in the user's documents folder, while import starts at
        ' MyComputer.
        fbd.RootFolder = System.Environment.SpecialFolder.Personal

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then

            If FieldManagement.Field_ExportAll(fbd.SelectedPath) = False Then

                MessageBox.Show("An error occurred while attempting to export the field definition information.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            End If

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Tree 2 - Services"

    Private Sub btnBrowseAttachments_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowseAttachments.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim fbd As New FolderBrowserDialog

        fbd.Description = "Specify the Attachments folder:"
        fbd.RootFolder = System.Environment.SpecialFolder.MyComputer
        ' Seeding SelectedPath with the current text opens the dialog at the folder already
        ' configured.
        fbd.SelectedPath = Me.txtAttachmentsPath.Text

        If fbd.ShowDialog = Windows.Forms.DialogResult.OK Then

            Me.txtAttachmentsPath.Text = fbd.SelectedPath
            ' Apply is enabled only when the user confirms a folder, so cancelling leaves the
            ' pending settings untouched.
            Me.CurrentParent.btnApply.Enabled = True

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Tree 3 - Plugins"

    ''' <summary>
    ''' With nothing selected, or a selected item whose Tag holds no plugin, the click only toggles
    ''' the cursor.
    ''' </summary>
    Private Sub btnPluginUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPluginUpdates.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If lstPlugins.SelectedItems.Count > 0 Then

            Dim lvi As ListViewItem = lstPlugins.SelectedItems(0)
            Dim currentPlugin As Plugin = lvi.Tag

            ' Is Nothing = False is a not-null test on the plugin taken from the Tag.
            If currentPlugin Is Nothing = False Then

                Dim objCheckForUpdates As New CheckForUpdates

                objCheckForUpdates.CurrentUpdateGUID = currentPlugin.PluginGUID
                objCheckForUpdates.CurrentProductName = currentPlugin.PluginName
                objCheckForUpdates.CurrentProductVersion = currentPlugin.PluginVersion
                ' The plugin check passes the same session installation history as the application
                ' check below, so only the GUID, name and version distinguish the two.
                objCheckForUpdates.CurrentProductInstallationHistory = Server.CurrentSession.Settings_CurrentInstallationHistory

                ' The callback ends the main form through frmMain.Exit with the message "System
                ' Disconnected".
                objCheckForUpdates.InvokeUpdateWindow(True, Sub()
                                                                frmMain.Exit("System Disconnected")
                                                            End Sub)

            End If

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Tree 5 - Updates"

    Private Sub chkForUpdates_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkForUpdates.CheckedChanged

        'Enable applying the settings.
        CurrentParent.btnApply.Enabled = True

    End Sub

    ''' <summary>
    ''' This is the same update window as the plugin check, but it is driven by the application's
    ''' own name, version and AssemblyGUID, and no wait cursor is set.
    ''' </summary>
    Private Sub btnCheckForUpdates_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCheckForUpdates.Click

        Dim _Updates As New CheckForUpdates

        _Updates.CurrentProductName = Application.ProductName
        _Updates.CurrentProductVersion = Application.ProductVersion
        _Updates.CurrentUpdateGUID = AssemblyGUID
        _Updates.CurrentProductInstallationHistory = Server.CurrentSession.Settings_CurrentInstallationHistory

        _Updates.InvokeUpdateWindow(True, Sub()
                                            frmMain.Exit("System Disconnected")
                                        End Sub)

    End Sub

#End Region

#Region "Tree 6 - Reminders"

    Private Sub chkDontRemindPluginExpiry_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkDontRemindPluginExpiry.CheckedChanged

        'Enable applying the settings.
        CurrentParent.btnApply.Enabled = True

    End Sub

#End Region

#Region "Tree 11 - Registration"

    Private Sub btnPluginRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPluginRegister.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If lstPlugins.SelectedItems.Count > 0 Then

            Dim lvi As ListViewItem = lstPlugins.SelectedItems(0)
            Dim currentPlugin As Plugin = lvi.Tag

            If currentPlugin Is Nothing = False Then

                Dim Form As New ProductRegistrationDialog

                Form.CurrentProductGUID = currentPlugin.PluginGUID

                ' Names are matched exactly. Any plugin name not listed leaves
                ' CurrentRegisteredProduct as the dialog already had it.
                Select Case currentPlugin.PluginName

                    Case "DranoTro Active Directory Integration"
                        Form.CurrentRegisteredProduct = RegistrationManagement.RegisteredProduct.ActiveDirectory

                    Case "DranoTro Email Receiver"
                        Form.CurrentRegisteredProduct = RegistrationManagement.RegisteredProduct.EmailReceiver

                    Case "DranoTro Enterprise Database Connector"
                        Form.CurrentRegisteredProduct = RegistrationManagement.RegisteredProduct.EnterpriseDatabaseConnector

                    Case "DranoTro Network and Workstation Audit"
                        Form.CurrentRegisteredProduct = RegistrationManagement.RegisteredProduct.NetworkWorkstationAudit

                End Select

                ' The dialog is modal, so the refresh below runs only after it closes, whatever
                ' the user did in it.
                Form.ShowDialog()

                'Reload the plugin list.
                Call currentPlugin.InitializePlugin()

                ' The plugin is reinitialised before LoadPlugins rebuilds the list, so the list
                ' reflects the plugin's state after registration.
                Call LoadPlugins()

                ' This tests the current registration state, not a change in it, so an already
                ' registered plugin also shows the success balloon.
                If RegistrationManagement.GetRegistered(Form.CurrentRegisteredProduct) = True Then
                    frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have successfully registered the " & currentPlugin.PluginName & ".", "Registration Successful", 15000)
                End If

            End If

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region "Tree 13 - Event Log"

    ''' <summary>
    ''' As with the other option checkboxes, the change is only marked pending by enabling Apply.
    ''' </summary>
    Private Sub chkEventLog_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkEventLog.CheckedChanged

        'Enable applying the settings.
        CurrentParent.btnApply.Enabled = True

    End Sub

#End Region

#End Region

End Class
