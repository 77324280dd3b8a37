' Drives a window for composing, viewing, replying to and drafting emails that belong to a work
' order. On load it fills the fields from an existing correspondence, or leaves them editable for
' a new one, then starts two background threads: one fetches sender accounts from the server and
' the other resolves recipients; each hands its result back to the UI thread through Invoke.
' Sending goes through btnSend_Click, then PreMailSend, then thread_SendMail, then PostMailSend,
' which files the message on the work order, refreshes the work order control and closes the
' window. The varWindowClosed flag keeps worker threads from calling into a closed form, and
' varCurrentChangesSaved decides whether closing asks to save a draft.
Imports FendeTix.ColorScheme
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.EmailManagement
Imports FendeTix.DranoTro.Management

Public Class SendEmail

    ''' <summary>
    ''' Work order the email belongs to; its GUID and Identifier are copied into the correspondence
    ''' and subject tag, so it must be set before sending or saving a draft.
    ''' </summary>
    Private varCurrentWorkOrder As WorkOrder
    ''' <summary>
    ''' Control whose correspondence list is re-rendered and whose changes flag is cleared after a
    ''' send or a draft save.
    ''' </summary>
    Private varCurrentWorkOrderControl As ctrlWorkOrder
    ''' <summary>
    ''' Message being viewed or edited, or Nothing while composing a new one. Its Sent flag makes
    ''' btnSend either send or reply; PostMailSend (on failure) and Reply reset it to Nothing.
    ''' </summary>
    Private varCurrentCorrespondence As Correspondence

    Private varCurrentAccountsThread As Threading.Thread
    Private varCurrentSendMailThread As Threading.Thread
    ''' <summary>
    ''' Plain address strings collected by PreMailSend and passed as a String array to
    ''' Server_SendMail; PreMailSend clears it before refilling.
    ''' </summary>
    Private varToList As New ArrayList
    ''' <summary>
    ''' Item picked in lstAccounts at send time, passed as the server argument of Server_SendMail.
    ''' </summary>
    Private varSMTPServerName As String

    Private varCurrentRecipientsThread As Threading.Thread
    ''' <summary>
    ''' When non-empty, replaces the work order requester as the recipient to resolve; it is
    ''' consumed (reset to "") the first time it is used.
    ''' </summary>
    Private varCurrentEmailAddress As String
    ''' <summary>
    ''' Set once the form is closing; worker threads test it before each Invoke so they never
    ''' marshal onto a closed form.
    ''' </summary>
    Private varWindowClosed As Boolean = False
    ''' <summary>
    ''' Holds only Boolean values. False means closing asks to save a draft; the render callbacks
    ''' set it back to True because filling the fields in code also fires the TextChanged handlers.
    ''' </summary>
    Private varCurrentChangesSaved As Object = True
    ''' <summary>
    ''' True when PreMailSend started from an existing correspondence, which is already in the work
    ''' order's list, so PostMailSend must not add it a second time.
    ''' </summary>
    Private IsDraft As Boolean = False

    Public Property CurrentEmailAddress() As String
        Get
            Return varCurrentEmailAddress
        End Get
        Set(ByVal value As String)
            varCurrentEmailAddress = value
        End Set
    End Property
    
    Public Property CurrentWorkOrder() As DranoTro.Components.WorkOrder
        Get
            Return varCurrentWorkOrder
        End Get
        Set(ByVal value As DranoTro.Components.WorkOrder)
            varCurrentWorkOrder = value
        End Set
    End Property

    Public Property CurrentWorkOrderControl() As ctrlWorkOrder
        Get
            Return varCurrentWorkOrderControl
        End Get
        Set(ByVal value As ctrlWorkOrder)
            varCurrentWorkOrderControl = value
        End Set
    End Property

    Public Property CurrentCorrespondence() As Correspondence
        Get
            Return varCurrentCorrespondence
        End Get
        Set(ByVal value As Correspondence)
            varCurrentCorrespondence = value
        End Set
    End Property

    Public Delegate Sub del_RenderAccounts(ByVal Accounts() As String)
    ''' <summary>
    ''' Shows the sending panel as a busy indicator while the lookup runs; RenderRecipients hides it
    ''' again.
    ''' </summary>
    Sub GenerateRecipients()
        pnlSendMail.Visible = True
        lblSent.Visible = False
        varCurrentRecipientsThread = New Threading.Thread(AddressOf thread_RetrieveRecipients)
        varCurrentRecipientsThread.Start()
    End Sub
    ''' <summary>
    ''' For a new message, the status line lists each recipient. A user named Tech1 with no email
    ''' adds " &lt;Tech1: No email address.  Click here to specify&gt;", and a plain string item
    ''' adds " &lt;text&gt;". Because the prefix already ends in a space, the first entry is
    ''' preceded by two spaces. For an existing message, the button reads Reply once it has been
    ''' sent.
    ''' </summary>
    Sub GenerateCaption()
        If CurrentCorrespondence Is Nothing Then
            If lstRecipients.Items.Count > 0 Then
                Dim tmpCompileName As String = "Send email to "
                Dim tmpItem As DraderelBoxSubItem
                For Each tmpItem In lstRecipients.Items
                    If TypeOf (tmpItem.Tag) Is User Then
                        Dim tmpUser As User = tmpItem.Tag
                        If tmpUser.User_Email = "" Then
                            tmpCompileName = tmpCompileName & " <" & tmpUser.User_Name & ": No email address.  Click here to specify>"
                        Else
                            tmpCompileName = tmpCompileName & " <" & tmpUser.User_Name & ": " & tmpUser.User_Email & ">"
                        End If
                    Else
                        tmpCompileName = tmpCompileName & " <" & tmpItem.ItemText & ">"
                    End If
                Next
                lblStatus.Text = tmpCompileName
            Else
                lblStatus.Text = "Send email correspondence"
            End If
            Me.Text = "Compose email: " & txtSubject.Text
            btnSend.Text = "&Send"
        Else
            Me.Text = "Email: " & txtSubject.Text
            lblTitle.Text = txtSubject.Text
            Select Case CurrentCorrespondence.Correspondence_Sent
                Case False
                    btnSend.Text = "&Send"
                Case True
                    btnSend.Text = "&Reply"
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Disables the account panel and refresh button and shows progress before the worker starts;
    ''' RenderAccounts re-enables them when the result arrives.
    ''' </summary>
    Sub GenerateAccounts()

        If Not varCurrentAccountsThread Is Nothing Then
            varCurrentAccountsThread = Nothing
        End If
        progress.Visible = True
        btnRefreshAccounts.Enabled = False
        pnlAccounts.Enabled = False
        progress.CurrentlyEnabled = True
        ' Lets the disabled and progress state paint before the blocking thread work begins.
        Application.DoEvents()

        varCurrentAccountsThread = New Threading.Thread(AddressOf thread_GenerateAccounts)
        varCurrentAccountsThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. It checks the closed flag before and after the blocking server
    ''' call, since the window can close while it waits.
    ''' </summary>
    Sub thread_GenerateAccounts()
        If varWindowClosed Then
            Exit Sub
        End If
        ' The result may be Nothing; RenderAccounts treats Nothing and an empty array differently.
        Dim tmpArray() As String = ObjectManagement.Server_RetrieveEmailReceiverAccountEmails()
        If varWindowClosed Then
            Exit Sub
        End If
        Me.Invoke(New del_RenderAccounts(AddressOf RenderAccounts), New Object() {tmpArray})
    End Sub

    ''' <summary>
    ''' Builds a mixed list of User objects and raw strings on a worker thread. A matched user
    ''' becomes a User, and an unmatched entry stays as its text, so RenderRecipients can show
    ''' either.
    ''' </summary>
    Sub thread_RetrieveRecipients()
        Dim tmpArrayList As New ArrayList
        If Not CurrentCorrespondence Is Nothing Then
            ' Splits on the comma alone. A stored "a@x, b@y" therefore yields "a@x" and " b@y",
            ' with its leading space, and each is looked up as is.
            For Each tmpEmail As String In CurrentCorrespondence.Correspondence_To.Split(",")
                Dim tmpUser As User = UserManagement.User_Retrieve_ByEmail(tmpEmail).ReturnObject
                If Not tmpUser Is Nothing Then
                    tmpArrayList.Add(tmpUser)
                Else
                    tmpArrayList.Add(tmpEmail)
                End If
            Next
        ElseIf Not CurrentWorkOrder Is Nothing Then
            ' Defaults to the work order requester. A pending CurrentEmailAddress takes priority
            ' and is cleared, so later runs fall back to the requester.
            Dim tmpPriConNameOrEmail As String = CurrentWorkOrder.WoRequester
            If Not CurrentEmailAddress = "" Then
                tmpPriConNameOrEmail = CurrentEmailAddress
                CurrentEmailAddress = ""
            End If
            If tmpPriConNameOrEmail <> "" Then
                ' The value is tried first as a user name, then as an email; if neither matches,
                ' the raw text is kept as the recipient.
                Dim tmpPriCon As User = UserManagement.User_Retrieve(tmpPriConNameOrEmail).ReturnObject
                If tmpPriCon Is Nothing Then
                    tmpPriCon = UserManagement.User_Retrieve_ByEmail(tmpPriConNameOrEmail).ReturnObject
                End If
                If Not tmpPriCon Is Nothing Then
                    tmpArrayList.Add(tmpPriCon)
                Else
                    tmpArrayList.Add(tmpPriConNameOrEmail)
                End If
            End If
        End If
        If varWindowClosed Then
            Exit Sub
        End If
        Me.Invoke(New del_RenderRecipients(AddressOf RenderRecipients), New Object() {tmpArrayList})
    End Sub

    ''' <summary>
    ''' On success it shows the sent state, waits 1.2 seconds on this worker thread so the label
    ''' stays visible without freezing the UI, then closes the window. On failure it reports through
    ''' PostMailSend(False). PreMailSend always sets CurrentCorrespondence before starting this
    ''' thread.
    ''' </summary>
    Sub thread_SendMail()
        If Not Me.CurrentCorrespondence Is Nothing Then
            ' ToArray(GetType(String)) needs every entry to be a String; PreMailSend has already
            ' replaced User tags with their User_Email.
            If ObjectManagement.Server_SendMail(CurrentCorrespondence.Correspondence_Subject, CurrentCorrespondence.Correspondence_Body, varToList.ToArray(GetType(String)), varSMTPServerName, Nothing) = True Then
                If Not varWindowClosed Then
                    Me.Invoke(New del_SendMail(AddressOf PostMailSend), New Object() {True, CurrentCorrespondence})
                    Threading.Thread.Sleep(1200)
                End If
                If Not varWindowClosed Then
                    Me.Invoke(New del_CloseWindow(AddressOf CloseWindow))
                End If
            Else
                If varWindowClosed = False Then
                    Me.Invoke(New del_SendMail(AddressOf PostMailSend), New Object() {False, CurrentCorrespondence})
                End If
            End If

        End If
    End Sub

    Public Delegate Sub del_CloseWindow()
    ''' <summary>
    ''' Invoked from the worker thread after a successful send; PostMailSend has already marked
    ''' changes saved, so FormClosing does not prompt.
    ''' </summary>
    Sub CloseWindow()
        Me.Close()
    End Sub

    Public Delegate Sub del_RenderRecipients(ByVal RecipientList As ArrayList)
    ''' <summary>
    ''' Runs on the UI thread, either through Invoke or directly from Reply. It replaces the list:
    ''' users show User_Name and keep the User as Tag, strings keep themselves as Tag, and other
    ''' types are skipped. A Nothing list leaves the items untouched, but the busy panel is still
    ''' hidden and the caption rebuilt.
    ''' </summary>
    Sub RenderRecipients(ByVal RecipientList As ArrayList)

        If Not RecipientList Is Nothing Then
            lstRecipients.Items.Clear()
            For Each tmpItem As Object In RecipientList
                If TypeOf (tmpItem) Is User Then
                    Dim tmpSubItem As New DraderelBoxSubItem(CType(tmpItem, User).User_Name)
                    tmpSubItem.Tag = tmpItem
                    lstRecipients.Items.Add(tmpSubItem)
                ElseIf TypeOf (tmpItem) Is String Then
                    Dim tmpSubItem2 As New DraderelBoxSubItem(CType(tmpItem, String))
                    tmpSubItem2.Tag = tmpItem
                    lstRecipients.Items.Add(tmpSubItem2)
                End If
            Next
            lstRecipients.Reset()
        End If
        ' Loading recipients is not a user edit, so it undoes the unsaved state set by field
        ' changes during load.
        varCurrentChangesSaved = True
        pnlSendMail.Visible = False
        lblSent.Visible = False
        GenerateCaption()
    End Sub

    ''' <summary>
    ''' Nothing fills the window with the tip panel and leaves the list empty and disabled. An empty
    ''' array also shows the tip but keeps the panel enabled. Otherwise it restores the saved
    ''' default index; a stored 3 with only two accounts makes the assignment throw, and selection
    ''' falls back to index 0.
    ''' </summary>
    Sub RenderAccounts(ByVal Accounts() As String)
        If Accounts Is Nothing Then
            pnlTip.Visible = True
            pnlTip.Dock = DockStyle.Fill

            lstAccounts.Items.Clear()
            pnlAccounts.Enabled = False
        Else
            pnlTip.Visible = False
            lstAccounts.Items.Clear()
            For Each tmpString As String In Accounts
                lstAccounts.Items.Add(tmpString)
            Next
            pnlAccounts.Enabled = True

            If Accounts.Length = 0 Then
                pnlTip.Visible = True
                pnlTip.Dock = DockStyle.Fill
            Else
                Try
                    ' Setting SelectedIndex fires lstAccounts_SelectedIndexChanged, which writes
                    ' the index back to Setting_DefaultAccount.
                    lstAccounts.SelectedIndex = CType(Settings("Setting_DefaultAccount", 0), Integer)
                Catch ex As Exception
                    If lstAccounts.Items.Count > 0 Then
                        lstAccounts.SelectedIndex = 0
                    End If
                End Try
            End If
        End If
        varCurrentChangesSaved = True
        progress.Visible = False
        progress.CurrentlyEnabled = False
        btnRefreshAccounts.Enabled = True

    End Sub

    Public Delegate Sub del_SendMail(ByVal MailSent As Boolean, ByVal Correspondence As Correspondence)
    ''' <summary>
    ''' On failure it clears CurrentCorrespondence so the next Send takes the new-message path in
    ''' PreMailSend, marks changes unsaved so closing offers a draft, and re-enables Send. On
    ''' success it marks the message sent, adds it to the work order unless it was already listed as
    ''' a draft, re-renders the work order control, flags that control as changed and calls its OK
    ''' handler.
    ''' </summary>
    Sub PostMailSend(ByVal MailSent As Boolean, ByVal Correspondence As Correspondence)
        Select Case MailSent
            Case False
                varCurrentChangesSaved = False
                CurrentCorrespondence = Nothing
                MessageBox.Show("The system was unable to send the email.  Please try again in a few moments.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                pnlSendMail.Visible = False
                btnSend.Enabled = True
            Case Else
                lblSent.Visible = True
                CurrentCorrespondence.Correspondence_Sent = True
                If IsDraft = False Then
                    Me.CurrentWorkOrder.Correspondence.Add(CurrentCorrespondence)
                End If
                CurrentWorkOrderControl.WorkOrderCorrespondence.RenderCorrespondence(CurrentWorkOrderControl)
                CurrentWorkOrderControl.CurrentChangesSaved = False
                varCurrentChangesSaved = True
                CurrentWorkOrderControl.btnOK_Click(Nothing, Nothing)
        End Select
    End Sub

    ''' <summary>
    ''' Builds the correspondence from the form, then starts the send thread. The subject keeps its
    ''' text when EmailTagging already finds a "dt-ticket-" tag; otherwise the work order's
    ''' generated tag is appended after a space, so replying to a tagged subject does not add a
    ''' second tag.
    ''' </summary>
    Sub PreMailSend()
        IsDraft = False
        If CurrentCorrespondence Is Nothing Then
            CurrentCorrespondence = New Correspondence
        Else
            IsDraft = True
        End If
        CurrentCorrespondence.GUID = CurrentWorkOrder.GUID
        CurrentCorrespondence.Correspondence_Body = Me.txtBody.Text
        Dim tmpEmailTagging As New EmailTagging(txtSubject.Text, "dt-ticket-")
        If tmpEmailTagging.TagFound = True Then
            CurrentCorrespondence.Correspondence_Subject = txtSubject.Text
        Else
            CurrentCorrespondence.Correspondence_Subject = txtSubject.Text & " " & New EmailTagging().GenerateTag(CurrentWorkOrder.Identifier)
        End If


        ' SelectedItem is Nothing when no account is selected.
        varSMTPServerName = lstAccounts.SelectedItem
        CurrentCorrespondence.Correspondence_To = ""
        varToList.Clear()
        For Each sub_item As DraderelBoxSubItem In lstRecipients.Items
            Dim tmpValue As New Object
            tmpValue = sub_item.Tag
            If TypeOf (tmpValue) Is User Then

                Dim tmpUser As User = sub_item.Tag
                If Not tmpUser Is Nothing Then
                    tmpValue = tmpUser.User_Email
                End If
            End If
            varToList.Add(tmpValue)
            ' Only the last item is written without a trailing separator, so two recipients give
            ' "x@a, y@b".
            If lstRecipients.Items.IndexOf(sub_item) = (Me.lstRecipients.Items.Count - 1) Then
                CurrentCorrespondence.Correspondence_To &= tmpValue
            Else
                CurrentCorrespondence.Correspondence_To &= tmpValue & ", "
            End If
        Next
        ' The sender is the session user's email, and the date is stored as a string in the
        ' current culture's format.
        CurrentCorrespondence.Correspondence_From = CurrentSession.CurrentUser.User_Email
        CurrentCorrespondence.Correspondence_Date = Now.ToString
        varCurrentSendMailThread = New Threading.Thread(AddressOf thread_SendMail)
        varCurrentSendMailThread.Start()
    End Sub

    ''' <summary>
    ''' Turns a sent message into a new reply in the same window. It quotes the old body under a
    ''' header, sets the original sender as the only recipient, re-enables editing, and finally
    ''' clears CurrentCorrespondence so the next Send creates a new correspondence that gets added
    ''' to the work order.
    ''' </summary>
    Sub Reply()
        Dim tmpBody As String = txtBody.TextOnly
        ' Each Insert goes at position 0, so the lines appear in reverse order: two blank lines,
        ' the rule, From, To, Date, then Subject with a blank line, then the old body.
        tmpBody = tmpBody.Insert(0, "Subject: " & CurrentCorrespondence.Correspondence_Subject & vbCrLf & vbCrLf)
        tmpBody = tmpBody.Insert(0, "Date: " & CurrentCorrespondence.Correspondence_Date & vbCrLf)
        tmpBody = tmpBody.Insert(0, "To: " & CurrentCorrespondence.Correspondence_To & vbCrLf)
        tmpBody = tmpBody.Insert(0, "From: " & CurrentCorrespondence.Correspondence_From & vbCrLf)
        tmpBody = tmpBody.Insert(0, "____________________________________________________________" & vbCrLf)
        tmpBody = tmpBody.Insert(0, vbCrLf)
        tmpBody = tmpBody.Insert(0, vbCrLf)
        Dim tmpForwardArrayList As New ArrayList
        tmpForwardArrayList.Add(CurrentCorrespondence.Correspondence_From)
        ' CurrentCorrespondence is still set here, so the caption rebuilt by RenderRecipients uses
        ' the existing-message branch.
        RenderRecipients(tmpForwardArrayList)
        txtBody.TextOnly = tmpBody
        txtSubject.Text = txtSubject.Text
        txtSubject.ReadOnly = False
        txtBody.Readonly = False
        btnBrowseRecipients.Enabled = True
        lstRecipients.Enabled = True
        btnSaveDraft.Enabled = True
        btnSend.Enabled = True
        btnSend.Text = "&Send"
        txtBody.Focus()
        ' Cleared last because the lines above still read its fields.
        CurrentCorrespondence = Nothing
    End Sub

    ''' <summary>
    ''' Opens the object browser limited to technician users with multiple check selection. OK
    ''' replaces every recipient with the chosen users, and Cancel leaves the list as it was.
    ''' Exceptions are swallowed, and the caption is rebuilt either way.
    ''' </summary>
    Private Sub btnBrowseRecipients_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseRecipients.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim dlg As New frmObjectBrowser
            dlg.CurrentBrowseMode = TheObjectType.User
            dlg.CurrentSideBarMode = TheCurrentSideBarMode.None
            dlg.CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti
            dlg.CurrentUserTypeFilter = TheUserType.Technician

            Select Case dlg.ShowDialog()

                Case DialogResult.OK
                    Me.lstRecipients.Items.Clear()

                    For Each tmpUser As User In dlg.CurrentSelectedItems
                        Dim tmpSubItem As New DraderelBoxSubItem(tmpUser.User_Name)
                        tmpSubItem.Tag = tmpUser
                        lstRecipients.Items.Add(tmpSubItem)
                    Next
                    lstRecipients.Reset()
            End Select
        Catch ex As Exception

        End Try
        GenerateCaption()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Walks the box one character at a time by selecting it. It opens a new span whenever the
    ''' colour name, font family or size differs from the previous character, and opens or closes b
    ''' and i tags when bold or italic changes. For "ab" with only b bold it gives
    ''' &lt;html&gt;&lt;span ...&gt;a&lt;b&gt;b&lt;/b&gt;&lt;/span&gt;&lt;/html&gt;. An empty box
    ''' returns Nothing.
    ''' </summary>
    Function ConvertToHTML(ByVal Box As RichTextBox) As String
        Dim html As String
        If Box.Text.Length <> 0 Then
            Dim bIsBold, bIsItalic As Boolean
            Dim j As Integer
            Dim dwStart, dwLen As Long

            dwStart = 0 : dwLen = Box.TextLength
            Box.Select(0, 1)
            html = "<html>"
            With Box
                Dim sFont As String = (.SelectionColor.ToKnownColor.ToString)
                bIsBold = .SelectionFont.Bold
                bIsItalic = .SelectionFont.Italic
                Dim sz As String = .SelectionFont.FontFamily.Name
                Dim nSize As Short = CShort(.SelectionFont.Size)

                html &= "<span style=" & Chr(34) & "font-family: " & sz & "; font-size: " & nSize & "pt" & "; color: " & sFont & Chr(34) & ">"
                If bIsBold Then html &= "<b>"
                If bIsItalic Then html &= "<i>"
                html &= .Text.Substring(0, 1)
                ' j is 1-based, as Mid expects, while Select and Substring take the 0-based j - 1.
                For j = 2 To .Text.Length
                    .Select(j - 1, 1)
                    ' A line feed emits <br> before the character itself is appended as well.
                    If .Text.Substring(j - 1, 1) = Convert.ToChar(10) Then
                        html &= "<br>"
                    End If
                    If (.SelectionColor.ToKnownColor.ToString <> sFont) Or _
                        (.SelectionFont.FontFamily.Name <> sz) Or _
                        (.SelectionFont.Size() <> nSize) Then

                        html &= "</span><span style=" & Chr(34) & "font-family: " & .SelectionFont.FontFamily.Name & "; font-size: " & .SelectionFont.Size & "pt" & "; color: " & .SelectionColor.ToKnownColor.ToString & Chr(34) & ">"
                    End If

                    If .SelectionFont.Bold <> bIsBold Then
                        If Not .SelectionFont.Bold Then
                            html &= "</b>"
                        Else
                            html &= "<b>"
                        End If
                    End If
                    If .SelectionFont.Italic <> bIsItalic Then
                        If Not .SelectionFont.Italic Then
                            html &= "</i>"
                        Else
                            html &= "<i>"
                        End If
                    End If
                    html &= Mid(.Text, j, 1)

                    ' Keeps the current character's formatting as the baseline the next character
                    ' is compared against.
                    sFont = (.SelectionColor.ToKnownColor.ToString)
                    bIsBold = .SelectionFont.Bold
                    bIsItalic = .SelectionFont.Italic
                    sz = .SelectionFont.FontFamily.Name
                    nSize = CShort(.SelectionFont.Size)

                Next
                ' Closes any bold or italic still open at the end, before the final span.
                If bIsBold Then html &= "</b>"
                If bIsItalic Then html &= "</i>"
                html &= "</span></html>"
                ' The selection ends up covering the whole text, from 0 to the original
                ' TextLength.
                Box.Select(CInt(dwStart), CInt(dwLen))
                Return html
            End With
        End If
        Return Nothing
    End Function

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Disables Send and Save Draft and shows the busy panel first. A new or unsent message is sent
    ''' through PreMailSend; a sent one goes to Reply, which re-enables both buttons.
    ''' </summary>
    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSend.Click
        Cursor.Current = Cursors.WaitCursor
        pnlSendMail.Visible = True
        pnlSendMail.CurrentlyEnabled = True
        btnSend.Enabled = False
        btnSaveDraft.Enabled = False
        If CurrentCorrespondence Is Nothing Then
            PreMailSend()
        Else
            If CurrentCorrespondence.Correspondence_Sent = False Then
                PreMailSend()
            Else
                Reply()
            End If
        End If
    End Sub

    Private Sub txtBody_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Unsaved changes prompt for a draft. Yes cancels this close and saves the draft;
    ''' btnSaveDraft_Click then closes the window itself, and because the flag is already True that
    ''' second close goes through without a prompt. No marks the window closed and lets it close.
    ''' </summary>
    Private Sub SendEmail_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If varCurrentChangesSaved = True Then
            varWindowClosed = True
            Return
        End If
        Select Case MessageBox.Show("Would you like to save the current email as a draft?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case DialogResult.Yes
                e.Cancel = True
                varCurrentChangesSaved = True
                btnSaveDraft_Click(sender, e)
            Case Else
                varWindowClosed = True
                Return
        End Select
    End Sub

    ''' <summary>
    ''' Existing messages are shown with any "Draft" tag removed from the subject. Sent ones become
    ''' read-only, while unsent ones jump to EnableEditing to share the editable setup used for new
    ''' messages. Both background loads start last, after the caption and position are set.
    ''' </summary>
    Private Sub SendEmail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tbSend.BackColor = modColorScheme.Color_SubColor
        tbSettings.BackColor = modColorScheme.Color_SubColor
        If Not CurrentWorkOrder Is Nothing Then
            lblInfo.Text &= vbCrLf & vbCrLf & "The following tag will be added to the subject line: " & New EmailTagging().GenerateTag(CurrentWorkOrder.Identifier)
        End If
        If Not CurrentCorrespondence Is Nothing Then
            txtBody.Text = DecodeString(CurrentCorrespondence.Correspondence_Body)
            Dim tmpTagInfo As New EmailTagging(CurrentCorrespondence.Correspondence_Subject, "Draft")
            If tmpTagInfo.TagFound Then
                txtSubject.Text = New EmailTagging().RemoveTag(CurrentCorrespondence.Correspondence_Subject, "Draft")
            Else
                txtSubject.Text = CurrentCorrespondence.Correspondence_Subject
            End If

            Select Case CurrentCorrespondence.Correspondence_Sent
                Case True
                    lblTimeStamp.Text = "Message was sent on " & CurrentCorrespondence.Correspondence_Date
                    btnSaveDraft.Enabled = False
                Case Else
                    lblTimeStamp.Text = "Message has not been sent yet."
                    ' Jumps into the Else branch so unsent drafts skip the read-only lines below.
                    GoTo EnableEditing
            End Select
            txtSubject.ReadOnly = True
            txtBody.Readonly = True
            btnBrowseRecipients.Enabled = False
            lstRecipients.Enabled = False
        Else
EnableEditing:
            txtSubject.ReadOnly = False
            txtBody.Readonly = False
            btnBrowseRecipients.Enabled = True
            lstRecipients.Enabled = True
        End If
        ' Assigning Checked fires chkTag_CheckedChanged, which writes the same value back to the
        ' setting.
        chkTag.Checked = CType(Settings("Setting_TagEmail", True), Boolean)
        tbSend.BackColor = modColorScheme.Color_SubColor
        tbSettings.BackColor = modColorScheme.Color_SubColor
        GenerateCaption()
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        ' Both callbacks reset varCurrentChangesSaved, which the subject and body assignments
        ' above have set to False through their TextChanged handlers.
        GenerateAccounts()
        GenerateRecipients()
    End Sub

    ''' <summary>
    ''' Adding an item to the list opens the user browser instead, and that browser replaces the
    ''' whole list.
    ''' </summary>
    Private Sub lstRecipients_OnItemAdded() Handles lstRecipients.OnItemAdded
        btnBrowseRecipients_Click(Nothing, Nothing)
    End Sub

    Private Sub txtSubject_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSubject.TextChanged
        GenerateCaption()
        varCurrentChangesSaved = False
    End Sub

    Private Sub btnRefreshAccounts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshAccounts.Click
        GenerateAccounts()
    End Sub

    Private Sub lstAccounts_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstAccounts.SelectedIndexChanged
        ' Stored so the next window preselects the same account in RenderAccounts.
        Settings("Setting_DefaultAccount") = lstAccounts.SelectedIndex
    End Sub

    Private Sub chkTag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTag.CheckedChanged
        Settings("Setting_TagEmail") = chkTag.Checked
    End Sub

    ''' <summary>
    ''' Saves the message unsent, without contacting the server. A new message is added to the work
    ''' order's list, while an existing draft is updated in place. The work order control is then
    ''' refreshed and flagged as changed, and the window closes.
    ''' </summary>
    Private Sub btnSaveDraft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDraft.Click
        Cursor.Current = Cursors.WaitCursor
        Dim tmpDraftMode As Boolean = False
        If CurrentCorrespondence Is Nothing Then
            CurrentCorrespondence = New Correspondence
        Else
            tmpDraftMode = True
        End If
        CurrentCorrespondence.GUID = CurrentWorkOrder.GUID
        CurrentCorrespondence.Correspondence_Body = Me.txtBody.Text
        CurrentCorrespondence.Correspondence_To = ""
        Dim tmpEmailTagger As New EmailTagging(txtSubject.Text, "Draft")
        ' A "Draft" tag is appended only when missing; when it is already present,
        ' Correspondence_Subject is not reassigned and keeps its earlier value.
        If tmpEmailTagger.TagFound = False Then
            CurrentCorrespondence.Correspondence_Subject = txtSubject.Text & " " & New EmailTagging(txtSubject.Text, "Draft").GenerateTag("")
        End If
        For Each sub_item As DraderelBoxSubItem In lstRecipients.Items

            Dim tmpValue As New Object
            tmpValue = sub_item.Tag
            If TypeOf (tmpValue) Is User Then
                Dim tmpUser As User = sub_item.Tag
                If Not tmpUser Is Nothing Then
                    tmpValue = tmpUser.User_Email
                End If
            End If
            varToList.Add(tmpValue)
            If lstRecipients.Items.IndexOf(sub_item) = (Me.lstRecipients.Items.Count - 1) Then
                CurrentCorrespondence.Correspondence_To &= tmpValue
            Else
                CurrentCorrespondence.Correspondence_To &= tmpValue & ", "
            End If
        Next
        CurrentCorrespondence.Correspondence_From = CurrentSession.CurrentUser.User_Email
        CurrentCorrespondence.Correspondence_Date = Now.ToString
        CurrentCorrespondence.Correspondence_Sent = False
        If tmpDraftMode = False Then
            CurrentWorkOrder.Correspondence.Add(CurrentCorrespondence)
        End If
        CurrentWorkOrderControl.WorkOrderCorrespondence.RenderCorrespondence(CurrentWorkOrderControl)
        CurrentWorkOrderControl.CurrentChangesSaved = False
        varCurrentChangesSaved = True
        Cursor.Current = Cursors.Default
        CloseWindow()
    End Sub

    ''' <summary>
    ''' Opens the limited user editor prefilled with the item's text; OK replaces the item's text
    ''' and tag with the returned user. The caption is rebuilt in Finally, even when the dialog
    ''' throws.
    ''' </summary>
    Private Sub lstRecipients_OnItemEdited(ByVal Item As DraderelBoxSubItem) Handles lstRecipients.OnItemEdited
        Cursor.Current = Cursors.WaitCursor
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim dlg As New frmEditUserLimited
            dlg.CurrentUserName = Item.ItemText

            Select Case dlg.ShowDialog()
                Case DialogResult.OK
                    Item.ItemText = dlg.CurrentUser.User_Name
                    Item.Tag = dlg.CurrentUser
            End Select
            Cursor.Current = Cursors.Default
        Catch ex As Exception
        Finally
            GenerateCaption()
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Any body edit marks the message unsaved, so closing offers to keep it as a draft.
    ''' </summary>
    Private Sub txtBody_TextChanged1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBody.TextChanged
        varCurrentChangesSaved = False
    End Sub
End Class
