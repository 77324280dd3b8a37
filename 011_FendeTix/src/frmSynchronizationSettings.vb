' Lets the user edit the Active Directory import settings, which are held in the shared Settings
' object of PluginActiveDirectoryIntegration. On load, LoadSettings copies each setting into its
' control, and OK copies them back through SaveSettings before closing the form. Cancel closes the
' form without saving. The security policy is the exception: its button writes the policy straight
' to Settings when the restrictions dialog returns OK, whichever button later closes this form.
Imports System.Windows.Forms
Imports FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration

Public Class frmSynchronizationSettings
    Inherits System.Windows.Forms.Form

    Sub LoadSettings()
        ' Each stored number is used as a list position, so the item order in these lists must
        ' match the stored values.
        lstUsername.SelectedIndex = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUsernameType
        lstDefaultUserType.SelectedIndex = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserAccountType
        ' One stored flag drives both check boxes as opposites.
        chkAuthActiveDirectory.Checked = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserAuthenticate
        chkAuthPassword.Checked = Not FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserAuthenticate
        txtDefaultPassword.Text = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserPassword
        txtSyncRate.Text = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportSyncRatePrimary
    End Sub
    ''' <summary>
    ''' Only chkAuthActiveDirectory is written back, because chkAuthPassword is rebuilt on load as
    ''' its opposite. The sync rate is stored as the box's text.
    ''' </summary>
    Sub SaveSettings()
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUsernameType = _
                lstUsername.SelectedIndex
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserAccountType = _
            lstDefaultUserType.SelectedIndex
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserAuthenticate = _
            chkAuthActiveDirectory.Checked
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportUserPassword = txtDefaultPassword.Text
        FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportSyncRatePrimary = _
            txtSyncRate.Text
    End Sub

    Private Sub frmSynchronizationSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting chkAuthPassword.Checked here raises CheckedChanged, which updates
        ' txtDefaultPassword.Enabled, but only when the loaded value differs from the current one.
        LoadSettings()
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Dim varCurrentPlugin As PluginActiveDirectoryIntegration
    Property CurrentPlugin() As PluginActiveDirectoryIntegration
        Get
            Return varCurrentPlugin
        End Get
        Set(ByVal Value As PluginActiveDirectoryIntegration)
            varCurrentPlugin = Value
        End Set
    End Property

    Private Sub chkAuthPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuthPassword.CheckedChanged
        ' The default password can be edited only while password authentication is chosen.
        txtDefaultPassword.Enabled = chkAuthPassword.Checked
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Settings are saved before DialogResult is set, because setting DialogResult closes the
        ' modal form.
        SaveSettings()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Steps the sync rate text up or down and never takes it below 1. For example, Up turns "5"
    ''' into "6" and an empty box into "1". Down turns "3" into "2" and turns "1", "0" or "1.5" into
    ''' "1". Any other non-numeric text is left as it is, and exceptions are swallowed.
    ''' </summary>
    Private Sub DraderelUpDown_OnValueChanged(ByVal UpDown As MagnoUp.UpDown) Handles DraderelUpDown.OnValueChanged

        Try

            Select Case UpDown

                Case MagnoUp.UpDown.Up


                        If IsNumeric(txtSyncRate.Text) Then
                            ' The numeric text is converted and added to 1, and the sum is
                            ' assigned back as text.
                            txtSyncRate.Text = txtSyncRate.Text + 1
                        Else
                            If txtSyncRate.Text.Trim.Length = 0 Then
                                txtSyncRate.Text = 1
                            End If
                        End If

                Case MagnoUp.UpDown.Down

                        If IsNumeric(txtSyncRate.Text) Then
                            ' Values below 2, including zero, negatives and fractions, are set to
                            ' 1.
                            If txtSyncRate.Text >= 2 Then
                                txtSyncRate.Text = txtSyncRate.Text - 1
                            Else
                                txtSyncRate.Text = 1
                            End If
                        Else
                            If txtSyncRate.Text.Trim.Length = 0 Then
                                txtSyncRate.Text = 1
                            End If
                        End If

            End Select

        Catch ex As Exception

        End Try

    End Sub

    Private Sub btnImportSecurityPolicy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImportSecurityPolicy.Click
        ' The wait cursor is shown until the dialog flow finishes.
        Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim dlgRestrictions As New RestrictionsDialog
        dlgRestrictions.CurrentSecurityPolicy = FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportSecurityPolicy
        ' This label is shown by the dialog in place of a single user's name.
        dlgRestrictions.CurrentUserName = "Imported Users"
        Dim results As DialogResult = dlgRestrictions.ShowDialog
        ' The policy is written only when the dialog returns OK, so cancelling that dialog keeps
        ' the stored policy.
        If results = Windows.Forms.DialogResult.OK Then
            FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.Settings_ImportSecurityPolicy = dlgRestrictions.CurrentSecurityPolicy()
        End If
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
End Class
