''' <summary>
''' A panel of link labels that drives the main window. Most links switch views by assigning the
''' main form's CurrentMode. Others open modal dialogs (settings, registration, updates, about) and
''' show a wait cursor until the dialog closes, and one link starts or stops the server depending on
''' its own text. PaintForm copies the shared middle-panel color onto three sub-panels and is called
''' from the constructor, from Load and on every Paint, so the panels always take the scheme's
''' current value. When the session is a second instance, Load shifts the config and tasks panels
''' down.
''' </summary>
Public Class pnlMain
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        PaintForm()

        ' Double buffering reduces flicker, which matters here because every Paint event calls
        ' PaintForm again.
        Me.DoubleBuffered = True
    End Sub
    Public Sub PaintForm()
        pnlMidConfig.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
        pnlMidServer.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
        pnlMidConnections.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
    End Sub

    Private Sub pnlMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If DranoTro.Session.Server.IsSecondInstance Then
            ' The offset moves pnlConfig exactly onto pnlServer's top and moves pnlTasks by the
            ' same amount, so their spacing is kept. For example, with server at 120 and config at
            ' 40, off is 80: config moves to 120 and tasks moves down 80.
            Dim off As Integer = Me.pnlServer.Top - Me.pnlConfig.Top
            Me.pnlConfig.Top += off
            Me.pnlTasks.Top += off
        End If
        PaintForm()
    End Sub

    Private Sub pnlMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Reapplying the colors on each repaint means a changed color scheme value shows up at the
        ' next paint without any other call.
        PaintForm()
    End Sub

    Private Sub lblViewConnectedClients_LinkClicked(ByVal sender As Object) Handles lblViewConnectedClients.LinkClicked
        ' Navigation works only by setting the main form's mode; the other view links follow the
        ' same pattern.
        DranoTro.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ViewAllConnectedClients
    End Sub

    Private Sub lblViewServerLog_LinkClicked(ByVal sender As Object) Handles lblViewServerLog.LinkClicked
        DranoTro.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ViewServerLog
    End Sub

    Private Sub lblConfigSettings_LinkClicked(ByVal sender As Object) Handles lblConfigSettings.LinkClicked
        ' ShowDialog blocks, so the wait cursor stays until the settings dialog is closed and the
        ' next line resets it.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New frmSettings
        frm.ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lblConfigFolders_LinkClicked(ByVal sender As Object) Handles lblConfigFolders.LinkClicked
        DranoTro.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ConfigureFolders
    End Sub

    ''' <summary>
    ''' This handler is Public, unlike the others, so code outside the panel can call it directly to
    ''' switch to user configuration.
    ''' </summary>
    Public Sub lblConfigUsers_LinkClicked(ByVal sender As Object) Handles lblConfigUsers.LinkClicked
        DranoTro.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ConfigureUsers
    End Sub


    Private Sub lblStartServer_LinkClicked(ByVal sender As Object) Handles lblStartServer.LinkClicked
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' The action depends on the label's displayed text. Only the exact text "Start Server"
        ' starts the server; any other text stops it, so the text must match the server's state.
        Select Case Me.lblStartServer.LinkText
            Case "Start Server"
                DranoTro.Session.Server.CurrentManagement.Server_Start()
            Case Else
                DranoTro.Session.Server.CurrentManagement.Server_Stop()

        End Select
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' There is no Handles clause, so this handler runs only if it is attached with AddHandler or
    ''' called directly.
    ''' </summary>
    Private Sub lblHelpAndSupport_LinkClicked(ByVal sender As Object)
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        DranoTro.Components.HelpCenter.ShowHelpCenter()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lblWebClient_LinkClicked(ByVal Sender As Object) Handles lblWebClient.LinkClicked
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Try

            Dim strHostName As String
            Dim strIPAddress As String
            Dim strDownloadUrl As String

            strHostName = System.Net.Dns.GetHostName()
            ' The URL uses the first address the host name resolves to. An empty list throws here
            ' and lands in the Catch below.
            strIPAddress = System.Net.Dns.GetHostByName(strHostName).AddressList(0).ToString()

            strDownloadUrl = "http://" & strIPAddress

            If DranoTro.Session.Server.CurrentSession.Settings_WebClientTCPipPort <> 80 Then
                strDownloadUrl &= ":" & DranoTro.Session.Server.CurrentSession.Settings_WebClientTCPipPort
            End If


            System.Diagnostics.Process.Start(strDownloadUrl)

        Catch ex As Exception
            ' Any failure, whether in name resolution or in launching the browser, gets the same
            ' generic message, and the cursor is still reset afterwards.
            MessageBox.Show("An unspecified error occurred while attempting to dynamically retrieve the Web Client.", Application.ProductName, MessageBoxButtons.OK)
        End Try

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

    End Sub

    Private Sub lblProductRegistration_LinkClicked(ByVal Sender As Object) Handles lblProductRegistration.LinkClicked
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim dlg As New FendeTix.ProductRegistrationDialog
        dlg.CurrentProductGUID = modMain.AssemblyGUID
        dlg.CurrentRegisteredProduct = DranoTro.Components.RegistrationManagement.RegisteredProduct.Server
        dlg.ShowDialog()
        ' Registration is checked again after the dialog closes. On success a balloon is shown;
        ' otherwise CheckRegistration is run for the server product.
        If DranoTro.Components.RegistrationManagement.GetRegistered(DranoTro.Components.RegistrationManagement.RegisteredProduct.Server) Then
            DranoTro.Forms.modForms.frmMain.notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, _
                "You have successfully registered the " & Application.ProductName & ".", "Registration Successful", 15000)
        Else
            DranoTro.Components.RegistrationManagement.CheckRegistration(DranoTro.Components.RegistrationManagement.RegisteredProduct.Server)
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    Private Sub lblViewBulletins_LinkClicked(ByVal Sender As Object) Handles lblViewBulletins.LinkClicked
        DranoTro.Forms.modForms.frmMain.CurrentMode = TheMainFormCurrentMode.ViewBulletins
    End Sub


    Private Sub lblCheckForUpdates_LinkClicked(ByVal Sender As Object)
        ' With On Error Resume Next, a failing statement is skipped and execution continues, so
        ' the cursor reset at the end still runs.
        On Error Resume Next
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim frm As New frmUpdate
        frm.CurrentProductName = Application.ProductName
        frm.CurrentProductVersion = Application.ProductVersion
        frm.CurrentUpdateGUID = modMain.AssemblyGUID
        frm.CurrentProductInstallationHistory = DranoTro.Session.Server.CurrentSession.Settings_CurrentInstallationHistory

        ' Only an OK result continues. A backup is made and the update name is added to the
        ' installation history before the download is launched and the main form exits.
        Select Case frm.ShowDialog()
            Case Windows.Forms.DialogResult.OK
                DranoTro.Components.BackupManagement.Backup_Automatic()

                'Continue with install
                DranoTro.Session.Server.CurrentSession.Settings_CurrentInstallationHistory.Add(frm.CurrentProductUpdateName)

                System.Diagnostics.Process.Start(frm.CurrentDownloadPath)

                DranoTro.Forms.modForms.frmMain.Exit("System Disconnected")
        End Select


        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lblAbout_LinkClicked(ByVal Sender As Object)
        Application.DoEvents()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim AboutForm As New frmAbout
        AboutForm.ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lblWebClientSettings_LinkClicked(ByVal Sender As Object) Handles lblWebClientSettings.LinkClicked
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New frmSettings
        ' The node index chooses which settings page opens: 3 here, 4 for email, 5 for automation.
        ' Reordering the nodes in frmSettings would open the wrong page.
        frm.lstSettings.SelectedNode = frm.lstSettings.Nodes(3)
        ' DoEvents processes pending messages after the node selection and before the modal dialog
        ' opens.
        Application.DoEvents()
        frm.ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lblAutomationSettings_LinkClicked(ByVal Sender As Object) Handles lblAutomationSettings.LinkClicked
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New frmSettings
        frm.lstSettings.SelectedNode = frm.lstSettings.Nodes(5)
        Application.DoEvents()
        frm.ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lblEmailSettings_LinkClicked(ByVal Sender As Object) Handles lblEmailSettings.LinkClicked
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        Dim frm As New frmSettings
        frm.lstSettings.SelectedNode = frm.lstSettings.Nodes(4)
        Application.DoEvents()
        frm.ShowDialog()
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
End Class
