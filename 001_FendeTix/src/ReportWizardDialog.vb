Imports FendeTix.DranoTro.Components
Public Class ReportWizardDialog
    ''' <summary>
    ''' Backing field for CurrentStep; it starts at Step1, and changing it through the property
    ''' redraws the wizard.
    ''' </summary>
    Dim varCurrentStep As TheCurrentStep = TheCurrentStep.Step1
    ''' <summary>
    ''' Backing field for CurrentReportType; GenerateReportTypes resets it from the report type
    ''' chosen in lstReportTypes, and RenderStep, GenerateSearch, SaveCustomReport and
    ''' GenerateDateFields all read it.
    ''' </summary>
    Dim varCurrentReportType As TheObjectType = TheObjectType.WorkOrder

    Public Sub New()
        InitializeComponent()
        ' Initialize sets the step and selects a report type, so it has to run after
        ' InitializeComponent has created the controls it touches.
        Initialize()
    End Sub

    ''' <summary>
    ''' Set the current step of this wizard
    ''' </summary>
    Public Property CurrentStep() As TheCurrentStep
        Get
            Return varCurrentStep
        End Get
        Set(ByVal Value As TheCurrentStep)
            ' Assigning CurrentStep is the only navigation path; Back, Next, saving and deleting
            ' all assign it and let RenderStep redraw.
            varCurrentStep = Value
            RenderStep()
        End Set
    End Property

    ''' <summary>
    ''' Set or get the current report type
    ''' </summary>
    Public Property CurrentReportType() As TheObjectType
        Get
            Return varCurrentReportType
        End Get
        Set(ByVal Value As TheObjectType)
            ' Unlike CurrentStep, this setter redraws nothing; RenderStep and RenderCustomReport
            ' later compare it with the condition control's object type to notice a change.
            varCurrentReportType = Value
        End Set
    End Property

    ''' <summary>
    ''' Render the current step
    ''' </summary>
    Public Sub RenderStep()
        ' The wait cursor is put back at the end of the method, after every branch including
        ' Step4, which closes the form and still falls through to CheckStep.
        Me.Cursor = Cursors.WaitCursor
        Select Case CurrentStep
            Case TheCurrentStep.Step1
                Me.pnlStep1.BringToFront()
                WizardOutline.CurrentStep = TheCurrentStep.Step1

                ' Step1 is the first step, so Back is always disabled here; CheckStep below may
                ' still disable Next if no report is selected.
                btnBack.Enabled = False
                btnNext.Enabled = True
                btnNext.Text = "&Next"
            Case TheCurrentStep.Step2
                WizardOutline.CurrentStep = TheCurrentStep.Step2
                ' Conditions are cleared only when the report type has changed since the condition
                ' editor was last set up, so going Back and Next again keeps the user's
                ' conditions, while switching type drops conditions built for another object type.
                If ConditionControlCollection.ConditionObjectType <> CurrentReportType Then
                    ConditionControlCollection.Conditions = New ArrayList
                    ConditionControlCollection.ConditionObjectType = CurrentReportType
                    GenerateDateFields()
                End If
                ' Next only becomes enabled on Step1 when CheckStep finds a selection in
                ' lstReports, so this item is expected to be present when Step2 is reached through
                ' Next.
                Dim varType As MagnoListBoxItem = lstReports.SelectedItem
                ' Items tagged "CallLog" are the built-in call log report and saved call log
                ' queries; they swap the include checkboxes for pnlCallLog, whose visibility
                ' GenerateReport later uses to decide whether to pass call log settings.
                If varType.Tag = "CallLog" Then
                    chkIncludeCallLogInformation.Visible = False
                    chkIncludeTaskNoteInformation.Visible = False
                    pnlCallLog.Visible = True
                Else
                    chkIncludeCallLogInformation.Visible = True
                    chkIncludeTaskNoteInformation.Visible = True
                    pnlCallLog.Visible = False
                End If
                pnlStep2.BringToFront()
                btnNext.Text = "&Next"
            Case TheCurrentStep.Step3
                WizardOutline.CurrentStep = TheCurrentStep.Step3
                pnlStep3.BringToFront()
                ' Step3 is the last real step, so Next reads Finish; pressing it moves to Step4,
                ' which only closes the dialog.
                btnNext.Text = "&Finish"
                Application.DoEvents()
            Case TheCurrentStep.Step4
                Me.Close()
        End Select
        ' Re-evaluates the buttons for the step just shown; Step3 and Step4 leave them as they
        ' are.
        CheckStep()
        Application.DoEvents()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Render the custom report data based on the selected Custom Report (if applicable)
    ''' </summary>
    Public Sub RenderCustomReport()
        ' With On Error Resume Next, any failing statement below is skipped and the rest of the
        ' form is still filled, so a partly broken saved query loads what it can.
        On Error Resume Next
        Dim varItem As MagnoListBoxItem = CType(lstReports.SelectedItem, MagnoListBoxItem)
        If Not varItem Is Nothing Then
            ' Only items built from saved queries in GenerateReportTypes carry a ReportQuery in
            ' Tag2; every other item just hides the delete button.
            If TypeOf varItem.Tag2 Is ReportQuery Then
                'This is a valid item.
                'Retrieve the corresponding query
                Dim varReportQuery As ReportQuery = varItem.Tag2
                ' Conditions are not cleared here as in RenderStep, because the saved rule or an
                ' empty list replaces them further down anyway.
                If ConditionControlCollection.ConditionObjectType <> CurrentReportType Then
                    ConditionControlCollection.ConditionObjectType = CurrentReportType
                    GenerateDateFields()
                End If
                chkIncludeTaskNoteInformation.Checked = varReportQuery.ReportQuery_IncludeAdditionalNoteInfo
                ' The user type and technician are restored only for saved call log queries; other
                ' queries leave those controls as they were.
                If varReportQuery.ReportQuery_CallLogReport = True Then
                    lstUserType.SelectedItem = varReportQuery.ReportQuery_CallLogType
                    lstTechnician.Text = varReportQuery.ReportQuery_CallLogUsername
                End If
                ' The date criteria are reset first, so a query with no DateTime field comes back
                ' with date criteria unchecked and an empty date.
                chkSpecifyDateCriteria.Checked = False
                Me.pnlDateCriteria.txtDate.Text = ""
                Me.pnlDateCriteria.lstDateType.SelectedIndex = 0

                'Set up additional search criteria
                For Each FLD As Fields.Field In varReportQuery.ReportQuery_Search.Search_AdditionalCriteria
                    Dim DEF As Fields.FieldDefinition = FLD.Field_Definition
                    If DEF.Field_DataType = Fields.FieldDataType.DateTime Then
                        ' Checking the box runs chkSpecifyDateCriteria_CheckedChanged, which
                        ' resets the date type to index 0, so the saved field name must be
                        ' selected after this line.
                        chkSpecifyDateCriteria.Checked = True
                        Me.pnlDateCriteria.txtDate.Text = FLD.Field_Value
                        Me.pnlDateCriteria.lstDateType.SelectedItem = DEF.Field_Name
                    End If
                Next

                'Check additional criterias
                If Not varReportQuery.ReportQuery_Search.Search_MatchRule Is Nothing Then
                    'This has a match rule
                    chkAdditionalCriteria.Checked = True
                    ' Replaces whatever conditions were in the editor with those of the saved
                    ' rule.
                    ConditionControlCollection.Conditions = varReportQuery.ReportQuery_Search.Search_MatchRule.RuleConditions
                    ' Search_Type was filled from lstRuleType.SelectedIndex in GenerateSearch, so
                    ' it maps straight back to the same list position.
                    lstRuleType.SelectedIndex = varReportQuery.ReportQuery_Search.Search_Type
                Else
                    ConditionControlCollection.Conditions = New ArrayList
                    chkAdditionalCriteria.Checked = False
                End If
                btnDeleteCustomReport.Visible = True
            Else
                btnDeleteCustomReport.Visible = False
            End If
        End If
    End Sub

#Region "User Lookup Sub"
    Public Sub LookupUser(ByVal MagnoBoxList As DraderelBoxCollection)
        ' Sets the wait cursor for the duration of the lookup; it is put back after the Try,
        ' whether or not the browser failed.
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Try
            Using ObjectBrowserDialog As New frmObjectBrowser()
            ObjectBrowserDialog.CurrentBrowseMode = TheObjectType.User
            ObjectBrowserDialog.CurrentSideBarMode = TheCurrentSideBarMode.None
            ' The browser permits several selections, but only the first selected user is taken
            ' below.
            ObjectBrowserDialog.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            ObjectBrowserDialog.CurrentUserTypeFilter = TheUserType.Administrator 'Show Administrators too

            Dim varResult As DialogResult = ObjectBrowserDialog.ShowDialog
            ' The comparison with True is the same as testing for an OK result.
            If varResult = Windows.Forms.DialogResult.OK = True Then
                If Not ObjectBrowserDialog.CurrentSelectedItems Is Nothing Then
                    Dim varUser As User = ObjectBrowserDialog.CurrentSelectedItems(0)
                    ' The list is cleared first, so it always ends up holding one user name, which
                    ' GenerateReport reads as Items(0).
                    MagnoBoxList.Items.Clear()
                    Dim varItem As New DraderelBoxSubItem(varUser.User_Name)
                    MagnoBoxList.Items.Add(varItem)
                    MagnoBoxList.Reset()
                End If
            End If
            End Using
        Catch ex As Exception

        End Try

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' Check the current step, and determine whether or not enable the next/back buttons
    ''' </summary>
    Public Function CheckStep() As Boolean
        ' Only Step1 returns a value explicitly; for the other steps the function ends with the
        ' default Boolean, False.
        Select Case CurrentStep
            Case TheCurrentStep.Step1
                'On this step, we need to verify that they've selected a report type and report type.. if they have
                'then we will enable the next button.
                If lstReportTypes.SelectedIndex > -1 And lstReports.SelectedIndex > -1 Then
                    btnBack.Enabled = False
                    btnNext.Enabled = True
                    Return True
                Else
                    btnBack.Enabled = False
                    btnNext.Enabled = False
                    Return False
                End If
            Case TheCurrentStep.Step2
                'This step is input non-specific
                btnBack.Enabled = True
                btnNext.Enabled = True
            Case TheCurrentStep.Step3
            Case TheCurrentStep.Step4
        End Select
    End Function

    ''' <summary>
    ''' Generate a report based on all of the current settings
    ''' </summary>
    Public Function GenerateReport() As Boolean
        'Generate a search based on the search criteria specified.

        Dim varSearch As Search = GenerateSearch()
        ' GenerateSearch always returns a new Search, so in practice only a missing report
        ' selection leads to the early False below.
        If Not varSearch Is Nothing Then
            Dim varSelectedItem As MagnoListBoxItem = CType(Me.lstReports.SelectedItem, MagnoListBoxItem)
            If Not varSelectedItem Is Nothing Then
                Dim varForm As New frmReportWizardGenerator
                varForm.CurrentReportObjectParentType = Me.CurrentReportType
                varForm.CurrentReportGenerateSubnoteCollection = chkIncludeTaskNoteInformation.Checked
                varForm.CurrentReportGenerateCallLog = Me.chkIncludeCallLogInformation.Checked
                varForm.CurrentReportType = frmReportWizardGenerator.ReportType.ContentListing
                ' An empty Tag marks the general standard report, which sets no group-by field; a
                ' field-based entry such as one tagged "Status" groups by that field.
                If Not varSelectedItem.Tag = "" Then varForm.CurrentGroupByFieldName = CStr(varSelectedItem.Tag)
                'Depending on selected reports, pass the selected group by information.
                If pnlCallLog.Visible Then
                    ' Call log settings need a technician picked through LookupUser; without one
                    ' the generator gets only the checkbox values set above.
                    If lstTechnician.Items.Count > 0 Then
                        Dim varTechnicianName As String
                        varTechnicianName = CType(lstTechnician.Items.Item(0), DraderelBoxSubItem).ItemText
                        varForm.CurrentReportCallLogUserName = varTechnicianName
                        varForm.CurrentReportGenerateCallLog = True
                        ' List position 0 maps to "REPRESENTATIVE" and position 1 to "REQUESTER";
                        ' any other index leaves the user type unset.
                        Select Case lstUserType.SelectedIndex
                            Case 0
                                varForm.CurrentReportCallLogUserType = "REPRESENTATIVE"
                            Case 1
                                varForm.CurrentReportCallLogUserType = "REQUESTER"
                        End Select
                    End If
                End If
                varForm.CurrentReportSearch = varSearch

                ' Shown modally, so the wizard waits until the generator window is closed.
                varForm.ShowDialog()
            Else
                Return False
            End If
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Generate statistics
    ''' </summary>
    Public Function GenerateStatistics()
        ' The same search that GenerateReport builds is handed to the statistics window; the
        ' button is enabled only for the first report type.
        Dim varSearch As Search = GenerateSearch()
        If Not varSearch Is Nothing Then
            Dim varDialog As New frmStatisticsGenerator
            varDialog.CurrentSearch = varSearch
            varDialog.ShowDialog()
        End If
    End Function

    ''' <summary>
    ''' Generates a search object based on the currently selected information
    ''' </summary>
    Public Function GenerateSearch() As Search
        ' A new Search is built on each call and returned on every path, with an empty text
        ' criterion, non-exact matching and subfolders included.
        Dim varSearch As New Search
        varSearch.Search_Criteria = ""
        varSearch.Search_ExactMatch = False
        varSearch.Search_SubFolders = True
        ' The folder searched follows the object type; a type not listed here leaves Search_Folder
        ' unset.
        Select Case Me.CurrentReportType
            Case TheObjectType.WorkOrder
                varSearch.Search_Folder = "\Work Orders"
            Case TheObjectType.User
                varSearch.Search_Folder = "\Users"
            Case TheObjectType.Company
                varSearch.Search_Folder = "\Companies"
            Case TheObjectType.KnowledgeBase
                varSearch.Search_Folder = "Knowledge Base"
            Case TheObjectType.Asset
                varSearch.Search_Folder = "\Assets"
        End Select

        'Next, let's specify our criteria
        Dim varFieldCollection As New Fields.FieldCollection
        'Now.. based on the reports selected, let's generate a list of fields to match
        If chkAdditionalCriteria.Checked = True Then
            'They specified a rule to match
            varSearch.Search_Type = lstRuleType.SelectedIndex
            Dim varRule As New Rule
            varRule.RuleAppliesTo = CurrentReportType
            varRule.RuleConditions = Me.ConditionControlCollection.Conditions
            varRule.RuleType = lstRuleType.SelectedIndex
            varSearch.Search_MatchRule = varRule
        End If
        If chkSpecifyDateCriteria.Checked = True Then
            'Add a date field by the desired name with the specified value
            Dim varFieldDefinition As Fields.FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(Me.pnlDateCriteria.lstDateType.SelectedItem, Me.CurrentReportType)
            If Not varFieldDefinition Is Nothing Then
                varFieldCollection.Add(Me.pnlDateCriteria.lstDateType.SelectedItem, Me.pnlDateCriteria.FieldValue, varFieldDefinition)
            End If
        End If
        ' Additional criteria are always set, possibly as an empty collection when no date
        ' criterion applies.
        varSearch.Search_AdditionalCriteria = varFieldCollection

        Return varSearch
    End Function

    ''' <summary>
    ''' Rebuilds lstReports for a report type given by its display text, for example "Work Orders",
    ''' matched without regard to case.
    ''' </summary>
    Public Sub GenerateReportTypes(ByVal Type As String)
        Me.lstReports.Items.Clear()
        Dim varFieldNames() As String
        ' Sets both the candidate field list and CurrentReportType; text matching none of these
        ' cases changes neither.
        Select Case Type.ToLower
            Case "work orders"
                varFieldNames = WorkOrder.GenerateFieldList(Fields.FieldQueryPolicy.EditableFields + Fields.FieldQueryPolicy.ReadOnlyFields)
                Me.CurrentReportType = TheObjectType.WorkOrder
            Case "users"
                varFieldNames = User.GenerateFieldList(Fields.FieldQueryPolicy.EditableFields + Fields.FieldQueryPolicy.ReadOnlyFields)
                Me.CurrentReportType = TheObjectType.User
            Case "companies"
                varFieldNames = Company.GenerateFieldList(Fields.FieldQueryPolicy.EditableFields + Fields.FieldQueryPolicy.ReadOnlyFields)
                Me.CurrentReportType = TheObjectType.Company
            Case "knowledge base articles"
                varFieldNames = KnowledgeBaseArticle.GenerateFieldList(Fields.FieldQueryPolicy.EditableFields + Fields.FieldQueryPolicy.ReadOnlyFields)
                Me.CurrentReportType = TheObjectType.KnowledgeBase
            Case "assets"
                varFieldNames = Asset.GenerateFieldList(Fields.FieldQueryPolicy.EditableFields + Fields.FieldQueryPolicy.ReadOnlyFields)
                Me.CurrentReportType = TheObjectType.Asset
        End Select

        'Insert Custom Reports
        'This section adds all custom saved reports to the list
        Me.lstReports.Items.Add(New MagnoListBoxItem("Custom Reports", True))
        ' Saved queries live in one shared settings list for all object types; a missing setting
        ' yields an empty list.
        Dim varSavedReports As System.Collections.ArrayList = CType(Settings("SavedReportQueries", New ArrayList), ArrayList)
        If Not varSavedReports Is Nothing Then
            For Each Q As ReportQuery In varSavedReports
                ' Only queries saved for the current object type are listed.
                If Q.ReportQuery_ObjectType = Me.CurrentReportType Then
                    Dim varItem As New MagnoListBoxItem
                    varItem.Tag2 = Q
                    varItem.Text = Q.ReportQuery_Name
                    varItem.Tag = Q.ReportQuery_GroupingField
                    ' Saved call log queries get the "CallLog" tag, so RenderStep shows the call
                    ' log panel for them just as for the built-in entry.
                    If Q.ReportQuery_CallLogReport Then varItem.Tag = "CallLog"
                    Me.lstReports.Items.Add(varItem)
                End If
            Next
        End If

        Dim varItem9 As New MagnoListBoxItem
        ' Disabled hint entry that cannot be chosen as a report.
        varItem9.IsEnabled = False
        varItem9.Text = "To create a custom report, selected a standard report, and then click Next."
        Me.lstReports.Items.Add(varItem9)

        'Add a call log option
        If Type.ToLower = "work orders" Then
            Me.lstReports.Items.Add(New MagnoListBoxItem("Call Log Report", True))
            Dim varItem13 As New MagnoListBoxItem
            ' As with the other entries, Text holds a title and a description separated by "|".
            varItem13.Text = "Generate a call log report|Generate a call log report by representative or requester"
            varItem13.Tag = "CallLog"
            Me.lstReports.Items.Add(varItem13)
        End If

        'Add all of the general options
        Me.lstReports.Items.Add(New MagnoListBoxItem("Standard Reports", True))
        Dim varItem10 As New MagnoListBoxItem
        ' The empty tag marks the general report: GenerateReport sets no group-by field and
        ' SaveCustomReport stores no grouping field.
        varItem10.Tag = ""
        varItem10.Text = "Standard " & Type & " report|General report"
        Me.lstReports.Items.Add(varItem10)

        'Check to make sure there are columns specified
        Dim varReportColumns() As String
        ' Column settings are stored per type under the enum name plus "_ReportColumns", for
        ' example "WorkOrder_ReportColumns"; without that setting the main list view's field names
        ' are used.
        If TypeOf Settings(Me.CurrentReportType.ToString & "_ReportColumns") Is System.Collections.ArrayList Then
            Dim varReportCol As Collections.ArrayList = Settings(Me.CurrentReportType.ToString & "_ReportColumns")
            varReportColumns = CType(varReportCol.ToArray(GetType(String)), String())
        Else
            varReportColumns = DranoTro.Forms.modForms.frmMain.GenerateListViewFieldNames(Me.CurrentReportType)
        End If

        'Note, for the report wizard, we're going to use ALL fields including hidden fields
        For Each StrItem As String In varFieldNames
            ' Only fields that are also report columns get an entry; for example field "Status"
            ' with type "Work Orders" gives "Work Orders by Status|Generates a report of work
            ' orders organized by status", tagged "Status".
            If Array.IndexOf(varReportColumns, StrItem) > -1 Then
                Dim varListItemText As String = Type & " by " & StrItem
                Dim varListItemDesc As String = "Generates a report of " & Type.ToLower & " organized by " & StrItem.ToLower
                Dim varItem As New MagnoListBoxItem
                varItem.Tag = StrItem
                varItem.Text = varListItemText & "|" & varListItemDesc
                Me.lstReports.Items.Add(varItem)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Generates a list of all fields that are date-based for this object
    ''' </summary>
    Public Sub GenerateDateFields()
        ' Fills the date type list with the names of DateTime fields cached for CurrentReportType,
        ' and selects the first when any exist.
        Me.pnlDateCriteria.lstDateType.Items.Clear()
        For Each FLD As Fields.FieldDefinition In FieldManagement.CachedObjects(CurrentReportType)
            If FLD.Field_DataType = Fields.FieldDataType.DateTime Then
                Me.pnlDateCriteria.lstDateType.Items.Add(FLD.Field_Name)
            End If
        Next
        If Me.pnlDateCriteria.lstDateType.Items.Count > 0 Then Me.pnlDateCriteria.lstDateType.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Save the current custom report as a reportquery.
    ''' </summary>
    Public Sub SaveCustomReport()
        ' Builds a ReportQuery from the selected entry and the current criteria, asks for a name,
        ' then appends it to the shared saved-query setting.
        Dim varQuery As New ReportQuery
        Dim varSelectedItem As MagnoListBoxItem = CType(Me.lstReports.SelectedItem, MagnoListBoxItem)
        If Not varSelectedItem Is Nothing Then
            ' A "CallLog" tag stores the user type text and technician, which RenderCustomReport
            ' restores; any other non-empty tag is stored as the grouping field.
            If Not varSelectedItem.Tag = "" Then
                If varSelectedItem.Tag = "CallLog" Then
                    'Generate a call log report.
                    varQuery.ReportQuery_CallLogReport = True
                    varQuery.ReportQuery_CallLogType = lstUserType.Text
                    varQuery.ReportQuery_CallLogUsername = lstTechnician.Text
                Else
                    varQuery.ReportQuery_GroupingField = CStr(varSelectedItem.Tag)
                End If
            End If
            ' The current criteria are stored as a complete Search, and RenderCustomReport unpacks
            ' it later.
            varQuery.ReportQuery_Search = GenerateSearch()
            varQuery.ReportQuery_ObjectType = Me.CurrentReportType
            varQuery.ReportQuery_IncludeAdditionalNoteInfo = Me.chkIncludeTaskNoteInformation.Checked
        End If

        ' Without an OK result nothing is stored, and the query built above is discarded.
        Dim varNameDialog As New frmCustomReportQueryName
        Dim varResult As DialogResult = varNameDialog.ShowDialog
        If varResult = Windows.Forms.DialogResult.OK Then
            varQuery.ReportQuery_Name = varNameDialog.txtName.Text
            Dim varSavedReports As System.Collections.ArrayList = CType(Settings("SavedReportQueries", New ArrayList), ArrayList)
            ' Queries are added without checking for names already in use, while the delete button
            ' removes the first stored query whose name matches.
            varSavedReports.Add(varQuery)
            ' The list is written back to Settings so the stored value holds the added query.
            Settings("SavedReportQueries") = varSavedReports
            ' The list is rebuilt so the new query appears under Custom Reports, and the wizard
            ' goes back to Step1.
            GenerateReportTypes(CStr(lstReportTypes.SelectedItem))
            CurrentStep = TheCurrentStep.Step1
        End If

    End Sub

    Public Sub Initialize()
        Me.CurrentStep = TheCurrentStep.Step1
        ' Selecting an index raises lstReportTypes_SelectedIndexChanged, which fills lstReports
        ' and sets CurrentReportType.
        lstReportTypes.SelectedIndex = 0 'this should fire an update.
    End Sub

    Private Sub ReportWizardDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Positions the form before it is shown.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        chkIncludeCallLogInformation.Enabled = False
        lstUserType.SelectedIndex = 0
        ' Fills the date list for the starting report type, so the date panel has choices before
        ' Step2 is first rendered.
        GenerateDateFields()
    End Sub

    Private Sub lstReportTypes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstReportTypes.KeyDown

    End Sub

    Private Sub lstReportTypes_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstReportTypes.KeyPress

    End Sub

    Private Sub lstReportTypes_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReportTypes.SelectedIndexChanged
        ' Statistics are offered only for the first report type in the list.
        If lstReportTypes.SelectedIndex = 0 Then
            btnGenerateStatistics.Enabled = True
        Else
            btnGenerateStatistics.Enabled = False
        End If
        ' Rebuilds the report list for the newly selected type, then re-checks whether Next can be
        ' enabled.
        GenerateReportTypes(CStr(lstReportTypes.SelectedItem))
        CheckStep()
    End Sub

    Private Sub btnCustomizeReportColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCustomizeReportColumns.Click
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim varChooseDetailsDialog As New frmChooseDetails
        ' The chooser edits report columns for the current object type; the list is rebuilt
        ' afterwards because those columns decide which "by field" entries exist.
        varChooseDetailsDialog.ChooseReportFields = True
        varChooseDetailsDialog.CurrentReportObjectType = CurrentReportType
        varChooseDetailsDialog.ShowDialog()

        GenerateReportTypes(CStr(lstReportTypes.SelectedItem))
        CheckStep()

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub
    Private Sub btnAddCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCondition.Click
        ' The button and the link below both add a condition to the same editor.
        Me.ConditionControlCollection.ConditionControl_OnConditionAdd()
    End Sub

    Private Sub lblAddCondition_LinkClicked(ByVal Sender As Object) Handles lblAddCondition.LinkClicked
        ConditionControlCollection.ConditionControl_OnConditionAdd()
    End Sub

    Private Sub ConditionControlCollection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles ConditionControlCollection.Load

    End Sub

    Private Sub lstReports_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstReports.KeyDown
        ' Pressing Delete on a saved query offers to remove it; the default button is No.
        If e.KeyCode = Keys.Delete AndAlso Me.lstReports.SelectedIndex > -1 Then
            Dim varItem As MagnoListBoxItem = CType(Me.lstReports.SelectedItem, MagnoListBoxItem)
            If TypeOf varItem.Tag2 Is ReportQuery Then
                'Check to make sure they want to delete it...
                Dim varResult As DialogResult = MessageBox.Show("Are you sure you'd like to delete the selected custom report?", "Delete?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If varResult = Windows.Forms.DialogResult.Yes Then
                    'Delete the report.
                    Dim varReportQuery As ReportQuery = varItem.Tag2
                    Dim varSavedReports As System.Collections.ArrayList = CType(Settings("SavedReportQueries", New ArrayList), ArrayList)
                    ' ArrayList.Remove removes the first stored element that is Equal to this
                    ' query, whereas the delete button matches by name.
                    varSavedReports.Remove(varReportQuery)
                    Settings("SavedReportQueries") = varSavedReports
                    ' After removal the list is rebuilt and the wizard returns to Step1.
                    GenerateReportTypes(CStr(lstReportTypes.SelectedItem))
                    CurrentStep = TheCurrentStep.Step1
                End If
            End If
        End If
    End Sub

    Private Sub lstReports_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstReports.SelectedIndexChanged
        ' Re-checks the buttons first, then loads any saved query settings for the new selection.
        CheckStep()
        If lstReports.SelectedIndex > -1 Then
            RenderCustomReport()
        End If
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' Click does nothing while the button is disabled.
        If btnBack.Enabled = False Then Exit Sub
        ' Steps are moved by enum arithmetic, so the step values must be consecutive; the
        ' assignment runs RenderStep.
        CurrentStep = CurrentStep - 1
    End Sub

    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click
        If btnNext.Enabled = False Then Exit Sub
        ' Advancing from Step3 reaches Step4, where RenderStep closes the dialog.
        CurrentStep = CurrentStep + 1
    End Sub

    Private Sub chkAdditionalCriteria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAdditionalCriteria.CheckedChanged
        ' The rule type list and the conditions panel are usable only while additional criteria
        ' are enabled.
        pnlConditionsParent.Enabled = chkAdditionalCriteria.Checked
        lstRuleType.Enabled = chkAdditionalCriteria.Checked
        ' Ensures a rule type is selected, since GenerateSearch uses this index as both search
        ' type and rule type.
        If lstRuleType.SelectedIndex = -1 Then lstRuleType.SelectedIndex = 0
    End Sub

    Private Sub chkSpecifyDateCriteria_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSpecifyDateCriteria.CheckedChanged
        pnlDateCriteriaParent.Enabled = chkSpecifyDateCriteria.Checked
        ' Each toggle resets the date type to the first entry, so callers that want another entry
        ' must select it afterwards.
        pnlDateCriteria.lstDateType.SelectedIndex = 0
    End Sub

    Private Sub btnGenerateReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateReport.Click
        Me.Cursor = Cursors.WaitCursor
        GenerateReport()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnSaveAsCustomReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAsCustomReport.Click
        Me.Cursor = Cursors.WaitCursor
        SaveCustomReport()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDeleteCustomReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteCustomReport.Click
        Me.Cursor = Cursors.WaitCursor
        If MessageBox.Show("Are you sure you wish to delete this custom report?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            ' Errors after the confirmation are skipped, and the cursor is still reset at the end.
            On Error Resume Next
            Dim varItem As MagnoListBoxItem = CType(Me.lstReports.SelectedItem, MagnoListBoxItem)
            If Not varItem Is Nothing Then
                If TypeOf varItem.Tag2 Is ReportQuery Then
                    Dim varQuery As ReportQuery = CType(varItem.Tag2, ReportQuery)
                    Dim varQueries As Collections.ArrayList = CType(Settings("SavedReportQueries", New Collections.ArrayList), Collections.ArrayList)
                    ' Stored queries are matched by name, so among duplicate names the first
                    ' stored one is removed.
                    For Each REP As ReportQuery In varQueries
                        If REP.ReportQuery_Name = varQuery.ReportQuery_Name Then
                            ' The method leaves right after removing an element, so enumeration
                            ' never goes on over the changed list.
                            varQueries.Remove(REP)
                            Settings("SavedReportQueries") = varQueries
                            Me.lstReports.Items.Remove(varItem)
                            CurrentStep = TheCurrentStep.Step1
                            Me.Cursor = Cursors.Default
                            Exit Sub
                        End If
                    Next
                    ' Reached only when no stored query has the selected item's name.
                    MessageBox.Show("The selected report could not be removed.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
            End If
        End If
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnGenerateStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerateStatistics.Click
        Me.Cursor = Cursors.WaitCursor
        GenerateStatistics()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnGetSupportRepresentative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub btnGetTechnician_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetTechnician.Click
        ' Lets the user pick a technician, whose name becomes the only entry in lstTechnician.
        Me.LookupUser(Me.lstTechnician)
    End Sub
End Class
