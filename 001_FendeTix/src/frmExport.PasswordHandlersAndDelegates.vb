' Keeps the export form's Next button in step with the password fields, fills a default folder
' path when a whole folder is exported, and declares delegate types for folder generation and step
' rendering. Both text handlers apply the same rule, so the button state is current whichever box
' changes.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Forms.dtFunctions

Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

    Private Sub txtPass1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass1.TextChanged
        ' Next is enabled when password protection is off or both entries match; two empty boxes
        ' also match, while checked with "abc" and "abd" disables it.
        btnNext.Enabled = chkPassword.Checked = False Or txtPass1.Text = txtPass2.Text
    End Sub

    Private Sub txtPass2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPass2.TextChanged
        btnNext.Enabled = chkPassword.Checked = False Or txtPass1.Text = txtPass2.Text
    End Sub

    Private Sub chkExportEntireFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkExportEntireFolder.Click
        ' An existing path is kept; only an empty box gets the main form's current directory.
        If txtExportFolderPath.Text = "" Then
            txtExportFolderPath.Text = modForms.frmMain.CurrentDirectory
        End If
    End Sub

    Public Delegate Sub GenerateFolders_Delegate(ByVal FolderCollection() As Object, ByVal Collection As System.Windows.Forms.TreeNodeCollection)
    Public Delegate Sub RenderStep_Delegate()

End Class
