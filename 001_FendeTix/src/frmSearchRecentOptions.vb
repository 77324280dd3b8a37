' Edits the ModSettings.RecentDefinition setting through a list: the stored value is preselected
' when the form loads, and the chosen item is written back only when OK is clicked, so Cancel
' leaves the setting unchanged.
Imports FendeTix.DranoTro.Functions
Imports FendeTix.DranoTro.Functions.DTFunctions
Imports FendeTix.DranoTro.Settings

Public Class frmSearchRecentOptions
    Private Sub frmSearchRecentOptions_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        lstRecent.SelectedItem = ModSettings.RecentDefinition
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        ModSettings.RecentDefinition = CStr(lstRecent.SelectedItem)
        DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
    End Sub
End Class
