Namespace DranoTro.Forms
    ''' <summary>
    ''' Shown by RemotingServer when the integrated web server cannot start, usually because its
    ''' port is taken. OK saves the port entered here, and the caller restarts the server.
    ''' </summary>
    Public Class frmWebClientConflict
        Inherits System.Windows.Forms.Form

        Friend WithEvents lblMessage As System.Windows.Forms.Label
        Friend WithEvents txtPort As System.Windows.Forms.TextBox
        Friend WithEvents btnOK As System.Windows.Forms.Button
        Friend WithEvents btnCancel As System.Windows.Forms.Button

        Public Sub New()
            MyBase.New()
            Me.lblMessage = New System.Windows.Forms.Label
            Me.txtPort = New System.Windows.Forms.TextBox
            Me.btnOK = New System.Windows.Forms.Button
            Me.btnCancel = New System.Windows.Forms.Button
            Me.SuspendLayout()
            Me.lblMessage.Location = New System.Drawing.Point(12, 12)
            Me.lblMessage.Size = New System.Drawing.Size(376, 48)
            Me.lblMessage.Text = "The DranoTro Web Client could not be started on its TCP/IP port, which may be in use by another application.  Enter another port and click Retry, or Cancel to go on without the web client."
            Me.txtPort.Location = New System.Drawing.Point(12, 68)
            Me.txtPort.Size = New System.Drawing.Size(80, 20)
            Me.btnOK.Location = New System.Drawing.Point(232, 100)
            Me.btnOK.Text = "&Retry"
            Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.btnCancel.Location = New System.Drawing.Point(313, 100)
            Me.btnCancel.Text = "&Cancel"
            Me.AcceptButton = Me.btnOK
            Me.CancelButton = Me.btnCancel
            Me.ClientSize = New System.Drawing.Size(400, 136)
            Me.Controls.Add(Me.lblMessage)
            Me.Controls.Add(Me.txtPort)
            Me.Controls.Add(Me.btnOK)
            Me.Controls.Add(Me.btnCancel)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
            Me.MaximizeBox = False
            Me.MinimizeBox = False
            Me.Name = "frmWebClientConflict"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
            Me.Text = "Web Client Conflict"
            Me.ResumeLayout(False)
        End Sub

        Private Sub frmWebClientConflict_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
            txtPort.Text = FendeTix.DranoTro.Session.Server.CurrentSession.Settings_WebClientTCPipPort.ToString
        End Sub

        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
            If Not IsNumeric(txtPort.Text) Then Exit Sub
            FendeTix.DranoTro.Session.Server.CurrentSession.Settings_WebClientTCPipPort = CInt(txtPort.Text)
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End Sub

    End Class
End Namespace
