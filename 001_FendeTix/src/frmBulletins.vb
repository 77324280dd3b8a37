Imports FendeTix.DranoTro.Components
''' <summary>Lists the server's bulletins and adds, edits or deletes them.</summary>
Public Class frmBulletins
    Inherits ClientDialog

    Friend WithEvents lstBulletins As New MagnoListBox With {.Image = New Bitmap(16, 16)}
    Friend WithEvents btnNew As New Button
    Friend WithEvents btnEdit As New Button
    Friend WithEvents btnDelete As New Button
    Friend WithEvents btnClose As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Manage Bulletins"
        Me.ClientSize = New Size(420, 300)
        lstBulletins.SetBounds(12, 12, 315, 276)
        btnNew.Text = "&New..."
        btnNew.SetBounds(333, 12, 75, 23)
        btnEdit.Text = "&Edit..."
        btnEdit.Enabled = False
        btnEdit.SetBounds(333, 41, 75, 23)
        btnDelete.Text = "&Delete"
        btnDelete.Enabled = False
        btnDelete.SetBounds(333, 70, 75, 23)
        btnClose.Text = "&Close"
        btnClose.DialogResult = DialogResult.OK
        btnClose.SetBounds(333, 265, 75, 23)
        Me.Controls.AddRange(New Control() {lstBulletins, btnNew, btnEdit, btnDelete, btnClose})
        Me.CancelButton = btnClose
    End Sub

    Private Sub frmBulletins_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        BulletinManagement.Presentation.Bulletin_PopulateDraderelListBox(lstBulletins)
    End Sub

    Private Sub lstBulletins_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstBulletins.SelectedIndexChanged
        btnEdit.Enabled = lstBulletins.SelectedItem IsNot Nothing
        btnDelete.Enabled = lstBulletins.SelectedItem IsNot Nothing
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnNew.Click
        Dim xDialog As New frmBulletinAddEdit
        xDialog.CurrentMode = TheCurrentMode.Add
        If xDialog.ShowDialog = DialogResult.OK Then BulletinManagement.Presentation.Bulletin_PopulateDraderelListBox(lstBulletins)
    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click, lstBulletins.DoubleClick
        If lstBulletins.SelectedItem Is Nothing Then Exit Sub
        Dim xDialog As New frmBulletinAddEdit
        xDialog.CurrentMode = TheCurrentMode.Edit
        xDialog.CurrentBulletin = CType(BulletinManagement.Bulletin_Retrieve(CInt(lstBulletins.SelectedItem.Tag)).ReturnObject, Bulletin)
        If xDialog.ShowDialog = DialogResult.OK Then BulletinManagement.Presentation.Bulletin_PopulateDraderelListBox(lstBulletins)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you'd like to delete the selected bulletin?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        Dim xResponse As Response = BulletinManagement.Bulletin_Delete(CInt(lstBulletins.SelectedItem.Tag))
        If xResponse.Response = TheRequestResponse.[True] Then
            BulletinManagement.Presentation.Bulletin_PopulateDraderelListBox(lstBulletins)
        Else
            MessageBox.Show(dtFunctions.ErrorGenerator(xResponse.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

End Class
