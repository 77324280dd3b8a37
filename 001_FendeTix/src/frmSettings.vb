' A settings dialog that copies four shared settings into its controls on load and keeps Apply
' disabled until the user edits one of them. Apply writes the control values back to the shared
' settings and persists them with SaveSettings. OK runs Apply and then closes the dialog. Cancel
' closes it without writing anything. The remaining buttons open other dialogs modally, and the
' update check can start a download and close the main form.
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Components.WebServicesLayer
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Components.Databases
Public Class frmSettings
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub frmOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCompanyName.Text = ClientProperties.Client_CompanyName
        chkNewlySubmitted.Checked = UseBoldForSubmittedItems
        chkForUpdates.Checked = Settings_CheckForUpdatesAutomatically
        chkTabTitles.Checked = UseDocumentTitlesForTabs
        ' Apply is disabled after the controls are filled because setting Text above can raise
        ' TextChanged, and the change handlers enable Apply. Moving this line earlier would leave
        ' Apply enabled with nothing edited.
        btnApply.Enabled = False
    End Sub
    Private Sub txtHost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub
    Private Sub txtDefaultUserName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub
    Private Sub txtDefaultPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub
    ''' <summary>
    ''' Copies every control value back to its shared setting before calling SaveSettings, so the
    ''' values written are the ones shown. Apply is then disabled until the next edit raises a
    ''' change handler.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Cursor.Current = Cursors.WaitCursor
        ClientProperties.Client_CompanyName = txtCompanyName.Text
        UseBoldForSubmittedItems = chkNewlySubmitted.Checked
        Settings_CheckForUpdatesAutomatically = chkForUpdates.Checked
        UseDocumentTitlesForTabs = chkTabTitles.Checked
        SaveSettings()
        btnApply.Enabled = False
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' OK always goes through Apply, even when Apply is disabled, so SaveSettings runs on every
        ' OK and not only after an edit.
        btnApply_Click(Me, New System.EventArgs)
        Me.Close()
    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without copying the controls back. Anything already committed with Apply stays
        ' saved.
        Me.Close()
    End Sub
    Private Sub btnAdvanced_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cursor.Current = Cursors.WaitCursor
        Dim theSettings As New frmConnectionSettings
        theSettings.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnConfigSendTo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigSendTo.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmSettings As New frmConfigMenus
        frmSettings.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub chkAutoConnect_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        btnApply.Enabled = True
    End Sub
    ''' <summary>
    ''' Runs the same update sequence as btnCheckForUpdates_Click_1 below.
    ''' </summary>
    Private Sub btnCheckForUpdates_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim theForm As New frmUpdate
        theForm.CurrentWebService = Services.DraderelService
        theForm.CurrentProductName = Application.ProductName
        theForm.CurrentProductVersion = Application.ProductVersion
        theForm.CurrentUpdateGUID = AssemblyGUID
        theForm.CurrentProductInstallationHistory = CurrentInstallationHistory
        Dim theResult As DialogResult = theForm.ShowDialog
        If theResult = Windows.Forms.DialogResult.OK Then
            CurrentInstallationHistory.Add(theForm.CurrentProductUpdateName)
            Process.Start(theForm.CurrentDownloadPath)
            modForms.frmMain.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnCompanyInformation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCompanyInformation.Click
        Cursor.Current = Cursors.WaitCursor
        Dim theSetting As New frmIdentification
        theSetting.ShowDialog()
        ' Re-reads the shared company name after the identification dialog closes, so the textbox
        ' shows its current value. If the text differs, TextChanged fires and enables Apply.
        txtCompanyName.Text = ClientProperties.Client_CompanyName
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnConnectionSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConnectionSettings.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmSettings As New frmConnectionSettings
        frmSettings.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' This handler and the checkbox handlers below only enable Apply, so that the edit can be
    ''' committed.
    ''' </summary>
    Private Sub txtCompanyName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompanyName.TextChanged
        btnApply.Enabled = True
    End Sub
    Private Sub chkNewlySubmitted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNewlySubmitted.CheckedChanged
        Cursor.Current = Cursors.WaitCursor
        btnApply.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub chkForUpdates_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkForUpdates.CheckedChanged
        Cursor.Current = Cursors.WaitCursor
        btnApply.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' DoEvents lets pending window messages run before the wait cursor is shown. The update form
    ''' receives the web service, product name, version, assembly GUID and installation history.
    ''' Only an OK result has any effect: the update name is added to the installation history, the
    ''' download path is started through the shell, and the main form is closed. Any other result
    ''' changes nothing.
    ''' </summary>
    Private Sub btnCheckForUpdates_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckForUpdates.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim theForm As New frmUpdate
        theForm.CurrentWebService = Services.DraderelService
        theForm.CurrentProductName = Application.ProductName
        theForm.CurrentProductVersion = Application.ProductVersion
        theForm.CurrentUpdateGUID = AssemblyGUID
        theForm.CurrentProductInstallationHistory = CurrentInstallationHistory
        Dim theResult As DialogResult = theForm.ShowDialog
        If theResult = Windows.Forms.DialogResult.OK Then
            CurrentInstallationHistory.Add(theForm.CurrentProductUpdateName)
            Process.Start(theForm.CurrentDownloadPath)
            modForms.frmMain.Close()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Like the other checkbox handlers, this only marks the dialog as changed. The new tab-title
    ''' setting takes effect only after Apply or OK copies it back.
    ''' </summary>
    Private Sub chkTabTitles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTabTitles.CheckedChanged
        Cursor.Current = Cursors.WaitCursor
        btnApply.Enabled = True
        Cursor.Current = Cursors.Default
    End Sub
End Class
