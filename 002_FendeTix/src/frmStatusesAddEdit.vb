' Lets the user edit the shared list of work-order statuses through a working copy held in the
' list view. Load copies Collection.WorkOrderStatuses into lstStatus. Add and remove change only
' the list view, so Cancel leaves the shared list as it was. OK clears the shared list, refills it
' from the list view in display order and calls ChangeNotSaved.
Imports FendeTix.DranoTro.Organization.modOrganization

Public Class frmStatusesAddEdit

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#Region " Private Methods "

    ''' <summary>
    ''' Appends without clearing lstStatus first, so calling it again would list every status twice.
    ''' </summary>
    Public Sub RetrieveStatuses()
        Dim strStatus As String
        ' Loop through the statuses and add each one to the listview
        For Each strStatus In Collection.WorkOrderStatuses
            Me.lstStatus.Items.Add(strStatus)
        Next
    End Sub
#End Region

#Region " Control Event Procedures "

    Private Sub frmStatusesAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me)
        ' Get data and add to listview
        RetrieveStatuses()
    End Sub

    Private Sub txtSatus_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSatus.Enter
        ' While the text box has focus, pressing Enter triggers Add instead of OK, and the Leave
        ' handler restores OK as the default.
        Me.AcceptButton = Me.btnStatusAdd
    End Sub

    Private Sub txtSatus_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSatus.Leave
        Me.AcceptButton = Me.btnOK
    End Sub

    Private Sub btnStatusRemoveAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStatusRemoveAll.Click
        Cursor.Current = Cursors.WaitCursor
        ' Confirm the user wants to remove
        Dim ans As DialogResult = MessageBox.Show("Are you sure you'd like to remove" & _
            " all statuses?  Doing so may affect data-integrity adversely.", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only the list view is cleared here; the shared list is emptied only when OK is pressed.
        If ans = DialogResult.Yes Then Me.lstStatus.Items.Clear()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstStatus_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstStatus.SelectedIndexChanged
        ' Remove acts on a single item, so it is enabled only when exactly one status is selected,
        ' and disabled for zero or several.
        If Me.lstStatus.SelectedItems.Count = 1 Then
            Me.btnStatusRemove.Enabled = True
        Else
            Me.btnStatusRemove.Enabled = False
        End If
    End Sub

    Private Sub btnStatusAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStatusAdd.Click
        ' Just add the item, and clear the text box
        If Me.txtSatus.Text.Trim() <> "" Then Me.lstStatus.Items.Add(Me.txtSatus.Text)
        ' The Add above skips blank or whitespace-only text but stores accepted text untrimmed and
        ' does not check for duplicates; clearing and refocusing lets the next status be typed
        ' straight away.
        Me.txtSatus.Text = ""
        Me.txtSatus.Select()
    End Sub

    Private Sub btnStatusRemove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStatusRemove.Click
        Cursor.Current = Cursors.WaitCursor
        ' Confirm that you want to remove that status
        If Me.lstStatus.SelectedItems.Count = 1 Then
            Dim ans As DialogResult = MessageBox.Show("Are you sure you'd like to remove" & _
                " the selected status?  Doing so may affect data-integrity adversely.", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If ans = DialogResult.Yes Then Me.lstStatus.SelectedItems(0).Remove()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Only the result is set, because the shared list was never changed and nothing needs
        ' undoing.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor.Current = Cursors.WaitCursor
        Collection.WorkOrderStatuses.Clear()
        ' Remove all statuses, and add the ones remaining
        Dim i As Integer
        For i = 0 To Me.lstStatus.Items.Count - 1
            ' Each item's Text is the status string, and the list view's order becomes the
            ' collection's order.
            Collection.WorkOrderStatuses.Add(Me.lstStatus.Items(i).Text)
        Next
        ChangeNotSaved()
        Me.DialogResult = DialogResult.OK
        Cursor.Current = Cursors.Default
    End Sub

#End Region

End Class
