Imports FendeTix.DranoTro.Components

''' <summary>
''' The Request History page (Home.aspx?CurrentPage=1): the work orders of the logged-on user,
''' widened by the server's history scope to those of the user's company, department or location,
''' listed with the fields the field editor shows on its "History page", each linking to its form.
''' </summary>
Public Class ctrlHistory
    Inherits System.Web.UI.UserControl

    Protected WithEvents tdSearchResults As System.Web.UI.HtmlControls.HtmlTableCell

    Private Sub Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim lsData As New Search
        lsData.Search_Criteria = ""
        lsData.Search_Folder = "\Work Orders"
        lsData.Search_SubFolders = True
        lsData.Search_MatchRule = New Rule
        lsData.Search_MatchRule.RuleType = TheSearchType.Any
        Call GenerateCondition(lsData.Search_MatchRule, "Work_Order_Requester", dtMain.CurrentUser.User_Name)

        Select Case dtMain.CurrentServerProperties.Settings_WebClientHistoryScope
            Case "Companies"
                Call GenerateCondition(lsData.Search_MatchRule, "Work_Order_Company", dtMain.CurrentUser.User_Company)
            Case "Departments"
                Call GenerateCondition(lsData.Search_MatchRule, "Work_Order_Department", dtMain.CurrentUser.User_Department)
            Case "Locations"
                Call GenerateCondition(lsData.Search_MatchRule, "Work_Order_Location", dtMain.CurrentUser.User_Location)
        End Select

        Dim strColumns() As String = CType(dtMain.GenerateLookupColumns(TheCurrentReportType.WorkOrderHistoryReport), String())
        Try
            Dim objSearchResults As Object() = CType(dtMain.CurrentService.Folders_Search(dtMain.CurrentUser.User_Name, dtMain.CurrentUser.User_Password, dtFunctions.GetSerializedClass(lsData, lsData.GetType()), strColumns), Object())

            If objSearchResults.Length > 0 Then
                Dim xListing As ReportListing = CType(LoadControl("ReportListing.ascx"), ReportListing)
                xListing.CurrentReportType = TheCurrentReportType.WorkOrderHistoryReport
                xListing.CurrentPageString = "Home.aspx?CurrentPage=1"
                xListing.CurrentGroupingField = ""
                xListing.CurrentSelectionMode = CurrentSelectionMode.LinkSelect
                xListing.CurrentColumns = strColumns
                xListing.CurrentData = objSearchResults
                tdSearchResults.Controls.Add(xListing)
            Else
                tdSearchResults.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
            End If
        Catch ex As Exception
            ' A failed service call is shown the same way as an empty result.
            tdSearchResults.Controls.Add(Me.LoadControl("ctrlSearchNoResults.ascx"))
        End Try
    End Sub

    ''' <summary>
    ''' Adds an Equals condition on the work-order field; an empty user value adds none, so a user
    ''' without a company, department or location sees only his own requests.
    ''' </summary>
    Private Sub GenerateCondition(ByVal Rule As Rule, ByVal FieldReferenceName As String, ByVal Value As String)
        If Value <> Nothing Then
            Dim RuleCondition As New RuleCondition
            RuleCondition.ConditionOperator = RuleCondition.ConditionOperatorType.EqualTo
            RuleCondition.ConditionFieldDefinition = dtMain.GetFieldDefinitionByReferenceName(FieldReferenceName, TheObjectType.WorkOrder)
            RuleCondition.ConditionValue = Value
            Rule.RuleConditions.Add(RuleCondition)
        End If
    End Sub

End Class
