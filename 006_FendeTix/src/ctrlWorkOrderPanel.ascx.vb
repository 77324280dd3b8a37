' Shows a single status message with a matching icon, chosen from CurrentRequestType.
' ctrlWorkOrderAddEdit loads it with LoadControl, sets the type, then adds it to a table cell, and
' the panel fills its image and label during its own Load.
Imports FendeTix.DranoTro.Components
Imports System.Web.UI.WebControls

#Region " Work Orders:  Control Panel "
Public Class ctrlWorkOrderPanel
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "
    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents lblMessage As System.Web.UI.WebControls.Label
    Protected WithEvents imgInformation As System.Web.UI.WebControls.Image

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        InitializeComponent()
    End Sub

#End Region

    Private xCurrentRequestType As TheRequestType
    ''' <summary>
    ''' Kept in a plain field, not view state, so it lasts only for the current request and must be
    ''' set again whenever the panel is created.
    ''' </summary>
    Property CurrentRequestType() As TheRequestType
        Get
            Return Me.xCurrentRequestType
        End Get
        Set(ByVal Value As TheRequestType)
            Me.xCurrentRequestType = Value
        End Set
    End Property
    ''' <summary>
    ''' Load runs when the panel joins the page's control tree, which is after the caller has set
    ''' the type; any value without a case here leaves the image and label as declared in the
    ''' markup.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Select Case Me.CurrentRequestType
            ' Successful and Modification use the info icon, Unauthorized uses the restriction
            ' icon, and the other four cases use the error icon.
            Case TheRequestType.Successful
                Me.imgInformation.ImageUrl = "Images/imgInfo.gif"
                Me.lblMessage.Text = "Submission performed successfully."
            Case TheRequestType.Input
                Me.imgInformation.ImageUrl = "Images/imgError.gif"
                Me.lblMessage.Text = "You must specify all fields to continue.  Press OK to try again."
            Case TheRequestType.Unauthorized
                Me.imgInformation.ImageUrl = "Images/imgRestriction.gif"
                Me.lblMessage.Text = "You do not have permission to access the selected item.  Please contact your administrator."
            Case TheRequestType.IncorrectCredentials
                Me.imgInformation.ImageUrl = "Images/imgError.gif"
                Me.lblMessage.Text = "Incorrect username or password.  Please press OK to try again."
            Case TheRequestType.Error
                Me.imgInformation.ImageUrl = "Images/imgError.gif"
                Me.lblMessage.Text = "An unspecified error has occurred.  Please try again later."
            Case TheRequestType.NotFound
                Me.imgInformation.ImageUrl = "Images/imgError.gif"
                Me.lblMessage.Text = "The item you specified could not be found.  Please try again."
            Case TheRequestType.Modification
                Me.imgInformation.ImageUrl = "Images/imgInfo.gif"
                Me.lblMessage.Text = "Item(s) were successfully saved."
        End Select
    End Sub

End Class
#End Region
