''' <summary>
''' Offers a choice between linking and uploading an attachment, and reports that choice through the
''' dialog result. Clicking OK returns Yes when the link box is checked, whether or not upload is
''' also checked. It returns OK when only upload is checked, and Cancel when neither is checked.
''' Both checkbox handlers set the OK caption from the upload box alone. So with both boxes checked,
''' the button reads "Upload" but the result is still Yes.
''' </summary>
Public Class AttachmentInsertDialog
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub AttachmentInsertDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If chkLink.Checked Then
            DialogResult = Windows.Forms.DialogResult.Yes
        ElseIf chkUpload.Checked Then
            DialogResult = Windows.Forms.DialogResult.OK
        Else
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub chkUpload_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUpload.CheckedChanged
        If chkUpload.Checked Then
            btnOK.Text = "&Upload"
        Else
            btnOK.Text = "&Link"
        End If
    End Sub

    Private Sub chkLink_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLink.CheckedChanged
        If chkUpload.Checked Then
            btnOK.Text = "&Upload"
        Else
            btnOK.Text = "&Link"
        End If
    End Sub
End Class
