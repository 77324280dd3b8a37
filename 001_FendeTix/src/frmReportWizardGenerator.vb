' Builds and prints a report on a background thread while this form stays open as a progress
' dialog. The caller sets the public Current* fields, then shows the form, and its Load handler
' starts the worker. The worker reads those fields, fetches rows or a single object, and hands
' them to PrintManagement. The form closes with OK on success; on failure RenderError is
' marshalled to the UI thread through Invoke and the form closes with Cancel. CurrentThreadIsAlive
' is a shared flag: it is set before the worker starts and cleared when the form closes, and the
' worker checks it before each step.
Imports System.ComponentModel
Imports System.Threading

Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Settings

Public Class frmReportWizardGenerator
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only for ContentListing; when Nothing, the worker prints whatever
    ''' CurrentReportObjectCollection the caller already assigned.
    ''' </summary>
    Public CurrentReportSearch As Search
    Public CurrentReportQueryThread As Thread
    Public CurrentReportTitle As String
    Public CurrentReportDescription As String
    Public CurrentGroupByFieldName As String
    ''' <summary>
    ''' Each element is itself a row array, and its values are read by column name against
    ''' CurrentReportFields through PrintManagement.GetFieldValue.
    ''' </summary>
    Public CurrentReportObjectCollection() As Object
    ''' <summary>
    ''' Cooperative stop flag: clearing it does not interrupt a call already running, it only keeps
    ''' later steps and error dialogs from starting.
    ''' </summary>
    Public CurrentThreadIsAlive As Boolean

    Public CurrentReportObjectParent As ObjectParent
    Public CurrentReportObjectParentIdentifier As Integer
    Public CurrentReportObjectParentType As TheObjectType
    ''' <summary>
    ''' Picks the worker branch; call-log printing goes through ContentListing with
    ''' CurrentReportGenerateCallLog set, not through the CallLog value.
    ''' </summary>
    Public CurrentReportType As ReportType = ReportType.ContentListing
    Public CurrentReportGenerateSubnoteCollection As Boolean = False
    Public CurrentReportGenerateCallLog As Boolean = False
    Public CurrentReportCallLogUserType As String
    Public CurrentReportCallLogUserName As String

    ''' <summary>
    ''' Lets the worker run RenderError on the form's UI thread through Me.Invoke.
    ''' </summary>
    Public Delegate Sub RenderError_Delegate()

    Public Enum ReportType
        ContentListing
        ObjectReport
        CallLog
    End Enum

    ''' <summary>
    ''' The flag is set before Start so that the worker's first check passes.
    ''' </summary>
    Public Sub GenerateReport()
        CurrentReportQueryThread = New Thread(New ThreadStart(AddressOf GenerateReport_Thread))
        CurrentThreadIsAlive = True
        CurrentReportQueryThread.Start()
    End Sub

    Public Sub GenerateReport_Thread()
        Try
            Select Case CurrentReportType
                Case ReportType.ContentListing
                    '============================================================================================================
                    '   We're not using frmMain.CurrentReportFields so we'll have to find another way to store the column information.
                    Dim CurrentReportFields() As String
                    If CurrentThreadIsAlive Then
                        ' Column names come from the setting "<type>_ReportColumns" when it holds
                        ' an ArrayList, so a WORKORDER parent reads "WORKORDER_ReportColumns";
                        ' otherwise frmMain's default list view names are used.
                        If TypeOf dtFunctions.Settings(CurrentReportObjectParentType.ToString() & "_ReportColumns") Is ArrayList Then
                            CurrentReportFields = CType(CType(dtFunctions.Settings(CurrentReportObjectParentType.ToString() & "_ReportColumns"), ArrayList).ToArray(GetType(String)), String())
                        Else
                            CurrentReportFields = modForms.frmMain.GenerateListViewFieldNames(CurrentReportObjectParentType)
                        End If

                        If Not CurrentReportSearch Is Nothing Then
                            If CurrentThreadIsAlive Then CurrentReportObjectCollection = FolderManagement.Folder_Search(CurrentReportSearch, Nothing, CurrentReportFields)
                        End If
                    End If

                    ' Nothing here means either the search returned nothing or the flag was
                    ' cleared before the search ran.
                    If Not CurrentReportObjectCollection Is Nothing Then
                        Dim CurrentReportCollectionSubnotes() As Object
                        Dim CurrentReportCollectionCallLogs() As Object
                        '--- Generate the Subnote Collection if specified.
                        If (CurrentReportGenerateSubnoteCollection Or CurrentReportGenerateCallLog) Then
                            '--- We need to retrieve an array of Value Identifiers.
                            Dim aryIdentifierList As New ArrayList
                            ' Every row must carry an "Identifier" column; if CInt cannot convert
                            ' the value, the Catch block reports the error.
                            Dim ReportObject() As Object
                            For Each ReportObject In CurrentReportObjectCollection
                                Dim ObjectIdentifier As Integer
                                ObjectIdentifier = CInt(PrintManagement.GetFieldValue(CurrentReportFields, "Identifier", ReportObject))
                                aryIdentifierList.Add(ObjectIdentifier)
                            Next ReportObject

                            ' Both retrievals pass TheObjectType.WORKORDER whatever
                            ' CurrentReportObjectParentType is.
                            If CurrentReportGenerateSubnoteCollection AndAlso CurrentThreadIsAlive Then CurrentReportCollectionSubnotes = ObjectManagement.Objects_RetrieveSubNoteCollection(CType(aryIdentifierList.ToArray(GetType(Integer)), Integer()), TheObjectType.WORKORDER)
                            If CurrentReportGenerateCallLog AndAlso CurrentThreadIsAlive Then CurrentReportCollectionCallLogs = ObjectManagement.Objects_RetrieveCallLogCollection(CType(aryIdentifierList.ToArray(GetType(Integer)), Integer()), TheObjectType.WORKORDER)
                        End If

                        If CurrentThreadIsAlive Then
                            ' When a call log is requested, only the call log is printed, and the
                            ' field list, title and subnotes are not used.
                            If CurrentReportGenerateCallLog Then
                                PrintManagement.PrintCollectionArrayCallLog(modSettings.ClientProperties.Client_CompanyName, CurrentReportCollectionCallLogs, CurrentReportCallLogUserName, CurrentReportCallLogUserType)
                            Else
                                PrintManagement.PrintCollectionArray(modSettings.ClientProperties.Client_CompanyName, GenerateReportTitle(False), GenerateReportTitle(True), CurrentReportFields, CurrentReportObjectCollection, CurrentGroupByFieldName, CurrentReportCollectionSubnotes, CurrentReportCollectionCallLogs)
                            End If
                        End If
                    ElseIf CurrentThreadIsAlive Then
                        ' Exit Sub skips the DialogResult OK below, so RenderError's Cancel is the
                        ' result.
                        Me.Invoke(New RenderError_Delegate(AddressOf RenderError))
                        Exit Sub
                    End If
                    '============================================================================================================

                Case ReportType.ObjectReport
                    '============================================================================================================
                    If CurrentReportObjectParent Is Nothing AndAlso CurrentThreadIsAlive Then CurrentReportObjectParent = ObjectManagement.Objects_RetrieveObject(New FendeTix.DranoTro.Components.Fields.Field("Identifier", CurrentReportObjectParentIdentifier), CurrentReportObjectParentType).ReturnObject

                    If Not CurrentReportObjectParent Is Nothing Then
                        If CurrentThreadIsAlive Then PrintManagement.PrintObjectParent(modSettings.ClientProperties.Client_CompanyName, CurrentReportObjectParent)
                    ElseIf CurrentThreadIsAlive Then
                        Me.Invoke(New RenderError_Delegate(AddressOf RenderError))
                        Exit Sub
                    End If
                    '============================================================================================================

            End Select

            ' Setting DialogResult closes the modal form and returns OK to the caller.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            ' If the form has already closed, the error is dropped silently.
            If CurrentThreadIsAlive Then Me.Invoke(New RenderError_Delegate(AddressOf RenderError))

        End Try
    End Sub

    ''' <summary>
    ''' A subtitle with a group field "Status" gives "Grouped by Status". Because VB's string
    ''' comparison treats "" as Nothing, an empty group field also gives no subtitle. Any case
    ''' without a Return, including ObjectReport, yields Nothing.
    ''' </summary>
    Public Function GenerateReportTitle(ByVal Subtitle As Boolean) As String
        Select Case CurrentReportType
            Case ReportType.ContentListing
                If Subtitle Then
                    If Me.CurrentGroupByFieldName <> Nothing Then Return "Grouped by " & Me.CurrentGroupByFieldName
                Else
                    Select Case CurrentReportObjectParentType
                        Case TheObjectType.WORKORDER : Return "Work Orders Query"
                        Case TheObjectType.USER : Return "Users Query"
                        Case TheObjectType.COMPANY : Return "Companies Query"
                        Case TheObjectType.KnowledgeBase : Return "Knowledge Base Query"
                        Case TheObjectType.ASSET : Return "Assets Query"

                    End Select
                End If

            Case ReportType.ObjectReport

        End Select
    End Function

    ''' <summary>
    ''' Runs on the UI thread through Invoke. Setting Cancel closes the dialog.
    ''' </summary>
    Public Sub RenderError()
        MessageBox.Show("An unspecified error occurred while attempting to generate the report.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub frmReportWizardGenerator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '--- Make sure the form is centered.
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        ' The work starts only once the form is loaded, so the form exists when the worker later
        ' calls Invoke on it.
        Me.GenerateReport()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closing the form this way triggers the Closing handler, which signals the worker to
        ' stop.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' The worker thread is only released here, not aborted, so any folder or print call in
    ''' progress runs to completion.
    ''' </summary>
    Private Sub frmReportWizardGenerator_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Not CurrentReportQueryThread Is Nothing Then
            CurrentThreadIsAlive = False
            CurrentReportQueryThread = Nothing
        End If
    End Sub
End Class
