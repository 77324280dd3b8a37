''' <summary>
''' A Windows Forms wizard that lets the user pick a record kind and a report, optionally set
''' work-order search options, then builds a ReportQuery and hands it to a generator dialog.
''' Navigation runs through the CurrentStep property: Next and Back add or subtract one, and the
''' setter swaps the visible panel, sets the button captions and may generate the report at once.
''' Picking a kind in lstReportTypes refills lstReports through GenerateReportTypes, whose item Tags
''' carry the grouping field that GenerateReport later reads. GenerateReport expects the order of
''' lstReportTypes to match its Select Case indexes 0 to 4 and expects exactly one report to be
''' selected.
''' </summary>
Public Class frmReportWizard
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        ' Setting the index here raises SelectedIndexChanged, so lstReports is already filled for
        ' the first kind when the form opens.
        lstReportTypes.SelectedIndex = 0
    End Sub

#End Region
    ''' <summary>
    ''' Replaced with a fresh query by every GenerateReport call, so nothing carries over between
    ''' generations.
    ''' </summary>
    Private xCurrentReportQuery As New FendeTix.DranoTro.Components.ReportQuery
    ''' <summary>
    ''' Next and Back do arithmetic on this value, so the setter's cases are only reached if the
    ''' enum members are numbered consecutively in wizard order.
    ''' </summary>
    Private xCurrentStep As TheCurrentStep = TheCurrentStep.SelectReportOptions
    Property CurrentReportQuery() As FendeTix.DranoTro.Components.ReportQuery
        Get
            Return xCurrentReportQuery
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.ReportQuery)
            xCurrentReportQuery = Value
        End Set
    End Property
    Property CurrentStep() As TheCurrentStep
        Get
            Return xCurrentStep
        End Get
        Set(ByVal Value As TheCurrentStep)
            ' A value with no matching case changes nothing. The step is only stored when the move
            ' succeeds, so a failed selection check leaves the wizard where it was.
            Select Case Value
                Case TheCurrentStep.SelectReportOptions
                    btnBack.Enabled = False
                    pnlCollection.CurrentSelectedPanel = pnlReportSelection
                    xCurrentStep = Value
                    ' Only work orders have a second options page, so every other kind labels the
                    ' first button Generate.
                    Select Case lstReportTypes.SelectedIndex
                        Case 0 'work orders
                            btnNext.Text = "&Next"
                        Case Else
                            btnNext.Text = "&Generate"
                    End Select
                Case TheCurrentStep.SearchOptions
                    ' Example: with Users chosen and one report selected, Next runs GenerateReport
                    ' right here, stores SearchOptions and enables Back. With nothing selected, a
                    ' warning appears and the step stays at SelectReportOptions.
                    If lstReports.SelectedItems.Count = 1 Then
                        btnBack.Enabled = True
                        Select Case lstReportTypes.SelectedIndex
                            Case 0 'work orders
                                pnlCollection.CurrentSelectedPanel = pnlWorkOrderReportOptions
                                btnNext.Text = "&Generate"

                            Case Else
                                GenerateReport()
                        End Select
                        xCurrentStep = Value
                    Else
                        MessageBox.Show("Please select a report to generate, then click Next.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
                ' The step is never stored here, so it stays at SearchOptions. Each later Generate
                ' click lands on this case again and regenerates.
                Case TheCurrentStep.DefineReport
                    btnBack.Enabled = True
                    If lstReports.SelectedItems.Count = 1 Then
                        GenerateReport()
                    Else
                        MessageBox.Show("Please select a report to generate, then click Next.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    End If
            End Select
        End Set
    End Property
    ''' <summary>
    ''' Type must be one of the five names below, in any letter case. The first item is the standard
    ''' report with an empty Tag, followed by one item per organizable field, with its Tag set to
    ''' that field. Example: Type "Users" and field "Company" give "Users by Company|Generates a
    ''' report of users organized by company".
    ''' </summary>
    Public Sub GenerateReportTypes(ByVal Type As String)
        lstReports.Items.Clear()
        Dim ofields() As String

        Select Case Type.ToLower
            Case "work orders"
                ofields = DranoTro.Components.WorkOrder.GenerateFieldList_Organizable()
            Case "users"
                ofields = DranoTro.Components.User.GenerateFieldList_Organizable
            Case "companies"
                ofields = DranoTro.Components.Company.GenerateFieldList_Organizable
            Case "knowledge base articles"
                ofields = DranoTro.Components.KnowledgeBaseArticle.GenerateFieldList_Organizable
            Case "assets"
                ofields = DranoTro.Components.Asset.GenerateFieldList_Organizable
        End Select
        Dim li As New MagnoListBoxItem
        li.Tag = ""
        li.Text = "Standard " & Type & " report|General report"
        lstReports.Items.Add(li)
        For Each field As String In ofields
            Dim Subject As String = Type & " by " & field
            Dim Notes As String = "Generates a report of " & Type.ToLower & " organized by " & field.ToLower
            Dim ltmp As New MagnoListBoxItem
            ltmp.Tag = field
            ltmp.Text = Subject & "|" & Notes
            lstReports.Items.Add(ltmp)
        Next

    End Sub
    ''' <summary>
    ''' Both callers check that exactly one report is selected before calling, because
    ''' SelectedItems(0) is read below.
    ''' </summary>
    Public Sub GenerateReport()

        'generate report query
        CurrentReportQuery = New FendeTix.DranoTro.Components.ReportQuery()
        Select Case lstReportTypes.SelectedIndex
            Case 0 'Work orders 
                ' The checkbox chooses between the plain work-order report and the task-note
                ' variant.
                If chkWorkOrderReport.Checked = True Then
                    CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.WorkOrderReport
                Else
                    CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.WorkOrderTaskNoteReport
                End If
                CurrentReportQuery.ReportQuery_Search.Search_Mode = TheSearchMode.WorkOrders
                CurrentReportQuery.ReportQuery_Search.Search_Criteria = ""
                CurrentReportQuery.ReportQuery_Search.Search_ExactMatch = True
                CurrentReportQuery.ReportQuery_Search.Search_Folder = "\Work Orders"
                CurrentReportQuery.ReportQuery_Search.Search_SubFolders = True
                ' The time frame takes precedence over overdue. It adds a three-element list (date
                ' type name, entered date text, DateTime data type) to the additional criteria.
                ' Overdue instead puts today's short date into the criteria string.
                If chkDateCriteria.Checked = True Then
                    If chkDateTimeFrame.Checked = True Then 'date time range
                        Dim ratc As New ArrayList
                        ratc.Add(pnlDateTimeFrame.lstDateType.SelectedItem)
                        ratc.Add(pnlDateTimeFrame.txtDate.Text)
                        ratc.Add(TheUserDefinedDataType.DateTime)
                        CurrentReportQuery.ReportQuery_Search.Search_AdditionalCriteria.Add(ratc)
                    ElseIf chkOverdue.Checked Then
                        CurrentReportQuery.ReportQuery_Search.Search_Criteria = "overdue:" & FormatDateTime(Now, DateFormat.ShortDate)
                    End If
                End If
            Case 1 'Users
                CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.UsersReport
                CurrentReportQuery.ReportQuery_Search.Search_Mode = TheSearchMode.Users
                CurrentReportQuery.ReportQuery_Search.Search_Criteria = ""
                CurrentReportQuery.ReportQuery_Search.Search_Folder = "\Users"
            Case 2 'Companies 
                CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.CompaniesReport
                CurrentReportQuery.ReportQuery_Search.Search_Mode = TheSearchMode.Companies
                CurrentReportQuery.ReportQuery_Search.Search_Criteria = ""
                CurrentReportQuery.ReportQuery_Search.Search_Folder = "\Companies"
            Case 3 'Knowledge Base Articles 
                CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.KnowledgeBaseArticleReport
                CurrentReportQuery.ReportQuery_Search.Search_Mode = TheSearchMode.KnowledgeBaseArticle
                CurrentReportQuery.ReportQuery_Search.Search_Criteria = ""
                CurrentReportQuery.ReportQuery_Search.Search_Folder = "\Knowledge Base"
            Case 4 'Assets 
                CurrentReportQuery.ReportQuery_Type = TheCurrentReportType.AssetsReport
                CurrentReportQuery.ReportQuery_Search.Search_Mode = TheSearchMode.Assets
                CurrentReportQuery.ReportQuery_Search.Search_Criteria = ""
                CurrentReportQuery.ReportQuery_Search.Search_Folder = "\Assets"

        End Select

        'field
        Dim f As MagnoListBoxItem = lstReports.SelectedItems(0)
        ' An empty Tag, from the standard report item, means no grouping field.
        CurrentReportQuery.ReportQuery_GroupingField = f.Tag
        'generate
        Dim ofrm As New frmReportWizardGenerator
        ofrm.CurrentReportQuery = CurrentReportQuery
        ' The dialog's result is ignored, and the dialog is disposed whatever the user chose.
        Dim r As DialogResult = ofrm.ShowDialog()
        If r = DialogResult.OK Then
        End If
        ofrm.Dispose()

    End Sub
    ''' <summary>
    ''' Lists the five built-in date names, then every user-defined DateTime field that applies to
    ''' work orders. An exception while reading the settings is swallowed, so the built-in names
    ''' still appear and index 0 is still selectable.
    ''' </summary>
    Public Sub GenerateDateTypes()
        pnlDateTimeFrame.lstDateType.Items.Clear()
        pnlDateTimeFrame.lstDateType.Items.Add("Date Created")
        pnlDateTimeFrame.lstDateType.Items.Add("Date Modified")
        pnlDateTimeFrame.lstDateType.Items.Add("Date Assigned")
        pnlDateTimeFrame.lstDateType.Items.Add("Date Completed")
        pnlDateTimeFrame.lstDateType.Items.Add("Date Due")
        Try
            For Each field As FendeTix.DranoTro.Components.UserDefinedField In DranoTro.Settings.ModSettings.UserDefinedFields
                If field.Field_DataType = TheUserDefinedDataType.DateTime And field.Field_AppliesTo = TheObjectType.WorkOrder Then
                    pnlDateTimeFrame.lstDateType.Items.Add(field.Field_Name)
                End If
            Next
        Catch ex As Exception

        End Try
        pnlDateTimeFrame.lstDateType.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Assigning CurrentStep runs the setter even though the field already holds this value. That
    ''' is what disables Back, shows the first panel and sets the Next caption.
    ''' </summary>
    Private Sub frmReportWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me)
        CurrentStep = TheCurrentStep.SelectReportOptions
        GenerateDateTypes()


    End Sub

    Private Sub lstReportTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstReportTypes.SelectedIndexChanged
        ' The selected item is passed as the kind name, so the list's entries must match the names
        ' handled in GenerateReportTypes.
        GenerateReportTypes(lstReportTypes.SelectedItem)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult on a modal form closes it.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnNext.Enabled = True Then
            CurrentStep = CurrentStep + 1
        End If

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        If btnBack.Enabled = True Then
            ' Back from SearchOptions returns to the first step. Back is disabled on the first
            ' step, so the value never goes below it.
            CurrentStep = CurrentStep - 1
        End If
    End Sub

    Private Sub chkDateCriteria_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDateCriteria.CheckedChanged
        ' This only changes whether the panel can be edited. GenerateReport reads the checkboxes
        ' themselves.
        pnlDateCriteria.Enabled = chkDateCriteria.Checked
    End Sub

    Private Sub pnlDateCriteria_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pnlDateTimeFrame.Load

    End Sub

    Private Sub chkDateTimeFrame_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDateTimeFrame.CheckedChanged
        ' Lets the user edit the date type and date text only while the time-frame option is
        ' checked.
        pnlDateTimeFrame.Enabled = chkDateTimeFrame.Checked
    End Sub
End Class
