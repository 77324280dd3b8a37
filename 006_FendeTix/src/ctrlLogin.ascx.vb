Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

Imports FendeTix.DranoTro.Components

''' <summary>
''' Lets designers wire OnAuthenticated as the default event.
''' </summary>
<DefaultEvent("OnAuthenticated")> _
Public Class ctrlLogin
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Raised only after the user is found and web-client access is allowed, once the user is in
    ''' the session.
    ''' </summary>
    Public Event OnAuthenticated(ByVal User As User)
    Public Event OnMessageGenerated(ByVal Message As String)

    ''' <summary>
    ''' Removing the register panel and moving the login table are redone on every load, including
    ''' postbacks.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Attach UI Styles
        txtUsername.Attributes.Add("Style", "WIDTH:100%")
        txtPassword.Attributes.Add("Style", "WIDTH:100%")
        'Set Focus
        dtMain.SetTextBoxFocus(Me.Page, txtUsername)
        'Attach 'onclick' scripts
        btnLogin.Attributes.Add("onclick", "this.disabled = true; window.onpageshow = () => this.disabled = false;" & _
         Me.Page.GetPostBackEventReference(btnLogin))
        ' A disabled button is not posted by the browser. The explicit postback script keeps the
        ' click reaching the server while blocking a second submit; the button is usable again when
        ' the browser shows the page once more from its history, as OK after a wrong password does.
        btnRegister.Attributes.Add("onclick", "this.disabled = true; window.onpageshow = () => this.disabled = false;" & _
         Me.Page.GetPostBackEventReference(btnRegister))
        'Adjust controls for login only
        If dtMain.CurrentServerProperties.Settings_WebClientAllowUsersToRegisterAccounts = False Then
            imgDivider.Visible = False
            tblRegister.Visible = False
            With tblLogin
                .Width = "300"
                ' Empties the login cell before the login table moves into the description cell.
                tdLogin.Controls.Clear()
                cellDescription1.Controls.Add(tblLogin)
                cellDescription1.VAlign = "Top"
            End With
            'Set the descriptions
            lblTitle.Text = "Login"
            lblSubTitle.Text = "Specify your username and password to login."
        End If
        'Allow forgotten password
        lnkpass.Visible = dtmain.CurrentServerProperties(False).Settings_ForgottenPasswordNotificationEnabled
        ' Needs an openPopup script function on the hosting page.
        lnkPass.NavigateUrl = "javascript: openPopup(""PasswordRecovery.aspx"",350,300);"
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtUsername.Text = ""
        txtPassword.Text = ""
    End Sub

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        'Check if required fields are not null
        If txtUsername.Text.Trim.Length > 0 Then
            ' Response.Redirect ends the request by throwing ThreadAbortException. The empty Catch
            ' cannot stop it, because that exception is raised again when the Catch ends. All
            ' other errors are silently ignored and the page just re-renders. An empty password is
            ' still sent, and only a blank username redirects.
            Try
                'Alter allowing forgotten passwords
                lnkpass.Visible = dtmain.CurrentServerProperties.Settings_ForgottenPasswordNotificationEnabled
                'Execute Login method
                Dim xString As String
                xString = CurrentService.User_GetUserByLogin(txtUsername.Text, txtPassword.Text)
                'Deserialize to check for WebClient Restrictions
                Dim xReturn As User
                ' Nothing here means the credentials did not match, which leads to the
                ' IncorrectLogin redirect.
                xReturn = CType(GetDeserializedClass(xString, GetType(User)), User)
                'Check if nothing had been returned
                If Not xReturn Is Nothing Then
                    ' The enum is joined into the URL as its number, which ctrlRedirect reads back
                    ' with CInt.
                    If xReturn.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WebClientAccessEnabled) = True Then
                        'Assign structure to current session
                        HttpContext.Current.Session.Add("CurrentUser", xReturn)
                        'Raise event
                        RaiseEvent OnAuthenticated(xReturn)
                    Else
                        'Redirect to error page
                        Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.RestrictionsApply)
                    End If
                Else
                    'Redirect to error page
                    Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.IncorrectLogin)
                End If
            Catch ex As Exception
            End Try
        Else
            'Redirect to error page
            Response.Redirect("Home.aspx?CurrentPage=4&RequestType=" & TheRequestType.InputRequired)
        End If
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Response.Redirect("Home.aspx?CurrentPage=8")
    End Sub
End Class
