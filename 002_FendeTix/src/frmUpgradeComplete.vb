''' <summary>
''' Shown once after a converted data file has been restored (Settings_RecentlyUpgraded); lists
''' the errors the restore recorded in Settings_UpgradeErrors, if any.
''' </summary>
Public Class frmUpgradeComplete
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents txtErrors As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lblMessage = New System.Windows.Forms.Label
        Me.txtErrors = New System.Windows.Forms.TextBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Size = New System.Drawing.Size(376, 36)
        Me.lblMessage.Text = "Your data has been upgraded and migrated to the " & Application.ProductName & " " & Application.ProductVersion & "."
        Me.txtErrors.Location = New System.Drawing.Point(12, 52)
        Me.txtErrors.Multiline = True
        Me.txtErrors.ReadOnly = True
        Me.txtErrors.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtErrors.Size = New System.Drawing.Size(376, 90)
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.Location = New System.Drawing.Point(313, 152)
        Me.btnOK.Text = "&OK"
        Me.AcceptButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(400, 188)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.txtErrors)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpgradeComplete"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Upgrade Complete"
        Me.ResumeLayout(False)
    End Sub

    Private Sub frmUpgradeComplete_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Errors As String = DranoTro.Session.Server.CurrentSession.Settings_UpgradeErrors
        If Errors = "" Then
            txtErrors.Text = "No errors were reported."
        Else
            txtErrors.Text = Errors
        End If
    End Sub

End Class
