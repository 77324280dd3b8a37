' Shows a dialog that loads the RRN body, subject and enable flag from Collection when it opens.
' Clicking OK writes them back, calls ChangeNotSaved and closes the dialog; Cancel closes it
' without writing.
Imports FendeTix.DranoTro.Organization.modOrganization

Public Class frmConfigRRN

#Region "Procedures"

    Sub RetrieveSettings()
        ' The body is stored encoded, so it is decoded here and encoded again in SetSettings; the
        ' two calls must stay paired.
        txtRRNBody.Text = dtFunctions.DecodeString(Collection.Settings_RRN_Body)
        txtRRNSubject.Text = Collection.Settings_RRN_Summary
        chkRRNEnable.Checked = Collection.Settings_RRN_Enable
    End Sub

    Sub SetSettings()
        Collection.Settings_RRN_Body = dtFunctions.EncodeString(txtRRNBody.Text)
        Collection.Settings_RRN_Summary = txtRRNSubject.Text
        Collection.Settings_RRN_Enable = chkRRNEnable.Checked
    End Sub

    Sub OK()
        Call SetSettings()
        ChangeNotSaved()
        ' Assigning DialogResult closes the form when it is shown modally.
        Me.DialogResult = MsgBoxResult.Ok
    End Sub

#End Region


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub chkRRNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRRNEnable.CheckedChanged
        ' This also fires during load if RetrieveSettings changes the box's state, so the panel
        ' matches the stored flag.
        pnlRRN.Enabled = chkRRNEnable.Checked
    End Sub

    Private Sub frmConfigRRN_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RetrieveSettings()

        dtFunctions.SetFormLocation(Me)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call OK()
    End Sub
End Class
