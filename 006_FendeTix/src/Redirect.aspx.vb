Imports System.Web.Mail
Imports MagnoComponents
Public Class Redirect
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

        ' Only the "Netscape4" browser type gets this message. The early exit skips any later page
        ' setup for it.
        If Request.Browser.Type = "Netscape4" Then
            lblMessage.Text = "You are currently using an unsupported web browser.  Please use Microsoft Internet Explorer 4 or higher, or Netscape Navigator 6.1 or Higher."
            Exit Sub
        End If

        'Put user code to initialize the page here
    End Sub

End Class
