' The page renders a stored report query. On the first request it reads a GUID from the query
' string, fetches the serialized query from the service, deserializes it and passes it to
' PerformLookup. PerformLookup picks a path by report type: a single work order print-out through
' the ReportItem control, a statistics listing built from the query's own data, or a folder search
' whose rows fill a ReportListing control. Each path adds its output to the tdReport cell, and the
' listing paths then fill the title labels through GenerateReportTitleInformation. Exceptions and
' empty results add the no-results control instead.
Imports System.Web

''' <summary>
''' Selection behaviour handed to the listing control; every listing on this page sets it to None.
''' </summary>
Public Enum CurrentSelectionMode
    None
    SingleSelect
    MultiSelect
    LinkSelect
End Enum

Public Class ReportQuery
    Inherits System.Web.UI.Page

    ''' <summary>
    ''' Holds the listing control most recently loaded by GenerateStatistics or GenerateTable.
    ''' </summary>
    Dim ReportListing As ReportListing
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
        'Put user code to initialize the page here
        If Not IsPostBack Then
            ' In VB, comparing a string to Nothing with = also matches an empty string, so a
            ' missing GUID and a blank GUID are both skipped.
            If Not Request.QueryString("GUID") = Nothing Then
                Dim QueryGUID As String = HttpUtility.UrlDecode(Request.QueryString("GUID"))
                ' If deserialization gives Nothing, the page is left without any report content.
                Dim CurrentReportQuery As DranoTro.Components.ReportQuery = GetDeserializedClass(dtMain.CurrentService.ReportQuery_Retrieve(QueryGUID), GetType(DranoTro.Components.ReportQuery))

                If Not CurrentReportQuery Is Nothing Then
                    PerformLookup(CurrentReportQuery)
                End If
            End If
        End If

    End Sub

    Public Sub PerformLookup(ByVal CurrentReportQuery As DranoTro.Components.ReportQuery)
        Try
            ' For a single item, ReportQuery_Data carries the work order number. A non-numeric
            ' value makes CInt throw, and the Catch below then shows no results.
            If CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.WorkOrderItem Then
                Dim CurrentResponse As DranoTro.Components.Response = DranoTro.Components.WorkOrderManagement.WorkOrder_Retrieve(CurrentReportQuery.ReportQuery_Username, CurrentReportQuery.ReportQuery_Password, CInt(CurrentReportQuery.ReportQuery_Data))

                ' Only a True response is treated as success; any other response shows the
                ' no-results control.
                If CurrentResponse.Response = TheRequestResponse.True Then
                    Dim ReturnWorkOrder As DranoTro.Components.WorkOrder = CurrentResponse.ReturnObject
                    GenerateItemPrintOut(ReturnWorkOrder, CurrentReportQuery)

                    ' This path never calls GenerateReportTitleInformation, so the title, date and
                    ' subtitle are set here instead.
                    lblTitle.Text = "Work Order #" & ReturnWorkOrder.Identifier
                    lblCurrentDate.Text = Now()
                    lblSubTitle.Text = "Report print out."

                Else
                    tdReport.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
                End If
            ElseIf CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.Statistics Then
                ' Statistics reports pass ReportQuery_Data through unchanged as the listing data,
                ' with no service search.
                GenerateStatistics(CurrentReportQuery.ReportQuery_Data, CurrentReportQuery)
            Else
                ' An empty array shows no results. A Nothing return would throw on Length and also
                ' end in the no-results control through the Catch.
                Dim ReturnedData() As Object = GenerateLookupSearchResults(CurrentReportQuery)
                If ReturnedData.Length > 0 Then
                    GenerateTable(ReturnedData, CurrentReportQuery)
                Else
                    tdReport.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
                End If
            End If
        Catch ex As Exception
            ' The exception from any branch is discarded without tracing, unlike in GenerateTable.
            tdReport.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
        End Try
    End Sub


    Public Sub GenerateStatistics(ByVal Data As ArrayList, ByVal CurrentReportQuery As DranoTro.Components.ReportQuery)
        ReportListing = Me.LoadControl("ReportListing.ascx")

        ReportListing.CurrentReportType = CurrentReportQuery.ReportQuery_Type
        ' Statistics listings are never grouped, whatever the query's grouping field says.
        ReportListing.CurrentGroupingField = Nothing
        ReportListing.CurrentSelectionMode = CurrentSelectionMode.None
        ReportListing.CurrentColumns = dtMain.GenerateLookupColumns(CurrentReportQuery)
        ReportListing.CurrentData = Data

        tdReport.Controls.Add(ReportListing)
        GenerateReportTitleInformation(CurrentReportQuery)
    End Sub

    Public Sub GenerateTable(ByVal Data() As Object, ByVal CurrentReportQuery As DranoTro.Components.ReportQuery)
        Try
            ReportListing = Me.LoadControl("ReportListing.ascx")
            ReportListing.CurrentReportType = CurrentReportQuery.ReportQuery_Type
            ' Table listings keep the query's grouping field, and the subtitle later repeats that
            ' same field.
            ReportListing.CurrentGroupingField = CurrentReportQuery.ReportQuery_GroupingField
            ReportListing.CurrentSelectionMode = CurrentSelectionMode.None
            ' The same column set is also sent to Folders_Search, so the listing columns line up
            ' with the searched fields.
            ReportListing.CurrentColumns = dtMain.GenerateLookupColumns(CurrentReportQuery)
            ReportListing.CurrentData = Data

            tdReport.Controls.Add(ReportListing)
            GenerateReportTitleInformation(CurrentReportQuery)
        Catch ex As Exception
            ' Failures while building the table are written to the page trace before the
            ' no-results control is added.
            Trace.Warn("ReportQuery", ex.Message, ex)
            tdReport.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
        End Try
    End Sub

    Public Sub GenerateItemPrintOut(ByVal Item As Object, ByVal CurrentReportQuery As DranoTro.Components.ReportQuery)
        Dim ReportItem As ReportItem = Me.LoadControl("ReportItem.ascx")
        ' The item is assigned before the control is added to the page.
        ReportItem.CurrentItem = Item

        tdReport.Controls.Add(ReportItem)
    End Sub

    Public Function GenerateLookupSearchResults(ByVal CurrentReportQuery As DranoTro.Components.ReportQuery) As Object()
        ' The search object is serialized using its runtime type and sent together with the stored
        ' credentials and the column list. The service returns the result rows.
        Return dtMain.CurrentService.Folders_Search(CurrentReportQuery.ReportQuery_Username, CurrentReportQuery.ReportQuery_Password, GetSerializedClass(CurrentReportQuery.ReportQuery_Search, CurrentReportQuery.ReportQuery_Search.GetType), dtMain.GenerateLookupColumns(CurrentReportQuery))
    End Function


    ''' <summary>
    ''' Declared as a Function but only sets labels. Callers ignore its result.
    ''' </summary>
    Public Function GenerateReportTitleInformation(ByVal CurrentReportQuery As DranoTro.Components.ReportQuery)
        lblCurrentDate.Text = Now()
        ' Report types without a Case here leave the title and subtitle labels as they were.
        Select Case CurrentReportQuery.ReportQuery_Type

            Case TheCurrentReportType.AssetListing
                lblTitle.Text = "Asset Listing"
                ' An empty grouping field also equals Nothing, so it counts as ungrouped.
                If CurrentReportQuery.ReportQuery_GroupingField = Nothing Then
                    lblSubTitle.Text = "All Assets"
                Else
                    lblSubTitle.Text = "All Assets Organized By " & CurrentReportQuery.ReportQuery_GroupingField
                End If
            Case TheCurrentReportType.CompanyListing
                lblTitle.Text = "Company Listing"
                If CurrentReportQuery.ReportQuery_GroupingField = Nothing Then
                    lblSubTitle.Text = "All Companies"
                Else
                    lblSubTitle.Text = "All Companies Organized By " & CurrentReportQuery.ReportQuery_GroupingField
                End If
            Case TheCurrentReportType.KnowledgebaseArticleListing
                lblTitle.Text = "Knowledge Base Article Listing"
                If CurrentReportQuery.ReportQuery_GroupingField = Nothing Then
                    lblSubTitle.Text = "All Knowledge Base Articles"
                Else
                    lblSubTitle.Text = "All Knowledge Base Articles Organized By " & CurrentReportQuery.ReportQuery_GroupingField
                End If

            Case TheCurrentReportType.UsersListing
                lblTitle.Text = "Users List"
                If CurrentReportQuery.ReportQuery_GroupingField = Nothing Then
                    lblSubTitle.Text = "All Users"
                Else
                    lblSubTitle.Text = "All Users Organized By " & CurrentReportQuery.ReportQuery_GroupingField
                End If

            Case TheCurrentReportType.WorkOrderList
                lblTitle.Text = "Work Order Listing"
                If CurrentReportQuery.ReportQuery_GroupingField = Nothing Then
                    lblSubTitle.Text = "All Work Orders "
                Else
                    lblSubTitle.Text = "All Work Orders Organized By " & CurrentReportQuery.ReportQuery_GroupingField
                End If

                ' Each additional criterion is an ArrayList whose first two items are a name and a
                ' value. For example, ("Status", "Open") turns "All Work Orders " into "All Work
                ' Orders - Status: Open". The grouped subtitle has no trailing space, so it reads
                ' "...By Company- Status: Open".
                For Each CriteriaArray As ArrayList In CurrentReportQuery.ReportQuery_Search.Search_AdditionalCriteria
                    lblSubTitle.Text &= "- " & CriteriaArray(0) & ": " & CriteriaArray(1)
                Next

            Case TheCurrentReportType.WorkOrderTaskListing
                lblTitle.Text = "Work Order Task Listing"
                If CurrentReportQuery.ReportQuery_GroupingField = Nothing Then
                    lblSubTitle.Text = "All Work Order Task Notes "
                Else
                    lblSubTitle.Text = "All Work Order Task Notes Organized By " & CurrentReportQuery.ReportQuery_GroupingField
                End If

                ' Criteria are appended in the same way as for work order listings.
                For Each CriteriaArray As ArrayList In CurrentReportQuery.ReportQuery_Search.Search_AdditionalCriteria
                    lblSubTitle.Text &= "- " & CriteriaArray(0) & ": " & CriteriaArray(1)
                Next

            ' Only the title is set for statistics, so the subtitle label keeps its existing text.
            Case TheCurrentReportType.Statistics
                lblTitle.Text = "Work Order Statistics"

        End Select
    End Function


End Class
