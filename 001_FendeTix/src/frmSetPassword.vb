''' <summary>Asks for a new password twice; Password holds it after OK.</summary>
Public Class frmSetPassword
    Inherits ClientDialog

    Friend WithEvents txtPassword1 As New TextBox
    Friend WithEvents txtPassword2 As New TextBox
    Friend WithEvents btnOK As New Button
    Friend WithEvents btnCancel As New Button

    Public Sub New()
        MyBase.New()
        Me.Text = "Set Password"
        Me.ClientSize = New Size(300, 110)
        Dim xLabel1 As New Label
        xLabel1.Text = "Password:"
        xLabel1.SetBounds(12, 15, 90, 20)
        txtPassword1.SetBounds(105, 12, 183, 20)
        txtPassword1.UseSystemPasswordChar = True
        Dim xLabel2 As New Label
        xLabel2.Text = "Confirm:"
        xLabel2.SetBounds(12, 41, 90, 20)
        txtPassword2.SetBounds(105, 38, 183, 20)
        txtPassword2.UseSystemPasswordChar = True
        btnOK.Text = "&OK"
        btnOK.SetBounds(132, 75, 75, 23)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(213, 75, 75, 23)
        Me.Controls.AddRange(New Control() {xLabel1, txtPassword1, xLabel2, txtPassword2, btnOK, btnCancel})
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
    End Sub

    Public ReadOnly Property Password() As String
        Get
            Return txtPassword1.Text
        End Get
    End Property

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        If txtPassword1.Text <> txtPassword2.Text Then
            MessageBox.Show("The passwords you typed do not match.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
