' Drives one work order form in add or edit mode. Page_Init rebuilds the field form inside
' tdControls on every request, and on a first load it chooses the mode, then for edit fetches the
' work order through RetrieveWorkOrder and fills the fields. On Save, btnSave_Click validates the
' fields, GenerateWorkOrder copies them into the Session-held work order, and AddWorkOrder or
' EditWorkOrder sends that object. Success, refusal and read-only cases replace the fields with a
' ctrlWorkOrderPanel or sit one beside them, and hide or disable the buttons. Failures from a send
' are shown as a browser alert.
Imports System.Web.UI
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.WebControls
Imports System.Web.UI.WebControls

#Region " Work Orders:  Add/Edit Controls "
''' <summary>
''' Work order form. On a first load the WOID query value picks edit or add. Mode, ID and the work
''' order are kept in Session under keys that include the WOID query value, so they survive postbacks
''' and are shared only by copies of this form open on the same WOID in the same session.
''' </summary>
Public Class ctrlWorkOrderAddEdit
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "
    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub
    Protected WithEvents FieldFormControl1 As FieldFormControl
    Protected WithEvents lblSubTitle As System.Web.UI.WebControls.Label
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdControls As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents btnSave As System.Web.UI.WebControls.Button
    Protected WithEvents btnCancel As System.Web.UI.WebControls.Button
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label

    Private designerPlaceholderDeclaration As System.Object

    Property CurrentMode() As TheCurrentMode
        Get
            ' When the query string has no WOID the key is just "CurrentMode", so every add form
            ' in the session reads and writes the same entry.
            Return Session("CurrentMode" & Request.QueryString("WOID"))
        End Get
        Set(ByVal Value As TheCurrentMode)
            ' Setting the mode also pushes it into the field form control, so that control must
            ' already be present in tdControls when this setter runs.
            Session("CurrentMode" & Request.QueryString("WOID")) = Value
            Me.CurrentFieldFormControl.CurrentMode = Value
            ' Only Add resets state, starting a blank work order and clearing
            ' Session("CurrentAttachments"), a key that does not include WOID; Edit just relabels
            ' the form and leaves CurrentWorkOrder for RetrieveWorkOrder to fill.
            Select Case Value
                Case TheCurrentMode.Add
                    Session("CurrentAttachments") = New AttachmentCollection
                    Me.CurrentWorkOrder = New WorkOrder
                    Me.lblTitle.Text = "Submit Request"
                    Me.lblSubTitle.Text = "To submit a request, fill out the form below, and then click Submit."
                    Me.btnSave.Text = "Submit"
                Case TheCurrentMode.Edit
                    Me.lblTitle.Text = "Edit Request"
                    Me.lblSubTitle.Text = "To edit this request, specify the information you would like to change, and then click Save Changes."
                    Me.btnSave.Text = "Save Changes"
            End Select
        End Set
    End Property
    Private xCurrentWorkOrderID As Integer
    ''' <summary>
    ''' This is kept in Session under a key that includes the WOID query value, so it reads 0 until
    ''' Page_Init sets it on a first load and then survives postbacks.
    ''' </summary>
    Property CurrentWorkOrderID() As Integer
        Get
            Return Session("CurrentWorkOrderID" & Request.QueryString("WOID"))
        End Get
        Set(ByVal Value As Integer)
            Me.xCurrentWorkOrderID = Value
            Session("CurrentWorkOrderID" & Request.QueryString("WOID")) = Value
        End Set
    End Property
    ''' <summary>
    ''' Stored under a Session key that includes the WOID query value, so it survives postbacks.
    ''' AddWorkOrder and EditWorkOrder send this object, not the form.
    ''' </summary>
    Property CurrentWorkOrder() As WorkOrder
        Get
            Return Session("CurrentWorkOrder" & Request.QueryString("WOID"))
        End Get
        Set(ByVal Value As WorkOrder)
            Session("CurrentWorkOrder" & Request.QueryString("WOID")) = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns the first FieldFormControl among the direct children of tdControls, or Nothing when
    ''' there is none, as after AddWorkOrder, EditWorkOrder or RenderError have cleared that cell.
    ''' </summary>
    ReadOnly Property CurrentFieldFormControl() As FieldFormControl
        Get
            For Each xControl As Control In tdControls.Controls
                If TypeOf xControl Is FieldFormControl Then
                    Return xControl
                End If
            Next
        End Get
    End Property

    Private Sub Page_PreRender(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.PreRender

    End Sub

    Private Sub Page_Init(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Init
        InitializeComponent()

        'Dynamically load and render the required control modules for the page
        Me.RenderFormFields()

        ' RenderFormFields has already run above, using the mode and ID stored in Session by an
        ' earlier request under this WOID key, because this first-load branch sets them only
        ' afterwards.
        If Not Me.Page.IsPostBack Then
            ' Either comparison is true only when WOID is present and not empty, since VB compares
            ' a string with Nothing as with an empty string; so "?WOID=42" opens work order 42 in
            ' Edit mode, and a URL without WOID opens Add mode.
            If Request.QueryString("WOID") <> Nothing Or Request.QueryString("WOID") <> "" Then
                'We are currently editing a work order
                Me.CurrentMode = TheCurrentMode.Edit
                Me.CurrentFieldFormControl.CurrentObjectType = TheObjectType.WorkOrder
                ' The form is rendered for the work order type first so that RetrieveWorkOrder has
                ' fields to fill with the fetched values.
                Me.CurrentFieldFormControl.RenderForm()
                ' The query string value is converted to Integer here, so a non-numeric WOID
                ' throws before any retrieval takes place.
                Me.CurrentWorkOrderID = Request.QueryString("WOID")
                Me.RetrieveWorkOrder(Me.CurrentWorkOrderID)
            Else
                'We are currently adding a new work order
                Me.CurrentMode = TheCurrentMode.Add
                Me.CurrentFieldFormControl.CurrentObjectType = TheObjectType.WorkOrder
                Me.CurrentFieldFormControl.RenderForm()
            End If
        Else
            'Update the current field form control with the relevant parameters
            Me.CurrentFieldFormControl.CurrentMode = Me.CurrentMode
            Me.CurrentFieldFormControl.CurrentObjectType = TheObjectType.WorkOrder
            Me.CurrentFieldFormControl.RenderForm()
        End If

        'Prevent clients from posting back more than once on the button and screwing up the application
        Me.btnCancel.Attributes.Add("onclick", "this.disabled = true; " & Page.GetPostBackEventReference(Me.btnCancel))
        Me.btnSave.Attributes.Add("onclick", "this.disabled = true; " & Page.GetPostBackEventReference(Me.btnSave))
    End Sub


#End Region


    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' These two Session entries are cleared on each first load of the form; their keys do not
        ' include WOID, so opening any work order clears them for the whole session.
        If Not Page.IsPostBack Then
            Me.Session("work_orders_assets") = Nothing
            Me.Session("work_orders_technicians") = Nothing
        End If
    End Sub
    Sub AddWorkOrder()
        Try
            If Me.CurrentWorkOrder Is Nothing = False Then
                ' The work order is serialized to XML and submitted with the current user's name
                ' and password, and the serialized reply is read back as a Response typed to
                ' WorkOrder.
                Dim xResponse As Response = DranoTro.Components.Response.FromSerializedArray(dtMain.CurrentService.WorkOrder_Submit(dtMain.CurrentUser.User_Name, dtMain.CurrentUser.User_Password, Me.CurrentWorkOrder.SerializeToXML), GetType(WorkOrder))
                If xResponse.Response = TheRequestResponse.True Then
                    Dim xRender As ctrlWorkOrderPanel = LoadControl("ctrlWorkOrderPanel.ascx")
                    xRender.CurrentRequestType = TheRequestType.Successful
                    ' On success the cell holding the fields is emptied and replaced by a success
                    ' panel, and the buttons are hidden so the form cannot be sent again.
                    tdControls.Controls.Clear()
                    tdControls.Controls.Add(xRender)
                    Me.RenderPostSubmittion()
                Else
                    ' The server's error text is placed between double quotes inside a script
                    ' alert; every alert in this class registers under the key "error", so only
                    ' the first one registered on a request is emitted.
                    Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & xResponse.ToErrorMessage & Chr(34) & ");</" & "s" & "c" & "ript>")
                End If
            End If
        Catch ex As Exception
            ' Any exception during the send or while reading the response ends here with a generic
            ' alert, and the form stays as it was for another try.
            Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & "An unspecified error has occurred.  Please try again." & Chr(34) & ");</" & "s" & "c" & "ript>")
        End Try
    End Sub
    Sub EditWorkOrder()
        Try
            If Me.CurrentWorkOrder Is Nothing = False Then
                ' The edit operation must not be restricted for the current user; the object
                ' itself, not serialized XML, goes to WorkOrderManagement.WorkOrder_Edit.
                If dtMain.CurrentUser.User_SecurityRestrictions.IsRestricted(TheSecurityOperation.work_orders_edit) = False Then
                    Dim xResponse As Response = WorkOrderManagement.WorkOrder_Edit(dtMain.CurrentUser.User_Name, dtMain.CurrentUser.User_Password, Me.CurrentWorkOrder)
                    If xResponse.Response = TheRequestResponse.True Then
                        Dim xRender As ctrlWorkOrderPanel = LoadControl("ctrlWorkOrderPanel.ascx")
                        xRender.CurrentRequestType = TheRequestType.Successful
                        tdControls.Controls.Clear()
                        tdControls.Controls.Add(xRender)
                        Me.RenderPostSubmittion()
                    Else
                        Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & xResponse.ToErrorMessage & Chr(34) & ");</" & "s" & "c" & "ript>")
                    End If
                Else : Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & dtFunctions.ErrorGenerator(TheRequestResponse.Restricted) & Chr(34) & ");</" & "s" & "c" & "ript>")
                End If
            End If
        Catch ex As Exception
            Page.RegisterStartupScript("error", "<script language='javascript'>alert(" & Chr(34) & "An unspecified error has occurred.  Please try again." & Chr(34) & ");</" & "s" & "c" & "ript>")
        End Try
    End Sub
    ''' <summary>
    ''' Fills the Session work order from the form instead of building a new one, so in Edit mode
    ''' any field absent from the layout keeps the value fetched by RetrieveWorkOrder; a new object
    ''' is created only when Session holds none.
    ''' </summary>
    Sub GenerateWorkOrder()
        If Me.CurrentWorkOrder Is Nothing Then
            Me.CurrentWorkOrder = New WorkOrder
        End If
        Me.CurrentWorkOrder = Me.CurrentFieldFormControl.ConvertToObjectParent(Me.CurrentWorkOrder)
        ' HighlightColor is set to "Bold" on every save, in both modes.
        Me.CurrentWorkOrder.HighlightColor = "Bold"

        'Add in extra work order information (fields which may not be in the layout)
        If Me.CurrentMode = TheCurrentMode.Add Then
            ' In Add mode the creator is always the current user, while department, location,
            ' company, requester and status are taken from the user or the server default only
            ' when the form left them unset.
            Me.CurrentWorkOrder.WoCreatedBy = dtMain.CurrentUser.User_Name
            If Me.CurrentWorkOrder.WoDepartment = Nothing Then
                Me.CurrentWorkOrder.WoDepartment = dtMain.CurrentUser.User_Department
            End If
            If Me.CurrentWorkOrder.WoLocation = Nothing Then
                Me.CurrentWorkOrder.WoLocation = dtMain.CurrentUser.User_Location
            End If
            If Me.CurrentWorkOrder.WoCompany = Nothing Then
                Me.CurrentWorkOrder.WoCompany = dtMain.CurrentUser.User_Company
            End If
            If Me.CurrentWorkOrder.WoRequester = Nothing Then
                Me.CurrentWorkOrder.WoRequester = dtMain.CurrentUser.User_Name
            End If
            If Me.CurrentWorkOrder.WoStatus = Nothing Then
                Me.CurrentWorkOrder.WoStatus = dtMain.CurrentServerProperties.Settings_DefaultStatus
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs from Page_Init before the first-load branch, so its mode and ID come from Session; each
    ''' of the three exclusive cases applies only in Edit mode and makes the form read-only, and in
    ''' Add mode nothing changes.
    ''' </summary>
    Sub RenderFormFields()
        ' Case one: a requester, when the server forbids users from viewing details, gets an
        ' Unauthorized panel added to tdControls without removing the field form control, and both
        ' buttons are hidden.
        If dtMain.IsRequester(dtMain.CurrentUser.User_Type) And dtMain.CurrentServerProperties.Settings_WebClientAllowUsersViewWorkOrderDetails = False And Me.CurrentMode = TheCurrentMode.Edit Then
            'A requester can only view properties
            Dim xRender As ctrlWorkOrderPanel = Me.LoadControl("ctrlWorkOrderPanel.ascx")
            xRender.CurrentRequestType = TheRequestType.Unauthorized
            tdControls.Controls.Add(xRender)
            Me.btnCancel.Visible = False
            Me.btnSave.Visible = False
            lblTitle.Text = "View Work Order"
            lblSubTitle.Text = "Viewing work order #" & Me.CurrentWorkOrderID
        ElseIf dtMain.IsRequester(dtMain.CurrentUser.User_Type) = False And Me.CurrentMode = TheCurrentMode.Edit And dtMain.CurrentServerProperties.settings_WebClientAllowTechsEditWorkOrders = False Then
            Me.btnSave.Visible = False
            Me.btnCancel.Visible = False
            lblTitle.Text = "View Work Order"
            lblSubTitle.Text = "Viewing work order #" & Me.CurrentWorkOrderID
        ElseIf dtMain.IsRequester(dtMain.CurrentUser.User_Type) And Me.CurrentMode = TheCurrentMode.Edit And dtMain.CurrentServerProperties.Settings_WebClientAllowUsersEditWorkOrders = False Then
            Me.btnSave.Visible = False
            Me.btnCancel.Visible = False
            lblTitle.Text = "View Work Order"
            lblSubTitle.Text = "Viewing work order #" & Me.CurrentWorkOrderID
        End If
    End Sub
    ''' <summary>
    ''' NotIntegralEnough maps to the NotFound panel; DuplicateData, InvalidData, InvalidUser,
    ''' InvalidPassword and Restricted map to Unauthorized; any other response shows the generic
    ''' Error panel. Clearing tdControls removes the field form control, and the buttons are
    ''' disabled but left visible.
    ''' </summary>
    Sub RenderError(ByVal RequestResponse As TheRequestResponse)
        Me.tdControls.Controls.Clear()
        Dim ErrorControl As ctrlWorkOrderPanel = Me.LoadControl("ctrlWorkOrderPanel.ascx")
        Select Case RequestResponse
            Case TheRequestResponse.NotIntegralEnough
                ErrorControl.CurrentRequestType = TheRequestType.NotFound
            Case TheRequestResponse.DuplicateData
                ErrorControl.CurrentRequestType = TheRequestType.Unauthorized
            Case TheRequestResponse.InvalidData
                ErrorControl.CurrentRequestType = TheRequestType.Unauthorized
            Case TheRequestResponse.InvalidUser
                ErrorControl.CurrentRequestType = TheRequestType.Unauthorized
            Case TheRequestResponse.InvalidPassword
                ErrorControl.CurrentRequestType = TheRequestType.Unauthorized
            Case TheRequestResponse.Restricted
                ErrorControl.CurrentRequestType = TheRequestType.Unauthorized
            Case Else
                ErrorControl.CurrentRequestType = TheRequestType.Error
        End Select
        Me.tdControls.Controls.Add(ErrorControl)
        Me.btnSave.Enabled = False
        Me.btnCancel.Enabled = False
    End Sub
    ''' <summary>
    ''' Only hides the buttons; the callers have already swapped the content of tdControls
    ''' themselves.
    ''' </summary>
    Sub RenderPostSubmittion()
        Me.btnCancel.Visible = False
        Me.btnSave.Visible = False
    End Sub
    Sub RetrieveWorkOrder(ByVal WorkOrderID As Integer)
        'Validate user security access
        If dtMain.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.work_orders_read) Then
            Dim xResponse As Response = WorkOrderManagement.WorkOrder_Retrieve(dtMain.CurrentUser.User_Name, dtMain.CurrentUser.User_Password, WorkOrderID)
            If xResponse.Response = TheRequestResponse.True Then
                ' The fetched object becomes the Session work order that GenerateWorkOrder later
                ' fills from the form, and its values are shown in the fields.
                Me.CurrentWorkOrder = xResponse.ReturnObject
                CurrentFieldFormControl.RenderFieldValues(xResponse.ReturnObject)
            Else : Me.RenderError(xResponse.Response)
            End If
        Else : Me.RenderError(TheRequestResponse.Restricted)
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' Nothing is sent unless the field form control reports its data as valid, and the branch
        ' below uses the mode stored in Session, not the query string.
        If Me.CurrentFieldFormControl.CheckDataIntegrity = True Then
            Me.GenerateWorkOrder()
            If Me.CurrentMode = TheCurrentMode.Add Then
                Me.AddWorkOrder()
            ElseIf Me.CurrentMode = TheCurrentMode.Edit Then
                Me.EditWorkOrder()
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Leaves the form without saving; the Session entries for this WOID stay as they are.
        Response.Redirect("Home.aspx?CurrentPage=0")
    End Sub
End Class
#End Region
