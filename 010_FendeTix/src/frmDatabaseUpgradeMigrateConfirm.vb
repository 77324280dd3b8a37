''' <summary>
''' Asks the user whether to upgrade or migrate a database or replace it. The OK button's caption
''' follows the checkboxes, and the dialog returns OK only when at least one box is checked. If
''' neither is checked, it shows a warning and stays open.
''' </summary>
Public Class frmDatabaseUpgradeMigrateConfirm

    Private Sub frmDatabaseUpgradeMigrateConfirm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub chkReplace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReplace.CheckedChanged
        ' Checking Replace only relabels the button; unchecking it leaves the caption unchanged.
        If chkReplace.Checked Then
            Me.btnOK.Text = "&Replace"
        End If
    End Sub

    Private Sub chkUpgradeMigrate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpgradeMigrate.CheckedChanged
        If chkUpgradeMigrate.Checked Then
            Me.btnOK.Text = "&OK"
        Else
            Me.btnOK.Text = "&Replace"
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Either box being checked is enough, and having both checked also returns OK.
        If Me.chkUpgradeMigrate.Checked Or Me.chkReplace.Checked Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            System.Windows.Forms.MessageBox.Show("Please make a selection.", System.Windows.Forms.Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If
    End Sub
End Class
