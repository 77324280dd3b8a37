''' <summary>
''' Edits the Send To folder list and the recent-items menu settings stored in
''' DranoTro.Settings.ModSettings. On load the form copies the stored list, both enable flags and
''' the recent-entry count into its controls, and OK writes them back. Cancel closes without saving.
''' On every close the Closing handler rebuilds the main form's Send To and recent work orders menus
''' from the settings as they are then stored, so a cancelled session simply redraws the old menus.
''' </summary>
Public Class frmConfigMenus

    Sub New()
        InitializeComponent()
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    ''' <summary>
    ''' Called from both Load and Paint, so the background picks up the current color scheme each
    ''' time the form repaints.
    ''' </summary>
    Sub PaintForm()
        Me.BackColor = FendeTix.ColorScheme.Color_TabBackColor
    End Sub

    Private Sub frmConfigSendTo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PaintForm()
        For Each ThisItem As String In DranoTro.Settings.ModSettings.SendToItems
            Me.lstItems.Items.Add(ThisItem)
        Next

        chkEnableRecentItems.Checked = DranoTro.Settings.ModSettings.EnableRecentMenuItems
        chkEnableSendTo.Checked = DranoTro.Settings.ModSettings.EnableSendTo
        ' A stored count that is not numeric is shown as the default 4.
        If IsNumeric(DranoTro.Settings.ModSettings.RecentEntries) = True Then
            Me.txtRecentItems.Text = DranoTro.Settings.ModSettings.RecentEntries
        Else
            Me.txtRecentItems.Text = 4
        End If
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Cursor.Current = Cursors.WaitCursor
        Try
            ' The dialog includes files as well as folders. ReturnDirectory is preset before
            ' showing and, after OK, holds the chosen path. That path is appended with no
            ' duplicate check.
            Using newItem As frmBrowseForFolder = New frmBrowseForFolder(TheFolderRetrievalMode.IncludeFiles)
                newItem.ReturnDirectory = "\Work Orders"
                newItem.lblMain.Text = "Select a Send To folder..."
                Dim _diagresult As DialogResult = newItem.ShowDialog()
                If _diagresult = Windows.Forms.DialogResult.OK Then
                    lstItems.Items.Add(newItem.ReturnDirectory)
                End If
            End Using
        Catch ex As Exception
            ' No exception is rethrown, so the cursor reset below runs whether or not the dialog
            ' failed.
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1)
        End Try


        Cursor.Current = Cursors.Default
    End Sub

    Private Sub frmConfigSendTo_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        PaintForm()
    End Sub

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        Cursor.Current = Cursors.WaitCursor
        ' Removes only when exactly one item is selected. With none or several selected, nothing
        ' happens.
        If lstItems.SelectedItems.Count = 1 Then
            lstItems.SelectedItems(0).Remove()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' Selection counts above one match no case, so the button keeps its previous state.
        Select Case lstItems.SelectedItems.Count
            Case 0
                btnRemove.Enabled = False
            Case 1
                btnRemove.Enabled = True
        End Select
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Clearing and re-adding in list order makes the stored list mirror the list view exactly,
        ' including removals.
        DranoTro.Settings.ModSettings.SendToItems.Clear()

        For Each ThisItem As ListViewItem In lstItems.Items
            DranoTro.Settings.ModSettings.SendToItems.Add(ThisItem.Text)
        Next

        DranoTro.Settings.ModSettings.EnableRecentMenuItems = chkEnableRecentItems.Checked
        DranoTro.Settings.ModSettings.EnableSendTo = chkEnableSendTo.Checked
        ' Text that is not numeric saves 4. Decimal text passes IsNumeric and is rounded by CInt,
        ' so "3.7" saves 4.
        If IsNumeric(txtRecentItems.Text) Then
            DranoTro.Settings.ModSettings.RecentEntries = CInt(txtRecentItems.Text)
        Else
            DranoTro.Settings.ModSettings.RecentEntries = 4
        End If

        Me.Close()
    End Sub

    Private Sub frmConfigMenus_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        DranoTro.Forms.modForms.frmMain.RenderSendToMenu()
        DranoTro.Management.RecentItems.ModRecentItems.RecentItems_Populate(DranoTro.Forms.modForms.frmMain.mnuRecentWorkOrders)
    End Sub

    Private Sub chkEnableRecentItems_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableRecentItems.CheckedChanged
        lblMaxEntries.Enabled = chkEnableRecentItems.Checked
        txtRecentItems.Enabled = chkEnableRecentItems.Checked
    End Sub

    Private Sub chkEnableSendTo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableSendTo.CheckedChanged
        pnlSendTo.Enabled = chkEnableSendTo.Checked
    End Sub
End Class
