' Puts up a lock panel that stays until the user types the current session's organization
' password. On load it makes btnOK the main form's accept button, so Enter submits the password,
' and a match calls RenderLockPanel(False) on the main form.
Imports FendeTix.ColorScheme
Imports FendeTix.DranoTro.Forms


Partial Public Class ctrlLock

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If btnOK.Enabled = True Then
            'Validate password
            If txtPassword.Text = DranoTro.Session.Server.CurrentSession.Organization_Password Then
                modForms.frmMain.RenderLockPanel(False)
            Else
                MessageBox.Show("Incorrect password.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button1)
                ' Returns focus to the password box so the user can retype at once.
                txtPassword.Select()
                Return
            End If
        End If
    End Sub

    Private Sub ctrlLock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The accept button is set only when the main form exists.
        If modForms.frmMain Is Nothing = False Then
            modForms.frmMain.AcceptButton = btnOK
        End If
        Me.BackColor = modColorScheme.Color_SubColor
        txtPassword.Select()
    End Sub

    Private Sub ctrlLock_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        ' Reads Color_SubColor again on each repaint, not only at load.
        Me.BackColor = modColorScheme.Color_SubColor
    End Sub
End Class
