' Renders a list of report rows into an HTML table, grouped and sorted, with the first field of
' each row shown as plain text, a checkbox, a radio button or a link. A caller sets
' CurrentColumns, which rebuilds the header row of sort links, then the report type and selection
' mode, and finally CurrentData, whose setter stores the rows in session and runs GenerateReport.
' GenerateReport buckets the rows by the grouping field and sorts each bucket with ItemSorter on
' the SortBy query value. It reverses a bucket through a session value when the same column is
' requested twice, then adds a title row per group and one row per item. Each item is an object
' array whose first element names its kind; its field values start at offset 3 for "Work Order"
' and at 1 otherwise. GetSelectedItems later reads the checked selection controls back out of the
' table.
Imports System.Collections
Imports System.Web.UI
Imports System.Web.UI.Control
Imports System.Web.UI.WebControls

Public Class ReportListing
    Inherits System.Web.UI.UserControl

    ''' <summary>
    ''' Row 0 of this table is the header row that GenerateColumns fills; every group title, item
    ''' and separator row is appended after it.
    ''' </summary>
    Protected WithEvents tblMain As System.Web.UI.HtmlControls.HtmlTable
    Protected WithEvents tdColumns As System.Web.UI.HtmlControls.HtmlTableCell

    'NOTE: The following placeholder declaration is required by the Web Form Designer.
    'Do not delete or move it.
    Private designerPlaceholderDeclaration As System.Object

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()

    End Sub

    ''' <summary>
    ''' Column header texts; their order fixes the positions that GetFieldValue maps to item array
    ''' indices.
    ''' </summary>
    Private xCurrentColumns As String()
    Private xTheCurrentReportType As TheCurrentReportType = TheCurrentReportType.None

    Private xCurrentCollectionHashTable As New Hashtable
    ''' <summary>
    ''' Chooses which control PopulateIndividualItem builds for the first field of each row; None
    ''' renders a plain label.
    ''' </summary>
    Private xCurrentSelectionMode As CurrentSelectionMode = CurrentSelectionMode.None
    Private Sub Page_Init(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Init
        'CODEGEN: This method call is required by the Web Form Designer
        'Do not modify it using the code editor.
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Base URL for the header sort links; it must already carry a query string, because
    ''' GenerateColumns appends "&amp;SortBy=" to it.
    ''' </summary>
    Private xCurrentPageString As String
    Public Property CurrentPageString() As String
        Get
            Return xCurrentPageString
        End Get
        Set(value As String)
            xCurrentPageString = value
        End Set
    End Property

    ''' <summary>
    ''' Setting this property rebuilds the header row at once, so tblMain must exist, and
    ''' CurrentPageString must be set first or the headers get no link target.
    ''' </summary>
    Public Property CurrentColumns() As String()
        Get
            Return xCurrentColumns
        End Get
        Set(value As String())
            xCurrentColumns = value
            GenerateColumns()
        End Set
    End Property
    ''' <summary>
    ''' The rows live in session under CurrentReportData so they survive postbacks. Assigning a
    ''' value renders the whole report at once, so set the columns, report type, selection mode and
    ''' grouping field beforehand.
    ''' </summary>
    Public Property CurrentData() As Object
        Get
            Return Session("CurrentReportData")
        End Get
        Set(value As Object)
            Session("CurrentReportData") = value
            Generate()
        End Set
    End Property
    Public Property CurrentReportType() As TheCurrentReportType
        Get
            Return xTheCurrentReportType
        End Get
        Set(value As TheCurrentReportType)
            xTheCurrentReportType = value
        End Set
    End Property
    ''' <summary>
    ''' Kept in session, so the grouping persists across requests until it is reset; a Nothing value
    ''' puts every item into one ungrouped bucket.
    ''' </summary>
    Public Property CurrentGroupingField() As String
        Get
            Return Session("CurrentGroupingField")
        End Get
        Set(value As String)
            Session("CurrentGroupingField") = value
        End Set
    End Property
    Public Property CurrentCollectionHashTable() As Hashtable
        Get
            Return xCurrentCollectionHashTable
        End Get
        Set(value As Hashtable)
            xCurrentCollectionHashTable = value
        End Set
    End Property
    Public Property CurrentSelectionMode() As CurrentSelectionMode
        Get
            Return xCurrentSelectionMode
        End Get
        Set(value As CurrentSelectionMode)
            xCurrentSelectionMode = value
        End Set
    End Property
    ''' <summary>
    ''' Getter and setter use different stores. A read comes from the SortBy query parameter that
    ''' the header links add. A write goes to the CurrentSortField session entry, which
    ''' GenerateReport checks to decide whether to reverse. With no SortBy parameter the getter
    ''' yields Nothing; the fallback text applies only if reading the query string throws.
    ''' </summary>
    Public Property CurrentSortField() As String
        Get
            Dim xRetStr As String
            Try
                xRetStr = Request.QueryString("SortBy")
            Catch ex As Exception
                xRetStr = "Technician(s)"
            End Try

            Return xRetStr
        End Get

        Set(value As String)
            Session("CurrentSortField") = value
        End Set
    End Property
    ''' <summary>
    ''' Re-renders from the rows currently held in session.
    ''' </summary>
    Public Sub Generate()
        GenerateReport(CurrentData)
    End Sub
    ''' <summary>
    ''' Clears and refills the header row with one bold link per column, using CurrentPageString
    ''' plus the URL-encoded column text as SortBy; for example, column "Due Date" gives
    ''' "...&amp;SortBy=Due+Date".
    ''' </summary>
    Public Sub GenerateColumns()
        tblMain.Rows(0).Cells.Clear()
        For Each xColumn As String In CurrentColumns
            Dim xTableCell As New HtmlControls.HtmlTableCell
            Dim xHyperLink As New WebControls.HyperLink
            xHyperLink.CssClass = "cssLinkBold"
            xHyperLink.Text = xColumn
            If CurrentPageString <> "" Then
                xHyperLink.NavigateUrl = CurrentPageString & "&SortBy=" & System.Web.HttpUtility.UrlEncode(xHyperLink.Text)
            End If
            xTableCell.Controls.Add(xHyperLink)
            tblMain.Rows(0).Cells.Add(xTableCell)
        Next
    End Sub
    ''' <summary>
    ''' Looks up a field by its column header text. The position of FieldName in FieldNames is
    ''' shifted by the item's offset, because Work Order items carry two extra leading values. With
    ''' FieldNames {"Summary","Status"} and "Status" (index 1), a Work Order returns element 4 and
    ''' any other kind element 2. An unknown name gives IndexOf -1, so element 2 or 0 is read; an
    ''' index past the end, any other exception or a Nothing item yields an empty string.
    ''' </summary>
    Public Shared Function GetFieldValue(FieldNames As String(), FieldName As String, ContentItem As Object()) As String
        Try
            If Not ContentItem Is Nothing Then
                'Now, this sub routine now must address differences in between WorkOrders and KnowledgeBase date
                If ContentItem(0) = "Work Order" Then
                    Return ContentItem(Array.IndexOf(FieldNames, FieldName) + 3)
                Else
                    Return ContentItem(Array.IndexOf(FieldNames, FieldName) + 1)
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same lookup as the other overload, but the column text is first resolved from a reference
    ''' name through FieldManagement, with the object type that matches the report type; report
    ''' types not listed use TheObjectType.None.
    ''' </summary>
    Public Shared Function GetFieldValue(FieldReferenceName As String, FieldNames As String(), ContentItem As Object(), CurrentReportType As TheCurrentReportType) As String
        Try
            If ContentItem IsNot Nothing Then
                Dim xFieldName As String
                ' The resolved name is searched in FieldNames with ordinary string equality, so it
                ' must match one of the current column header texts exactly, case included.
                Select Case CurrentReportType
                    Case TheCurrentReportType.AssetReport, TheCurrentReportType.SearchAsset
                        xFieldName = DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, TheObjectType.Asset)
                    Case TheCurrentReportType.CompanyReport, TheCurrentReportType.SearchCompany
                        xFieldName = DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, TheObjectType.Company)
                    Case TheCurrentReportType.KnowledgeBaseReport, TheCurrentReportType.SearchKnowledgeBase
                        xFieldName = DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, TheObjectType.KnowledgeBase)
                    Case TheCurrentReportType.UserReport, TheCurrentReportType.SearchUser, TheCurrentReportType.SearchRequester
                        xFieldName = DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, TheObjectType.User)
                    Case TheCurrentReportType.UserReportByWorkOrders
                        xFieldName = DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, TheObjectType.WorkOrder)
                    Case Else
                        xFieldName = DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(FieldReferenceName, TheObjectType.None)
                End Select

                'Now, this sub routine now must address differences in between WorkOrders and KnowledgeBase date
                If ContentItem(0) = "Work Order" Then
                    Return ContentItem(Array.IndexOf(FieldNames, xFieldName) + 3)
                Else
                    Return ContentItem(Array.IndexOf(FieldNames, xFieldName) + 1)
                End If
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Buckets items by the value of the grouping column. Only object-array items whose first
    ''' element is not "File Folder" are kept; Nothing entries and other types are dropped. Each
    ''' bucket is an ArrayList keyed by the field value, or by the literal "{NoGroup}" when no
    ''' grouping field is set. Items whose grouping value cannot be read all share the empty-string
    ''' key, and a Nothing collection makes the function return Nothing.
    ''' </summary>
    Private Function GetCollectionArrayHashtable(FieldNames As String(), ObjectCollection As Object(), GroupByFieldName As String) As Hashtable
        If Not ObjectCollection Is Nothing Then
            Dim xHashTable As New HashTable

            For Each xItem As Object In ObjectCollection
                If xItem IsNot Nothing Then
                    If TypeOf xItem Is Object() Then
                        If Not xItem(0) = "File Folder" Then
                            If GroupByFieldName <> Nothing Then  ''<-- this maust be in relation to the field that the case must be in relation to
                                Dim xGroupingField As String = GetFieldValue(FieldNames, GroupByFieldName, xItem)
                                If xHashTable.Contains(xGroupingField) = True Then
                                    Dim xArrayList As ArrayList = xHashTable(xGroupingField)
                                    xArrayList.Add(xItem)
                                Else
                                    Dim xArrayList As New ArrayList
                                    xArrayList.Add(xItem)
                                    xHashTable.Add(xGroupingField, xArrayList)
                                End If
                            Else
                                If xHashTable.Contains("{NoGroup}") = True Then
                                    Dim xArrayList As ArrayList = xHashTable("{NoGroup}")
                                    xArrayList.Add(xItem)
                                Else
                                    Dim xArrayList As New ArrayList
                                    xArrayList.Add(xItem)
                                    xHashTable.Add("{NoGroup}", xArrayList)
                                End If
                            End If

                        End If
                    End If
                End If
            Next
            Return xHashTable
        End If
    End Function
    Public Sub GenerateReport(ObjectCollection As Object())
        ' Columns must exist before grouping. Assigning through the property also builds the
        ' header row from the lookup columns for the current report type.
        If CurrentColumns Is Nothing Then
            CurrentColumns = dtMain.GenerateLookupColumns(CurrentReportType)
        End If

        'This will return a hashtable of lists correspinding
        'to the field values of the current ColumnSortField
        'If will return the content of the field groupedcorrectly
        'so so to say...

        Dim xHashtable As Hashtable = GetCollectionArrayHashtable(CurrentColumns, ObjectCollection, CurrentGroupingField)
        Dim xColumnCount As Integer = CurrentColumns.Length
        ' Hashtable enumeration follows hash order, not insertion or alphabetical order, so group
        ' titles come out in no sorted sequence.
        For Each xKey As String In xHashtable.Keys
            Dim xGroupItems As ArrayList = xHashtable(xKey)

            ' The ungrouped bucket gets no title row.
            If xKey <> "{NoGroup}" Then
                GenerateGroupingTitle(xKey)
            End If

            ' Each group is sorted on its own by the column named in the SortBy query value.
            Dim xItemSorter As New ItemSorter
            xItemSorter.SortField = CurrentSortField
            xItemSorter.SortableFields = CurrentColumns
            xGroupItems.Sort(xItemSorter)

            ' Toggles the order. When the requested column equals the one remembered in session,
            ' the group is reversed and the memory cleared; otherwise the column is remembered. A
            ' first click on Status sorts ascending and stores Status, a second reverses to
            ' descending and clears it, and a third sorts ascending again.
            If CurrentSortField = Session("CurrentSortField") Then
                xGroupItems.Reverse()
                'Once we have reversed it once make it simple like !-1  or not minues one :>
                Session("CurrentSortField") = Nothing
            Else
                Session("CurrentSortField") = CurrentSortField
            End If

            For Each xItem As Object In xGroupItems
                If xItem IsNot Nothing Then
                    If TypeOf xItem Is Object() Then
                        ' Every item except the last in its group gets a separator after it;
                        ' IndexOf matches arrays by reference, so each item finds its own
                        ' position.
                        If xGroupItems.IndexOf(xItem) = xGroupItems.Count - 1 Then
                            GenerateIndividualItem(xItem)
                        Else
                            GenerateIndividualItem(xItem, True)
                        End If
                    End If
                End If
            Next

        Next
    End Sub
    ''' <summary>
    ''' Walks every table row and inspects only the first control of its first cell. Each checked
    ''' checkbox or radio button adds a pair {item_value, item_id}, taken from the attributes that
    ''' GenerateAttributes set. The header row holds a hyperlink there and group rows a user
    ''' control, so neither is picked up. Only rows added to tblMain during the current request are
    ''' seen.
    ''' </summary>
    Public Function GetSelectedItems() As Object()
        Dim xArrayList As New ArrayList
        Dim xRows As System.Web.UI.HtmlControls.HtmlTableRowCollection = tblMain.Rows

        For Each xRow As System.Web.UI.HtmlControls.HtmlTableRow In xRows
            Dim xCell As System.Web.UI.HtmlControls.HtmlTableCell = xRow.Cells(0)
            If xCell.Controls.Count > 0 Then
                Dim xControl As System.Web.UI.Control = xCell.Controls(0)
                If TypeOf xControl Is CheckBox Then
                    Dim xCheckBox As CheckBox = xControl
                    If xCheckBox.Checked = True Then
                        xArrayList.Add(New Object() {xCheckBox.Attributes("item_value"), xCheckBox.Attributes("item_id")})
                    End If
                End If
                If TypeOf xControl Is RadioButton Then
                    Dim xRadioButton As RadioButton = xControl
                    If xRadioButton.Checked = True Then
                        xArrayList.Add(New Object() {xRadioButton.Attributes("item_value"), xRadioButton.Attributes("item_id")})
                    End If
                End If
            End If
        Next

        Return xArrayList.ToArray
    End Function

    ''' <summary>
    ''' Builds one table row from an item. The value at the offset becomes the selectable first cell
    ''' via PopulateIndividualItem, and each later value becomes a top-aligned label cell; all
    ''' values pass through dtMain.DetermineHtmlFormatting. A non-Work-Order item of length 4 yields
    ''' three cells from elements 1, 2 and 3.
    ''' </summary>
    Public Sub GenerateIndividualItem(Content As Object(), Optional ShowSeparatorLine As Boolean = False)
        Dim xItemOffSet As Integer = 0
        If Content(0) = "Work Order" Then
            xItemOffSet = 3
        Else
            xItemOffSet = 1
        End If

        Dim xHtmlTableRow As New HtmlControls.HtmlTableRow

        For xCounter As Integer = xItemOffSet To Content.Length - 1
            If xCounter = xItemOffSet Then
                PopulateIndividualItem(Content, dtMain.DetermineHtmlFormatting(Content(xCounter)), xHtmlTableRow)
            Else
                Dim xHtmlTableCell As New HtmlControls.HtmlTableCell
                xHtmlTableCell.VAlign = "top"
                Dim xLabel As New WebControls.Label
                xLabel.CssClass = "cssTextStandard"
                xLabel.Text = dtMain.DetermineHtmlFormatting(Content(xCounter))
                xHtmlTableCell.Controls.Add(xLabel)
                xHtmlTableRow.Cells.Add(xHtmlTableCell)
            End If
        Next
        tblMain.Rows.Add(xHtmlTableRow)

        ' Separator rows appear only when the first column is Summary. The image cell spans
        ' Content.Length - 1 columns, for example 5 for a six-element item.
        If ShowSeparatorLine Then
            If CurrentColumns(0) = "Summary" Then
                Dim xHtmlTableRow2 As New HtmlControls.HtmlTableRow
                Dim xHtmlTableCell As New HtmlControls.HtmlTableCell
                xHtmlTableCell.InnerHtml = "<img src='Images/imgSep2.gif' style='width:100%;height:1px' >"
                xHtmlTableRow2.Cells.Add(xHtmlTableCell)
                xHtmlTableRow2.Cells(0).ColSpan = Content.Length - 1
                xHtmlTableRow2.VAlign = "top"
                tblMain.Rows.Add(xHtmlTableRow2)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Adds a full-width row holding a GroupingTitle user control loaded at runtime; the cell spans
    ''' all current columns.
    ''' </summary>
    Public Sub GenerateGroupingTitle(Name As String)
        Dim xHtmlTableRow As New HtmlControls.HtmlTableRow
        Dim xHtmlTableCell As New HtmlControls.HtmlTableCell
        Dim xgrouptitle As GroupingTitle = Me.LoadControl("GroupingTitle.ascx")
        xgrouptitle.CurrentTitle = dtMain.DetermineHtmlFormatting(Name)
        xHtmlTableCell.Controls.Add(xgrouptitle)
        xHtmlTableCell.ColSpan = CurrentColumns.Length
        xHtmlTableRow.Cells.Add(xHtmlTableCell)
        tblMain.Rows.Add(xHtmlTableRow)

    End Sub
    ''' <summary>
    ''' Builds the detail URL from the item's Identifier column. Knowledge base report types open
    ''' page 7 with a KBID; every other report type opens page 0 with a WOID.
    ''' </summary>
    Public Function DetermineFieldLink(Item As Object()) As String
        Select Case CurrentReportType
            Case TheCurrentReportType.KnowledgeBaseReport, TheCurrentReportType.SearchKnowledgeBase
                Return "Home.aspx?CurrentPage=7&KBID=" & GetFieldValue(CurrentColumns, "Identifier", Item)
            Case Else
                Return "Home.aspx?CurrentPage=0&WOID=" & GetFieldValue(CurrentColumns, "Identifier", Item)
        End Select
    End Function
    ''' <summary>
    ''' Stamps item_value and item_id attributes on the row's first control, so GetSelectedItems can
    ''' return a display value and a key for each checked row. The display value comes from the name
    ''' column that matches the report type. Knowledge base items join the title, " - KB" and the
    ''' identifier formatted with the "0000" pattern. Report types not listed get no attributes.
    ''' </summary>
    Public Function GenerateAttributes(control As Object, Item As Object()) As Object
        Dim xObjectReturn As Object
        Select Case CurrentReportType
            Case TheCurrentReportType.AssetReport, TheCurrentReportType.SearchAsset
                control.Attributes.Add("item_value", GetFieldValue("Asset_Name", CurrentColumns, Item, CurrentReportType))
                control.Attributes.Add("item_id", GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType))
            Case TheCurrentReportType.CompanyReport, TheCurrentReportType.SearchCompany
                control.Attributes.Add("item_value", GetFieldValue("Company_Name", CurrentColumns, Item, CurrentReportType))
                control.Attributes.Add("item_id", GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType))
            Case TheCurrentReportType.KnowledgeBaseReport, TheCurrentReportType.SearchKnowledgeBase
                control.Attributes.Add("item_value", GetFieldValue("Knowledge_Base_Title", CurrentColumns, Item, CurrentReportType) & " - KB" & Format(GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType), "0000"))
                control.Attributes.Add("item_id", GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType))
            Case TheCurrentReportType.UserReport, TheCurrentReportType.SearchUser, TheCurrentReportType.SearchRequester
                control.Attributes.Add("item_value", GetFieldValue("User_Name", CurrentColumns, Item, CurrentReportType))
                control.Attributes.Add("item_id", GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType))
            Case TheCurrentReportType.UserReportByWorkOrders
                control.Attributes.Add("item_value", GetFieldValue("User_Name", CurrentColumns, Item, CurrentReportType))
                control.Attributes.Add("item_id", GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType))
        End Select
        Return xObjectReturn
    End Function

    Public Sub OnChecked(sender As Object, e As EventArgs)

    End Sub
    ''' <summary>
    ''' Creates the first cell of a row according to the selection mode. Checkboxes and radio
    ''' buttons take the item's Identifier as their ID, so identifiers must be unique within the
    ''' table. All radio buttons share one group name, so only one row can be chosen. Postback is
    ''' off for both, so selections reach the server only on a later submit. A mode that matches no
    ''' case adds no cell.
    ''' </summary>
    Public Sub PopulateIndividualItem(Item As Object(), Value As String, Row As HtmlControls.HtmlTableRow)
        Select Case CurrentSelectionMode
            Case CurrentSelectionMode.MultiSelect
                Dim HtmlTableCell As New HtmlControls.HtmlTableCell
                Dim xCheckBox As New WebControls.CheckBox
                xCheckBox.CssClass = "cssTextStandard"
                xCheckBox.Text = Value
                xCheckBox.ID = GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType)
                xCheckBox.AutoPostBack = False
                xCheckBox.EnableViewState = True
                GenerateAttributes(xCheckBox, Item)
                HtmlTableCell.Controls.Add(xCheckBox)
                Row.Cells.Add(HtmlTableCell)
            Case CurrentSelectionMode.None
                Dim HtmlTableCell As New HtmlControls.HtmlTableCell
                Dim Label As New WebControls.Label
                Label.CssClass = "cssTextStandard"
                Label.Text = Value
                Label.Attributes.Add("align", "left")
                Label.EnableViewState = True
                GenerateAttributes(Label, Item)
                HtmlTableCell.Controls.Add(Label)
                Row.Cells.Add(HtmlTableCell)
            Case CurrentSelectionMode.SingleSelect
                Dim HtmlTableCell As New HtmlControls.HtmlTableCell
                Dim RadioButon As New WebControls.RadioButton
                RadioButon.GroupName = "radioButtonGroup"
                RadioButon.CssClass = "cssTextStandard"
                RadioButon.Text = Value
                RadioButon.EnableViewState = True
                RadioButon.AutoPostBack = False
                GenerateAttributes(RadioButon, Item)

                RadioButon.ID = GetFieldValue("Identifier", CurrentColumns, Item, CurrentReportType)
                HtmlTableCell.Controls.Add(RadioButon)
                Row.Cells.Add(HtmlTableCell)
            Case CurrentSelectionMode.LinkSelect
                Dim HtmlTableCell As New HtmlControls.HtmlTableCell
                Dim HyperLink As New WebControls.HyperLink
                HyperLink.CssClass = "cssLink"
                HyperLink.Text = Value
                HyperLink.EnableViewState = True
                HyperLink.NavigateUrl = DetermineFieldLink(Item)
                GenerateAttributes(HyperLink, Item)
                HtmlTableCell.Controls.Add(HyperLink)
                Row.Cells.Add(HtmlTableCell)
        End Select
    End Sub

    ''' <summary>
    ''' Stores the clicked LinkButton's text as the session sort field and re-renders;
    ''' GenerateReport then compares the SortBy query value with that entry.
    ''' </summary>
    Private Sub SortLinkButton_Click(sender As Object, e As EventArgs)
        CurrentSortField = CType(sender, System.Web.UI.WebControls.LinkButton).Text
        Generate()
    End Sub

End Class
''' <summary>
''' Orders WorkOrderNote objects by Item_Date parsed with CDate. Nothing sorts before any note, and
''' any cast or date-parse failure reports the pair as equal.
''' </summary>
Public Class DateSorter
    Implements IComparer
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Try
            Dim x1 As DranoTro.Components.WorkOrderNote = CType(x, DranoTro.Components.WorkOrderNote)
            Dim y1 As DranoTro.Components.WorkOrderNote = CType(y, DranoTro.Components.WorkOrderNote)

            If x1 Is Nothing And y1 Is Nothing Then
                Return 0
            Else
                If x1 Is Nothing And Not y1 Is Nothing Then
                    Return -1
                Else
                    If Not x1 Is Nothing And y1 Is Nothing Then
                        Return 1
                    Else
                        Return CDate(x1.Item_Date).CompareTo(CDate(y1.Item_Date))
                    End If
                End If
            End If
        Catch ex As Exception
            Return 0
        End Try

    End Function 'Compare
End Class
''' <summary>
''' Compares two report items by the column named in SortField, looked up through
''' ReportListing.GetFieldValue against SortableFields.
''' </summary>
Public Class ItemSorter
    Implements IComparer
    Dim ObjectComparer As New CaseInsensitiveComparer
    ''' <summary>
    ''' Column header text to sort on; it must match an entry of SortableFields, whose order matches
    ''' the item layout.
    ''' </summary>
    Public SortField As String
    Public SortableFields As String()
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim xRetVal As Integer
        Try
            Dim val1 As Object = ReportListing.GetFieldValue(SortableFields, SortField, x)
            Dim val2 As Object = ReportListing.GetFieldValue(SortableFields, SortField, y)

            ' When both values are non-empty, dates compare chronologically and numbers
            ' numerically, so "10" ranks above "9". Otherwise, or when only one side is a date or
            ' number, the values fall back to case-insensitive text comparison, where "10" ranks
            ' below "9" and empty values come first.
            If Not val1 = "" And Not val2 = "" Then
                If dtFunctions.IsDate(val1) And dtFunctions.IsDate(val2) Then
                    xRetVal = Date.Compare(CDate(val1), CDate(val2))
                    Return xRetVal
                Else
                    If IsNumeric(val1) And IsNumeric(val2) Then
                        ' CInt rounds fractions to the nearest integer, with ties going to the
                        ' even one, so "2.4" and "2" compare equal; values outside the Integer
                        ' range throw and land in the catch.
                        xRetVal = ObjectComparer.Compare(CInt(val1), CInt(val2))
                        Return xRetVal
                    End If
                End If
            End If
            xRetVal = ObjectComparer.Compare(val1, val2)
            Return xRetVal
        Catch ex As Exception
            Return 0
        End Try


    End Function 'Compare
End Class
