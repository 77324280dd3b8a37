''' <summary>
''' Edits the email notification settings kept on the current server session. On load the form
''' copies the admin address, SMTP server, port, dispatch delay and SMTP sign-in values from the
''' session into its controls, and OK writes them back and persists them through Settings_SaveNow.
''' The OK button and the test button both run OK, so a test also saves whatever the form holds. The
''' up/down control steps the dispatch delay box, and ticking SPA moves port 25 to 465.
''' </summary>
Public Class NotificationSettingsForm

    ''' <summary>
    ''' A non-numeric port is skipped, so the session keeps its previous port while every other
    ''' value is overwritten.
    ''' </summary>
    Public Sub OK()
        ' Save settings
        If IsNumeric(txtSettingsSMTPPort.Text) = True Then DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP_Port = txtSettingsSMTPPort.Text
        DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationEnable = chkSMTPAuthentication.Checked
        DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationUsername = txtSMTPUsername.Text
        DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationPassword = txtSMTPPassword.Text
        DranoTro.Session.Server.CurrentSession.Settings_SMTPSPA = chkSMTPSPA.Checked

        DranoTro.Session.Server.CurrentSession.Settings_Email_Email = txtSettingsAdmin.Text
        DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP = txtSettingsSMTPServer.Text
        ' An empty or non-numeric delay makes CInt throw here. By then a numeric port and the sign-in
        ' values above have already been written to the session.
        DranoTro.Session.Server.CurrentSession.Settings_Email_DispatchDelay = CInt(txtSettingsNotification.Text)

        If IsNumeric(txtSettingsSMTPPort.Text) = True Then
            DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP_Port = txtSettingsSMTPPort.Text
        End If

        ' Settings are persisted only when every line above has run, so a throw from the delay
        ' conversion leaves the session changed but not saved.
        DranoTro.Components.SettingsManagement.Settings_SaveNow()
    End Sub

    Private Sub MagnoUpDown_OnValueChanged(ByVal UpDown As MagnoUp.UpDown) Handles MagnoUpDown.OnValueChanged
        Try
            Select Case UpDown
                Case MagnoUp.UpDown.Up
                    If IsNumeric(txtSettingsNotification.Text) = True Then
                        ' Up adds one to numeric text ("4" becomes "5"), turns a blank box into 1
                        ' and leaves other non-numeric text as it is.
                        txtSettingsNotification.Text = CDbl(txtSettingsNotification.Text) + 1
                    Else
                        If txtSettingsNotification.Text.Trim.Length = 0 Then
                            txtSettingsNotification.Text = 1
                        End If
                    End If
                Case MagnoUp.UpDown.Down
                    If IsNumeric(txtSettingsNotification.Text) = True Then
                        ' Down never goes below 1: "5" becomes "4", "3.5" becomes "2.5", and "1.5"
                        ' or "0" both become 1.
                        If CDbl(txtSettingsNotification.Text) >= 2 Then
                            txtSettingsNotification.Text = CDbl(txtSettingsNotification.Text) - 1
                        Else
                            txtSettingsNotification.Text = 1
                        End If
                    Else
                        If txtSettingsNotification.Text.Trim.Length = 0 Then
                            txtSettingsNotification.Text = 1
                        End If
                    End If
            End Select
        Catch ex As Exception
        End Try

        ' Focus goes back to the delay box after every click, even when the empty Catch has
        ' swallowed an error.
        txtSettingsNotification.Select()
    End Sub

    Private Sub NotificationSettingsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load settings
        txtSettingsAdmin.Text = DranoTro.Session.Server.CurrentSession.Settings_Email_Email
        txtSettingsSMTPServer.Text = DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP
        txtSettingsSMTPPort.Text = DranoTro.Session.Server.CurrentSession.Settings_Email_SMTP_Port
        ' The numeric delay is converted implicitly to text for the box.
        txtSettingsNotification.Text = DranoTro.Session.Server.CurrentSession.Settings_Email_DispatchDelay

        ' Load SMTP server authentication settings.
        chkSMTPAuthentication.Checked = DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationEnable
        txtSMTPUsername.Text = DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationUsername
        txtSMTPPassword.Text = DranoTro.Session.Server.CurrentSession.Settings_SMTPAuthenticationPassword
        chkSMTPSPA.Checked = DranoTro.Session.Server.CurrentSession.Settings_SMTPSPA
    End Sub

    Private Sub chkSMTPAuthentication_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSMTPAuthentication.CheckedChanged

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        OK()
        ' Runs only if OK returned; an exception from OK propagates out of this handler before
        ' DialogResult is set.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub btnTestNotification_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnTestNotification.Click

        Cursor.Current = Cursors.WaitCursor     ' Show the wait cursor while the server is being configured.
        Me.Cursor = Cursors.WaitCursor          ' Show the wait cursor while the server is being configured.

        Try
            ' Save email settings.
            If txtSettingsAdmin.Text <> "" Then
                ' Save settings temporarily
                OK()
                ' The admin address is both sender and recipient, so it must be a valid address;
                ' MailAddress throws a FormatException otherwise, which the Catch below reports.
                Dim objMessage As New System.Net.Mail.MailMessage

                objMessage.From = New System.Net.Mail.MailAddress(txtSettingsAdmin.Text)
                objMessage.To.Add(txtSettingsAdmin.Text)
                objMessage.Subject = "DranoTro Server Test Notification"
                objMessage.Body = "Test notification created by the DranoTro Server administrator.  All notification subsystems appear to be functioning properly."
                ' Success is judged by the string form of the result: "True" counts as sent, and
                ' anything else is shown to the user as the error text.
                Dim objResult As Object = DranoTro.Components.NotificationManagement.Send_Message(objMessage)

                Select Case objResult.ToString
                    Case "True"
                        ' Test all subsystems.
                        DranoTro.Components.NotificationManagement.TestNotificationSubsystems()
                        MessageBox.Show("Message sent!  Please check your inbox.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Case Else
                        MessageBox.Show(CStr(objResult), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Select

            Else
                MessageBox.Show("Please specify a valid email address.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Catch objException As Exception
            ' Also catches failures from OK, such as a non-numeric delay, and shows the message
            ' with its stack trace.
            MessageBox.Show(objException.Message & " " & vbCrLf & vbCrLf & objException.StackTrace, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        ' Reached on success and after a caught exception alike, because the Catch does not
        ' rethrow.
        Me.Cursor = Nothing
        Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub chkSMTPSPA_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSMTPSPA.CheckedChanged

    End Sub

    Private Sub chkSMTPSPA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSMTPSPA.Click
        If chkSMTPSPA.Checked = True Then
            ' IsNumeric is checked first and AndAlso stops there, so non-numeric text is never
            ' compared with 25; only a port of exactly 25 changes, and unticking SPA leaves the
            ' port alone.
            If IsNumeric(txtSettingsSMTPPort.Text) AndAlso txtSettingsSMTPPort.Text = 25 Then txtSettingsSMTPPort.Text = 465
        End If
    End Sub
End Class
