' Lets the user edit two stored settings, the automatic technician notification update subject and
' body, by decoding them into text boxes on load and encoding them back only when OK is clicked.
Imports FendeTix.DranoTro

Public Class frmConfigATNUpdate

    Private Sub frmConfigATNUpdate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetFormLocation(Me)
        txtARNBody.Text = DecodeString(Organization.Collection.Settings_AutomaticTechnicianNotificationUpdateBody)
        txtARNSubject.Text = DecodeString(Organization.Collection.Settings_AutomaticTechnicianNotificationUpdateSubject)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Nothing is written back here, so any edits in the text boxes are discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Both values are assigned before DialogResult is set, so the caller sees OK only after
        ' the settings hold the new text.
        Organization.Collection.Settings_AutomaticTechnicianNotificationUpdateBody = EncodeString(txtARNBody.Text)
        Organization.Collection.Settings_AutomaticTechnicianNotificationUpdateSubject = EncodeString(txtARNSubject.Text)
        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub
End Class
