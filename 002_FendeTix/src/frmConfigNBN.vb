' Edits the NBN settings held in Organization.Collection through a dialog. On load, the stored
' values are copied into the controls and the form is positioned. OK writes the controls back,
' calls ChangeNotSaved and returns DialogResult.OK. Cancel returns DialogResult.Cancel without
' writing anything back.
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Organization

Public Class frmConfigNBN

#Region " Functions/Subroutines "

    '*************************************************************
    ' ROUTINE DESCRIPTION
    ' Purpose :	Assign values to their respective controls
    ' Inputs  : None
    ' Outputs : None
    '*************************************************************
    Sub RetrieveSettings()

        chkNBNEnable.Checked = Organization.Collection.Settings_NBN_Enable
        ' The body is kept encoded in the settings, so it is decoded here for display and
        ' re-encoded in SetSettings.
        txtNBNBody.Text = dtFunctions.DecodeString(Organization.Collection.Settings_NBN_Body)
        txtNBNSummary.Text = Organization.Collection.Settings_NBN_Summary

    End Sub

    '*************************************************************
    ' ROUTINE DESCRIPTION
    ' Purpose :	Store the control values in the settings
    ' Inputs  : None
    ' Outputs : None
    '*************************************************************
    Sub SetSettings()

        Organization.Collection.Settings_NBN_Enable = chkNBNEnable.Checked
        Organization.Collection.Settings_NBN_Body = dtFunctions.EncodeString(txtNBNBody.Text)
        Organization.Collection.Settings_NBN_Summary = txtNBNSummary.Text

    End Sub

    Public Sub OK()

        ' Settings are stored before ChangeNotSaved is called and before the result is set.
        SetSettings()
        ChangeNotSaved()
        Me.DialogResult = DialogResult.OK

    End Sub

#End Region

#Region " Events "
    Private Sub chkNBNEnable_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNBNEnable.CheckedChanged
        ' The panel's controls can only be edited while the enable box is ticked.
        pnlNBN.Enabled = chkNBNEnable.Checked
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
    End Sub

    Private Sub frmConfigNBN_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        RetrieveSettings()  'Retrieve Current Settings
        dtFunctions.SetFormLocation(Me) 'Move Form Focus & Location

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Setting DialogResult on a modal form closes it, leaving the settings as they were.
        Me.DialogResult = DialogResult.Cancel

    End Sub

#End Region

End Class
