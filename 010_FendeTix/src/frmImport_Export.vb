' Runs a step-by-step import wizard. The user picks a source (CSV file, Access database, domain
' controller or work order archive), picks a file or table, maps fields by drag and drop, and
' chooses a folder. GenerateTableFromDataSource turns CSV lines or a database table into a
' DatabaseRecordCollection. BeginImport_Thread walks CurrentItemsToBeImported and hands each
' object to ImportItem, which calls the Create method that matches the object's runtime type.
' Failures go into CurrentErrors, and progress appears in progImport and its labels.
' CurrentIsImporting and varCurrentThread tell the Cancel button and the Closing handler whether
' an import is running.
Imports System.Threading
Imports System.Data.Odbc
Imports System.IO
Imports System.Text
Imports FendeTix.DranoTro.Components

Partial Public Class frmImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Signature for a call that fills a tree node collection from an array of folder objects.
    ''' </summary>
    Public Delegate Sub GenerateFolders_Delegate(ByVal FolderCollection() As Object, ByVal Collection As System.Windows.Forms.TreeNodeCollection)

    Public Delegate Sub delRenderStep()

#Region "Variable Declarations"

    ''' <summary>
    ''' Chooses its path by the runtime type of CurrentItemsToBeImported. Database records are first
    ''' converted with GenerateObjectParent. ArrayList elements are taken as ObjectParents as they
    ''' are. A directory interface is swapped for its "user" table, and the method then runs again
    ''' on that table. Any other value, including Nothing, only toggles CurrentIsImporting.
    ''' </summary>
    Public Sub BeginImport_Thread()

        ' While this flag is True, btnCancel_Click aborts the import instead of closing the form.
        CurrentIsImporting = True

        'clear current errors
        CurrentErrors.Clear()

        If TypeOf CurrentItemsToBeImported Is DatabaseRecordCollection Then

            'Get the database interface and the table that we wish to open
            progImport.Maximum = CType(CurrentItemsToBeImported, DatabaseRecordCollection).Count

            For Each olt As DatabaseRecord In CType(CurrentItemsToBeImported, DatabaseRecordCollection)

                ' An item that throws is listed in CurrentErrors with its error, and the
                ' progress bar still advances for it.
                Try

                    ' The result is cast to ObjectParent, so a record that does not convert to an
                    ' ObjectParent subtype throws here and lands in the Catch.
                    Dim ObjectParent As Object = GenerateObjectParent(olt)

                    Dim NewResponse As Response = ImportItem(CType(ObjectParent, DranoTro.Components.ObjectParent))

                    ' Any response other than True counts as a failure and is described by
                    ' GenerateError from the object and the response value.
                    If NewResponse.Response <> TheRequestResponse.True Then CurrentErrors.Add(GenerateError(ObjectParent, NewResponse.Response))

                Catch ex As Exception
                    ' Only the message is kept, so the entry does not say which item failed.
                    CurrentErrors.Add(ex.Message)
                End Try

                With progImport
                    .Value += 1

                    ' The percentage is rounded by CInt: for item 3 of 8, 3/8*100 = 37.5, which
                    ' rounds to even, giving 38.
                    lblImportStat.Text = "Importing " & progImport.Value & " of " & progImport.Maximum & " items (" & CInt((progImport.Value / progImport.Maximum) * 100) & "% complete)"

                End With

            Next

            ' Items that returned a non-True response or threw are subtracted, so 10 items with 2
            ' errors reads "Imported 8 items of 10".
            lblImportSummary.Text = "Imported " & (progImport.Maximum - CurrentErrors.Count).ToString & " items of " & progImport.Maximum.ToString

            ' Finish is set only after the loop has passed over every record, whatever the
            ' failures.
            CurrentStep = TheCurrentStep.Finish

        ElseIf TypeOf CurrentItemsToBeImported Is ArrayList Then

            'get a list of all the rows from the database

            progImport.Maximum = CType(CurrentItemsToBeImported, ArrayList).Count


            ' Elements are cast straight to ObjectParent; an element of another type throws, and
            ' its message is added to CurrentErrors.
            For Each Parent As Object In CType(CurrentItemsToBeImported, ArrayList)

                Try

                    Dim NewResponse As Response = ImportItem(CType(Parent, ObjectParent))

                    If NewResponse.Response <> TheRequestResponse.True Then CurrentErrors.Add(GenerateError(Parent, NewResponse.Response))

                Catch ex As Exception
                    CurrentErrors.Add(ex.Message)

                End Try

                With progImport
                    .Value += 1

                    lblImportStat.Text = "Importing " & progImport.Value & " of " & progImport.Maximum & " items (" & CInt((progImport.Value / progImport.Maximum) * 100) & "% complete)"

                End With

            Next

            ' Same count as the record branch: the maximum less the recorded failures.
            lblImportSummary.Text = "Imported " & (progImport.Maximum - CurrentErrors.Count).ToString & " items of " & progImport.Maximum.ToString


            CurrentStep = TheCurrentStep.Finish

        ElseIf TypeOf CurrentItemsToBeImported Is DirectoryServiceInterface Then

            lblImportStat.Text = "One moment please.  Retrieving items from the domain controller..."

            ' The table replaces the interface in CurrentItemsToBeImported, so the next call sees
            ' records instead of a directory.
            CurrentItemsToBeImported = CType(CurrentItemsToBeImported, DirectoryServiceInterface).OpenTable("user")

            ' The recursive call runs the type test again; the returned table must be a
            ' DatabaseRecordCollection or an ArrayList for any item to be imported and for Finish
            ' to be reached.
            BeginImport_Thread()


        End If


        ' Runs after every branch, including an unrecognised type, so the Cancel button goes back
        ' to closing the form.
        CurrentIsImporting = False

    End Sub

    ''' <summary>
    ''' Dispatches on the runtime type of the object. It handles WorkOrder, User, Company,
    ''' KnowledgeBaseArticle and Asset; for any other type no branch runs.
    ''' </summary>
    Public Function ImportItem(ByVal ObjectParent As ObjectParent) As Response

        If TypeOf ObjectParent Is WorkOrder Then

            ' Needs a selected folder node; lstFolders_AfterSelect enables Next only when one
            ' exists. A node "Support\Open" gives the path "\Support\Open".
            ObjectParent.Path = "\" & lstFolders.SelectedNode.FullPath
            ' An archived order still holds the GUID it had on the server, which may hold it
            ' still: it is created anew, as a copy is.
            ObjectParent.GUID = Nothing

            ' Work orders, companies, articles and assets are created with CurrentUsername and
            ' CurrentPassword.
            Return WorkOrderManagement.WorkOrder_Create(CurrentUsername, CurrentPassword, ObjectParent)

        ElseIf TypeOf ObjectParent Is User Then

            ' User_Create is the only call here that takes no credentials.
            Return UserManagement.User_Create(ObjectParent)

        ElseIf TypeOf ObjectParent Is Company Then

            Return CompanyManagement.Company_Create(CurrentUsername, CurrentPassword, ObjectParent)


        ElseIf TypeOf ObjectParent Is KnowledgeBaseArticle Then

            Return KnowledgeBaseManagement.Article_Create(CurrentUsername, CurrentPassword, ObjectParent)

        ElseIf TypeOf ObjectParent Is Asset Then

            Return AssetManagement.Asset_Create(CurrentUsername, CurrentPassword, ObjectParent)


        End If

    End Function

    ''' <summary>
    ''' Returns records from whichever source box is ticked. The result is Nothing when neither is
    ''' ticked, when the CSV cannot be read, or when no database interface is open.
    ''' </summary>
    Public Function GenerateTableFromDataSource() As DatabaseRecordCollection

        If chkImportCSV.Checked Then

            'open the CSV and read each line, parsing it as we go
            Dim ttrc As New DatabaseRecordCollection

            'Get lines of CSV file
            Dim OldAllLines() As String = GenerateCSVLines(txtPath.Text)

            ' GenerateCSVLines gives Nothing when the file cannot be read, which ends this method
            ' with Nothing.
            If OldAllLines IsNot Nothing Then

                'Generate fields by grabbing first line and separating the fields
                Dim Fields() As String = GenerateSeparatedCSVLine(OldAllLines(0))

                ' The header line names the fields; the records start after it.
                For Each Line As String In OldAllLines.Skip(1)

                    ' An exception anywhere in a line drops that line. This includes the fallback
                    ' in the inner Catch, or a header without a separator leaving Fields as
                    ' Nothing, in which case every line is dropped and an empty collection is
                    ' returned.
                    Try

                        ' Blank lines are skipped, such as the empty last element that a trailing
                        ' newline leaves after the split.
                        If Line <> "" Then

                            Dim FieldsToAddToRow() As String = GenerateSeparatedCSVLine(Line)

                            ' A line with no separator gives Nothing and is dropped.
                            If FieldsToAddToRow IsNot Nothing Then

                                'New record created
                                Dim ts As New DatabaseRecord


                                ' Fields are filled by position against the header. With header
                                ' "A,B,C" and line "1,2", C gets ""; values past the header's
                                ' count are ignored.
                                For i As Integer = 0 To Fields.Length - 1

                                    Try

                                        If i > FieldsToAddToRow.Length - 1 Then
                                            ts(Fields(i)).Value = ""
                                        Else
                                            ts(Fields(i)).Value = FieldsToAddToRow(i)
                                        End If

                                    Catch ex As Exception

                                        ' If the assignment itself threw, this retry with "" can
                                        ' throw too, and the outer Try then drops the whole line.
                                        ts(Fields(i)).Value = ""

                                    End Try

                                Next

                                ttrc.Add(ts)


                            End If


                        End If


                    Catch ex As Exception


                    End Try

                Next

                Return ttrc

            Else

                Return Nothing

            End If

        ElseIf chkImportDatabase.Checked Then

            ' The selected table's name is quoted in brackets with any "]" doubled, so "Order]s"
            ' becomes "[Order]]s]". A table must be selected, which lstTables_SelectedIndexChanged
            ' requires before Next is enabled.
            If varDatabaseInterface IsNot Nothing Then Return varDatabaseInterface.OpenTable("SELECT * FROM [" & lstTables.SelectedItems(0).Text.Replace("]", "]]") & "]", lstTables.SelectedItems(0).Text).Records

        End If

    End Function

    ''' <summary>
    ''' Reads the whole file in the system default encoding and splits it into lines. Any read error
    ''' gives Nothing instead of an exception.
    ''' </summary>
    Public Function GenerateCSVLines(ByVal Path As String) As String()

        Try

            Dim NewLines As New ArrayList

            Dim sr As New System.IO.StreamReader(Path, System.Text.Encoding.Default)
            Dim ThisText As String = sr.ReadToEnd()
            ' The reader is closed before the text is split, so the file is released whatever
            ' follows.
            sr.Close()

            ' CRLF is replaced before LF; in the other order each CRLF would become two CRs and
            ' produce an empty line. For example, "a" CRLF "b" LF "c" gives {"a","b","c"}.
            Return ThisText.Replace(vbCrLf, vbCr).Replace(vbLf, vbCr).Split(New Char() {Chr(13)})


        Catch ex As Exception

            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Picks one separator per line, in this order: comma, then semicolon, then three spaces. So
    ''' "a;b,c" splits on the comma into {"a;b","c"}. Quotes get no special handling, so a quoted
    ''' comma still splits.
    ''' </summary>
    Public Function GenerateSeparatedCSVLine(ByVal Line As String) As String()

        Try

            If Line.IndexOf(",") > -1 Then

                Return Line.Split(New Char() {","c})

            ElseIf Line.IndexOf(";") > -1 Then

                Return Line.Split(New Char() {";"c})


            ElseIf Line.IndexOf("   ") > -1 Then

                ' The split is on the three spaces, so "a   b" yields {"a","b"}.
                Return Line.Split(New String() {"   "}, StringSplitOptions.None)

            Else

                ' No separator means the line is not treated as a record, and callers drop it.
                Return Nothing

            End If


        Catch ex As Exception

            ' Reached when Line is Nothing, because IndexOf throws.
            Return Nothing

        End Try

    End Function

#End Region

#Region "Form Events"

    ''' <summary>
    ''' Setting CurrentStep to First starts the wizard once the images and the form position are
    ''' ready.
    ''' </summary>
    Private Sub frmImportExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        imgContainer.ConvertItemsToImageList(imgList16, False)

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)

        CurrentStep = TheCurrentStep.First


    End Sub

    ''' <summary>
    ''' The button has three roles: it closes with OK when its caption reads "&amp;Finish", aborts a
    ''' running import, and otherwise closes with Cancel.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        If btnCancel.Text = "&Finish" Then

            'import complete, close form
            Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ElseIf CurrentIsImporting Then

            'cancel current import
            pnlImportCancelled.BringToFront()

            ' No thread may have been started yet, so Abort is guarded.
            If varCurrentThread IsNot Nothing Then

                'close thread
                varCurrentThread.Abort()

                ' Clearing the field keeps frmImportExport_Closing from aborting the same thread
                ' again.
                varCurrentThread = Nothing

            End If

            CurrentIsImporting = False

            ' Lets the cancelled panel repaint before the handler returns.
            System.Windows.Forms.Application.DoEvents()

        Else

            'close form
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel


        End If

    End Sub

    'go to the back step
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Cursor.Current = Cursors.WaitCursor

        ' Steps move by arithmetic on the enum's value, so neighbouring steps must have
        ' neighbouring values.
        If btnBack.Enabled Then

            'go to back step
            CurrentStep = CType(CurrentStep - 1, TheCurrentStep)

        End If

        Cursor.Current = Cursors.Default

    End Sub

    'advance to the next step
    Private Sub btnNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNext.Click

        Cursor.Current = Cursors.WaitCursor

        If btnNext.Enabled Then

            'go to next step
            CurrentStep = CType(CurrentStep + 1, TheCurrentStep)

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstImportOptions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstImportOptions.SelectedIndexChanged

        ' Any selection enables Next and makes CSV the default source. Ticking it fires
        ' chkImportCSV_CheckedChanged only if it was not already ticked.
        If lstImportOptions.SelectedItems.Count > 0 Then

            btnNext.Enabled = True
            chkImportCSV.Checked = True


        Else

            btnNext.Enabled = False

        End If

    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click

        Cursor.Current = Cursors.WaitCursor

        Dim ofdBrowse As New OpenFileDialog

        ofdBrowse.Title = "Browse for file..."
        ' Starts the dialog at the path already typed in.
        ofdBrowse.FileName = txtPath.Text

        ' Only the CSV, database and archive sources get a filter; the domain controller source
        ' leaves the dialog unfiltered.
        If chkImportCSV.Checked Then
            ofdBrowse.Filter = "CSV Files|*.csv"

        ElseIf chkImportDatabase.Checked Then
            ofdBrowse.Filter = "Access Database|*.mdb"

        ElseIf chkWorkOrderArchive.Checked Then
            ofdBrowse.Filter = "Work Order Archives|*.dta"
        End If

        Dim varDiagResult As DialogResult = ofdBrowse.ShowDialog()

        If varDiagResult = Windows.Forms.DialogResult.OK Then

            'set the path to the chosen file
            txtPath.Text = ofdBrowse.FileName

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub txtPath_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPath.TextChanged

        ' Next depends on the file existing. Any change to the path also drops the open database
        ' interface and the loaded items, so data from the old file cannot be imported.
        If IO.File.Exists(txtPath.Text) Then
            btnNext.Enabled = True
        Else
            btnNext.Enabled = False
        End If

        'clear all other fields
        varDatabaseInterface = Nothing
        CurrentItemsToBeImported = Nothing

    End Sub

    Private Sub lstTables_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstTables.SelectedIndexChanged

        btnNext.Enabled = (lstTables.SelectedItems.Count > 0)

    End Sub

    Private Sub btnAdTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdTestConnection.Click

        Cursor.Current = Cursors.WaitCursor

        ' The test dialog gets the typed server and credentials; an OK result means it connected.
        Dim frmLoginTest As New frmEstablishConnection
        frmLoginTest.CurrentPassword = txtAdPassword.Text
        frmLoginTest.CurrentServer = txtAdServer.Text
        frmLoginTest.CurrentUsername = txtAdUserName.Text

        Dim varDiagResult As DialogResult = frmLoginTest.ShowDialog()

        If varDiagResult = Windows.Forms.DialogResult.OK Then
            'connection was established
            MessageBox.Show("A connection to the domain controller was successfully established!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)

        Else
            'connection was not established, try again
            MessageBox.Show("A connection to the domain controller could not be established.  Please check your connection and authentication settings.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnAdAdvancedSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdAdvancedSettings.Click


        Cursor.Current = Cursors.WaitCursor

        Dim frmImportSettings As New frmImportSettings

        'set default user properties
        frmImportSettings.lstUsername.SelectedIndex = varCurrentDefaultUsernameImportType
        ' The dialog opens with the current defaults, and the stored values change only when it
        ' closes with OK.
        frmImportSettings.lstDefaultUserType.SelectedIndex = CInt(varCurrentDefaultUserType)
        frmImportSettings.txtDefaultPassword.Text = varCurrentDefaultPassword


        Dim varDiagResult As DialogResult = frmImportSettings.ShowDialog()

        If varDiagResult = Windows.Forms.DialogResult.OK Then

            varCurrentDefaultUsernameImportType = frmImportSettings.lstUsername.SelectedIndex
            varCurrentDefaultUserType = CType(frmImportSettings.lstDefaultUserType.SelectedIndex, TheUserType)
            varCurrentDefaultPassword = frmImportSettings.txtDefaultPassword.Text

        End If


        Cursor.Current = Cursors.Default


    End Sub

#Region "Map Field Events"

    Private Sub lstDestination_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstDestination.SelectedIndexChanged

        btnClearMap.Enabled = (lstDestination.SelectedItems.Count > 0)

    End Sub

    Private Sub lstDestination_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstDestination.DragEnter

        ' Any drag over the destination list is shown as a copy, whatever it carries.
        e.Effect = DragDropEffects.Copy

    End Sub

    Private Sub lstSourceFields_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSourceFields.SelectedIndexChanged


    End Sub

    Private Sub lstSourceFields_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstSourceFields.DragDrop


    End Sub

    Private Sub lstSourceFields_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstSourceFields.DragEnter


    End Sub

    Private Sub lstSourceFields_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles lstSourceFields.ItemDrag

        ' Passes the ListViewItem itself as drag data; lstDestination_DragDrop reads it back by
        ' type.
        Me.DoDragDrop(e.Item, DragDropEffects.Copy)

    End Sub

    Private Sub lstDestination_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstDestination.DragDrop

        ' The check allows conversion, so data that can be converted to a ListViewItem also
        ' passes.
        If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", True) Then


            ' Get the control where the item was dropped.
            Dim dropTarget As System.Windows.Forms.ListViewItem = Me.lstDestination.GetItemAt(Me.lstDestination.PointToClient(New Point(e.X, e.Y)).X, Me.lstDestination.PointToClient(New Point(e.X, e.Y)).Y)

            ' Get the control where the drag originated.
            Dim dragSource As System.Windows.Forms.ListViewItem = _
            CType(e.Data.GetData(GetType(System.Windows.Forms.ListViewItem)), System.Windows.Forms.ListViewItem)

            ' A drop that misses every destination item gives no dropTarget and is ignored.
            If (dragSource IsNot Nothing) And (dropTarget IsNot Nothing) Then

                ' The Tag carries the mapping and SubItems(1) shows the source name, so each
                ' destination item needs at least two subitems.
                dropTarget.Tag = dragSource.Tag

                dropTarget.SubItems(1).Text = dragSource.Text

                btnClearMap.Enabled = (lstDestination.SelectedItems.Count > 0)

            End If

        End If


    End Sub

#End Region

    Private Sub lstFolders_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect

        btnNext.Enabled = Not (lstFolders.SelectedNode Is Nothing)

    End Sub

    Private Sub chkImportCSV_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImportCSV.CheckedChanged

        ' Each source box resets the path and enables Next, both when it is ticked and when it is
        ' unticked.
        txtPath.Text = ""
        btnNext.Enabled = True

    End Sub

    Private Sub chkImportDatabase_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImportDatabase.CheckedChanged

        txtPath.Text = ""
        btnNext.Enabled = True

    End Sub

    Private Sub chkImportDomainController_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkImportDomainController.CheckedChanged

        txtPath.Text = ""
        btnNext.Enabled = True

    End Sub

    Private Sub chkWorkOrderArchive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkWorkOrderArchive.CheckedChanged

        txtPath.Text = ""

        btnNext.Enabled = True

    End Sub

    Private Sub btnClearMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMap.Click

        ' Clears only when exactly one item is selected.
        If lstDestination.SelectedItems.Count = 1 Then

            'visually and semantically remove the selected item from the sourceCollection
            lstDestination.SelectedItems(0).SubItems(1).Text = ""
            ' A Tag of Nothing marks the destination field as unmapped.
            lstDestination.SelectedItems(0).Tag = Nothing
        End If

    End Sub

    Private Sub btnCSVDBSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCSVDBSettings.Click

        Cursor.Current = Cursors.WaitCursor

        Dim frmImportExportSettings As New frmImportSettings

        'set default user properties
        frmImportExportSettings.lstUsername.SelectedIndex = varCurrentDefaultUsernameImportType
        frmImportExportSettings.lstDefaultUserType.SelectedIndex = CInt(varCurrentDefaultUserType)
        frmImportExportSettings.txtDefaultPassword.Text = varCurrentDefaultPassword

        frmImportExportSettings.lblAdUsername.Enabled = False
        ' The username list is disabled but still copied back on OK, so it keeps the value loaded
        ' above.
        frmImportExportSettings.lstUsername.Enabled = False

        ' The panel is usable only when users are being imported.
        frmImportExportSettings.pnlBack.Enabled = (CurrentObjectImportType = TheObjectType.User)

        Dim varDiagResult As DialogResult = frmImportExportSettings.ShowDialog()

        If varDiagResult = Windows.Forms.DialogResult.OK Then

            varCurrentDefaultUsernameImportType = frmImportExportSettings.lstUsername.SelectedIndex
            varCurrentDefaultUserType = CType(frmImportExportSettings.lstDefaultUserType.SelectedIndex, TheUserType)
            varCurrentDefaultPassword = frmImportExportSettings.txtDefaultPassword.Text

        End If


        Cursor.Current = Cursors.Default

    End Sub

	Private Sub frmImportExport_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Closing the form aborts any import thread still held.
        If varCurrentThread IsNot Nothing Then varCurrentThread.Abort()

	End Sub

#End Region

End Class
