''' <summary>
''' Shown at start when the Enterprise Database Connector's trial is over. modMain reads the
''' result: Yes opens the database settings, OK asks for a registration key, anything else exits.
''' </summary>
Public Class frmPluginEdcExpired
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblMessage As System.Windows.Forms.Label
    Friend WithEvents btnDatabase As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button

    Public Sub New()
        MyBase.New()
        Me.lblMessage = New System.Windows.Forms.Label
        Me.btnDatabase = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.SuspendLayout()
        Me.lblMessage.Location = New System.Drawing.Point(12, 12)
        Me.lblMessage.Size = New System.Drawing.Size(416, 60)
        Me.lblMessage.Text = "The trial of the DranoTro Enterprise Database Connector has expired.  Register the plugin, or change the database settings to a database that does not need it."
        Me.btnDatabase.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnDatabase.Location = New System.Drawing.Point(12, 84)
        Me.btnDatabase.Size = New System.Drawing.Size(130, 23)
        Me.btnDatabase.Text = "&Database Settings"
        Me.btnRegister.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnRegister.Location = New System.Drawing.Point(217, 84)
        Me.btnRegister.Size = New System.Drawing.Size(130, 23)
        Me.btnRegister.Text = "&Register"
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(353, 84)
        Me.btnExit.Text = "E&xit"
        Me.AcceptButton = Me.btnRegister
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(440, 120)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnDatabase)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPluginEdcExpired"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Plugin Expired"
        Me.TopMost = True
        Me.ResumeLayout(False)
    End Sub

End Class
