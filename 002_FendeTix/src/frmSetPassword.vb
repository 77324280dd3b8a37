''' <summary>
''' Asks for the startup-security password twice. OK is given only when both entries match and are
''' not empty; the settings page then stores Password as the server's password, which the lock
''' panel asks for.
''' </summary>
Public Class frmSetPassword
    Inherits System.Windows.Forms.Form

    Friend lblPassword As New System.Windows.Forms.Label
    Friend txtPassword As New System.Windows.Forms.TextBox
    Friend lblConfirm As New System.Windows.Forms.Label
    Friend txtConfirm As New System.Windows.Forms.TextBox
    Friend WithEvents btnOK As New System.Windows.Forms.Button
    Friend btnCancel As New System.Windows.Forms.Button

    Public ReadOnly Property Password() As String
        Get
            Return txtPassword.Text
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        lblPassword.Text = "Password:"
        lblPassword.SetBounds(12, 15, 100, 18)
        txtPassword.SetBounds(120, 12, 200, 21)
        txtPassword.UseSystemPasswordChar = True
        lblConfirm.Text = "Confirm password:"
        lblConfirm.SetBounds(12, 44, 100, 18)
        txtConfirm.SetBounds(120, 41, 200, 21)
        txtConfirm.UseSystemPasswordChar = True
        btnOK.Text = "&OK"
        btnOK.Location = New System.Drawing.Point(164, 76)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        btnCancel.Location = New System.Drawing.Point(245, 76)
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.ClientSize = New System.Drawing.Size(332, 111)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {lblPassword, txtPassword, lblConfirm, txtConfirm, btnOK, btnCancel})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Set Password"
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtPassword.Text = "" Then
            MessageBox.Show("Please enter a password.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        ElseIf txtPassword.Text <> txtConfirm.Text Then
            MessageBox.Show("The passwords you entered do not match.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

End Class
