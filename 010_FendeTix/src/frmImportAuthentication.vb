''' <summary>
''' A small credential dialog. The check box enables the username and password boxes only while it
''' is ticked. OK and Cancel only set DialogResult for the caller to read, and loading places the
''' form through dtFunctions.SetFormLocation. Nothing here reads the typed values.
''' </summary>
Public Class frmImportAuthentication
    Inherits System.Windows.Forms.Form

    Private Sub chkPassword_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPassword.CheckedChanged

        txtUsername.Enabled = chkPassword.Checked
        txtPassword.Enabled = chkPassword.Checked

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.DialogResult = Windows.Forms.DialogResult.OK

    End Sub

    Private Sub frmAuthentication_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

    End Sub

End Class
