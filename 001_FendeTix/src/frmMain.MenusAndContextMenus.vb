' Handles the main window's menu bar, the list and folder-tree context menus, the tab popup and
' the tray menu, and builds those menus on demand. Each context menu is rebuilt when it opens: a
' Popup handler calls a builder that clears a staging collection (mnuCtxtMenu, mnuCtxtTreeViewMenu
' or mnuCtxtTrayMenu), adds shared menu items chosen by the selection and folder type, and then
' assigns that collection to the visible menu. RenderUndo sets the Undo and Redo captions and
' enabled state from the head of the undo and redo lists, and the click handlers check Enabled
' again so shortcut keys cannot get past a disabled item. Most handlers place a dialog or a
' directory change between a wait cursor and the default cursor. The first tab of
' CenterDocumentContainer is treated as the list, and later tabs are read through their first
' child control.
Imports System.Security.Cryptography
Imports System.IO
Imports System.Xml.XPath
Imports System.Xml.Xsl
Imports System.Web.Services
Imports TD.SandDock
Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Analytics
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Controls
Imports FendeTix.DranoTro.DT_Globals
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.Interfaces
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Management.Settings
Imports FendeTix.DranoTro.RemoteAccess
Imports FendeTix.DranoTro.RemoteAccess.Service
Imports FendeTix.DranoTro.spelling

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region " Menus "

#Region " File "

#Region " Save User "

    ''' <summary>
    ''' Saves the user shown in the active tab by calling Edit(True) on its ctrlUser. The Enabled
    ''' test means a shortcut key does nothing while the menu item is disabled.
    ''' </summary>
    Private Sub mnuSaveUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveUser.Click
        If mnuSaveUser.Enabled Then

            'Prevents focus problems
            Application.DoEvents()

            Dim CurrentCtrlUser As ctrlUser

            ' Only the first child control of the active tab is checked, and any control other
            ' than a ctrlUser is ignored.
            If TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlUser Then
                CurrentCtrlUser = CType(CenterDocumentContainer.ActiveDocument.Controls.Item(0), ctrlUser)
                CurrentCtrlUser.Edit(True)
            End If

        End If
    End Sub

#End Region

#Region " Work Orders "

    ''' <summary>
    ''' Moves the list to the fixed "\Work Orders" path through the frmMain reference held in
    ''' modForms.
    ''' </summary>
    Private Sub mnuWorkOrders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWorkOrders.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        FendeTix.DranoTro.Forms.modForms.frmMain.SetCurrentDirectory("\Work Orders")

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Users "

    ''' <summary>
    ''' Moves the list to the fixed "\Users" path, in the same way as the Work Orders item.
    ''' </summary>
    Private Sub mnuUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUsers.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        FendeTix.DranoTro.Forms.modForms.frmMain.SetCurrentDirectory("\Users")

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Go To Folder "

    ''' <summary>
    ''' Opens the folder browser in directory-selection mode and changes directory only when it
    ''' returns OK. Cancel leaves the list where it was.
    ''' </summary>
    Private Sub mnuGoToFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuGoToFolder.Click
        'Prevents focus problems
        Application.DoEvents()

        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New frmBrowseForFolder(TheFolderRetrievalMode.SelectDirectories)
        MagoForm.lblMain.Text = "Go to Folder..."

        ' Seeding ReturnDirectory makes the browser start at the folder the list shows. The same
        ' property carries the chosen folder back after OK.
        MagoForm.ReturnDirectory = CurrentDirectory

        Select Case MagoForm.ShowDialog
            Case DialogResult.OK
                SetCurrentDirectory(MagoForm.ReturnDirectory)
        End Select

        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Recent "

    ''' <summary>
    ''' Empties the recent-folders list and then redraws the Recent menu, so the removed entries
    ''' disappear at once rather than at the next rebuild.
    ''' </summary>
    Private Sub mnuClearRecentDirectories_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuClearRecentDirectories.Click
        WindowList_RecentFolders.Clear()
        RenderRecentFoldersMenu()
    End Sub

#End Region

#End Region

#Region " Edit "

#Region " Favorites "

    ''' <summary>
    ''' Pumps pending window messages each time the main window becomes active.
    ''' </summary>
    Private Sub frmMain_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Activated
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Sets the caption and enabled state of Add Favorite each time Favorites opens. A positive tab
    ''' index means an item tab is active, while index 0 (the list) or -1 (not found) falls to the
    ''' search branch. For example, a work order open at tab index 2 gives an enabled "Add Item to
    ''' Favorites", and the list tab in Search mode gives "Add Search to Favorites".
    ''' </summary>
    Private Sub mnuFavorites_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuFavorites.DropDown
        If Array.IndexOf(CenterDocumentContainer.Documents, CenterDocumentContainer.ActiveDocument) > 0 Then
            ' A user tab cannot be bookmarked, so the item is shown disabled with the generic
            ' caption.
            If Not TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlUser Then
                mnuAddFavorite.Enabled = True
                mnuAddFavorite.Caption = "Add Item to Favorites"
            Else
                mnuAddFavorite.Enabled = False
                mnuAddFavorite.Caption = "Add to Favorites"
            End If

        Else
            ' On the list tab, only an active search can be bookmarked. Browsing a folder leaves
            ' the item disabled.
            If CurrentManagementMode = TheCurrentManagementMode.Search Then
                mnuAddFavorite.Enabled = True
                mnuAddFavorite.Caption = "Add Search to Favorites"
            Else
                mnuAddFavorite.Enabled = False
                mnuAddFavorite.Caption = "Add to Favorites"
            End If
        End If

        ' The saved favorites follow Add, Organize and the separator, as the settings hold them now.
        mnuFavorites.Items.RemoveRange(3, mnuFavorites.Items.Count - 3)
        ' Without the RemoveRange just above, each opening would append another copy of the saved
        ' favorites. With exactly three items the range is empty and nothing is removed.
        DranoTro.Management.Favorites.PopulateMenuItem(mnuFavorites, DranoTro.Settings.ModSettings.FavoritesFolder)
    End Sub

    ''' <summary>
    ''' Adds the open item tab, or the search shown in the list, to the favorites, as the drop-down
    ''' named it.
    ''' </summary>
    Private Sub mnuAddFavorite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAddFavorite.Click
        ' Enabled holds the state set the last time the drop-down opened, so a shortcut cannot add
        ' a favorite the menu would not allow.
        If Not mnuAddFavorite.Enabled Then Exit Sub
        Dim NewFavorite As New DranoTro.Management.Favorites.Favorite
        ' Uses the same tab test as the drop-down. An item tab stores its object type and ID, and
        ' the list tab stores the whole current search as ItemData.
        If Array.IndexOf(CenterDocumentContainer.Documents, CenterDocumentContainer.ActiveDocument) > 0 Then
            Dim Item As Control = CenterDocumentContainer.ActiveDocument.Controls.Item(0)
            ' Only work orders, assets and articles set a type and ID. Any other control leaves
            ' those at their defaults, while the caption is still taken from the tab text.
            If TypeOf Item Is ctrlWorkOrder Then
                NewFavorite.ItemType = TheObjectType.WorkOrder : NewFavorite.ItemID = CType(Item, ctrlWorkOrder).CurrentWorkOrderID
            ElseIf TypeOf Item Is ctrlAsset Then
                NewFavorite.ItemType = TheObjectType.Asset : NewFavorite.ItemID = CType(Item, ctrlAsset).CurrentAssetID
            ElseIf TypeOf Item Is ctrlArticle Then
                NewFavorite.ItemType = TheObjectType.KnowledgeBase : NewFavorite.ItemID = CType(Item, ctrlArticle).CurrentKBID
            End If
            NewFavorite.ItemCaption = CenterDocumentContainer.ActiveDocument.Text
        Else
            Dim Search As DranoTro.Components.Search = pnlFenraNor.MagnoSearchPanel.CurrentSearch
            ' With no current search there is nothing to store, so no favorite is added and the
            ' settings are not saved.
            If Search Is Nothing Then Exit Sub
            NewFavorite.ItemData = Search
            ' For example, the criteria "printer" in the folder "\Work Orders" gives the caption
            ' "printer (\Work Orders)".
            NewFavorite.ItemCaption = Search.Search_Criteria & " (" & Search.Search_Folder & ")"
        End If
        ' Adding to the settings' FavoritesFolder and saving at once makes the new entry appear
        ' the next time the drop-down rebuilds its list.
        DranoTro.Settings.ModSettings.FavoritesFolder.FolderItems.Add(NewFavorite)
        DranoTro.Settings.ModSettings.SaveSettings()
    End Sub

    ''' <summary>
    ''' Settings are saved after the organizer closes, whatever it returned, so changes made inside
    ''' it persist.
    ''' </summary>
    Private Sub mnuOrganizeFavorites_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOrganizeFavorites.Click
        Dim OrganizeFavorites As New frmFavoritesOrganize
        OrganizeFavorites.ShowDialog(Me)
        DranoTro.Settings.ModSettings.SaveSettings()
    End Sub

#End Region

#Region " Details "

    ''' <summary>
    ''' Reloads the list through GetItemsNow only when the column chooser returns OK, so that the
    ''' chosen details take effect.
    ''' </summary>
    Private Sub mnuDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDetails.Click

        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New frmChooseDetails
        Select Case MagoForm.ShowDialog
            Case DialogResult.OK : GetItemsNow()
        End Select

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Redo/Undo "

    ''' <summary>
    ''' Refreshes the Undo and Redo captions each time Edit opens, because they depend on the undo
    ''' lists and on the active tab at that moment.
    ''' </summary>
    Private Sub mnuEdit_DropDown(ByVal sender As Object, ByVal e As EventArgs) Handles mnuEdit.DropDown
        RenderUndo()
    End Sub

    ''' <summary>
    ''' Runs WorkOrder_Undo only if RenderUndo last enabled the item.
    ''' </summary>
    Private Sub mnuUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuUndo.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If mnuUndo.Enabled Then 'Make sure if the user uses CTRL+Z that they still cannot do an undo
            WorkOrder_Undo()
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Runs WorkOrder_Redo under the same Enabled guard that RenderUndo controls.
    ''' </summary>
    Private Sub mnuRedo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRedo.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If mnuRedo.Enabled Then 'Make sure if the user uses CTRL+Y that they still cannot do a redo
            WorkOrder_Redo()
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#End Region

#Region " Tools "

#Region " Import "

    ''' <summary>
    ''' Passes the import dialog the web service and the session's user name and password. After OK,
    ''' GetRefresh reloads the view so that imported records show.
    ''' </summary>
    Private Sub mnuImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImport.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If mnuImport.Enabled Then
            Dim MagoForm As New frmImport
            MagoForm.CurrentWebService = WebServicesLayer.Services.Service
            MagoForm.CurrentUsername = modCurrentSession.CurrentUser.User_Name
            MagoForm.CurrentPassword = modCurrentSession.CurrentUser.User_Password
            Select Case MagoForm.ShowDialog()
                Case DialogResult.OK : GetRefresh()
            End Select
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#End Region

#Region " ContextMenus "

    ''' <summary>
    ''' Appends item commands to mnuCtxtMenu without clearing it first, so the caller must clear it,
    ''' as EnableContextMenu does. The type of the list's current folder picks the set: public and
    ''' main folders get the full file-style commands, Users folders get security restrictions and
    ''' Delete, and any other type gets only Delete.
    ''' </summary>
    Public Sub EnableSelectedItemContextMenu()

        mnuOpenItem.Enabled = True

        mnuCtxtMenu.Items.Add(mnuOpenItem)
        mnuCtxtMenu.Items.Add(mnuPrintSelectedItem)
        mnuCtxtMenu.Items.Add(mnuBatchChange)

        If CurrentFolderHeader.Folder_Type = TheFolderType.PublicFolder Or CurrentFolderHeader.Folder_Type = TheFolderType.MainFolder Then
            mnuCtxtMenu.Items.Add(mnuOpenSelectedAs)
            ' The separator before Send To is added only while Send To is visible. Send To itself
            ' is added in either case.
            If mnuSendTo.Visible Then mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuSendTo)
            mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuCut)
            mnuCtxtMenu.Items.Add(mnuCopy)
            mnuCtxtMenu.Items.Add(mnuPaste)
            mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuDelete)
            mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuCopyToFolder)
            mnuCtxtMenu.Items.Add(mnuMoveToFolder)
            mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuProperties)
        ElseIf CurrentFolderHeader.Folder_Type = TheFolderType.Users Then
            mnuCtxtMenu.Items.Add(mnuChangeSecurityRestrictions)
            mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuDelete)
        Else
            mnuCtxtMenu.Items.Add(mnuSep)
            mnuCtxtMenu.Items.Add(mnuDelete)
        End If

    End Sub

    ''' <summary>
    ''' Menu for a single selected folder in the list: Open, then Folder Properties. Like the item
    ''' builder, it relies on the caller having cleared mnuCtxtMenu.
    ''' </summary>
    Public Sub EnableSelectedFolderContextMenu()
        mnuCtxtMenu.Items.Add(mnuOpenFolder)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuFolderProperties)
    End Sub

    ''' <summary>
    ''' Clears before adding, unlike the list builders, because no caller clears mnuCtxtTreeViewMenu
    ''' beforehand.
    ''' </summary>
    Public Sub EnableSelectedFolderTreeViewContextMenu()
        mnuCtxtTreeViewMenu.Items.Clear()
        mnuCtxtTreeViewMenu.Items.Add(mnuOpenFolderTreeView)
        mnuCtxtTreeViewMenu.Items.Add(mnuSep)
        mnuCtxtTreeViewMenu.Items.Add(mnuFolderPropertiesTreeView)
    End Sub

    ''' <summary>
    ''' This method clears and rebuilds the menu. It is also called from the tabs popup, whose items
    ''' then mirror mnuCtxtMenu.
    ''' </summary>
    Public Sub EnableDeSelectedItemContextMenu()

        ' This clear matters for the tabs popup, which calls this method directly without passing
        ' through EnableContextMenu.
        mnuCtxtMenu.Items.Clear()

        'Create the Undo/Redo Functionality
        RenderUndo()

        ' Open is disabled while nothing is selected, so mnuOpenItem_Click ignores the click.
        mnuOpenItem.Enabled = False

        ' The View submenu is created anew on each call and groups the toolbar, status bar, search
        ' and folders toggles.
        Dim ViewMenu As New MagnoBarItem
        ViewMenu.Caption = "&View"
        With ViewMenu
            .Items.Add(mnuEnableToolbar)

            .Items.Add(mnuEnableStatusbar)

            .Items.Add(mnuSep)

            .Items.Add(mnuSearch)

            .Items.Add(mnuFolders)
        End With

        mnuCtxtMenu.Items.Add(ViewMenu)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuArrangeBy)
        mnuCtxtMenu.Items.Add(mnuRefresh)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuCut)
        ' Cut and Copy need a selection, so they are disabled here. Paste keeps whatever state it
        ' already had.
        mnuCut.Enabled = False
        mnuCtxtMenu.Items.Add(mnuCopy)
        mnuCopy.Enabled = False
        mnuCtxtMenu.Items.Add(mnuPaste)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuUndo)
        mnuCtxtMenu.Items.Add(mnuRedo)
        mnuCtxtMenu.Items.Add(mnuSep)
        mnuCtxtMenu.Items.Add(mnuFolderProperties)
    End Sub

    ''' <summary>
    ''' Builds the list's menu from the number of selected items. With none it builds the background
    ''' menu. With one it builds the item or folder menu, depending on the tag. With more it builds
    ''' the item menu with the caption "Open Selected Items". CheckFeatures runs before the clear
    ''' and rebuild.
    ''' </summary>
    Public Sub EnableContextMenu()

        CheckFeatures()

        mnuCtxtMenu.Items.Clear()
        Select Case CenterListViewPanel.lstMain.SelectedItems.Count
            Case 0

                EnableDeSelectedItemContextMenu()
            Case 1

                ' A String tag marks an item. Otherwise the tag is read as an object array whose
                ' first element names the kind of entry.
                If TypeOf CenterListViewPanel.lstMain.SelectedItems(0).Tag Is String Then
                    mnuOpenItem.Caption = "&Open"
                    EnableSelectedItemContextMenu()
                Else

                    Dim CurrentFolderArray() As Object
                    CurrentFolderArray = CenterListViewPanel.lstMain.SelectedItems(0).Tag
                    ' For example, a tag whose first element is "File Folder" gets the folder
                    ' menu, and its element at index 2 is the path that mnuOpenFolder_Click opens.
                    If Not CurrentFolderArray(0) = "File Folder" Then
                        mnuOpenItem.Caption = "&Open"
                        EnableSelectedItemContextMenu()
                    Else
                        EnableSelectedFolderContextMenu()
                    End If

                End If

            Case Else
                mnuOpenItem.Caption = "&Open Selected Items"
                EnableSelectedItemContextMenu()
        End Select
        ' Hands the assembled items to MainContextMenu and attaches that menu to the list.
        MainContextMenu.Items = mnuCtxtMenu.Items
        CenterListViewPanel.lstMain.ContextMenu = MainContextMenu
    End Sub

    ''' <summary>
    ''' Stores the node under the pointer in CurrentSelectedNode, which the tree menu's click
    ''' handlers read for FullPath. A null node removes the menu, so empty space in the tree shows
    ''' none.
    ''' </summary>
    Public Sub EnableTreeViewContext(ByVal Node As TreeNode, ByVal Point As Point)
        If Not Node Is Nothing Then

            CurrentSelectedNode = Node

            EnableSelectedFolderTreeViewContextMenu()
            MainContextMenuTreeView.Items = mnuCtxtTreeViewMenu.Items
            pnlFenraNor.lstFolders.ContextMenu = MainContextMenuTreeView
        Else
            pnlFenraNor.lstFolders.ContextMenu = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Undo and Redo apply only while the list tab (CenterDocument) is active. On any other tab
    ''' both are disabled. Otherwise each caption names the operation type of element 0 of its list,
    ''' so an UndoItems list headed by a Delete gives an enabled "&amp;Undo Delete".
    ''' </summary>
    Public Sub RenderUndo()

        If CenterDocumentContainer.ActiveDocument Is CenterDocument Then

            Dim UndoItemsCount As Integer = CurrentUndoRedoItems.UndoItems.Count
            If UndoItemsCount = 0 Then
                mnuUndo.Enabled = False
                mnuUndo.Caption = "&Undo          "

            Else
                Dim TempUndoItem As UndoRedoItem = CurrentUndoRedoItems.UndoItems(0)
                ' An operation type other than Copy, Delete or Move matches no case, so the item
                ' keeps the caption and Enabled state it had before.
                Select Case TempUndoItem.UndoRedoOperationType
                    Case TheUndoRedoOperationType.Copy
                        mnuUndo.Enabled = True
                        mnuUndo.Caption = "&Undo Copy         "
                    Case TheUndoRedoOperationType.Delete
                        mnuUndo.Enabled = True
                        mnuUndo.Caption = "&Undo Delete       "
                    Case TheUndoRedoOperationType.Move
                        mnuUndo.Enabled = True
                        mnuUndo.Caption = "&Undo Move         "
                End Select
            End If

            Dim RedoItemsCount As Integer = CurrentUndoRedoItems.RedoItems.Count
            If RedoItemsCount = 0 Then
                mnuRedo.Enabled = False
                mnuRedo.Caption = "&Redo"

            Else
                Dim TempRedoItem As UndoRedoItem = CurrentUndoRedoItems.RedoItems(0)
                Select Case TempRedoItem.UndoRedoOperationType
                    Case TheUndoRedoOperationType.Copy
                        mnuRedo.Enabled = True
                        mnuRedo.Caption = "&Redo Copy         "
                    Case TheUndoRedoOperationType.Delete
                        mnuRedo.Enabled = True
                        mnuRedo.Caption = "&Redo Delete       "
                    Case TheUndoRedoOperationType.Move
                        mnuRedo.Enabled = True
                        mnuRedo.Caption = "&Redo Move         "
                End Select
            End If

        Else
            mnuUndo.Enabled = False
            mnuUndo.Caption = "&Undo          "
            mnuRedo.Enabled = False
            mnuRedo.Caption = "&Redo          "
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list's items each time the menu is about to show, so they match the current
    ''' selection.
    ''' </summary>
    Private Sub MainContextMenu_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles MainContextMenu.Popup
        EnableContextMenu()
    End Sub

#Region " Change Directory "

    ''' <summary>
    ''' Opens the selection through Item_Open. The Enabled test ignores the click when the
    ''' background menu has disabled Open.
    ''' </summary>
    Private Sub mnuOpenItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenItem.Click
        'Prevents focus problems
        Application.DoEvents()

        If mnuOpenItem.Enabled Then
            'Set the Cursor
            Cursor.Current = Cursors.WaitCursor

            FendeTix.DranoTro.Forms.modForms.frmMain.Item_Open()

            'Restore the Cursor
            Cursor.Current = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Resets CurrentDirectoryCreatedFrom to 0 and then opens the path held at index 2 of the
    ''' selected item's tag array. If nothing is selected or the tag is a String, the exception is
    ''' caught and the directory stays as it was.
    ''' </summary>
    Private Sub mnuOpenFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenFolder.Click

        Try

            FendeTix.DranoTro.Forms.modForms.frmMain.CurrentDirectoryCreatedFrom = 0

            Dim CurrentFolderArray() As Object
            CurrentFolderArray = CenterListViewPanel.lstMain.SelectedItems(0).Tag

            FendeTix.DranoTro.Forms.modForms.frmMain.SetCurrentDirectory(CurrentFolderArray(2))
        Catch ex As Exception

        End Try


    End Sub

#End Region

    Private Sub mnuFolderProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolderProperties.Click
        ViewProperties(Nothing)
    End Sub

#Region " Change User Security Restrictions "

    ''' <summary>
    ''' Loads the first selected user's policy through User_GetUser, passing the session credentials
    ''' and the item's text as the name to look up. With no selection, no user returned, or any
    ''' exception, it returns a new UserSecurityPolicy, and the cursor is restored in each of those
    ''' paths.
    ''' </summary>
    Public Function GetSelectedUsersSecurityPolicy() As UserSecurityPolicy
        Try
            If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then

                'Set the Cursor
                Cursor.Current = Cursors.WaitCursor

                Dim Username As String = modCurrentSession.CurrentUser.User_Name
                Dim Password As String = modCurrentSession.CurrentUser.User_Password
                ' Only the first selected item is read, even when several users are selected.
                Dim SelectedDirectory As String = CenterListViewPanel.lstMain.SelectedItems.Item(0).Text
                Dim TempRequestResponse As TheRequestResponse
                Dim TempUser As User = User_GetUser(Username, _
                                                    Password, _
                                                    SelectedDirectory, _
                                                    TempRequestResponse, _
                                                    CurrentUser.User_SecurityRestrictions)


                'Restore the Cursor
                Cursor.Current = Cursors.Default

                If Not TempUser Is Nothing Then
                    Return TempUser.User_SecurityRestrictions
                Else
                    Return New UserSecurityPolicy()
                End If

            Else
                Return New UserSecurityPolicy()
            End If
        Catch ex As Exception

            'Restore the Cursor
            Cursor.Current = Cursors.Default

            Return New UserSecurityPolicy()
        End Try
    End Function

    ''' <summary>
    ''' Requires the EditUsers permission, otherwise it shows the security dialog. With permission
    ''' it shows the selected user's policy in view mode, and after OK passes the dialog's policy to
    ''' frmOperations.
    ''' </summary>
    Private Sub mnuChangeSecurityRestrictions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChangeSecurityRestrictions.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.EditUsers) Then
            Dim RestrictionsDialogMagoForm As New RestrictionsDialog

            ' The caption reads "selected user(s)" because several may be selected, although the
            ' policy shown is loaded from the first one only.
            RestrictionsDialogMagoForm.CurrentUserName = "selected user(s)"

            RestrictionsDialogMagoForm.CurrentMode = RestrictionsDialog.TheCurrentPolicyMode.ViewUserPolicy

            Try
                ' If loading the policy fails, the dialog opens with whatever policy it already
                ' held.
                RestrictionsDialogMagoForm.CurrentSecurityPolicy = GetSelectedUsersSecurityPolicy()
            Catch ex As Exception

            End Try

            Select Case RestrictionsDialogMagoForm.ShowDialog()
                Case DialogResult.OK

                    Dim Operations As New frmOperations(RestrictionsDialogMagoForm.CurrentSecurityPolicy)
                    Operations.ShowDialog()
            End Select

        Else
            Dim MagoForm As New frmSecurityDialog
            MagoForm.ShowDialog()
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default

    End Sub

#End Region

    ''' <summary>
    ''' A menu of Exit alone, rebuilt each time it opens; the tray icon shows cntxtMain (Show/Hide and Exit).
    ''' </summary>
    Private Sub MainContextMenuTray_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles MainContextMenuTray.Popup
        ' Clearing first keeps Exit from being appended again on each opening.
        mnuCtxtTrayMenu.Items.Clear()
        mnuCtxtTrayMenu.Items.Add(mnuExit)
        MainContextMenuTray.Items = mnuCtxtTrayMenu.Items
        notificationIcon.ContextMenu = MainContextMenuTray
    End Sub

#End Region

#Region " Help "

    ''' <summary>
    ''' Shows the privacy policy as a modal dialog between the wait and default cursors.
    ''' </summary>
    Private Sub mnuPrivacyPolicy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrivacyPolicy.Click

        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New frmPrivacyPolicy()

        MagoForm.ShowDialog()

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shows the license agreement as a modal dialog between the wait and default cursors.
    ''' </summary>
    Private Sub mnuLicenseAgreement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuLicenseAgreement.Click

        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New frmLicenseAgreement()

        MagoForm.ShowDialog()

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub


#End Region

#Region " Work Area "

    ''' <summary>
    ''' The list tab reuses the list's background menu. Work order tabs get Save, Save As, Tab
    ''' Properties and Close, and user tabs get Save User, Save User As and Close. Any other control
    ''' leaves the menu empty after the clear, and exceptions are caught so the popup still opens.
    ''' </summary>
    Private Sub MainContextMenuTabs_Popup(ByVal sender As Object, ByVal e As EventArgs) Handles MainContextMenuTabs.Popup
        MainContextMenuTabs.Items.Clear()

        Try
            ' Index 0 is the list tab. Case Else also covers -1, when no active document is found
            ' in Documents.
            Select Case Array.IndexOf(CenterDocumentContainer.Documents, CenterDocumentContainer.ActiveDocument)
                Case 0 'Center Listview
                    EnableDeSelectedItemContextMenu()
                    MainContextMenuTabs.Items = mnuCtxtMenu.Items
                Case Else 'All other documents
                    If TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlWorkOrder Then
                        MainContextMenuTabs.Items.Add(mnuSave)

                        MainContextMenuTabs.Items.Add(mnuSaveAs)

                        MainContextMenuTabs.Items.Add(mnuSep)

                        MainContextMenuTabs.Items.Add(mnuTabProperties)

                        MainContextMenuTabs.Items.Add(mnuSep)


                        MainContextMenuTabs.Items.Add(mnuClose)
                        MainContextMenuTabs.Items = MainContextMenuTabs.Items
                        ' Attaches the rebuilt menu to the document container for right-clicks on
                        ' the tabs.
                        CenterDocumentContainer.ContextMenu = MainContextMenuTabs
                    ElseIf TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlUser Then
                        MainContextMenuTabs.Items.Add(mnuSaveUser)
                        MainContextMenuTabs.Items.Add(mnuSaveUserAs)
                        MainContextMenuTabs.Items.Add(mnuSep)
                        MainContextMenuTabs.Items.Add(mnuClose)
                        MainContextMenuTabs.Items = MainContextMenuTabs.Items
                        CenterDocumentContainer.ContextMenu = MainContextMenuTabs

                    End If
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Closes a work order or user tab through its control's own Close method. Tabs holding other
    ''' controls are left open.
    ''' </summary>
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        If TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlWorkOrder Then
            Dim CurrentWorkOrderctrl As ctrlWorkOrder = CType(CenterDocumentContainer.ActiveDocument.Controls.Item(0), ctrlWorkOrder)
            CurrentWorkOrderctrl.Close()
        ElseIf TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlUser Then
            Dim CurrentUserCTRL As ctrlUser = CType(CenterDocumentContainer.ActiveDocument.Controls.Item(0), ctrlUser)
            CurrentUserCTRL.Close()
        End If
    End Sub

    Private Sub mnuFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFile.Click

    End Sub

#End Region

#Region " Tab Properties "

    ''' <summary>
    ''' Only work order tabs react. For any other tab the handler just sets and then restores the
    ''' cursor.
    ''' </summary>
    Private Sub mnuTabProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTabProperties.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor


        If TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlWorkOrder Then

            Dim CurrentWorkOrderctrl As ctrlWorkOrder

            CurrentWorkOrderctrl = CType(CenterDocumentContainer.ActiveDocument.Controls.Item(0), ctrlWorkOrder)

            ' A work order still in Add mode has no properties to show, so a balloon is shown
            ' instead. Only Edit mode opens them. Any other mode does nothing.
            Select Case CurrentWorkOrderctrl.CurrentMode
                Case TheCurrentMode.Add
                    CurrentWorkOrderctrl.MagnoBalloon.Show("You cannot view the properties for this work order until it has been added.", "Cannot View Properties", CurrentWorkOrderctrl.btnOK, BalloonTooltipIcon.Info, True)

                Case TheCurrentMode.Edit
                    ' The properties window is shown modeless and added to WindowList_Properties
                    ' so that the open property windows are tracked.
                    Dim ViewProps As New frmProperties(CurrentWorkOrderctrl.CurrentWorkOrderID, TheObjectType.WorkOrder)
                    ViewProps.Show()
                    WindowList_Properties.Add(ViewProps)
            End Select

        End If

        'Restore The Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Register "

    ''' <summary>
    ''' Shows the registration dialog for the desktop client with this assembly's GUID, then checks
    ''' registration. If registered, a tray balloon confirms success. If not, CheckRegistration
    ''' runs.
    ''' </summary>
    Private Sub mnuRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRegister.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New ProductRegistrationDialog
        MagoForm.CurrentProductGUID = FendeTix.DranoTro.Forms.modForms.AssemblyGUID
        MagoForm.CurrentRegisteredProduct = RegistrationManagement.RegisteredProduct.DesktopClient
        MagoForm.ShowDialog()

        'Check Registration Data
        If RegistrationManagement.GetRegistered(RegistrationManagement.RegisteredProduct.DesktopClient) Then
            notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Info, "You have successfully registered the " & Application.ProductName & ".", "Registration Successful", 15000)
        Else
            RegistrationManagement.CheckRegistration(RegistrationManagement.RegisteredProduct.DesktopClient)
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Submit Feedback "

    Private Sub mnuSubmitFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSubmitFeedback.Click

        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New frmFeedback()

        MagoForm.ShowDialog()

        'Restore the Cursor
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Pumps pending messages and then opens the help center.
    ''' </summary>
    Private Sub mnuHelpCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpCenter.Click
        Application.DoEvents()

        HelpCenter.ShowHelpCenter()
    End Sub

#End Region

#End Region

#Region " Contextual Menu (TreeView)"

#Region " OpenFolder "

    ''' <summary>
    ''' Resets CurrentDirectoryCreatedFrom to 0 and opens the node's FullPath with a leading "\".
    ''' With the default path separator, a node "Open" under "Work Orders" gives "\Work
    ''' Orders\Open".
    ''' </summary>
    Private Sub mnuOpenFolderTreeView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenFolderTreeView.Click
        FendeTix.DranoTro.Forms.modForms.frmMain.CurrentDirectoryCreatedFrom = 0
        FendeTix.DranoTro.Forms.modForms.frmMain.SetCurrentDirectory("\" & CurrentSelectedNode.FullPath)
    End Sub

#End Region

#Region " Folder Properties "

    Private Sub mnuFolderPropertiesTreeView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolderPropertiesTreeView.Click

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        ' Builds the same rooted path from the stored node, so folder properties match what "Open
        ' Folder" would open.
        Dim MagoForm As New frmFolderProperties("\" & CurrentSelectedNode.FullPath)

        MagoForm.ShowDialog()

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#End Region

#Region " Toolbar "

#Region " Tip of the day "

    ''' <summary>
    ''' Keeps a single tip window in modForms. It is created on first use, and later clicks call
    ''' Show on the stored instance.
    ''' </summary>
    Private Sub mnuTipOfTheDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTipOfTheDay.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If FendeTix.DranoTro.Forms.modForms.frmTipOfTheDay Is Nothing Then
            FendeTix.DranoTro.Forms.modForms.frmTipOfTheDay = New frmTipOfTheDay()
            FendeTix.DranoTro.Forms.modForms.frmTipOfTheDay.Show()
        Else
            FendeTix.DranoTro.Forms.modForms.frmTipOfTheDay.Show()
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#End Region

#Region " Bulletins "

    ''' <summary>
    ''' Opens bulletin management only with the PostBulletins permission. Otherwise the security
    ''' dialog is shown.
    ''' </summary>
    Private Sub mnuManageBulletins_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageBulletins.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.PostBulletins) Then
            Dim MagoForm As New frmBulletins
            MagoForm.ShowDialog
        Else
            Dim MagoForm As New frmSecurityDialog
            MagoForm.ShowDialog
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " New Company "

    ''' <summary>
    ''' Adds a company through Company_Add between the wait and default cursors.
    ''' </summary>
    Private Sub mnuNewCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewCompany.Click

        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Company_Add()

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Manage Scheduled Actions "

    ''' <summary>
    ''' Opens scheduled actions only with the ScheduleActions permission. Otherwise the security
    ''' dialog is shown.
    ''' </summary>
    Private Sub mnuManageFollowUps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageFollowUps.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.ScheduleActions) Then
            Dim MagoForm As New frmFollowUps
            MagoForm.ShowDialog()
        Else
            Dim MagoForm As New frmSecurityDialog
            MagoForm.ShowDialog()
        End If

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Open Selected Item "

    ''' <summary>
    ''' Opens the selected items through Item_Open, with no Enabled check, unlike mnuOpenItem_Click.
    ''' </summary>
    Private Sub mnuOpenSelectedItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpenSelectedItem.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Item_Open()

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Manage Products "

    ''' <summary>
    ''' Opens the object browser on products, with multi-selection and no side bar. Its result is
    ''' not read.
    ''' </summary>
    Private Sub mnuManageProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageProducts.Click
        'Prevents focus problems
        Application.DoEvents()

        'Set the Cursor
        Cursor.Current = Cursors.WaitCursor

        Dim MagoForm As New frmObjectBrowser()
        MagoForm.CurrentBrowseMode = TheObjectType.Product
        MagoForm.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
        MagoForm.CurrentSideBarMode = TheCurrentSideBarMode.None
        MagoForm.ShowDialog()

        'Restore the Cursor
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Change Tab "

    ''' <summary>
    ''' Colors the newly active tab with the sub color and returns the previous tab to the
    ''' middle-panel color. On the first activation there is no previous tab. RenderTab runs between
    ''' two message pumps so the color change is painted before and after it.
    ''' </summary>
    Private Sub CenterDocumentContainer_ActiveDocumentChanged(ByVal sender As Object, ByVal e As ActiveDocumentEventArgs) Handles CenterDocumentContainer.ActiveDocumentChanged
        e.NewActiveDocument.BackColor = ColorScheme.modColorScheme.Color_SubColor
        If e.PreviousActiveDocument Is Nothing Then
            'Do nothing
        Else
            e.PreviousActiveDocument.BackColor = ColorScheme.modColorScheme.Color_MiddlePanel
        End If
        Application.DoEvents()
        RenderTab()
        Application.DoEvents()
    End Sub

#End Region

End Class
