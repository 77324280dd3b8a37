' Event handlers for the work order control, covering the item list, the date boxes, the hours
' spinner, the asset and linked-item lists, and the docked tabs. Nearly every edit path sets the
' shared CurrentChangesSaved flag to False, so the control knows it has unsaved changes. The date
' buttons and the date menu items share state: a button's MouseDown stores its text box in
' CurrentDateTextBox, and the menu handlers then read or write that box. Each change to the hours
' text queues CalculateCharge to run later on the UI thread instead of calling it directly.
Imports System.ComponentModel
Imports FendeTix.DranoTro.Components

Partial Public Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

    Public Delegate Sub RenderError_Delegate(ByVal RequestResponse As TheRequestResponse)
    Public Delegate Sub RenderWorkOrder_Delegate()

    ''' <summary>
    ''' Parameterless delegate with the same shape as CalculateCharge, so txtHours_TextChanged can
    ''' queue that method through BeginInvoke.
    ''' </summary>
    Delegate Sub del_CalculateCharge()


    ''' <summary>
    ''' On entering the charge box, currency formatting is removed so the user edits a plain number;
    ''' if UnformatCurrency throws, the error is ignored and the text stays as it was.
    ''' </summary>
    Private Sub txtCharge_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.Enter

        Try

            txtCharge.Text = dtFunctions.UnformatCurrency(txtCharge.Text)

        Catch ex As Exception

        End Try
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        Dim SelectedItemCount As Integer

        SelectedItemCount = lstItems.SelectedItems.Count

        ' Edit and Remove are enabled only while at least one item is selected, which is the state
        ' btnItemRemove_Click checks before it acts.
        If SelectedItemCount = 0 Then
            btnItemEdit.Enabled = False
            btnItemRemove.Enabled = False
        Else
            btnItemEdit.Enabled = True
            btnItemRemove.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Does the same as btnItemEdit_Click, so a change to one of these handlers should be copied to
    ''' the other. The selected item's Tag is passed into the dialog as its note, and the note is
    ''' written back only when the user presses OK.
    ''' </summary>
    Private Sub lstItems_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick

        Cursor.Current = Cursors.WaitCursor

        If lstItems.SelectedItems.Count > 0 Then
            Dim WorkOrderItemDialog As New frmWorkOrderItemAddEdit
            With WorkOrderItemDialog
                .Text = "Edit Item for Work Order #" & CurrentWorkOrder.Identifier
                .lblheader.Text = "Edit Item for Work Order #" & CurrentWorkOrder.Identifier
            End With

            ' Only the single SelectedItem is edited, and it must be a MagnoListBoxItem for this
            ' assignment to work.
            Dim MyItem As MagnoListBoxItem = lstItems.SelectedItem

            WorkOrderItemDialog.WorkOrderNoteControl.WorkOrderNote = MyItem.Tag

            Dim DialogResponse As DialogResult = WorkOrderItemDialog.ShowDialog()

            If DialogResponse = Windows.Forms.DialogResult.OK Then
                EditItemToListView(MyItem, WorkOrderItemDialog.WorkOrderNoteControl.WorkOrderNote)
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
            ' explicitly whatever result it returned.
            WorkOrderItemDialog.Dispose()

        End If
        ' The list is repainted whether or not anything changed, including when nothing was
        ' selected.
        lstItems.Refresh()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnItemEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemEdit.Click

        Cursor.Current = Cursors.WaitCursor

        If lstItems.SelectedItems.Count > 0 Then
            Dim WorkOrderItemDialog As New frmWorkOrderItemAddEdit
            With WorkOrderItemDialog
                .Text = "Edit Item for Work Order #" & CurrentWorkOrder.Identifier
                .lblheader.Text = "Edit Item for Work Order #" & CurrentWorkOrder.Identifier
            End With

            Dim MyItem As MagnoListBoxItem = lstItems.SelectedItem

            WorkOrderItemDialog.WorkOrderNoteControl.WorkOrderNote = MyItem.Tag

            Dim DialogResponse As DialogResult = WorkOrderItemDialog.ShowDialog()

            If DialogResponse = Windows.Forms.DialogResult.OK Then
                EditItemToListView(MyItem, WorkOrderItemDialog.WorkOrderNoteControl.WorkOrderNote)
            End If
            WorkOrderItemDialog.Dispose()

        End If
        lstItems.Refresh()

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub btnItemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemRemove.Click

        ' Removal needs the button to be enabled and an item to be selected. Answering No to the
        ' prompt leaves both the list and the saved flag unchanged.
        If btnItemRemove.Enabled = True Then
            If lstItems.SelectedItems.Count > 0 Then

                Dim Response As DialogResult = MessageBox.Show("Are you sure you'd like to remove the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If Response = Windows.Forms.DialogResult.Yes Then
                    lstItems.Items.Remove(lstItems.SelectedItem)
                    Me.CurrentChangesSaved = False
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' The rate dialog's result is not read here; any effect it has stays inside frmHourlyRate.
    ''' </summary>
    Private Sub btnHourlyRate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHourlyRate.Click
        Cursor.Current = Cursors.WaitCursor
        Dim HourlyRateDialog As New frmHourlyRate
        HourlyRateDialog.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' On load, the general tab's layout is locked, the control takes the system menu font, and the
    ''' problem description gets an 8pt Tahoma default. DoEvents then processes pending window
    ''' messages before the handler returns.
    ''' </summary>
    Private Sub ctrlWorkOrderDetailedInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.tbGeneral.LayoutSystem.LockControls = True
        Me.Font = Windows.Forms.SystemInformation.MenuFont
        Me.txtProblemDescription.DefaultFontInfo = New Font("Tahoma", 8, FontStyle.Regular)

        System.Windows.Forms.Application.DoEvents()

    End Sub
 
    ''' <summary>
    ''' Has no Handles clause, so it runs only if it is attached with AddHandler;
    ''' dtFunctions.SortColumn does the sorting for the clicked column.
    ''' </summary>
    Private Sub lstFileAttachments_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        dtFunctions.SortColumn(e.Column, sender, True)
    End Sub

    Private Sub lstFileAttachments_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub

    ''' <summary>
    ''' Only file drops are accepted; for any other dragged data the effect is None, so no drop
    ''' happens.
    ''' </summary>
    Private Sub lstFileAttachments_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) = True Then
            e.Effect = DragDropEffects.All
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>
    ''' Each approval or status checkbox marks the work order as unsaved and runs CheckIfFilled
    ''' again.
    ''' </summary>
    Private Sub chkApproved_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not (Me Is Nothing) Then
            Me.CurrentChangesSaved = False
            CheckIfFilled()
        End If

    End Sub
    Private Sub chkRequesterCompleted_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not (Me Is Nothing) Then
            Me.CurrentChangesSaved = False
            CheckIfFilled()
        End If

    End Sub
    Private Sub chkTechnicianAssigned_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not (Me Is Nothing) Then
            Me.CurrentChangesSaved = False
            CheckIfFilled()
        End If

    End Sub
    Private Sub chkTechnicianUpdated_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not (Me Is Nothing) Then
            Me.CurrentChangesSaved = False
            CheckIfFilled()
        End If
    End Sub

    ''' <summary>
    ''' Adding an asset runs LookupAsset and does not clear the saved flag here, whereas removing an
    ''' asset does.
    ''' </summary>
    Private Sub lstAssets_OnItemAdded() Handles lstAssets.OnItemAdded

        LookupAsset()

    End Sub

    Private Sub lstAssets_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles lstAssets.OnItemRemoved

        Me.CurrentChangesSaved = False

    End Sub

#Region "DatePicker"

    ''' <summary>
    ''' If the current date box has text, the picker opens on that date. When ReturnDate equals
    ''' Nothing, meaning no date was chosen, the box is left as it was.
    ''' </summary>
    Private Sub mnuSelectDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectDate.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmDate As New DatePickerDialog
        If Me.CurrentDateTextBox.Text.Trim.Length <> 0 Then
            frmDate.SetDate(Me.CurrentDateTextBox.Text)
        End If
        frmDate.ShowDialog()

        If frmDate.ReturnDate = Nothing Then
        Else
            Me.CurrentDateTextBox.Text = frmDate.ReturnDate
        End If
        frmDate.Dispose()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Each date button's MouseDown records which text box the shared date menu items will act on.
    ''' mnuSelectDate, mnuSelectCurrentDate and mnuClearDate all use the last box recorded here.
    ''' </summary>
    Private Sub btnDateCompleted_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDateCompleted.MouseDown
        Me.CurrentDateTextBox = txtDateCompleted

    End Sub

    Private Sub btnDateCreated_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDateCreated.MouseDown
        Me.CurrentDateTextBox = txtDateCreated

    End Sub

    Private Sub btnDateDue_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDateDue.MouseDown
        Me.CurrentDateTextBox = txtDateDue

    End Sub

    Private Sub btnDateAssigned_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnDateAssigned.MouseDown
        Me.CurrentDateTextBox = txtDateAssigned

    End Sub

    Private Sub mnuSelectCurrentDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSelectCurrentDate.Click
        ' Now is converted implicitly to a string in the current culture's format, so the box gets
        ' the time of day as well as the date.
        Me.CurrentDateTextBox.Text = Now

    End Sub

    Private Sub mnuClearDate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearDate.Click
        ' A cleared box has zero trimmed length, so mnuSelectDate will not preload the picker from
        ' it.
        Me.CurrentDateTextBox.Text = ""

    End Sub

#End Region

    ''' <summary>
    ''' Moves the hours value in steps of 0.25 and formats it with two decimals; a blank box counts
    ''' as zero, and any other non-numeric text gets a warning balloon instead.
    ''' </summary>
    Private Sub MagnoUpDown_OnValueChanged(ByVal UpDown As MagnoUp.UpDown) Handles MagnoUpDown.OnValueChanged

        Try

            Select Case CType(UpDown, MagnoUp.UpDown)
                Case MagnoUp.UpDown.Up
                    If IsNumeric(txtHours.Text) Then
                        ' For example, "1.5" becomes "1.75", and "2" becomes "2.25".
                        txtHours.Text = Format(CDbl(txtHours.Text) + 0.25, "0.00")
                    Else
                        If txtHours.Text.Trim.Length = 0 Then
                            txtHours.Text = Format(0.25, "0.00")
                        Else
                            Me.MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Warning)
                        End If
                    End If
                Case MagnoUp.UpDown.Down
                    If IsNumeric(txtHours.Text) Then
                        ' Values below 0.25 are set to zero rather than going negative: "0.10"
                        ' becomes "0.00", and "-3" also becomes "0.00". A value of "1" becomes
                        ' "0.75".
                        If CType(txtHours.Text, Double) >= 0.25 Then
                            txtHours.Text = Format(CDbl(txtHours.Text) - 0.25, "0.00")
                        Else
                            txtHours.Text = Format(0.0, "0.00")
                        End If
                    Else
                        If txtHours.Text.Trim.Length = 0 Then
                            txtHours.Text = Format(0.0, "0.00")
                        Else
                            Me.MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Warning)
                        End If
                    End If
            End Select
        Catch ex As Exception
            ' An exception from the conversions, for example CDbl overflowing on a huge number,
            ' shows the same warning as text that is not numeric.
            Me.MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Warning)
        End Try
        ' Focus goes back to the hours box after every click, whether or not the value changed.
        txtHours.Select()
        
    End Sub

    ''' <summary>
    ''' Every change to the text, including one made by the spinner, marks the work order unsaved.
    ''' </summary>
    Private Sub txtHours_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtHours.TextChanged
        Me.CurrentChangesSaved = False

        Try
            ' BeginInvoke queues CalculateCharge to run after this event has finished. It throws
            ' if the control's handle does not exist yet, and that case is ignored, so no charge
            ' is calculated for that change.
            Me.BeginInvoke(New del_CalculateCharge(AddressOf CalculateCharge))
        Catch ex As Exception
        End Try

    End Sub

    Private Sub tbAdvanced_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' The field, attachment, link and call log child controls report edits through events, and
    ''' each one only clears the saved flag.
    ''' </summary>
    Private Sub FieldControlCollection_OnFieldUpdateMade() Handles FieldControlCollection.OnFieldUpdateMade
        CurrentChangesSaved = False
    End Sub

    Private Sub AttachmentsControl_OnAttachmentUpdateMade() Handles AttachmentsControl.OnAttachmentUpdateMade
        CurrentChangesSaved = False
    End Sub

    ''' <summary>
    ''' Opens the asset through the main form, using the edited entry's Tag as the item to open.
    ''' </summary>
    Private Sub lstAssets_OnItemEdited(ByVal Item As DraderelBoxSubItem) Handles lstAssets.OnItemEdited
        Me.Cursor = Cursors.WaitCursor
        FendeTix.DranoTro.Forms.modForms.frmMain.Open_AssetItem(Item.Tag, True)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDateAssigned_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateAssigned.Click

    End Sub

    Private Sub ctxtDate_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxtDate.Popup

    End Sub

#Region "Linking"

    ''' <summary>
    ''' In Link mode, the chosen object is fetched with the current user's credentials, using its
    ''' identifier and type. If the response is True, the object's related item is added to the work
    ''' order and the collection is assigned to the control again so the list is redrawn. Otherwise
    ''' the response's error text is shown. In Open mode, the main form opens the item directly. Any
    ''' exception on either path shows one generic error message.
    ''' </summary>
    Private Sub LinkedItemsControl_OnSelected(ByVal Mode As QuickSearchDialog.TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer) Handles LinkedItemsControl.OnSelected

        Try
            Select Case Mode
                Case QuickSearchDialog.TheCurrentMode.Link
                    Dim AccessResponse As Response = ObjectManagement.Objects_RetrieveObject(CurrentUser.User_Name, CurrentUser.User_Password, New FendeTix.DranoTro.Components.Fields.Field("Identifier", Identifier), ObjectType)

                    If AccessResponse.Response = TheRequestResponse.[True] Then
                        Dim MyObjectParent As ObjectParent = AccessResponse.ReturnObject
                        Me.CurrentWorkOrder.RelatedItems.Add(MyObjectParent.GenerateRelatedItem)
                        Me.LinkedItemsControl.LinkCollection = Me.CurrentWorkOrder.RelatedItems
                    Else
                        MessageBox.Show(AccessResponse.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                Case QuickSearchDialog.TheCurrentMode.Open
                    FendeTix.DranoTro.Forms.modForms.frmMain.Item_Open(ObjectType, Identifier)
            End Select
        Catch ex As Exception
            MessageBox.Show("An error occurred while accessing the remote item.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub LinkedItemsControl_OnLinkUpdateMade() Handles LinkedItemsControl.OnLinkUpdateMade
        Me.CurrentChangesSaved = False
    End Sub

    Private Sub btnDateCreated_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateCreated.Click

    End Sub

    Private Sub btnDateCompleted_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateCompleted.Click

    End Sub

#End Region

    ''' <summary>
    ''' These Closing handlers leave the CancelEventArgs as it is, so the tabs are not kept from
    ''' closing.
    ''' </summary>
    Private Sub DockControl2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbLinks.Closing

    End Sub

    Private Sub DockControl1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbAttachments.Closing

    End Sub

    Private Sub tbNotes_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbNotes.Closing

    End Sub

    Private Sub tbGeneral_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbGeneral.Closing

    End Sub

    Private Sub rightSandDock2_DockingStarted(ByVal sender As Object, ByVal e As System.EventArgs) Handles rightSandDock2.DockingStarted

    End Sub

    Private Sub rightSandDock2_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles rightSandDock2.QueryContinueDrag

    End Sub

    Private Sub rightSandDock2_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rightSandDock2.TabIndexChanged

    End Sub

    Private Sub tbNotes_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tbNotes.MouseClick

    End Sub

    Private Sub WorkOrderCallLog_OnChanged() Handles WorkOrderCallLog.OnChanged
        Me.CurrentChangesSaved = False
    End Sub
End Class
