Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
''' <summary>
''' Runs the work-order search CurrentSearch and counts the work orders by each listed field
''' (status, category, requester, ...), then shows the counts in frmStatisticsViewer. The dialog
''' ends with Cancel when the search gives nothing back.
''' </summary>
Public Class frmStatisticsGenerator
    Inherits ClientStatusDialog

    Public CurrentSearch As Search

    Public Sub New()
        MyBase.New()
        Me.Text = "Generating Statistics"
        lblStatus.Text = "Generating statistics.  This may take a few moments..."
    End Sub

    Private Sub frmStatisticsGenerator_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Dim xQuery As ReportQuery = GenerateStatistics()
        Me.Hide()
        If xQuery Is Nothing Then
            Me.DialogResult = DialogResult.Cancel
            Exit Sub
        End If
        Dim xViewer As New frmStatisticsViewer
        xViewer.ReportQuery = xQuery
        xViewer.ShowDialog()
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>One group per field: its name and a list of {value, count}; first the total.</summary>
    Public Function GenerateStatistics() As ReportQuery
        Dim xFieldNames() As String = modForms.frmMain.GenerateListViewFieldNames(TheObjectType.WorkOrder)
        Dim xResults As Object() = FolderManagement.Folder_Search(CurrentSearch, Nothing, xFieldNames)
        If xResults Is Nothing Then Return Nothing
        Dim xRows As New ArrayList
        For i As Integer = 0 To xResults.Length - 1
            If TypeOf xResults(i) Is Object() Then xRows.Add(xResults(i))
        Next
        Dim xData As New ArrayList
        xData.Add(New ArrayList(New Object() {"Totals", New ArrayList(New Object() {New ArrayList(New Object() {"Work orders", CStr(xRows.Count)})})}))
        For xField As Integer = 0 To xFieldNames.Length - 1
            Dim xName As String = xFieldNames(xField)
            If xName Is Nothing OrElse xName = "Summary" OrElse xName = "Identifier" OrElse xName.StartsWith("Date") Then Continue For
            Dim xCounts As New SortedList(StringComparer.CurrentCultureIgnoreCase)
            For Each xRow As Object() In xRows
                ' A work-order row holds its kind, priority and style before the field values.
                Dim xValue As String = If(xField + 3 < xRow.Length, CStr(xRow(xField + 3)), "")
                If xValue Is Nothing OrElse xValue.Trim = "" Then xValue = "(None)"
                xCounts(xValue) = CInt(If(xCounts.ContainsKey(xValue), xCounts(xValue), 0)) + 1
            Next
            Dim xStats As New ArrayList
            For Each xEntry As DictionaryEntry In xCounts
                xStats.Add(New ArrayList(New Object() {xEntry.Key, CStr(xEntry.Value)}))
            Next
            xData.Add(New ArrayList(New Object() {xName, xStats}))
        Next
        Dim xQuery As New ReportQuery
        xQuery.ReportQuery_Search = CurrentSearch
        xQuery.ReportQuery_Data = xData
        Return xQuery
    End Function

End Class
