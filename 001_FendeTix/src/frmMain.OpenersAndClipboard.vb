' Opens the items selected in the central list as editor tabs in the central document container,
' sends print and delete commands to the dialog that fits the current folder type, and keeps a
' work-order cut/copy clipboard on the form. The openers with no parameters walk the selected list
' items and check a permission on the session user's restrictions. For each item they either bring
' an existing tab forward or build a new DockControl that hosts the matching editor control. The
' overloads that take an identifier do the same for one record and back Item_Open(ObjectType,
' Identifier). Cut and Copy fill the ClipBoard field with pairs of list item and original icon
' index, which EmptyClipBoard restores later, and Paste passes that clipboard to an operations
' dialog, so Cut or Copy must run first.
Imports System.IO
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Security
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Components
Imports System.Net.Mail
Imports TD.SandDock
Imports MagnoBar
Imports FendeTix.DranoTro.Management.Utilities
Imports FendeTix.ColorScheme
Imports FendeTix.DranoTro.SearchEngine
Imports FendeTix.DranoTro.Management.Database

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

#Region " Local Variables "
    ''' <summary>
    ''' Holds the current cut or copy selection. It is Nothing until WorkOrder_Cut or WorkOrder_Copy
    ''' first runs, and each later cut or copy replaces it with a new instance.
    ''' </summary>
    Public ClipBoard As ClipBoard
#End Region

#Region " Openers "
    ''' <summary>
    ''' Opens a ctrlUser tab for each selected list item tagged "User", using the session user's
    ''' restrictions. It does nothing while CurrentWindowClosed is True.
    ''' </summary>
    Public Sub Open_UserItem()
        ' Any exception raised inside this block is caught and discarded, so a failure part-way
        ' stops the remaining items without showing a message.
        Try
            If CurrentWindowClosed = False Then
                If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.View_User) = True Then
                    ' The center document is made active first, so the list panel is showing while
                    ' the selection is read.
                    CenterDocumentContainer.ActiveDocument = CenterDocument

                    For Each item As ListViewItem In CenterListViewPanel.lstMain.SelectedItems
                        If TypeOf item.Tag Is String Then
                            ' Items whose Tag is not the string "User" are skipped, so a mixed
                            ' selection opens only the user rows.
                            If item.Tag = "User" Then

                                'Bring forward if already open
                                For Each tempdoc As DockControl In Me.CenterDocumentContainer.Documents
                                    ' Each open document is expected to host its editor as its
                                    ' first child control; that control's type decides which kind
                                    ' of record the tab shows.
                                    If TypeOf tempdoc.Controls(0) Is ctrlUser Then
                                        Dim tempcontrol As ctrlUser = tempdoc.Controls(0)
                                        ' The match ignores case, so an open tab for "JSmith"
                                        ' matches a list item whose text is "jsmith".
                                        If tempcontrol.CurrentTemporaryUserName.ToLower = item.Text.ToLower Then
                                            ' An existing tab's restrictions are refreshed to the
                                            ' session user's before it is reused.
                                            tempcontrol.CurrentUserSecurityRestrictions = CurrentSession.CurrentUser.User_SecurityRestrictions

                                            ' Only the last selected item brings its existing tab
                                            ' to the front. For example, with three items
                                            ' selected, only the one at index 2 (Count - 1)
                                            ' changes the active document.
                                            If Me.CenterListViewPanel.lstMain.SelectedItems.IndexOf(item) = Me.CenterListViewPanel.lstMain.SelectedItems.Count - 1 Then
                                                Me.CenterDocumentContainer.ActiveDocument = tempdoc
                                            End If

                                            ' Jumps to the label just before Next, which skips tab
                                            ' creation and moves on to the next selected item.
                                            GoTo NextItem
                                        End If
                                    End If
                                Next

                                'If Not already open
                                Dim newdoc As New TD.SandDock.DockControl
                                newdoc.BackColor = Color_SubColor
                                ' The new editor opens in Edit mode, keyed by the list item's text
                                ' as the user name, which is the same value the duplicate check
                                ' above compares against.
                                Dim newcontrol As New ctrlUser(newdoc, item.Text, TheCurrentMode.Edit, CurrentSession.CurrentUser.User_SecurityRestrictions)
                                newdoc.Text = item.Text
                                newdoc.Controls.Add(newcontrol)
                                newcontrol.Dock = DockStyle.Fill
                                Application.DoEvents()
                                Me.CenterDocumentContainer.AddDocument(newdoc)
                                Me.CenterDocumentContainer.ActiveDocument = newdoc

                                Application.DoEvents()
                                ' Focus moves to the username box only after the tab has been
                                ' added and made active.
                                newcontrol.txtUsername.Select()
                            End If
                        End If
NextItem:
                    Next
                Else
                    ' When the permission check fails, the security dialog is shown and no tabs
                    ' are opened.
                    Dim frmSecurity As New frmSecurityDialog()
                    frmSecurity.ShowDialog()
                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens or brings forward the tab for one user, looked up by identifier. The flag controls
    ''' what happens when that user's tab is already open.
    ''' </summary>
    Public Sub Open_UserItem(ByVal Identifier As Integer, ByVal SelectTabIfAlreadyOpened As Boolean)
        'Bring forward if already open
        If Not CurrentWindowClosed Then
            ' If the lookup's ReturnObject is Nothing, the If below is skipped and the method does
            ' nothing.
            Dim user As User = UserManagement.User_Retrieve(Identifier).ReturnObject
            If Not user Is Nothing Then
                For Each tempdoc As DockControl In Me.CenterDocumentContainer.Documents
                    If TypeOf tempdoc.Controls(0) Is ctrlUser Then
                        Dim tempcontrol As ctrlUser = tempdoc.Controls(0)
                        ' Open tabs are matched on the retrieved User_Name, ignoring case, not on
                        ' the identifier.
                        If tempcontrol.CurrentTemporaryUserName.ToLower = user.User_Name.ToLower Then
                            tempcontrol.CurrentUserSecurityRestrictions = CurrentSession.CurrentUser.User_SecurityRestrictions


                            ' With the flag False, this jumps to the end of the method, so no new
                            ' tab is created and the active document stays as it was; only the
                            ' restrictions refresh above takes effect.
                            If SelectTabIfAlreadyOpened = False Then
                                GoTo NextItem
                            Else
                                ' With the flag True, the existing tab is activated and the method
                                ' returns at once.
                                Me.CenterDocumentContainer.ActiveDocument = tempdoc
                                Exit Sub
                            End If



                        End If
                    End If
                Next

                'If Not already open
                Dim newdoc As New TD.SandDock.DockControl
                newdoc.BackColor = Color_SubColor
                ' A new tab is always made active, whatever the flag says.
                Dim newcontrol As New ctrlUser(newdoc, user.User_Name, TheCurrentMode.Edit, CurrentSession.CurrentUser.User_SecurityRestrictions)
                newdoc.Text = user.User_Name
                newdoc.Controls.Add(newcontrol)
                newcontrol.Dock = DockStyle.Fill
                Application.DoEvents()
                Me.CenterDocumentContainer.AddDocument(newdoc)
                Me.CenterDocumentContainer.ActiveDocument = newdoc

                Application.DoEvents()
                newcontrol.txtUsername.Select()
            End If
        End If
NextItem:
    End Sub


    ''' <summary>
    ''' Opens every selected list item tagged "Article" through the identifier overload, after
    ''' checking View_Article on the session user.
    ''' </summary>
    Public Sub Open_ArticleItem()
        Try
            If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.View_Article) = True Then
                ' Unlike Open_UserItem, this method does not test CurrentWindowClosed itself; the
                ' overload it calls does.
                Me.CenterDocumentContainer.ActiveDocument = Me.CenterDocument

                For Each item As ListViewItem In Me.CenterListViewPanel.lstMain.SelectedItems
                    If TypeOf item.Tag Is String Then
                        If item.Tag = "Article" Then


                            ' Passes True only for the last selected item. With items at indexes
                            ' 0, 1 and 2, only index 2 brings an already-open tab forward, while
                            ' earlier ones that are already open are left alone.
                            If Me.CenterListViewPanel.lstMain.SelectedItems.IndexOf(item) = Me.CenterListViewPanel.lstMain.SelectedItems.Count - 1 Then
                                ' The article identifier is read from the second column
                                ' (SubItems(1)); CInt throws on non-numeric text, and the Catch
                                ' below absorbs that.
                                Open_ArticleItem(CInt(item.SubItems(1).Text), True)
                            Else
                                Open_ArticleItem(CInt(item.SubItems(1).Text), False)
                            End If

                        End If
                    End If
                Next
            Else
                Dim frmSecurity As New frmSecurityDialog()
                frmSecurity.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Brings forward or creates the ctrlArticle tab for one article identifier.
    ''' </summary>
    Public Sub Open_ArticleItem(ByVal Identifier As Integer, ByVal SelectTabIfAlreadyOpened As Boolean)
        'Bring forward if already open
        If Not CurrentWindowClosed Then
            For Each tempdoc As DockControl In Me.CenterDocumentContainer.Documents
                If TypeOf tempdoc.Controls(0) Is ctrlArticle Then
                    Dim tempcontrol As ctrlArticle = tempdoc.Controls(0)
                    ' Open articles are matched by the identifier held in the editor control.
                    If tempcontrol.CurrentKBID = Identifier Then
                        ' With the flag False, an already-open article is left as it is and no
                        ' second tab is created.
                        If SelectTabIfAlreadyOpened = False Then
                            GoTo NextItem
                        Else
                            Me.CenterDocumentContainer.ActiveDocument = tempdoc
                            Exit Sub
                        End If

                    End If
                End If
            Next

            'If Not already open
            Dim newdoc As New TD.SandDock.DockControl
            newdoc.BackColor = Color_SubColor
            Dim newcontrol As New ctrlArticle(newdoc, Identifier)
            ' The tab caption is built from the identifier, so identifier 42 gives "KB Article
            ' 42".
            newdoc.Text = "KB Article " & Identifier
            newdoc.Controls.Add(newcontrol)
            newcontrol.Dock = DockStyle.Fill

            Me.CenterDocumentContainer.AddDocument(newdoc)
            ' A newly created tab always becomes active, so with several new articles the last one
            ' created ends up in front.
            Me.CenterDocumentContainer.ActiveDocument = newdoc
            Application.DoEvents()

            ' Focus goes to the title box once pending messages have been processed after
            ' activation.
            newcontrol.txtTitle.Select()
        End If
NextItem:
    End Sub


    ''' <summary>
    ''' Opens every selected list item tagged "Asset", following the same steps as Open_ArticleItem
    ''' but checking View_Asset.
    ''' </summary>
    Public Sub Open_AssetItem()
        Try
            If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.View_Asset) = True Then
                Me.CenterDocumentContainer.ActiveDocument = Me.CenterDocument

                For Each item As ListViewItem In Me.CenterListViewPanel.lstMain.SelectedItems
                    If TypeOf item.Tag Is String Then
                        If item.Tag = "Asset" Then

                            ' The last selected item gets True so that its existing tab, if any,
                            ' is brought to the front; earlier items only open tabs that are
                            ' missing.
                            If Me.CenterListViewPanel.lstMain.SelectedItems.IndexOf(item) = Me.CenterListViewPanel.lstMain.SelectedItems.Count - 1 Then
                                Open_AssetItem(CInt(item.SubItems(1).Text), True)
                            Else
                                Open_AssetItem(CInt(item.SubItems(1).Text), False)
                            End If

                        End If
                    End If
                Next
            Else
                Dim frmSecurity As New frmSecurityDialog()
                frmSecurity.ShowDialog()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Brings forward or creates the ctrlAsset tab for one asset identifier, matched against the
    ''' editor's CurrentAssetID.
    ''' </summary>
    Public Sub Open_AssetItem(ByVal AssetID As Integer, ByVal SelectTabIfAlreadyOpened As Boolean)
        'Bring forward if already open
        If Not CurrentWindowClosed Then
            For Each tempdoc As DockControl In Me.CenterDocumentContainer.Documents
                If TypeOf tempdoc.Controls(0) Is ctrlAsset Then
                    Dim tempcontrol As ctrlAsset = tempdoc.Controls(0)
                    If tempcontrol.CurrentAssetID = AssetID Then
                        ' With the flag False, an open asset is left untouched and the method ends
                        ' without creating a tab.
                        If SelectTabIfAlreadyOpened = False Then
                            GoTo NextItem
                        Else
                            Me.CenterDocumentContainer.ActiveDocument = tempdoc
                            Exit Sub
                        End If

                    End If
                End If
            Next

            'If Not already open
            Dim newdoc As New TD.SandDock.DockControl
            newdoc.BackColor = Color_SubColor
            Dim newcontrol As New ctrlAsset(newdoc, AssetID)
            ' An asset identifier of 7 produces the caption "Asset ID 7".
            newdoc.Text = "Asset ID " & AssetID
            newdoc.Controls.Add(newcontrol)
            newcontrol.Dock = DockStyle.Fill

            Me.CenterDocumentContainer.AddDocument(newdoc)
            Me.CenterDocumentContainer.ActiveDocument = newdoc
            Application.DoEvents()

            ' The name box gets focus after the new tab is active and pending messages have run.
            newcontrol.txtName.Select()
        End If
NextItem:
    End Sub

    ''' <summary>
    ''' Opens the selected work orders under a user chosen in an authentication dialog, not under
    ''' the session user. Nothing happens if the dialog is not closed with OK or nothing is
    ''' selected.
    ''' </summary>
    Public Sub Open_WorkOrderItemAs()
        If Not CurrentWindowClosed Then
            If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
                Dim frmAuth As New frmAuthentication()
                Dim dr As DialogResult = frmAuth.ShowDialog()

                If dr = Windows.Forms.DialogResult.OK Then
                    Application.DoEvents()
                    For Each ListViewItem As ListViewItem In Me.CenterListViewPanel.lstMain.SelectedItems
                        ' Only checks that the Tag is a string, not which string, so any tagged
                        ' row is treated as a work order.
                        If TypeOf ListViewItem.Tag Is String Then
                            For Each tempdoc As DockControl In Me.CenterDocumentContainer.Documents
                                If TypeOf tempdoc.Controls(0) Is ctrlWorkOrder Then
                                    Dim tempcontrol As ctrlWorkOrder = tempdoc.Controls(0)
                                    ' The stored identifier is compared with the second column
                                    ' converted by CDbl; non-numeric text throws, and this method
                                    ' has no handler around the loop.
                                    If tempcontrol.CurrentWorkOrderID = CDbl(ListViewItem.SubItems(1).Text) Then
                                        ' An already-open work order is switched to the
                                        ' authenticated user, and only the last selected item
                                        ' brings its tab to the front.
                                        tempcontrol.CurrentUser = frmAuth.CurrentUser

                                        If Me.CenterListViewPanel.lstMain.SelectedItems.IndexOf(ListViewItem) = Me.CenterListViewPanel.lstMain.SelectedItems.Count - 1 Then
                                            Me.CenterDocumentContainer.ActiveDocument = tempdoc
                                        End If

                                        ' Skips creation and continues with the next selected
                                        ' item.
                                        GoTo Skip
                                    End If
                                End If
                            Next

                            'If Not already open
                            Dim newdoc As New TD.SandDock.DockControl
                            newdoc.BackColor = Color_SubColor
                            ' The new editor receives the authenticated user, and the caption
                            ' repeats the raw second-column text, so "1203" gives "Work Order
                            ' 1203".
                            Dim newcontrol As New ctrlWorkOrder(newdoc, CInt(ListViewItem.SubItems(1).Text), frmAuth.CurrentUser)
                            newdoc.Text = "Work Order " & ListViewItem.SubItems(1).Text
                            newdoc.Controls.Add(newcontrol)
                            newcontrol.Dock = DockStyle.Fill

                            Me.CenterDocumentContainer.AddDocument(newdoc)
                            Me.CenterDocumentContainer.ActiveDocument = newdoc

                            Application.DoEvents()

                            ' The record is loaded only after the tab has been added, activated
                            ' and pending messages processed.
                            newcontrol.RetrieveWorkOrder()
Skip:
                        End If
                    Next
                End If

            End If
        End If
    End Sub


    ''' <summary>
    ''' Opens the selected users with security restrictions taken from an authentication dialog, not
    ''' from the session user.
    ''' </summary>
    Public Sub Open_UserItemAs()
        If Not CurrentWindowClosed Then
            If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
                Dim frmAuth As New frmAuthentication()
                Dim dr As DialogResult = frmAuth.ShowDialog()

                If dr = Windows.Forms.DialogResult.OK Then
                    Application.DoEvents()

                    ' Exceptions in this block are caught and discarded, ending the loop silently.
                    Try
                        'Set Center Doc As Active Doc
                        Me.CenterDocumentContainer.ActiveDocument = Me.CenterDocument
                        Application.DoEvents()

                        For Each ListViewItem As ListViewItem In Me.CenterListViewPanel.lstMain.SelectedItems
                            ' As with the work-order variant, any string Tag passes; Item_OpenAs
                            ' routes here only when the Users folder is shown.
                            If TypeOf ListViewItem.Tag Is String Then

                                'Bring forward if already open
                                For Each tempdoc As DockControl In Me.CenterDocumentContainer.Documents
                                    If TypeOf tempdoc.Controls(0) Is ctrlUser Then
                                        Dim tempcontrol As ctrlUser = tempdoc.Controls(0)
                                        If tempcontrol.CurrentTemporaryUserName.ToLower = ListViewItem.Text.ToLower Then
                                            ' An already-open user tab takes on the authenticated
                                            ' restrictions, replacing whatever it held.
                                            tempcontrol.CurrentUserSecurityRestrictions = frmAuth.CurrentUserSecurityRestrictions

                                            If Me.CenterListViewPanel.lstMain.SelectedItems.IndexOf(ListViewItem) = Me.CenterListViewPanel.lstMain.SelectedItems.Count - 1 Then
                                                Me.CenterDocumentContainer.ActiveDocument = tempdoc
                                            End If

                                            GoTo NextItem
                                        End If
                                    End If
                                Next

                                'If Not already open
                                Dim newdoc As New TD.SandDock.DockControl
                                ' The new tab is added to the container before the editor is
                                ' placed in it, the reverse of the order used in Open_UserItem.
                                Dim newcontrol As New ctrlUser(newdoc, ListViewItem.Text, TheCurrentMode.Edit, frmAuth.CurrentUserSecurityRestrictions)
                                newdoc.Text = ListViewItem.Text
                                Me.CenterDocumentContainer.AddDocument(newdoc)
                                newdoc.Controls.Add(newcontrol)
                                newcontrol.Dock = DockStyle.Fill
                                Me.CenterDocumentContainer.ActiveDocument = newdoc
                                newcontrol.txtUsername.Select()

                                Application.DoEvents()
NextItem:
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the report wizard in object-report mode for the current selection, with the parent
    ''' type taken from the current folder.
    ''' </summary>
    Public Sub Item_Print()
        If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
            ' More than seven selected items triggers a warning. Cancel is the default button, so
            ' pressing Enter aborts; with exactly seven items there is no prompt.
            If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 7 Then
                Dim ndr As DialogResult = MessageBox.Show("Choosing to open this many items at once is not recommended.  Are you sure you would like to continue?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
                If ndr = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            Dim frmNewReport As New frmReportWizardGenerator

            ' Only the first selected item's "Identifier" column is passed to the wizard, even
            ' when several rows are selected.
            frmNewReport.CurrentReportObjectParentIdentifier = Me.CenterListViewPanel.lstMain.SelectedItems(0).SubItems(GenerateListViewFieldIndex("Identifier")).Text
            frmNewReport.CurrentReportType = frmReportWizardGenerator.ReportType.ObjectReport

            ' Folder types not listed here, such as SearchFolder, leave the parent type at
            ' whatever the wizard holds by default.
            Select Case CurrentFolderType
                Case TheFolderType.HomeFolder
                    frmNewReport.CurrentReportObjectParentType = TheObjectType.WorkOrder
                Case TheFolderType.Users
                    frmNewReport.CurrentReportObjectParentType = TheObjectType.User
                Case TheFolderType.Company
                    frmNewReport.CurrentReportObjectParentType = TheObjectType.Company
                Case TheFolderType.KnowledgeBase
                    frmNewReport.CurrentReportObjectParentType = TheObjectType.KnowledgeBase
                Case TheFolderType.Asset
                    frmNewReport.CurrentReportObjectParentType = TheObjectType.Asset
            End Select

            frmNewReport.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Routes the selection to the opener for the current folder type, after the same
    ''' more-than-seven warning used for printing.
    ''' </summary>
    Public Sub Item_Open()

        If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
            If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 7 Then
                Dim ndr As DialogResult = MessageBox.Show("Choosing to open this many items at once is not recommended.  Are you sure you would like to continue?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Information, MessageBoxDefaultButton.Button2)
                If ndr = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                End If
            End If

            Select Case CurrentFolderType
                Case TheFolderType.Users
                    Open_UserItem()

                Case TheFolderType.Company
                    Open_CompanyItem()

                Case TheFolderType.Asset
                    Open_AssetItem()

                Case TheFolderType.KnowledgeBase
                    Open_ArticleItem()

                ' A search folder opens nothing.
                Case TheFolderType.SearchFolder

                Case Else
                    ' Every remaining folder type, including the home folder, is treated as work
                    ' orders.
                    Open_WorkOrderItem(Nothing)
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Opens a single object by type and identifier, always bringing its tab forward if it is
    ''' already open; other object types do nothing.
    ''' </summary>
    Public Sub Item_Open(ByVal ObjectType As TheObjectType, ByVal Identifier As Integer)
        Select Case ObjectType
            Case TheObjectType.User
                Open_UserItem(Identifier, True)

            Case TheObjectType.Company
                Open_CompanyItem(Identifier)

            Case TheObjectType.Asset
                Open_AssetItem(Identifier, True)

            Case TheObjectType.KnowledgeBase
                Open_ArticleItem(Identifier, True)

            Case TheObjectType.WorkOrder
                Open_WorkOrderItem(Identifier, True)

        End Select
    End Sub

    ''' <summary>
    ''' Users go to the user "open as" flow, and every other folder goes to the work-order one;
    ''' nothing happens with no selection.
    ''' </summary>
    Public Sub Item_OpenAs()
        If Me.CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
            Select Case CurrentFolderType
                Case TheFolderType.Users
                    Open_UserItemAs()

                Case Else
                    Open_WorkOrderItemAs()

            End Select
        End If
    End Sub
#End Region

#Region " File Functions "

    ''' <summary>
    ''' Picks the delete permission, confirmation text and operations mode from the current folder
    ''' type, then runs the delete through the operations dialog.
    ''' </summary>
    Public Sub Item_Delete()
        Select Case CurrentFolderType
            Case TheFolderType.Asset
                If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Delete_Asset) = True Then
                    ' The confirmation defaults to No (Button2), so an accidental Enter cancels
                    ' the delete.
                    Dim ndr As DialogResult = MessageBox.Show("Are you sure you'd like to delete the selected item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If ndr = Windows.Forms.DialogResult.Yes Then
                        Dim frmDel As New frmOperations()
                        frmDel.OperationMode = TheOperationMode.DeleteAsset
                        frmDel.ShowDialog()
                    End If
                Else
                    Dim frmSecurity As New frmSecurityDialog()
                    frmSecurity.ShowDialog()
                End If


            Case TheFolderType.KnowledgeBase
                If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Delete_Article) = True Then
                    Dim ndr As DialogResult = MessageBox.Show("Are you sure you'd like to delete the selected item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If ndr = Windows.Forms.DialogResult.Yes Then
                        Dim frmDel As New frmOperations()
                        frmDel.OperationMode = TheOperationMode.DeleteArticle
                        frmDel.ShowDialog()
                    End If
                Else
                    Dim frmSecurity As New frmSecurityDialog()
                    frmSecurity.ShowDialog()
                End If

            Case TheFolderType.Company
                If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Delete_Company) = True Then
                    Dim ndr As DialogResult = MessageBox.Show("Are you sure you'd like to delete the selected item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If ndr = Windows.Forms.DialogResult.Yes Then
                        Dim frmDel As New frmOperations()
                        frmDel.OperationMode = TheOperationMode.DeleteCompany
                        frmDel.ShowDialog()
                    End If
                Else
                    Dim frmSecurity As New frmSecurityDialog()
                    frmSecurity.ShowDialog()
                End If

            Case TheFolderType.Users
                If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Delete_User) = True Then
                    ' Only the Users case words the prompt in terms of user(s).
                    Dim ndr As DialogResult = MessageBox.Show("Are you sure you'd like to delete the selected user(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If ndr = Windows.Forms.DialogResult.Yes Then
                        Dim frmDel As New frmOperations()
                        frmDel.OperationMode = TheOperationMode.DeleteUser
                        frmDel.ShowDialog()
                    End If
                Else
                    Dim frmSecurity As New frmSecurityDialog()
                    frmSecurity.ShowDialog()
                End If
            Case Else
                If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Delete_WorkOrders) = True Then
                    Dim ndr As DialogResult = MessageBox.Show("Are you sure you'd like to delete the selected item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
                    If ndr = Windows.Forms.DialogResult.Yes Then
                        Dim frmDel As New frmOperations()
                        ' Only the work-order delete turns on undo/redo tracking in the operations
                        ' dialog.
                        frmDel.UndoRedoItems = True
                        frmDel.OperationMode = TheOperationMode.Delete
                        frmDel.ShowDialog()
                    End If
                Else
                    Dim frmSecurity As New frmSecurityDialog()
                    frmSecurity.ShowDialog()
                End If
        End Select

    End Sub

#End Region

#Region " Clipboard Functions "

    ''' <summary>
    ''' Restores the original icon of every list item recorded on the clipboard. The list itself is
    ''' not cleared; callers replace Me.ClipBoard right afterwards.
    ''' </summary>
    Public Sub EmptyClipBoard()


        If Not Me.ClipBoard Is Nothing Then
            For index As Integer = 0 To Me.ClipBoard.WorkOrderItems.Count - 1
                ' Each entry is a two-element array of the ListViewItem and the ImageIndex it had
                ' when it was cut or copied.
                Dim items() As Object = Me.ClipBoard.WorkOrderItems.Item(index)

                Dim litem As ListViewItem = items(0)
                litem.ImageIndex = items(1)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Records the selected work orders for a later move, marks them with a different icon and
    ''' refreshes feature state, all under a wait cursor.
    ''' </summary>
    Public Sub WorkOrder_Cut()
        Cursor.Current = Cursors.WaitCursor

        If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCut_WorkOrders) = True Then
            ' Any icons left over from a previous cut are restored before the new clipboard
            ' replaces the old one.
            Dim aobjSource_Objects() As Object

            'Empty The Clipboard
            EmptyClipBoard()

            'Set The Clipboard Var Type
            Me.ClipBoard = New ClipBoard(CurrentDirectory)
            ' The clipboard is created with the current directory as its source, and its type
            ' decides which operation Paste runs.
            Me.ClipBoard.ClipBoardType = TheClipBoardType.Cut

            'Loop Through Folder Items
            For Each litem As ListViewItem In Me.CenterListViewPanel.lstMain.SelectedItems
                If TypeOf litem.Tag Is String Then
                    ' Pairs the item with its current icon index so that EmptyClipBoard can put
                    ' the icon back later.
                    Dim aobjitems() As Object = {litem, litem.ImageIndex}
                    aobjSource_Objects = aobjitems
                    Me.ClipBoard.WorkOrderItems.Add(aobjSource_Objects)

                    ' Cut items show image index 4 until the next cut or copy restores them.
                    litem.ImageIndex = 4
                End If
            Next

            ' Called only after a successful cut, so feature state reflects the new clipboard.
            CheckFeatures()
        Else
            Dim frmSecurity As New frmSecurityDialog()
            frmSecurity.ShowDialog()
        End If


        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same as WorkOrder_Cut except that the clipboard type is Copy and item icons are left
    ''' unchanged.
    ''' </summary>
    Public Sub WorkOrder_Copy()
        Cursor.Current = Cursors.WaitCursor

        If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCut_WorkOrders) = True Then
            Dim aobjSource_Objects() As Object

            'Empty The Clipboard
            EmptyClipBoard()

            'Set The Clipboard Var Type
            Me.ClipBoard = New ClipBoard(CurrentDirectory)

            Me.ClipBoard.ClipBoardType = TheClipBoardType.Copy

            'Loop Through Folder Items
            For Each litem As ListViewItem In Me.CenterListViewPanel.lstMain.SelectedItems
                If TypeOf litem.Tag Is String Then
                    ' The original icon is stored even though it is not changed, so EmptyClipBoard
                    ' handles copied and cut entries the same way.
                    Dim aobjitems() As Object = {litem, litem.ImageIndex}
                    aobjSource_Objects = aobjitems
                    Me.ClipBoard.WorkOrderItems.Add(aobjSource_Objects)
                End If
            Next

            CheckFeatures()
        Else
            Dim frmSecurity As New frmSecurityDialog()
            frmSecurity.ShowDialog()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Pastes the clipboard into the given directory by running the operations dialog in cut or
    ''' copy mode, passing the undo/redo flag through.
    ''' </summary>
    Public Sub WorkOrder_Paste(ByVal Directory As String, ByVal UndoRedoItems As Boolean)
        Application.DoEvents()


        If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCut_WorkOrders) = True Then
            ' Requires a prior cut or copy, because Me.ClipBoard is Nothing until one runs.
            Me.ClipBoard.DestinationPath = Directory

            ' A clipboard type other than Cut or Copy opens no dialog.
            Select Case Me.ClipBoard.ClipBoardType
                Case TheClipBoardType.Cut
                    Dim frmCut As New frmOperations()
                    frmCut.UndoRedoItems = UndoRedoItems
                    frmCut.OperationMode = TheOperationMode.CutItem
                    frmCut.ShowDialog()
                Case TheClipBoardType.Copy
                    Dim frmCopy As New frmOperations()
                    frmCopy.UndoRedoItems = UndoRedoItems
                    frmCopy.OperationMode = TheOperationMode.CopyItem
                    frmCopy.ShowDialog()
            End Select
        Else
            Dim frmSecurity As New frmSecurityDialog()
            frmSecurity.ShowDialog()
        End If

        ' Runs whether the paste ran or the permission was denied.
        CheckFeatures()
    End Sub

#End Region

End Class
