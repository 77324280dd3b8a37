Option Strict On
Option Explicit On 

Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Web
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls

''' <summary>
''' Shows an icon and message chosen by the RequestType query value.
''' </summary>
Public Class ctrlRedirect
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
    ''' Taken from the query string in Page_Load when it names one; otherwise the value set by the
    ''' parent stays.
    ''' </summary>
    Public RequestType As TheRequestType
    ''' <summary>
    ''' Must be set before Load runs, from markup or by the parent control, to take effect.
    ''' </summary>
    Public RequestCloseAfterDone As Boolean = False

    ''' <summary>
    ''' A missing RequestType keeps the value already set (0 when none was). A non-numeric value
    ''' makes CInt throw before the Try is reached.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Get Request Type
        If Request.QueryString("RequestType") <> Nothing Then RequestType = CType(CInt(Request.QueryString("RequestType")), TheRequestType)

        'Process elements
        Try
            ' A value matching no Case leaves the image and text as declared in markup.
            Select Case RequestType
                Case TheRequestType.Success
                    imgInformation.ImageUrl = "Images/imgInfo.gif"
                    lblMessage.Text = "Submittion performed successfully.  To continue, press OK."
                Case TheRequestType.InputRequired
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "You must specify all fields to continue.  Press OK to try again."
                Case TheRequestType.RestrictionsApply
                    imgInformation.ImageUrl = "Images/imgRestriction.gif"
                    lblMessage.Text = "You do not have permission to access the selected feature.  Please contact your DranoTro administrator."
                Case TheRequestType.IncorrectLogin
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "Incorrect username or password.  Please press OK to try again."
                Case TheRequestType.UnspecifiedError
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "An unspecified error has occurred.  Please try again later."
                Case TheRequestType.UserNotFound
                    imgInformation.ImageUrl = "Images/imgError.gif"
                    lblMessage.Text = "The username you specified could not be found.  Please try again."
                Case TheRequestType.SettingsSaved
                    imgInformation.ImageUrl = "Images/imgInfo.gif"
                    lblMessage.Text = "Settings saved successfully."
                Case TheRequestType.SendPasswordRecovery
                    imgInformation.ImageUrl = "Images/imgInfo.gif"
                    lblMessage.Text = "Your password was sent to your email address."
            End Select

            'Process the OK button
            If RequestCloseAfterDone = True Then
                ' Closes the window when this control is shown as a popup.
                btnOK.Attributes.Add("onclick", "self.close();")
            Else
                ' Otherwise goes back to the page that redirected here, such as the login form.
                btnOK.Attributes.Add("onclick", "window.history.back();")
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
