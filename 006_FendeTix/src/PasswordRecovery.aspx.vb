Imports System.Web.UI

Public Class PasswordRecovery
    Inherits System.Web.UI.Page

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

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Disabling the button blocks a second click. A disabled button is not posted back, so the
        ' postback reference is called explicitly to keep btnSendPassword_Click firing.
        btnSendPassword.Attributes.Add("onclick", "this.disabled = true;" & Page.GetPostBackEventReference(btnSendPassword))

    End Sub


    Private Sub btnSendPassword_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSendPassword.Click
        Dim iResult As Boolean

        ' Input that is only whitespace is rejected; the untrimmed text is what the service
        ' receives.
        If txtEmail.Text.Trim.Length > 0 Then
            iResult = dtMain.CurrentService.User_SendOutPasswordRecoveryNotification(txtEmail.Text)
            If iResult = True Then
                ' On success the form is replaced by the redirect control, set up for password
                ' recovery and to close when done.
                Me.tdControls.Controls.Clear()
                Dim ctrlRedirect As ctrlRedirect = CType(Me.LoadControl("ctrlRedirect.ascx"), ctrlRedirect)

                ctrlRedirect.RequestType = dtMain.TheRequestType.SendPasswordRecovery
                ctrlRedirect.RequestCloseAfterDone = True

                Me.tdControls.Controls.Add(ctrlRedirect)
            Else
                ' Both alerts share the key "alertScript", and only one branch runs per request.
                Me.RegisterStartupScript("alertScript", "<script language='javascript'>alert(""The specified email address could not be located.  Please try contacting your administrator."");</script>")

            End If
        Else
            Me.RegisterStartupScript("alertScript", "<script language='javascript'>alert(""Please specify a valid email address."");</script>")
        End If
    End Sub
End Class
