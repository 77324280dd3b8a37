''' <summary>
''' Dialog editing the shared HourlyRateLeaveAsIs setting: load copies it into the check box, OK
''' writes the box back, Cancel discards changes.
''' </summary>
Public Class frmHourlyRate

    Private Sub frmHourlyRate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        chkLeaveAsIs.Checked = FendeTix.DranoTro.Settings.ModSettings.HourlyRateLeaveAsIs

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Saved before DialogResult is set, since setting it closes a modally shown form.
        FendeTix.DranoTro.Settings.ModSettings.HourlyRateLeaveAsIs = chkLeaveAsIs.Checked

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

End Class
