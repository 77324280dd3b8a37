''' <summary>
''' Dialog that focuses the blank-creation checkbox on load and returns OK or Cancel to its caller.
''' </summary>
Public Class frmAssetCreateNew

    Private Sub frmAssetCreateNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkCreateBlank.Select()
        Call dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' When shown with ShowDialog, setting DialogResult closes the form and returns this value
        ' to the caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub
End Class
