' Hosts the main list view and handles its user interaction: sorting by column, opening items, and
' moving work orders into folders by drag and drop. The sort state for each directory is kept in
' ModSettings.SortedColumns as strings of the form "directory|column|order". A column click first
' records the new column with SetSortColumn, then GetSortColumn flips the stored order and applies
' it through SortColumn. Dragging and dropping are gated by the current user's WorkOrder_Modifying
' permission.
Option Explicit On

Imports System.Threading
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.Management

Public Class ctrlMain

    Public Delegate Sub del_StandardDelegate()
    Public GetRetrieveSelectionThread As Thread

#Region "Properties"
    Public Property InfoBarEnabled() As Boolean
        Get
            Return xInfoBarEnabled
        End Get
        Set(ByVal value As Boolean)
            xInfoBarEnabled = value
        End Set
    End Property
    Private xSummaryBarEnabled As Boolean = True
    Private xListViewCollectionMode As TheListViewCollectionMode = TheListViewCollectionMode.Management_WorkOrders
    Private xSummaryMode As TheSummaryMode = Nothing
    Private xInfoBarEnabled As Boolean = False

#End Region


    ''' <summary>
    ''' Records ColumnIndex for the current directory and keeps that directory's existing order; an
    ''' entry with only two parts counts as ascending. For example, "C:\A|2|descending" becomes
    ''' "C:\A|5|descending" after a call with 5. A directory with no entry gets a new one ending in
    ''' "ascending".
    ''' </summary>
    Public Sub SetSortColumn(ColumnIndex As Integer)
        Dim NewList As String = DranoTro.Forms.modForms.frmMain.CurrentDirectory.ToString & "|" & ColumnIndex.ToString & "|"
        Dim directory As String
        Dim sort As String

        For Each item As String In ModSettings.SortedColumns
            Dim str As String() = item.Split(CChar("|"))
            directory = str(0).ToString
            sort = "ascending"
            If str.Length = 3 Then sort = str(2).ToString
            If directory = DranoTro.Forms.modForms.frmMain.CurrentDirectory Then
                ' Exit Sub runs right after the write, so the loop never moves on over the changed
                ' list; IndexOf finds the first equal string, so of duplicate entries only the
                ' first is updated.
                ModSettings.SortedColumns(ModSettings.SortedColumns.IndexOf(item)) = NewList & sort
                Exit Sub
            End If
        Next
        ModSettings.SortedColumns.Add(NewList & "ascending")
    End Sub

    ''' <summary>
    ''' When SetSortOrder is True, this flips the stored order before applying it. After
    ''' SetSortColumn(3) on a new directory adds "dir|3|ascending", this call stores and sorts
    ''' "dir|3|descending", so the first click on a column sorts descending. With SetSortOrder
    ''' False, the stored order is reapplied unchanged.
    ''' </summary>
    Public Function GetSortColumn(Optional SetSortOrder As Boolean = True) As Integer
        Dim NewList As String = ""
        Dim NewKey As String = ""

        For Each item As String In ModSettings.SortedColumns
            Dim str As String() = item.Split(CChar("|"))
            Dim directory As String = str(0).ToString
            Dim column As Integer = CInt(str(1))
            Dim sort As String = "ascending"
            If str.Length = 3 Then sort = str(2).ToString


            If directory = DranoTro.Forms.modForms.frmMain.CurrentDirectory Then
                If SetSortOrder = True Then
                    Select Case sort
                        Case "ascending"
                            NewList = DranoTro.Forms.modForms.frmMain.CurrentDirectory.ToString & "|" & column.ToString & "|descending"
                            sort = "descending"
                        Case Else
                            NewList = DranoTro.Forms.modForms.frmMain.CurrentDirectory.ToString & "|" & column.ToString & "|ascending"
                            sort = "ascending"
                    End Select
                    ' The old entry and its replacement are saved here and written after the loop,
                    ' so the list is not changed while it is being enumerated.
                    NewKey = CStr(item)
                End If
                SortColumn(index:=column, ListView:=lstMain, Order:=sort)
                Exit For
            End If
        Next

        If NewList <> "" Then
            ModSettings.SortedColumns(ModSettings.SortedColumns.IndexOf(NewKey)) = NewList
        End If


    End Function
    ''' <summary>
    ''' Any Order other than "ascending" or "descending" falls back to ascending. A new sorter is
    ''' assigned on each call, so ListView.Sort uses only this column and order.
    ''' </summary>
    Public Function SortColumn(Index As Integer, ListView As ListView, Order As String)
        Cursor.Current = Cursors.WaitCursor

        Dim ListViewItemSorter As ListViewColumnSorter = New ListViewColumnSorter
        ListViewItemSorter.SortColumn = Index
        Select Case Order
            Case "ascending"
                ListViewItemSorter.Order = SortOrder.Ascending
            Case "descending"
                ListViewItemSorter.Order = SortOrder.Descending
            Case Else
                ListViewItemSorter.Order = SortOrder.Ascending
        End Select
        ListView.ListViewItemSorter = ListViewItemSorter

        ListView.Sort()

        Cursor.Current = Cursors.Default
        Return True
    End Function

    Private Sub lstMain_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstMain.SelectedIndexChanged
        ' CheckFeatures is skipped while the main form reports an operation in progress.
        If DranoTro.Forms.modForms.frmMain.IsOperating = False Then
            DranoTro.Forms.modForms.frmMain.CheckFeatures()
        End If
    End Sub

#Region "DoubleClick"
    Private Sub lstMain_DoubleClick(sender As Object, e As EventArgs) Handles lstMain.DoubleClick
        If lstMain.SelectedItems.Count > 0 Then
            ' Items with a String tag are opened; any other non-Nothing tag is treated as an
            ' object array whose first element names its kind.
            If TypeOf lstMain.SelectedItems(0).Tag Is String Then
                Cursor.Current = Cursors.WaitCursor
                DranoTro.Forms.modForms.frmMain.Item_Open()
                Cursor.Current = Cursors.Default
            ElseIf TypeOf lstMain.SelectedItems(0).Tag Is Object Then

                Try
                    Dim objarr As Object() = CType(lstMain.SelectedItems(0).Tag, Object())

                    If objarr IsNot Nothing Then
                        If TypeOf objarr(0) Is String Then
                            Select Case objarr(0).ToString
                                ' For a "File Folder" entry, element 2 of the array holds the
                                ' directory to move into.
                                Case "File Folder"
                                    DranoTro.Forms.modForms.frmMain.CurrentDirectoryCreatedFrom = TheCreatedFrom.FromListView
                                    Dim strCurrentDirectory As Object()
                                    strCurrentDirectory = CType(lstMain.SelectedItems(0).Tag, Object())
                                    DranoTro.Forms.modForms.frmMain.SetCurrentDirectory(CStr(strCurrentDirectory(2)))
                            End Select
                        End If
                    End If

                Catch exTarget As Exception

                End Try
            End If
        End If
    End Sub

#End Region

#Region "DragAndDrop"
    Private Sub lstMain_ItemDrag(ByVal sender As Object, ByVal e As ItemDragEventArgs) Handles lstMain.ItemDrag
        Try

            If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WorkOrder_Modifying) = False Then
                GoTo NoDrag
            End If
            Dim WorkOrderItem As ListViewItem = CType(e.Item, ListViewItem)
            ' Only items with a String tag can be dragged; folder entries with array tags cannot.
            If TypeOf WorkOrderItem.Tag Is String Then DoDragDrop(e.Item, DragDropEffects.Move)
            Exit Sub
NoDrag:

        Catch Exception As Exception
            ' Do Nothing
        End Try
    End Sub

    Private Sub lstMain_DragEnter(sender As Object, e As DragEventArgs) Handles lstMain.DragEnter
        Try
            If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WorkOrder_Modifying) = False Then
                GoTo NoDrag
            End If
            ' When permission is missing, Effect keeps its default and the drop is refused.
            e.Effect = DragDropEffects.Move
            Exit Sub
NoDrag:


        Catch Exception As Exception
            ' Do Nothing
        End Try

    End Sub

    Private Sub lstMain_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles lstMain.DragDrop
        ' Determine whether list view item data exists in the DataObject.
        Try
            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", True) Then

                ' The drop point arrives in screen coordinates and is converted to list client
                ' coordinates to find the item under the cursor.
                Dim selectedItem As ListViewItem = lstMain.GetItemAt(lstMain.PointToClient(New Point(e.X, e.Y)).X, lstMain.PointToClient(New Point(e.X, e.Y)).Y)
                Dim dragItem As ListViewItem = CType(e.Data.GetData(GetType(ListViewItem)), ListViewItem)

                ' The drop target must exist, must differ from the dragged item and must not have
                ' a String tag, so work orders can only be dropped onto non-work-order entries.
                If selectedItem IsNot Nothing AndAlso selectedItem.Equals(dragItem) = False AndAlso TypeOf selectedItem.Tag Is String = False Then
                    If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WorkOrder_Modifying) = False Then
                        GoTo NoDrag

                    Else
                        Cursor.Current = Cursors.WaitCursor

                        ' The destination path is the current directory joined with the target
                        ' item's text.
                        Dim strNewFolder As String = dtFunctions.FormatPath(DranoTro.Forms.modForms.frmMain.CurrentDirectory & "\" & selectedItem.Text)
                        DranoTro.Forms.modForms.frmMain.WorkOrder_Cut()
                        DranoTro.Forms.modForms.frmMain.WorkOrder_Paste(Directory:=strNewFolder, UndoRedoItems:=True)

                        Cursor.Current = Cursors.Default
                    End If
                End If
            End If
            Exit Sub
' Reached only through GoTo when a drop is attempted without permission; the normal path leaves
' earlier through Exit Sub.
NoDrag:
            Dim frm As New frmSecurityDialog
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

#End Region


    Private Sub lstMain_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstMain.ColumnClick
        SetSortColumn(e.Column)
        GetSortColumn()
        ' SetSortColumn must come before GetSortColumn, because GetSortColumn reads the column
        ' that SetSortColumn just stored.
        dtFunctions.RefreshListView(lstMain)
    End Sub

    Private Sub lstMain_KeyDown(sender As Object, e As KeyEventArgs) Handles lstMain.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the double-click handler, so keyboard and mouse open the selection the
            ' same way.
            lstMain_DoubleClick(sender, e)
        ElseIf e.KeyCode = Keys.Escape Then
            lstMain.SelectedItems.Clear()
        End If
    End Sub

    Private Sub ctrlMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.DoubleBuffered = True
    End Sub
End Class
