' Provides the document tab for creating or editing one user account: a form of text boxes, combo
' boxes, a notes list and child controls for custom fields, attachments and links, plus the
' user-type checkboxes and policy renderer in the main window's side panel. The constructor
' chooses a mode: Add starts from a blank User whose type and restrictions come from the
' side-panel checkbox, and Edit loads the account on a background thread and marshals RenderUser
' back onto the UI thread. Edits flow into CurrentUser through GenerateUser just before Add or
' Edit sends it to UserManagement. The CurrentChangesSaved flag is shared state that every change
' handler clears; it drives the OK button and the main menu's save item, and Close consults it
' before discarding the tab.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.ObjectManagement
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Management.CurrentSession.modCurrentSession
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.Settings.ModSettings
Imports FendeTix.DranoTro.RemoteAccess.WebServices.modWebServices
Imports FendeTix.DranoTro.RemoteAccess.Service.modService
Imports Microsoft.Win32
Imports FendeTix.DranoTro


Public Class ctrlUser
    Sub New(ByVal TabPage As TD.SandDock.DockControl, ByVal TemporaryUserName As String, ByVal CurrentMode As TheCurrentMode, ByVal UserSecurityRestrictionSettings As UserSecurityPolicy)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Me.pnlStatus.Dock = DockStyle.Fill

        ' The tab page must be stored before its Text is set below and before GenerateTabImage
        ' uses it, since both dereference it.
        Me.CurrentUserTabPage = TabPage

        ' Current Mode
        Me.CurrentMode = CurrentMode
        ' Assigning txtUsername.Text on the next line fires txtUsername_TextChanged, which calls
        ' CheckIfFilled and marks a non-blank name as unsaved; the Add branch resets the flag, and
        ' in Edit mode RenderUser resets it once loading finishes.
        Me.CurrentUser.User_Name = TemporaryUserName
        txtUsername.Text = TemporaryUserName
        Me.CurrentTemporaryUserName = TemporaryUserName
        Me.CurrentUserTabPage.Text = TemporaryUserName
        Me.CurrentUserSecurityRestrictions = UserSecurityRestrictionSettings

        ' Render Security Policy
        Me.RenderSecurityPolicy()

        ' Populate Fields
        Me.RenderList(CurrentDepartments, lstDepartment)
        ' Each list is rebuilt by RenderList, so both combos start with a blank entry and the
        ' "<Create Item>" entry ahead of the shared department and location items.
        Me.RenderList(CurrentLocations, lstLocation)

        Me.GenerateTabImage()

        ' Mode decides where the data comes from: Add builds a new account from the side-panel
        ' choice, and Edit fetches the existing one named by TemporaryUserName.
        Select Case Me.CurrentMode
            Case TheCurrentMode.Add
                ' The checkboxes are tested in order and the first checked one wins; the requester
                ' and customer branches both copy the requester profile's restrictions and differ
                ' only in User_Type. If none is checked, the new User keeps its default type and
                ' restrictions.
                If DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserRequester.Checked Then
                    Me.CurrentUser.User_SecurityRestrictions = Profiles_Requester.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Staff
                ElseIf DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserAdministrator.Checked Then
                    Me.CurrentUser.User_SecurityRestrictions = Profiles_Administrator.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Administrator
                ElseIf DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserTechnician.Checked Then
                    Me.CurrentUser.User_SecurityRestrictions = Profiles_Technician.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Technician
                ElseIf DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserCustomer.Checked Then
                    Me.CurrentUser.User_SecurityRestrictions = Profiles_Requester.User_SecurityRestrictions
                    Me.CurrentUser.User_Type = TheUserType.Customer
                End If

                ' Resets the unsaved state caused by filling txtUsername above, so a fresh tab
                ' opens with OK disabled until the user edits something.
                Me.CurrentChangesSaved = True
                ' Add mode has nothing to load, so the status panel (docked to fill the control)
                ' is hidden at once; in Edit mode RenderUser hides it once loading succeeds.
                Me.pnlStatus.Visible = False
            Case TheCurrentMode.Edit
                ' Returns right away; the account arrives later through xGetUser on a worker
                ' thread.
                Me.GetUser()
        End Select
    End Sub


#Region " Current Mode Properties "

    ''' <summary>
    ''' Starts in Add so a control that never has its mode set behaves as a creation form.
    ''' </summary>
    Dim xCurrentMode As TheCurrentMode = TheCurrentMode.Add
    Dim xCurrentChangesSaved As Boolean
    ''' <summary>
    ''' Created with the control, so CurrentUser is not Nothing when the constructor writes
    ''' User_Name into it.
    ''' </summary>
    Dim xCurrentUser As New User

    ''' <summary>
    ''' Name of the account as it was last loaded or saved. It stays the old name while the text box
    ''' holds a pending rename, and it is the key passed to UserManagement.User_Edit and to the main
    ''' list view's EditUserToListView.
    ''' </summary>
    Public Property CurrentTemporaryUserName As String

    ''' <summary>
    ''' Setting the mode also relabels the OK button; entering Edit mode enables printing because a
    ''' stored account now exists.
    ''' </summary>
    Public Property CurrentMode As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            xCurrentMode = Value

            Select Case Value
                Case TheCurrentMode.Add
                    btnOK.Text = "C&reate"
                Case TheCurrentMode.Edit
                    btnOK.Text = "&Save"
                    btnPrint.Enabled = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The dock tab that hosts this control; its caption shows the account name, and Close removes
    ''' it from the main document container.
    ''' </summary>
    Public Property CurrentUserTabPage As TD.SandDock.DockControl

    ''' <summary>
    ''' False means there are edits to save: the OK button and the main form's mnuSaveUser item are
    ''' enabled. True disables both. The setter does this on every assignment, even when the value
    ''' is unchanged.
    ''' </summary>
    Public Property CurrentChangesSaved() As Boolean
        Get
            Return xCurrentChangesSaved
        End Get
        Set(ByVal Value As Boolean)
            Const Saved As Boolean = True

            xCurrentChangesSaved = Value

            If Value = Not Saved Then
                btnOK.Enabled = True
                DranoTro.Forms.modForms.frmMain.mnuSaveUser.Enabled = True
            ElseIf Value = Saved Then
                btnOK.Enabled = False
                DranoTro.Forms.modForms.frmMain.mnuSaveUser.Enabled = False
            End If
        End Set
    End Property

    ''' <summary>
    ''' Holds the User object that GenerateUser fills from the form and RenderUser displays;
    ''' xGetUser replaces it from a worker thread and RenderError replaces it with an empty User.
    ''' </summary>
    Public Property CurrentUser As User
        Get
            Return xCurrentUser
        End Get
        Set(ByVal Value As User)
            xCurrentUser = Value
        End Set
    End Property

    ' Current User Security Policy
    Dim xCurrentUserSecurityRestrictions As UserSecurityPolicy
    ''' <summary>
    ''' The policy supplied to the constructor. Add and Edit consult it for create and edit
    ''' permission, xGetUser passes it to the server fetch, and RenderSecurityPolicy pushes it into
    ''' the policy renderers.
    ''' </summary>
    Public Property CurrentUserSecurityRestrictions As UserSecurityPolicy
        Get
            Return xCurrentUserSecurityRestrictions
        End Get
        Set(ByVal Value As UserSecurityPolicy)
            xCurrentUserSecurityRestrictions = Value
        End Set
    End Property

#End Region

#Region " Subroutines "

    ''' <summary>
    ''' Sets the tab icon and reselects the right-hand dock pane last chosen for this control type.
    ''' Close stores the pane index under Me.Name, and 0 is used when nothing is stored.
    ''' </summary>
    Sub GenerateTabImage()
        Me.CurrentUserTabPage.TabImage = Me.ImageContainerDranoTro.GetImageFromObjectType(TheObjectType.User, TheWorkOrderPriority.Medium)

        ' An error here, such as a stored index beyond the current pane count, is swallowed, so
        ' the default pane stays selected.
        Try
            Dim layoutSystem As TD.SandDock.ControlLayoutSystem = Me.rightSandDock.LayoutSystem.LayoutSystems(0)

            layoutSystem.SelectedControl = layoutSystem.Controls(CInt(Settings(Me.Name, 0)))
        Catch thrownException As System.Exception
        End Try
    End Sub

    ''' <summary>
    ''' Creates the account on the server from the form's contents and returns False when the server
    ''' rejects it. A denied permission shows the security dialog without contacting the server.
    ''' </summary>
    Function Add() As Boolean
        If Me.CurrentUserSecurityRestrictions.IsAllowed(TheSecurityOperation.User_Create) Then
            ' Copies every form field into CurrentUser so the create request sends what is on
            ' screen.
            Me.GenerateUser()

            Dim ReturnResponse As Response = UserManagement.User_Create(Me.CurrentUser)

            If ReturnResponse.Response = TheRequestResponse.[True] Then
                ' After a successful create the tab switches to Edit mode, so later saves go
                ' through Edit with the stored name as the key.
                Me.CurrentMode = TheCurrentMode.Edit
                Me.CurrentChangesSaved = True
                Me.CurrentTemporaryUserName = Me.CurrentUser.User_Name
                Me.CurrentUserTabPage.Text = Me.CurrentUser.User_Name
                ' The server-assigned identifier and GUID are kept on the User so later edits,
                ' reports and links refer to the stored record.
                Me.CurrentUser.Identifier = ReturnResponse.ReturnID
                Me.CurrentUser.GUID = ReturnResponse.ReturnGUID
                Me.txtActivityLog.Text = DecodeString(ReturnResponse.ReturnObject2)

                ' The main list view is updated only while it shows the Users folder; otherwise
                ' the new account will appear when that folder is next listed.
                If FormatPath(DranoTro.Forms.modForms.frmMain.CurrentDirectory) = "\Users" Then
                    DranoTro.Forms.modForms.frmMain.AddUserToListView(Me.CurrentUser.GenerateContentListItem(DranoTro.Forms.modForms.frmMain.GenerateListViewFieldNames), True, -1)
                    RefreshListView(DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain)
                End If

                If UseDocumentTitlesForTabs Then Me.Parent.Text = ObjectParent.GenerateCaption(CurrentUser, True)

                Return True
            Else
                MessageBox.Show(ReturnResponse.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

                Return False
            End If
        Else
            Dim objSecurityDialog As New frmSecurityDialog
            objSecurityDialog.ShowDialog()
            Return True
        End If
    End Function

    ''' <summary>
    ''' Saves an existing account and returns the server's response code, or Restricted when neither
    ''' permission rule lets the operator edit. DisplayErrorMessage controls both the own-account
    ''' warning and the error box.
    ''' </summary>
    Function Edit(Optional ByVal DisplayErrorMessage As Boolean = True) As TheRequestResponse
        ' VB's And binds tighter than Or, so this reads: IsAllowed(User_Edit) Or (same user name,
        ' compared without case, And that account may change its own details). Both the account
        ' that was opened (CurrentTemporaryUserName) and the name in the box (CurrentUser.User_Name,
        ' which txtUsername_TextChanged keeps in step) must be the session user's: typing one's own
        ' name into another account does not make it one's own, and a rename still needs User_Edit.
        If Me.CurrentUserSecurityRestrictions.IsAllowed(TheSecurityOperation.User_Edit) Or _
                CurrentSession.CurrentUser.User_Name.ToLower = Me.CurrentTemporaryUserName.ToLower And CurrentSession.CurrentUser.User_Name.ToLower = Me.CurrentUser.User_Name.ToLower And Me.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CanIChangeMyOwnDetails) Then
            ' Must run while CurrentUser.User_Name still reflects the typed name; the warning
            ' appears only when that name matches the session user.
            Me.CheckIfChangingOwnAccount(DisplayErrorMessage)
            Me.GenerateUser()

            ' The old name in CurrentTemporaryUserName identifies which account to update, so a
            ' rename sends the old name and the new User together.
            Dim ReturnResponse As Response = UserManagement.User_Edit(Me.CurrentTemporaryUserName, Me.CurrentUser)

            If ReturnResponse.Response = TheRequestResponse.[True] Then
                ' The list view entry is found by the old name, so this must run before
                ' CurrentTemporaryUserName is moved to the new name below.
                If FormatPath(DranoTro.Forms.modForms.frmMain.CurrentDirectory) = "\Users" Then
                    DranoTro.Forms.modForms.frmMain.EditUserToListView(Me.CurrentTemporaryUserName, Me.CurrentUser.GenerateContentListItem(DranoTro.Forms.modForms.frmMain.GenerateListViewFieldNames))
                    RefreshListView(DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain)
                End If

                ' From here the new name is the key for further saves, the tab caption and the
                ' close prompt.
                Me.CurrentTemporaryUserName = Me.CurrentUser.User_Name
                Me.CurrentMode = TheCurrentMode.Edit
                Me.CurrentChangesSaved = True
                Me.CurrentUserTabPage.Text = Me.CurrentUser.User_Name
                Me.txtActivityLog.Text = DecodeString(ReturnResponse.ReturnObject2)

                If UseDocumentTitlesForTabs Then Me.Parent.Text = ObjectParent.GenerateCaption(CurrentUser, True)
            ElseIf DisplayErrorMessage Then
                MessageBox.Show(ReturnResponse.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

            ' A failed save returns the server's code and leaves CurrentChangesSaved False, so the
            ' OK button stays enabled for another try.
            Return ReturnResponse.Response
        Else
            Dim objSecurityDialog As New frmSecurityDialog
            objSecurityDialog.ShowDialog()
            Return TheRequestResponse.Restricted
        End If
    End Function

    ''' <summary>
    ''' Returns True when the tab was removed and False when the user cancels. The selected
    ''' right-hand pane index is saved first so GenerateTabImage can restore it in the next tab of
    ''' this type.
    ''' </summary>
    Function Close() As Boolean


        Try
            Dim layoutSystem As TD.SandDock.ControlLayoutSystem = Me.rightSandDock.LayoutSystem.LayoutSystems(0)

                Settings(Me.Name) = layoutSystem.Controls.IndexOf(layoutSystem.SelectedControl)
            Catch thrownException As System.Exception
            End Try

            Select Case Me.CurrentChangesSaved
                Case True
                    ' Disposing first runs ctrlUser_Disposed, which detaches the child control
                    ' events, before the tab is taken out of the document container.
                    Me.Dispose()
                    DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.RemoveDocument(Me.CurrentUserTabPage)
                    Close = True
                Case Else
                Select Case MessageBox.Show("Would you like to save changes made to " & Me.CurrentTemporaryUserName & "?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                    Case DialogResult.Yes
                        ' Saving goes through the mode's own path, so an unsaved new account is
                        ' created and an existing one is updated with errors shown.
                        If Me.CurrentMode = TheCurrentMode.Add Then
                            Me.Add()
                        Else
                            Me.Edit(True)
                        End If
                        ' Re-enters Close: if the save succeeded the flag is True and the tab
                        ' closes; if it failed the save question appears again.
                        Me.Close()
                    Case DialogResult.No
                        ' Discarding edits marks the tab saved so nothing else asks about them
                        ' while it is torn down.
                        Me.CurrentChangesSaved = True
                        Me.Dispose()
                        DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.RemoveDocument(Me.CurrentUserTabPage)
                        Return True
                    Case DialogResult.Cancel
                        Return False
                End Select
            End Select
    End Function

    ''' <summary>
    ''' Called by nearly every change handler. A non-blank user name marks the form unsaved; a blank
    ''' or whitespace-only name marks it saved, which disables OK, so no account can be submitted
    ''' from the button without a name. For example, typing "  " leaves OK disabled, while "jsmith"
    ''' enables it.
    ''' </summary>
    Sub CheckIfFilled()
        If txtUsername.Text.Trim.Length > 0 Then
            Me.CurrentChangesSaved = False
        Else
            Me.CurrentChangesSaved = True
        End If
    End Sub

    ''' <summary>
    ''' Printing is disabled while the fetch runs; RenderUser enables it again, and RenderError
    ''' leaves it off.
    ''' </summary>
    Sub GetUser()
        Me.btnPrint.Enabled = False
        ' The server call runs on a separate thread so the UI stays responsive; the thread reaches
        ' the controls only through Invoke.
        Dim GetWorkOrderThread As Threading.Thread = New Threading.Thread(AddressOf xGetUser)
        GetWorkOrderThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It fetches the account named by CurrentTemporaryUserName with the
    ''' session's credentials, then hands either the user or the error code to the UI thread.
    ''' </summary>
    Private Sub xGetUser()
        If MainFormClosed = False Then
            Dim RequestResponse As TheRequestResponse
            ' RequestResponse is passed ByRef and receives the failure code that RenderError
            ' displays when no user comes back.
            Dim ReturnUser As User = User_GetUser(CurrentSession.CurrentUser.User_Name, CurrentSession.CurrentUser.User_Password, CurrentTemporaryUserName, RequestResponse, Me.CurrentUserSecurityRestrictions)
            ' Pauses only the worker for half a second before rendering; the UI thread keeps
            ' running during the wait.
            Threading.Thread.Sleep(500)

            If ReturnUser IsNot Nothing Then
                ' Assigned on the worker thread before marshalling, so RenderUser reads the
                ' fetched object when it runs on the UI thread.
                Me.CurrentUser = ReturnUser
                ' MainFormClosed is checked again just before Invoke because the main form may
                ' close while the server call is running; an Invoke that fails because this tab
                ' was closed meanwhile is ignored.
                Try
                    If MainFormClosed = False Then Me.Invoke(New RenderForm_Delegate(AddressOf RenderUser))
                Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
                End Try
            Else
                Try
                    If MainFormClosed = False Then Me.Invoke(New RenderError_Delegate(AddressOf RenderError), RequestResponse)
                Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows this tab's policy in three places: the main window's side panel, this control's own
    ''' renderer and the custom field collection. The first two are redrawn. Calling
    ''' lstNotes_SelectedIndexChanged with Nothing arguments then syncs the note buttons with the
    ''' current selection.
    ''' </summary>
    Sub RenderSecurityPolicy()
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.CurrentSecurityPolicy = Me.CurrentUserSecurityRestrictions
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.Refresh()
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = Me.CurrentUserSecurityRestrictions
        Me.CurrentPolicyRenderer.Refresh()
        Me.FieldControlCollection.CurrentPolicyRenderer.CurrentSecurityPolicy = Me.CurrentUserSecurityRestrictions
        lstNotes_SelectedIndexChanged(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds a combo as a blank entry at index 0, then "&lt;Create Item&gt;", then the non-null
    ''' items in order. For example, {"Sales", Nothing, "IT"} yields "", "&lt;Create Item&gt;",
    ''' "Sales", "IT". Choosing "&lt;Create Item&gt;" later opens LookupItem through the selection
    ''' handlers.
    ''' </summary>
    Sub RenderList(ByVal Items As Object(), ByVal ComboBox As ComboBox)
        ComboBox.Items.Clear()
        ComboBox.Items.Add("")
        ComboBox.Items.Add("<Create Item>")
        Dim Item As Object

        For Each Item In Items
            If Item IsNot Nothing Then ComboBox.Items.Add(Item)
        Next
    End Sub

    ''' <summary>
    ''' Copies CurrentUser into the form on the UI thread. On Error Resume Next skips any line that
    ''' fails, such as a missing field value, and carries on with the rest.
    ''' </summary>
    Sub RenderUser()
        On Error Resume Next
        txtUsername.Text = Me.CurrentUser.User_Name
        ' The box shows one "7" per password character, so a six-character password displays as
        ' "777777"; GenerateUser never reads this box, and the password changes only through
        ' btnPassword.
        txtUserPassword.Text = New String("7"c, Me.CurrentUser.User_Password.Length)
        lstDepartment.SelectedItem = Me.CurrentUser.User_Department
        lstLocation.SelectedItem = Me.CurrentUser.User_Location
        txtEmail.Text = Me.CurrentUser.User_Email
        txtFirst.Text = Me.CurrentUser.User_FirstName
        txtLast.Text = Me.CurrentUser.User_LastName
        txtPhone.Text = Me.CurrentUser.User_Phone
        txtHours.Text = Me.CurrentUser.User_HourlyRate
        chkAdAuthenticate.Checked = Me.CurrentUser.User_AuthenticateActiveDirectory

        Dim Notes As String = Me.CurrentUser.User_Comments

        ' Comments are stored encoded; GenerateUser applies EncodeString on the way back.
        txtNotes.Text = DecodeString(Notes)

        ' Sidebar Type
        Select Case Me.CurrentUser.User_Type
            ' User_Type is compared as an integer: 0 requester, 1 administrator, 2 technician, 3
            ' customer. Each value checks the matching side-panel box.
            Case 1 ' Administrator
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserAdministrator.Checked = True
            Case 0 ' Requester
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserRequester.Checked = True
            Case 2 'Technician
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserTechnician.Checked = True
            Case 3
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserCustomer.Checked = True
        End Select

        DranoTro.Forms.modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Refresh()

        ' Render Company
        RenderCompany()

        ' Render User-defined Fields
        Me.FieldControlCollection.CurrentUserDefinedFieldCollection = Me.CurrentUser.UserDefinedFields
        Me.AttachmentsControl.AttachmentCollection = Me.CurrentUser.Attachments
        Me.LinkedItemsControl.LinkCollection = Me.CurrentUser.RelatedItems
        Me.txtActivityLog.Text = DecodeString(Me.CurrentUser.ActivityLog)
        If UseDocumentTitlesForTabs Then Me.Parent.Text = ObjectParent.GenerateCaption(CurrentUser, True)

        ' Notes
        lstNotes.BeginUpdate()
        lstNotes.Items.Clear()
        For Each Note As UserNote In Me.CurrentUser.User_Notes
            ' Each note is wrapped with its name as the visible text and the note object as its
            ' Tag; GenerateUser reads the Tag back.
            Me.lstNotes.Items.Add(New MagnoListBoxItem(Note.Note_Name, Note))
        Next
        lstNotes.EndUpdate()

        ' Filling the text boxes above fired their change handlers and marked the form unsaved, so
        ' the flag is reset last to show the freshly loaded account as saved.
        Me.CurrentChangesSaved = True
        Me.btnPrint.Enabled = True

        Me.pnlStatus.Visible = False
    End Sub

    ''' <summary>
    ''' Copies the form into CurrentUser just before a create or edit request. The password is not
    ''' copied here because btnPassword_Click writes it straight to CurrentUser.
    ''' </summary>
    Sub GenerateUser()
        Me.CurrentUser.User_Name = txtUsername.Text
        Me.CurrentUser.User_FirstName = txtFirst.Text
        Me.CurrentUser.User_LastName = txtLast.Text
        Me.CurrentUser.User_Phone = txtPhone.Text
        Me.CurrentUser.User_Email = txtEmail.Text
        Me.CurrentUser.User_Department = lstDepartment.SelectedItem
        Me.CurrentUser.User_Location = lstLocation.SelectedItem
        Me.CurrentUser.User_Comments = EncodeString(txtNotes.Text)
        Me.CurrentUser.User_HourlyRate = txtHours.Text
        Me.CurrentUser.User_Company = txtCompany.Text
        Me.CurrentUser.User_AuthenticateActiveDirectory = chkAdAuthenticate.Checked

        Me.CurrentUser.UserDefinedFields = Me.FieldControlCollection.CurrentUserDefinedFieldCollection
        Me.CurrentUser.Attachments = Me.AttachmentsControl.AttachmentCollection
        Me.CurrentUser.RelatedItems = Me.LinkedItemsControl.LinkCollection

        ' Notes
        Me.CurrentUser.User_Notes.Clear()
        For Item As Integer = 0 To lstNotes.Items.Count - 1
            Me.CurrentUser.User_Notes.Add(CType(lstNotes.Items(Item), MagnoListBoxItem).Tag)
        Next
    End Sub

    ''' <summary>
    ''' Runs on the UI thread when the fetch returns no user. It blanks CurrentUser, disables the
    ''' form and side panel, and leaves the status panel visible with the error text. Only Close
    ''' stays usable, and marking the tab saved lets it close without a save prompt.
    ''' </summary>
    Sub RenderError(ByVal RequestResponse As TheRequestResponse)
        Me.CurrentUser = New User
        Me.btnClose.Enabled = True
        Me.pnlUserInformation.Enabled = False
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.pnlMidUserInformation.Enabled = False
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lblUserRestrictions.Enabled = False
        Me.lblStat.Text = ErrorGenerator(RequestResponse)
        Me.imgWarning.Visible = True
        Me.CurrentChangesSaved = True
    End Sub

    ''' <summary>
    ''' Puts the side panel into this tab's state when the tab becomes current: the user type
    ''' checkbox, the save menu item and the policy renderers.
    ''' </summary>
    Sub RenderSidePanel()


        ' User Information
        ' Sidebar Type
        Select Case Me.CurrentUser.User_Type
            Case 0
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserRequester.Checked = True
            Case 1
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserAdministrator.Checked = True
            Case 2 ' Technician
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserTechnician.Checked = True
            Case 3
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.chkUserCustomer.Checked = True
        End Select

        ' "Set" the current changes so as to refresh the sidepanel
        Me.CurrentChangesSaved = Me.CurrentChangesSaved

        ' User Restrictions
        Me.RenderSecurityPolicy()

    End Sub

    ''' <summary>
    ''' When User_Company is Nothing or empty (VB's string comparison treats both alike), the text
    ''' box keeps whatever it already holds.
    ''' </summary>
    Sub RenderCompany()


        If Not CurrentUser.User_Company = Nothing Then
            Me.txtCompany.Text = CurrentUser.User_Company
        End If
    End Sub

    ''' <summary>
    ''' Opens the collection manager for departments or locations. On OK the combo is rebuilt from
    ''' the edited collection and the chosen item is selected; on any other result the combo is left
    ''' unchanged.
    ''' </summary>
    Sub LookupItem(ByVal CollectionMode As TheObjectType, ByVal sender As ComboBox)
        Dim LookupCollection As New frmCollectionManagement
        LookupCollection.CurrentMode = CollectionMode
        Select Case LookupCollection.ShowDialog
            Case DialogResult.OK
                RenderList(LookupCollection.CurrentCollection, sender)
                sender.SelectedItem = LookupCollection.CurrentSelectedItem
        End Select
    End Sub

    ''' <summary>
    ''' Lets the user pick companies from the object browser. Multi-select is allowed, but each pass
    ''' of the loop overwrites User_Company, so the last selected company wins; picking A then B
    ''' stores B.
    ''' </summary>
    Sub LookupCompany()
        If btnGetCompany.Enabled Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim CurrentCompany As Company
            Dim BrowseDatabase As New frmObjectBrowser
            BrowseDatabase.CurrentBrowseMode = TheObjectType.Company
            BrowseDatabase.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            BrowseDatabase.CurrentSideBarMode = TheCurrentSideBarMode.WorkOrderItemSelect

            Select Case BrowseDatabase.ShowDialog
                Case DialogResult.OK
                    ' Checking the first selection guards the loop and the unsaved mark against an
                    ' OK with nothing chosen.
                    If Not BrowseDatabase.CurrentSelectedItems(0) Is Nothing Then
                        For Each CurrentCompany In BrowseDatabase.CurrentSelectedItems

                            Me.CurrentUser.User_Company = CurrentCompany.Company_Name

                        Next
                        RenderCompany()
                        Me.CurrentChangesSaved = False
                    End If
            End Select
        End If

    End Sub

    ''' <summary>
    ''' Warns with a balloon on the OK button when the account being saved carries the session
    ''' user's name, compared without case. DoEvents first lets pending paints finish so the balloon
    ''' shows over an up-to-date form.
    ''' </summary>
    Sub CheckIfChangingOwnAccount(ByVal Check As Boolean)
        If Check Then
            If Me.CurrentUser.User_Name.ToLower = CurrentSession.CurrentUser.User_Name.ToLower Then
                Application.DoEvents()
                MagnoBalloon.Show("Because you are modifying your own account, if you change your password you will be locked out of the " & Application.ProductName & "." & vbCrLf & vbCrLf & "If this is the case, please log off after you have finished modifying your account.", Application.ProductName, BalloonTooltipIcon.Warning, Me.btnOK, _
                                    BalloonAlignment.TopLeft, True, False, 15)
            End If
        End If
    End Sub

#End Region


    ''' <summary>
    ''' OK is disabled during the request so a second click cannot send a duplicate create or save.
    ''' DoEvents repaints the disabled button before the blocking call.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Me.btnOK.Enabled = False
            Application.DoEvents()
            Me.Cursor = Cursors.WaitCursor


            Select Case Me.CurrentMode
                Case TheCurrentMode.Add
                    Add()
                Case TheCurrentMode.Edit
                    Edit()
            End Select

            ' Re-enables OK only when the save did not go through, for example after a server
            ' error.
            Me.btnOK.Enabled = Not Me.CurrentChangesSaved

            Me.Cursor = Cursors.Default
    End Sub

#Region "Changes Made"

    Private Sub txtNotes_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotes.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub lstDepartment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDepartment.SelectedIndexChanged
    End Sub

    Private Sub lstLocation_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstLocation.SelectedIndexChanged
        ' Picking "<Create Item>" opens the location manager instead of keeping that entry as a
        ' value.
        If Me.lstLocation.SelectedItem = "<Create Item>" Then
            Me.LookupItem(TheObjectType.Location, sender)
        End If
        Me.CheckIfFilled()
    End Sub

    Private Sub txtEmail_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtEmail.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtPhone_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPhone.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtLast_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLast.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtFirst_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFirst.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub txtUsername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUsername.TextChanged
        Me.CheckIfFilled()
        ' Keeps CurrentUser.User_Name in step with the box on every keystroke, which the
        ' own-account tests in Edit and CheckIfChangingOwnAccount rely on.
        Me.CurrentUser.User_Name = txtUsername.Text

    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtUserPassword.TextChanged
        Me.CheckIfFilled()
    End Sub

#End Region

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
            Me.Close()
    End Sub

    Private Sub txtPassword_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserPassword.KeyUp

    End Sub

    ''' <summary>
    ''' Sets the new password directly on CurrentUser and shows one "7" per character; for example,
    ''' "abc" shows as "777". Changing the box text fires txtPassword_TextChanged, which marks the
    ''' form unsaved.
    ''' </summary>
    Private Sub btnPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPassword.Click
        If btnPassword.Enabled Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

            Dim objSetPassword As New frmSetPassword
            Select Case objSetPassword.ShowDialog
                Case DialogResult.OK
                    Me.CurrentUser.User_Password = objSetPassword.Password
                    txtUserPassword.Text = New String("7"c, objSetPassword.Password.Length)

                    ' A blank password is accepted but the user is warned.
                    If Me.CurrentUser.User_Password.Length = 0 Then
                        Me.MagnoBalloon.Show("You have specified a blank password for this user.", "Blank Password", txtUserPassword, BalloonTooltipIcon.Warning)
                    End If
            End Select

            System.Windows.Forms.Cursor.Current = Cursors.Default
        End If
    End Sub

    Private Sub lstDepartment_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstDepartment.TextChanged
        Me.CheckIfFilled()
    End Sub

    Private Sub lstLocation_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstLocation.TextChanged
        Me.CheckIfFilled()
    End Sub


    Private Sub lblComments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblComments.Click
        Me.txtNotes.Select()
    End Sub

    Private Sub lblDept_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDept.Click
        Me.lstDepartment.Select()
    End Sub

    Private Sub lblPhone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPhone.Click
        Me.txtPhone.Select()
    End Sub

    Private Sub lblFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFirst.Click
        Me.txtFirst.Select()
    End Sub

    Private Sub lblUsername_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUsername.Click
        Me.txtUsername.Select()
    End Sub

    Private Sub lblPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPassword.Click
        ' The label moves focus to the button because the password is set only through its dialog.
        Me.btnPassword.Select()
    End Sub

    Private Sub lblLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLast.Click
        Me.txtLast.Select()
    End Sub

    Private Sub lblEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblEmail.Click
        Me.txtEmail.Select()
    End Sub

    Private Sub lblLocation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLocation.Click
        Me.lstLocation.Select()
    End Sub

    ''' <summary>
    ''' Opens the object report wizard for the loaded account. The button is enabled only in Edit
    ''' mode once an account has been loaded or saved.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If btnPrint.Enabled Then
            Dim objReports As New frmReportWizardGenerator
            objReports.CurrentReportType = frmReportWizardGenerator.ReportType.ObjectReport
            objReports.CurrentReportObjectParent = CurrentUser
            objReports.ShowDialog()
        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    Private Sub txtPhone_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPhone.Leave
        ' Reformats the number when focus leaves; the changed text fires txtPhone_TextChanged and
        ' marks the form unsaved.
        Me.txtPhone.Text = FormatPhone(Me.txtPhone.Text)
    End Sub

    Private Sub lstCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.CheckIfFilled()

    End Sub

    ''' <summary>
    ''' Steps the hourly rate by 0.25 and formats it with two decimals. For example, "1.5" up gives
    ''' "1.75", and "0.10" down gives "0.00" because values below 0.25 clamp to zero. An empty box
    ''' goes to "0.25" or "0.00", and non-numeric text shows a balloon without changing anything.
    ''' </summary>
    Private Sub MagnoUpDown_OnValueChanged(ByVal UpDown As FendeTix.MagnoUp.UpDown) Handles MagnoUpDown.OnValueChanged
        Try
            Select Case UpDown
                Case MagnoUp.UpDown.Up
                    If IsNumeric(txtHours.Text) Then
                        txtHours.Text = Format(CType(txtHours.Text, Double) + 0.25, "0.00")
                    Else
                        If txtHours.Text.Trim.Length = 0 Then
                            txtHours.Text = Format(0.25, "0.00")
                        Else
                            Me.MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Error)
                        End If
                    End If
                Case MagnoUp.UpDown.Down
                    If IsNumeric(txtHours.Text) Then
                        If CType(txtHours.Text, Double) >= 0.25 Then
                            txtHours.Text = Format(CType(txtHours.Text, Double) - 0.25, "0.00")
                        Else
                            txtHours.Text = Format(CType(0, Double), "0.00")
                        End If
                    Else
                        If txtHours.Text.Trim.Length = 0 Then
                            txtHours.Text = Format(CType(0, Double), "0.00")
                        Else
                            Me.MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Error)
                        End If
                    End If
            End Select
        Catch ex As Exception
            Me.MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Error)
        End Try

        Me.CheckIfFilled()
        txtHours.Select()

    End Sub

#Region "Notes"

    ''' <summary>
    ''' Adds the note returned by the dialog to the end of the list and marks the form unsaved; the
    ''' note reaches CurrentUser only through GenerateUser.
    ''' </summary>
    Sub Note_Add()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim objAddNote As New frmNoteAddEdit

        objAddNote.lblheader.Text = "Create a New Note for " & CurrentTemporaryUserName
        objAddNote.Text = "Create a New Note for " & CurrentTemporaryUserName

        Select Case objAddNote.ShowDialog
            Case DialogResult.OK
                lstNotes.Items.Add(New MagnoListBoxItem(objAddNote.UserNoteControl.ReturnNote.Note_Name, objAddNote.UserNoteControl.ReturnNote))
                Me.CurrentChangesSaved = False
        End Select

        lstNotes.Refresh()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    Sub Note_Edit()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Editing needs exactly one selected note, which matches the rule
        ' lstNotes_SelectedIndexChanged uses to enable the buttons.
        If lstNotes.SelectedItems.Count = 1 Then
            Dim objNote As New frmNoteAddEdit

            objNote.lblheader.Text = "Edit Note for " & CurrentTemporaryUserName
            objNote.Text = "Edit Note for " & CurrentTemporaryUserName

            ' The dialog starts from the selected note, read from the item's Tag.
            objNote.UserNoteControl.ReturnNote = lstNotes.SelectedItem.tag

            Select Case objNote.ShowDialog
                Case DialogResult.OK

                    Dim intSelectedIndex As Integer = lstNotes.SelectedIndices(0)

                    ' The old item is removed and the edited note inserted at the same index, so
                    ' the note keeps its place in the list.
                    lstNotes.Items.RemoveAt(intSelectedIndex)
                    lstNotes.Items.Insert(intSelectedIndex, New MagnoListBoxItem(objNote.UserNoteControl.ReturnNote.Note_Name, objNote.UserNoteControl.ReturnNote))

                    Me.lstNotes.SelectedItem = objNote.UserNoteControl.ReturnNote.Note_Name
                    Me.CurrentChangesSaved = False
            End Select
        End If

        lstNotes.Refresh()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    Sub Note_Remove()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' Removal needs exactly one selected note and a Yes answer; No leaves the list unchanged.
        If lstNotes.SelectedItems.Count = 1 Then
            Select Case MessageBox.Show("Are you sure you'd like to remove the selected note?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case DialogResult.Yes
                    lstNotes.Items.Remove(lstNotes.SelectedItem)
                    Me.CurrentChangesSaved = False
                Case DialogResult.No
            End Select
        End If

        lstNotes.Refresh()

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Edit and Remove are enabled only when exactly one note is selected.
    ''' </summary>
    Private Sub lstNotes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstNotes.SelectedIndexChanged
            If lstNotes.SelectedItems.Count = 1 Then
                Me.btnNoteEdit.Enabled = True
                Me.btnNoteRemove.Enabled = True
            Else
                Me.btnNoteEdit.Enabled = False
                Me.btnNoteRemove.Enabled = False
            End If
    End Sub

    Private Sub btnNoteAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteAdd.Click
            Me.Note_Add()
    End Sub

    Private Sub btnNoteEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteEdit.Click
            Me.Note_Edit()
    End Sub

    Private Sub btnNoteRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNoteRemove.Click
            Me.Note_Remove()
    End Sub

    Private Sub lstNotes_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstNotes.DoubleClick
            Me.Note_Edit()
    End Sub

#End Region

    Private Sub lstDepartment_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDepartment.SelectedValueChanged
        ' Picking "<Create Item>" opens the department manager instead of keeping that entry as a
        ' value.
        If lstDepartment.SelectedItem = "<Create Item>" Then
            Me.LookupItem(TheObjectType.Department, sender)
        End If
        Me.CheckIfFilled()
    End Sub

    Private Sub Panel2_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub chkAdAuthenticate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdAuthenticate.CheckedChanged
        Me.CheckIfFilled()
    End Sub

    ''' <summary>
    ''' Opens a help page in the default browser, with the wait cursor shown while it starts.
    ''' </summary>
    Private Sub lblAd_LinkClicked(ByVal Sender As Object) Handles lblAd.LinkClicked
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        System.Diagnostics.Process.Start("http://www.vendor.example/Default.aspx?CurrentPage=14")
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Detaches this control's handlers from the four child-control events that mark the form
    ''' unsaved or open linked items; Close disposes the control before removing its tab.
    ''' </summary>
    Private Sub ctrlUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        RemoveHandler Me.LinkedItemsControl.OnLinkUpdateMade, AddressOf LinkedItemsControl_OnLinkUpdateMade
        RemoveHandler Me.LinkedItemsControl.OnSelected, AddressOf LinkedItemsControl_OnSelected
        RemoveHandler Me.FieldControlCollection.OnFieldUpdateMade, AddressOf FieldControlCollection_OnFieldUpdateMade
        RemoveHandler Me.AttachmentsControl.OnAttachmentUpdateMade, AddressOf AttachmentsControl_OnAttachmentUpdateMade
    End Sub

    Private Sub ctrlUser_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' The information panel takes half the control's height. The Double result is rounded to
        ' Integer, so a height of 600 gives 300.
        Me.pnlUserInformation.Height = Me.Height / 2

    End Sub

    Private Sub rightSandDock_DockingStarted(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Changes in the custom fields, attachments or links mark the form unsaved through these
    ''' handlers.
    ''' </summary>
    Private Sub FieldControlCollection_OnFieldUpdateMade() Handles FieldControlCollection.OnFieldUpdateMade
        Me.CurrentChangesSaved = False
    End Sub

    Private Sub AttachmentsControl_OnAttachmentUpdateMade() Handles AttachmentsControl.OnAttachmentUpdateMade
        Me.CurrentChangesSaved = False
    End Sub

    ''' <summary>
    ''' In Link mode the chosen object is fetched by its Identifier, and its related-item entry is
    ''' appended to CurrentUser.RelatedItems. The collection is then assigned back to the control so
    ''' it redraws. In Open mode the main form opens the item in its own tab. Any exception becomes
    ''' a single generic error box.
    ''' </summary>
    Private Sub LinkedItemsControl_OnSelected(ByVal Mode As QuickSearchDialog.TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer) Handles LinkedItemsControl.OnSelected
        Try
            Select Case Mode
                Case QuickSearchDialog.TheCurrentMode.Link
                    Dim ReturnItem As Response = Objects_RetrieveObject(New DranoTro.Components.Fields.Field("Identifier", Identifier), ObjectType)

                    If ReturnItem.Response = TheRequestResponse.[True] Then
                        Dim objUser As ObjectParent = ReturnItem.ReturnObject

                        Me.CurrentUser.RelatedItems.Add(objUser.GenerateRelatedItem)
                        Me.LinkedItemsControl.LinkCollection = Me.CurrentUser.RelatedItems
                    Else
                        MessageBox.Show(ReturnItem.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Case QuickSearchDialog.TheCurrentMode.Open
                    DranoTro.Forms.modForms.frmMain.Item_Open(ObjectType, Identifier)
            End Select
        Catch ex As Exception
            MessageBox.Show("An error occurred while accessing the remote item.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LinkedItemsControl_OnLinkUpdateMade() Handles LinkedItemsControl.OnLinkUpdateMade
        Me.CurrentChangesSaved = False
    End Sub

    Private Sub txtCompany_OnItemAdded()
        Me.LookupCompany()
        CheckIfFilled()
    End Sub

    Private Sub txtCompany_OnItemRemoved(ByVal Item As DraderelBoxSubItem)
        Me.CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    Private Sub txtCompany_OnItemEdited(ByVal Item As DraderelBoxSubItem)
        Me.Cursor = Cursors.WaitCursor
        Me.LookupCompany()
        CheckIfFilled()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGetCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetCompany.Click
        Me.Cursor = Cursors.WaitCursor
        Me.LookupCompany()
        CheckIfFilled()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtCompany_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCompany.TextChanged
        CheckIfFilled()
    End Sub

    ''' <summary>
    ''' The worker thread passes the failure code through Invoke to RenderError with this delegate;
    ''' RenderForm_Delegate carries the call to RenderUser.
    ''' </summary>
    Private Delegate Sub RenderError_Delegate(ByVal RequestResponse As TheRequestResponse)
    Private Delegate Sub RenderForm_Delegate()
End Class
