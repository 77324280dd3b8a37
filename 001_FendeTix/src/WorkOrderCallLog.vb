' Edits a work order's call log as rows in lstCallLog, one row per call with five cells:
' requester, representative, date, call length and notes. RenderCallLog turns a
' WorkOrderCallLogCollection into rows, and RetrieveCallLogCollection builds a new collection back
' from them. Both rely on the same column order and on one rule: a cell drawn in
' SystemColors.AppWorkspace holds prompt text, not data. A trailing row tagged NEW_RECORD stands
' ready for a new entry; once it is edited its tag is cleared and a fresh one is appended. Picking
' a command entry in the requester or representative combo opens a user lookup or creation dialog,
' and item edits and combo picks raise OnChanged.
Imports System.Windows.Forms.ListView
Imports FendeTix.MagnoListView
Imports FendeTix.DranoTro.Components

Public Class WorkOrderCallLog

    ''' <summary>
    ''' These command entries are appended to the column combos by RenderComboControlInfo, and
    ''' lstCallLog_OnItemSelectedChanged matches the picked text against them to decide which dialog
    ''' to open.
    ''' </summary>
    Private Const REQUESTER_SELECT As String = "(Select requester)"
    Private Const REQUESTER_CREATE As String = "(New requester)"

    Private Const REP_SELECT As String = "(Select from technicians)"
    Private Const REP_CREATE As String = "(New representative)"
    Private Const REP_SELECT_ALL As String = "(Select from all users)"

    ''' <summary>
    ''' Tag value that marks the blank add row, so AddRecordExists can find it and retrieval and
    ''' deletion can skip it.
    ''' </summary>
    Private Const NEW_RECORD As String = "NEW_RECORD"

    Public Event OnChanged()

    ''' <summary>
    ''' Used for every column despite its name; RenderCallLog passes columns 1, 2 and 4. Empty text
    ''' becomes a gray prompt, and that gray is what RetrieveCallLogCollection reads as "no value".
    ''' An empty text with an Index outside 0 to 4 gets gray color but no text.
    ''' </summary>
    Public Function FormatRequester(ByVal Text As String, ByVal Index As Integer) As ListViewItem.ListViewSubItem

        Dim subItem As New ListViewItem.ListViewSubItem
        If Text = "" Then
            subItem.ForeColor = System.Drawing.SystemColors.AppWorkspace
            Select Case Index
                Case 0 'Requester
                    subItem.Text = "Add requester..."
                Case 1 'Rep
                    subItem.Text = "Add representative"
                Case 2 'DateTime
                    subItem.Text = "Click for date"
                Case 3 ' length
                    subItem.Text = "Call length"
                Case 4 'notes
                    subItem.Text = "Click to add notes..."
            End Select
        Else
            subItem.Text = Text
        End If

        Return subItem

    End Function


    ''' <summary>
    ''' Column 0 gets the requester commands and column 1 the representative commands; the load
    ''' handler calls this once.
    ''' </summary>
    Public Sub RenderComboControlInfo()

        lstCallLog.CurrentControlItems(0).ItemItems.Add(REQUESTER_SELECT)
        lstCallLog.CurrentControlItems(0).ItemItems.Add(REQUESTER_CREATE)

        lstCallLog.CurrentControlItems(1).ItemItems.Add(REP_SELECT)
        lstCallLog.CurrentControlItems(1).ItemItems.Add(REP_SELECT_ALL)
        lstCallLog.CurrentControlItems(1).ItemItems.Add(REP_CREATE)

    End Sub

    ''' <summary>
    ''' Rebuilds all rows from scratch and always ends with a fresh add row, so the blank entry is
    ''' last after every render.
    ''' </summary>
    Public Sub RenderCallLog(ByVal CallLogCollection As WorkOrderCallLogCollection)

        lstCallLog.Items.Clear()

        For Each callLog As DranoTro.Components.WorkOrderCallLog In CallLogCollection.CallLogCollection
            Dim itemtoAdd As New ListViewItem
            ' Without this the cells would draw with the item's style, and the per-cell gray that
            ' marks placeholders would not show.
            itemtoAdd.UseItemStyleForSubItems = False
            itemtoAdd.ImageIndex = 0 'Set to phone image
            If callLog.CallRequester = "" Then
                itemtoAdd.Text = "Add requester..."
                ' The item's ForeColor is the first cell's ForeColor, which is what retrieval
                ' checks as SubItems(0).
                itemtoAdd.ForeColor = System.Drawing.SystemColors.AppWorkspace
            Else
                itemtoAdd.Text = callLog.CallRequester
            End If
            itemtoAdd.SubItems.Add(FormatRequester(callLog.CallRepresentative, 1))
            itemtoAdd.SubItems.Add(FormatRequester(callLog.CallDateTime, 2))

            ' A CallTime of 0 is treated as no call length and shown as the gray prompt.
            If callLog.CallTime <> 0 Then
                ' The cell text is only a summary, so the raw time and unit ride in the Tag;
                ' retrieval reads them from there, never from the text.
                Dim tagdata() As Object = {callLog.CallTime, callLog.CallUnit}
                Dim data As String = DranoTro.Components.WorkOrderCallLog.CallTimeSummary(callLog.CallTime, callLog.CallUnit)
                itemtoAdd.SubItems.Add(data).Tag = tagdata
            Else
                itemtoAdd.SubItems.Add("Call length").ForeColor = System.Drawing.SystemColors.AppWorkspace
            End If
            itemtoAdd.SubItems.Add(FormatRequester(callLog.CallNotes, 4))
            itemtoAdd.ToolTipText = "To remove an entry, click it's icon, then press the delete key."
            lstCallLog.Items.Add(itemtoAdd)

        Next
        RenderAddRecord()

    End Sub

    ''' <summary>
    ''' Every cell is gray, so if this row were ever read it would yield an empty record; retrieval
    ''' skips it anyway by its tag.
    ''' </summary>
    Public Sub RenderAddRecord()
        Dim itemToAdd As New ListViewItem
        itemToAdd.ForeColor = System.Drawing.SystemColors.AppWorkspace
        itemToAdd.ImageIndex = 0
        itemToAdd.Text = "Add requester..."
        itemToAdd.Tag = NEW_RECORD
        itemToAdd.SubItems.Add("Add representative").ForeColor = System.Drawing.SystemColors.AppWorkspace
        itemToAdd.SubItems.Add("Click for date").ForeColor = System.Drawing.SystemColors.AppWorkspace
        itemToAdd.SubItems.Add("Call length").ForeColor = System.Drawing.SystemColors.AppWorkspace
        itemToAdd.SubItems.Add("Click to add notes...").ForeColor = System.Drawing.SystemColors.AppWorkspace
        itemToAdd.ToolTipText = "To remove an entry, click it's icon, then press the delete key."
        itemToAdd.UseItemStyleForSubItems = False
        lstCallLog.Items.Add(itemToAdd)
    End Sub

    ''' <summary>
    ''' Scans every row for the NEW_RECORD tag; rows loaded by RenderCallLog have no tag and do not
    ''' match.
    ''' </summary>
    Public Function AddRecordExists() As Boolean
        Dim addNewExists As Boolean = False
        For Each subItem As ListViewItem In lstCallLog.Items
            If subItem.Tag = NEW_RECORD Then
                addNewExists = True
                Exit For
            End If
        Next
        Return addNewExists
    End Function


    ''' <summary>
    ''' For each gray cell the new record's property is left unset. The call length is taken only
    ''' from the cell Tag, so a non-gray length cell without a Tag gives no time.
    ''' </summary>
    Public Function RetrieveCallLogCollection() As WorkOrderCallLogCollection

        Dim callLogCollection As New WorkOrderCallLogCollection
        For Each subItem As ListViewItem In lstCallLog.Items
            If Not subItem.Tag = NEW_RECORD Then
                Dim callLog As New DranoTro.Components.WorkOrderCallLog
                If Not subItem.SubItems(0).ForeColor = System.Drawing.SystemColors.AppWorkspace Then callLog.CallRequester = subItem.SubItems(0).Text
                If Not subItem.SubItems(1).ForeColor = System.Drawing.SystemColors.AppWorkspace Then callLog.CallRepresentative = subItem.SubItems(1).Text
                If Not subItem.SubItems(2).ForeColor = System.Drawing.SystemColors.AppWorkspace Then callLog.CallDateTime = subItem.SubItems(2).Text
                If Not subItem.SubItems(3).ForeColor = System.Drawing.SystemColors.AppWorkspace Then

                    If Not subItem.SubItems(3).Tag Is Nothing Then
                        Dim tagdata() As Object = subItem.SubItems(3).Tag ' Tag data is CallTime, CallUnit
                        callLog.CallTime = tagdata(0)
                        callLog.CallUnit = tagdata(1)
                    End If
                End If
                If Not subItem.SubItems(4).ForeColor = System.Drawing.SystemColors.AppWorkspace Then callLog.CallNotes = subItem.SubItems(4).Text
                callLogCollection.CallLogCollection.Add(callLog)
            End If
        Next

        Return callLogCollection

    End Function

    ''' <summary>
    ''' When the create permission is missing, a security dialog is shown and the cell reverts.
    ''' Setting the tag to an empty string turns the add row into a real record.
    ''' </summary>
    Public Sub CreateUser(ByVal SubItem As ListViewItem, ByVal SubItemIndex As Integer, ByVal PreviousSelection As String)
        If DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.User_Create) = True Then
            Dim frmNewUser As New frmAddUserLimited
            Dim returnDialog As DialogResult = frmNewUser.ShowDialog()
            If returnDialog = Windows.Forms.DialogResult.OK Then
                SubItem.SubItems(SubItemIndex).Text = frmNewUser.CurrentUser.User_Name
                ' Dropping the gray marks the cell as holding a value, so retrieval will read the
                ' new name.
                SubItem.SubItems(SubItemIndex).ForeColor = Nothing
                SubItem.Tag = ""
            Else
                ' Puts the cell's earlier text back, so a cancelled dialog leaves it as it was
                ' before the command was picked.
                SubItem.SubItems(SubItemIndex).Text = PreviousSelection
            End If
        Else
            Dim denied As New frmSecurityDialog
            denied.ShowDialog()
            SubItem.SubItems(SubItemIndex).Text = PreviousSelection
        End If
    End Sub
    ''' <summary>
    ''' UserType filters the browser: all users for requesters, technicians or all users for
    ''' representatives. Although multi-select is on, only the first selected user is used.
    ''' </summary>
    Public Sub LookUpUser(ByVal SubItem As ListViewItem, ByVal UserType As TheUserType, ByVal SubItemIndex As Integer, ByVal PreviousSelection As String)
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim frmLookUp As New frmObjectBrowser
            frmLookUp.CurrentBrowseMode = TheObjectType.User

            frmLookUp.CurrentSideBarMode = TheCurrentSideBarMode.None
            frmLookUp.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            frmLookUp.CurrentUserTypeFilter = UserType
            Dim returnDialog As DialogResult = frmLookUp.ShowDialog()
            If returnDialog = Windows.Forms.DialogResult.OK Then

                ' Exit Try jumps past End Try, so the cursor below is still reset.
                If frmLookUp.CurrentSelectedItems Is Nothing Then SubItem.SubItems(SubItemIndex).Text = PreviousSelection : Exit Try
                Dim selectedUser As User = frmLookUp.CurrentSelectedItems(0)
                SubItem.SubItems(SubItemIndex).Text = selectedUser.User_Name
                SubItem.SubItems(SubItemIndex).ForeColor = Nothing
                SubItem.Tag = ""
            Else
                SubItem.SubItems(SubItemIndex).Text = PreviousSelection
            End If
        Catch ex As Exception
            ' Any failure in the lookup reverts the cell, and because the exception is swallowed
            ' the cursor reset below still runs.
            SubItem.SubItems(SubItemIndex).Text = PreviousSelection
        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub WorkOrderCallLog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RenderComboControlInfo()
        ' Guards against a second add row if rows were already rendered before the control loaded.
        If AddRecordExists() Then Exit Sub
        RenderAddRecord()
    End Sub

    Private Sub lstCallLog_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstCallLog.KeyUp
        ' Both Delete and Backspace remove rows, after a confirmation whose default button is No.
        If e.KeyCode() = Keys.Delete Or e.KeyCode = Keys.Back Then
            If lstCallLog.SelectedItems.Count > 0 Then
                Dim returnDialog As DialogResult = MessageBox.Show("Are you sure you'd like to delete the seleced item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                If returnDialog = Windows.Forms.DialogResult.Yes Then
                    Dim itemsToDelete As New ArrayList
                    For Each subItem As ListViewItem In lstCallLog.SelectedItems()
                        ' The add row is never deleted, so a blank entry stays available.
                        If Not subItem.Tag = NEW_RECORD Then
                            itemsToDelete.Add(subItem)
                        End If
                    Next
                    ' Rows are removed in a second pass because removing them while enumerating
                    ' SelectedItems would change that collection mid-loop.
                    For Each subItem As ListViewItem In itemsToDelete
                        subItem.Remove()
                    Next
                End If
            End If
        End If
    End Sub

    Private Sub lstCallLog_OnItemChanged(ByVal ListViewItem As System.Windows.Forms.ListViewItem) Handles lstCallLog.OnItemChanged
        ' Clearing the tag makes an edited add row count as a real record, so the check below then
        ' appends a new add row.
        ListViewItem.Tag = Nothing
        If Not AddRecordExists() Then RenderAddRecord()
        RaiseEvent OnChanged()

    End Sub

    Private Sub lstCallLog_OnItemSelectedChanged(ByVal SubItem As System.Windows.Forms.ListViewItem, ByVal SelectedText As String, ByVal PreviousSelection As String) Handles lstCallLog.OnItemSelectedChanged
        ' Any other picked text is an ordinary value and falls through to the add-row check and
        ' the change event.
        Select Case SelectedText
            Case REQUESTER_SELECT
                LookUpUser(SubItem, TheUserType.AllUsers, 0, PreviousSelection)
            Case REQUESTER_CREATE
                CreateUser(SubItem, 0, PreviousSelection)
            Case REP_SELECT
                LookUpUser(SubItem, TheUserType.Technician, 1, PreviousSelection)
            Case REP_SELECT_ALL
                LookUpUser(SubItem, TheUserType.AllUsers, 1, PreviousSelection)
            Case REP_CREATE
                CreateUser(SubItem, 1, PreviousSelection)

        End Select

        If Not AddRecordExists() Then RenderAddRecord()
        RaiseEvent OnChanged()

    End Sub

    Private Sub lstCallLog_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub lstCallLog_SelectedIndexChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCallLog.SelectedIndexChanged

    End Sub
End Class
