' Builds the settings page from the current server session, lets the user edit it, and writes the
' edited values back. LoadSettings copies session values into the controls, then fills the
' user-defined field, automation and plugin lists through the helper loaders. Edits raise
' TextChanged or CheckedChanged handlers that enable the parent form's Apply button. Apply copies
' the controls back into CurrentSession, saves through SettingsManagement, notifies a primary
' instance if one is running, and disables Apply again. The database configuration control is
' created at load time, and its change event reruns LoadSettings. The user-field list rows carry
' their FieldDefinition in Tag, and the add, edit and remove handlers rely on that.
#Region "Namespace Imports"

Imports FendeTix.DranoTro.Session.Server
Imports FendeTix.DranoTro.Components

#End Region

Partial Public Class ctrlSettings
    Inherits UserControl

#Region "Property: CurrentParent"
    ''' <summary>
    ''' Returns the hosting form as frmSettings, or Nothing when there is no parent form. If the
    ''' parent is some other form type, the implicit conversion throws and the Catch turns that into
    ''' Nothing. Every caller that reaches btnApply goes through this property.
    ''' </summary>
    Public ReadOnly Property CurrentParent() As frmSettings
        Get
            Try
                Return Me.ParentForm
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property
#End Region

#Region "Sub: LoadSettings (Overloads)"
    ''' <summary>
    ''' Loads the settings from the Server Object Model (SOM)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub LoadSettings()
        ' With Resume Next, a failing assignment is skipped and loading goes on with the next
        ' line, so one bad value cannot stop the rest of the page from filling. The Apply button
        ' is disabled at the very end because the assignments above raise TextChanged and
        ' CheckedChanged handlers, and those enable it. If CurrentParent is Nothing, that final
        ' line fails and is skipped too.
        On Error Resume Next

        'Load the settings into place

        ' In this subroutine we retrieve the most current settings from the 
        ' active server class (Server.CurrentSession) and load them into their
        ' appropriate fields.

        'Server Options
        chkMinimizeToTray.Checked = CurrentSession.Settings_MinimizeToTrayStartup
        chkStartServer.Checked = CurrentSession.Settings_StartServerStartup
        chkStartupSecurity.Checked = CurrentSession.Settings_StartupSecurity
        chkLockServer.Checked = CurrentSession.Settings_LockServer
        chkEventLog.Checked = CurrentSession.Settings_UseWindowsEventLog
        'Ports
        txtAuxPort.Text = CurrentSession.Settings_AuxiliarTCPipPort
        ' Ports are shown as text. Apply compares this text with the stored value to decide
        ' whether to warn that a restart is needed.
        txtDefaultPort.Text = CurrentSession.Settings_DefaultTCPipPort
        txtWebClient.Text = CurrentSession.Settings_WebClientTCPipPort
        'Organization Profile
        txtCompany.Text = CurrentSession.Organization_Name
        txtName.Text = CurrentSession.Organization_ServerName
        txtDescription.Text = CurrentSession.Organization_Description
        txtStreet1.Text = CurrentSession.Organization_Street1
        txtStreet2.Text = CurrentSession.Organization_Street2
        txtCity.Text = CurrentSession.Organization_City
        txtState.Text = CurrentSession.Organization_State
        txtZipCode.Text = CurrentSession.Organization_Zip
        txtCountry.Text = CurrentSession.Organization_Country
        txtPhone.Text = CurrentSession.Organization_Phone1

        'For updates
        chkForUpdates.Checked = CurrentSession.Settings_CheckForUpdatesAutomatically
        chkTipOfTheDay.Checked = CurrentSession.Settings_TipOfTheDay

        'Auto backups
        chkAutoBackupEnable.Checked = CurrentSession.Settings_AutoBackupEnable
        txtAutoBackupMax.Text = CurrentSession.Settings_AutoBackupMaxCount
        txtAutoBackupPath.Text = CurrentSession.Settings_AutoBackupPath

        'Plugins
        chkEnablePlugins.Checked = CurrentSession.GetSettings(chkEnablePlugins.Name, True)

        'IDs
        txtIDWorkOrders.Text = CurrentSession.Settings_DefaultWorkOrderID
        txtIDKnowledgebase.Text = CurrentSession.settings_DefaultKnowledgeBaseID
        txtIDAssets.Text = CurrentSession.Settings_DefaultAssetID
        txtAttachmentsPath.Text = CurrentSession.Settings_AttachmentsSavePath
        chkDontRemindPluginExpiry.Checked = CurrentSession.Settings_DontShowPluginExiry

        'User Fields
        lstUserFields.Items.Clear()

        'Load the user fields
        LoadUserDefinedFields(TheObjectType.WorkOrder)
        LoadUserDefinedFields(TheObjectType.WorkOrder)
        LoadUserDefinedFields(TheObjectType.KnowledgeBase)
        LoadUserDefinedFields(TheObjectType.Asset)
        LoadUserDefinedFields(TheObjectType.Asset)

        'Load Automations
        LoadAutomationEntries()

        'Load plugins
        LoadPlugins()

        'Render the notifications
        Me.ConfigureNotificationsManagementControl.RenderRunningNotifications(TheNotificationType.WebNotifications)

        'Disable the apply button
        CurrentParent.btnApply.Enabled = False

    End Sub

#End Region

#Region "Sub: LoadUserDefinedFields"
    ''' <summary>
    ''' Appends one row to lstUserFields for each field of the given object type whose
    ''' Field_IsUserDefined is True. It never clears the list, so LoadSettings clears it before the
    ''' calls. Fields that are not user-defined are left out.
    ''' </summary>
    Public Sub LoadUserDefinedFields(ByVal ObjectType As TheObjectType)

        ' Loads the cached user-defined fields into the listview
        Dim objFields As Fields.FieldDefinitionCollection
        ' The cache lookup can give Nothing, for example when no fields are cached for this type.
        ' The check below then leaves the list unchanged.
        objFields = FieldManagement.CachedObjects(ObjectType)

        Dim newItem As ListViewItem
        Dim objField As Fields.FieldDefinition

        'Make sure something was returned
        If objFields Is Nothing = False Then

            For Each objField In objFields

                'Check if the field is user-defined
                If objField.Field_IsUserDefined = True Then

                    'Add a new item to the listview
                    newItem = New ListViewItem
                    ' Row layout is fixed: Text holds the name, SubItems(1) the data type label
                    ' and SubItems(2) the object type label. btnUserFieldEdit_Click rewrites the
                    ' row by these indexes, and btnUserFieldAdd_Click builds the same shape.
                    newItem.Text = objField.Field_Name
                    newItem.SubItems.Add(FormatUserDefinedFieldDataType(objField.Field_DataType))
                    newItem.SubItems.Add(FormatUserDefinedFieldObjectType(objField.Field_ObjectType))
                    newItem.Tag = objField 'associates the field definition with this row

                    lstUserFields.Items.Add(newItem)

                End If

            Next

        End If

    End Sub
#End Region

#Region "Sub: LoadAutomationEntries"
    ''' <summary>
    ''' Rebuilds lstAutomations from CurrentSession.AutomationRules, one entry per rule, and also
    ''' restores the enable checkbox. It clears the list first, so calling it again does not
    ''' duplicate entries.
    ''' </summary>
    Public Sub LoadAutomationEntries()
        'Retrieve a list of automation entries from the AutomationRules collection
        Dim objAutomation As Rule
        Dim lstAuto As MagnoListBoxItem

        ' The automation enable flag is loaded here rather than in LoadSettings, so any caller of
        ' this method also refreshes the checkbox.
        chkAutomationEnable.Checked = CurrentSession.Settings_AutomationEnabled

        lstAutomations.Items.Clear()

        'Loop through each automation entry in the AutomationRules collection
        For Each objAutomation In CurrentSession.AutomationRules.Items
            lstAuto = New MagnoListBoxItem(objAutomation.RuleName, objAutomation.RuleName)
            lstAutomations.Items.Add(lstAuto)
        Next

        'Display a tip if necessary
        If lstAutomations.Items.Count = 0 Then
            ' The tip panel shows only when there are no rules at all. With one or more rules it
            ' is hidden.
            pnlAutomationTip.Visible = True
        Else
            pnlAutomationTip.Visible = False
        End If

    End Sub
#End Region

#Region "Sub: LoadPlugins"
    ''' <summary>
    ''' Rebuilds the plugin list from CurrentLoadedPlugins. Each row shows the name, marked if the
    ''' trial has expired, then Enabled or Disabled, then the version, and its Tag holds the Plugin
    ''' object.
    ''' </summary>
    Public Sub LoadPlugins()

        ' Renders the icons list
        imgContainer.ConvertItemsToImageList(imgList, True)
        ' The image list is regenerated from imgContainer on every reload, before the rows that
        ' refer to it by index are added.
        lstPlugins.SmallImageList = imgList

        lstPlugins.Items.Clear()

        'Disable all the plugin buttons
        btnPluginConfigure.Enabled = False
        ' Clearing the list also clears any selection, so the buttons that act on a selected
        ' plugin start out disabled.
        btnPluginEnable.Enabled = False
        btnPluginRegister.Enabled = False
        btnPluginUpdates.Enabled = False

        Dim newItem As ListViewItem

        ' Any exception while building the rows is caught and ignored. The list then keeps
        ' whatever rows were added before the failure.
        Try

            Dim strKey As String
            Dim objPlugin As Plugin

            'Start looping through the plugins
            For Each strKey In CurrentLoadedPlugins.Keys

                objPlugin = CurrentLoadedPlugins.Item(strKey)

                'Add items to the listview
                newItem = New ListViewItem
                newItem.Text = objPlugin.PluginName
                newItem.Tag = objPlugin
                ' Every plugin uses the first image of imgList, whatever the plugin is.
                newItem.ImageIndex = 0
                ' The suffix changes only the displayed text. The Tag still holds the Plugin, so
                ' code that needs the name should read it from the Tag.
                If objPlugin.PluginExpired = True Then
                    newItem.Text &= " (Trial Expired)"
                End If

                'SubItem 1
                If objPlugin.PluginEnabled = True Then
                    ' SubItems(1) is the enabled state as text and SubItems(2) is the version.
                    newItem.SubItems.Add("Enabled")
                Else
                    newItem.SubItems.Add("Disabled")
                End If

                'SubItem 2
                newItem.SubItems.Add(objPlugin.PluginVersion)

                'Add the plugin to the listview of plugins
                lstPlugins.Items.Add(newItem)

            Next

        Catch ex As Exception

        End Try

    End Sub
#End Region

#Region "Sub: Apply (Settings are saved)"
    ''' <summary>
    ''' Copies every control back into CurrentSession, then saves the web client page, then calls
    ''' Settings_SaveNow, then notifies other instances. ApplyToOtherInstances builds its URL from
    ''' Settings_DefaultTCPipPort, so the port must be stored before that call. An exception here
    ''' stops the remaining steps, and OK then never closes the form.
    ''' </summary>
    Public Sub Apply()

        'Here we decide to save the settings
        'Save them to the database
        'Tell all other running instances of DranoTro
        '  to reload THEIR settings
        CurrentSession.Settings_MinimizeToTrayStartup = chkMinimizeToTray.Checked
        CurrentSession.Settings_StartServerStartup = chkStartServer.Checked
        CurrentSession.Settings_StartupSecurity = chkStartupSecurity.Checked
        ' The lock flag is stored only while startup security is on; otherwise it is forced to
        ' False. This matches chkStartupSecurity_CheckedChanged, which clears and disables
        ' chkLockServer.
        If chkStartupSecurity.Checked = True Then
            CurrentSession.Settings_LockServer = chkLockServer.Checked
        Else
            CurrentSession.Settings_LockServer = False
        End If
        CurrentSession.Settings_AutomationEnabled = chkAutomationEnable.Checked

        If chkAutomationEnable.Checked = False Then
            ' Automation_Run is the text ctrlSettings_Load shows in lblAutomationRun. Turning
            ' automation off overwrites it so the label no longer shows a run time.
            CurrentSession.SetSettings("Automation_Run", "Automation and notification subsystems disabled")
        End If

        ' The control's Name is the settings key here and in LoadSettings, where the default is
        ' True. Renaming the checkbox would make both read and write a different key.
        CurrentSession.SetSettings(chkEnablePlugins.Name, chkEnablePlugins.Checked)
        CurrentSession.Settings_CheckForUpdatesAutomatically = chkForUpdates.Checked

        'Save the organization information info
        CurrentSession.Organization_Name = txtCompany.Text
        CurrentSession.Organization_Description = txtDescription.Text
        CurrentSession.Organization_Street1 = txtStreet1.Text
        CurrentSession.Organization_Street2 = txtStreet2.Text
        CurrentSession.Organization_City = txtCity.Text
        CurrentSession.Organization_State = txtState.Text
        CurrentSession.Organization_Zip = txtZipCode.Text
        CurrentSession.Organization_Country = txtCountry.Text
        CurrentSession.Organization_ServerName = txtName.Text
        CurrentSession.Organization_Phone1 = txtPhone.Text

        'Save other items
        CurrentSession.Settings_TipOfTheDay = chkTipOfTheDay.Checked

        'Auto backups
        CurrentSession.Settings_AutoBackupEnable = chkAutoBackupEnable.Checked
        CurrentSession.Settings_AutoBackupMaxCount = txtAutoBackupMax.Text
        CurrentSession.Settings_AutoBackupPath = txtAutoBackupPath.Text

        CurrentSession.Settings_UseWindowsEventLog = chkEventLog.Checked
        CurrentSession.Settings_DontShowPluginExiry = chkDontRemindPluginExpiry.Checked

        'Ports
        If CurrentSession.Settings_AuxiliarTCPipPort <> txtAuxPort.Text Then

            ' The comparison needs the stored value from before the change, so it must stay ahead
            ' of the assignments below. Because of the ElseIf chain the warning appears at most
            ' once: if the aux port and the default port both change, only the first branch runs.
            MessageBox.Show("In order for some changes to take effect, you will have to exit the DranoTro Server software and then restart it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ElseIf CurrentSession.Settings_DefaultTCPipPort <> txtDefaultPort.Text Then

            MessageBox.Show("In order for some changes to take effect, you will have to exit the DranoTro Server software and then restart it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        ElseIf CurrentSession.Settings_WebClientTCPipPort <> txtWebClient.Text Then

            MessageBox.Show("In order for some changes to take effect, you will have to exit the DranoTro Server software and then restart it.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If

        'Save the new port settings
        CurrentSession.Settings_AuxiliarTCPipPort = txtAuxPort.Text
        ' These are stored after the warning check, whether or not anything changed.
        CurrentSession.Settings_DefaultTCPipPort = txtDefaultPort.Text
        CurrentSession.Settings_WebClientTCPipPort = txtWebClient.Text

        'Save the default ID settings
        CurrentSession.Settings_DefaultWorkOrderID = txtIDWorkOrders.Text
        CurrentSession.settings_DefaultKnowledgeBaseID = txtIDKnowledgebase.Text
        CurrentSession.Settings_DefaultAssetID = txtIDAssets.Text

        CurrentSession.Settings_AttachmentsSavePath = txtAttachmentsPath.Text

        'Save the web client settings
        Me.SettingsWebClientControl.SaveSettings()

        'Save the new settings
        SettingsManagement.Settings_SaveNow()

        'Apply the settings to other instances
        ApplyToOtherInstances()

        'Disable the apply button
        CurrentParent.btnApply.Enabled = False
    End Sub
#End Region

#Region "Sub: OK"
    ''' <summary>
    ''' Saves first, then closes the parent form. If CurrentParent is Nothing, the Close call fails
    ''' after the settings are already saved.
    ''' </summary>
    Public Sub OK()
        'Saves and closes the control
        Apply()
        CurrentParent.Close()
    End Sub
#End Region

#Region "Sub: ApplyToOtherInstances (Applies settings to other DranoTro instances connected to DB)"
    ''' <summary>
    ''' Runs only in a second instance. The primary is reached over SOAP on localhost, with a URL
    ''' built from the default port Apply has just stored and the DranoTro.soap path. Exceptions
    ''' are swallowed silently; the error box appears only when IsConnected returns False.
    ''' </summary>
    Public Sub ApplyToOtherInstances()
        'Only notify the main server instance that the preferences have been updated
        Try
            If DranoTro.Session.Server.IsSecondInstance Then

                ' A fresh service object replaces the shared WebServicesLayer.Services.Service on
                ' every call, so other code using that shared service afterwards sees this
                ' localhost endpoint.
                DranoTro.Components.WebServicesLayer.Services.Service = New DranoTro.Components.Services.Server.ServerComponentService
                DranoTro.Components.WebServicesLayer.Services.Service.Url = "http://localhost:" & DranoTro.Session.Server.CurrentSession.Settings_DefaultTCPipPort & "/DranoTro.soap"

                Dim connected As Boolean
                connected = DranoTro.Components.WebServicesLayer.Services.Service.IsConnected()
                If Not connected Then
                    'Couldn't connect to the webservice
                    MessageBox.Show("Unable to apply these settings to the primary instance.  You may need to stop or exit the primary server instance for these settings to take effect.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    'Update the settings
                    DranoTro.Components.WebServicesLayer.Services.Service.RefreshSettings()
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Control Level Event Handlers"
    ''' <summary>
    ''' Apply is enabled and the password button follows the checkbox. Unchecking also clears and
    ''' disables chkLockServer, keeping the rule that locking needs startup security.
    ''' </summary>
    Private Sub chkStartupSecurity_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartupSecurity.CheckedChanged
        CurrentParent.btnApply.Enabled = True
        btnSetPassword.Enabled = chkStartupSecurity.Checked

        'disallow people from also locking the server
        'IF they choose to disable strtup security
        If chkStartupSecurity.Checked = False Then
            ' Setting Checked raises chkLockServer_CheckedChanged, which enables Apply as well.
            chkLockServer.Checked = False
        End If

        'Allow the user to also lock the server if
        'Startup security is enabled.  This cannot
        'be enabled if the startup security feature
        'is not enabled.
        chkLockServer.Enabled = chkStartupSecurity.Checked
    End Sub

    ''' <summary>
    ''' Runs once when the control loads. It builds the database configuration control in code,
    ''' docks it into pnlDbConfig and subscribes to its two events, so reloads and backups on that
    ''' page reach this control.
    ''' </summary>
    Private Sub ctrlSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        imgContainer.ConvertItemsToImageList(imgList, True)
        Dim ctrlDatabaseConfig As New FendeTix.ctrlDatabaseConfig
        ctrlDatabaseConfig.Dock = DockStyle.Fill
        ' OnSettingsChanged leads to a full LoadSettings, and OnBackupRaised switches the tree to
        ' the backup page.
        AddHandler ctrlDatabaseConfig.OnSettingsChanged, AddressOf DatabaseConfig_OnSettingsChanged
        AddHandler ctrlDatabaseConfig.OnBackupRaised, AddressOf DatabaseConfig_OnBackupRaised
        pnlDbConfig.Controls.Add(ctrlDatabaseConfig)

        'Initialize the web client configuration control
        Me.SettingsWebClientControl.CurrentParentControl = Me

        'Style the database configuration control
        ctrlDatabaseConfig.BackColor = ColorScheme.Color_SubColor

        'Determine the next automation run
        lblAutomationRun.Text = CurrentSession.GetSettings("Automation_Run", "Unable to determine next automation run.")
    End Sub

    'The user-defined field list shows a field's data type and object type with the names the
    'field dialog (frmUserDefinedFieldAddEdit) offers for them.
    Private Function FormatUserDefinedFieldDataType(ByVal DataType As Fields.FieldDataType) As String
        ' The label is picked by the enum's numeric value. For example, a value of 4 gives
        ' "Date/Time", while 12 or more, or a negative value, falls through to the enum member
        ' name.
        Dim Names() As String = {"Text", "List", "Number", "Currency", "Date/Time", "Knowledge Base Lookup", "User Lookup", "Asset Lookup", "Department Lookup", "Location Lookup", "Product Lookup", "Company Lookup"}
        ' And evaluates both sides here, which is harmless because both are plain comparisons.
        If DataType >= 0 And DataType < Names.Length Then Return Names(DataType)
        Return DataType.ToString
    End Function

    Private Function FormatUserDefinedFieldObjectType(ByVal ObjectType As TheObjectType) As String
        ' Only the five listed object types get a friendly label. Any other type, such as
        ' WorkOrderStatus, is shown by its enum name.
        Select Case ObjectType
            Case TheObjectType.WorkOrder : Return "Work Orders"
            Case TheObjectType.User : Return "Users"
            Case TheObjectType.Company : Return "Companies"
            Case TheObjectType.KnowledgeBase : Return "Knowledge Base"
            Case TheObjectType.Asset : Return "Assets"
        End Select
        Return ObjectType.ToString
    End Function

    'Called when the database settings change or a restore completes: the pages are reloaded
    'from the database now in use.
    Private Sub DatabaseConfig_OnSettingsChanged()
        ' Reloads every page from the session, which also clears and refills the user-field,
        ' automation and plugin lists. Any unapplied edits in the controls are overwritten.
        LoadSettings()
    End Sub

    'Called when a database backup has occured via this user-control
    Private Sub DatabaseConfig_OnBackupRaised()

        ' DoEvents lets pending UI messages run before the wait cursor is set and the tree is
        ' searched.
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor

        If CurrentParent Is Nothing = False Then
            Dim objNode As TreeNode
            ' Only second-level nodes are checked, and by their exact display text. Renaming the
            ' node breaks the jump, and if several match, the last one is selected.
            For Each objNode In CurrentParent.lstSettings.Nodes

                Dim objSubNode As TreeNode
                For Each objSubNode In objNode.Nodes

                    'Select the backup and restore page
                    If objSubNode.Text = "Backup & Restore" Then
                        ' Selecting the node lets frmSettings react to the selection change.
                        CurrentParent.lstSettings.SelectedNode = objSubNode
                    End If

                Next

            Next
        End If

        Me.Cursor = Cursors.Default
    End Sub
#End Region

#Region "TCP/IP Settings"
    Private Sub btnTCPDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTCPDefault.Click
        ' Only Yes changes anything. The new values stay in the text boxes until Apply or OK
        ' stores them.
        Select Case MessageBox.Show("Are you sure you'd like to reset the current TCP/IP settings to their default values?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            Case DialogResult.Yes
                ' Each assignment raises the matching TextChanged handler, so Apply becomes
                ' enabled.
                txtWebClient.Text = "80"
                txtAuxPort.Text = "1989"
                txtDefaultPort.Text = "1988"
            Case DialogResult.No
        End Select
    End Sub
#End Region

#Region "Startup Security"
    ''' <summary>
    ''' Works only while startup security is checked and the button is enabled. Those two states are
    ''' kept together by chkStartupSecurity_CheckedChanged.
    ''' </summary>
    Private Sub btnSetPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetPassword.Click

        'Decide what to do at this stage
        'Show a password entry form.
        If chkStartupSecurity.Checked = True Then
            If btnSetPassword.Enabled = True Then
                Cursor.Current = Cursors.WaitCursor

                Dim frmPassword As New frmSetPassword
                Dim DialogResult As DialogResult

                ' The dialog's result decides the checkbox state. Any result other than OK or
                ' Cancel leaves everything as it was.
                DialogResult = frmPassword.ShowDialog()

                ' On OK the password goes straight into CurrentSession, before Apply runs. On
                ' Cancel the checkbox is unchecked, which through CheckedChanged disables this
                ' button and the lock option.
                If DialogResult = Windows.Forms.DialogResult.OK Then

                    'Password was set
                    chkStartupSecurity.Checked = True

                    'Save the password into our session
                    CurrentSession.Organization_Password = frmPassword.Password

                ElseIf DialogResult = Windows.Forms.DialogResult.Cancel Then

                    'Password was not set
                    'And startp security was not enabled.
                    chkStartupSecurity.Checked = False

                End If

                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub
#End Region

#Region "Client Interface Settings"
    ''' <summary>
    ''' These plain option handlers only enable Apply. Unlike the guarded handlers further down,
    ''' they do not check CurrentParent for Nothing.
    ''' </summary>
    Private Sub chkMinimizeToTray_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMinimizeToTray.CheckedChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub chkStartServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStartServer.CheckedChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub chkTipOfTheDay_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTipOfTheDay.CheckedChanged
        CurrentParent.btnApply.Enabled = True
    End Sub
#End Region

#Region "Organization Profile"
    Private Sub chkLockServer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLockServer.CheckedChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDescription.TextChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtStreet1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStreet1.TextChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtStreet2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStreet2.TextChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtZipCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtZipCode.TextChanged
        CurrentParent.btnApply.Enabled = True
    End Sub

    Private Sub txtCountry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCountry.TextChanged
        ' The Nothing check lets this run safely when no frmSettings hosts the control.
        If CurrentParent Is Nothing = False Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhone.TextChanged
        If CurrentParent Is Nothing = False Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub lstStates_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If CurrentParent Is Nothing = False Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
#End Region

#Region "Port Settings (TCPIP)"
    Private Sub txtDefaultPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDefaultPort.TextChanged
        If CurrentParent Is Nothing = False Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    Private Sub txtAuxPort_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAuxPort.TextChanged
        If CurrentParent Is Nothing = False Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Same Apply-enabling rule as the other port boxes.
    ''' </summary>
    Private Sub txtWebClient_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWebClient.TextChanged
        If CurrentParent Is Nothing = False Then
            CurrentParent.btnApply.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' This duplicates btnSetPassword_Click so that checking the box asks for a password at once.
    ''' The Checked value read here is the new one, because CheckedChanged has already run and
    ''' enabled btnSetPassword. Unchecking opens no dialog.
    ''' </summary>
    Private Sub chkStartupSecurity_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStartupSecurity.Click

        'Decide what to do at this stage
        'Show a password entry form.
        If chkStartupSecurity.Checked = True Then
            ' Cancelling the dialog unchecks the box again, so startup security cannot stay on
            ' without a password being set here.
            If btnSetPassword.Enabled = True Then
                Cursor.Current = Cursors.WaitCursor

                Dim frmPassword As New frmSetPassword
                Dim DialogResult As DialogResult

                DialogResult = frmPassword.ShowDialog()

                If DialogResult = Windows.Forms.DialogResult.OK Then

                    'Password was set
                    chkStartupSecurity.Checked = True

                    'Save the password into our session
                    CurrentSession.Organization_Password = frmPassword.Password

                ElseIf DialogResult = Windows.Forms.DialogResult.Cancel Then

                    'Password was not set
                    'And startp security was not enabled.
                    chkStartupSecurity.Checked = False

                End If

                Cursor.Current = Cursors.Default
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the field dialog in Add mode and, on OK, adds a row shaped like those from
    ''' LoadUserDefinedFields, with the dialog's field definition as Tag.
    ''' </summary>
    Private Sub btnUserFieldAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserFieldAdd.Click

        Cursor.Current = Cursors.WaitCursor

        Dim dlgFieldDefinition As New frmUserDefinedFieldAddEdit
        dlgFieldDefinition.CurrentMode = TheCurrentMode.Add

        Dim DialogResult As DialogResult
        DialogResult = dlgFieldDefinition.ShowDialog()

        'Check if something was added!
        Dim newItem As ListViewItem
        ' On Cancel or any other result, no row is added.
        If DialogResult = Windows.Forms.DialogResult.OK Then

            newItem = New ListViewItem
            newItem.Text = dlgFieldDefinition.CurrentFieldDefinition.Field_Name
            newItem.SubItems.Add(FormatUserDefinedFieldDataType(dlgFieldDefinition.CurrentFieldDefinition.Field_DataType))
            newItem.SubItems.Add(FormatUserDefinedFieldObjectType(dlgFieldDefinition.CurrentFieldDefinition.Field_ObjectType))
            newItem.Tag = dlgFieldDefinition.CurrentFieldDefinition
            lstUserFields.Items.Add(newItem)

        End If

        Cursor.Current = Cursors.Default

    End Sub

    'Called when the list is double clicked
    Private Sub lstUserFields_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUserFields.DoubleClick
        ' Reuses the edit handler, which checks for exactly one selected row itself, so a
        ' double-click on empty space does nothing.
        btnUserFieldEdit_Click(sender, e)
    End Sub

    'Called when the user selects a different item in the userfields list
    Private Sub lstUserFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUserFields.SelectedIndexChanged
        ' Edit, remove and export need exactly one selected row. Import is enabled in both
        ' branches.
        If lstUserFields.SelectedItems.Count = 1 Then
            btnUserFieldEdit.Enabled = True
            btnUserFieldRemove.Enabled = True
            btnImport.Enabled = True
            btnExport.Enabled = True
        Else
            btnUserFieldEdit.Enabled = False
            btnUserFieldRemove.Enabled = False
            btnImport.Enabled = True
            btnExport.Enabled = False
        End If
    End Sub

    Private Sub lstUserFields_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstUserFields.ColumnClick
        SortColumn(e.Column, sender, True)
    End Sub

    ''' <summary>
    ''' Edits only the single selected row. The dialog gets the FieldDefinition from Tag, and fields
    ''' that are not user-defined get a warning instead of the dialog.
    ''' </summary>
    Private Sub btnUserFieldEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserFieldEdit.Click

        Cursor.Current = Cursors.WaitCursor

        If lstUserFields.SelectedItems.Count = 1 Then

            Dim selectedItem As ListViewItem = lstUserFields.SelectedItems(0)
            Dim objField As Fields.FieldDefinition = selectedItem.Tag

            Dim dlgEditField As New frmUserDefinedFieldAddEdit
            dlgEditField.CurrentMode = TheCurrentMode.Edit
            dlgEditField.CurrentFieldDefinition = objField

            ' A row whose Tag is not a FieldDefinition would fail here, which is why every path
            ' that adds rows stores the definition in Tag.
            If dlgEditField.CurrentFieldDefinition.Field_IsUserDefined = True Then

                Dim DialogResult As DialogResult
                DialogResult = dlgEditField.ShowDialog()
                If DialogResult = Windows.Forms.DialogResult.OK Then

                    ' The row is refreshed from the dialog's definition, and Tag is replaced too,
                    ' so later edits and removals see the updated object.
                    lstUserFields.SelectedItems(0).Text = dlgEditField.CurrentFieldDefinition.Field_Name
                    lstUserFields.SelectedItems(0).SubItems(1).Text = FormatUserDefinedFieldDataType(dlgEditField.CurrentFieldDefinition.Field_DataType)
                    lstUserFields.SelectedItems(0).SubItems(2).Text = FormatUserDefinedFieldObjectType(dlgEditField.CurrentFieldDefinition.Field_ObjectType)
                    lstUserFields.SelectedItems(0).Tag = dlgEditField.CurrentFieldDefinition

                End If

            Else

                'Show a tip about editing default fields
                MessageBox.Show("In this build, you can only modify existing user-defined fields.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If

        End If

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Removes the selected field through FieldManagement after confirmation. The row is deleted
    ''' only when Field_Remove reports success.
    ''' </summary>
    Private Sub btnUserFieldRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserFieldRemove.Click

        Cursor.Current = Cursors.WaitCursor

        If lstUserFields.SelectedItems.Count = 1 Then

            ' Any answer but Yes jumps to Out, so the cursor is still restored on the way out.
            Select Case (MessageBox.Show("Are you sure you'd like to remove the selected user-defined field?  Doing so will cause any work orders which rely on this field to lose its specified information.", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question))
                Case Windows.Forms.DialogResult.Yes
                Case Windows.Forms.DialogResult.No
                    GoTo Out
                Case Else
                    GoTo Out
            End Select

            Dim objItem As ListViewItem = lstUserFields.SelectedItems(0)
            Dim objField As Fields.FieldDefinition = objItem.Tag

            If objField Is Nothing = False Then

                Dim blnRemoved As Boolean
                ' The field is found by its reference name and object type, not by the displayed
                ' name.
                blnRemoved = FieldManagement.Field_Remove(objField.Field_ReferenceName, objField.Field_ObjectType)
                If blnRemoved = True Then

                    'Removed the field from the system
                    'remove the list item from the listview
                    lstUserFields.Items.Remove(lstUserFields.SelectedItems(0))

                Else

                    ' On failure the row stays, so the list still matches what FieldManagement
                    ' holds.
                    MessageBox.Show("Unable to remove the selected item.  It is recommended that you exit the DranoTro Server Control Panel and try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            End If

        End If

        'Using goto reduces the amount of code being written
Out:    Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Opens the collection editor for work order statuses. The dialog result is ignored, and
    ''' nothing on this page is refreshed afterwards.
    ''' </summary>
    Private Sub btnConfigureStatuses_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigureStatuses.Click

        Cursor.Current = Cursors.WaitCursor

        Dim dlgStatuses As New frmCollectionManagement
        dlgStatuses.CurrentMode = TheObjectType.WorkOrderStatus
        dlgStatuses.ShowDialog()

        Cursor.Current = Cursors.Default

    End Sub
End Class
