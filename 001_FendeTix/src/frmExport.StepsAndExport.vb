' Runs a multi-step export wizard. Each change of CurrentStep re-renders the form on the UI
' thread, showing panels and enabling Back and Next according to the chosen format (CSV, XML or
' work order archive) or the server target. The last step calls BeginExport, which for a server
' target first opens a connection dialog and then starts BeginExport_Thread on a new thread. That
' thread gathers rows from the current list selection, a folder search or a saved search favorite.
' It retrieves each item by the identifier read from its row, writes or sends it, and records
' failures in CurrentErrors as "message|item" strings. The exporters end by setting CurrentStep,
' which redraws the wizard: Finish lists the errors, and the archive exporter returns to File if
' its file write fails.
Option Explicit On
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.Favorites
Imports FendeTix.DranoTro.Components.Services.Server
Imports FendeTix.DranoTro.Forms
Imports System.IO
Partial Public Class frmExport
    Inherits System.Windows.Forms.Form

#Region "Properties"

    Public Property CurrentStep() As TheCurrentStep
        Get
            Return varCurrentStep
        End Get
        Set(ByVal Value As TheCurrentStep)
            varCurrentStep = Value
            ' Invoke marshals RenderStep onto the form's thread and waits for it, so the export
            ' thread can set the step safely. A render method refuses to advance by running
            ' CurrentStep -= 1, which re-renders the previous step through this setter.
            Invoke(New RenderStep_Delegate(AddressOf RenderStep))
        End Set
    End Property

    Public Property CurrentFolderType() As TheFolderType
        Get
            Return varCurrentFolderType
        End Get
        Set(ByVal Value As TheFolderType)
            varCurrentFolderType = Value
        End Set
    End Property


    ''' <summary>
    ''' Holds one string per failed item, in the form "message|item description". Its count is
    ''' subtracted from the total in the summary, and its entries are listed on the Finish step.
    ''' </summary>
    Public Property CurrentErrors() As ArrayList
        Get
            Return varCurrentErrors
        End Get
        Set(ByVal Value As ArrayList)
            varCurrentErrors = Value
        End Set
    End Property

    Public Property CurrentRemoteServerWebService() As ServerComponentService
        Get
            Return varCurrentRemoteServerWebService
        End Get
        Set(ByVal Value As ServerComponentService)
            varCurrentRemoteServerWebService = Value
        End Set
    End Property

    ''' <summary>
    ''' Set to True while BeginExport_Thread runs and back to False when it finishes.
    ''' </summary>
    Public Property CurrentIsExporting() As Boolean
        Get
            Return varCurrentIsExporting
        End Get
        Set(ByVal Value As Boolean)
            varCurrentIsExporting = Value
        End Set
    End Property

    Public Property CurrentUser() As User
        Get
            Return varCurrentUser
        End Get
        Set(ByVal Value As User)
            varCurrentUser = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Shows the fixed steps (format choice, source selection, Finish) itself. Every other step
    ''' number goes to the renderer of the chosen target, and that renderer numbers its own panels
    ''' from 3 upward.
    ''' </summary>
    Sub RenderStep()
        Cursor.Current = Cursors.WaitCursor

        Select Case CurrentStep
            Case TheCurrentStep.ExportOption
                pnlImportExport.BringToFront()
                btnBack.Enabled = False
                ' VB's And binds tighter than Or, so this reads as (one format selected And export
                ' to file) Or export to server. Neither operator short-circuits, so every operand
                ' is evaluated.
                btnNext.Enabled = lstExport.SelectedItems.Count = 1 And chkExportToFile.Checked = True Or chkExportToServer.Checked = True
                ' When the main window's folder is neither work orders nor None, the third format
                ' in the list is removed. Index 2 is the one routed to the archive exporter.
                If Not modForms.frmMain.CurrentFolderType = TheFolderType.WorkOrders And Not modForms.frmMain.CurrentFolderType = TheFolderType.None Then
                    lstExport.Items.RemoveAt(2)
                End If
            Case 2
                pnlExportSelection.BringToFront()
                btnBack.Enabled = True
                ' Next needs exactly one usable source: a non-empty folder path, the current
                ' selection, or a non-empty search favorite.
                btnNext.Enabled = ((chkExportEntireFolder.Checked = True And txtExportFolderPath.Text <> "") Or chkExportCurrentSelection.Checked = True Or (chkExportEntireSearch.Checked = True And txtExportSearchFavorite.Text <> ""))
            Case TheCurrentStep.Finish
                ' Each error string is passed through dtFunctions.EncodeString before it is
                ' listed. The error list stays hidden when the export recorded no errors.
                If CurrentErrors.Count > 0 Then
                    For Each varItem As String In CurrentErrors
                        lstErrors.Items.Add(dtFunctions.EncodeString(varItem))
                    Next
                    lstErrors.Visible = True
                    pnlFinish.BringToFront()
                Else
                    lstErrors.Visible = False
                    pnlFinish.BringToFront()
                End If
                btnCancel.Text = "&Finish"
            Case Else
                ' List indices 0, 1 and 2 select CSV, XML and archive. The server target does not
                ' look at the format list.
                If chkExportToFile.Checked = True Then
                    Select Case lstExport.SelectedIndex
                        Case 0
                            RenderExport_CSV()
                        Case 1
                            RenderExport_XML()
                        Case 2
                            RenderExport_Archive()
                    End Select
                ElseIf chkExportToServer.Checked = True Then
                    RenderExport_Server()
                End If
        End Select

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' CSV steps: 3 picks the output path, 4 picks what to do with exported items, and 5 starts the
    ''' export.
    ''' </summary>
    Sub RenderExport_CSV()
        btnCancel.Text = "&Close"

        Select Case CurrentStep
            Case 3
                pnlExportPath.BringToFront()
                btnBack.Enabled = True
                ' Next is enabled only while the path can be written (see ExportPathIsValid).
                btnNext.Enabled = ExportPathIsValid()
            Case 4
                btnBack.Enabled = True
                ' The item option step is complete when moving is chosen with a non-empty folder
                ' name, or when leaving items alone or deleting them is chosen.
                btnNext.Enabled = (chkMoveToFolder.Checked = True And txtExportMoveToFolder.Text <> "") Or (chkDoNothing.Checked = True Or chkDelete.Checked = True)
                pnlExportOptions.BringToFront()
            Case 5
                BeginExport()
        End Select
    End Sub

    ''' <summary>
    ''' XML uses the same step numbers and the same checks as CSV.
    ''' </summary>
    Sub RenderExport_XML()
        btnCancel.Text = "&Close"

        Select Case CurrentStep
            Case 3
                pnlExportPath.BringToFront()
                btnBack.Enabled = True
                btnNext.Enabled = ExportPathIsValid()
            Case 4
                btnBack.Enabled = True
                btnNext.Enabled = (chkMoveToFolder.Checked = True And txtExportMoveToFolder.Text <> "") Or (chkDoNothing.Checked = True Or chkDelete.Checked = True)
                pnlExportOptions.BringToFront()
            Case 5
                BeginExport()
        End Select
    End Sub

    ''' <summary>
    ''' Archives add a password step, so the item options move to step 5 and the export starts at
    ''' step 6.
    ''' </summary>
    Sub RenderExport_Archive()
        btnCancel.Text = "&Close"

        Select Case CurrentStep
            Case 3
                ' Archives are built only when the folder type is work orders or None. Otherwise a
                ' message explains why for selection and search sources, and the step goes back
                ' one.
                If CurrentFolderType = TheFolderType.WorkOrders Or CurrentFolderType = TheFolderType.None Then
                    pnlExportPath.BringToFront()
                    btnBack.Enabled = True
                    btnNext.Enabled = ExportPathIsValid()
                Else
                    If chkExportCurrentSelection.Checked = True Then
                        MessageBox.Show("The items currently selected are not work orders.  To export to a work order archive, you must have work orders selected.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    ElseIf chkExportEntireFolder.Checked = True Then
                    ElseIf chkExportEntireSearch.Checked = True Then
                        MessageBox.Show("The search favorite you have specified does not search for work orders.  To export to a work order archive, you must specify a search favorite that returns work orders as results.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                    CurrentStep -= 1
                End If
            Case 4
                pnlArchivePass.BringToFront()
                ' Next is allowed when no password is wanted or both entries match. For example,
                ' "abc" and "abd" disable it, while two empty boxes enable it.
                btnNext.Enabled = chkPassword.Checked = False Or txtPass1.Text = txtPass2.Text
            Case 5
                btnBack.Enabled = True
                btnNext.Enabled = (chkMoveToFolder.Checked = True And txtExportMoveToFolder.Text <> "") Or (chkDoNothing.Checked = True Or chkDelete.Checked = True)
                pnlExportOptions.BringToFront()
            Case 6
                BeginExport()
        End Select
    End Sub

    ''' <summary>
    ''' Server steps: 3 item options, 4 connection details, 5 folder type check and folder list, 6
    ''' export into the chosen folder.
    ''' </summary>
    Sub RenderExport_Server()
        btnCancel.Text = "&Close"

        Select Case CurrentStep
            Case 3
                btnBack.Enabled = True
                btnNext.Enabled = (chkMoveToFolder.Checked = True And txtExportMoveToFolder.Text <> "") Or (chkDoNothing.Checked = True Or chkDelete.Checked = True)
                pnlExportOptions.BringToFront()
            Case 4
                btnBack.Enabled = True
                btnNext.Enabled = True
                pnlExportDtServerConnection.BringToFront()
            Case 5
                btnNext.Enabled = True
                ' Work orders and None need a destination folder picked on step 6. PDFOutput sends
                ' the wizard back to the connection step. Any other type exports straight away
                ' without asking for a folder.
                CurrentFolderType = CheckExportFolderType()
                If CurrentFolderType = TheFolderType.None Or CurrentFolderType = TheFolderType.WorkOrders Then
                    pnlExportFolderSelection.BringToFront()
                    ' DoEvents lets the folder panel paint before GetFolders runs on the UI
                    ' thread.
                    Application.DoEvents()
                    GetFolders()
                ElseIf CurrentFolderType = TheFolderType.PDFOutput Then
                    CurrentStep -= 1
                Else
                    BeginExport()
                End If
            Case 6
                If CurrentFolderType = TheFolderType.WorkOrders Or CurrentFolderType = TheFolderType.None Then
                    ' Without a selected folder node, the user is told and sent back to step 5.
                    ' That step runs the type check and GetFolders again.
                    If Not lstFolders.SelectedNode Is Nothing Then
                        BeginExport()
                    Else
                        MessageBox.Show("Please select the export folder.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                        CurrentStep -= 1
                    End If
                End If
        End Select
    End Sub

    Sub BeginExport()
        pnlExportProgress.BringToFront()
        btnBack.Enabled = False
        ' Navigation stays disabled while the export runs; the thread re-enables the wizard only
        ' by changing CurrentStep.
        btnNext.Enabled = False

        If chkExportToServer.Checked = True Then
            Dim varEstablishConnection As New frmEstablishConnectionExport
            varEstablishConnection.CurrentUsername = txtDtUsername.Text
            varEstablishConnection.CurrentPassword = txtDtPassword.Text
            varEstablishConnection.CurrentServer = txtDtServer.Text
            varEstablishConnection.CurrentPort = txtDtPort.Text
            ' OK stores the connected web service and starts the export thread. No means the
            ' server answered but rejected the credentials; Cancel means no connection was made.
            ' In both cases the wizard steps back one so the details can be edited.
            Select Case varEstablishConnection.ShowDialog
                Case DialogResult.OK
                    CurrentRemoteServerWebService = varEstablishConnection.CurrentWebService
                    varCurrentThread = New System.Threading.Thread(AddressOf BeginExport_Thread)
                    varCurrentThread.Start()
                Case DialogResult.No
                    MessageBox.Show("A connection to the DranoTro Server was established, but you did not specify a correct username or password.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    CurrentStep -= 1
                Case DialogResult.Cancel
                    MessageBox.Show("A connection to the DranoTro Server could not be established.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    CurrentStep -= 1
            End Select
        Else
            varCurrentThread = New System.Threading.Thread(AddressOf BeginExport_Thread)
            varCurrentThread.Start()
        End If
    End Sub

    ''' <summary>
    ''' Runs on its own thread. It picks the row source from the checked option, sizes the progress
    ''' bar to the row count, and hands the rows to the exporter for the chosen target and format.
    ''' </summary>
    Public Sub BeginExport_Thread()
        Dim varCurrentExportCollection() As Object

        CurrentIsExporting = True
        btnCancel.Text = "&Cancel"

        ' If none of the source options is checked, the collection stays Nothing and no exporter
        ' runs.
        If chkExportCurrentSelection.Checked = True Then
            varCurrentExportCollection = GetListViewItemCollection()
        ElseIf chkExportEntireFolder.Checked = True Then
            varCurrentExportCollection = GetSelectedPathItemCollection()
        ElseIf chkExportEntireSearch.Checked = True Then
            varCurrentExportCollection = GetSearchFavoriteCollection()
        End If

        If Not varCurrentExportCollection Is Nothing Then
            progExport.Maximum = varCurrentExportCollection.Length

            If chkExportToServer.Checked = True Then
                ExportToServer(varCurrentExportCollection)
            ElseIf chkExportToFile.Checked = True Then
                Select Case lstExport.SelectedIndex
                    Case 0
                        ExportToCSV(varCurrentExportCollection)
                    Case 1
                        ExportToXML(varCurrentExportCollection)
                    Case 2
                        ExportToArchive(varCurrentExportCollection)
                End Select
            End If
        End If

        ' The exported count is the total minus the recorded errors. For example, 10 rows with 2
        ' errors shows "Exported 8 items of 10".
        lblExportSummary.Text = "Exported " & progExport.Maximum - CurrentErrors.Count & " items of " & progExport.Maximum
        btnCancel.Text = "&Finish"
        CurrentIsExporting = False
    End Sub

#Region "Generate Export Data"

    ''' <summary>
    ''' Rows start with the item's Tag, and work order rows have two more entries after it (priority
    ''' and style in the server's search rows, blanks in rows made from the list). The identifier
    ''' column therefore sits 3 places past its field index for work orders and None, and 1 place
    ''' past it otherwise. For example, field index 3 gives element 6 or element 4. Any failure
    ''' returns -1.
    ''' </summary>
    Function GetCollectionItemID(ByVal Item As Object()) As Int32
        Dim varListItemID As Int32
        Try
            ' The field index comes from the main window's column layout. GetSearchResults
            ' requests field names from the same window, so search rows use that layout too.
            Dim varListIndex As Int32 = modForms.frmMain.GenerateListViewFieldIndex("Identifier")
            If GetExportObjectType(CurrentFolderType) = TheObjectType.WorkOrder Then
                varListItemID = CType(Item(varListIndex + 3), Int32)
            Else
                varListItemID = CType(Item(varListIndex + 1), Int32)
            End If
        Catch ex As Exception
            varListItemID = -1
        End Try
        Return varListItemID
    End Function

    ''' <summary>
    ''' Builds one row per selected item in the main list whose Tag is a string, and skips any item
    ''' with another Tag. Each row holds the Tag, then two blank entries for work orders, then the
    ''' text of every subitem; a ListView's first subitem is the item's own text.
    ''' </summary>
    Function GetListViewItemCollection() As Object()
        Dim varItemCollection As New ArrayList

        Dim varCurrentListIndex As Integer
        For varCurrentListIndex = 0 To modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count - 1
            Dim varCurrentListItem As ListViewItem = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Item(varCurrentListIndex)

            If TypeOf varCurrentListItem.Tag Is String Then

                Dim varCurrentExportItem As New ArrayList
                varCurrentExportItem.Add(varCurrentListItem.Tag)
                ' These blank entries produce the extra offset that GetCollectionItemID expects for
                ' work orders.
                If varCurrentListItem.Tag = "Work Order" Then varCurrentExportItem.Add("") : varCurrentExportItem.Add("")

                Dim varCurrentSubItem As ListViewItem.ListViewSubItem
                For Each varCurrentSubItem In varCurrentListItem.SubItems
                    varCurrentExportItem.Add(varCurrentSubItem.Text)
                Next

                varItemCollection.Add(varCurrentExportItem.ToArray)

            End If
        Next

        Return varItemCollection.ToArray
    End Function

    Function GetSelectedPathItemCollection() As Object()
        Dim varNewSearchCriteria As New Search
        ' The search has empty criteria and targets the typed folder path; the subfolder box
        ' decides whether nested folders are searched.
        varNewSearchCriteria.Search_Criteria = ""
        varNewSearchCriteria.Search_SubFolders = chkExportSubfolders.Checked
        varNewSearchCriteria.Search_Folder = txtExportFolderPath.Text
        Return GetSearchResults(varNewSearchCriteria)
    End Function

    Function GetSearchFavoriteCollection() As Object()
        ' The favorite text box carries the chosen Favorite in its Tag. That favorite's ItemData
        ' must be a Search, or CType throws.
        Return GetSearchResults(CType(CType(txtExportSearchFavorite.Tag, Favorite).ItemData, Search))
    End Function

    Function GetSearchResults(ByVal Search As Search) As Object()
        lblExportStat.Text = "Retrieving contents from selected path(s).  This may take a few moments..."

        Dim varCollection As Object()
        ' Field names are requested for the object type of the searched folder, so result rows
        ' share the column order that GetCollectionItemID indexes into.
        varCollection = FolderManagement.Folder_Search(Search, Nothing, modForms.frmMain.GenerateListViewFieldNames(Search.GetObjectTypeFromSearchFolder))

        lblExportStat.Text = "Beginning export..."

        Return varCollection
    End Function

#End Region


    ''' <summary>
    ''' Retrieves every row's item into one Archive and writes the archive as a single encoded file.
    ''' Only after that write does it run ManageItem on the retrieved items, so nothing is managed
    ''' if the file cannot be written.
    ''' </summary>
    Public Function ExportToArchive(ByVal CurrentExportCollection() As Object) As Object

        Dim varCurrentArchive As New Archive
        varCurrentArchive.Archive_PasswordProtected = chkPassword.Checked
        ' The password is copied from the first box whether or not protection is on. The password
        ' step already ensured both boxes matched when it was on.
        varCurrentArchive.Archive_Password = txtPass1.Text

        Dim varCurrentArchiveItemCollection As New ArrayList
        Dim varCurrentResponse As TheRequestResponse

        For Each varCurrentItem As Object() In CurrentExportCollection
            Try
                Dim varCurrentID As Int32 = GetCollectionItemID(varCurrentItem)
                Dim varCurrentItemResponse As DranoTro.Components.Response = RetrieveItem(CurrentFolderType, varCurrentID)
                ' The response is kept so that ReturnError can describe why this item came back
                ' empty.
                varCurrentResponse = varCurrentItemResponse.Response
                Dim varCurrentRetrievedItem As Object = varCurrentItemResponse.ReturnObject

                If Not varCurrentRetrievedItem Is Nothing Then
                    varCurrentArchive.Archive_Data.Add(varCurrentRetrievedItem)
                    varCurrentArchiveItemCollection.Add(varCurrentRetrievedItem)
                Else
                    CurrentErrors.Add(ReturnError(varCurrentResponse, varCurrentItem))
                End If
            Catch ex As Exception
                CurrentErrors.Add(ex.Message & "|" & modForms.frmMain.GenerateWorkOrderCriteriaString(varCurrentItem))
            End Try

            progExport.Value += 1
            ' Value / Maximum is floating-point division, and CInt rounds halves to even. For
            ' example, 3 of 8 is 37.5 and shows as 38%. For an empty collection the loop never
            ' runs, so a Maximum of 0 is never divided by here.
            lblExportStat.Text = "Exporting " & progExport.Value & " of " & progExport.Maximum & " items (" & CInt(progExport.Value / progExport.Maximum * 100) & "% complete)"
        Next

        Try
            Dim varStreamWriter As New StreamWriter(txtPath.Text, False)
            ' The whole archive is serialized, encoded with AssemblyKey and written in one call.
            ' Passing False overwrites any existing file at that path.
            varStreamWriter.Write(dtFunctions.Encode(dtFunctions.GetSerializedClass(varCurrentArchive, varCurrentArchive.GetType), AssemblyKey))
            varStreamWriter.Close()

            ' The bar restarts at 0 for the management pass. That pass covers only the items that
            ' were retrieved, so with errors it ends below Maximum.
            progExport.Value = 0
            For Each varCurrentItem As Object In varCurrentArchiveItemCollection
                ManageItem(DirectCast(varCurrentItem, ObjectParent))

                progExport.Value += 1
                lblExportStat.Text = "Managing " & progExport.Value & " of " & progExport.Maximum & " items (" & CInt(progExport.Value / progExport.Maximum * 100) & "% complete)"
            Next

            ' Any exception in this block shows the file message and returns to the File step so
            ' another path can be chosen. Otherwise the wizard moves to Finish.
            CurrentStep = TheCurrentStep.Finish
        Catch ex As Exception
            MessageBox.Show("The specified file could not be created.  Please save the archive somewhere else.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            CurrentStep = TheCurrentStep.File

        End Try
    End Function

    ''' <summary>
    ''' Passes each row's item to ExportItemToServer only when the response is True. Any other
    ''' response becomes an error described by ReturnError.
    ''' </summary>
    Public Function ExportToServer(ByVal CurrentExportCollection() As Object) As Object

        For Each varCurrentItem As Object() In CurrentExportCollection
            Try
                Dim varCurrentID As Int32 = GetCollectionItemID(varCurrentItem)
                Dim varCurrentItemResponse As DranoTro.Components.Response = RetrieveItem(CurrentFolderType, varCurrentID)

                If varCurrentItemResponse.Response = TheRequestResponse.[True] Then
                    ExportItemToServer(varCurrentItemResponse.ReturnObject)
                Else
                    CurrentErrors.Add(ReturnError(varCurrentItemResponse.Response, varCurrentItem))
                End If
            Catch ex As Exception
                CurrentErrors.Add(ex.Message & "|" & modForms.frmMain.GenerateWorkOrderCriteriaString(varCurrentItem))
            End Try

            progExport.Value += 1
            lblExportStat.Text = "Exporting " & progExport.Value & " of " & progExport.Maximum & " items (" & CInt(progExport.Value / progExport.Maximum * 100) & "% complete)"
        Next

        CurrentStep = TheCurrentStep.Finish
    End Function

    Public Function ExportToXML(ByVal CurrentExportCollection() As Object) As Object

        For Each varCurrentItem As Object() In CurrentExportCollection
            Try
                Dim varCurrentID As Int32 = GetCollectionItemID(varCurrentItem)
                Dim varCurrentItemResponse As DranoTro.Components.Response = RetrieveItem(CurrentFolderType, varCurrentID)

                If varCurrentItemResponse.Response = TheRequestResponse.[True] Then

                    ' The file name is the related item's value, then " - ID ", then the
                    ' identifier. For example, value "Main St" with identifier 42 gives "Main St -
                    ' ID 42".
                    Dim varCurrentFileName As String = varCurrentItemResponse.ReturnObject.GenerateRelatedItem.Item_Value & " - ID " & DirectCast(varCurrentItemResponse.ReturnObject, ObjectBase).Identifier
                    Try
                        'Get rid of disallowed characters
                        varCurrentFileName = System.Text.RegularExpressions.Regex.Replace(varCurrentFileName, "([^A-Za-z0-9@.!' _-]+)", " ")

                        ' The regex turns each run of characters outside letters, digits and @.!'
                        ' _- into one space, so "A<>B" becomes "A B". The file goes into the
                        ' chosen folder and overwrites a file of the same name.
                        Dim varStreamWriter As StreamWriter = New StreamWriter(txtPath.Text & "\" & varCurrentFileName & ".xml", False)
                        ' XML serialized to a .NET string declares utf-16, but StreamWriter writes
                        ' UTF-8. Rewriting the declaration makes it match the bytes on disk.
                        varStreamWriter.Write(varCurrentItemResponse.ReturnObject.SerializeToXML.Replace("utf-16", "utf-8"))
                        varStreamWriter.Close()

                        ' ManageItem runs only after the file was written. A failure in either
                        ' step records "Error writing file" with the cleaned file name.
                        ManageItem(varCurrentItemResponse.ReturnObject)
                    Catch ex As Exception
                        CurrentErrors.Add("Error writing file|" & varCurrentFileName)
                    End Try
                Else
                    CurrentErrors.Add(ReturnError(varCurrentItemResponse.Response, varCurrentItem))
                End If
            Catch ex As Exception
                ' Failures outside the write, including a failed retrieval call or an unreadable
                ' identifier, record the exception message with the main window's description of
                ' the row.
                CurrentErrors.Add(ex.Message & "|" & modForms.frmMain.GenerateWorkOrderCriteriaString(varCurrentItem))
            End Try

            progExport.Value += 1
            lblExportStat.Text = "Exporting " & progExport.Value & " of " & progExport.Maximum & " items (" & CInt(progExport.Value / progExport.Maximum * 100) & "% complete)"
        Next


        ' Moving to Finish re-renders on the UI thread, which lists every collected error.
        CurrentStep = TheCurrentStep.Finish
    End Function

End Class
