''' <summary>
''' Provides a user control for registering a new account or editing an existing one, through a
''' field form found inside the tdControls cell. Page_Init picks Add mode when CurrentUserName is
''' empty and Edit mode otherwise, then renders the form. In Edit mode it also loads the user into
''' the form. The user object and the mode live in session state, so a postback can rebuild the form
''' from the stored mode. On save, GenerateUser fills the session user from the form, then AddUser
''' or EditUser submits it and, on success, swaps the cell's contents for a work order panel.
''' </summary>
Public Class ctrlUserAddEdit
    Inherits System.Web.UI.UserControl

    Protected WithEvents FieldFormControl1 As FendeTix.DranoTro.Components.WebControls.FieldFormControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

#End Region

    ''' <summary>
    ''' Not persisted anywhere, so callers must set CurrentUserName before this control's Init runs;
    ''' otherwise Page_Init sees an empty name and chooses Add mode.
    ''' </summary>
    Dim xCurrentUserName As String
    ''' <summary>
    ''' Set only when GenerateUser catches an exception, and read by btnSave_Click to stop before
    ''' submitting; it starts False because the control is recreated on each request.
    ''' </summary>
    Dim xGenerateFailed As Boolean

    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents lblSubTitle As System.Web.UI.WebControls.Label
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdControls As System.Web.UI.HtmlControls.HtmlTableCell

    Public Property CurrentUserName() As String
        Get
            Return xCurrentUserName
        End Get
        Set(ByVal Value As String)
            xCurrentUserName = Value
        End Set
    End Property

    Public Property CurrentUpdatedUser() As DranoTro.Components.User
        Get
            ' Kept under a fixed session key, so the same user object survives postbacks between
            ' loading the form and saving it.
            Return Session("CurrentUserAddEdit")
        End Get
        Set(ByVal Value As DranoTro.Components.User)
            Session("CurrentUserAddEdit") = Value
        End Set
    End Property

    Public Property CurrentMode() As TheCurrentMode
        Get
            ' When nothing has been stored yet, converting Nothing to the enum gives its zero
            ' value.
            Return Session("UserAddEditCurrentMode")
        End Get
        Set(ByVal Value As TheCurrentMode)
            Session("UserAddEditCurrentMode") = Value
            ' The setter also pushes the mode into the field form, so the form must already be in
            ' tdControls; modes other than Add and Edit leave the title and button text unchanged.
            CurrentFieldFormControl.CurrentMode = Value

            Select Case Value
                Case TheCurrentMode.Add
                    lblTitle.Text = "Create New Account"
                    btnSave.Enabled = True
                    btnSave.Text = "Create"

                Case TheCurrentMode.Edit
                    lblTitle.Text = "Edit Account and Contact Information"
                    btnSave.Enabled = True
                    btnSave.Text = "Save"
            End Select
        End Set
    End Property

    Public ReadOnly Property CurrentFieldFormControl() As DranoTro.Components.WebControls.FieldFormControl
        Get
            Dim xControl As System.Web.UI.Control

            ' Returns the first FieldFormControl among the cell's direct children, or Nothing if
            ' there is none, as happens after a successful save replaces those children with a
            ' work order panel.
            For Each xControl In tdControls.Controls
                If TypeOf xControl Is DranoTro.Components.WebControls.FieldFormControl Then
                    Return xControl
                End If
            Next
        End Get
    End Property

    Public Sub RenderPostSubmittion()
        ' Hiding both buttons after a successful edit stops the same changes from being submitted
        ' again.
        btnCancel.Visible = False
        btnSave.Visible = False
    End Sub

    Public Sub GenerateUser()
        Dim xUserSecurityPolicy As DranoTro.Components.UserSecurityPolicy

        Try
            'Create a new user object
            If CurrentUpdatedUser Is Nothing OrElse CurrentMode = TheCurrentMode.Add Then
                ' In Edit mode a user already in session is reused, so Path is set only on a newly
                ' created object.
                CurrentUpdatedUser = New DranoTro.Components.User
                CurrentUpdatedUser.Path = "\Users"
            End If

            'Set the appropriate server and security settings
            If CurrentMode = TheCurrentMode.Add Then
                'Assigned the correct user account level
                CurrentUpdatedUser.User_Type = CInt(dtMain.CurrentServerProperties.Settings_WebClientDefaultRegistrationAccountType)

                'Set the security restrictions
                CurrentUpdatedUser.User_SecurityRestrictions.RestrictedOperations.Add("System_AccessDesktopClient")
                ' The registration policy named in the server settings is looked up after the
                ' desktop restriction has been added; when it is found, the result of InheritFrom
                ' replaces the user's restrictions.
                xUserSecurityPolicy = DranoTro.Components.PolicyManagement.Policy_Retrieve(dtMain.CurrentServerProperties.Settings_WebClientDefaultRegistrationPolicy)
                If Not xUserSecurityPolicy Is Nothing Then
                    CurrentUpdatedUser.User_SecurityRestrictions = CurrentUpdatedUser.User_SecurityRestrictions.InheritFrom(xUserSecurityPolicy)
                End If
            End If

            ' Copies the form's field values onto the session user. This step runs in both modes,
            ' after the server and security settings above.
            CurrentFieldFormControl.ConvertToObjectParent(CurrentUpdatedUser)
        Catch ex As Exception
            ' The flag tells btnSave_Click to skip AddUser and EditUser; the alert is registered
            ' to run when the page loads in the browser.
            xGenerateFailed = True
            Me.Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & "An unspecified error has occurred.  Please try again." & Chr(34) & ");</script>")
        End Try
    End Sub

    Public Sub RetrieveUser()
        Try
            ' Any exception here, including one raised while reading ReturnObject, falls into the
            ' same alert and disabled save button as an empty result.
            CurrentUpdatedUser = DranoTro.Components.UserManagement.User_Retrieve(CurrentUserName).ReturnObject

            If Not CurrentUpdatedUser Is Nothing Then
                RenderUser()
            Else
                Page.RegisterStartupScript("script", "<script language='javascript'>alert('An unspecified error occurred while attempting to retrieve the user information.  Please try again.');</script>")
                ' Disabling save keeps an edit from being submitted when no user was loaded into
                ' the form.
                btnSave.Enabled = False
            End If
        Catch ex As Exception
            Page.RegisterStartupScript("script", "<script language='javascript'>alert('An unspecified error occurred while attempting to retrieve the user information.  Please try again.');</script>")
            btnSave.Enabled = False
        End Try
    End Sub

    Public Sub RenderUser()
        CurrentFieldFormControl.RenderFieldValues(CurrentUpdatedUser)
    End Sub

    Public Sub AddUser()
        Dim xResponse As DranoTro.Components.Response

        Try
            If Not CurrentUpdatedUser Is Nothing Then
                'Call the appropriate method to save the user
                If CurrentFieldFormControl.CheckDataIntegrity Then
                    ' The user is serialized to XML and sent to the registration call, and the
                    ' serialized reply is rebuilt into a Response typed for User.
                    xResponse = DranoTro.Components.Response.FromSerializedArray(dtMain.CurrentService.User_Register(CurrentUpdatedUser.SerializeToXML), GetType(DranoTro.Components.User))

                    If xResponse.Response = TheRequestResponse.True Then
                        'Redirect to the main page
                        Dim xControl As ctrlWorkOrderPanel
                        xControl = Me.LoadControl("ctrlWorkOrderPanel.ascx")
                        xControl.CurrentRequestType = TheRequestType.Home 'Forced reload
                        Me.tdControls.Controls.Clear()
                        Me.tdControls.Controls.Add(xControl)

                        ' The new account becomes the current user before the browser is sent to
                        ' Home.aspx.
                        dtMain.CurrentUser = CurrentUpdatedUser
                        Me.Page.RegisterStartupScript("script", "<script language='javascript'>alert('Your user account was successfylly created.');</script>")

                        'Reload the homepage
                        Me.Page.Response.Redirect("Home.aspx")
                    Else
                        ' A refused registration shows the response's own error text, wrapped in
                        ' double quotes inside the alert call.
                        Me.Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & xResponse.ToErrorMessage & Chr(34) & ");</script>")
                    End If
                End If
            End If
        Catch ex As Exception
            Me.Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & "An unspecified error has occurred.  Please try again." & Chr(34) & ");</script>")
        End Try
    End Sub

    Public Sub EditUser()
        Dim xResponse As DranoTro.Components.Response

        Try
            If Not CurrentUpdatedUser Is Nothing Then
                'Call the appropriate method to save the user
                If CurrentFieldFormControl.CheckDataIntegrity Then
                    ' The edit is keyed by the current user's name rather than by CurrentUserName.
                    xResponse = DranoTro.Components.UserManagement.User_Edit(dtMain.CurrentUser.User_Name, CurrentUpdatedUser)

                    If xResponse.Response = TheRequestResponse.True Then
                        'Redirect to the main page
                        Dim xControl As ctrlWorkOrderPanel
                        xControl = Me.LoadControl("ctrlWorkOrderPanel.ascx")
                        xControl.CurrentRequestType = TheRequestType.Home 'Forced reload
                        Me.tdControls.Controls.Clear()
                        Me.tdControls.Controls.Add(xControl)

                        ' The panel has already replaced the form by this point; hiding the
                        ' buttons leaves only that panel to act on.
                        RenderPostSubmittion()

                        dtMain.CurrentUser = CurrentUpdatedUser

                    Else
                        Me.Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & xResponse.ToErrorMessage & Chr(34) & ");</script>")
                    End If
                End If
            End If
        Catch ex As Exception
            Me.Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & "An unspecified error has occurred.  Please try again." & Chr(34) & ");</script>")
        End Try
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        InitializeComponent()

        ' The first request chooses the mode. Postbacks rebuild the form from the session mode so
        ' its fields exist again before posted values are loaded into them.
        If Not Page.IsPostBack Then
            ' The mode setter runs before the object type is set and RenderForm is called, so the
            ' field form gets the mode first.
            If CurrentUserName = "" Then
                CurrentMode = TheCurrentMode.Add
                CurrentFieldFormControl.CurrentObjectType = TheObjectType.User
                CurrentFieldFormControl.RenderForm()
            Else
                CurrentMode = TheCurrentMode.Edit
                CurrentFieldFormControl.CurrentObjectType = TheObjectType.User
                CurrentFieldFormControl.RenderForm()
                ' RetrieveUser runs after RenderForm so the rendered fields exist to receive the
                ' user's values.
                RetrieveUser()
            End If
        Else
            CurrentFieldFormControl.CurrentMode = CurrentMode
            CurrentFieldFormControl.CurrentObjectType = TheObjectType.User
            CurrentFieldFormControl.RenderForm()
        End If

        ' Example: Edit mode with the modify setting False turns the control into a read-only
        ' view, with no save or cancel buttons.
        If CurrentMode = TheCurrentMode.Edit And dtMain.CurrentServerProperties.Settings_WebClientAllowUsersModifyContactInformation = False Then
            'We are viewing our contact information
            lblTitle.Text = "View Contact Information"
            lblSubTitle.Text = "Contact information for " & dtMain.CurrentUser.User_Name
            btnSave.Visible = False
            btnCancel.Visible = False
        End If

        ' A disabled button is not posted by the browser, so the handler calls the postback
        ' reference itself after disabling it to block double clicks.
        btnCancel.Attributes.Add("onclick", "this.disabled = true; " & Me.Page.GetPostBackEventReference(btnCancel))
        btnSave.Attributes.Add("onclick", "this.disabled = true; " & Me.Page.GetPostBackEventReference(btnSave))
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' Form values are checked here first, so invalid input never reaches GenerateUser; AddUser
        ' and EditUser check them again before submitting.
        If CurrentFieldFormControl.CheckDataIntegrity Then
            GenerateUser()
            If xGenerateFailed Then Exit Sub

            Select Case CurrentMode
                Case TheCurrentMode.Add
                    AddUser()
                Case TheCurrentMode.Edit
                    EditUser()
            End Select
        End If
    End Sub

    Protected Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Cancel simply leaves for Home.aspx; the session user and mode stay as they were.
        Response.Redirect("Home.aspx")
    End Sub
End Class
