' Shows a progress dialog while one bulk operation (deleting, copying or moving items, or changing
' user restrictions) runs on a background thread. The operation works on rows selected in the main
' form or held in its clipboard. Setting OperationMode sets the caption and icon. Load then sizes
' the progress bar and starts the worker that matches the mode. Each worker calls the remote
' management services one item at a time, passes label and list changes back to the UI thread
' through the delegates, and collects failures in ErrorEncounters. Each worker ends in EndWorker,
' which runs CompleteOperation on the main form's thread and then closes the dialog. Closing the
' dialog sets varWindowClosed, and the workers check this flag between steps so that the remaining
' items are skipped.
Imports System.Threading
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.RemoteAccess.Service

Public Class frmOperations

    ''' <summary>
    ''' Restrictions applied to every selected user row by xItem_ChangeUserPermissions. Only the
    ''' constructor that takes a policy assigns this field.
    ''' </summary>
    Private xUser_SecurityRestrictions As UserSecurityPolicy
    Private xImportedWorkOrders() As String
    ''' <summary>
    ''' The copy and move workers fill this item with the operation type, both directories and one
    ''' entry per item that succeeded. CompleteOperation then pushes it onto the main form's undo or
    ''' redo list.
    ''' </summary>
    Private xUndoRedoItem As New UndoRedoItem
    ''' <summary>
    ''' When True, the move worker stores the clipboard's directories swapped, and CompleteOperation
    ''' pushes the item onto the undo list and clears the redo list. When False, the directories are
    ''' stored as given and the item goes onto the redo list.
    ''' </summary>
    Private xUndoRedoItems As Boolean
    ''' <summary>
    ''' Set by FormClosing and read by the worker thread before each step. Once it is True, the
    ''' worker skips the remaining items and makes no further Invoke calls on this form.
    ''' </summary>
    Private varWindowClosed As Boolean = False

    Private xOperationMode As TheOperationMode
    ''' <summary>
    ''' Stays Nothing in any mode for which Load starts no worker. FormClosing uses this to decide
    ''' who runs CompleteOperation.
    ''' </summary>
    Private tempThread As Threading.Thread
    Private tempCollection As New ArrayList
    ''' <summary>
    ''' Each entry has the form "subject|message". CompleteOperation lists the entries in
    ''' frmErrorProvider once all workers have finished.
    ''' </summary>
    Public ErrorEncounters As New ArrayList
    ''' <summary>
    ''' These delegates let the worker threads run this form's methods on the UI thread through
    ''' Invoke or BeginInvoke.
    ''' </summary>
    Delegate Sub del_RenderMainForm()
    Delegate Sub del_UpdateStatus([HeaderText] As String, [StatusText] As String, [IncreaseProgress] As Boolean)
    Delegate Sub del_AddItemToListView([ListViewItem] As ListViewItem)
    Delegate Sub del_RemoveItemListView([ListViewItem] As ListViewItem)
    Delegate Sub del_CompleteOperation()

    Public ReadOnly Property User_SecurityRestrictions() As UserSecurityPolicy
        Get
            Return xUser_SecurityRestrictions
        End Get
    End Property

    Public ReadOnly Property UndoRedoItem() As UndoRedoItem
        Get
            Return xUndoRedoItem
        End Get
    End Property

    Public Property UndoRedoItems() As Boolean
        Get
            Return xUndoRedoItems
        End Get
        Set(ByVal value As Boolean)
            xUndoRedoItems = value
        End Set
    End Property

    Public Property ImportedWorkOrders() As String()
        Get
            Return xImportedWorkOrders
        End Get
        Set(ByVal value As String())
            xImportedWorkOrders = value
        End Set
    End Property

    ''' <summary>
    ''' The caller must set OperationMode before the form loads, because Load picks its worker from
    ''' that mode.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        Return
    End Sub

    ''' <summary>
    ''' Used for changing user restrictions. It stores the policy and sets the mode itself, so Load
    ''' starts xItem_ChangeUserPermissions.
    ''' </summary>
    Public Sub New(ByVal User_SecurityRestrictions As UserSecurityPolicy)
        MyBase.New()
        InitializeComponent()
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        xUser_SecurityRestrictions = User_SecurityRestrictions
        ' The mode is set after InitializeComponent because the setter writes to lblheader and
        ' imgStatus, which must already exist.
        Me.OperationMode = TheOperationMode.ChangeUserPermissions
        Return
    End Sub

    Public Property OperationMode As TheOperationMode
        Get
            Return xOperationMode
        End Get
        Set(ByVal value As TheOperationMode)
            xOperationMode = value
            ' Restore, ImportWorkOrder and ChangeUserPermissions change only the two captions and
            ' leave imgStatus unchanged.
            Select Case value
                Case TheOperationMode.Delete
                    Me.Text = "Deleting..."
                    lblheader.Text = "Deleting..."
                    imgStatus.Image = imgDelete.Image
                Case TheOperationMode.CopyItem
                    Me.Text = "Copying..."
                    lblheader.Text = "Copying..."
                    imgStatus.Image = imgCopy.Image
                Case TheOperationMode.MoveItem
                    Me.Text = "Moving..."
                    lblheader.Text = "Moving..."
                    imgStatus.Image = imgCut.Image
                Case TheOperationMode.Restore
                    Me.Text = "Restoring..."
                    lblheader.Text = "Restoring..."
                Case TheOperationMode.PermanentDelete
                    Me.Text = "Deleting..."
                    lblheader.Text = "Deleting..."
                    imgStatus.Image = imgDelete.Image
                Case TheOperationMode.ImportWorkOrder
                    Me.Text = "Importing..."
                    lblheader.Text = "Importing..."
                Case TheOperationMode.ChangeUserPermissions
                    Me.Text = "Changing Restrictions..."
                    lblheader.Text = "Changing Permissions..."
                Case TheOperationMode.DeleteCompany
                    Me.Text = "Deleting..."
                    lblheader.Text = "Deleting..."
                    imgStatus.Image = imgDelete.Image
                Case TheOperationMode.DeleteUser
                    Me.Text = "Deleting..."
                    lblheader.Text = "Deleting..."
                    imgStatus.Image = imgDelete.Image
                Case TheOperationMode.DeleteArticle, TheOperationMode.DeleteAsset
                    Me.Text = "Deleting..."
                    lblheader.Text = "Deleting..."
                    imgStatus.Image = imgDelete.Image
            End Select
            Return
        End Set
    End Property

    Private Sub frmOperations_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The worker reads this flag, finishes the current step and then skips the rest. The
        ' button is disabled so that a second close cannot be requested.
        varWindowClosed = True
        btnCancel.Enabled = False
        ' With a worker running, CompleteOperation runs once that worker has stopped.
        If tempThread Is Nothing Then
            Me.CompleteOperation()
        End If
    End Sub

    Private Sub frmOperations_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The progress maximum matches the number of items the chosen worker will iterate. That is
        ' the selected rows for the delete and permission modes, and the clipboard entries for
        ' copy and move.
        Select Case Me.OperationMode
            Case TheOperationMode.Delete
                progMain.Maximum = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                ' Every worker started here ends by calling EndWorker, so CompleteOperation runs
                ' exactly once per worker.
                tempThread = New Thread(AddressOf Item_Delete)
                tempThread.Start()
            Case TheOperationMode.CopyItem
                progMain.Maximum = modForms.frmMain.ClipBoard.WorkOrderItems.Count
                tempThread = New Thread(AddressOf xItem_Copy)
                tempThread.Start()
            Case TheOperationMode.MoveItem
                progMain.Maximum = modForms.frmMain.ClipBoard.WorkOrderItems.Count
                tempThread = New Thread(AddressOf xItem_Move)
                tempThread.Start()
            Case TheOperationMode.PermanentDelete
                progMain.Maximum = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                tempThread = New Thread(AddressOf Item_Delete)
                tempThread.Start()
            ' No worker is started for this mode, so tempThread stays Nothing and closing the form
            ' runs CompleteOperation directly.
            Case TheOperationMode.ImportWorkOrder

            Case TheOperationMode.ChangeUserPermissions
                progMain.Maximum = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                tempThread = New Thread(AddressOf xItem_ChangeUserPermissions)
                tempThread.Start()
            Case TheOperationMode.DeleteCompany
                progMain.Maximum = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                tempThread = New Thread(AddressOf Item_Delete)
                tempThread.Start()
            Case TheOperationMode.DeleteUser
                progMain.Maximum = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                tempThread = New Thread(AddressOf Item_Delete)
                tempThread.Start()
            Case TheOperationMode.DeleteArticle, TheOperationMode.DeleteAsset
                progMain.Maximum = modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                tempThread = New Thread(AddressOf Item_Delete)
                tempThread.Start()
        End Select
        ' The worker is already running at this point. It waits 50 to 100 ms before touching the
        ' form, which gives Show and DoEvents time to paint the dialog.
        MyBase.Show()
        Application.DoEvents()
    End Sub

    Private Sub frmOperations_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles MyBase.Paint

    End Sub

    ''' <summary>
    ''' Runs on the UI thread through del_RemoveItemListView. A Nothing argument is ignored.
    ''' </summary>
    Public Sub RemoveItemListView(ByVal ListViewItem As ListViewItem)
        If ListViewItem Is Nothing = False Then
            ListViewItem.Remove()
        End If
    End Sub

    ''' <summary>
    ''' Each clipboard entry is an Object array whose element 0 is a row and whose element 1 is that
    ''' row's original image index. This method puts each icon back, ignoring any entry that fails,
    ''' and then clears the clipboard even if restoring failed.
    ''' </summary>
    Public Sub RenderMainForm()
        Try
            If modForms.frmMain Is Nothing = False Then
                With modForms.frmMain
                    If .ClipBoard Is Nothing = False Then
                        For Each WorkOrderItem() As Object In .ClipBoard.WorkOrderItems
                            Try
                                Dim ListViewItem As ListViewItem = CType(WorkOrderItem(0), ListViewItem)
                                If ListViewItem Is Nothing = False Then
                                    ListViewItem.ImageIndex = CType(WorkOrderItem(1), Integer)
                                End If
                            Catch ex As Exception
                            End Try
                        Next
                    End If
                End With
            End If
        Catch ex As Exception
        End Try
        If modForms.frmMain Is Nothing = False Then
            modForms.frmMain.ClipBoard = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Adds a row to the main list on the UI thread. The workers pass a clone here, so the original
    ''' row is not added twice.
    ''' </summary>
    Public Sub AddItemToListView(ByVal ListViewItem As ListViewItem)
        If modForms.frmMain Is Nothing = False Then
            modForms.frmMain.CenterListViewPanel.lstMain.Items.Add(ListViewItem)
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the main form in a fixed order: active document, features, details, list, object
    ''' count. It then clears IsOperating. This method is called on the main form's thread, either
    ''' from EndWorker or from FormClosing when no worker exists.
    ''' </summary>
    Public Sub CompleteOperation()
        modForms.frmMain.CenterDocumentContainer.ActiveDocument = modForms.frmMain.CenterDocument
        modForms.frmMain.CheckFeatures()
        modForms.frmMain.RenderDetails()
        RefreshListView(modForms.frmMain.CenterListViewPanel.lstMain)
        modForms.frmMain.DetermineObjectCount()
        modForms.frmMain.IsOperating = False
        Application.DoEvents()
        ' ShowDialog is modal, so the worker blocked in EndWorker's Invoke does not continue until
        ' the user closes the error list.
        If ErrorEncounters.Count > 0 Then
            Dim frmErrorProvider As New frmErrorProvider
            frmErrorProvider.lstErrors.BeginUpdate()
            For Each strError As String In ErrorEncounters
                frmErrorProvider.lstErrors.Items.Add(strError)
            Next
            frmErrorProvider.lstErrors.EndUpdate()
            ' Count > 0 guarantees that index 0 exists.
            frmErrorProvider.lstErrors.SelectedIndex = 0
            frmErrorProvider.ShowDialog()
        End If
        ' Only these three modes push UndoRedoItem onto a list. All other modes still run
        ' OrganizeUndoRedo.
        If Me.OperationMode = TheOperationMode.CopyItem Or OperationMode = TheOperationMode.Delete Or OperationMode = TheOperationMode.MoveItem Then
            If UndoRedoItems Then
                modForms.frmMain.CurrentUndoRedoItems.UndoItems.Insert(0, UndoRedoItem)
                modForms.frmMain.CurrentUndoRedoItems.RedoItems.Clear()
            Else
                modForms.frmMain.CurrentUndoRedoItems.RedoItems.Insert(0, UndoRedoItem)
            End If
        End If
        modForms.frmMain.OrganizeUndoRedo()
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' An empty header or status string leaves that label as it is, so a worker can update one
    ''' label per call. Each call with IncreaseProgress True advances the bar by exactly one.
    ''' </summary>
    Public Sub UpdateStatus(ByVal HeaderText As String, ByVal StatusText As String, ByVal IncreaseProgress As Boolean)

        If IncreaseProgress = True Then
            progMain.Value += 1
        End If
        If HeaderText <> "" Then
            lblheader.Text = HeaderText
        End If
        If StatusText <> "" Then
            lblStatus.Text = StatusText
        End If
    End Sub

    ''' <summary>
    ''' Moves each clipboard work order to the clipboard's destination folder, removing its old row
    ''' and re-adding a clone only if the user is viewing the destination.
    ''' </summary>
    Private Sub xItem_Move()
        modForms.frmMain.IsOperating = True
        System.Threading.Thread.Sleep(100)
        Dim tempCollection As New ArrayList
        ' The Recycle Bin check in each branch uses whichever path ends up as the stored source.
        Select Case Me.UndoRedoItems
            Case True
                UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Move
                UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.ClipBoard.DestinationPath
                UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.ClipBoard.SourcePath
                Select Case modForms.frmMain.ClipBoard.DestinationPath
                    ' Reversing a move that went into the Recycle Bin is recorded as a Delete
                    ' rather than as a plain move.
                    Case "\Recycle Bin"
                        UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Delete
                End Select
            Case False
                UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Move
                UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.ClipBoard.SourcePath
                UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.ClipBoard.DestinationPath
                Select Case modForms.frmMain.ClipBoard.SourcePath
                    Case "\Recycle Bin"
                        UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Delete
                End Select
        End Select
        ' Each entry is an Object array: element 0 is the row and element 1 is its original image
        ' index.
        For Each WorkOrderItem() As Object In modForms.frmMain.ClipBoard.WorkOrderItems
            If varWindowClosed = False Then
                ' The percentage is computed before this call increments the bar. For example,
                ' with Maximum 4, the third item reads Value 2 and shows 50%, and Value then
                ' becomes 3.
                Me.Invoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "Moving: " & CInt((progMain.Value / progMain.Maximum) * 100) & "% Complete", "", True)
            End If
            ' These column positions are looked up again on every item. Text is parsed from the
            ' Identifier column's position.
            Dim xIdentifierIndex As Integer = modForms.frmMain.GenerateListViewFieldIndex("Identifier")
            Dim PathIndex As Integer = modForms.frmMain.GenerateListViewFieldIndex("Path")
            Dim DateDeleted As Integer = modForms.frmMain.GenerateListViewFieldIndex("Date Deleted")
            If varWindowClosed = False Then
                Try
                    ' The clone is the row that may be re-added under the destination. The
                    ' original row, still referenced by the clipboard entry, is removed.
                    Dim ListViewItem As ListViewItem = CType(WorkOrderItem(0), ListViewItem).Clone
                    If ListViewItem Is Nothing = False Then
                        Me.Invoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "", "Moving Item #" & ListViewItem.SubItems(xIdentifierIndex).Text & " (" & progMain.Value & " of " & progMain.Maximum & ")", False)
                        ' These three folders are rejected before any service call. The row's
                        ' original icon is restored and an error is recorded.
                        If modForms.frmMain.ClipBoard.DestinationPath = "\Users" Or modForms.frmMain.ClipBoard.DestinationPath = "\Archives" Or modForms.frmMain.ClipBoard.DestinationPath = "\Search Results" Then
                            CType(WorkOrderItem(0), ListViewItem).ImageIndex = CType(WorkOrderItem(1), Integer)
                            ErrorEncounters.Add("Item #" & ListViewItem.SubItems(xIdentifierIndex).Text & "|Incompatible folder: " & modForms.frmMain.ClipBoard.DestinationPath)
                        Else
                            ' A work order that is open in the client is not moved. An identifier
                            ' that does not parse as an Integer throws and is handled by the Catch
                            ' below.
                            If modForms.frmMain.IsWorkOrderOpen(CType(ListViewItem.SubItems(xIdentifierIndex).Text, Integer)) = False Then
                                If varWindowClosed = False Then
                                    Dim Response As Response = WorkOrderManagement.WorkOrder_Move(CType(ListViewItem.SubItems(xIdentifierIndex).Text, Integer), modForms.frmMain.ClipBoard.DestinationPath)
                                    If Response.Response = TheRequestResponse.[True] Then
                                        ' Removes every row whose column-1 text matches this one,
                                        ' not just the clipboard's own row.
                                        Me.RemoveWorkOrderFromListView(CType(WorkOrderItem(0), ListViewItem))
                                        ' Both paths are normalised with FormatPath, so differing
                                        ' forms of the same folder still compare equal.
                                        If FormatPath(modForms.frmMain.CurrentDirectory) = FormatPath(modForms.frmMain.ClipBoard.DestinationPath) Then
                                            ListViewItem.ImageIndex = CType(WorkOrderItem(1), Integer)
                                            ListViewItem.Selected = False
                                            If PathIndex <> -1 Then
                                                ListViewItem.SubItems(PathIndex).Text = FormatPath(modForms.frmMain.ClipBoard.DestinationPath)
                                            End If
                                            If varWindowClosed = False Then
                                                Me.Invoke(New frmOperations.del_AddItemToListView(AddressOf Me.AddItemToListView), ListViewItem)
                                            End If
                                        End If
                                        ' The undo entry keeps the original clipboard entry, that
                                        ' is, the original row together with its original icon
                                        ' index.
                                        UndoRedoItem.UndoRedoObjects.Add(WorkOrderItem)
                                    Else
                                        ErrorEncounters.Add("Work Order #" & ListViewItem.SubItems(xIdentifierIndex).Text & "|" & ErrorGenerator(Response.Response))
                                    End If
                                End If
                            Else
                                CType(WorkOrderItem(0), ListViewItem).ImageIndex = CType(WorkOrderItem(1), Integer)
                                ErrorEncounters.Add("Work Order #" & ListViewItem.SubItems(1).Text & "|Work Order is currently open.")
                            End If
                        End If
                    End If
                Catch ex As Exception
                    Try
                        ' Nested so that a failed cast while restoring the icon does not prevent
                        ' the error from being recorded.
                        CType(WorkOrderItem(0), ListViewItem).ImageIndex = CType(WorkOrderItem(1), Integer)
                    Catch ex2 As Exception
                    End Try
                    ErrorEncounters.Add("Item|" & ex.Message)
                End Try
            End If
        Next
        ' Runs even after the window has been closed, because CompleteOperation must still refresh
        ' the main form and clear IsOperating.
        Me.EndWorker()

    End Sub

    ''' <summary>
    ''' Copies each clipboard work order to the destination folder. The service returns the new
    ''' copy's identifier in ReturnID, which replaces the identifier on the cloned row.
    ''' </summary>
    Private Sub xItem_Copy()
        modForms.frmMain.IsOperating = True

        System.Threading.Thread.Sleep(50)
        Select Case Me.UndoRedoItems
            Case True
                ' A copy is reversed by sending the new copies to the Recycle Bin; both
                ' directions record it as a Copy.
                UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Copy
                UndoRedoItem.UndoRedoSourceDirectory = modForms.frmMain.ClipBoard.DestinationPath
                UndoRedoItem.UndoRedoDestinationDirectory = "\Recycle Bin"
            Case False
                UndoRedoItem.UndoRedoOperationType = TheUndoRedoOperationType.Copy
                UndoRedoItem.UndoRedoSourceDirectory = "\Recycle Bin"
                UndoRedoItem.UndoRedoDestinationDirectory = modForms.frmMain.ClipBoard.DestinationPath
        End Select
        For Each WorkOrderItem() As Object In modForms.frmMain.ClipBoard.WorkOrderItems
            If varWindowClosed = False Then
                ' The progress bar advances on every clipboard entry, including entries later
                ' rejected or failed, so it always reaches Maximum.
                Me.Invoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "Copying: " & CInt((progMain.Value / progMain.Maximum) * 100) & "% Complete", "", True)
            End If
            If varWindowClosed = False Then
                Dim xIdentifierIndex As Integer = modForms.frmMain.GenerateListViewFieldIndex("Identifier")
                Dim PathIndex As Integer = modForms.frmMain.GenerateListViewFieldIndex("Path")
                Try
                    Dim ListViewItem As ListViewItem = CType(WorkOrderItem(0), ListViewItem).Clone
                    If ListViewItem Is Nothing = False Then
                        ' Unlike the move worker, a rejected copy leaves the source row's icon
                        ' untouched.
                        If modForms.frmMain.ClipBoard.DestinationPath = "\Users" Or modForms.frmMain.ClipBoard.DestinationPath = "\Archives" Or modForms.frmMain.ClipBoard.DestinationPath = "\Search Results" Then
                            ErrorEncounters.Add("Work Order #" & ListViewItem.SubItems(xIdentifierIndex).Text & "|Incompatible folder: " & modForms.frmMain.ClipBoard.DestinationPath)
                        Else
                            If varWindowClosed = False Then
                                Me.Invoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "", "Copying Item #" & ListViewItem.SubItems(xIdentifierIndex).Text & " (" & progMain.Value & " of " & progMain.Maximum & ")", False)
                            End If
                            If varWindowClosed = False Then
                                Dim Response As Response = WorkOrderManagement.WorkOrder_Copy(CType(ListViewItem.SubItems(xIdentifierIndex).Text, Integer), modForms.frmMain.ClipBoard.DestinationPath)
                                If Response.Response = TheRequestResponse.[True] Then
                                    ' Unlike the move worker, this compares the raw paths without
                                    ' FormatPath.
                                    If modForms.frmMain.CurrentDirectory = modForms.frmMain.ClipBoard.DestinationPath Then
                                        Try
                                            ListViewItem.ImageIndex = CType(WorkOrderItem(1), Integer)
                                            ' The displayed clone gets the copy's new identifier,
                                            ' so that row refers to the copy and not to its
                                            ' source.
                                            ListViewItem.SubItems(xIdentifierIndex).Text = CType(Response.ReturnID, String)
                                            ListViewItem.Selected = False
                                            If PathIndex <> -1 Then
                                                ListViewItem.SubItems(PathIndex).Text = FormatPath(modForms.frmMain.ClipBoard.DestinationPath)
                                            End If
                                            If varWindowClosed = False Then
                                                Me.Invoke(New frmOperations.del_AddItemToListView(AddressOf Me.AddItemToListView), ListViewItem)
                                            End If
                                        Catch ex As Exception
                                        End Try
                                    End If
                                    ' The stored row is the clone. It carries the copy's
                                    ' ReturnID, so reversing this entry targets the copy and
                                    ' not its source.
                                    ListViewItem.SubItems(xIdentifierIndex).Text = CType(Response.ReturnID, String)
                                    UndoRedoItem.UndoRedoObjects.Add(New Object() {ListViewItem, ListViewItem.ImageIndex})
                                Else
                                    ' No entry is added to UndoRedoItem for a failed copy, so undo
                                    ' only affects copies that were actually created.
                                    ErrorEncounters.Add("Item #" & ListViewItem.SubItems(xIdentifierIndex).Text & "|" & ErrorGenerator(Response.Response))
                                End If

                            End If
                        End If
                    End If
                Catch ex As Exception
                    ErrorEncounters.Add("Item|" & ex.Message)
                End Try
            End If
        Next
        Me.EndWorker()

    End Sub

    ''' <summary>
    ''' Walks the selected rows and applies User_SecurityRestrictions to those whose Tag is the
    ''' string "User". Other rows still advance the progress bar but are skipped.
    ''' </summary>
    Private Sub xItem_ChangeUserPermissions()
        modForms.frmMain.IsOperating = True
        System.Threading.Thread.Sleep(100)
        For Each ListViewItem As ListViewItem In modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems
            If varWindowClosed = False Then
                Try
                    If varWindowClosed = False Then
                        Me.Invoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "Changing Restrictions: " & CInt((progMain.Value / progMain.Maximum) * 100) & "% Complete", "", True)
                    End If
                    If TypeOf (ListViewItem.Tag) Is String Then
                        If ListViewItem.Tag = "User" Then
                            If varWindowClosed = False Then
                                Me.Invoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "", "Changing restrictions for " & ListViewItem.Text, False)
                            End If
                            If varWindowClosed = False Then
                                ' The user is identified by the row's display text, not by an
                                ' Identifier column.
                                Dim Response As TheRequestResponse = User_ChangeRestrictions(ListViewItem.Text, User_SecurityRestrictions)
                                If Response <> TheRequestResponse.[True] Then
                                    ErrorEncounters.Add("User: " & ListViewItem.Text & "|Could not change restrictions: " & ErrorGenerator(Response))
                                End If
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
        Next
        Me.EndWorker()
    End Sub

    ''' <summary>
    ''' Shared by the Delete, PermanentDelete, DeleteCompany, DeleteUser, DeleteArticle and
    ''' DeleteAsset modes. The object type sent to the service comes from each row's Tag, not from
    ''' OperationMode.
    ''' </summary>
    Private Sub Item_Delete()
        modForms.frmMain.IsOperating = True
        System.Threading.Thread.Sleep(100)
        For Each ListViewItem As ListViewItem In modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems
            If varWindowClosed = False Then
                Try
                    If TypeOf (ListViewItem.Tag) Is String Then
                        If varWindowClosed = False Then
                            ' Posted through the main form with BeginInvoke, so the worker does
                            ' not wait for the labels to update, unlike the Invoke calls in the
                            ' other workers.
                            modForms.frmMain.BeginInvoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "Deleting Item(s): " & CInt((progMain.Value / progMain.Maximum) * 100) & "% Complete", "", True)
                        End If
                        Dim IdentifierIndex As Integer = modForms.frmMain.GenerateListViewFieldIndex("Identifier")
                        ' A non-numeric identifier throws here. The per-item Try records it as an
                        ' error entry and skips that item.
                        Dim xItemIdentifier As Integer = CType(ListViewItem.SubItems(IdentifierIndex).Text, Integer)
                        Dim xItemType As TheObjectType
                        ' A Tag outside these five strings leaves xItemType at the enum's default
                        ' value, and that value is still sent.
                        Select Case ListViewItem.Tag
                            Case "Asset"
                                xItemType = TheObjectType.Asset
                            Case "Work Order"
                                xItemType = TheObjectType.WorkOrder
                            Case "User"
                                xItemType = TheObjectType.User
                            Case "Company"
                                xItemType = TheObjectType.Company
                            Case "Article"
                                xItemType = TheObjectType.KnowledgeBase
                        End Select
                        If varWindowClosed = False Then
                            modForms.frmMain.BeginInvoke(New frmOperations.del_UpdateStatus(AddressOf Me.UpdateStatus), "", "Deleting " & ListViewItem.Tag & " # " & xItemIdentifier, False)
                        End If
                        If varWindowClosed = False Then
                            ' The service deletes by the "Identifier" field. The row is removed
                            ' only after the response is True, so failed items stay visible.
                            Dim xResponse As Response = ObjectManagement.Objects_Delete(New Fields.Field("Identifier", xItemIdentifier), xItemType)
                            If xResponse.Response = TheRequestResponse.[True] Then
                                If varWindowClosed = False Then
                                    Me.Invoke(New frmOperations.del_RemoveItemListView(AddressOf Me.RemoveItemListView), ListViewItem)
                                End If
                            Else
                                ' Failures use the response's own ToErrorMessage, unlike the copy
                                ' and move workers, which use ErrorGenerator.
                                ErrorEncounters.Add("Item Identifier # """ & xItemIdentifier & """|" & xResponse.ToErrorMessage)
                            End If
                        End If
                    End If
                Catch ex As Exception
                    ErrorEncounters.Add("Item: " & ListViewItem.Text & "|" & ex.Message)
                End Try
            End If
        Next
        Me.EndWorker()
    End Sub

    ''' <summary>
    ''' Ends a worker: runs CompleteOperation on the main form's thread after the last item has
    ''' finished, then closes the form if it is still open, so the caller of ShowDialog finds the
    ''' operation completed.
    ''' </summary>
    Private Sub EndWorker()
        ' Invoke waits until CompleteOperation returns, including any error dialog it shows,
        ' before the dialog is closed.
        modForms.frmMain.Invoke(New frmOperations.del_CompleteOperation(AddressOf Me.CompleteOperation))
        Try
            If varWindowClosed = False Then
                ' del_RenderMainForm is reused only because its parameterless signature matches Close.
                Me.Invoke(New frmOperations.del_RenderMainForm(AddressOf Me.Close))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub RemoveWorkOrderFromListView(ByVal ListViewItem As ListViewItem)
        Try
            ' Compares column 1 of every row in the main list. Any exception for a row, or for the
            ' whole loop, is ignored, so a failed removal leaves the row in place silently.
            For Each ListViewItem2 As ListViewItem In modForms.frmMain.CenterListViewPanel.lstMain.Items
                Try
                    If ListViewItem2.SubItems(1).Text = ListViewItem.SubItems(1).Text Then
                        ListViewItem2.Remove()
                    End If
                Catch ex As Exception

                End Try
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which sets varWindowClosed. The worker then stops after its
    ''' current step and still calls EndWorker.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        btnCancel.Enabled = False
        Me.Close()
    End Sub

End Class
