''' <summary>
''' Edits the automatic requester notification settings on
''' FendeTix.DranoTro.Organization.Collection: Load copies the enabled flag, subject and body into
''' the controls, OK writes them back and closes, and Cancel closes without writing.
''' </summary>
Public Class frmConfigARN
    Inherits System.Windows.Forms.Form

#Region "DranoTro 2 Code"

    Private Sub chkARNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkARNEnable.CheckedChanged

        ' Keeps the panel tied to the checkbox; it runs only when Checked actually changes,
        ' including when Load sets it.
        pnlARN.Enabled = chkARNEnable.Checked

    End Sub

    Private Sub frmConfigARN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'load the current data into the fields
        txtARNBody.Text = DecodeString(FendeTix.DranoTro.Organization.Collection.Settings_AutomaticRequesterNotificationBody)
        txtARNSubject.Text = FendeTix.DranoTro.Organization.Collection.Settings_AutomaticRequesterNotificationSubject
        chkARNEnable.Checked = FendeTix.DranoTro.Organization.Collection.Settings_AutomaticRequesterNotificationEnabled

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        'accept data and close the window
        FendeTix.DranoTro.Organization.Collection.Settings_AutomaticRequesterNotificationEnabled = chkARNEnable.Checked
        ' The body is kept encoded, matching the DecodeString call in Load, so the two calls must
        ' stay paired.
        FendeTix.DranoTro.Organization.Collection.Settings_AutomaticRequesterNotificationBody = EncodeString(txtARNBody.Text)
        FendeTix.DranoTro.Organization.Collection.Settings_AutomaticRequesterNotificationSubject = txtARNSubject.Text

        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Nothing is written back, so edits made in the controls are discarded.
        Me.Close()

    End Sub

#End Region

End Class
