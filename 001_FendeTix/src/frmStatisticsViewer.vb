''' <summary>
''' Shows the statistics in a report query as a grouped list, with a filter list to pick one group
''' or all of them. ReportQuery must be set before the form loads, because Load builds the filter
''' from it. Selecting a filter entry raises SelectedIndexChanged, which rebuilds the list through
''' RenderStats and CreateSubItem. Each group is an ArrayList whose first item is its name and whose
''' second item is an ArrayList of name/value pairs.
''' </summary>
Public Class frmStatisticsViewer

    Private varReportQuery As DranoTro.Components.ReportQuery

    Public Property ReportQuery() As DranoTro.Components.ReportQuery
        Get
            Return varReportQuery
        End Get
        Set(ByVal value As DranoTro.Components.ReportQuery)
            varReportQuery = value
        End Set
    End Property

    Public Sub GenerateFilter()
        If ReportQuery Is Nothing Then Exit Sub

        ' With exactly one group, only the "All Statistics" entry is added. Otherwise each group's
        ' name comes first, followed by that entry.
        If ReportQuery.ReportQuery_Data.Count = 1 Then
            lstFilter.Items.Add("All Statistics")
        Else
            For Each arrNames As ArrayList In ReportQuery.ReportQuery_Data
                lstFilter.Items.Add(arrNames(0))
            Next
            lstFilter.Items.Add("All Statistics")
        End If

        ' Selecting this entry raises SelectedIndexChanged, which is what first fills the
        ' statistics list.
        lstFilter.SelectedItem = "All Statistics"
    End Sub

    Private Sub frmStatisticsViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GenerateFilter()
    End Sub

    Public Sub RenderStats()

        If ReportQuery Is Nothing Then Exit Sub

        lstStatistics.Items.Clear()

        Dim arrStats As ArrayList = ReportQuery.ReportQuery_Data
        Dim strFilter As String = CStr(lstFilter.SelectedItem)

        Dim lvItem As ListViewItem

        For Each arrStatGroup As ArrayList In arrStats
            ' A Nothing selection shows every group, as "All Statistics" does. Otherwise only the
            ' group whose name matches the selection is kept.
            If strFilter IsNot Nothing AndAlso strFilter <> "All Statistics" AndAlso CStr(arrStatGroup(0)) <> strFilter Then Continue For
            ' Each group gets a blank spacer row, then a bold header row with an empty value cell,
            ' then its data rows.
            lstStatistics.Items.Add(New ListViewItem(New String() {"", ""}))

            lvItem = New ListViewItem
            lvItem.Text = arrStatGroup(0)
            lvItem.Font = New System.Drawing.Font(SystemInformation.MenuFont, Drawing.FontStyle.Bold)
            lvItem.SubItems.Add("")
            lstStatistics.Items.Add(lvItem)
            CreateSubItem(arrStatGroup(1))
        Next


    End Sub

    ''' <summary>
    ''' Adds one row per pair, using the pair's first element as the label and its second as the
    ''' value column.
    ''' </summary>
    Public Sub CreateSubItem(ByVal [ArrayList] As ArrayList)
        Dim lvItem As ListViewItem
        For Each arrStatGroup As ArrayList In [ArrayList]
            lvItem = New ListViewItem
            lvItem.Text = arrStatGroup(0)
            lvItem.SubItems.Add(arrStatGroup(1))
            lstStatistics.Items.Add(lvItem)
        Next
    End Sub

    Private Sub lstFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFilter.SelectedIndexChanged
        RenderStats()
    End Sub

    Private Sub frmStatisticsViewer_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    Private Sub frmStatisticsViewer_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate

    End Sub

    ''' <summary>
    ''' Clears TopMost and then stops the timer, so the form stays on top only until the first tick.
    ''' </summary>
    Private Sub tmr_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmr.Tick
        TopMost = False
        tmr.Enabled = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor

        ' Prints the rows currently in the list, so the active filter limits what is printed.
        DranoTro.Components.PrintManagement.PrintListViewContents( _
            DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, _
            "Statistics", "", Me.lstStatistics, Me.lstStatistics.Items)

        Cursor.Current = Cursors.Default
    End Sub
End Class
