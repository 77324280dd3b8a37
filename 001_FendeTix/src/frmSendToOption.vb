''' <summary>Asks whether the work orders sent to a folder (lblDirectory) are copied or moved.</summary>
Public Class frmSendToOption
    Inherits ClientDialog

    Friend WithEvents lblDirectory As New Label
    Friend WithEvents chkCopy As New CheckBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Send To"
        Me.ClientSize = New Size(320, 100)
        lblDirectory.SetBounds(12, 12, 296, 20)
        chkCopy.Text = "Keep the work order(s) here and send a copy"
        chkCopy.Checked = True
        chkCopy.SetBounds(12, 38, 296, 20)
        btnOK.Text = "&OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(152, 67, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(233, 67, 75, 23)
        Me.Controls.AddRange(New Control() {lblDirectory, chkCopy, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

End Class
