' Builds the single home page of the web client: it reads layout flags, signs the visitor in,
' shows the side links the server settings allow and loads one user control into the centre cell.
' Page_Load runs these steps in a fixed order: data mode, layout, passthrough sign-in,
' query-string sign-in, side links, then page choice. Setting CurrentPage runs SetPage, which
' picks the control from the TheNavigation value and whether CurrentUser is set. Navigation is
' done by re-requesting Home.aspx with a numeric CurrentPage value.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports System.Web.UI
Public Class Home
    Inherits System.Web.UI.Page

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

#End Region


    ''' <summary>
    ''' Backing field for CurrentPage; SetPage reads only its argument, never this field.
    ''' </summary>
    Private xCurrentPage As TheNavigation
    ''' <summary>
    ''' Assigning this property both records the page and builds it, so each assignment adds another
    ''' control to tdCenter.
    ''' </summary>
    Public Property CurrentPage() As TheNavigation
        Get
            Return xCurrentPage
        End Get
        Set(ByVal value As TheNavigation)
            xCurrentPage = value
            SetPage(value)
        End Set
    End Property
    ''' <summary>
    ''' Loaded when the page object is built, so the WithEvents handler LoginControl_OnAuthenticated
    ''' is wired before any event; it is placed on the page only by the logged-out Case Else in
    ''' SetPage.
    ''' </summary>
    Public WithEvents LoginControl As ctrlLogin = Me.LoadControl("ctrlLogin.ascx")

    ''' <summary>
    ''' Values are numbered from 0 in order (Submit = 0, About = 3, Error = 4, WorkOrders = 9), and
    ''' these numbers are what the CurrentPage query value carries.
    ''' </summary>
    Public Enum TheNavigation
        Submit
        History
        Settings
        About
        [Error]
        Search
        Bulletins
        KnowledgeBaseArticle
        CreateUser
        WorkOrders
    End Enum
    ''' <summary>
    ''' Resets the four main link styles first so that only the link for the chosen page ends up
    ''' bold.
    ''' </summary>
    Public Sub SetPage(ByVal Page As TheNavigation)
        Try
            lblAbout.CssClass = "cssLink"
            lblHistory.CssClass = "cssLink"
            lblSettings.CssClass = "cssLink"
            lblSubmit.CssClass = "cssLink"

            lblLogOff.CssClass = "cssLinkWhite"

            ' Without a user, only Error, About, KnowledgeBaseArticle and CreateUser get their own
            ' control; every other value, including Submit and numbers outside the enum, shows the
            ' login control.
            If CurrentUser Is Nothing Then 'this stuff happens if the user is not logged on yet
                lblLogOff.Text = "Log In"
                lblLogOff.Visible = False
                trWO.Visible = False
                Select Case Page
                    Case TheNavigation.Error
                        Dim TheError As ctrlRedirect = Me.LoadControl("ctrlRedirect.ascx")
                        tdCenter.Controls.Add(TheError)
                    Case TheNavigation.About
                        Dim tmpControl As ctrlAbout = Me.LoadControl("ctrlAbout.ascx")
                        tdCenter.Controls.Add(tmpControl)
                    Case TheNavigation.KnowledgeBaseArticle
                        tdCenter.Controls.Add(Me.LoadControl("ctrlKB.ascx"))
                        lblSearch.CssClass = "cssLinkBold"
                    Case TheNavigation.CreateUser
                        Dim tmpUSERAddEdit As ctrlUserAddEdit = Me.LoadControl("ctrlUserAddEdit.ascx")
                        tdCenter.Controls.Add(tmpUSERAddEdit)
                    Case Else

                        tdCenter.Controls.Add(LoginControl)

                End Select

            Else
                trWO.Visible = True
                If Not CurrentlyAuthenticatedByPassthrough Then
                    lblLogOff.Visible = True
                    lblLogOff.Text = "Log Off " & CurrentUser.User_Name
                Else
                    lblLogOff.Visible = False
                End If

                ' The user type decides the search link text and the work-order row; Staff and any
                ' other type share one rule, e.g. with file-system traversal off, a Staff user
                ' sees "Knowledge Base" and no work-order row.
                Select Case CurrentUser.User_Type
                    Case TheUserType.Administrator
                        lblSearch.Text = "Search"
                    Case TheUserType.Technician
                        lblSearch.Text = "Search"
                    Case TheUserType.Staff
                        If CurrentServerProperties(False).Settings_WebClientAllowUsersTraverseFileSystem Then
                            lblSearch.Text = "Search"
                        Else
                            trWO.Visible = False
                            lblSearch.Text = "Knowledge Base"
                        End If
                    Case Else
                        If CurrentServerProperties(False).Settings_WebClientAllowUsersTraverseFileSystem Then
                            lblSearch.Text = "Search"
                        Else
                            trWO.Visible = False
                            lblSearch.Text = "Knowledge Base"
                        End If
                End Select


                ' A value matching no case here, such as CurrentPage=15, adds nothing to tdCenter
                ' for a logged-on user.
                Select Case Page
                    Case TheNavigation.Submit
                        Dim tmpWOAddEdit As ctrlWorkOrderAddEdit = Me.LoadControl("ctrlWorkOrderAddEdit.ascx")
                        tdCenter.Controls.Add(tmpWOAddEdit)
                        lblSubmit.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.History
                        tdCenter.Controls.Add(Me.LoadControl("ctrlHistory.ascx"))
                        lblHistory.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.Settings
                        Dim tmpUSERAddEdit As ctrlUserAddEdit = Me.LoadControl("ctrlUserAddEdit.ascx")
                        ' The settings view edits the signed-in user's own record, selected by
                        ' name.
                        tmpUSERAddEdit.CurrentUserName = CurrentUser.User_Name

                        tdCenter.Controls.Add(tmpUSERAddEdit)
                        lblSettings.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.About
                        tdCenter.Controls.Add(Me.LoadControl("ctrlAbout.ascx"))
                        lblAbout.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.Search
                        tdCenter.Controls.Add(Me.LoadControl("ctrlSearch.ascx"))
                        lblSearch.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.WorkOrders
                        tdCenter.Controls.Add(Me.LoadControl("ctrlWorkOrders.ascx"))
                        lblWorkOrders.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.Bulletins
                        tdCenter.Controls.Add(Me.LoadControl("ctrlBulletins.ascx"))
                        lblBulletins.CssClass = "cssLinkBold" 'Update Navigation
                    Case TheNavigation.KnowledgeBaseArticle
                        tdCenter.Controls.Add(Me.LoadControl("ctrlKB.ascx"))
                        lblSearch.CssClass = "cssLinkBold"
                    Case TheNavigation.CreateUser
                        Dim tmpUSERAddEdit As ctrlUserAddEdit = Me.LoadControl("ctrlUserAddEdit.ascx")
                        tdCenter.Controls.Add(tmpUSERAddEdit)
                    Case TheNavigation.Error
                        Dim TheError As ctrlRedirect = Me.LoadControl("ctrlRedirect.ascx")
                        tdCenter.Controls.Add(TheError)
                End Select
            End If
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs only when the address carries a username; signs that user in and then redirects so the
    ''' next request starts clean at the requested page.
    ''' </summary>
    Public Sub DetermineAutoLogin()
        If Not Request.QueryString("username") = Nothing Then
            Dim CheckLogin As User
            Dim strPassword As String = ""
            Try
                ' The password comes only from a posted form, never from the address, which
                ' browsers and servers keep in their histories and logs.
                If Request.Form("password") = Nothing Then
                    strPassword = ""
                Else
                    strPassword = Request.Form("password")
                End If
            Catch ex As Exception
                strPassword = ""
            End Try


            ' The service result is deserialized into a User; Nothing here means the name and
            ' password matched no account.
            CheckLogin = dtFunctions.GetDeserializedClass(CurrentService.User_GetUserByLogin(Request.QueryString("username"), strPassword), GetType(User))

            If Not CheckLogin Is Nothing Then
                ' A found account must also allow Read, otherwise it is sent to page 4 (Error)
                ' with RequestType=3; an unknown login goes to page 4 with RequestType=4.
                If CheckLogin.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Read) Then
                    'worked
                    CurrentUser = CheckLogin

                    ' Defaults to 0 (Submit) when CurrentPage is missing or not an integer, since
                    ' the conversion error is swallowed.
                    Dim Page As Integer = 0
                    Try
                        If Not Request.QueryString("CurrentPage") = Nothing Then
                            Page = CType(Request.QueryString("CurrentPage"), Integer)
                        End If
                    Catch ex As Exception
                    End Try
                    ' Marks the session as a normal sign-in, so SetPage shows the Log Off link and
                    ' DeterminePassthrough may run again after log off.
                    CurrentlyAuthenticatedByPassthrough = False
                    Response.Redirect("Home.aspx?CurrentPage=" & CStr(Page))
                    Server.Transfer("Home.aspx?CurrentPage=" & CStr(Page))
                Else
                    Response.Redirect("Home.aspx?CurrentPage=4&RequestType=3")
                End If
            Else
                Response.Redirect("Home.aspx?CurrentPage=4&RequestType=4")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Signs in through the Windows identity when the server enables domain passthrough, and is
    ''' skipped entirely once a session was already signed in that way.
    ''' </summary>
    Public Sub DeterminePassthrough()
        Try
            If Not CurrentlyAuthenticatedByPassthrough Then 'allows the logout to work
                If CurrentServerProperties(False).Settings_WebClientDomainPassthroughAuthentication Then 'check the passthrough based upon windows authentication
                    Dim IsAuthenticated As Boolean = Page.User.Identity.IsAuthenticated
                    Dim strUsername As String = Page.User.Identity.Name

                    If IsAuthenticated Then
                        ' Drops the domain prefix, e.g. "DOMAIN\jsmith" becomes "jsmith", before
                        ' the case-insensitive lookup.
                        If Not strUsername = Nothing AndAlso strUsername.IndexOf("\") > -1 Then
                            strUsername = strUsername.Substring(strUsername.IndexOf("\") + 1)
                        End If

                        Dim Res As Response = UserManagement.User_Retrieve_CaseInSensitive(strUsername)

                        ' A name with no matching account leaves CurrentUser untouched, so the
                        ' visitor falls back to the login control.
                        If Res.Response = TheRequestResponse.True Then
                            CurrentUser = CType(Res.ReturnObject, User)
                            CurrentlyAuthenticatedByPassthrough = True
                        Else
                            'user not found, dont login
                        End If
                    End If
                End If

                'just to give something useful
                Try
                    ' Diagnostic output for ShowLoginInfo; CBool accepts "true" or "1", while a
                    ' value such as "yes" throws and is ignored by the inner Catch.
                    If Not Request.QueryString("ShowLoginInfo") Is Nothing AndAlso CBool(Request.QueryString("ShowLoginInfo")) Then
                        If CurrentServerProperties(False).Settings_WebClientDomainPassthroughAuthentication Then
                            If Page.User.Identity.IsAuthenticated Then
                                Response.Write("User authenticated as: " & Page.User.Identity.Name)
                            Else
                                Response.Write("User not authenticated")
                            End If
                        Else
                            Response.Write("Passthrough authentication disabled on the DranoTro Server")
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Each side link and its image follow the same server setting so they appear or disappear
    ''' together.
    ''' </summary>
    Public Sub CheckSideLinks()
        tdRequestHistoryImg.Visible = CurrentServerProperties(False).Settings_WebClientShowHistoryLink
        tdRequestHistory.Visible = CurrentServerProperties(False).Settings_WebClientShowHistoryLink

        ' Hidden here because the user is not yet known; Page_Load sets the final visibility after
        ' the page is chosen.
        tdWorkOrders.Visible = False

        tdKnowledgebaseImg.Visible = CurrentServerProperties(False).Settings_WebClientShowKnowledgeBaseLink
        tdKnowledgeBase.Visible = CurrentServerProperties(False).Settings_WebClientShowKnowledgeBaseLink

        tdBulletinImg.Visible = CurrentServerProperties(False).Settings_WebClientShowBulletinsLink
        tdBulletins.Visible = CurrentServerProperties(False).Settings_WebClientShowBulletinsLink

        tdAccountImg.Visible = CurrentServerProperties(False).Settings_WebClientShowAccountSettingsLink
        tdAccountSettings.Visible = CurrentServerProperties(False).Settings_WebClientShowAccountSettingsLink

        tdAbout.Visible = CurrentServerProperties(False).Settings_WebClientShowAboutLink
        tdAboutImg.Visible = CurrentServerProperties(False).Settings_WebClientShowAboutLink
    End Sub

    ''' <summary>
    ''' A ShowLeft or ShowTop value changes the stored flag only if it parses as a Boolean, e.g.
    ''' "false" hides the cell but "no" leaves the previous setting in place.
    ''' </summary>
    Public Sub CheckLayout()
        Dim blnParsed As Boolean
        If Not Request.QueryString("ShowLeft") = Nothing Then
            If Boolean.TryParse(Request.QueryString("ShowLeft"), blnParsed) Then ShowLeft = blnParsed
        End If
        If Not Request.QueryString("ShowTop") = Nothing Then
            If Boolean.TryParse(Request.QueryString("ShowTop"), blnParsed) Then ShowTop = blnParsed
        End If
        tdLeft.Visible = ShowLeft
        tdLeftMain.Visible = ShowLeft
        tdTop.Visible = ShowTop
    End Sub

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters: the data mode is set before any service call, and both sign-in steps run
    ''' before CurrentPage is set, so SetPage sees the final CurrentUser.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        tableLeft.Width = "100%"
        DataManagement.CurrentDataMode = TheDataMode.WebService
        CheckLayout()
        DeterminePassthrough()
        DetermineAutoLogin()
        CheckSideLinks()
        Try
            If Not Request.QueryString("CurrentPage") = Nothing Then
                ' Every browser type builds the page the same way except Netscape4, which is sent
                ' to Redirect.aspx.
                Select Case Request.Browser.Type
                    Case "IE7"
                        ' CType turns the text "2" into Settings; a non-numeric value throws and
                        ' the Catch below falls back to Submit.
                        CurrentPage = CType(Request.QueryString("CurrentPage"), TheNavigation)
                    Case "IE6"
                        CurrentPage = CType(Request.QueryString("CurrentPage"), TheNavigation)
                    Case "IE5"
                        CurrentPage = CType(Request.QueryString("CurrentPage"), TheNavigation)
                    Case "IE4"
                        CurrentPage = CType(Request.QueryString("CurrentPage"), TheNavigation)
                    Case "Netscape4"
                        Response.Redirect("Redirect.aspx")
                    Case Else
                        CurrentPage = CType(Request.QueryString("CurrentPage"), TheNavigation)
                End Select
            Else
                CurrentPage = TheNavigation.Submit
            End If
        Catch ex As Exception
            CurrentPage = TheNavigation.Submit
        End Try
        If Not CurrentUser Is Nothing Then
            ' Technicians and administrators see the work-order link only when file-system
            ' traversal is allowed; every other signed-in user always sees it.
            If CurrentUser.User_Type = TheUserType.Technician Or CurrentUser.User_Type = TheUserType.Administrator Then
                tdWorkOrders.Visible = CurrentServerProperties(False).Settings_WebClientAllowUsersTraverseFileSystem
            Else
                tdWorkOrders.Visible = True
            End If
        End If

    End Sub

    Private Sub lblSubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' CStr of an enum value gives its number, so this transfers to Home.aspx?CurrentPage=0;
        ' the other link handlers work the same way.
        Server.Transfer("Home.aspx?CurrentPage=" & CStr(Home.TheNavigation.Submit))
    End Sub

    Private Sub lblHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("Home.aspx?CurrentPage=" & CStr(Home.TheNavigation.History))
    End Sub

    Private Sub lblSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("Home.aspx?CurrentPage=" & CStr(Home.TheNavigation.Settings))
    End Sub

    Private Sub lblAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Server.Transfer("Home.aspx?CurrentPage=" & CStr(Home.TheNavigation.About))
    End Sub

    ''' <summary>
    ''' After a successful login, the page is rebuilt at the page number the visitor asked for, or
    ''' at 0 (Submit) if none was given or it was not an integer.
    ''' </summary>
    Private Sub LoginControl_OnAuthenticated(ByVal User As FendeTix.DranoTro.Components.User) Handles LoginControl.OnAuthenticated
        Dim Page As Integer = 0
        Try
            If Not Request.QueryString("CurrentPage") = Nothing Then
                Page = CType(Request.QueryString("CurrentPage"), Integer)
            End If
        Catch ex As Exception
        End Try
        Server.Transfer("Home.aspx?CurrentPage=" & CStr(Page))
    End Sub

    ''' <summary>
    ''' Clears the cached server properties and the user before abandoning the session, so the next
    ''' request reads fresh settings and starts logged out; both branches land on Submit.
    ''' </summary>
    Private Sub lblLogOff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblLogOff.Click
        Try
            If Not CurrentUser Is Nothing Then
                CurrentServerProperties(False) = Nothing
                CurrentUser = Nothing
                Session.Abandon()
                Response.Redirect("Home.aspx?CurrentPage=" & CStr(TheNavigation.Submit))
            Else
                Response.Redirect("Home.aspx?CurrentPage=" & CStr(TheNavigation.Submit))
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
