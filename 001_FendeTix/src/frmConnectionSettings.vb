' Dialog for editing connection settings: on Load it copies values from ModSettings into its
' controls, and on OK it writes them back and saves them. Host, port and auxiliary-port edits each
' call DetermineOK, which decides whether OK is enabled, while the two checkboxes toggle which
' fields can be edited. Proxy username and password go through Encrypt with AssemblyKey on save
' and Decrypt with the same key on load, so both directions must use matching calls.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Encryption
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.Settings


Public Class frmConnectionSettings

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Extra guard so that nothing runs unless DetermineOK last judged the input acceptable.
        If btnOK.Enabled = False Then
            Exit Sub
        End If

        Cursor.Current = Cursors.WaitCursor

        ' Repeats the DetermineOK test. If it fails (for example, a host of "   " trims to length
        ' 0), nothing is assigned or saved and the form stays open. `And` evaluates all three
        ' operands.
        If txtHost.Text.Trim.Length > 0 And IsNumeric(txtPort.Text) = True And IsNumeric(txtAuxPort.Text) = True Then
            ModSettings.Host = txtHost.Text
            ' Adds the host to the history only when IndexOf finds no exact match, so saving the
            ' same host twice leaves one entry. The untrimmed text is stored.
            If Not ModSettings.HostHistory.IndexOf(txtHost.Text) <> -1 Then
                ModSettings.HostHistory.Add(txtHost.Text)
            End If
            ModSettings.Port = txtPort.Text
            ModSettings.AuxPort = txtAuxPort.Text
            ModSettings.DefaultPassword = txtDefaultPassword.Text
            ModSettings.DefaultUserName = txtDefaultUsername.Text
            ModSettings.EnableAutoLogOn = chkAutoConnect.Checked
            ' Enabling auto-logon also forces AuthenticationRemember2 on. Disabling it leaves that
            ' flag as it was.
            If ModSettings.EnableAutoLogOn = True Then
                ModSettings.AuthenticationRemember2 = True
            End If

            ModSettings.ProxySettings.Proxy_Address = txtProxyAddress.Text
            ' Proxy credentials are stored encrypted. frmSettings_Load decrypts them with the same
            ' AssemblyKey, so a change of key or cipher must be made in both places.
            ModSettings.ProxySettings.Proxy_Password = Encrypt(txtProxyPassword.Text, AssemblyKey)
            ModSettings.ProxySettings.Proxy_Port = txtProxyPort.Text
            ModSettings.ProxySettings.Proxy_Username = Encrypt(txtProxyUsername.Text, AssemblyKey)
            ModSettings.EnableProxy = chkProxy.Checked

            ' Persists only after every field has been assigned, so a partial set of values is
            ' never saved.
            ModSettings.SaveSettings()

            Me.Close()
        End If

        ' Restores the cursor both when validation fails and after Close.
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fills the host dropdown from the history before Text is set, so the saved host shows
        ' even when it is not in the list.
        For Each foo As String In ModSettings.HostHistory
            txtHost.Items.Add(foo)
        Next foo

        txtHost.Text = ModSettings.Host
        ' An empty stored host displays "localhost". It is not saved until OK is pressed.
        If ModSettings.Host = "" Then
            txtHost.Text = "localhost"
        End If
        txtPort.Text = ModSettings.Port
        txtAuxPort.Text = ModSettings.AuxPort
        txtDefaultPassword.Text = ModSettings.DefaultPassword
        txtDefaultUsername.Text = ModSettings.DefaultUserName
        chkAutoConnect.Checked = ModSettings.EnableAutoLogOn
        chkProxy.Checked = ModSettings.EnableProxy

        txtProxyAddress.Text = ModSettings.ProxySettings.Proxy_Address
        txtProxyPassword.Text = Decrypt(ModSettings.ProxySettings.Proxy_Password, AssemblyKey)
        txtProxyPort.Text = ModSettings.ProxySettings.Proxy_Port
        txtProxyUsername.Text = Decrypt(ModSettings.ProxySettings.Proxy_Username, AssemblyKey)

    End Sub

    Public Sub DetermineOK()
        ' OK is enabled only with a non-blank host and both ports numeric. For example, host
        ' "srv", port "1988" and aux port "" leave it disabled.
        Select Case txtHost.Text.Trim.Length > 0
            Case True
                If IsNumeric(txtPort.Text) And IsNumeric(txtAuxPort.Text) Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
            Case False
                btnOK.Enabled = False
        End Select
    End Sub

    Private Sub frmSettings_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
    End Sub

    Private Sub txtHost_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHost.TextChanged
        DetermineOK()
    End Sub

    Private Sub txtPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPort.TextChanged
        DetermineOK()
    End Sub

    Private Sub txtAuxPort_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAuxPort.TextChanged
        DetermineOK()
    End Sub

    Private Sub chkProxy_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProxy.CheckedChanged
        ' Proxy fields are editable only while the proxy box is checked. Their values are still
        ' saved on OK either way.
        txtProxyAddress.Enabled = chkProxy.Checked
        txtProxyPassword.Enabled = chkProxy.Checked
        txtProxyPort.Enabled = chkProxy.Checked
        txtProxyUsername.Enabled = chkProxy.Checked
    End Sub

    Private Sub chkAutoConnect_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAutoConnect.CheckedChanged
        ' sender is chkAutoConnect, the only event this handles. Its Checked value is read
        ' late-bound.
        txtDefaultPassword.Enabled = sender.checked
        txtDefaultUsername.Enabled = sender.checked
    End Sub

    Private Sub btnHelpCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelpCenter.Click
        HelpCenter.ShowHelp_ConnectingToServer()
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        ' Fills only the two ports. The resulting TextChanged events run DetermineOK.
        txtPort.Text = "1988"
        txtAuxPort.Text = "1989"
    End Sub
End Class
