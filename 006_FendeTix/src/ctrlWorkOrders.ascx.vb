' Lists the work orders in one folder and lets the user choose the folder and a grouping field.
' The folder path and the grouping field live in session state behind two properties; a new
' session starts with "\Work Orders" and "Category". Every load runs PerformLookup, which asks the
' service to search the folder and places either a ReportListing or a no-results control in
' tdSearchResults. The two drop-downs are filled once and preselected from the session values.
' Changing either one updates the session and runs the lookup again.
Imports FendeTix.DranoTro.Components

Public Class ctrlWorkOrders
    Inherits System.Web.UI.UserControl

    Protected WithEvents lblSubTitle As System.Web.UI.WebControls.Label
    Protected WithEvents lblTitle As System.Web.UI.WebControls.Label
    Protected WithEvents Image1 As System.Web.UI.WebControls.Image
    Protected WithEvents tblSubmit As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents cellDescription1 As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdSearchResults As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents tdSearchResultTable As System.Web.UI.HtmlControls.HtmlTableCell
    Protected WithEvents Label1 As System.Web.UI.WebControls.Label
    Protected WithEvents lstFolders As System.Web.UI.WebControls.DropDownList
    Protected WithEvents Label2 As System.Web.UI.WebControls.Label
    Protected WithEvents lstFields As System.Web.UI.WebControls.DropDownList

    ''' <summary>
    ''' Set only by GenerateTable during the current request; it stays Nothing when the search fails
    ''' or finds nothing.
    ''' </summary>
    Private ReportListing As ReportListing

#Region "Designer Code"
    'This call is required by the Web Form Designer.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    Private designerPlaceholderDeclaration As System.Object

    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' CStr of a missing session entry gives "", which Page_Load uses to detect a new session; the
    ''' setter also shows the path as the subtitle.
    ''' </summary>
    Public Property CurrentFolderPath() As String
        Get
            Return CStr(Session("CurrentFolderPath_Variable"))
        End Get
        Set(ByVal Value As String)
            Session("CurrentFolderPath_Variable") = Value
            lblSubTitle.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' GenerateTable treats the values "None" and "Identifier" as no grouping.
    ''' </summary>
    Public Property CurrentGroupByField() As String
        Get
            Return CStr(Session("CurrentGroupByField"))
        End Get
        Set(ByVal Value As String)
            Session("CurrentGroupByField") = Value
        End Set
    End Property

    Public Sub RetrieveFolderListing()
        ' The service returns every folder in one "|"-separated string; empty pieces, such as one
        ' after a trailing "|", are skipped below.
        Dim strListing As String = dtMain.CurrentService.Folders_RetrieveTreeViewMobile(dtMain.CurrentUser.User_Name, dtMain.CurrentUser.User_Password, False)

        Dim strFolders() As String = strListing.Split("|"c)
        Dim strFolder As String
        If Not (strFolders Is Nothing) Then
            lstFolders.Items.Clear()
            For Each strFolder In strFolders
                If Not strFolder = "" Then
                    lstFolders.Items.Add(strFolder)
                End If
            Next
        End If

        ' Restores the stored folder; if it is not in the list, the current selection is left
        ' alone.
        SelectItemInList(Me.CurrentFolderPath, lstFolders)
    End Sub

    Public Sub RetrieveGroupFields()
        ' Only fields that appear in both arrays are offered, in the order of strFields, and
        ' "None" is added last so grouping can be turned off.
        Dim strFields() As String = WorkOrder.GenerateFieldList(Fields.FieldQueryPolicy.User)
        Dim strUserFields() As String = CType(dtMain.GenerateLookupColumns(TheCurrentReportType.AllWorkOrders), String())

        lstFields.Items.Clear()
        Dim strField As String
        For Each strField In strFields
            If Array.IndexOf(strUserFields, strField) > -1 Then
                lstFields.Items.Add(strField)
            End If
        Next

        lstFields.Items.Add("None")
        SelectItemInList(CurrentGroupByField, lstFields)
    End Sub

    ''' <summary>
    ''' Matches items by exact text and selects the first match; if nothing matches, the selection
    ''' does not change.
    ''' </summary>
    Public Sub SelectItemInList(ByVal Item As String, ByVal List As System.Web.UI.WebControls.DropDownList)
        Dim lstItem As System.Web.UI.WebControls.ListItem
        For Each lstItem In List.Items
            If lstItem.Text = Item Then
                List.SelectedIndex = List.Items.IndexOf(lstItem)
                Exit Sub
            End If
        Next
    End Sub

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A new session gets both defaults here; the grouping default is applied only along with
        ' the folder default.
        If CurrentFolderPath = "" Then
            CurrentFolderPath = "\Work Orders"
            CurrentGroupByField = "Category"
        End If

        ' Runs on every request, postbacks included, because the dynamically loaded result control
        ' must be created again each time. It runs before the change handlers, which then rebuild
        ' the results.
        PerformLookup()
        ' The lists keep their items and the posted selection across postbacks, so they are only
        ' filled when empty.
        If lstFolders.Items.Count = 0 Then
            RetrieveFolderListing()
        End If
        If lstFields.Items.Count = 0 Then
            RetrieveGroupFields()
        End If
    End Sub

    Public Sub PerformLookup()
        Dim lsData As Search
        lsData = New Search()

        Dim strCurrentFolderPath As String = "\Work Orders"
        Dim strComparisonFields() As String = CType(dtMain.GenerateLookupColumns(TheCurrentReportType.AllWorkOrders), String())

        ' Empty criteria with subfolders off returns the folder's own contents. The search object
        ' is sent serialized, together with the columns the listing will show.
        lsData.Search_Criteria = ""
        lsData.Search_Folder = CurrentFolderPath
        lsData.Search_SubFolders = False

        Try
            ' Clearing first means a second lookup in the same request, from a change handler,
            ' replaces the results instead of appending to them.
            tdSearchResults.Controls.Clear()

            Dim objSearchResults As Object() = CType(dtMain.CurrentService.Folders_Search(dtMain.CurrentUser.User_Name, dtMain.CurrentUser.User_Password, dtFunctions.GetSerializedClass(lsData, lsData.GetType()), strComparisonFields), Object())

            If objSearchResults.Length > 0 Then
                GenerateTable(objSearchResults)
            Else
                tdSearchResults.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
            End If
        Catch ex As Exception
            ' Any failure, including a result that is not an object array, shows the same
            ' no-results control as an empty search.
            tdSearchResults.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
        End Try
    End Sub

    Public Sub GenerateTable(ByVal Data() As Object)
        Try 'Generate a listing of the search results
            ReportListing = CType(LoadControl("ReportListing.ascx"), ReportListing)
            ReportListing.CurrentReportType = TheCurrentReportType.AllWorkOrders
            ReportListing.CurrentPageString = "Home.aspx?CurrentPage=9"

            ' Both "None" and "Identifier" produce an ungrouped listing; any other field name is
            ' used as the grouping field.
            If CurrentGroupByField = "None" Then
                ReportListing.CurrentGroupingField = ""
            ElseIf CurrentGroupByField = "Identifier" Then
                ReportListing.CurrentGroupingField = ""
            Else
                ReportListing.CurrentGroupingField = CurrentGroupByField
            End If

            ReportListing.CurrentSelectionMode = CurrentSelectionMode.LinkSelect
            ReportListing.CurrentColumns = CType(dtMain.GenerateLookupColumns(TheCurrentReportType.AllWorkOrders), String())
            ReportListing.CurrentData = Data

            ' Errors while building the listing are swallowed, which leaves the results cell
            ' empty.
            tdSearchResults.Controls.Add(ReportListing)
        Catch ex As Exception
        End Try
    End Sub

    Public Function GenerateSelectedItems() As Object()
        Return ReportListing.GetSelectedItems()
    End Function

    Private Sub lstFolders_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFolders.SelectedIndexChanged
        ' Storing the grouping selection too keeps both session values in line with the visible
        ' lists.
        CurrentFolderPath = lstFolders.SelectedItem.Text
        CurrentGroupByField = lstFields.SelectedItem.Text
        PerformLookup()
    End Sub

    Private Sub lstFields_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFields.SelectedIndexChanged
        CurrentGroupByField = lstFields.SelectedItem.Text
        PerformLookup()
    End Sub

End Class
