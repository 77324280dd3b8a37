''' <summary>
''' A properties dialog for one folder: it shows the folder's name, path, type, item count and
''' creation date, and edits its permission list, its standard or restricted mode and its name. The
''' constructor assigns CurrentFolder, whose setter fills every control; each permission row is a
''' MagnoListBoxItem whose Tag holds the entry it displays. Add, edit, remove and checkbox changes
''' set CurrentPermissionChangesMade, which enables Apply. ApplyChanges then writes the list back to
''' the folder, and optionally to its subfolders, before renaming and saving the folder and updating
''' its tree node. On close the form removes itself from the main form's list of open property
''' windows.
''' </summary>
Public Class frmFolderProperties
	Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code " 

	''' <summary>
	''' InitializeComponent must run before CurrentFolder is assigned, because the CurrentFolder
	''' setter writes straight into the controls. Node is the tree node whose Text and Tag are
	''' refreshed after a successful save.
	''' </summary>
	Public Sub New(ByVal Folder As DranoTro.Components.Folder, _
	ByVal Node As TreeNode)
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		CurrentFolder = Folder
		CurrentNode = Node
	End Sub

#End Region

#Region " Properties " 
	Public Property CurrentFolder() As DranoTro.Components.Folder
		Get
			Return xCurrentFolder
		End Get
		Set(ByVal Value As DranoTro.Components.Folder)
			Dim loopThrough As DranoTro.Components.FolderPermissionEntry

			xCurrentFolder = Value


			txtFolderName.Text = Value.FolderName
			txtFolderPath.Text = Value.Path

			' Only Folder and WorkOrders show an item count; the other types leave
			' txtFolderContains empty, which hides the Contains line below. WorkOrders folders
			' also cannot be renamed here.
			Select Case CurrentFolder.FolderType
                Case TheFolderType.Folder
                    txtFolderType.Text = "File Folder"
                    txtFolderContains.Text = CStr(Value.GetFolderSubRecordCount) & " Item(s)"
                Case TheFolderType.WorkOrders
                    txtFolderType.Text = "Work Orders"
                    txtFolderName.ReadOnly = True
                    txtFolderContains.Text = CStr(Value.GetFolderSubRecordCount) & " Item(s)"
                Case TheFolderType.Users
                    txtFolderType.Text = "Users Folder"
                Case TheFolderType.Asset
                    txtFolderType.Text = "Assets Folder"
                Case TheFolderType.Company
                    txtFolderType.Text = "Companies Folder"
                Case TheFolderType.KnowledgeBase
                    txtFolderType.Text = "Knowledge Base Folder"
			End Select
			' The Contains: line, hidden by the designer, shows for the folder types counted above.
			Label6.Visible = txtFolderContains.Text <> ""
			txtFolderContains.Visible = txtFolderContains.Text <> ""

            ' Mirrors a session-wide flag, inverted. ApplyChanges writes it back only when
            ' permission changes were flagged.
            chkEnableFolderPermission.Checked = Not DranoTro.Session.Server.CurrentSession.DisableFolderRestrictions

			' Date.MinValue marks a folder with no recorded creation date.
			If Value.FolderDateCreated = Date.MinValue Then
				txtFolderDate.Text = "Not Available"
			Else
				txtFolderDate.Text = Value.FolderDateCreated.ToLongDateString
			End If

			' Setting either checkbox fires its CheckedChanged handler, which enables or disables
			' pnlRestricted and marks changes as made. The Load handler later clears that flag.
			Select Case Value.FolderIsRestricted
				Case False
                    chkStandardFolder.Checked = True
				Case True
					chkRestrictedFolder.Checked = True
			End Select

			' The list is cleared first so that assigning a folder again does not append duplicate
			' rows.
			lstPermissions.Items.Clear()

			For Each loopThrough In Value.FolderPermissionEntries
				AddEntryToListView(loopThrough)
			Next
		End Set
	End Property

	Public Property CurrentNode() As TreeNode
		Get
			Return xCurrentNode
		End Get
		Set(ByVal Value As TreeNode)
			xCurrentNode = Value
		End Set
	End Property

	''' <summary>
	''' The setter also drives the Apply button, so the button's state always follows the flag
	''' whenever the flag is assigned.
	''' </summary>
	Public Property CurrentPermissionChangesMade() As Boolean
		Get
			Return xCurrentPermissionChangesMade
		End Get
		Set(ByVal Value As Boolean)
			xCurrentPermissionChangesMade = Value
			btnApply.Enabled = Value
		End Set
	End Property

#End Region

#Region " Methods "
	Public Sub PaintForm()
		tbGeneral.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
		tbPermissions.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
		txtFolderContains.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
		txtFolderDate.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
		txtFolderPath.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
		txtFolderType.BackColor = ColorScheme.modColorScheme.Color_TabBackColor
	End Sub

    ''' <summary>
    ''' Builds the row text as the user, then "|", then a sentence listing the granted rights in the
    ''' fixed order Delete, Modify, Read, List, Write. For example, Read and Write alone give
    ''' "User|Read and Write Permission Granted", and Delete, Read and Write give "User|Delete,
    ''' Read, and Write Permission Granted".
    ''' </summary>
    Public Function GeneratePermissionString(ByVal FolderPermissionEntry As DranoTro.Components.FolderPermissionEntry)
        Dim permissionString As String
        Dim toShow As New ArrayList

        With FolderPermissionEntry
            If .Delete = True Then
                toShow.Add("Delete")
            End If
            If .Modify = True Then
                toShow.Add("Modify")
            End If
            If .Read = True Then
                toShow.Add("Read")
            End If
            If .ListContents = True Then
                toShow.Add("List")
            End If
            If .Write = True Then
                toShow.Add("Write")
            End If
        End With

        Select Case toShow.Count
            Case 5
                permissionString = CStr(toShow(0)) + ", " + CStr(toShow(1)) + ", " + CStr(toShow(2)) + ", " + CStr(toShow(3)) + ", and " + CStr(toShow(4)) + " Permission Granted"
            Case 4
                permissionString = CStr(toShow(0)) + ", " + CStr(toShow(1)) + ", " + CStr(toShow(2)) + ", and " + CStr(toShow(3)) + " Permission Granted"
            Case 3
                permissionString = CStr(toShow(0)) + ", " + CStr(toShow(1)) + ", and " + CStr(toShow(2)) + " Permission Granted"
            Case 2
                permissionString = CStr(toShow(0)) + " and " + CStr(toShow(1)) + " Permission Granted"
            Case 1
                permissionString = CStr(toShow(0)) + " Permission Granted"
            Case 0
                permissionString = "No Permissions Granted"
        End Select

        Return FolderPermissionEntry.User + "|" + permissionString
    End Function

    ''' <summary>
    ''' The entry object travels in the item's Tag; ChangeFolderPermissions later reads every field
    ''' back from that Tag.
    ''' </summary>
    Public Sub AddEntryToListView(ByVal FolderPermissionEntry As DranoTro.Components.FolderPermissionEntry)
        lstPermissions.Items.Add(New FendeTix.MagnoListBoxItem(GeneratePermissionString(FolderPermissionEntry), FolderPermissionEntry))
    End Sub

    ''' <summary>
    ''' Updates the existing row in place, so its position in the list is kept.
    ''' </summary>
    Public Sub EditEntryToListView(ByVal MagnoListBoxItem As FendeTix.MagnoListBoxItem, ByVal FolderPermissionEntry As DranoTro.Components.FolderPermissionEntry)
        MagnoListBoxItem.Tag = FolderPermissionEntry
        MagnoListBoxItem.Text = GeneratePermissionString(FolderPermissionEntry)
    End Sub

	''' <summary>
	''' The success flag starts false, so every early exit or failure leaves it false, and the OK
	''' button then keeps the dialog open.
	''' </summary>
	Public Sub ApplyChanges()
		Dim RequestResponse As TheRequestResponse
		xLastApplySucceeded = False

		If CurrentPermissionChangesMade = True Then
			' A folder with child folders asks whether to apply the list to the folder alone or to
			' the whole subtree. Choosing Cancel returns before anything is saved, including the
			' rename.
			If CurrentFolder.Folders(True, False).Count > 0 Then
				Dim frmCopy As New frmApplyChanges
				With frmCopy
					.lblDirectory.Text = txtFolderPath.Text
					.ShowDialog()

					Select Case .ReturnResult
						Case TheReturnResult.Cancel
							Exit Sub
						Case TheReturnResult.FolderAndSubfolders
							ChangeFolderPermissionsSubfolders(CurrentFolder)
						Case TheReturnResult.FolderOnly
							ChangeFolderPermissions(CurrentFolder)
					End Select

				End With

			Else
				ChangeFolderPermissions(CurrentFolder)
			End If

            ' Written only after the permission save path has run, and only when permission
            ' changes were flagged.
            DranoTro.Session.Server.CurrentSession.DisableFolderRestrictions = Not chkEnableFolderPermission.Checked

		End If

		' The rename and save run on every apply, even when only permissions changed. The tree
		' node and the text fields are refreshed from the folder afterwards, so they show the name
		' and path the folder actually holds.
		RequestResponse = DranoTro.Components.FolderManagement.Folder_Rename(CurrentFolder, txtFolderName.Text)
		If RequestResponse = TheRequestResponse.[True] Then
            Dim sqlresponse As TheRequestResponse = DranoTro.Components.FolderManagement.Folder_Save(CurrentFolder)
			If sqlresponse = TheRequestResponse.[True] Then
				CurrentNode.Text = txtFolderName.Text
				CurrentNode.Tag = CurrentFolder

				txtFolderName.Text = CurrentFolder.FolderName
				txtFolderPath.Text = CurrentFolder.Path

				btnApply.Enabled = False
				CurrentPermissionChangesMade = False
				xLastApplySucceeded = True
			Else
                MessageBox.Show(dtFunctions.ErrorGenerator(sqlresponse), _
                  Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
			End If
		Else
            MessageBox.Show(dtFunctions.ErrorGenerator(RequestResponse), _
            Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
		End If
	End Sub

	''' <summary>
	''' Replaces the folder's entries wholesale. The existing collection is cleared, and a new entry
	''' is built from each row's Tag, so the folder never holds the list's own objects. The
	''' restricted flag comes from chkRestrictedFolder.
	''' </summary>
	Public Sub ChangeFolderPermissions(ByVal Folder As DranoTro.Components.Folder)
        Dim loopThrough As MagnoListBoxItem
        Dim sqlResponse As TheRequestResponse
		Cursor.Current = Cursors.WaitCursor

		Folder.FolderIsRestricted = chkRestrictedFolder.Checked

		Folder.FolderPermissionEntries.Clear(Folder)

        For Each loopThrough In lstPermissions.Items
            Dim permissionEntry As New DranoTro.Components.FolderPermissionEntry
            permissionEntry.User = loopThrough.Tag.User
            permissionEntry.Delete = loopThrough.Tag.Delete
            permissionEntry.Modify = loopThrough.Tag.Modify
            permissionEntry.Read = loopThrough.Tag.Read
            permissionEntry.Write = loopThrough.Tag.Write
            permissionEntry.ListContents = loopThrough.Tag.ListContents
            permissionEntry.Type = loopThrough.Tag.Type
            permissionEntry.ViewInHierarchy = loopThrough.Tag.ViewInHierarchy
            Folder.FolderPermissionEntries.Add(permissionEntry, Folder)
        Next loopThrough

        ' A failed save is reported, but the method does not stop, so a subtree apply continues
        ' with the next folder.
        sqlResponse = Folder.Save()
        If sqlResponse <> TheRequestResponse.[True] Then MessageBox.Show(dtFunctions.ErrorGenerator(sqlResponse), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)

		Cursor.Current = Cursors.Default
	End Sub

	''' <summary>
	''' Walks the tree depth-first, parent before children. Each folder receives the same entry list
	''' and restricted flag. DoEvents lets the UI process pending messages between folders.
	''' </summary>
	Public Sub ChangeFolderPermissionsSubfolders(ByVal Folder As DranoTro.Components.Folder)
		Dim loopThrough As DranoTro.Components.Folder

		Application.DoEvents()

		ChangeFolderPermissions(Folder)

		For Each loopThrough In Folder.Folders(False, False)
			ChangeFolderPermissionsSubfolders(loopThrough)
		Next loopThrough
	End Sub
#End Region

#Region " Events "
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Cursor.Current = Cursors.WaitCursor

		ApplyChanges()
		' On failure the dialog stays open so the user can correct the input and try again.
		If xLastApplySucceeded Then Me.Close()

		Cursor.Current = Cursors.Default
	End Sub

	''' <summary>
	''' Apply keeps the dialog open and, on success, greys out until something changes again.
	''' </summary>
	Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
		Cursor.Current = Cursors.WaitCursor

		ApplyChanges()
		If xLastApplySucceeded Then
			btnApply.Enabled = False
			CurrentPermissionChangesMade = False
		End If

		Cursor.Current = Cursors.Default
	End Sub

    Public Sub AddPermissionEntry()
        Cursor.Current = Cursors.WaitCursor
        Dim permissionEntryAddEditForm As New frmPermissionAddEdit
        Dim permissionEntry As DranoTro.Components.FolderPermissionEntry

        Select Case permissionEntryAddEditForm.ShowDialog()
            Case System.Windows.Forms.DialogResult.OK
                permissionEntry = permissionEntryAddEditForm.FolderPermissionEntry
                If permissionEntry Is Nothing = False Then
                    AddEntryToListView(permissionEntry)
                End If
                CurrentPermissionChangesMade = True
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    Public Sub EditPermissionEntry()
        Cursor.Current = Cursors.WaitCursor
        If lstPermissions.SelectedItems.Count = 1 Then
            Dim permissionEntryAddEditForm As New frmPermissionAddEdit
            Dim permissionEntry As DranoTro.Components.FolderPermissionEntry

            permissionEntryAddEditForm.FolderPermissionEntry = CType(lstPermissions.SelectedItem, MagnoListBoxItem).Tag
            Select Case permissionEntryAddEditForm.ShowDialog()
                Case System.Windows.Forms.DialogResult.OK
                    permissionEntry = permissionEntryAddEditForm.FolderPermissionEntry
                    If permissionEntry Is Nothing = False Then
                        EditEntryToListView(lstPermissions.SelectedItem, permissionEntry)
                    End If
                    CurrentPermissionChangesMade = True
            End Select
            lstPermissions.Refresh()
        End If
        Cursor.Current = Cursors.Default
    End Sub

	Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        AddPermissionEntry()
	End Sub

	Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditPermissionEntry()
	End Sub

	Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
		If lstPermissions.SelectedItems.Count > 0 Then
			' Removes only SelectedItem, the current item, even when more than one row is
			' selected.
			lstPermissions.Items.Remove(lstPermissions.SelectedItem)
			CurrentPermissionChangesMade = True
		End If
	End Sub

	''' <summary>
	''' Edit and Remove are usable only while a row is selected.
	''' </summary>
	Private Sub lstPermissions_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPermissions.SelectedIndexChanged
		Dim SelectedCount As Integer = lstPermissions.SelectedItems.Count

		If SelectedCount = 0 Then
			btnRemove.Enabled = False
			btnEdit.Enabled = False
		Else
			btnRemove.Enabled = True
			btnEdit.Enabled = True
		End If
	End Sub

	''' <summary>
	''' Deregisters this window from the main form's list of open property windows.
	''' </summary>
	Private Sub frmFolderProperties_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        DranoTro.Forms.modForms.frmMain.pnlFolders.WindowsList_Properties.Remove(Me)
	End Sub

	''' <summary>
	''' pnlRestricted is enabled only in restricted mode. Both checkbox handlers count a toggle as a
	''' permission change.
	''' </summary>
	Private Sub chkStandardFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStandardFolder.CheckedChanged
		pnlRestricted.Enabled = Not chkStandardFolder.Checked
		CurrentPermissionChangesMade = True
	End Sub

	Private Sub chkRestrictedFolder_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkRestrictedFolder.CheckedChanged
		pnlRestricted.Enabled = chkRestrictedFolder.Checked
		CurrentPermissionChangesMade = True
	End Sub

	Private Sub lstPermissions_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPermissions.DoubleClick
        EditPermissionEntry()
	End Sub

	Private Sub frmFolderProperties_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		Application.DoEvents()
	End Sub

	''' <summary>
	''' The flag and the button are reset here because the constructor's control updates have
	''' already fired the change handlers and marked the form as edited.
	''' </summary>
	Private Sub frmFolderProperties_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		PaintForm()
		CurrentPermissionChangesMade = False
		btnApply.Enabled = False
	End Sub

	''' <summary>
	''' Colours are reapplied on every paint, so a changed colour scheme shows without reopening the
	''' form.
	''' </summary>
	Private Sub frmFolderProperties_Paint(ByVal sender As Object, ByVal pe As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
		PaintForm()
	End Sub

	''' <summary>
	''' This enables Apply without setting CurrentPermissionChangesMade, so a rename-only apply
	''' skips the permission save.
	''' </summary>
	Private Sub txtFolderName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFolderName.TextChanged
		btnApply.Enabled = True
	End Sub


	''' <summary>
	''' Disabling folder permissions also disables the whole permissions group.
	''' </summary>
	Private Sub chkEnableFolderPermission_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableFolderPermission.CheckedChanged
		CurrentPermissionChangesMade = True
		btnApply.Enabled = True
		grpPermissions.Enabled = chkEnableFolderPermission.Checked
	End Sub
#End Region

	Private xCurrentFolder As DranoTro.Components.Folder
	Private xCurrentNode As TreeNode
	Private xCurrentPermissionChangesMade As Boolean = False
	''' <summary>
	''' Set only by ApplyChanges and read by the OK and Apply handlers right after it returns.
	''' </summary>
	Private xLastApplySucceeded As Boolean = False


End Class
