''' <summary>
''' Lets the user edit the exclusion list kept in the plugin's shared static
''' Settings.AdExcludedItems collection, shown as rows in lstItems. On load the form positions
''' itself and copies every stored entry into the list view. The add, remove and clear handlers each
''' change the shared collection under its SyncRoot lock first, then make the same change to the
''' view, so both keep the same entries. The remove button is enabled only while a row is selected.
''' </summary>
Public Class frmExcludedUsers
    Public Property CurrentPlugin As DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration
    Public Sub RenderItems()
        ' Rows are appended without clearing the view first, so a second call would show each
        ' entry twice.
        For Each item As String In DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems
            Me.lstItems.Items.Add(item)
        Next
    End Sub

    Private Sub frmExcludedUsers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        RenderItems()
    End Sub

    Private Sub btnUserExclude_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserExclude.Click
        ' Whitespace-only input is rejected, but the duplicate check and the stored value use the
        ' untrimmed text, so "bob" and " bob" count as different entries.
        If Me.txtItem.Text.Trim().Length = 0 OrElse DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.Contains(Me.txtItem.Text) Then Exit Sub
        Cursor.Current = Cursors.WaitCursor
        ' Locking SyncRoot serializes this change with any other code that locks the same
        ' collection.
        SyncLock DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.SyncRoot
            DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.Add(Me.txtItem.Text)
        End SyncLock
        Dim objItem As New ListViewItem(Me.txtItem.Text)
        Me.lstItems.Items.Add(objItem)
        ' Selecting the new row raises SelectedIndexChanged, which enables the remove button.
        objItem.Selected = True
        Me.txtItem.Clear()
        Me.txtItem.Select()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        If Me.lstItems.SelectedItems.Count = 0 Then
            Me.btnUserRemove.Enabled = False
        Else
            Me.btnUserRemove.Enabled = True
        End If
    End Sub

    Private Sub btnUserRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserRemove.Click
        Cursor.Current = Cursors.WaitCursor
        ' The removal runs only when exactly one row is selected.
        If Me.lstItems.SelectedItems.Count = 1 Then
            Dim varResult As DialogResult = MessageBox.Show("Are you sure you'd like remove the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If varResult = Windows.Forms.DialogResult.Yes Then
                SyncLock DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.SyncRoot
                    ' The stored entry is removed by the row's text before the row itself goes.
                    DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.Remove(Me.lstItems.SelectedItems(0).Text)
                End SyncLock
                Me.lstItems.SelectedItems(0).Remove()
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnUserRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUserRemoveAll.Click
        Cursor.Current = Cursors.WaitCursor
        Dim varResult As DialogResult = MessageBox.Show("Are you sure you'd like to clear all items from this list?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
        ' Choosing No leaves both the collection and the view unchanged.
        Select Case varResult
            Case Windows.Forms.DialogResult.Yes
                SyncLock DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.SyncRoot
                    DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration.Settings.AdExcludedItems.Clear()
                End SyncLock
                Me.lstItems.Items.Clear()
            Case Windows.Forms.DialogResult.No
        End Select
        Cursor.Current = Cursors.Default
    End Sub
End Class
