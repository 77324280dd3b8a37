' Handles the main window's menu commands and document-tab events, and runs the shutdown sequence.
' RenderTab reacts to the active tab: for the folder listing it reapplies the management mode, and
' for an open work order, article, asset or user editor it switches the side panel, menu and
' editor state to match. Most menu handlers first let pending messages run and show a wait cursor,
' then change the listed folder, open a dialog (some after a security check) or print the list.
' Closing the form asks about unsaved editors, then ExitApplication saves settings, signals the
' named-pipe event and exits the application, guarded by a shared flag.
Imports FendeTix.DranoTro.Settings.ModSettings
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.StringManagement
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.Management.CurrentSession
Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Balloon helper that RenderTab uses for its one-time hint pointing at the active tab.
    ''' </summary>
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon

#Region " Delegates "
    ''' <summary>
    ''' Each delegate type fixes the signature of one rendering or session step, so a matching
    ''' method can be passed around or run through Control.Invoke on the form's thread.
    ''' </summary>
    Public Delegate Sub del_Disconnect()
    Public Delegate Sub del_RenderItems(ByVal Collection() As Object, ByVal GetDashboardData As Boolean)
    Public Delegate Sub del_RenderFolders(ByVal FolderCollection() As Object, ByVal Collection As TreeNodeCollection)
    Public Delegate Sub del_RenderDashboard(ByVal RecentItemsCount As Integer)
    Public Delegate Sub del_DetermineObjectCount()
#End Region
    Public Delegate Sub RenderAuthentication_Delegate()
    Public Delegate Sub RenderColumns_Delegate(ByVal FolderType As TheFolderType)
    Public Delegate Sub RenderDeletion_Delegate(ByVal DeletionArray As ArrayList)
    Public Delegate Sub RenderMenu_Delegate(ByVal FolderType As TheFolderType)
    Public Delegate Sub RenderTransfer_Delegate(ByVal MoveArray As ArrayList)
    Public Delegate Sub RenderWorkOrders_Delegate()
    Public Delegate Sub delegate_ClearFolderNodes()

    ''' <summary>
    ''' Brings the side panel, menu and editor back in line with whichever tab is now active, then
    ''' calls CheckFeatures. The editor is taken as the first child control of the active document.
    ''' With no active document only CheckFeatures runs. Any exception ends the method without a
    ''' message, and one raised before CheckFeatures means CheckFeatures is not reached.
    ''' </summary>
    Public Sub RenderTab()
        Try
            If CenterDocumentContainer.ActiveDocument Is Nothing = False Then
                If CenterDocumentContainer.ActiveDocument Is CenterDocument Then
                    ' The value does not change. Any effect comes from the setter of
                    ' CurrentManagementMode running again for the folder-listing tab.
                    CurrentManagementMode = CurrentManagementMode
                Else
                    ' The editor kind is decided by the type of the tab's first control. A tab
                    ' with no controls makes Item(0) raise, which ends in the Catch.
                    If TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlWorkOrder Then
                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_WorkOrderInformation)
                        Dim CurrentPlugin As Object = CenterDocumentContainer.ActiveDocument.Controls.Item(0)
                        ' Each side-panel input gets the active work order control in its Tag, so
                        ' handlers on those inputs can reach the editor they belong to.
                        pnlFenraNor.lstTechnicians.Tag = CurrentPlugin
                        pnlFenraNor.lstRequester.Tag = CurrentPlugin
                        pnlFenraNor.lstLocation.Tag = CurrentPlugin
                        pnlFenraNor.lstDepartment.Tag = CurrentPlugin
                        pnlFenraNor.txtCompany.Tag = CurrentPlugin
                        RenderMenu(TheFolderType.WorkOrders)
                        ' CurrentChangesSaved is read before RenderSidePanel and written back
                        ' after it. Whatever filling the side panel does to that flag is undone,
                        ' so the tab keeps its saved or unsaved state.
                        Dim ChangesSaved As Boolean
                        ChangesSaved = CType(CurrentPlugin, ctrlWorkOrder).CurrentChangesSaved
                        ' Only a control that already holds a work order gets its side panel
                        ' filled and CheckIfFilled run. An empty editor keeps the panel exactly as
                        ' RenderPanel left it.
                        If CType(CurrentPlugin, ctrlWorkOrder).CurrentWorkOrder Is Nothing = False Then
                            CType(CurrentPlugin, ctrlWorkOrder).RenderSidePanel()
                            CType(CurrentPlugin, ctrlWorkOrder).CurrentChangesSaved = ChangesSaved
                            CType(CurrentPlugin, ctrlWorkOrder).CheckIfFilled()
                        End If
                    ElseIf TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlArticle Then
                        ' The article and asset branches do not call RenderMenu, so the menu stays
                        ' as the previous tab set it.
                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Articles)
                        Dim CurrentPlugin As Object = CenterDocumentContainer.ActiveDocument.Controls.Item(0)
                        Dim ChangesSaved As Boolean
                        ChangesSaved = CType(CurrentPlugin, ctrlArticle).CurrentChangesSaved
                        If CType(CurrentPlugin, ctrlArticle) Is Nothing = False Then
                            CType(CurrentPlugin, ctrlArticle).RenderSidePanel()
                            CType(CurrentPlugin, ctrlArticle).CurrentChangesSaved = ChangesSaved
                        End If
                    ElseIf TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlAsset Then
                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_Asset)
                        Dim CurrentPlugin As Object = CenterDocumentContainer.ActiveDocument.Controls.Item(0)
                        Dim ChangesSaved As Boolean
                        ChangesSaved = CType(CurrentPlugin, ctrlAsset).CurrentChangesSaved
                        If CType(CurrentPlugin, ctrlAsset) Is Nothing = False Then
                            CType(CurrentPlugin, ctrlAsset).RenderSidePanel()
                            CType(CurrentPlugin, ctrlAsset).CurrentChangesSaved = ChangesSaved
                        End If
                    ElseIf TypeOf CenterDocumentContainer.ActiveDocument.Controls.Item(0) Is ctrlUser Then
                        ' Users get both the user side panel and the Users menu. The saved flag is
                        ' kept across RenderSidePanel, as for the other editors.
                        pnlFenraNor.RenderPanel(pnlFenraNor.pnlManagement_UserInformation)
                        RenderMenu(TheFolderType.Users)
                        Dim CurrentPlugin As Object = CenterDocumentContainer.ActiveDocument.Controls.Item(0)
                        Dim ChangesSaved As Boolean
                        ChangesSaved = CType(CurrentPlugin, ctrlUser).CurrentChangesSaved
                        If CType(CurrentPlugin, ctrlUser) Is Nothing = False Then
                            CType(CurrentPlugin, ctrlUser).RenderSidePanel()
                            CType(CurrentPlugin, ctrlUser).CurrentChangesSaved = ChangesSaved
                        End If
                    End If
                    ' The flag is cleared right after the balloon shows, so the hint appears for
                    ' the first editor tab only, unless something sets the flag again.
                    If ShowHelpBalloon_TabularInformation = True Then
                        MagnoBalloon.Show("To switch back to the folder listing, click this tab.", "Switch Between Tabs", BalloonTooltipIcon.Info, CenterDocumentContainer.ActiveDocument, BalloonAlignment.BottomLeft, False, False, 15)
                        ShowHelpBalloon_TabularInformation = False
                    End If
                End If
            End If
            ' Runs for the listing tab, for every editor tab and when no document is active.
            CheckFeatures()
        Catch ex As Exception

        End Try
    End Sub

#Region "   Main Form Method Handlers   "
#Region " Line 2: Button Clicks"

    ''' <summary>
    ''' Same pattern as the other folder buttons. DoEvents lets pending messages run before the wait
    ''' cursor is set and the folder path is loaded. The default cursor comes back only if
    ''' SetCurrentDirectory returns normally.
    ''' </summary>
    Private Sub mnuKnowledgeBase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuKnowledgeBase.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        SetCurrentDirectory("\Knowledge Base")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Switches the listing to the Companies folder path.
    ''' </summary>
    Private Sub mnuCompanies_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCompanies.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        SetCurrentDirectory("\Companies")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Lets the editor inside a closing tab veto the close. When it agrees, the editor and the tab
    ''' are disposed at once rather than left for later collection. A tab with no controls closes
    ''' with no check.
    ''' </summary>
    Private Sub CenterDocumentContainer_DocumentClosing(ByVal sender As Object, ByVal e As TD.SandDock.DocumentClosingEventArgs) Handles CenterDocumentContainer.DocumentClosing
        Try
            If e.DockControl.Controls.Count > 0 Then
                Dim CurrentControl As Object = e.DockControl.Controls.Item(0)
                ' CurrentControl is typed Object, so Close is bound late. It must exist on the
                ' editor and return a Boolean. False keeps the tab open, and a missing member
                ' raises and is swallowed, leaving Cancel unchanged.
                e.Cancel = Not CurrentControl.Close()
                If e.Cancel = False Then
                    If Not e.DockControl Is Nothing Then
                        If e.DockControl.Controls.Count > 0 Then
                            If Not e.DockControl.Controls.Item(0) Is Nothing Then
                                ' The inner control is disposed before its DockControl container.
                                e.DockControl.Controls.Item(0).Dispose()
                                e.DockControl.Dispose()
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Switches the listing to the Assets folder path.
    ''' </summary>
    Private Sub mnuAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAsset.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        SetCurrentDirectory("\Assets")
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " Line 3: Menu Commands "

    ''' <summary>
    ''' Article_Add starts a new knowledge base article behind the wait cursor.
    ''' </summary>
    Private Sub mnuNewKnowledgeBaseArticle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewKnowledgeBaseArticle.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Article_Add()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Asset_Add starts a new asset behind the wait cursor.
    ''' </summary>
    Private Sub mnuNewAsset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewAsset.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Asset_Add()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Only a user whose security restrictions allow Edit_Categories gets the management form.
    ''' Everyone else sees frmSecurityDialog instead. Departments and locations below follow the
    ''' same gate with their own operation.
    ''' </summary>
    Private Sub mnuManageCategories_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageCategories.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Edit_Categories) = True Then
            Dim Managment As New frmCollectionManagement
            ' The same frmCollectionManagement form edits different lists. CurrentMode chooses
            ' which one and must be set before ShowDialog.
            Managment.CurrentMode = TheObjectType.WorkOrderCategory
            Managment.ShowDialog() : Managment = Nothing
        Else
            Dim dlgSecurity As New frmSecurityDialog : dlgSecurity.ShowDialog() : dlgSecurity = Nothing
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuManageDepartments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageDepartments.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Edit_Departments) = True Then
            Dim Managment As New frmCollectionManagement
            ' Department mode of the shared collection form.
            Managment.CurrentMode = TheObjectType.Department
            Managment.ShowDialog() : Managment = Nothing
        Else
            Dim dlgSecurity As New frmSecurityDialog : dlgSecurity.ShowDialog() : dlgSecurity = Nothing
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuManageLocations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuManageLocations.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Edit_Locations) = True Then
            Dim Managment As New frmCollectionManagement
            ' Location mode of the shared collection form.
            Managment.CurrentMode = TheObjectType.Location
            Managment.ShowDialog() : Managment = Nothing
        Else
            Dim dlgSecurity As New frmSecurityDialog : dlgSecurity.ShowDialog() : dlgSecurity = Nothing
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the batch edit form modally. Control returns here only after it closes.
    ''' </summary>
    Private Sub mnuBatchChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBatchChange.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim Managment As New BatchEditForm
        Managment.ShowDialog()
        Managment = Nothing

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the export dialog modally.
    ''' </summary>
    Private Sub mnuExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExport.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim CurrentForm As New frmExport
        CurrentForm.ShowDialog()
        CurrentForm = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The statistics wizard is shown modeless with Show, so the main window stays usable while it
    ''' is open, unlike the report dialog.
    ''' </summary>
    Private Sub mnuStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStatistics.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim CurrentForm As New ReportStatisticsWizard
        CurrentForm.Show()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the report wizard modally. The Print Report menu opens the same dialog.
    ''' </summary>
    Private Sub mnuReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReports.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim CurrentForm As New ReportWizardDialog
        CurrentForm.ShowDialog()
        CurrentForm = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Prints every row of the main list under the company name. CurrentFolderType only picks the
    ''' title. Case Else gives "Work Order Listing" for work orders and for any folder type not
    ''' named here.
    ''' </summary>
    Private Sub mnuPrintCurrentListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintCurrentListing.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Select Case CurrentFolderType
            Case TheFolderType.Asset
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Asset Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.Items)
            Case TheFolderType.Company
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Company Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.Items)
            Case TheFolderType.KnowledgeBase
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Knowledge Base Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.Items)
            Case TheFolderType.Users
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "User Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.Items)
            Case Else
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Work Order Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.Items)
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same title choice as the full listing, but only the selected rows go to
    ''' PrintListViewContents.
    ''' </summary>
    Private Sub mnuPrintSelectedListing_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSelectedListing.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Select Case CurrentFolderType
            Case TheFolderType.Asset
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Asset Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.SelectedItems)
            Case TheFolderType.Company
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Company Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.SelectedItems)
            Case TheFolderType.KnowledgeBase
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Knowledge Base Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.SelectedItems)
            Case TheFolderType.Users
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "User Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.SelectedItems)
            Case Else
                PrintManagement.PrintListViewContents(DranoTro.Settings.ModSettings.ClientProperties.Client_CompanyName, "Work Order Listing", "", CenterListViewPanel.lstMain, CenterListViewPanel.lstMain.SelectedItems)
        End Select
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same modal report wizard as mnuReports.
    ''' </summary>
    Private Sub mnuPrintReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintReport.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim CurrentForm As New ReportWizardDialog
        CurrentForm.ShowDialog()
        CurrentForm = Nothing
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the attachment e-mail dialog for the first selected row's work order.
    ''' </summary>
    Private Sub mnuSendEmailRecipient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendEmailRecipient.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim CurrentForm As New AttachmentDownloadEmail
        Try
            If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
                ' The Identifier column is found by name through GenerateListViewFieldIndex, so
                ' column order does not matter. If the column is missing or its text is not an
                ' integer, the Catch leaves CurrentWorkOrderID unset and the dialog still opens.
                CurrentForm.CurrentWorkOrderID = CInt(CenterListViewPanel.lstMain.SelectedItems.Item(0).SubItems(GenerateListViewFieldIndex("Identifier")).Text)
            End If
        Catch ex As Exception : End Try
        CurrentForm.ShowDialog()
        CurrentForm = Nothing
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' The status bar sizing grip shows only for a normal window. Maximized hides it, and
    ''' minimizing leaves it as it was.
    ''' </summary>
    Private Sub frmMain_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Maximized Then
            pnlStat.SizingGrip = False
        ElseIf Me.WindowState = FormWindowState.Minimized Then

        Else
            pnlStat.SizingGrip = True
        End If
    End Sub

#Region " Edit Menu Commands "

    ''' <summary>
    ''' Quick Find opens modeless in Open mode. Its OnSelected event feeds QuickFindSelection.
    ''' </summary>
    Private Sub mnuQuickFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuQuickFind.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim QuickFind As New QuickSearchDialog
        QuickFind.CurrentMode = QuickSearchDialog.TheCurrentMode.Open
        QuickFind.Show()
        ' The handler is attached after Show. Because the dialog is modeless, Show returns before
        ' any selection can be raised.
        AddHandler QuickFind.OnSelected, AddressOf QuickFindSelection
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the picked item by object type and identifier through Item_Open.
    ''' </summary>
    Public Sub QuickFindSelection(ByVal SelectionType As QuickSearchDialog.TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer)
        Cursor.Current = Cursors.WaitCursor
        Select Case SelectionType
            Case QuickSearchDialog.TheCurrentMode.Open
                Item_Open(ObjectType, Identifier)
            ' Select results are ignored here, and only Open opens an item.
            Case QuickSearchDialog.TheCurrentMode.Select

        End Select
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The enabled state of mnuOpenItem decides whether printing runs. When it is disabled the
    ''' click does nothing.
    ''' </summary>
    Private Sub mnuPrintSelectedItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintSelectedItem.Click
        System.Windows.Forms.Application.DoEvents()
        If mnuOpenItem.Enabled = True Then
            Cursor.Current = Cursors.WaitCursor
            ' Goes through modForms.frmMain, the shared main-form reference, rather than Me.
            modForms.frmMain.Item_Print()
            Cursor.Current = Cursors.Default
        End If
    End Sub

#End Region

#Region " Tools Menu Commands "
    ''' <summary>
    ''' Opens the send-to menu configuration dialog modally.
    ''' </summary>
    Private Sub mnuSendToCustomize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSendToCustomize.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim Config As New frmConfigMenus
        Config.ShowDialog()
        Config = Nothing
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' The new-note form opens modeless. Clearing the local variable does not close it.
    ''' </summary>
    Private Sub mnuNewNote_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewNote.Click
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim CurrentForm As New frmNoteNew
        CurrentForm.Show()
        CurrentForm = Nothing
        Cursor.Current = Cursors.Default
    End Sub
#End Region

    ''' <summary>
    ''' Asks once about unsaved editors before shutting down. OK stops asking and exits. Cancel
    ''' shows the form again and cancels the close. Any other result moves on to the next tab.
    ''' Errors for a single tab are swallowed and that tab is skipped.
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The window is hidden first, and DoEvents repaints, so it disappears before the save
        ' prompt and shutdown work.
        Me.Hide()
        System.Windows.Forms.Application.DoEvents()
        For Each Document As TD.SandDock.DockControl In Me.CenterDocumentContainer.Documents
            Try
                If TypeOf Document.Controls.Item(0) Is ctrlWorkOrder Then
                    If CType(Document.Controls.Item(0), ctrlWorkOrder).CurrentChangesSaved = True Then
                        Continue For
                    End If

                    ' frmSaveChanges is set on the first prompt and not cleared here, so at most
                    ' one prompt appears. Later unsaved tabs are passed over once it exists.
                    If frmSaveChanges Is Nothing Then
                        frmSaveChanges = New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog()
                            Case Windows.Forms.DialogResult.OK
                                ' OK leaves the loop without checking the remaining tabs and goes
                                ' on to exit.
                                Exit For
                            Case Windows.Forms.DialogResult.Cancel
                                Me.Show()
                                System.Windows.Forms.Application.DoEvents()
                                ' Setting Cancel keeps the form alive. Exit Sub skips
                                ' CurrentWindowClosed and ExitApplication.
                                e.Cancel = True
                                Exit Sub
                        End Select
                    End If
                ElseIf TypeOf Document.Controls.Item(0) Is ctrlUser Then
                    If CType(Document.Controls.Item(0), ctrlUser).CurrentChangesSaved = True Then
                        Continue For
                    End If

                    If frmSaveChanges Is Nothing Then
                        frmSaveChanges = New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog()
                            Case Windows.Forms.DialogResult.OK
                                Exit For
                            Case Windows.Forms.DialogResult.Cancel
                                Me.Show()
                                System.Windows.Forms.Application.DoEvents()
                                e.Cancel = True
                                Exit Sub
                        End Select
                    End If
                ElseIf TypeOf Document.Controls.Item(0) Is ctrlAsset Then
                    If CType(Document.Controls.Item(0), ctrlAsset).CurrentChangesSaved = True Then
                        Continue For
                    End If

                    If frmSaveChanges Is Nothing Then
                        frmSaveChanges = New frmSaveChanges
                        Select Case frmSaveChanges.ShowDialog()
                            Case Windows.Forms.DialogResult.OK
                                Exit For
                            Case Windows.Forms.DialogResult.Cancel
                                Me.Show()
                                System.Windows.Forms.Application.DoEvents()
                                e.Cancel = True
                                Exit Sub
                        End Select
                    End If
                ElseIf TypeOf Document.Controls.Item(0) Is ctrlArticle Then
                    ' The test is written the other way round from the other editors, but it has
                    ' the same effect: only unsaved articles reach the prompt.
                    If CType(Document.Controls.Item(0), ctrlArticle).CurrentChangesSaved = False Then
                        If frmSaveChanges Is Nothing Then
                            frmSaveChanges = New frmSaveChanges
                            Select Case frmSaveChanges.ShowDialog()
                                Case Windows.Forms.DialogResult.OK
                                    Exit For
                                Case Windows.Forms.DialogResult.Cancel
                                    Me.Show()
                                    System.Windows.Forms.Application.DoEvents()
                                    e.Cancel = True
                                    Exit Sub
                            End Select
                        End If
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
        ' Marks the window as closed before shutdown starts.
        CurrentWindowClosed = True
        ExitApplication()
    End Sub

    ''' <summary>
    ''' Shuts the session down in order: abort the web service call, remove the tray icon and
    ''' toolbar band, stop the background process, save columns and settings, then signal the
    ''' named-pipe event. Each step except SaveColumns and SaveSettings has its own Try, so one
    ''' failure does not stop the others. An exception from those two leaves the method before the
    ''' pipe signal and Exit.
    ''' </summary>
    Public Sub ExitApplication()
        Try
            ' Aborting the shared service first stops any pending web call from holding up the
            ' steps below.
            WebServicesLayer.Services.Service.Abort()
        Catch ex As Exception
        End Try

        Try
            notificationIcon.Visible = False
            ' The band is removed only if SystemBar still lists it, since Remove on a missing band
            ' is not wanted.
            If SystemBar.Bands.IndexOf(tlbar) <> -1 Then SystemBar.Bands.Remove(tlbar)
            FirstRun = False
        Catch ex As Exception
        End Try
        Try
            ' Clearing this flag tells the background loop to stop. The value is only written
            ' here.
            RunBackgroundProcess = False
        Catch ex As Exception
        End Try

        ' Columns and settings are written before SettingsManagement.Settings_SaveNow, which
        ' persists them.
        SaveColumns()
        SaveSettings()
        Try
            SettingsManagement.Settings_SaveNow()
        Catch ex As Exception
        End Try

        Try
            ' Sets the named-pipe close event so anything waiting on it learns that the
            ' application is ending.
            NamedPipeManagement.CloseApplicationEvent.Set()
        Catch ex As Exception
        End Try

        ' The log-on window ends the program with End when it closes with any other result; under
        ' Mono, End while Application.Exit closes the forms waits for them forever, so the program
        ' ends here once they are closed.
        modForms.frmLogin.DialogResult = Windows.Forms.DialogResult.OK

        ' This is called from FormClosing, so it runs while this form is already closing.
        ' Application.Exit closes any other open forms and ends the message loops. It raises this
        ' form's FormClosing again, which comes back here: .NET ignores that second Exit, Mono
        ' does not, so it is made only once.
        If Not ExitRequested Then ExitRequested = True : System.Windows.Forms.Application.Exit() : End
    End Sub
    ''' <summary>
    ''' Shared, so it lives for the whole process rather than for one form instance. It is false
    ''' until the first pass through ExitApplication.
    ''' </summary>
    Private Shared ExitRequested As Boolean


    ''' <summary>
    ''' Puts the list columns back to their defaults through ResetColumns.
    ''' </summary>
    Private Sub mnuResetColumns_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuResetColumns.Click
        ResetColumns()
    End Sub


    ''' <summary>
    ''' Calls Abort for the current operation.
    ''' </summary>
    Private Sub mnuAbort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbort.Click
        Abort()
    End Sub

    ''' <summary>
    ''' The menu bar is built once the form is shown, when modForms.frmMain already holds this form;
    ''' then the tray icon shows, and the log-on's loading window goes.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        InitializeMenus()
        notificationIcon.Icon = Me.Icon
        notificationIcon.Visible = True
        ' Clearing the reference after Close makes this check false on any later Load, so the
        ' loading window is never closed twice.
        If modForms.frmLoading IsNot Nothing Then
            modForms.frmLoading.Close()
            modForms.frmLoading = Nothing
        End If
    End Sub

End Class
