' Shows one chosen table of the data store in a grid and writes the user's edits and deletions
' back as SQL. A list picks the table, and GetTableName turns the list position into a table name
' that every load, delete and update reads, so the list order must match its Select Case. Changing
' the list selection or pressing Retrieve reloads the grid through LoadContent. Both edit events
' and the delete handler take the first grid column as the row key. The settings table is matched
' on its Setting text, and every other table on a numeric Identifier.
Imports FendeTix.DranoTro.Components
Public Class ctrlDataExplorer

    ''' <summary>
    ''' Key cell value captured by CellBeginEdit and read by CellEndEdit, so an edit of the key
    ''' column can still find its row by the value it had before the edit.
    ''' </summary>
    Private editKeyValue As Object

#Region " Public Functions "

    ''' <summary>
    ''' List index 0 to 6 maps to a table, and only index 5 returns the literal "settings" rather
    ''' than asking DataManagement. No selection (-1) or any other index returns an empty string.
    ''' For example, index 4 gives the table name returned for ASSET.
    ''' </summary>
    Public Function GetTableName() As String
        Dim theTable As String = ""
        Select Case lstTypes.SelectedIndex
            Case 0
                theTable = FendeTix.DranoTro.Components.Data.DataManagement.Objects_GetTableName(FendeTix.TheObjectType.WorkOrder)
            Case 1
                theTable = FendeTix.DranoTro.Components.Data.DataManagement.Objects_GetTableName(FendeTix.TheObjectType.USER)
            Case 2
                theTable = FendeTix.DranoTro.Components.Data.DataManagement.Objects_GetTableName(FendeTix.TheObjectType.COMPANY)
            Case 3
                theTable = FendeTix.DranoTro.Components.Data.DataManagement.Objects_GetTableName(FendeTix.TheObjectType.KnowledgeBase)
            Case 4
                theTable = FendeTix.DranoTro.Components.Data.DataManagement.Objects_GetTableName(FendeTix.TheObjectType.ASSET)
            Case 5
                ' The delete and edit handlers compare against this exact text to choose Setting
                ' as the key column, so it must be changed together with those checks.
                theTable = "settings"
            Case 6
                theTable = FendeTix.DranoTro.Components.Data.DataManagement.Objects_GetTableName(FendeTix.TheObjectType.Log)
        End Select
        Return theTable
    End Function

#End Region

#Region " Public Subs "

    Public Sub LoadContent()
        Try
            ' Reads every column and row of the table. Any exception from the call or from the
            ' binding below is shown in a message box and is not passed to the caller.
            Dim theDataSet As DataSet = FendeTix.DranoTro.Components.Data.DataManagement.Objects_ExecuteDataSet("SELECT * FROM " & GetTableName() & "")
            ' The grid columns follow the column order of the first returned table, so Cells(0)
            ' elsewhere is that table's first column.
            viewDataGrid.DataSource = theDataSet.Tables(0)
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " Database Interaction "

    Private Sub ctrlDataExplorer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts on the settings table. Setting the index raises SelectedValueChanged, which loads
        ' the grid.
        lstTypes.SelectedIndex = 5
    End Sub

    Private Sub btnRetrieve_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRetrieve.Click
        LoadContent()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If MessageBox.Show("Are you sure you wish to delete the selected record(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
            Dim TableName As String = GetTableName()
            Dim strSQL As String = "DELETE FROM " & TableName & " WHERE "
            Dim strWhere As String = ""
            Dim rowsAffected As Integer = 0
            Dim rowsSelected As Boolean = False

            ' With no whole rows selected, the confirmed delete does nothing and shows no message.
            If viewDataGrid.SelectedRows.Count > 0 Then
                'Build the statement for deletion
                For inti As Integer = 0 To viewDataGrid.SelectedRows.Count - 1
                    Dim theRow As DataGridViewRow = viewDataGrid.SelectedRows(inti)
                    ' The grid's blank new-row placeholder has no record behind it, so it is
                    ' skipped.
                    If theRow.IsNewRow Then Continue For
                    rowsSelected = True
                    If TableName = "settings" Then
                        ' Settings are keyed by Setting, whose value goes in as a parameter.
                        If DranoTro.Components.Data.DataManagement.Objects_Delete(New Fields.Field("Setting", "" & theRow.Cells(0).Value), TableName).Response = TheRequestResponse.True Then rowsAffected += 1
                    Else
                        ' Rows from other tables are merged into one statement. Identifiers 3 and
                        ' 7 give "DELETE FROM t WHERE Identifier=3 OR Identifier=7".
                        If strWhere <> "" Then strWhere &= " OR "
                        strWhere &= "Identifier=" & theRow.Cells(0).Value.ToString
                    End If
                Next
                ' When only the placeholder row was selected, nothing is sent and no message is
                ' shown.
                If Not rowsSelected Then Exit Sub
                'Execute the statement
                If strWhere <> "" Then rowsAffected += DranoTro.Components.Data.DataManagement.Objects_ExecuteCommand(strSQL & strWhere)
                ' The count adds the settings deletes that reported True to the rows removed by
                ' the combined command. The grid reloads only when that total is above zero.
                If rowsAffected > 0 Then
                    LoadContent()
                    MessageBox.Show("Selected row(s) were deleted.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    MessageBox.Show("Error while deleting selected row(s).", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        End If
    End Sub

    Private Sub viewDataGrid_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles viewDataGrid.CellContentClick

    End Sub

    Private Sub viewDataGrid_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles viewDataGrid.CellBeginEdit
        ' Runs before the edit is committed, so it captures the key while the cell still holds its
        ' old value.
        editKeyValue = viewDataGrid.Rows(e.RowIndex).Cells(0).Value
    End Sub

    Private Sub viewDataGrid_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles viewDataGrid.CellEndEdit
        Try
            Dim theRowIndex As Integer = e.RowIndex
            Dim theRow As DataGridViewRow = viewDataGrid.Rows(theRowIndex)
            ' Only an edit of the key column changes the key, so only then is its value from
            ' before the edit the one to look the row up by.
            Dim UID As String = If(e.ColumnIndex = 0, editKeyValue, theRow.Cells(0).Value)
            Dim newData As Object = theRow.Cells(e.ColumnIndex).Value
            Dim columnName As String = viewDataGrid.Columns(e.ColumnIndex).Name
            Dim strSQL As String
            ' Doubled quote characters keep the value inside the quoted literal. For example, a"b
            ' becomes a""b.
            Dim newValue As String = ("" & newData).Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote)
            'Build the statement
            If GetTableName() = "settings" Then
                Dim settingName As String = ("" & UID).Replace(ControlChars.Quote, ControlChars.Quote & ControlChars.Quote)
                ' A cleared settings cell (DBNull) is written as an empty quoted string.
                If newData Is DBNull.Value Then
                    strSQL = "UPDATE " & GetTableName() & " SET " & columnName & "=" & ControlChars.Quote & ControlChars.Quote & " WHERE Setting=" & ControlChars.Quote & settingName & ControlChars.Quote
                Else
                    strSQL = "UPDATE " & GetTableName() & " SET " & columnName & "=" & ControlChars.Quote & newValue & ControlChars.Quote & " WHERE Setting=" & ControlChars.Quote & settingName & ControlChars.Quote
                End If
            Else
                ' The key is inserted without quotes, so it has to read as a value the Identifier
                ' column accepts.
                strSQL = "UPDATE " & GetTableName() & " SET " & columnName & "=" & ControlChars.Quote & newValue & ControlChars.Quote & " WHERE Identifier=" & UID
            End If
            'Execute the statement
            Dim rowsAffected As Integer = DranoTro.Components.Data.DataManagement.Objects_ExecuteCommand(strSQL)
            ' The grid is not reloaded after either outcome, so after a failed update the cell
            ' still shows the edited text.
            If rowsAffected > 0 Then
                MessageBox.Show("Update performed successfully.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                MessageBox.Show("Unable to update record.  Please try again.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub viewDataGrid_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles viewDataGrid.SelectionChanged
        ' SelectedRows counts only fully selected rows, so selecting single cells leaves Delete
        ' disabled.
        If viewDataGrid.SelectedRows.Count > 0 Then
            btnDelete.Enabled = True
        Else
            btnDelete.Enabled = False
        End If
    End Sub

#End Region

#Region " Menu Actions "

    ''' <summary>
    ''' Label colours are reapplied from ColorScheme on every repaint, so they follow whatever that
    ''' scheme currently returns.
    ''' </summary>
    Private Sub ctrlDataExplorer_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        'Colorization
        lblText.BackColor = ColorScheme.Color_SubColor
        lblTitle.BackColor = ColorScheme.Color_SubColor
    End Sub

    Private Sub lstTypes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypes.SelectedIndexChanged

    End Sub

    Private Sub lstTypes_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTypes.SelectedValueChanged
        ' Every change of table reloads the grid at once, including the change made in the Load
        ' handler.
        LoadContent()
    End Sub
#End Region

End Class
