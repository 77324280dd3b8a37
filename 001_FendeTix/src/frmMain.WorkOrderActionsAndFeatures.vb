' Runs the main window's work order commands and keeps its toolbar buttons, menu items and
' side-panel links enabled or disabled to match the current state. Import, copy to folder, move to
' folder and send to each first check the current user's CopyCutPaste_Files permission and show
' frmSecurityDialog when it is denied. The folder commands then call WorkOrder_Copy or
' WorkOrder_Cut followed by WorkOrder_Paste, while undo and redo fill a fresh ClipBoard straight
' from an UndoRedoItem before pasting. Command state is refreshed by CheckFeatures, which hands
' CheckFeaturesInvoke to the form's own thread. That method applies its rules in a fixed order:
' selection count, then active document with navigation history and clipboard, then top-level
' folders, then folder type, then user restrictions, so the later, disable-only steps override
' what earlier steps enabled. Shared state read here includes CurrentDirectory, ClipBoard,
' CurrentUndoRedoItems and CurrentUser.
Imports System
Imports System.Web
Imports System.IO
Imports System.Security
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices

Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing


Imports FendeTix.Components.Shell
Imports FendeTix.Components.Toolbar
Imports FendeTix.Components.Krypto
Imports FendeTix.Components.Interface

Imports FenraNor.Toolkit
Imports FenraNor.Toolkit.Utilities
Imports FenraNor.Toolkit.Proficio
Imports FenraNor.Toolkit.FileManagement

Imports CommonIcons = FenraNor.Toolkit.Utilities.Icons

Imports FendeTix.DranoTro.File_IO
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Crypto
Imports FendeTix.DranoTro.Utility
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Printing
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.CurrentSession
Imports CompanyList = FendeTix.DranoTro.Management.Companies

Imports TheWebServices = FendeTix.DranoTro.Networking.Services.WebServices
Imports TheMasterDatabaseExtendedTools = FendeTix.DranoTro.Networking.Services.Databases.MasterDatabaseExtendedTools



Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ' ###################################
    ' #  Work_Orders_Import
    ' ###################################
    Public Sub WorkOrder_Import()
        ' DoEvents lets pending window messages be processed before the permission check and the
        ' file dialog open.
        System.Windows.Forms.Application.DoEvents()
        ' Importing is gated by the same CopyCutPaste_Files permission as copy, cut and paste; a
        ' denied user sees only the security dialog and never the file dialog.
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCutPaste_Files) = True Then
            Dim FileOpen As New OpenFileDialog

            ' Multiselect allows several .dtw files in one pass, and CheckFileExists makes the
            ' dialog refuse names that do not exist, so every path handed on pointed at an
            ' existing file when it was chosen.
            With FileOpen
                .Title = "Import Offline Work Order(s)"
                .Filter = "Offline Work Orders|*.dtw"
                .Multiselect = True
                .CheckFileExists = True
            End With

            Dim Result As System.Windows.Forms.DialogResult = FileOpen.ShowDialog()
            ' Check the DialogResult (Make Sure its OK)
            If Result = System.Windows.Forms.DialogResult.OK Then
                ' The import itself is done by frmOperations in import mode; this method only
                ' passes the full list of chosen paths and waits on the modal dialog. Cancelling
                ' the file dialog skips this step entirely.
                Dim frmMassOperation As New frmOperations
                frmMassOperation.OperationMode = TheOperationMode.MassOpration_Import
                frmMassOperation.ImportedWorkOrders = FileOpen.FileNames
                frmMassOperation.ShowDialog()

            End If
        Else : Dim frmSecurityDialog As New frmSecurityDialog : frmSecurityDialog.ShowDialog()
        End If
    End Sub


    ' ###################################
    ' #  Work_Order_Undo
    ' ###################################
    Public Sub WorkOrder_Undo()
        ' Undo replays a recorded operation by rebuilding the clipboard from the item and pasting
        ' it; the wait cursor is reset at the end on every path, including an empty undo list.
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Only the item at index 0 is processed, so each call undoes one operation; with an empty
        ' list nothing changes.
        If CurrentUndoRedoItems.UndoItems.Count > 0 Then
            Dim UndoRedoItem As UndoRedoItem
            UndoRedoItem = CurrentUndoRedoItems.UndoItems(0)

            ' All three branches perform the same steps. An item whose operation type matches none
            ' of them is neither replayed nor removed, so it stays at index 0 and is picked again
            ' on the next call.
            Select Case UndoRedoItem.UndoRedoOperationType
                Case TheUndoRedoOperationType.Move, TheUndoRedoOperationType.Delete, TheUndoRedoOperationType.Copy
                    ' The clipboard is emptied and replaced so that only this item's objects are
                    ' pasted, and it is typed as a move regardless of which operation was
                    ' recorded.
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(UndoRedoItem.UndoRedoSourceDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move
                    For Each Work_Order_Object As Object() In UndoRedoItem.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(Work_Order_Object)
                    Next
                    ' Undo pastes into the recorded destination directory from a clipboard rooted
                    ' at the source directory, passing False as the second argument; Redo swaps
                    ' both directories and passes True.
                    WorkOrder_Paste(UndoRedoItem.UndoRedoDestinationDirectory, False)
                    ' The item is removed only after the paste returns, so an exception raised by
                    ' the paste leaves the item in the list.
                    CurrentUndoRedoItems.UndoItems.Remove(UndoRedoItem)

                Case TheUndoRedoOperationType.OperationType_Rename
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(UndoRedoItem.UndoRedoSourceDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move
                    For Each Work_Order_Object As Object() In UndoRedoItem.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(Work_Order_Object)
                    Next
                    WorkOrder_Paste(UndoRedoItem.UndoRedoDestinationDirectory, False)
                    CurrentUndoRedoItems.UndoItems.Remove(UndoRedoItem)


                Case TheUndoRedoOperationType.OperationType_Modify
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(UndoRedoItem.UndoRedoSourceDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move
                    For Each Work_Order_Object As Object() In UndoRedoItem.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(Work_Order_Object)
                    Next
                    WorkOrder_Paste(UndoRedoItem.UndoRedoDestinationDirectory, False)
                    CurrentUndoRedoItems.UndoItems.Remove(UndoRedoItem)

            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ' ###################################
    ' #  Work_Orders_Redo
    ' ###################################
    Public Sub WorkOrder_Redo()
        ' Redo mirrors WorkOrder_Undo against RedoItems: the same three operation groups, but with
        ' the clipboard rooted at the recorded destination directory and the paste aimed at the
        ' recorded source directory.
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' As with undo, only RedoItems(0) is handled per call, and an item with an unmatched
        ' operation type stays in place.
        If CurrentUndoRedoItems.RedoItems.Count > 0 Then
            Dim UndoRedoItem As UndoRedoItem
            UndoRedoItem = CurrentUndoRedoItems.RedoItems(0)

            Select Case UndoRedoItem.UndoRedoOperationType
                Case TheUndoRedoOperationType.Move, TheUndoRedoOperationType.Delete, TheUndoRedoOperationType.Copy
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(UndoRedoItem.UndoRedoDestinationDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move
                    For Each Work_Order_Object As Object() In UndoRedoItem.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(Work_Order_Object)
                    Next
                    ' Passing True here matches the folder commands below, unlike the False used
                    ' by undo.
                    WorkOrder_Paste(UndoRedoItem.UndoRedoSourceDirectory, True)
                    CurrentUndoRedoItems.RedoItems.Remove(UndoRedoItem)

                Case TheUndoRedoOperationType.OperationType_Rename
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(UndoRedoItem.UndoRedoDestinationDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move
                    For Each Work_Order_Object As Object() In UndoRedoItem.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(Work_Order_Object)
                    Next
                    WorkOrder_Paste(UndoRedoItem.UndoRedoSourceDirectory, True)
                    CurrentUndoRedoItems.RedoItems.Remove(UndoRedoItem)


                Case TheUndoRedoOperationType.OperationType_Modify
                    EmptyClipBoard()
                    ClipBoard = New ClipBoard(UndoRedoItem.UndoRedoDestinationDirectory)
                    ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move
                    For Each Work_Order_Object As Object() In UndoRedoItem.UndoRedoObjects
                        ClipBoard.WorkOrderItems.Add(Work_Order_Object)
                    Next
                    WorkOrder_Paste(UndoRedoItem.UndoRedoSourceDirectory, True)
                    CurrentUndoRedoItems.RedoItems.Remove(UndoRedoItem)

            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ' ###################################
    ' #  OrganizeUndoRedo
    ' ###################################
    Public Sub OrganizeUndoRedo()
        ' Trims the history to at most three undo items and one redo item. Each check removes a
        ' single entry at the cap index, so the caps hold only when this runs after every single
        ' addition. With four undo items, the one at index 3 is removed, leaving three; with five,
        ' one removal leaves four.
        Dim Max_UndoCount As Integer = 3
        If CurrentUndoRedoItems.UndoItems.Count > Max_UndoCount Then
            CurrentUndoRedoItems.UndoItems.RemoveAt(Max_UndoCount)
        End If

        ' Redo keeps only index 0; for example, two redo items become one, with the entry at index
        ' 1 dropped.
        If CurrentUndoRedoItems.RedoItems.Count > 1 Then
            CurrentUndoRedoItems.RedoItems.RemoveAt(1)
        End If
    End Sub


    ' ###################################
    ' #  Work_Order_CopyToFolder
    ' ###################################
    Public Sub WorkOrder_CopyToFolder()
        ' The wait cursor is set before the permission check and the dialog, and restored to the
        ' default at the end on both the allowed and the denied path.
        Cursor.Current = Cursors.WaitCursor
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCutPaste_Files) = True Then

            ' The folder browser is created in local retrieval mode and seeded with
            ' CurrentDirectory, so it opens at the folder being viewed; on OK, ReturnDirectory
            ' holds the chosen target.
            Dim frmBrowse As New frmBrowseForFolder(TheFolderRetrievalMode.Retrieval_Local)
            frmBrowse.lblMain.Text = "Copy the selected work order(s) to a folder."
            frmBrowse.ReturnDirectory = CurrentDirectory
            Dim Result As DialogResult = frmBrowse.ShowDialog()

            If Result = System.Windows.Forms.DialogResult.OK Then
                ' Copy, then paste, in that order, reuses the same clipboard path as a manual copy
                ' and paste instead of writing the work orders by another route.
                WorkOrder_Copy()
                WorkOrder_Paste(frmBrowse.ReturnDirectory, True)

            End If
        Else : Dim frmSecurityDialog As New frmSecurityDialog : frmSecurityDialog.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ' ###################################
    ' #  Work_Order_MoveToFolder
    ' ###################################
    Public Sub WorkOrder_MoveToFolder()
        Cursor.Current = Cursors.WaitCursor
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCutPaste_Files) = True Then


            Dim frmBrowse As New frmBrowseForFolder(TheFolderRetrievalMode.Retrieval_Local)
            frmBrowse.lblMain.Text = "Move the selected work order(s) to a folder."
            frmBrowse.ReturnDirectory = CurrentDirectory
            Dim Result As DialogResult = frmBrowse.ShowDialog()

            If Result = System.Windows.Forms.DialogResult.OK Then
                ' Moving differs from copying only in calling WorkOrder_Cut before the paste into
                ' the chosen folder.
                WorkOrder_Cut()
                WorkOrder_Paste(frmBrowse.ReturnDirectory, True)

            End If
        Else : Dim frmSecurityDialog As New frmSecurityDialog : frmSecurityDialog.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ' ###################################
    ' #  Work_Order_SendTo
    ' ###################################
    Public Sub WorkOrder_SendTo(ByVal Path As String)
        ' Path is the target folder supplied by the caller; the option dialog shows it and lets
        ' the user choose between copying and moving the selection there.
        Cursor.Current = Cursors.WaitCursor
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCutPaste_Files) = True Then
            Dim SendToOption As New frmSendToOption
            SendToOption.lblDirectory.Text = Path
            Dim Result As DialogResult = SendToOption.ShowDialog()

            If Result = System.Windows.Forms.DialogResult.OK Then

                ' A checked chkCopy picks WorkOrder_Copy, and an unchecked one cuts the selection,
                ' so both outcomes end in the same paste into Path.
                If SendToOption.chkCopy.Checked = True Then
                    WorkOrder_Copy()
                    WorkOrder_Paste(Path, True)
                Else
                    WorkOrder_Cut()
                    WorkOrder_Paste(Path, True)
                End If

            End If
        Else : Dim frmSecurityDialog As New frmSecurityDialog : frmSecurityDialog.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub


    ' ################################
    ' # DisableFeaturesExtended
    ' ################################
    Public Sub DisableFeaturesExtended(ByVal DisableFoldersPanel As Boolean, ByVal DisableCancelSearch As Boolean)
        ' Puts the form into a busy state: the status panel switches to progress mode, the side
        ' panels and toolbar are disabled, and navigation and editing commands are turned off.
        pnlStatus.PanelMode = TheStatusRenderMode.Progress
        pnlFenraNor.DisablePanels(DisableFoldersPanel, DisableCancelSearch)
        tlbar.Enabled = False
        ' CheckFeatures runs before the explicit disables below, so whatever it enabled for the
        ' current selection or folder is switched off again afterwards. Moving this call to the
        ' end could re-enable those commands.
        CheckFeatures()
        btnBack.Enabled = False
        mnuBack.Enabled = False
        mnuForward.Enabled = False
        btnForward.Enabled = False
        mnuUp.Enabled = False
        btnUp.Enabled = False
        mnuBack.Enabled = False
        mnuForward.Enabled = False
        btnBack.Enabled = False
        btnForward.Enabled = False
        btnSearch.Enabled = False
        btnFolders.Enabled = False
        mnuSearch.Enabled = False
        mnuFolders.Enabled = False
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        btnRemove.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuDelete.Enabled = False
        mnuProperties.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
        ' The Send To sub-items are disabled one by one as well as their parent menu.
        For Each item As MagnoBarItem In mnuSendTo.Items
            item.Enabled = False
        Next
        mnuOpenSelected.Enabled = False
        mnuOpenSelectedAs.Enabled = False
        mnuOpenSelectedUser.Enabled = False
        mnuOpenSelectedUserAs.Enabled = False

        mnuRefresh.Enabled = False
    End Sub


    ' #############################
    ' # DisableFeatures
    ' #############################
    Public Sub DisableFeatures()
        ' Disables every command that depends on a selection. The dotted members are resolved on
        ' FendeTix.DranoTro.Forms.frmMain, while mnuSendTo below has no leading dot and so refers
        ' to this instance's own menu.
        With FendeTix.DranoTro.Forms.frmMain
            .btnRemove.Enabled = False
            .btnCut.Enabled = False
            .btnCopy.Enabled = False
            .mnuCut.Enabled = False
            .mnuCopy.Enabled = False
            .mnuOpenSelected.Enabled = False
            .mnuOpenSelectedAs.Enabled = False
            .mnuOpenSelectedUserAs.Enabled = False
            .mnuOpenSelectedItem.Enabled = False
            .mnuPrintSelectedItem.Enabled = False
            .mnuPrintSelectedListing.Enabled = False
            .mnuDelete.Enabled = False
            .mnuRename.Enabled = False
            .mnuCopyToFolder.Enabled = False
            .mnuMoveToFolder.Enabled = False
            .mnuProperties.Enabled = False
            .mnuChangeSecurityRestrictions.Enabled = False
            .mnuBatchChange.Enabled = False
            .mnuCopyToFolder.Enabled = False
            .mnuMoveToFolder.Enabled = False
            .mnuOpenSelectedUser.Enabled = False
            .mnuProperties.Enabled = False
            .pnlFenraNor.lblUserDelete.Enabled = False
            .pnlFenraNor.lblUserEdit.Enabled = False
            .pnlFenraNor.lblOpenWorkOrder.Enabled = False
            .pnlFenraNor.lblDeleteWorkOrder.Enabled = False
            .pnlFenraNor.lblCompanyDelete.Enabled = False
            .pnlFenraNor.lblCompanyEdit.Enabled = False
            .pnlFenraNor.lblKBDelete.Enabled = False
            .pnlFenraNor.lblKBEdit.Enabled = False
            .pnlFenraNor.lblAssetDelete.Enabled = False
            .pnlFenraNor.lblAssetViewSelected.Enabled = False
            mnuSendTo.Enabled = False
            For Each item As MagnoBarItem In mnuSendTo.Items
                item.Enabled = False
            Next
        End With
    End Sub

    ' #############################
    ' # EnableFeatures
    ' #############################
    Public Sub EnableFeatures()
        ' Re-enables the selection-dependent commands, again through
        ' FendeTix.DranoTro.Forms.frmMain for the dotted members. CheckFeaturesInvoke switches
        ' individual items back off afterwards when the selection does not support them.
        With FendeTix.DranoTro.Forms.frmMain
            .btnRemove.Enabled = True
            .btnCut.Enabled = True
            .btnCopy.Enabled = True
            .mnuCut.Enabled = True
            .mnuCopy.Enabled = True
            .mnuDelete.Enabled = True
            .mnuRename.Enabled = True
            .mnuOpenSelectedUserAs.Enabled = True
            .mnuOpenSelectedAs.Enabled = True
            .mnuOpenSelected.Enabled = True
            .mnuOpenSelectedItem.Enabled = True
            .mnuPrintSelectedItem.Enabled = True
            .mnuPrintSelectedListing.Enabled = True
            .mnuCopyToFolder.Enabled = True
            .mnuMoveToFolder.Enabled = True
            .mnuCopyToFolder.Enabled = True
            .mnuMoveToFolder.Enabled = True
            .mnuProperties.Enabled = True
            .mnuOpenSelectedUser.Enabled = True
            .mnuProperties.Enabled = True
            .mnuChangeSecurityRestrictions.Enabled = True
            .mnuBatchChange.Enabled = True
            .pnlFenraNor.lblUserDelete.Enabled = True
            .pnlFenraNor.lblUserEdit.Enabled = True
            .pnlFenraNor.lblOpenWorkOrder.Enabled = True
            .pnlFenraNor.lblDeleteWorkOrder.Enabled = True
            .pnlFenraNor.lblCompanyDelete.Enabled = True
            .pnlFenraNor.lblCompanyEdit.Enabled = True
            .pnlFenraNor.lblKBDelete.Enabled = True
            .pnlFenraNor.lblKBEdit.Enabled = True
            .pnlFenraNor.lblAssetDelete.Enabled = True
            .pnlFenraNor.lblAssetViewSelected.Enabled = True

            mnuSendTo.Enabled = True
            ' Send To items captioned "(Empty)" keep their current state, so a placeholder entry
            ' is never made clickable here; EnableSendTo applies the same rule.
            For Each item As MagnoBarItem In mnuSendTo.Items
                If item.Caption <> "(Empty)" Then
                    item.Enabled = True
                End If
            Next
        End With
    End Sub


    ' ######################################
    ' #  CheckFeatures
    ' ######################################
    Public Sub CheckFeatures()
        ' Does nothing unless FendeTix.DranoTro.Forms.frmMain is set and visible, so a hidden main
        ' window keeps its last command state.
        If FendeTix.DranoTro.Forms.frmMain IsNot Nothing Then
            If FendeTix.DranoTro.Forms.frmMain.Visible Then
                ' Control.Invoke runs CheckFeaturesInvoke on the thread that owns this form's
                ' handle and waits for it to finish, so a caller on another thread never touches
                ' the controls directly.
                Invoke(New del_DetermineObjectCount(AddressOf CheckFeaturesInvoke))
            End If
        End If
    End Sub


    ' ######################################
    ' #  CheckFeaturesInvoke
    ' ######################################
    Public Sub CheckFeaturesInvoke()
        ' On Error Resume Next makes any failing statement fall through to the next one, so an
        ' error in one rule still lets the remaining rules run and no exception reaches the Invoke
        ' caller.
        On Error Resume Next

        If FendeTix.DranoTro.Forms.frmMain IsNot Nothing Then
            If FendeTix.DranoTro.Forms.frmMain IsNot Nothing Then
                ' The selection count in the center list sets the base state. With none selected,
                ' the selection commands are disabled. With one, they are enabled. With more than
                ' one, they are enabled but company edit and open selected item are turned off.
                Select Case CenterListViewPanel.lstMain.SelectedItems.Count

                    Case 0
                        DisableFeatures()
                    Case 1
                        EnableFeatures()
                        ' A single selected item whose Tag is not a String loses cut, copy, open,
                        ' delete and properties. The open-as-user entries are switched on
                        ' afterwards regardless of the Tag type.
                        If TypeOf (CenterListViewPanel.lstMain.SelectedItems(0).Tag) IsNot String Then
                            mnuCut.Enabled = False
                            mnuCopy.Enabled = False
                            mnuCopyToFolder.Enabled = False
                            mnuMoveToFolder.Enabled = False

                            btnCut.Enabled = False
                            btnCopy.Enabled = False

                            pnlFenraNor.lblOpenWorkOrder.Enabled = False
                            mnuOpenSelected.Enabled = False
                            mnuOpenSelectedAs.Enabled = False
                            mnuDelete.Enabled = False
                            pnlFenraNor.lblDeleteWorkOrder.Enabled = False

                            mnuProperties.Enabled = False
                        End If

                        mnuOpenSelectedUser.Enabled = True
                        mnuOpenSelectedUserAs.Enabled = True

                    ' Example: selecting three work orders enables cut, copy and delete, while
                    ' lblCompanyEdit and mnuOpenSelectedItem stay disabled.
                    Case Is > 1
                        mnuOpenSelectedUser.Enabled = True
                        mnuOpenSelectedUserAs.Enabled = True
                        EnableFeatures()

                        pnlFenraNor.lblCompanyEdit.Enabled = False
                        mnuOpenSelectedItem.Enabled = False
                End Select
            End If

            ' Navigation, paste and select commands are enabled only while the center document is
            ' active; any other active document takes the else branch, which turns them off along
            ' with the editing commands.
            If CenterDocumentContainer.ActiveDocument Is CenterDocument Then


                ' Back needs more than one entry in Directories_Back: with one entry Back is
                ' disabled, and with two it is enabled. Forward needs only one entry in
                ' Directories_Forward.
                If Directories_Back.Count > 1 Then
                    btnBack.Enabled = True
                    mnuBack.Enabled = True
                Else : btnBack.Enabled = False : mnuBack.Enabled = False
                End If

                If Directories_Forward.Count > 0 Then
                    btnForward.Enabled = True
                    mnuForward.Enabled = True
                Else : btnForward.Enabled = False : mnuForward.Enabled = False
                End If


                mnuAddFavorite.Enabled = False

                btnSearch.Enabled = True
                btnFolders.Enabled = True
                mnuSearch.Enabled = True
                mnuFolders.Enabled = True

                btnUp.Enabled = True
                mnuUp.Enabled = True

                ' Paste is decided in this order. With no current directory, it is disabled. A
                ' move clipboard disables it only when the current directory equals its
                ' DestinationPath. Any other clipboard type enables it. With no clipboard, it is
                ' disabled.
                If CurrentDirectory = Nothing Then
                    btnPaste.Enabled = False
                    mnuPaste.Enabled = False
                ElseIf ClipBoard IsNot Nothing Then
                    If ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move Then
                        If CurrentDirectory = ClipBoard.DestinationPath Then
                            btnPaste.Enabled = False
                            mnuPaste.Enabled = False
                        Else
                            btnPaste.Enabled = True
                            mnuPaste.Enabled = True
                        End If
                    Else
                        btnPaste.Enabled = True
                        mnuPaste.Enabled = True
                    End If
                Else
                    btnPaste.Enabled = False
                    mnuPaste.Enabled = False

                End If
                ' A directory created from the database never allows paste, overriding the
                ' clipboard result just above.
                If CurrentDirectoryCreatedFrom = TheCreatedFrom.Created_From_Database Then
                    btnPaste.Enabled = False
                    mnuPaste.Enabled = False
                End If


                mnuSelectAll.Enabled = True
                mnuDeSelectAll.Enabled = True

            Else

                btnSearch.Enabled = False
                btnFolders.Enabled = False
                mnuSearch.Enabled = False
                mnuFolders.Enabled = False

                btnBack.Enabled = False
                mnuBack.Enabled = False

                mnuForward.Enabled = False
                btnForward.Enabled = False

                mnuUp.Enabled = False
                btnUp.Enabled = False

                btnCut.Enabled = False
                btnCopy.Enabled = False
                btnPaste.Enabled = False
                btnRemove.Enabled = False
                mnuCut.Enabled = False
                mnuCopy.Enabled = False
                mnuPaste.Enabled = False
                mnuDelete.Enabled = False
                mnuProperties.Enabled = False
                mnuCopyToFolder.Enabled = False
                mnuMoveToFolder.Enabled = False
                mnuProperties.Enabled = False
                mnuSendTo.Enabled = False
                For Each item As MagnoBarItem In mnuSendTo.Items
                    item.Enabled = False
                Next
                mnuOpenSelected.Enabled = False
                mnuOpenSelectedAs.Enabled = False
                mnuOpenSelectedUser.Enabled = False
                mnuOpenSelectedUserAs.Enabled = False

                mnuSelectAll.Enabled = False
                mnuDeSelectAll.Enabled = False
            End If

            ' Save As is turned off on every refresh, whatever the selection or document.
            mnuSaveAs.Enabled = False

            ' Up is disabled at each top-level location listed here, including both "\Work Orders"
            ' and "Work Orders"; any other path keeps the Up state set above.
            Select Case CurrentDirectory
                Case ""
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "\"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "\Work Orders"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "Work Orders"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "\Users"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "\Search Results"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "\Companies"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

                Case "\Knowledge Base"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False
                Case "\Assets"
                    btnUp.Enabled = False
                    mnuUp.Enabled = False

            End Select

            ' =====================================
            '  Render the mode.
            ' =====================================
            Select Case CurrentFolderType
                ' Folder type is applied after the selection and navigation rules and only
                ' disables or hides items. Trash and database folders lose change-restrictions,
                ' while user, company, knowledge base and asset folders go through their matching
                ' Disable...Mode methods.
                Case TheFolderType.Trash
                    mnuChangeSecurityRestrictions.Enabled = False

                Case TheFolderType.Database
                    mnuChangeSecurityRestrictions.Enabled = False

                Case TheFolderType.Users
                    DisableUsersMode()

                Case TheFolderType.Company
                    DisableCompaniesMode()

                Case TheFolderType.KnowledgeBase
                    DisableKbmode()

                Case TheFolderType.Asset
                    DisableAssetMode()

            End Select

            ' RenderRestrictions runs last, so a user without the CopyCutPaste_Files permission
            ' ends up with the clipboard commands off, whatever the earlier rules chose.
            RenderRestrictions()
        End If


    End Sub

    ' #########################################
    ' # DisableUsersMode
    ' #########################################
    Public Sub DisableUsersMode()
        ' Sets the command state for user folders. mnuRename is hidden through Visible rather than
        ' disabled, and EnableFeatures changes only Enabled, so re-enabling commands does not show
        ' it again. Unlike the other mode methods, this one leaves mnuChangeSecurityRestrictions
        ' alone.
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
    End Sub

    ' #########################################
    ' # DisableCompaniesMode
    ' #########################################
    Public Sub DisableCompaniesMode()
        ' Company folders get the same changes as user folders, plus mnuChangeSecurityRestrictions
        ' disabled; only the parent Send To menu is disabled, not its sub-items.
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
        mnuChangeSecurityRestrictions.Enabled = False
    End Sub

    ' #########################################
    ' # DisableKbmode
    ' #########################################
    Public Sub DisableKbmode()
        ' Knowledge base folders get exactly the same set of changes as company folders.
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
        mnuChangeSecurityRestrictions.Enabled = False
    End Sub

    ' #########################################
    ' # DisableAssetMode
    ' #########################################
    Public Sub DisableAssetMode()
        ' Asset folders get the same set of changes as company and knowledge base folders.
        btnCut.Enabled = False
        btnCopy.Enabled = False
        btnPaste.Enabled = False
        mnuCut.Enabled = False
        mnuCopy.Enabled = False
        mnuPaste.Enabled = False
        mnuCopyToFolder.Enabled = False
        mnuMoveToFolder.Enabled = False
        mnuRename.Visible = False
        mnuProperties.Enabled = False
        mnuSendTo.Enabled = False
        mnuChangeSecurityRestrictions.Enabled = False
    End Sub

    ' #########################################
    ' # DisableSendTo
    ' #########################################
    Public Sub DisableSendTo()
        ' Turns off the Send To menu together with each of its items, as the disable paths in
        ' CheckFeaturesInvoke and RenderRestrictions do.
        mnuSendTo.Enabled = False
        For Each mnuItem As MagnoBarItem In mnuSendTo.Items
            mnuItem.Enabled = False
        Next
    End Sub

    ' #########################################
    ' # EnableSendTo
    ' #########################################
    Public Sub EnableSendTo()
        ' Enables the Send To menu and every item except placeholders captioned "(Empty)".
        mnuSendTo.Enabled = True
        For Each mnuItem As MagnoBarItem In mnuSendTo.Items
            If mnuItem.Caption <> "(Empty)" Then
                mnuItem.Enabled = True
            End If
        Next
    End Sub

    ' #########################################
    ' # CheckClipBoard
    ' #########################################
    Public Sub CheckClipBoard()
        ' Applies the same paste rule as CheckFeaturesInvoke, but without its checks for a missing
        ' current directory or a database-created directory, so it can enable paste where a full
        ' refresh would not.
        If ClipBoard IsNot Nothing Then
            If ClipBoard.ClipBoardType = TheClipBoardType.ClipBoard_Move Then
                If CurrentDirectory = ClipBoard.DestinationPath Then
                    btnPaste.Enabled = False
                    mnuPaste.Enabled = False
                Else
                    btnPaste.Enabled = True
                    mnuPaste.Enabled = True
                End If
            Else
                btnPaste.Enabled = True
                mnuPaste.Enabled = True
            End If
        Else
            btnPaste.Enabled = False
            mnuPaste.Enabled = False
        End If
    End Sub


    ' ======================================
    ' RenderRestrictions
    ' ======================================
    Public Sub RenderRestrictions()
        ' With no current user nothing changes. Otherwise, a missing CopyCutPaste_Files permission
        ' turns off cut, copy, paste, the folder commands and all Send To items. This method never
        ' turns anything on.
        If CurrentUser IsNot Nothing Then
            If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CopyCutPaste_Files) = False Then
                mnuCut.Enabled = False
                mnuCopy.Enabled = False
                mnuPaste.Enabled = False
                mnuCopyToFolder.Enabled = False
                mnuMoveToFolder.Enabled = False
                btnCut.Enabled = False
                btnCopy.Enabled = False
                btnPaste.Enabled = False
                mnuSendTo.Enabled = False
                For Each item As MagnoBarItem In mnuSendTo.Items
                    item.Enabled = False
                Next
            End If
        End If
    End Sub

End Class
