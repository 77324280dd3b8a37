Partial Class NotificationSettingsForm
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents chkSMTPSPA As System.Windows.Forms.CheckBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtSMTPPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtSMTPUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents chkSMTPAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtSettingsSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents MagnoUpDown As MagnoUp
    Friend WithEvents txtSettingsNotification As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtSettingsAdmin As System.Windows.Forms.TextBox
    Friend WithEvents txtSettingsSMTPServer As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnTestNotification As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NotificationSettingsForm))
        Me.chkSMTPSPA = New System.Windows.Forms.CheckBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtSMTPPassword = New System.Windows.Forms.TextBox
        Me.txtSMTPUsername = New System.Windows.Forms.TextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.chkSMTPAuthentication = New System.Windows.Forms.CheckBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtSettingsSMTPPort = New System.Windows.Forms.TextBox
        Me.MagnoUpDown = New MagnoUp
        Me.txtSettingsNotification = New System.Windows.Forms.TextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtSettingsAdmin = New System.Windows.Forms.TextBox
        Me.txtSettingsSMTPServer = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnTestNotification = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkSMTPSPA
        '
        Me.chkSMTPSPA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSMTPSPA.Location = New System.Drawing.Point(12, 272)
        Me.chkSMTPSPA.Name = "chkSMTPSPA"
        Me.chkSMTPSPA.Size = New System.Drawing.Size(249, 24)
        Me.chkSMTPSPA.TabIndex = 457
        Me.chkSMTPSPA.Text = "This server requires a secure connection (SSL)"
        '
        'Label38
        '
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label38.Location = New System.Drawing.Point(16, 198)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(92, 15)
        Me.Label38.TabIndex = 454
        Me.Label38.Text = "Password:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSMTPPassword
        '
        Me.txtSMTPPassword.Location = New System.Drawing.Point(119, 195)
        Me.txtSMTPPassword.Name = "txtSMTPPassword"
        Me.txtSMTPPassword.PasswordChar = "*"c
        Me.txtSMTPPassword.Size = New System.Drawing.Size(117, 20)
        Me.txtSMTPPassword.TabIndex = 456
        '
        'txtSMTPUsername
        '
        Me.txtSMTPUsername.Location = New System.Drawing.Point(119, 167)
        Me.txtSMTPUsername.Name = "txtSMTPUsername"
        Me.txtSMTPUsername.Size = New System.Drawing.Size(117, 20)
        Me.txtSMTPUsername.TabIndex = 455
        '
        'Label39
        '
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label39.Location = New System.Drawing.Point(16, 170)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(92, 15)
        Me.Label39.TabIndex = 453
        Me.Label39.Text = "Username:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkSMTPAuthentication
        '
        Me.chkSMTPAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSMTPAuthentication.Location = New System.Drawing.Point(12, 248)
        Me.chkSMTPAuthentication.Name = "chkSMTPAuthentication"
        Me.chkSMTPAuthentication.Size = New System.Drawing.Size(249, 24)
        Me.chkSMTPAuthentication.TabIndex = 452
        Me.chkSMTPAuthentication.Text = "Utilize outgoing (SMTP) server authentication."
        '
        'Label36
        '
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label36.Location = New System.Drawing.Point(17, 142)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(92, 15)
        Me.Label36.TabIndex = 450
        Me.Label36.Text = "SMTP Port:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSettingsSMTPPort
        '
        Me.txtSettingsSMTPPort.Location = New System.Drawing.Point(119, 139)
        Me.txtSettingsSMTPPort.Name = "txtSettingsSMTPPort"
        Me.txtSettingsSMTPPort.Size = New System.Drawing.Size(117, 20)
        Me.txtSettingsSMTPPort.TabIndex = 451
        Me.txtSettingsSMTPPort.Text = "25"
        '
        'MagnoUpDown
        '
        Me.MagnoUpDown.Location = New System.Drawing.Point(440, 143)
        Me.MagnoUpDown.Name = "MagnoUpDown"
        Me.MagnoUpDown.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUpDown.TabIndex = 448
        '
        'txtSettingsNotification
        '
        Me.txtSettingsNotification.Location = New System.Drawing.Point(407, 140)
        Me.txtSettingsNotification.Multiline = True
        Me.txtSettingsNotification.Name = "txtSettingsNotification"
        Me.txtSettingsNotification.ReadOnly = True
        Me.txtSettingsNotification.Size = New System.Drawing.Size(52, 21)
        Me.txtSettingsNotification.TabIndex = 449
        '
        'Label27
        '
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(465, 143)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(52, 15)
        Me.Label27.TabIndex = 447
        Me.Label27.Text = "minutes(s)."
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label28.Location = New System.Drawing.Point(252, 143)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(149, 44)
        Me.Label28.TabIndex = 446
        Me.Label28.Text = "Dispatch notifications every:" & vbCrLf
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(16, 115)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 15)
        Me.Label9.TabIndex = 443
        Me.Label9.Text = "Admin. Email:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSettingsAdmin
        '
        Me.txtSettingsAdmin.Location = New System.Drawing.Point(119, 112)
        Me.txtSettingsAdmin.Name = "txtSettingsAdmin"
        Me.txtSettingsAdmin.Size = New System.Drawing.Size(399, 20)
        Me.txtSettingsAdmin.TabIndex = 445
        Me.txtSettingsAdmin.Text = "administrator@email.com"
        '
        'txtSettingsSMTPServer
        '
        Me.txtSettingsSMTPServer.Location = New System.Drawing.Point(119, 85)
        Me.txtSettingsSMTPServer.Name = "txtSettingsSMTPServer"
        Me.txtSettingsSMTPServer.Size = New System.Drawing.Size(399, 20)
        Me.txtSettingsSMTPServer.TabIndex = 444
        Me.txtSettingsSMTPServer.Text = "smtp.email.com"
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Location = New System.Drawing.Point(16, 88)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(92, 15)
        Me.Label21.TabIndex = 442
        Me.Label21.Text = "SMTP Server:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Location = New System.Drawing.Point(16, 59)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(439, 31)
        Me.Label26.TabIndex = 441
        Me.Label26.Text = "Specify the SMTP (Simple Mail Transfer Protocol) server with which to send emails:"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(365, 300)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 458
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(444, 300)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 459
        Me.btnCancel.Text = "&Cancel"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(16, 13)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 460
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(60, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(471, 34)
        Me.Label1.TabIndex = 461
        Me.Label1.Text = "Specify your outbound email server settings.  Click Send Test Notification to ensure that a proper connection to the email server has been established."
        '
        'btnTestNotification
        '
        Me.btnTestNotification.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTestNotification.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestNotification.Location = New System.Drawing.Point(365, 249)
        Me.btnTestNotification.Name = "btnTestNotification"
        Me.btnTestNotification.Size = New System.Drawing.Size(154, 23)
        Me.btnTestNotification.TabIndex = 462
        Me.btnTestNotification.Text = "&Send Test Notification"
        '
        'NotificationSettingsForm
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(537, 337)
        Me.Controls.Add(Me.btnTestNotification)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkSMTPSPA)
        Me.Controls.Add(Me.Label38)
        Me.Controls.Add(Me.txtSMTPPassword)
        Me.Controls.Add(Me.txtSMTPUsername)
        Me.Controls.Add(Me.txtSettingsSMTPPort)
        Me.Controls.Add(Me.txtSettingsAdmin)
        Me.Controls.Add(Me.txtSettingsSMTPServer)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.chkSMTPAuthentication)
        Me.Controls.Add(Me.Label36)
        Me.Controls.Add(Me.MagnoUpDown)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.Label28)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label26)
        Me.Controls.Add(Me.txtSettingsNotification)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NotificationSettingsForm"
        Me.ShowInTaskbar = False
        Me.Text = "Email Notification Settings"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
