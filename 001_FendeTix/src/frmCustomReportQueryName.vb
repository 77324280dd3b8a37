''' <summary>Asks for the name a report query is saved under (txtName).</summary>
Public Class frmCustomReportQueryName
    Inherits ClientDialog

    Friend WithEvents txtName As New TextBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Save Report Query"
        Me.ClientSize = New Size(300, 85)
        Dim xLabel As New Label
        xLabel.Text = "Name:"
        xLabel.SetBounds(12, 15, 50, 20)
        txtName.SetBounds(65, 12, 223, 20)
        btnOK.Text = "&OK"
        btnOK.SetBounds(132, 50, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(213, 50, 75, 23)
        Me.Controls.AddRange(New Control() {xLabel, txtName, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If txtName.Text.Trim <> "" Then Me.DialogResult = DialogResult.OK
    End Sub

End Class
