''' <summary>
''' Tells the user that the security policy does not allow what was asked.
''' </summary>
Public Class frmSecurityDialog
    Inherits ClientDialog

    Friend WithEvents lblMessage As New Label
    Friend WithEvents btnOK As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = Application.ProductName
        Me.ClientSize = New Size(380, 100)
        lblMessage.Text = "You do not have permission to perform this operation.  Please contact your administrator to change your security restrictions."
        lblMessage.SetBounds(12, 12, 356, 45)
        btnOK.Text = "&OK"
        btnOK.DialogResult = DialogResult.OK
        btnOK.SetBounds(293, 65, 75, 23)
        Me.Controls.Add(lblMessage)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnOK
    End Sub

End Class
