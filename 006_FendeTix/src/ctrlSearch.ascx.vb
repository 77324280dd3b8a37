' A search user control. On each load it restores the lookup mode from session and the criteria
' text from session or the query string, then sets titles and dropdown visibility for that mode.
' It builds a Search object holding the mode's folder and columns and passes it, with the current
' user's credentials, to the current service's Folders_Search. The result goes into
' tdSearchResults as either a ReportListing control or the no-results control. The session keys
' "SearchCurrentLookupMode" and "CurrentSearchText" carry state across postbacks. Button, text and
' dropdown events use DetermineMode to turn the dropdown index back into a mode before they search
' or re-render.
Imports FendeTix.DranoTro.Components

Public Class ctrlSearch
    Inherits System.Web.UI.UserControl

#Region " Web Form Designer Generated Code "

    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

#End Region

    Protected WithEvents btnSeachItems As System.Web.UI.WebControls.Button
    Public WithEvents txtCriteria As System.Web.UI.WebControls.TextBox
    Protected WithEvents lblSubTitle As System.Web.UI.WebControls.Label
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents cellDescription1 As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdSearchResults As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdSearchResultTable As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents lstSearchType As System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents tbltips As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label

    'NOTE: The following procedure is required by the Web Form Designer
    'It can be modified using the Web Form Designer.  
    'Do not modify it using the code editor.
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' When False, the mode getter stops collapsing modes, the query string and session text are
    ''' not loaded, and both the tips table and the dropdown are hidden.
    ''' </summary>
    Dim xCurrentEnableSearchOptions As Boolean = True

    Dim xCurrentSelectionStyle As CurrentSelectionMode = CurrentSelectionMode.LinkSelect

    ''' <summary>
    ''' Default page string handed to each ReportListing built in GenerateTable.
    ''' </summary>
    Dim xCurrentPageString As String = "Home.aspx?CurrentPage=5"

    ''' <summary>
    ''' Set only by GenerateTable, so it stays Nothing in any request where no lookup returned rows.
    ''' </summary>
    Dim varCurrentReportListing As ReportListing
    ''' <summary>
    ''' Backed by session, so the mode survives postbacks. The control's own fields do not survive,
    ''' because a new control instance is created per request.
    ''' </summary>
    Public Property CurrentLookupMode() As TheCurrentReportType
        Get
            ' The first access in a session defaults to the knowledge base.
            If Session("SearchCurrentLookupMode") Is Nothing Then
                Session("SearchCurrentLookupMode") = TheCurrentReportType.SearchKnowledgeBase
            End If

            ' With options enabled, any stored mode other than knowledge base is rewritten as
            ' SearchWorkOrder. For example, a stored SearchAsset comes back as SearchWorkOrder and
            ' is saved that way. Asset, company and user modes therefore last only while options
            ' are disabled.
            If CurrentEnableSearchOptions = True Then
                Select Case CType(Session("SearchCurrentLookupMode"), TheCurrentReportType)
                    Case TheCurrentReportType.SearchKnowledgeBase
                        Session("SearchCurrentLookupMode") = TheCurrentReportType.SearchKnowledgeBase
                    Case Else
                        Session("SearchCurrentLookupMode") = TheCurrentReportType.SearchWorkOrder
                End Select
            End If

            ' Session returns Object, and the value is converted to the enum on return.
            Return Session("SearchCurrentLookupMode")
        End Get
        Set(ByVal Value As TheCurrentReportType)
            Session("SearchCurrentLookupMode") = Value
        End Set
    End Property

    Public Property CurrentEnableSearchOptions() As Boolean
        Get
            Return xCurrentEnableSearchOptions
        End Get
        Set(ByVal Value As Boolean)
            xCurrentEnableSearchOptions = Value
        End Set
    End Property

    Public Property CurrentSelectionStyle() As CurrentSelectionMode
        Get
            Return xCurrentSelectionStyle
        End Get
        Set(ByVal Value As CurrentSelectionMode)
            xCurrentSelectionStyle = Value
        End Set
    End Property

    Public Property CurrentPageString() As String
        Get
            Return xCurrentPageString
        End Get
        Set(ByVal Value As String)
            xCurrentPageString = Value
        End Set
    End Property

    Public Property CurrentReportListing() As ReportListing
        Get
            Return varCurrentReportListing
        End Get
        Set(ByVal Value As ReportListing)
            varCurrentReportListing = Value
        End Set
    End Property

    ''' <summary>
    ''' The order matters. Mode and text are restored first, then RenderPage may force the mode, and
    ''' PerformLookup then uses the final mode.
    ''' </summary>
    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetTextBoxFocus(Page, txtCriteria)

        If CurrentEnableSearchOptions = True Then
            Select Case CurrentLookupMode
                Case TheCurrentReportType.SearchKnowledgeBase
                    ' Index 1 means knowledge base and 0 means work orders. This mapping must stay
                    ' in step with DetermineMode.
                    lstSearchType.SelectedIndex = 1
                Case Else
                    lstSearchType.SelectedIndex = 0
            End Select

            '- Get the current search string
            txtCriteria.Text = Session("CurrentSearchText")

            ' VB string comparison treats Nothing as an empty string, so an empty SearchCriteria
            ' value keeps the session text. A non-empty value overrides it.
            If Request.QueryString("SearchCriteria") <> Nothing Then
                txtCriteria.Text = Request.QueryString("SearchCriteria")
            End If
        End If

        Call RenderPage()
        Call PerformLookup()
        Call SetTextBoxFocus(Page, txtCriteria)
    End Sub

    ''' <summary>
    ''' Page_Load has already run a lookup with the previous mode before this handler runs. Here the
    ''' mode is re-read from the dropdown and the search is repeated.
    ''' </summary>
    Private Sub btnSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeachItems.Click
        Call DetermineMode()
        Call PerformLookup()
    End Sub

    ''' <summary>
    ''' Declared without a return type and never assigns one. Its only effect is adding an EqualTo
    ''' condition on Asset_AllocatedTo with the user's company to the given rule. Nothing is added
    ''' when the company is Nothing.
    ''' </summary>
    Public Function GenerateAssetCompanyAllocationCondition(ByVal Rule As Rule)
        If dtMain.CurrentUser.User_Company <> Nothing Then
            Dim RuleCondition As New RuleCondition
            RuleCondition.ConditionOperator = RuleCondition.ConditionOperatorType.EqualTo
            RuleCondition.ConditionFieldDefinition = dtMain.GetFieldDefinitionByReferenceName("Asset_AllocatedTo", TheObjectType.Asset)
            RuleCondition.ConditionValue = dtMain.CurrentUser.User_Company
            Rule.RuleConditions.Add(RuleCondition)
        End If
    End Function

    ''' <summary>
    ''' Same as the company variant, but the condition value is the user's department.
    ''' </summary>
    Public Function GenerateAssetDepartmentAllocationCondition(ByVal Rule As Rule)
        If dtMain.CurrentUser.User_Department <> Nothing Then
            Dim RuleCondition As New RuleCondition
            RuleCondition.ConditionOperator = RuleCondition.ConditionOperatorType.EqualTo
            RuleCondition.ConditionFieldDefinition = dtMain.GetFieldDefinitionByReferenceName("Asset_AllocatedTo", TheObjectType.Asset)
            RuleCondition.ConditionValue = dtMain.CurrentUser.User_Department
            Rule.RuleConditions.Add(RuleCondition)
        End If
    End Function

    ''' <summary>
    ''' Same as the company variant, but the condition value is the user's location.
    ''' </summary>
    Public Function GenerateAssetLocationAllocationCondition(ByVal Rule As Rule)
        If dtMain.CurrentUser.User_Location <> Nothing Then
            Dim RuleCondition As New RuleCondition
            RuleCondition.ConditionOperator = RuleCondition.ConditionOperatorType.EqualTo
            RuleCondition.ConditionFieldDefinition = dtMain.GetFieldDefinitionByReferenceName("Asset_AllocatedTo", TheObjectType.Asset)
            RuleCondition.ConditionValue = dtMain.CurrentUser.User_Location
            Rule.RuleConditions.Add(RuleCondition)
        End If
    End Function

    ''' <summary>
    ''' Saves the criteria to session so the next Page_Load can restore it. It then maps the mode to
    ''' a folder and a column list, searches, and renders the results into tdSearchResults.
    ''' </summary>
    Public Sub PerformLookup()
        '- Get the search text
        Session("CurrentSearchText") = txtCriteria.Text

        '- Determine the current search mode
        '- Perform the search
        Dim Search As New Search
        Dim LookupFields As String()
        Dim LookupFolder As String
        ' A mode with no matching case leaves LookupFolder and LookupFields as Nothing when they
        ' reach the search.
        Select Case CurrentLookupMode
            Case TheCurrentReportType.SearchAsset
                LookupFolder = "\Assets"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchAsset)
                ' Only asset searches carry a match rule. Every other mode searches by criteria
                ' text and folder alone.
                Search.Search_MatchRule = New Rule
                Search.Search_MatchRule.RuleAppliesTo = TheObjectType.Asset
                Search.Search_MatchRule.RuleType = TheSearchType.All

                '- Filter by users current scope
                Dim RuleCondition As New RuleCondition
                RuleCondition.ConditionOperator = RuleCondition.ConditionOperatorType.EqualTo
                RuleCondition.ConditionFieldDefinition = dtMain.GetFieldDefinitionByReferenceName("Asset_AllocatedTo", TheObjectType.Asset)
                ' The condition matching the user's own name is always added. Scope settings below
                ' append more conditions on the same Asset_AllocatedTo field.
                RuleCondition.ConditionValue = dtMain.CurrentUser.User_Name
                Search.Search_MatchRule.RuleConditions.Add(RuleCondition)

                '- Is the user limited to companies, departments, or locations?
                Select Case dtMain.CurrentServerProperties.Settings_WebClientHistoryScope
                    Case "Companies"
                        Call GenerateAssetCompanyAllocationCondition(Search.Search_MatchRule)
                    Case "Departments"
                        Call GenerateAssetDepartmentAllocationCondition(Search.Search_MatchRule)
                    Case "Locations"
                        Call GenerateAssetLocationAllocationCondition(Search.Search_MatchRule)
                    Case Else

                End Select
            Case TheCurrentReportType.SearchCompany
                LookupFolder = "\Companies"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchCompany)
            Case TheCurrentReportType.SearchKnowledgeBase
                LookupFolder = "\Knowledge Base"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchKnowledgeBase)
            Case TheCurrentReportType.SearchRequester
                LookupFolder = "\Users"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchRequester)
            Case TheCurrentReportType.SearchUser
                LookupFolder = "\Users"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchUser)
            ' Pending and unassigned work orders share the work order folder and columns. They
            ' differ only in the mode later given to ReportListing.
            Case TheCurrentReportType.SearchPendingWorkOrders
                LookupFolder = "\Work Orders"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchWorkOrder)
            Case TheCurrentReportType.SearchUnAssignedWorkOrders
                LookupFolder = "\Work Orders"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchWorkOrder)
            Case TheCurrentReportType.SearchWorkOrder
                LookupFolder = "\Work Orders"
                LookupFields = dtMain.GenerateLookupColumns(TheCurrentReportType.SearchWorkOrder)
        End Select

        Search.Search_Criteria = txtCriteria.Text
        Search.Search_Folder = LookupFolder
        ' Subfolders are included, so each folder above acts as the root of the search.
        Search.Search_SubFolders = True

        '- Try it out
        Try
            ' Clearing first matters because a button or text postback runs this method twice,
            ' once in Page_Load and once in the handler. Without it, both result sets would be
            ' added.
            tdSearchResults.Controls.Clear()
            ' Credentials go with every call. The Search is serialized using its runtime type, and
            ' LookupFields picks the returned columns.
            Dim Results As Object() = dtMain.CurrentService.Folders_Search( _
                dtMain.CurrentUser.User_Name, _
                dtMain.CurrentUser.User_Password, _
                dtFunctions.GetSerializedClass(Search, Search.GetType), _
                LookupFields)
            ' Any exception here, including from the service call, is swallowed and leaves
            ' tdSearchResults empty.
            If Results.Length > 0 Then
                Call GenerateTable(Results)
            Else
                ' An empty result array shows the no-results control instead of a listing.
                tdSearchResults.Controls.Add(LoadControl("ctrlSearchNoResults.ascx"))
            End If
        Catch ex As Exception
            '- Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads CurrentLookupMode, so calling it also runs the getter's normalization and session
    ''' write.
    ''' </summary>
    Public Sub RenderPage()
        tbltips.Visible = CurrentEnableSearchOptions
        Select Case CurrentLookupMode
            Case TheCurrentReportType.SearchAsset
                lblTitle.Text = "Asset Lookup"
                lblSubTitle.Text = "Search for assets from this location."
            Case TheCurrentReportType.SearchCompany
                lblTitle.Text = "Company Lookup"
                lblSubTitle.Text = "Search for companies from this location."
            Case TheCurrentReportType.SearchKnowledgeBase
                lblTitle.Text = "Knowledge Base Search"
                lblSubTitle.Text = "Search the knowledge base for the answer to a question."
            Case TheCurrentReportType.SearchRequester
                lblTitle.Text = "Requester Search"
                lblSubTitle.Text = "Search for requesters and users from here."
            Case TheCurrentReportType.SearchUser
                lblTitle.Text = "User Search"
                lblSubTitle.Text = "Search for technicians, administrators, and requesters from here."
            Case TheCurrentReportType.SearchPendingWorkOrders
                lblTitle.Text = "Work Order Search"
                lblSubTitle.Text = "From here you can search the system for work orders."
            ' This case is empty, so the title and subtitle keep whatever text they already had.
            Case TheCurrentReportType.SearchUnAssignedWorkOrders
            Case TheCurrentReportType.SearchWorkOrder
                lblTitle.Text = "Work Order Search"
                lblSubTitle.Text = "From here you can search the system for work orders."
        End Select
        If CurrentEnableSearchOptions = True Then
            ' Technicians, administrators, or any user when the server allows file-system
            ' traversal get the search-type dropdown. Or evaluates all three operands.
            If dtMain.CurrentUser.User_Type = TheUserType.Technician Or dtMain.CurrentUser.User_Type = TheUserType.Administrator Or dtMain.CurrentServerProperties.Settings_WebClientAllowUsersTraverseFileSystem = True Then
                lstSearchType.Visible = True
            Else
                ' Other users are locked to knowledge base searches. Because Page_Load runs this
                ' before PerformLookup, the forced mode is the one searched.
                CurrentLookupMode = TheCurrentReportType.SearchKnowledgeBase
                lstSearchType.Visible = False
            End If
        Else
            lstSearchType.Visible = False
        End If
    End Sub

    '- Get the current search mode and what searches should be performed
    Public Sub DetermineMode()
        ' An index other than 0 or 1 leaves the mode unchanged. Nothing happens when options are
        ' disabled.
        If CurrentEnableSearchOptions = True Then
            Select Case lstSearchType.SelectedIndex
                Case 0
                    CurrentLookupMode = TheCurrentReportType.SearchWorkOrder
                Case 1
                    CurrentLookupMode = TheCurrentReportType.SearchKnowledgeBase
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds a fresh listing control for the given result rows and adds it to tdSearchResults.
    ''' Errors are swallowed, and the cell then shows nothing.
    ''' </summary>
    Public Sub GenerateTable(ByVal Data() As Object)
        '- Interpret the field type
        Try
            ' A new instance replaces any earlier listing. It must be fully configured before it
            ' is added below.
            CurrentReportListing = CType(LoadControl("ReportListing.ascx"), ReportListing)
            CurrentReportListing.CurrentReportType = CurrentLookupMode
            CurrentReportListing.CurrentPageString = CurrentPageString
            ' Grouping depends on the mode: "Category" for knowledge base and work orders, "Type"
            ' for users and requesters, and "" for assets and companies. Every case passes the
            ' same selection style.
            Select Case CurrentLookupMode
                Case TheCurrentReportType.SearchKnowledgeBase
                    CurrentReportListing.CurrentGroupingField = "Category"
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchPendingWorkOrders
                    CurrentReportListing.CurrentGroupingField = "Category"
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchUnAssignedWorkOrders
                    CurrentReportListing.CurrentGroupingField = "Category"
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchWorkOrder
                    CurrentReportListing.CurrentGroupingField = "Category"
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchUser
                    CurrentReportListing.CurrentGroupingField = "Type"
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchRequester
                    CurrentReportListing.CurrentGroupingField = "Type"
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchAsset
                    CurrentReportListing.CurrentGroupingField = ""
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

                Case TheCurrentReportType.SearchCompany
                    CurrentReportListing.CurrentGroupingField = ""
                    CurrentReportListing.CurrentSelectionMode = CurrentSelectionStyle

            End Select
            CurrentReportListing.CurrentData = Data
            ' A fixed ID, so only one listing should be added per request. The Clear in
            ' PerformLookup keeps it that way.
            CurrentReportListing.ID = "ReportListing"
            tdSearchResults.Controls.Add(CurrentReportListing)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Call only after a lookup in the same request produced results, since the listing field is
    ''' otherwise Nothing.
    ''' </summary>
    Public Function GenerateSelectedItems() As Object()
        Return CurrentReportListing.GetSelectedItems
    End Function

    ''' <summary>
    ''' Updates the mode and labels but runs no search itself. The results shown on this postback
    ''' come from Page_Load's lookup, which used the mode stored before the change.
    ''' </summary>
    Private Sub lstSearchType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchType.SelectedIndexChanged
        Call SetTextBoxFocus(Page, txtCriteria)
        Call DetermineMode()
        Call RenderPage()
    End Sub

    ''' <summary>
    ''' Runs after Page_Load's lookup. It re-reads the mode from the dropdown and searches again
    ''' with the new text.
    ''' </summary>
    Private Sub txtCriteria_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCriteria.TextChanged
        Call DetermineMode()
        Call PerformLookup()
    End Sub

End Class
