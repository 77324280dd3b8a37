' Shows one work order's correspondence in a list view and opens an email form to read or write
' messages. RenderCorrespondence takes the work order from a work order control, fills
' lstCorrespondence in reversed collection order, sets the control's tab caption and reapplies the
' saved sort. Sort state lives in the shared ModSettings.SortedColumns list as entries shaped
' "WorkOrder_Correspondence|column|order". A column click must call SetSortColumn before
' GetSortColumn(True), so the new column is stored before its order is flipped and applied.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Settings
Public Class WorkOrderCorrespondence

    Private varCurrentWorkOrder As WorkOrder
    Public Property CurrentWorkOrder() As WorkOrder
        Get
            Return varCurrentWorkOrder
        End Get
        Set(ByVal value As WorkOrder)
            varCurrentWorkOrder = value
        End Set
    End Property

    Private varCurrentWorkOrderControl As ctrlWorkOrder
    Public Property CurrentWorkOrderControl() As ctrlWorkOrder
        Get
            Return varCurrentWorkOrderControl
        End Get
        Set(ByVal value As ctrlWorkOrder)
            varCurrentWorkOrderControl = value
        End Set
    End Property

    ''' <summary>
    ''' Changes only the column part of this list's entry and keeps its stored order, or appends a
    ''' new ascending entry when none exists. For example, "WorkOrder_Correspondence|1|descending"
    ''' after a click on column 3 becomes "WorkOrder_Correspondence|3|descending". An entry with no
    ''' third part is rewritten as ascending.
    ''' </summary>
    Public Sub SetSortColumn(ByVal ColumnIndex As Integer)

        Dim FormationString As String = "WorkOrder_Correspondence" & "|" & ColumnIndex.ToString & "|"
        For Each Str As String In ModSettings.SortedColumns
            Dim SortedColumn() As String = Str.Split(CChar("|"))
            Dim Key As String = SortedColumn(0).ToString
            Dim Order As String = "ascending"
            If SortedColumn.Length = 3 Then Order = SortedColumn(2).ToString
            If Key = "WorkOrder_Correspondence" Then
                ' The sub exits right after this, so only the first matching entry is changed.
                ModSettings.SortedColumns(ModSettings.SortedColumns.IndexOf(Str)) = FormationString & Order
                Exit Sub
            End If
        Next
        ModSettings.SortedColumns.Add(FormationString & "ascending")

    End Sub

    ''' <summary>
    ''' Finds the first entry for this list and sorts by its column. When SetSortOrder is True it
    ''' also flips the order and saves it: ascending becomes descending, and any other text becomes
    ''' ascending. When it is False the stored order is reapplied unchanged.
    ''' </summary>
    Public Function GetSortColumn(Optional ByVal SetSortOrder As Boolean = True) As Integer

        Dim FormationString As String = ""
        Dim RegEntry As String = ""

        For Each Str As String In ModSettings.SortedColumns
            Dim SortedColumn() As String = Str.Split(CChar("|"))
            Dim Key As String = SortedColumn(0).ToString
            ' CInt expects every entry, whatever its key, to have a number in its second part. A
            ' malformed entry throws here.
            Dim ColumnIndex As Integer = CInt(SortedColumn(1))
            Dim Order As String = "ascending"
            If SortedColumn.Length = 3 Then Order = SortedColumn(2).ToString
            If Key = "WorkOrder_Correspondence" Then

                If SetSortOrder = True Then

                    Select Case Order

                        Case "ascending"
                            FormationString = "WorkOrder_Correspondence" & "|" & ColumnIndex.ToString & "|" & "descending"
                            Order = "descending"

                        Case Else
                            FormationString = "WorkOrder_Correspondence" & "|" & ColumnIndex.ToString & "|" & "ascending"
                            Order = "ascending"

                    End Select
                    RegEntry = Str

                End If

                SortColumn(ColumnIndex, lstCorrespondence, Order)
                Exit For

            End If
        Next
        ' The saved entry is replaced after the loop by looking up the original text kept in
        ' RegEntry. When SetSortOrder is False, FormationString stays empty and nothing is
        ' written.
        If FormationString <> "" Then ModSettings.SortedColumns(ModSettings.SortedColumns.IndexOf(RegEntry)) = FormationString

    End Function

    ''' <summary>
    ''' Any order text other than "ascending" or "descending" sorts ascending. The function always
    ''' returns True.
    ''' </summary>
    Public Function SortColumn(ByVal Index As Integer, ByVal ListView As ListView, ByVal Order As String) As Boolean

        Cursor.Current = Cursors.WaitCursor

        Dim columnSorter As New ListViewColumnSorter
        columnSorter.SortColumn = Index
        Select Case Order
            Case "ascending"
                columnSorter.Order = SortOrder.Ascending
            Case "descending"
                columnSorter.Order = SortOrder.Descending
            Case Else
                columnSorter.Order = SortOrder.Ascending
        End Select
        ListView.ListViewItemSorter = columnSorter

        ' Sort the list
        ListView.Sort()

        Cursor.Current = Cursors.Default

        Return True

    End Function

    Public Sub RenderCorrespondence(ByVal WorkOrderControl As ctrlWorkOrder)

        CurrentWorkOrderControl = WorkOrderControl
        CurrentWorkOrder = WorkOrderControl.CurrentWorkOrder
        lstCorrespondence.Items.Clear()

        If Not CurrentWorkOrder Is Nothing AndAlso Not CurrentWorkOrder.Correspondence Is Nothing Then

            ' Reverse works in place on the work order's own collection. The second Reverse below
            ' restores it, so the list shows the items from last to first while the collection
            ' keeps its order.
            CurrentWorkOrder.Correspondence.Reverse()

            For Each Correspondence As Correspondence In CurrentWorkOrder.Correspondence

                Dim Item As New ListViewItem
                Item.Text = Correspondence.Correspondence_Subject
                Item.SubItems.Add(Correspondence.Correspondence_From)
                Item.SubItems.Add(Correspondence.Correspondence_To)
                Item.SubItems.Add(Correspondence.Correspondence_Date)
                ' The Tag holds the Correspondence object that btnViewEmail_Click reads back.
                Item.Tag = Correspondence
                Item.ToolTipText = Correspondence.Correspondence_Body
                Item.ImageIndex = 0
                lstCorrespondence.Items.Add(Item)

            Next
            CurrentWorkOrder.Correspondence.Reverse()

            ' With three items the caption reads "Correspondence (3)". The caption is left
            ' unchanged when Correspondence is Nothing.
            If CurrentWorkOrder.Correspondence.Count > 0 Then WorkOrderControl.tbCorrespondence.Text = "Correspondence (" & CurrentWorkOrder.Correspondence.Count.ToString & ")" Else WorkOrderControl.tbCorrespondence.Text = "Correspondence"

        End If

        RefreshListView(lstCorrespondence)
        ' False reapplies the saved column and order without flipping them.
        GetSortColumn(False)

    End Sub

    Private Sub lstCorrespondence_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstCorrespondence.ColumnClick

        ' Say the stored entry is "…|2|ascending" and column 0 is clicked. The entry becomes
        ' "…|0|ascending", then the flip sorts column 0 descending. The order toggles on every
        ' click, even when the column changes.
        SetSortColumn(e.Column)
        GetSortColumn(True)
        RefreshListView(lstCorrespondence)

    End Sub

    Private Sub lstCorrespondence_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCorrespondence.DoubleClick

        Cursor.Current = Cursors.WaitCursor
        Application.DoEvents()
        ' The view handler runs only for exactly one selected item and is called directly. It
        ' ignores its arguments.
        If lstCorrespondence.SelectedItems.Count = 1 Then btnViewEmail_Click(Nothing, Nothing)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstCorrespondence_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstCorrespondence.KeyPress

    End Sub

    Private Sub lstCorrespondence_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstCorrespondence.KeyUp

        If e.KeyCode = Keys.Enter Then lstCorrespondence_DoubleClick(sender, e)
        ' Clearing the selection raises SelectedIndexChanged, which disables both buttons.
        If e.KeyCode = Keys.Escape Then lstCorrespondence.SelectedItems.Clear()

    End Sub

    Private Sub lstCorrespondence_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstCorrespondence.SelectedIndexChanged

        Dim ItemCount As Integer = lstCorrespondence.SelectedItems.Count

        ' The buttons are enabled for any non-empty selection, but viewing opens only the first
        ' selected item.
        If ItemCount = 0 Then

            btnViewEmail.Enabled = False
            btnExport.Enabled = False

        Else

            btnViewEmail.Enabled = True
            btnExport.Enabled = True

        End If

    End Sub

    Private Sub btnNewEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNewEmail.Click

        Cursor.Current = Cursors.WaitCursor

        ' No CurrentCorrespondence is set, so the form opens for a new message.
        Dim frmEmail As New SendEmail
        frmEmail.CurrentWorkOrder = CurrentWorkOrder
        frmEmail.CurrentWorkOrderControl = CurrentWorkOrderControl
        frmEmail.Show()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnViewEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewEmail.Click

        Cursor.Current = Cursors.WaitCursor

        If lstCorrespondence.SelectedItems.Count > 0 Then

            ' Only the first selected item is opened.
            Dim Item As ListViewItem = lstCorrespondence.SelectedItems(0)

            If Not Item.Tag Is Nothing Then

                Dim objCorrespondence As Correspondence = CType(Item.Tag, Correspondence)

                Dim frmEmail As New SendEmail
                frmEmail.CurrentWorkOrder = CurrentWorkOrder
                frmEmail.CurrentWorkOrderControl = CurrentWorkOrderControl
                frmEmail.CurrentCorrespondence = objCorrespondence
                frmEmail.Show()

            End If

        End If

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub WorkOrderCorrespondence_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        ' Dropping these references on dispose stops the control from keeping the work order and
        ' its control in memory.
        CurrentWorkOrder = Nothing
        CurrentWorkOrderControl = Nothing

    End Sub

End Class
