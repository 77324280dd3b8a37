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
''' Shows one knowledge-base article. Setting CurrentKbID fetches the article and renders it in the
''' same step.
''' </summary>
Public Class ctrlKB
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
    ''' Stored before the fetch so that RenderArticle can number the subtitle with it.
    ''' </summary>
    Dim xCurrentKbID As Integer
    ''' <summary>
    ''' A failed fetch, a non-success response or any exception is swallowed. The previous article
    ''' stays and nothing is rendered.
    ''' </summary>
    Property CurrentKbID() As Integer
        Get
            Return xCurrentKbID
        End Get
        Set(ByVal Value As Integer)
            'Store value
            xCurrentKbID = Value
            'Create objects
            Dim xResponse As Response
            Try
                'Get object
                If dtMain.CurrentUser Is Nothing Then
                    ' Without a signed-in user, the article is fetched under a fixed account name
                    ' instead of the session user.
                    xResponse = KnowledgeBaseManagement.Article_Retrieve("DranoTro Plugin Account", "", Value)
                Else
                    xResponse = KnowledgeBaseManagement.Article_Retrieve(Value)
                End If
                'Process response
                If xResponse.Response = TheRequestResponse.True Then
                    'Assign new article
                    CurrentKb = CType(xResponse.ReturnObject, KnowledgeBaseArticle)
                    RenderArticle()
                End If
            Catch ex As Exception
                'Skip loading
            End Try
        End Set
    End Property

    Dim xCurrentKb As KnowledgeBaseArticle
    Property CurrentKb() As KnowledgeBaseArticle
        Get
            Return xCurrentKb
        End Get
        Set(ByVal Value As KnowledgeBaseArticle)
            xCurrentKb = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns the first ctrlAttachments in the attachments cell, and adds one if none is there.
    ''' Repeated calls in one request therefore share a single instance.
    ''' </summary>
    Public ReadOnly Property CurrentAttachmentControl() As ctrlAttachments
        Get
            Dim xControl As Control
            'Find control in the attachments cell
            For Each xControl In tdAttachments.Controls
                If TypeOf xControl Is ctrlAttachments Then
                    Return CType(xControl, ctrlAttachments)
                End If
            Next
            'Add control if it was not found
            Dim xAttachmentControl As ctrlAttachments
            xAttachmentControl = CType(Me.LoadControl("ctrlAttachments.ascx"), ctrlAttachments)
            tdAttachments.Controls.Add(xAttachmentControl)
            Return xAttachmentControl
        End Get
    End Property

    Public Sub RenderArticle()
        If Not xCurrentKb Is Nothing Then
            'Set values
            lblTitle.Text = HttpUtility.HtmlEncode(xCurrentKb.Article_Title)
            ' Pads to four digits: ID 42 shows as "#0042", while 12345 keeps all five digits.
            lblSubTitle.Text = "Knowledge Base Article #" & Format(CurrentKbID, "0000")
            lblCategory.Text = HttpUtility.HtmlEncode(xCurrentKb.Article_Category)
            lblPublishedBy.Text = HttpUtility.HtmlEncode(xCurrentKb.Article_PublishedBy)
            lblDescription.Text = EncodeToHTML(xCurrentKb.Article_Description)
            lblResolution.Text = EncodeToHTML(xCurrentKb.Article_Resolution)
            lblDatePublished.Text = FormatDateTime(xCurrentKb.Article_PublishDate, DateFormat.LongDate)
            'Create objects
            Dim xFAQ As KnowledgeBaseFaq
            Dim xFAQControl As ctrlFAQ
            'Render all FAQ controls
            For Each xFAQ In xCurrentKb.Article_FAQs
                xFAQControl = CType(Me.LoadControl("ctrlFAQ.ascx"), ctrlFAQ)
                xFAQControl.CurrentQuestion = xFAQ.FAQ_Question
                xFAQControl.CurrentAnswer = EncodeToHTML(xFAQ.FAQ_Answer)
                xFAQControl.CurrentKBID = CurrentKbID
                tdFAQ.Controls.Add(xFAQControl)
            Next
            'Render attachments
            CurrentAttachmentControl.CurrentObjectType = TheObjectType.KnowledgeBase
            CurrentAttachmentControl.CurrentAttachments = xCurrentKb.Attachments
            CurrentAttachmentControl.DisableAttachmentOptions()
            'Hide Resolution Table
            If xCurrentKb.Article_Resolution = Nothing Then
                tblResolution.Visible = False
            End If
            'Remove OBJECT if no attachments
            If xCurrentKb.Attachments.Count = 0 Then
                CurrentAttachmentControl.Visible = False
            End If
        End If
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'If Knowledge base ID is specified
        If Request.QueryString("KBID") <> Nothing Then
            ' A missing or empty KBID loads nothing. A KBID that CInt cannot convert loads nothing.
            Dim xKbID As Integer
            Try
                xKbID = CInt(Request.QueryString("KBID"))
            Catch ex As InvalidCastException
                Exit Sub
            Catch ex As OverflowException
                Exit Sub
            End Try
            CurrentKbID = xKbID
        End If
    End Sub

End Class
