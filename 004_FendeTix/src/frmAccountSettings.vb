' A Windows Forms dialog for viewing and editing one MailServer account. On Load, RenderAccount
' copies CurrentAccount into the controls. On OK, IsCriteriaFilledIn validates the input and
' GenerateAccount writes the controls back into that same object. Several handlers change each
' other's controls (account type, SSL checkbox, security list, port box), so the order in which
' RenderAccount assigns values decides which value ends up in a control. Condition rows are
' ctrlCondition controls in pnlConditions, and each row becomes one rule when the account is
' generated.
Imports FendeTix.DranoTro.Components

Partial Public Class frmAccountSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds a new MailServer until a caller assigns one, so a form shown without setting
    ''' CurrentAccount renders that object's initial values.
    ''' </summary>
    Private varCurrentAccount As MailServer = New MailServer()
    ''' <summary>
    ''' Starts as Add; btnOK_Click handles Add and Edit the same way, so the mode does not change
    ''' what gets saved.
    ''' </summary>
    Private varCurrentMode As TheCurrentMode = TheCurrentMode.Add

    Public Property CurrentAccount() As MailServer
        Get
            Return varCurrentAccount
        End Get
        Set(ByVal value As MailServer)
            varCurrentAccount = value
        End Set
    End Property

    Public Property CurrentMode() As TheCurrentMode
        Get
            Return varCurrentMode
        End Get
        Set(ByVal value As TheCurrentMode)
            varCurrentMode = value
        End Set
    End Property


    ''' <summary>
    ''' The condition-match index set to 0 here is only a starting value; Load runs RenderAccount,
    ''' which replaces it with the account's stored value.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        'Set default selected index
        Me.lstConditionMatch.SelectedIndex = 0
    End Sub

    Public Sub RenderAccount()
        'Populate all the fields
        Me.txtAccountName.Text = Me.CurrentAccount.MailAccountName
        ' The combo items must be in the same order as the AccountType values, because the enum
        ' value is used directly as the list index. Changing the index raises
        ' SelectedIndexChanged, which runs RenderLabels.
        Me.txtAccountType.SelectedIndex = Me.CurrentAccount.MailAccountType
        Me.txtPassword.Text = Me.CurrentAccount.MailPassword
        Me.txtUsername.Text = Me.CurrentAccount.MailUsername
        Me.txtServer.Text = Me.CurrentAccount.MailServer
        Me.txtRootFolderPath.Text = Me.CurrentAccount.MailInboxPath
        Me.lstConditionMatch.SelectedIndex = Me.CurrentAccount.MailConditionMatch

        'Render labels
        Me.RenderLabels()

        ' Comparing with Nothing tests for the type's default value, which means no conversion
        ' date; in that case the checkbox is cleared and the picker keeps its own value. This
        ' block runs after RenderLabels, which has just forced the conversion checkboxes on (IMAP)
        ' or off (POP3), so the stored settings take precedence.
        If Me.CurrentAccount.MailConversionDate = Nothing Then
            Me.chkConvertDate.Checked = False
        Else
            Me.chkConvertDate.Checked = True
            Me.lstDateConversion.Value = Me.CurrentAccount.MailConversionDate
        End If

        Me.chkConvertToday.Checked = Me.CurrentAccount.MailConversionDateTodays
        Me.chkConvertWithinLast.Checked = Me.CurrentAccount.MailConversionDateTimeFrame
        Me.txtLast.Value = Me.CurrentAccount.MailConversionDateTimeAmount
        Me.lstLast.SelectedIndex = Me.CurrentAccount.MailConversionDateTimeSelection

        Me.chkDeleteOffServer.Checked = Me.CurrentAccount.MailDeleteMessageOffServer
        ' Setting chkSSL can run chkSSL_CheckedChanged, which overwrites the port and security
        ' index. The saved port on the next line and the saved security index further down are
        ' therefore assigned after it, so they take effect.
        Me.chkSSL.Checked = Me.CurrentAccount.MailRequiresSSL
        Me.txtServerPort.Text = Me.CurrentAccount.MailServerPort
        Me.txtEmailAddress.Text = Me.CurrentAccount.MailEmailAddress
        Me.chkSMTP.Checked = Me.CurrentAccount.MailSMTP
        Me.chkSMTPSSL.Checked = Me.CurrentAccount.MailSMTPSSL
        Me.txtSMTPPort.Text = Me.CurrentAccount.MailSMTPPort
        Me.txtSMTPServerHost.Text = Me.CurrentAccount.MailSMTPServer
        Me.chkSMTPAuthentication.Checked = Me.CurrentAccount.MailSMTPAuthentication

        'Populate unread message conversion option
        Me.chkUnreadMail.Checked = Me.CurrentAccount.MailConversionUnreadOnly

        Me.lstSecurity.SelectedIndex = Me.CurrentAccount.MailSecurity
        Me.lstCipher.SelectedIndex = Me.CurrentAccount.MailTLSCipherSuite
        ' The protocol is split into two checkboxes: Any checks both, SSL or TLS checks one, and
        ' None checks neither. No branch clears a checkbox, so unchecked boxes keep whatever state
        ' they had before. GenerateAccount turns the two boxes back into a protocol value.
        Select Case Me.CurrentAccount.MailTLSProtocol
            Case MailServer.AccountTLSProtocol.Any
                Me.chkTLS1.Checked = True
                Me.chkSSL3.Checked = True
            Case MailServer.AccountTLSProtocol.None

            Case MailServer.AccountTLSProtocol.SSL
                Me.chkSSL3.Checked = True
            Case MailServer.AccountTLSProtocol.TLS
                Me.chkTLS1.Checked = True
        End Select

        Me.txtDefaultIncomingFolder.Text = Me.CurrentAccount.MailIncomingFolder

        ' Each saved rule gets a condition row, added the way Add Condition adds one (in front).
        For Each MailRule As DranoTro.Plugins.Receiver.Accounts.Rule In Me.CurrentAccount.MailRules
            ' The click handler is reused with empty arguments to build a row. Because that
            ' handler brings the new row to the front, it sits at index 0 of Controls, where the
            ' next line fills it from the rule.
            Me.btnAddCondition_Click(Nothing, Nothing)
            CType(Me.pnlConditions.Controls(0), ctrlCondition).RenderRule(MailRule)
        Next
    End Sub

    ''' <summary>
    ''' The account type index decides which labels, default port and date-conversion options apply.
    ''' IMAP sets port 143 and enables and checks the conversion options; POP3 sets 110 and disables
    ''' and clears them. Any other index changes nothing. Every type change therefore replaces a
    ''' port the user typed.
    ''' </summary>
    Public Sub RenderLabels()
        Select Case txtAccountType.SelectedIndex
            Case MailServer.AccountType.IMAP
                Me.lblMailServer.Text = "IMAP mail server IP address or host name:"
                Me.lblMailServerPort.Text = "Mail server port (IMAP):"
                Me.txtRootFolderPath.Enabled = True
                ' The integer is converted to text by implicit conversion when it is assigned to
                ' Text.
                Me.txtServerPort.Text = 143
                Me.chkUnreadMail.Enabled = True
                Me.chkConvertDate.Enabled = True
                Me.chkConvertDate.Checked = True
                Me.chkConvertToday.Enabled = True
                Me.chkConvertToday.Checked = True
                Me.chkConvertWithinLast.Enabled = True
                Me.chkConvertWithinLast.Checked = True
                Me.lstDateConversion.Enabled = True
            Case MailServer.AccountType.POP3
                Me.lblMailServer.Text = "POP3 mail server IP address or host name:"
                Me.lblMailServerPort.Text = "Mail server port (POP3):"
                Me.txtRootFolderPath.Enabled = False
                Me.txtServerPort.Text = 110
                Me.chkUnreadMail.Enabled = False
                Me.chkConvertDate.Enabled = False
                Me.chkConvertDate.Checked = False
                Me.chkConvertToday.Enabled = False
                Me.chkConvertToday.Checked = False
                Me.chkConvertWithinLast.Enabled = False
                Me.chkConvertWithinLast.Checked = False
                Me.lstDateConversion.Enabled = False
        End Select
    End Sub

    ''' <summary>
    ''' Each check stops at the first failure, shows one message for it and returns the preset
    ''' False. Trimming makes input of only spaces count as empty.
    ''' </summary>
    Public Function IsCriteriaFilledIn() As Boolean
        Try
            'Provide default return value
            IsCriteriaFilledIn = False

            'Check account name
            If txtAccountName.Text.Trim.Length <= 0 Then
                MessageBox.Show("Please specify a unique name for this account.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            'Check for valid mail server
            If txtServer.Text.Trim.Length <= 0 Then
                MessageBox.Show("Please specify the mail server IP address or hostname.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            'Check for provided username
            If txtUsername.Text.Trim.Length <= 0 Then
                MessageBox.Show("Please specify the username for this email account.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            'Check for valid mail server port
            If Not IsNumeric(Me.txtServerPort.Text) Then
                ' IsNumeric only checks that the text parses as a number: "110" passes and "pop"
                ' fails.
                MessageBox.Show("Please specify a valid numeric value for the mail server port.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Function
            End If

            'Otherwise, proceed:
            Return True
        Catch ex As Exception
            ' Any exception raised during the checks is reported the same way and counts as a
            ' failed validation.
            MessageBox.Show("An unspecified error has occurred while attempting to create this account.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' With Test False, the values are written into CurrentAccount itself, so that object is
    ''' changed and then returned. With Test True, they go into a new MailServer and CurrentAccount
    ''' is left untouched.
    ''' </summary>
    Public Function GenerateAccount(ByVal Test As Boolean) As MailServer
        'Check for test mode
        Dim theAccount As MailServer = Nothing
        ' Test is a Boolean, so one of the two branches always runs and theAccount is never left
        ' as Nothing.
        If Test = False Then
            theAccount = Me.CurrentAccount
        ElseIf Test = True Then
            theAccount = New MailServer
        End If

        'Generate account object
        theAccount.MailAccountName = txtAccountName.Text
        theAccount.MailAccountType = CType(txtAccountType.SelectedIndex, MailServer.AccountType)
        theAccount.MailPassword = txtPassword.Text
        theAccount.MailUsername = txtUsername.Text
        theAccount.MailServer = txtServer.Text
        ' The port text is copied as it is. Only the OK path runs IsCriteriaFilledIn before this.
        theAccount.MailServerPort = Me.txtServerPort.Text
        theAccount.MailInboxPath = Me.txtRootFolderPath.Text
        theAccount.MailConditionMatch = CType(lstConditionMatch.SelectedIndex, MailServer.AccountConditionMatch)
        theAccount.MailEmailAddress = Me.txtEmailAddress.Text
        theAccount.MailIncomingFolder = Me.txtDefaultIncomingFolder.Text

        ' This mirrors RenderAccount: an unchecked box stores Nothing, which RenderAccount reads
        ' back as no date filter.
        If chkConvertDate.Checked = True Then
            theAccount.MailConversionDate = lstDateConversion.Value
        Else
            theAccount.MailConversionDate = Nothing
        End If

        theAccount.MailConversionUnreadOnly = Me.chkUnreadMail.Checked
        theAccount.MailConversionDateTimeFrame = Me.chkConvertWithinLast.Checked
        ' CInt rounds a fractional value to the nearest whole number, with halves going to the
        ' even number (2.5 becomes 2).
        theAccount.MailConversionDateTimeAmount = CInt(txtLast.Value)
        theAccount.MailConversionDateTodays = Me.chkConvertToday.Checked
        theAccount.MailConversionDateTimeSelection = CType(lstLast.SelectedIndex, MailServer.AccountConversionTimeFrame)
        theAccount.MailDeleteMessageOffServer = chkDeleteOffServer.Checked
        theAccount.MailRequiresSSL = chkSSL.Checked
        theAccount.MailSMTP = chkSMTP.Checked
        theAccount.MailSMTPSSL = chkSMTPSSL.Checked
        theAccount.MailSMTPPort = txtSMTPPort.Text
        theAccount.MailSMTPServer = txtSMTPServerHost.Text
        theAccount.MailSMTPAuthentication = chkSMTPAuthentication.Checked

        theAccount.MailSecurity = CType(lstSecurity.SelectedIndex, MailServer.AccountSecurity)
        theAccount.MailTLSCipherSuite = CType(lstCipher.SelectedIndex, MailServer.AccountTLSCipherSuite)
        ' The rule list is rebuilt from the rows now shown, so a removed row drops its rule. Rules
        ' are collected in Controls collection order, where the row most recently brought to the
        ' front comes first.
        theAccount.MailRules.Clear()
        For Each Condition As ctrlCondition In Me.pnlConditions.Controls.OfType(Of ctrlCondition)()
            theAccount.MailRules.Add(Condition.GenerateRule())
        Next
        ' Both boxes checked gives Any, TLS alone gives TLS, SSL3 alone gives SSL and neither
        ' gives None, which is the reverse of the mapping in RenderAccount.
        If chkSSL3.Checked = True And chkTLS1.Checked = True Then
            theAccount.MailTLSProtocol = MailServer.AccountTLSProtocol.Any
        ElseIf chkTLS1.Checked = True Then
            theAccount.MailTLSProtocol = MailServer.AccountTLSProtocol.TLS
        ElseIf chkSSL3.Checked = True Then
            theAccount.MailTLSProtocol = MailServer.AccountTLSProtocol.SSL
        Else
            theAccount.MailTLSProtocol = MailServer.AccountTLSProtocol.None
        End If

        Return theAccount
    End Function

    ''' <summary>
    ''' CurrentAccount must be assigned before the form is shown, because it is rendered here.
    ''' </summary>
    Private Sub frmAccountSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Populate settings
        Me.RenderAccount()
    End Sub

    Private Sub txtAccountType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAccountType.SelectedIndexChanged
        Me.RenderLabels()
    End Sub

    ''' <summary>
    ''' If validation fails, DialogResult is not set, so the dialog stays open with the user's
    ''' input. On success, GenerateAccount(False) has already updated CurrentAccount in place, and
    ''' setting DialogResult closes a modal dialog.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'Go ahead and attempt to save the account
        If IsCriteriaFilledIn() = True Then
            Select Case CurrentMode
                Case TheCurrentMode.Add
                    CurrentAccount = GenerateAccount(False)
                Case TheCurrentMode.Edit
                    CurrentAccount = GenerateAccount(False)
            End Select
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' Changes already written into CurrentAccount, such as a cleared message ID cache, are not
    ''' undone by cancelling.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The ports match the defaults that RenderLabels sets for each account type.
    ''' </summary>
    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Check account type
        Select Case txtAccountType.SelectedIndex
            Case MailServer.AccountType.IMAP
                'Default port is 143
                Me.txtServerPort.Text = 143
            Case MailServer.AccountType.POP3
                'Default port is 110
                Me.txtServerPort.Text = 110
        End Select
    End Sub

    ''' <summary>
    ''' GenerateAccount(True) builds a separate account, so testing unsaved input never changes
    ''' CurrentAccount. The cursor is restored once the plugin call returns.
    ''' </summary>
    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        'Set wait cursor
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'Generate temporary holder
        Dim tempServer As MailServer = GenerateAccount(True)

        'Perform test
        DranoTro.Plugins.Receiver.Accounts.PluginReceiver.Server_TestMailServerConnection(tempServer)

        'Advise
        System.Windows.Forms.Cursor.Current = Cursors.Default

        Exit Sub
    End Sub

    ''' <summary>
    ''' Each row docks to the top and subscribes its removal event to this form. BringToFront places
    ''' it at index 0 of the panel's Controls, which RenderAccount relies on to find the row it just
    ''' added.
    ''' </summary>
    Private Sub btnAddCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCondition.Click
        'Set cursor
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Dim newCondition As New ctrlCondition
        newCondition.Dock = DockStyle.Top

        'Set event value
        AddHandler newCondition.OnConditionRemoved, AddressOf ctrlCondition_OnConditionRemoved

        'Add control
        Me.pnlConditions.Controls.Add(newCondition)
        newCondition.BringToFront()

        'Set cursor
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        'We are done
        Exit Sub
    End Sub
    ''' <summary>
    ''' Removing the row from the panel also removes it from the rules that the next GenerateAccount
    ''' call rebuilds.
    ''' </summary>
    Sub ctrlCondition_OnConditionRemoved(ByVal Control As ctrlCondition)
        'Remove control from item
        Me.pnlConditions.Controls.Remove(Control)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub GroupBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox5.Enter

    End Sub

    Private Sub Label12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub chkConvertDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.lstDateConversion.Enabled = Me.chkConvertDate.Enabled
    End Sub

    Private Sub txtUsername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsername.TextChanged

    End Sub

    ''' <summary>
    ''' SSL picks the secure port for each type (IMAP 993 and POP3 995, otherwise 143 and 110) and
    ''' keeps lstSecurity in step. Example: checking SSL on IMAP while security is at index 0 sets
    ''' port 993 and index 1. lstSecurity's handler then sets Checked to True, which it already is,
    ''' so no second change event fires.
    ''' </summary>
    Private Sub chkSSL_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSSL.CheckedChanged
        'Toggle ports
        Select Case Me.txtAccountType.SelectedIndex
            Case MailServer.AccountType.IMAP
                'IMAP
                Select Case Me.chkSSL.Checked
                    Case True
                        'Use port 993 if SSL
                        Me.txtServerPort.Text = 993
                        If Me.lstSecurity.SelectedIndex = 0 Then Me.lstSecurity.SelectedIndex = 1
                    Case False
                        'Use port 143 if not SSL
                        Me.txtServerPort.Text = 143
                        Me.lstSecurity.SelectedIndex = 0
                End Select
            Case MailServer.AccountType.POP3
                'POP3
                Select Case Me.chkSSL.Checked
                    Case True
                        'Use port 995 if SSL
                        Me.txtServerPort.Text = 995
                        If Me.lstSecurity.SelectedIndex = 0 Then Me.lstSecurity.SelectedIndex = 1
                    Case False
                        'Use port 110 if not SSL
                        Me.txtServerPort.Text = 110
                        Me.lstSecurity.SelectedIndex = 0
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Both branches set port 25, so the SSL checkbox does not affect the result.
    ''' </summary>
    Private Sub btnSMTPDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSMTPDefault.Click
        'Set STMP port
        Select Case Me.chkSMTPSSL.Checked
            Case True
                'Secure SMTP
                Me.txtSMTPPort.Text = 25
            Case False
                'Non-secure SMTP
                Me.txtSMTPPort.Text = 25
        End Select
    End Sub

    Private Sub chkSMTP_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSMTP.CheckedChanged
        ' The whole SMTP panel follows the checkbox, so its fields can only be edited while SMTP
        ' is on.
        Me.pnlSMTP.Enabled = Me.chkSMTP.Checked
    End Sub

    Private Sub Label15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label15.Click

    End Sub

    ''' <summary>
    ''' The same button toggles the security panel. Its caption tells which state a click will lead
    ''' to, and BringToFront puts the panel above the controls it overlaps.
    ''' </summary>
    Private Sub btnSecuritySettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSecuritySettings.Click
        'Check, if panel is visible, we hide, if hidden, we show
        Select Case pnlSecurityConfig.Visible
            Case True
                'Hide
                Me.pnlSecurityConfig.Visible = False
                Me.btnSecuritySettings.Text = "&Security Settings"
            Case False
                'Show
                Me.pnlSecurityConfig.Visible = True
                Me.btnSecuritySettings.Text = "<< Ba&ck"
        End Select

        Me.pnlSecurityConfig.BringToFront()
    End Sub

    ''' <summary>
    ''' Index 0 is treated as no security, and any other index turns the SSL checkbox on, which runs
    ''' chkSSL_CheckedChanged to set the matching port.
    ''' </summary>
    Private Sub lstSecurity_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSecurity.SelectedIndexChanged
        If Me.lstSecurity.SelectedIndex = 0 Then
            Me.chkSSL.Checked = False
        Else
            Me.chkSSL.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' The amount and unit controls are only editable while the within-last option is checked.
    ''' </summary>
    Private Sub chkConvertWithinLast_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConvertWithinLast.CheckedChanged
        Me.txtLast.Enabled = Me.chkConvertWithinLast.Checked
        Me.lstLast.Enabled = Me.chkConvertWithinLast.Checked
    End Sub

    ''' <summary>
    ''' This is the handler wired to chkConvertDate; it enables the picker according to the
    ''' checkbox's Checked state.
    ''' </summary>
    Private Sub chkConvertDate_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConvertDate.CheckedChanged
        Me.lstDateConversion.Enabled = Me.chkConvertDate.Checked
    End Sub

    ''' <summary>
    ''' The browse dialog opens at the current folder, and its choice is copied back only when it
    ''' closes with OK.
    ''' </summary>
    Private Sub btnChange2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChange2.Click
        Dim dialog As New frmBrowse
        dialog.ReturnDirectory = Me.txtDefaultIncomingFolder.Text
        Dim result As Windows.Forms.DialogResult = dialog.ShowDialog
        If result = Windows.Forms.DialogResult.OK Then
            Me.txtDefaultIncomingFolder.Text = dialog.ReturnDirectory
        End If
    End Sub

    ''' <summary>
    ''' The cache is cleared directly on CurrentAccount as soon as the user confirms, not when OK is
    ''' pressed. The button is then disabled so the question cannot be asked again for this dialog.
    ''' </summary>
    Private Sub btnClearCache_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearCache.Click
        'Set cursor
        Cursor.Current = Cursors.WaitCursor

        'Confirm
        Dim result As DialogResult = MessageBox.Show("Are you sure you wish to clear the Message ID Cache?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        If result = Windows.Forms.DialogResult.Yes Then
            'Clear cache
            Me.CurrentAccount.MailMessageIDCache.Clear()
            'Disable button
            Me.btnClearCache.Enabled = False
        End If

        'Set cursor
        Cursor.Current = Cursors.Default

        Exit Sub
    End Sub
End Class
