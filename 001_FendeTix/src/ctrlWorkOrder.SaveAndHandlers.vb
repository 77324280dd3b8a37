' Collects the values on a work-order editing control into CurrentWorkOrder, checks them, and
' sends them to the work order service as a create or an edit. The main window's list view, tab
' caption and details pane are then brought up to date. btnOK_Click picks Add or Edit from
' CurrentMode, and both rebuild the object from the controls through GenerateWorkOrder before
' sending it. The shared flag CurrentChangesSaved is cleared by the field change handlers and set
' after a successful save. CheckIfFilled reads that flag with CurrentMode to enable or disable the
' OK button and the Save menu items. A successful Add switches the mode to Edit, so later OK
' clicks go through Edit.
#Region "Namespaces"

Imports System
Imports System.Collections
Imports System.Collections.Generic
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Components.WebServicesLayer
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Windows.Forms

#End Region

Partial Public Class ctrlWorkOrder
    Inherits System.Windows.Forms.UserControl

#Region "Work Order Control"

#Region "Events"

#End Region

#Region "Variables and Collections"

#End Region

#Region "Properites"

#End Region

#Region "Methods"

#Region "Generate"

        ''' <summary>
        ''' Copies every editable control into CurrentWorkOrder and returns that same object; Add
        ''' and Edit call it just before sending, so the object sent always matches the screen. It
        ''' is declared without a return type, so callers receive it as Object.
        ''' </summary>
        Public Function GenerateWorkOrder()

            ' The creator is only stamped when adding; an edit keeps the creator already stored on
            ' the work order.
            If CurrentMode = TheCurrentMode.Add Then CurrentWorkOrder.WoCreatedBy = CurrentUser.User_Name


            ' Must be read before the due date is overwritten further down, because it compares
            ' the stored due date with the text box. It feeds the notification flag set after
            ' RelatedItems is assigned.
            Dim DueDateChanged As Boolean = (CurrentWorkOrder.WoDateDue <> txtDateDue.Text)

        CurrentWorkOrder.WoSummary = txtSummary.Text
        ' Priority is stored as the list index, not the text, so reordering lstPriority changes
        ' the meaning of stored values.
        CurrentWorkOrder.WoPriority = lstPriority.SelectedIndex
        CurrentWorkOrder.WoStatus = lstStatus.SelectedItem


        CurrentWorkOrder.WoDateAssigned = txtDateAssigned.Text

            ' The problem and resolution texts pass through EncodeString before storage, while the
            ' activity log coming back from the service is passed through DecodeString in Add and
            ' Edit.
            CurrentWorkOrder.WoProblemDescription = dtFunctions.EncodeString(txtProblemDescription.Text)

            CurrentWorkOrder.WoDateCompleted = txtDateCompleted.Text
            CurrentWorkOrder.WoHours = txtHours.Text
            CurrentWorkOrder.WoProblemResolution = dtFunctions.EncodeString(txtResolutionDescription.Text)

            CurrentWorkOrder.Path = txtDirectory.Text
            CurrentWorkOrder.WoCharge = txtCharge.Text
            CurrentWorkOrder.WoCategory = lstCategories.SelectedItem


            CurrentWorkOrder.WoDateDue = txtDateDue.Text
            ' The asset list is rebuilt from what lstAssets shows, not from the existing
            ' WoAssetInformation, so an asset only survives a save if it is in that list box.
            CurrentWorkOrder.WoAssetInformation = GenerateAssets()

            CurrentWorkOrder.DateCreated = txtDateCreated.Text

            CurrentWorkOrder.WoCallLog = WorkOrderCallLog.RetrieveCallLogCollection()
            CurrentWorkOrder.UserDefinedFields = FieldControlCollection.CurrentUserDefinedFieldCollection

            CurrentWorkOrder.Attachments = AttachmentsControl.AttachmentCollection

            ' RelatedItems is taken from the linked items control and then has flag keys written
            ' into it. A changed due date resets the stored notification-sent flag to the string
            ' "False".
            CurrentWorkOrder.RelatedItems = LinkedItemsControl.LinkCollection
            If DueDateChanged Then CurrentWorkOrder.RelatedItems("WorkOrder_Overdue_Notification_Sent") = "False"

            ' The automation exclusion is stored as the checkbox's Boolean text ("True" or
            ' "False") under a RelatedItems key, while approval is stored as a Boolean.
            CurrentWorkOrder.RelatedItems("Automation_Exclude") = modForms.frmMain.pnlFenraNor.chkWorkOrderExcludeAutomation.Checked.ToString
            CurrentWorkOrder.WoApproved = modForms.frmMain.pnlFenraNor.chkApproved.Checked
            ' WoItems is emptied and refilled from lstItems, so the list box is the only source of
            ' task notes. Each item's Tag is converted to WorkOrderNote, which throws at run time
            ' if a Tag holds another type.
            CurrentWorkOrder.WoItems.Clear()

            For Each LW As MagnoListBoxItem In lstItems.Items

                Dim Temp As WorkOrderNote = LW.Tag
                CurrentWorkOrder.WoItems.Add(LW.Tag)

            Next

        Return CurrentWorkOrder
        End Function

        ''' <summary>
        ''' Builds a fresh asset collection from lstAssets, with each item's Tag as the identifier
        ''' and its ItemText as the name. An empty list yields an empty collection.
        ''' </summary>
        Public Function GenerateAssets() As WorkOrderAssetCollection
            Dim NewAssetCollection As New WorkOrderAssetCollection
            For Each MB As DraderelBoxSubItem In lstAssets.Items
                Dim Asset As New WorkOrderAsset
                Asset.Asset_Identifier = MB.Tag
                Asset.Asset_Name = MB.ItemText
                NewAssetCollection.Add(Asset)
            Next

        Return NewAssetCollection
        End Function

#End Region

        ''' <summary>
        ''' Creates the work order on the service when IsWorkOrderFilledOut passes; otherwise
        ''' nothing is sent and only the cursor is reset. On success the control switches to edit
        ''' mode with the server-assigned identifier, so the next save is an edit of the same
        ''' record.
        ''' </summary>
        Public Function Add(Optional ByVal CheckAttachments As Boolean = True)
            System.Windows.Forms.Cursor.Current = Cursors.AppStarting


            If IsWorkOrderFilledOut() = True Then

                GenerateWorkOrder()
                ' New work orders are marked with the "Bold" highlight; Edit clears "bold" or
                ' "true" on the next successful path, so the marker lasts until the first edit.
                CurrentWorkOrder.HighlightColor = "Bold"

                Dim CurrentResponse As Response = WorkOrderManagement.WorkOrder_Create(CurrentUser.User_Name, CurrentUser.User_Password, CurrentWorkOrder)


                If CurrentResponse.Response = TheRequestResponse.[True] Then


                    ' The identifier and GUID returned by the service are copied back so later
                    ' edits target the record just created.
                    CurrentWorkOrder.Identifier = CurrentResponse.ReturnID
                    CurrentWorkOrder.GUID = CurrentResponse.ReturnGUID
                    txtActivityLog.Text = dtFunctions.DecodeString(CurrentResponse.ReturnObject2)

                    ' A list row is only added when the main window is showing the same folder the
                    ' work order was saved to. Both paths pass through FormatPath before
                    ' comparing.
                    If dtFunctions.FormatPath(modForms.frmMain.CurrentDirectory) = dtFunctions.FormatPath(CurrentWorkOrder.Path) Then

                        ' Existing selections in the main list are cleared before the new row is
                        ' added.
                        For Each LVI As ListViewItem In modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems
                            LVI.Selected = False
                        Next


                        modForms.frmMain.AddWorkOrderToListView(CurrentWorkOrder.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames), -1)

                    End If

                    ' Edit mode makes btnOK_Click call Edit next time. Setting CurrentChangesSaved
                    ' makes btnOK_Click leave the OK button disabled.
                    CurrentMode = TheCurrentMode.Edit
                    CurrentChangesSaved = True


                    CurrentWorkOrderID = CurrentWorkOrder.Identifier

                    ' Printing is only offered once a saved record with an identifier exists.
                    btnPrint.Enabled = True

                    ' The tab caption comes either from GenerateCaption or from the plain "Work
                    ' Order" text plus the new identifier, depending on the
                    ' UseDocumentTitlesForTabs setting.
                    If ModSettings.UseDocumentTitlesForTabs = True Then

                        Me.Parent.Text = ObjectParent.GenerateCaption(CurrentWorkOrder, True)

                    Else

                        CurrentTabPage.Text = "Work Order " & CurrentWorkOrderID

                    End If

                    modForms.frmMain.RenderDetails()

                Else

                    ' On failure the control stays in Add mode with changes unsaved, so
                    ' btnOK_Click re-enables OK for another attempt.
                    System.Windows.Forms.MessageBox.Show(dtFunctions.ErrorGenerator(CurrentResponse.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)

                End If


            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Function


        ''' <summary>
        ''' Saves the current record and returns the service's response. Restricted is returned when
        ''' the user lacks the Edit_WorkOrders permission. DisplayErrorMessage only controls whether
        ''' failures are shown in a message box; the return value is the same either way.
        ''' </summary>
        Public Function Edit(Optional ByVal DisplayErrorMessage As Boolean = True, Optional ByVal CheckAttachments As Boolean = True) As TheRequestResponse


            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

            If IsWorkOrderFilledOut() = True Then

                If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Edit_WorkOrders) = True Then

                    GenerateWorkOrder()

                    ' The comparison is case-insensitive through ToLower, so "Bold", "bold" and
                    ' "TRUE" are all cleared before the record is sent.
                    If CurrentWorkOrder.HighlightColor.ToLower() = "true" Or CurrentWorkOrder.HighlightColor.ToLower() = "bold" Then CurrentWorkOrder.HighlightColor = ""


                    Dim CurrentResponse As Response = WorkOrderManagement.WorkOrder_Edit(CurrentUser.User_Name, CurrentUser.User_Password, CurrentWorkOrder)

                    If CurrentResponse.Response = TheRequestResponse.[True] Then


                        ' If the main window shows the work order's folder, its row is updated in
                        ' place, or added when EditWorkOrderToListView returns False. Otherwise
                        ' the row is deleted from the list, because the work order's path no
                        ' longer matches the displayed folder.
                        If dtFunctions.FormatPath(modForms.frmMain.CurrentDirectory) = dtFunctions.FormatPath(CurrentWorkOrder.Path) Then
                            If Not modForms.frmMain.EditWorkOrderToListView(CurrentWorkOrder.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames)) Then
                                modForms.frmMain.AddWorkOrderToListView(CurrentWorkOrder.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames), -1)
                            End If
                        Else
                            modForms.frmMain.DeleteWorkOrderToListView(CurrentWorkOrder.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames))
                        End If

                        CurrentChangesSaved = True

                        ' DateModified is set locally to the current time after a successful save,
                        ' without reading it back from the service.
                        CurrentWorkOrder.DateModified = Now
                        txtActivityLog.Text = dtFunctions.DecodeString(CurrentResponse.ReturnObject2)

                        If ModSettings.UseDocumentTitlesForTabs = True Then Me.Parent.Text = ObjectParent.GenerateCaption(CurrentWorkOrder, True)


                    ElseIf CurrentResponse.Response = TheRequestResponse.LastWriteTimeChanged Then

                        ' A LastWriteTimeChanged answer opens a dialog for the current work order.
                        ' Choosing Yes stamps DateModified and saves again by calling Edit
                        ' recursively with default arguments, so error messages are shown on the
                        ' retry even if the caller passed False. A repeated conflict opens the
                        ' dialog again.
                        Dim frmLastWriteInfo As New frmDialogLastWriteInfo
                        frmLastWriteInfo.CurrentWorkOrderID = CurrentWorkOrderID

                        Dim Result As DialogResult = frmLastWriteInfo.ShowDialog

                        If Result = DialogResult.Yes Then

                            CurrentWorkOrder.DateModified = Now
                            Return Edit()

                        End If

                    Else


                        If DisplayErrorMessage = True Then
                            MessageBox.Show(dtFunctions.ErrorGenerator(CurrentResponse.Response), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                        End If
                    End If

                    ' Every service outcome is returned here, including LastWriteTimeChanged when
                    ' the dialog is not answered with Yes.
                    Return CurrentResponse.Response
                Else

                    If DisplayErrorMessage = True Then
                        MessageBox.Show(dtFunctions.ErrorGenerator(TheRequestResponse.Restricted), Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                    End If

                    Return TheRequestResponse.Restricted

                End If

            End If

            System.Windows.Forms.Cursor.Current = Cursors.Default

        End Function


        ''' <summary>
        ''' Checks the fields in a fixed order (assigned, completed, due, charge, hours) and stops
        ''' at the first bad one. Blank or whitespace-only fields pass. Example: assigned blank and
        ''' due "abc" lets the first two checks pass; the due check fails, the balloon points at
        ''' txtDateDue, save features are disabled and False is returned.
        ''' </summary>
        Public Function CheckDatesAndCurrency(ByVal DisplayErrorMessage As Boolean) As Boolean


            If txtDateAssigned.Text.Trim.Length > 0 AndAlso Not dtFunctions.IsDate(txtDateAssigned.Text) Then

                DisableFeatures()
                If DisplayErrorMessage Then MagnoBalloon.Show("Please specify a valid date/time.", "Invalid Date/Time", txtDateAssigned, BalloonTooltipIcon.Error, True)
                Return False

            ElseIf txtDateCompleted.Text.Trim.Length > 0 AndAlso Not dtFunctions.IsDate(txtDateCompleted.Text) Then

                DisableFeatures()
                If DisplayErrorMessage Then MagnoBalloon.Show("Please specify a valid date/time.", "Invalid Date/Time", txtDateCompleted, BalloonTooltipIcon.Error, True)
                Return False

            ElseIf txtDateDue.Text.Trim.Length > 0 AndAlso Not dtFunctions.IsDate(txtDateDue.Text) Then

                DisableFeatures()
                If DisplayErrorMessage Then MagnoBalloon.Show("Please specify a valid date/time.", "Invalid Date/Time", txtDateDue, BalloonTooltipIcon.Error, True)
                Return False

            ElseIf txtCharge.Text.Trim.Length > 0 AndAlso Not IsNumeric(txtCharge.Text) Then

                DisableFeatures()
                If DisplayErrorMessage Then MagnoBalloon.Show("Please specify a valid currency value.", "Invalid Charge", txtCharge, BalloonTooltipIcon.Error, True)
                Return False

            ElseIf txtHours.Text.Trim.Length > 0 AndAlso Not IsNumeric(txtHours.Text) Then

                DisableFeatures()
                If DisplayErrorMessage Then MagnoBalloon.Show("Please specify a valid numeric value.", "Invalid Value", txtHours, BalloonTooltipIcon.Error, True)
                Return False

            Else

                ' Assigning to the function name sets the return value to True when every check
                ' passes.
                CheckDatesAndCurrency = True

            End If


        End Function


        ''' <summary>
        ''' A non-blank summary and a selected priority are the only fields required here. In edit
        ''' mode with nothing unsaved, saving is disabled; with unsaved changes, OK and Save are
        ''' enabled and Save As is disabled. In add mode only OK is enabled and the menu is left
        ''' unchanged. Any exception disables saving.
        ''' </summary>
        Public Sub CheckIfFilled()

            Try

                If txtSummary.Text.Trim.Length > 0 And lstPriority.SelectedIndex > -1 Then
                    If CurrentMode = TheCurrentMode.Edit Then
                        If CurrentChangesSaved = True Then
                            DisableFeatures()
                        Else
                            btnOK.Enabled = True
                            modForms.frmMain.mnuSave.Enabled = True
                            modForms.frmMain.mnuSaveAs.Enabled = False
                        End If
                    Else
                        btnOK.Enabled = True

                    End If
                Else
                    DisableFeatures()
                End If

            Catch ex As Exception
                DisableFeatures()
            End Try

        End Sub

        ''' <summary>
        ''' Opens the object browser for multiple asset selection only while the browse button is
        ''' enabled. On OK with a first selection present, WoAssetInformation is replaced entirely
        ''' by the checked items, each converted to Asset for its name. The list is then redrawn and
        ''' marked unsaved.
        ''' </summary>
        Public Sub LookupAsset()


            If btnBrowseEquipment.Enabled Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                Dim ObjectBrowser As New frmObjectBrowser
                ObjectBrowser.CurrentBrowseMode = TheObjectType.Asset
                ObjectBrowser.CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti
                ObjectBrowser.CurrentSideBarMode = TheCurrentSideBarMode.WorkOrderItemSelect
                Dim Result = ObjectBrowser.ShowDialog()
                If Result = DialogResult.OK Then
                    If Not ObjectBrowser.CurrentSelectedItems(0) Is Nothing Then

                        CurrentWorkOrder.WoAssetInformation.Clear()
                        Dim CItem As ObjectBase
                        For Each CItem In ObjectBrowser.CurrentSelectedItems

                            Dim Asset_Selected As Asset = CItem
                            Dim Asset As New WorkOrderAsset
                            Asset.Asset_Name = Asset_Selected.Asset_Name
                            Asset.Asset_Identifier = CItem.Identifier
                            CurrentWorkOrder.WoAssetInformation.Add(Asset)
                        Next

                        RenderAssets()
                        CurrentChangesSaved = False

                    End If

                End If


            End If
        End Sub

        ''' <summary>
        ''' Runs only for users with the Modify_WorkOrderDirectory permission. The browser starts at
        ''' the current directory text, and on OK the new path is written back, which fires
        ''' txtDirectory_TextChanged and marks the record unsaved. Cancel leaves the text unchanged.
        ''' </summary>
        Sub LookupFolder()

            If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Modify_WorkOrderDirectory) = True Then


                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor


                Dim BrowseForFolder As New frmBrowseForFolder(TheFolderRetrievalMode.Directory)
                BrowseForFolder.ReturnDirectory = txtDirectory.Text
                Select Case BrowseForFolder.ShowDialog

                    Case DialogResult.OK
                        txtDirectory.Text = BrowseForFolder.ReturnDirectory

                    Case DialogResult.Cancel
                        Exit Select


                End Select

                System.Windows.Forms.Cursor.Current = Cursors.Default

            End If
        End Sub

        ''' <summary>
        ''' Turns off every save path at once: the main menu Save and Save As and the OK button.
        ''' </summary>
        Sub DisableFeatures()
            modForms.frmMain.mnuSave.Enabled = False
            modForms.frmMain.mnuSaveAs.Enabled = False
            btnOK.Enabled = False
        End Sub

#End Region

    ''' <summary>
    ''' OK is disabled first so a second click cannot start another save while this one runs, and
    ''' DoEvents lets that change paint before the service call.
    ''' </summary>
    Public Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click


        btnOK.Enabled = False

        Application.DoEvents()

        Me.Cursor = Cursors.WaitCursor

        ' CurrentMode is compared with numeric values: 0 calls Add and 1 calls Edit; any other
        ' value does nothing.
        Select Case CurrentMode
            Case 0
                Add()
            Case 1
                Edit()

        End Select

        ' OK is re-enabled only when the save did not succeed, since a successful Add or Edit sets
        ' CurrentChangesSaved.
        btnOK.Enabled = Not CurrentChangesSaved


        Me.Cursor = Cursors.Default

    End Sub


#Region "Handles"


    ''' <summary>
    ''' Closes only while the button is enabled; the DoEvents calls let pending messages run before
    ''' and after the close.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Application.DoEvents()
        If btnClose.Enabled = True Then
            Me.Close()
        End If


        Application.DoEvents()

    End Sub

    Private Sub btnDirectory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDirectory.Click
        LookupFolder()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        If btnPrint.Enabled = True Then
            Dim ReportWizard As New frmReportWizardGenerator
            ReportWizard.CurrentReportType = frmReportWizardGenerator.ReportType.ObjectReport
            ReportWizard.CurrentReportObjectParent = CurrentWorkOrder
            ReportWizard.ShowDialog()

        End If

        System.Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Each edit marks the record unsaved and rechecks the required fields so OK and Save follow
    ''' the summary text.
    ''' </summary>
    Private Sub txtSummary_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSummary.TextChanged

        CurrentChangesSaved = False

        CheckIfFilled()


    End Sub

    ''' <summary>
    ''' Changing the assigned date marks the record unsaved and refreshes the save controls.
    ''' </summary>
    Private Sub txtDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateAssigned.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub


    Private Sub txtProblemDescription_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtProblemDescription.KeyDown
    End Sub

    Private Sub txtProblemDescription_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtProblemDescription.KeyPress
    End Sub


    ''' <summary>
    ''' Changing the problem description marks the record unsaved and refreshes the save controls.
    ''' </summary>
    Private Sub txtProblemDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtProblemDescription.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub


    ''' <summary>
    ''' Only marks the record unsaved; the OK and Save states are not refreshed here.
    ''' </summary>
    Private Sub txtDirectory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDirectory.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtCharge_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub
    ''' <summary>
    ''' Choosing the status equal to CurrentClosureStatus fills the completed date with today's
    ''' short date when the ChangeWorkOrderStatusToCompleteDateCompleted setting is on. That text
    ''' change also runs txtDate2_TextChanged.
    ''' </summary>
    Private Sub lstStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstStatus.SelectedIndexChanged

        Select Case lstStatus.SelectedItem
            Case CurrentClosureStatus

                If ModSettings.ChangeWorkOrderStatusToCompleteDateCompleted Then txtDateCompleted.Text = FormatDateTime(Now, DateFormat.ShortDate)

        End Select

        CurrentChangesSaved = False
        CheckIfFilled()

    End Sub
    Private Sub lstPriority_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPriority.SelectedIndexChanged

        CurrentChangesSaved = False
        CheckIfFilled()

    End Sub
    ''' <summary>
    ''' Detaches the handlers on the child controls and clears the correspondence references to this
    ''' control and its work order, so they do not point at a disposed control.
    ''' </summary>
    Private Sub ctrlWorkOrder_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed

        RemoveHandler LinkedItemsControl.OnLinkUpdateMade, AddressOf LinkedItemsControl_OnLinkUpdateMade
        RemoveHandler LinkedItemsControl.OnSelected, AddressOf LinkedItemsControl_OnSelected

        RemoveHandler FieldControlCollection.OnFieldUpdateMade, AddressOf FieldControlCollection_OnFieldUpdateMade
        RemoveHandler AttachmentsControl.OnAttachmentUpdateMade, AddressOf AttachmentsControl_OnAttachmentUpdateMade

        WorkOrderCorrespondence.CurrentWorkOrderControl = Nothing
        WorkOrderCorrespondence.CurrentWorkOrder = Nothing

    End Sub

    ''' <summary>
    ''' Statuses and categories are rendered before the default priority (index 1, the second entry)
    ''' and the default status are selected, because the selection needs the list contents. Those
    ''' selections fire their change handlers. Only add mode clears CurrentIsLoading and renders
    ''' correspondence here.
    ''' </summary>
    Private Sub ctrlWorkOrder_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        pnlJobInformation.Enabled = True

        tbGeneral.LayoutSystem.LockControls = True
        rightSandDock2.Font = Nothing

        RenderUserDefinedStatuses()
        RenderUserDefinedCategories()
        modForms.frmMain.pnlFenraNor.RenderDepartments()
        modForms.frmMain.pnlFenraNor.RenderLocations()
        lstPriority.SelectedIndex = 1
        lstStatus.SelectedItem = CurrentDefaultStatus
        btnClose.Enabled = True
        Select Case CurrentMode

            Case TheCurrentMode.Edit


            Case TheCurrentMode.Add
                CurrentIsLoading = False
                WorkOrderCorrespondence.RenderCorrespondence(Me)

        End Select

        Me.Dock = DockStyle.Fill

    End Sub

    ''' <summary>
    ''' The due date change only marks the record unsaved; GenerateWorkOrder compares it with the
    ''' stored value to reset the notification flag.
    ''' </summary>
    Private Sub txtDateDue_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateDue.TextChanged
        CurrentChangesSaved = False
    End Sub
    Private Sub txtCategory_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CurrentChangesSaved = False
    End Sub

    Private Sub pnlJobInformation_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlJobInformation.Paint

    End Sub


    Private Sub btnBrowseAssets_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseEquipment.Click
        LookupAsset()
    End Sub

    Private Sub txtEquipment_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CurrentChangesSaved = False
    End Sub

    Private Sub ctrlWorkOrderInformation_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Changing the created date only marks the record unsaved; the save controls are not refreshed
    ''' here.
    ''' </summary>
    Private Sub txtDateCreated_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateCreated.TextChanged
        CurrentChangesSaved = False
    End Sub

    ''' <summary>
    ''' The "&lt;Create New Category&gt;" entry opens category management, but only once
    ''' CurrentIsLoading is False. On OK the list is rebuilt and the new category selected, which
    ''' re-enters this handler with an ordinary item. The record is marked unsaved in every case,
    ''' including while loading.
    ''' </summary>
    Private Sub lstCategories_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstCategories.SelectedIndexChanged


        Cursor.Current = Cursors.WaitCursor

        If CurrentIsLoading = False Then ' Check if still Loading
            If lstCategories.SelectedItem = "<Create New Category>" Then ' Check if user wishes to create a Category

                Dim Result As DialogResult
                Dim CollectionManagement As New frmCollectionManagement
                CollectionManagement.CurrentMode = TheObjectType.WorkOrderCategory
                Result = CollectionManagement.ShowDialog()
                If Result = DialogResult.OK Then

                    ' Re-Render the Categories list
                    RenderUserDefinedCategories()

                    ' Re-Select what you just created
                    lstCategories.SelectedItem = CollectionManagement.CurrentSelectedItem

                End If

            End If
        End If

        CurrentChangesSaved = False

        Cursor.Current = Cursors.Default



    End Sub

    ''' <summary>
    ''' Builds a new note dated now with no technician and opens the note dialog titled with the
    ''' work order's identifier. On OK the note is added through AddItemToListView, which is where
    ''' GenerateWorkOrder later collects notes. Any exception is shown in a message box.
    ''' </summary>
    Private Sub btnItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemAdd.Click

        Cursor.Current = Cursors.WaitCursor
        Try

            Dim AddWorkOrderItem As New frmWorkOrderItemAddEdit
            AddWorkOrderItem.Text = "Add Task Note for Work Order #" & CurrentWorkOrder.Identifier
            AddWorkOrderItem.lblheader.Text = "Add Task Note for Work Order #" & CurrentWorkOrder.Identifier

            Dim WorkOrderItem As New WorkOrderNote
            WorkOrderItem.Item_Date = Now
            WorkOrderItem.Item_Technician = Nothing
            AddWorkOrderItem.WorkOrderNoteControl.WorkOrderNote = WorkOrderItem

            Dim Result As DialogResult = AddWorkOrderItem.ShowDialog
            If Result = DialogResult.OK Then
                AddItemToListView(AddWorkOrderItem.WorkOrderNoteControl.WorkOrderNote)
            End If
            lstItems.Refresh()
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

        Cursor.Current = Cursors.Default


    End Sub


    ''' <summary>
    ''' Changing the completed date marks the record unsaved and refreshes the save controls.
    ''' </summary>
    Private Sub txtDate2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtDateCompleted.TextChanged

        CurrentChangesSaved = False
        CheckIfFilled()

    End Sub

    Private Sub txtHours_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)


        CurrentChangesSaved = False
        CheckIfFilled()

    End Sub

    ''' <summary>
    ''' Skipped while loading or when the HourlyRateLeaveAsIs setting is on. Each technician's rate
    ''' comes from the xTechnicians cache of name and rate pairs, or else from User_GetHourlyRate.
    ''' The charge is the sum of the rates times the hours. Example: rates 40 and 25 with hours "2"
    ''' give 65 × 2 = 130, written as currency. A zero sum or non-numeric hours leaves the charge
    ''' untouched.
    ''' </summary>
    Sub CalculateCharge()
        If CurrentIsLoading = False Then
            Try

                ' Currency Rate aka charge
                Dim CurrentTech As WorkOrderTechnician
                Dim Charge As Double


                If ModSettings.HourlyRateLeaveAsIs = False Then

                    Dim NewTechnicians As New ArrayList
                    For Each CurrentTech In CurrentWorkOrder.WoTechnician
                        For Each m As Object() In xTechnicians
                            If m(0) = CurrentTech.Name Then
                                Charge += m(1)
                                NewTechnicians.Add(m)
                                ' A cached match skips the service lookup for this technician.
                                GoTo ContinueTech
                            End If
                        Next
                        Dim NewArrayList(1) As Object
                        Try

                            Dim Rate As Double = Services.Service.User_GetHourlyRate(CurrentTech.Name)
                            Charge += Rate
                            NewArrayList(0) = CurrentTech.Name
                            NewArrayList(1) = Rate
                            NewTechnicians.Add(NewArrayList)
                        Catch exx As Exception

                            Charge += 0

                        End Try
ContinueTech:
                    Next

                    ' The cache is replaced by the pairs used in this pass, so technicians no
                    ' longer on the work order drop out of it.
                    xTechnicians = NewTechnicians

                    If Charge <> 0 AndAlso IsNumeric(txtHours.Text) Then

                        txtCharge.Text = Format(Charge * CDbl(txtHours.Text), "currency")

                    End If

                End If


            Catch ex As Exception
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Changing the resolution marks the record unsaved and refreshes the save controls.
    ''' </summary>
    Private Sub txtResolutionDescription_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtResolutionDescription.TextChanged
        CurrentChangesSaved = False
        CheckIfFilled()
    End Sub

    ''' <summary>
    ''' Changing the charge marks the record unsaved and refreshes the save controls.
    ''' </summary>
    Private Sub txtCharge_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCharge.TextChanged

        CurrentChangesSaved = False
        CheckIfFilled()

    End Sub

    ''' <summary>
    ''' Reformats the charge as currency when focus leaves the box, which fires
    ''' txtCharge_TextChanged again. A formatting exception leaves the text as typed.
    ''' </summary>
    Private Sub txtCharge_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCharge.Leave
        Try
            txtCharge.Text = Format(txtCharge.Text, "Currency")
        Catch ex As Exception
            ' Nothing for bad values
        End Try
    End Sub



#End Region

#End Region


End Class
