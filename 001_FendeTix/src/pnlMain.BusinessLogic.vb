' Event handlers for the main side panel, which turn link clicks, button clicks, date changes and
' list-box item events into calls on the main form (modForms.frmMain), modal dialogs, or edits to
' the record being worked on. Edits reach that record in one of two ways: through the first
' control of the main form's active document, checked by type before the cast, or through the
' editor control stored in a field's Tag (txtAssetAllocatedTo, lstTechnicians, lstRequester). For
' the Tag route, that Tag must hold the matching editor before the events fire, or the handlers
' change nothing. Every edit ends by clearing CurrentChangesSaved, so the document counts as
' changed. Company, department and location actions are checked against the session user's
' security restrictions first.
Imports FendeTix.DranoTro.Components.Serializer
Imports FendeTix.DranoTro.Components.Pocket
Imports FendeTix.DranoTro.UserDataEntry
Imports TD.SandDock
Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Common.Controls
Imports FendeTix.DranoTro.Common.Shared
Imports FendeTix.DranoTro.Common
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management

Partial Public Class pnlMain
Inherits System.Windows.Forms.UserControl

#Region " Business Logic "
    ''' <summary>
    ''' Sets the user in the active document to the customer type on every click, whether the box is
    ''' being checked or cleared, then marks the document unsaved. The guard checks the first
    ''' child's type before the cast, so a click with no open document, or with some other editor in
    ''' front, changes nothing.
    ''' </summary>
    Private Sub chkUserCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUserCustomer.Click
        Dim currentDock As DockControl = modForms.frmMain.CenterDocumentContainer.ActiveDocument
        If currentDock IsNot Nothing AndAlso currentDock.Controls.Count > 0 AndAlso (TypeOf currentDock.Controls.Item(0) Is ctrlUser) Then
            Dim ctrlForm As ctrlUser = CType(currentDock.Controls.Item(0), ctrlUser)
            ctrlForm.CurrentUser.User_Type = TheUserType.Customer
            ctrlForm.CurrentChangesSaved = False
        End If
    End Sub

    ''' <summary>
    ''' Shows the wait cursor while Company_Add on the main form runs, then restores the default.
    ''' The same bracket wraps most of the handlers below.
    ''' </summary>
    Private Sub lblCompanyNew_LinkClicked(ByVal Sender As Object) Handles lblCompanyNew.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Company_Add()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblCompanyEdit_LinkClicked(ByVal Sender As Object) Handles lblCompanyEdit.LinkClicked
        ' Editing a company needs the Request_Companies_Edit permission of the session user.
        ' Without it, only the security dialog appears and nothing opens.
        If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Request_Companies_Edit) Then
            modForms.frmMain.Open_CompanyItem()
        Else
            Dim newSecurityViolationDialog As New frmSecurityDialog
            newSecurityViolationDialog.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Deletion goes through the main form's argument-free Item_Delete, which the knowledge base
    ''' and asset delete links also call. This panel passes no item, so the choice of what to delete
    ''' rests with the main form.
    ''' </summary>
    Private Sub lblCompanyDelete_LinkClicked(ByVal Sender As Object) Handles lblCompanyDelete.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Item_Delete()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblKbArticleAdd_LinkClicked(ByVal Sender As Object) Handles lblKbArticleAdd.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Article_Add()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Starts the same publisher lookup that txtArticlePublisher_OnItemAdded starts.
    ''' </summary>
    Private Sub btnGetArticlePublishers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetArticlePublishers.Click
        Cursor.Current = Cursors.WaitCursor
        LookupPublisher()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the picked publish date into the article of the active document and marks it unsaved.
    ''' If no document is active, reading currentDock.Controls throws, and the empty Catch ends the
    ''' handler without a message; any other failure on the way is dropped the same way.
    ''' </summary>
    Private Sub txtArticleDatePublished_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtArticleDatePublished.ValueChanged
        Try
            Dim currentDock As DockControl = modForms.frmMain.CenterDocumentContainer.ActiveDocument
            If currentDock.Controls.Count > 0 Then
                Dim currentContainer As Control = currentDock.Controls.Item(0)
                If TypeOf currentContainer Is ctrlArticle Then
                    Dim currentArticleControl As ctrlArticle = CType(currentContainer, ctrlArticle)
                    currentArticleControl.CurrentArticle.Article_PublishDate = txtArticleDatePublished.Value
                    currentArticleControl.CurrentChangesSaved = False

                End If
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub lblKBDelete_LinkClicked(ByVal Sender As Object) Handles lblKBDelete.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Item_Delete()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Unlike the company edit link, opening an article makes no permission check here.
    ''' </summary>
    Private Sub lblKBEdit_LinkClicked(ByVal Sender As Object) Handles lblKBEdit.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Open_ArticleItem()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens the collection manager in knowledge base configuration mode as a modal dialog, with no
    ''' permission check, unlike the department and location links.
    ''' </summary>
    Private Sub lblKbConfigCategories_LinkClicked(ByVal Sender As Object) Handles lblKbConfigCategories.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim newCollectionManagementForm As New frmCollectionManagement
        newCollectionManagementForm.CurrentMode = TheObjectType.Knowledge_Base_Configuration
        newCollectionManagementForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblAssetCreateNew_LinkClicked(ByVal Sender As Object) Handles lblAssetCreateNew.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Asset_Add()
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Lets the user pick who an asset is allocated to and writes the choice into the ctrlAsset
    ''' held in txtAssetAllocatedTo.Tag. The browser opens on users, with multi-select and the asset
    ''' side bar. Only an OK result changes anything, and a Nothing Tag or a Nothing selection list
    ''' leaves the asset as it was.
    ''' </summary>
    Public Sub LookupAsset()
        Dim newObjectBrowser As New frmObjectBrowser
        newObjectBrowser.CurrentBrowseMode = TheObjectType.User
        newObjectBrowser.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
        newObjectBrowser.CurrentSideBarMode = TheCurrentSideBarMode.AssetSelect
        Dim newDialogResult As DialogResult = newObjectBrowser.ShowDialog()
        If newDialogResult = DialogResult.OK Then
            Dim tmpCtrlAsset As ctrlAsset = txtAssetAllocatedTo.Tag
            If tmpCtrlAsset IsNot Nothing Then
                If newObjectBrowser.CurrentSelectedItems IsNot Nothing Then
                    Dim newObject As Object
                    ' Each selected item overwrites Asset_AllocatedTo, so with several picks the
                    ' last one wins: choosing A then B leaves B. The allocated type is read from
                    ' CurrentBrowseMode after the dialog closes, so it follows whatever mode the
                    ' browser ended in, not the User mode set above. A mode outside these four
                    ' cases leaves the type unchanged.
                    For Each newObject In newObjectBrowser.CurrentSelectedItems
                        If newObject IsNot Nothing Then
                            Select Case newObjectBrowser.CurrentBrowseMode
                                Case TheObjectType.Company
                                    tmpCtrlAsset.CurrentAsset.Asset_AllocatedType = TheObjectType.Company
                                Case TheObjectType.Department
                                    tmpCtrlAsset.CurrentAsset.Asset_AllocatedType = TheObjectType.Department
                                Case TheObjectType.Location
                                    tmpCtrlAsset.CurrentAsset.Asset_AllocatedType = TheObjectType.Location
                                Case TheObjectType.User
                                    tmpCtrlAsset.CurrentAsset.Asset_AllocatedType = TheObjectType.User
                            End Select

                            ' A Company or User contributes its name, and a String is taken as it
                            ' is. An item of any other type leaves Asset_AllocatedTo untouched.
                            If TypeOf newObject Is Company Then
                                Dim newCompany As Company = CType(newObject, Company)
                                tmpCtrlAsset.CurrentAsset.Asset_AllocatedTo = newCompany.Company_Name
                            ElseIf TypeOf newObject Is User Then
                                Dim newUser As User = CType(newObject, User)
                                tmpCtrlAsset.CurrentAsset.Asset_AllocatedTo = newUser.User_Name
                            ElseIf TypeOf newObject Is String Then
                                tmpCtrlAsset.CurrentAsset.Asset_AllocatedTo = CType(newObject, String)
                            End If
                        End If
                    Next
                    ' The box text is rebuilt once, after the loop, from
                    ' GenerateAllocatedToString. The asset is marked unsaved even when no item
                    ' matched a known type.
                    txtAssetAllocatedTo.Text = tmpCtrlAsset.CurrentAsset.GenerateAllocatedToString
                    tmpCtrlAsset.CurrentChangesSaved = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Picks a user as the publisher of the article in the active document. The first control of
    ''' that document must be a ctrlArticle, or no dialog opens. After OK, only
    ''' CurrentSelectedItems(0) is read, even though the browser allows several picks.
    ''' </summary>
    Public Sub LookupPublisher()
        Try
            If CType(modForms.frmMain.CenterDocumentContainer.ActiveDocument, TD.SandDock.DockControl).Controls.Count > 0 AndAlso TypeOf CType(modForms.frmMain.CenterDocumentContainer.ActiveDocument, TD.SandDock.DockControl).Controls.Item(0) Is ctrlArticle Then
                Dim tmpCtrlArticle As ctrlArticle = TryCast(CType(modForms.frmMain.CenterDocumentContainer.ActiveDocument, TD.SandDock.DockControl).Controls.Item(0), ctrlArticle)
                Dim newObjectBrowser As New frmObjectBrowser
                newObjectBrowser.CurrentBrowseMode = TheObjectType.User
                newObjectBrowser.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
                Dim newDialogResponse As DialogResult = newObjectBrowser.ShowDialog
                If newDialogResponse = DialogResult.OK Then
                    ' The first item goes into a User variable, so an item of another type makes
                    ' the conversion throw. The empty Catch below then drops it, leaving the
                    ' article and the text box unchanged.
                    Dim newUser As User = newObjectBrowser.CurrentSelectedItems(0)
                    If newUser IsNot Nothing Then
                        ' The article, its saved flag and the panel's text box are updated
                        ' together, so the shown name matches the stored one.
                        tmpCtrlArticle.CurrentArticle.Article_PublishedBy = newUser.User_Name
                        tmpCtrlArticle.CurrentChangesSaved = False
                        txtArticlePublisher.Text = newUser.User_Name
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs the allocation picker LookupAsset.
    ''' </summary>
    Private Sub btnGetUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetUsers.Click
        Cursor.Current = Cursors.WaitCursor
        LookupAsset()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Stores the acquired date as text through CStr, so its form follows the current culture's
    ''' date format. The target is the asset in txtAssetAllocatedTo.Tag; with no Tag set, changing
    ''' this field has no effect.
    ''' </summary>
    Private Sub txtAssetDateAcquired_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtAssetDateAcquired.ValueChanged
        Dim tmpCtrlAsset As ctrlAsset = txtAssetAllocatedTo.Tag
        If tmpCtrlAsset IsNot Nothing Then
            tmpCtrlAsset.CurrentAsset.Asset_DateAcquired = CStr(txtAssetDateAcquired.Value)
            tmpCtrlAsset.CurrentChangesSaved = False
        End If
    End Sub

    Private Sub MagnoSearchPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagnoSearchPanel.Load


    End Sub

    ''' <summary>
    ''' Keeps the outer search panel 33 pixels taller than MagnoSearchPanel on every resize of the
    ''' inner one: an inner height of 200 gives 233.
    ''' </summary>
    Private Sub MagnoSearchPanel_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MagnoSearchPanel.Resize
        pnlMainSearch.Height = MagnoSearchPanel.Height + 33
    End Sub

    Private Sub pnlManagement_Search_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlManagement_Search.Paint

    End Sub

    ''' <summary>
    ''' Hands adding a technician to LookupTechnician.
    ''' </summary>
    Private Sub lstTechnicians_OnItemAdded() Handles lstTechnicians.OnItemAdded
        LookupTechnician()
    End Sub

    ''' <summary>
    ''' Rebuilds WoTechnician from every item still in lstTechnicians, rather than removing only the
    ''' one item, so the work order's list follows the box in content and order. Removing B from A,
    ''' B, C leaves the work order with A, C. With no work order in lstTechnicians.Tag, nothing
    ''' changes.
    ''' </summary>
    Private Sub lstTechnicians_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles lstTechnicians.OnItemRemoved
        Dim tmpCtrlWorkOrder As ctrlWorkOrder = lstTechnicians.Tag
        If tmpCtrlWorkOrder IsNot Nothing Then
            tmpCtrlWorkOrder.CurrentWorkOrder.WoTechnician.Clear()
            Dim newTechnician As DraderelBoxSubItem
            For Each newTechnician In lstTechnicians.Items
                tmpCtrlWorkOrder.CurrentWorkOrder.WoTechnician.Add(newTechnician.ItemText)
            Next
            tmpCtrlWorkOrder.CurrentChangesSaved = False
        End If
    End Sub

    ''' <summary>
    ''' Both this button and adding to the list start LookupSupportRepresentative.
    ''' </summary>
    Private Sub btnGetSupportRepresentative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetSupportRepresentative.Click
        LookupSupportRepresentative()
    End Sub

    Private Sub lstSupportRepresentative_OnItemAdded() Handles lstSupportRepresentative.OnItemAdded
        LookupSupportRepresentative()
    End Sub

    Private Sub lstSupportRepresentative_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles lstSupportRepresentative.OnItemRemoved
        ' Reads the work order from lstTechnicians.Tag, not from this list's own Tag, so
        ' lstTechnicians.Tag must be set for the support representative to be cleared.
        Dim tmpCtrlWorkOrder As ctrlWorkOrder = lstTechnicians.Tag
        If tmpCtrlWorkOrder IsNot Nothing Then
            tmpCtrlWorkOrder.CurrentWorkOrder.WoSupportRepresentative = ""
            tmpCtrlWorkOrder.CurrentChangesSaved = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the limited user editor on the clicked name. Only on OK does the returned user name
    ''' replace the item text and become the work order's support representative; a cancelled dialog
    ''' leaves both as they were.
    ''' </summary>
    Private Sub lstSupportRepresentative_OnItemEdited(ByVal Item As DraderelBoxSubItem) Handles lstSupportRepresentative.OnItemEdited
        Cursor.Current = Cursors.WaitCursor
        Dim newEditUserForm As New frmEditUserLimited
        newEditUserForm.CurrentUserName = Item.ItemText
        Dim newDialogResult As DialogResult = newEditUserForm.ShowDialog()
        If newDialogResult = Windows.Forms.DialogResult.OK Then
            Item.ItemText = newEditUserForm.CurrentUser.User_Name
            Dim tmpCtrlWorkOrder As ctrlWorkOrder = lstTechnicians.Tag
            If tmpCtrlWorkOrder IsNot Nothing Then
                tmpCtrlWorkOrder.CurrentWorkOrder.WoSupportRepresentative = Item.ItemText
                tmpCtrlWorkOrder.CurrentChangesSaved = False
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hands adding a requester to LookupRequester.
    ''' </summary>
    Private Sub lstRequester_OnItemAdded() Handles lstRequester.OnItemAdded
        LookupRequester()
    End Sub

    Private Sub lstRequester_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles lstRequester.OnItemRemoved
        ' Clears the requester of the work order in lstRequester.Tag. The edit handler below reads
        ' lstTechnicians.Tag instead, so removal and editing act on the same work order only if
        ' both Tags hold it.
        Dim tmpCtrlWorkOrder As ctrlWorkOrder = lstRequester.Tag
        If tmpCtrlWorkOrder IsNot Nothing Then
            tmpCtrlWorkOrder.CurrentWorkOrder.WoRequester = ""
            tmpCtrlWorkOrder.CurrentChangesSaved = False
        End If
    End Sub

    ''' <summary>
    ''' After an accepted edit, the item text is replaced first and WoTechnician is then rebuilt
    ''' from all list items. The renamed entry therefore keeps its position: editing B in A, B, C to
    ''' D gives A, D, C.
    ''' </summary>
    Private Sub lstTechnicians_OnItemEdited(ByVal Item As DraderelBoxSubItem) Handles lstTechnicians.OnItemEdited
        Cursor.Current = Cursors.WaitCursor
        Dim newEditUserForm As New frmEditUserLimited
        newEditUserForm.CurrentUserName = Item.ItemText
        Dim newDialogResult As DialogResult = newEditUserForm.ShowDialog()
        If newDialogResult = Windows.Forms.DialogResult.OK Then
            Item.ItemText = newEditUserForm.CurrentUser.User_Name
            Dim tmpCtrlWorkOrder As ctrlWorkOrder = lstTechnicians.Tag
            If tmpCtrlWorkOrder IsNot Nothing Then
                tmpCtrlWorkOrder.CurrentWorkOrder.WoTechnician.Clear()
                Dim newTechnician As DraderelBoxSubItem
                For Each newTechnician In lstTechnicians.Items
                    tmpCtrlWorkOrder.CurrentWorkOrder.WoTechnician.Add(newTechnician.ItemText)
                Next
                tmpCtrlWorkOrder.CurrentChangesSaved = False
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstRequester_OnItemEdited(ByVal Item As DraderelBoxSubItem) Handles lstRequester.OnItemEdited
        Cursor.Current = Cursors.WaitCursor
        Dim newEditUserForm As New frmEditUserLimited
        newEditUserForm.CurrentUserName = Item.ItemText
        Dim newDialogResult As DialogResult = newEditUserForm.ShowDialog()
        If newDialogResult = Windows.Forms.DialogResult.OK Then
            Item.ItemText = newEditUserForm.CurrentUser.User_Name
            ' As with the support representative, the work order comes from lstTechnicians.Tag
            ' here.
            Dim tmpCtrlWorkOrder As ctrlWorkOrder = lstTechnicians.Tag
            If tmpCtrlWorkOrder IsNot Nothing Then
                tmpCtrlWorkOrder.CurrentWorkOrder.WoRequester = Item.ItemText
                tmpCtrlWorkOrder.CurrentChangesSaved = False
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adding to the allocated-to box runs the same LookupAsset as btnGetUsers.
    ''' </summary>
    Private Sub txtAssetAllocatedTo_OnItemAdded() Handles txtAssetAllocatedTo.OnItemAdded
        Cursor.Current = Cursors.WaitCursor
        LookupAsset()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Adding to the publisher box runs the same lookup as btnGetArticlePublishers.
    ''' </summary>
    Private Sub txtArticlePublisher_OnItemAdded() Handles txtArticlePublisher.OnItemAdded
        Cursor.Current = Cursors.WaitCursor
        LookupPublisher()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Blanks the publisher of the article in the active document. As in LookupPublisher, any
    ''' failure, including having no active document, is dropped by the empty Catch.
    ''' </summary>
    Private Sub txtArticlePublisher_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles txtArticlePublisher.OnItemRemoved
        Try
            If CType(modForms.frmMain.CenterDocumentContainer.ActiveDocument, TD.SandDock.DockControl).Controls.Count > 0 AndAlso TypeOf CType(modForms.frmMain.CenterDocumentContainer.ActiveDocument, TD.SandDock.DockControl).Controls.Item(0) Is ctrlArticle Then
                Dim tmpCtrlArticle As ctrlArticle = TryCast(CType(modForms.frmMain.CenterDocumentContainer.ActiveDocument, TD.SandDock.DockControl).Controls.Item(0), ctrlArticle)
                tmpCtrlArticle.CurrentArticle.Article_PublishedBy = ""
                tmpCtrlArticle.CurrentChangesSaved = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Clears only Asset_AllocatedTo; Asset_AllocatedType keeps whatever LookupAsset last set.
    ''' </summary>
    Private Sub txtAssetAllocatedTo_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles txtAssetAllocatedTo.OnItemRemoved
        Try
            Dim tmpCtrlAsset As ctrlAsset = txtAssetAllocatedTo.Tag
            If tmpCtrlAsset IsNot Nothing Then
                tmpCtrlAsset.CurrentAsset.Asset_AllocatedTo = ""
                tmpCtrlAsset.CurrentChangesSaved = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Department management is gated by Request_Companies_Manage_Departments. A refused user sees
    ''' the security dialog instead of the collection manager.
    ''' </summary>
    Private Sub lblCompanyManageDepartments_LinkClicked(ByVal Sender As Object) Handles lblCompanyManageDepartments.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Request_Companies_Manage_Departments) Then
            Dim newCollectionManagementForm As New frmCollectionManagement
            newCollectionManagementForm.CurrentMode = TheObjectType.Department
            newCollectionManagementForm.ShowDialog()
        Else
            Dim newSecurityViolationForm As New frmSecurityDialog
            newSecurityViolationForm.ShowDialog()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same pattern for locations, gated by Request_Companies_Manage_Locations.
    ''' </summary>
    Private Sub lblCompanyManageLocations_LinkClicked(ByVal Sender As Object) Handles lblCompanyManageLocations.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        If CurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Request_Companies_Manage_Locations) Then
            Dim newCollectionManagementForm As New frmCollectionManagement
            newCollectionManagementForm.CurrentMode = TheObjectType.Location
            newCollectionManagementForm.ShowDialog()
        Else
            Dim newSecurityViolationForm As New frmSecurityDialog
            newSecurityViolationForm.ShowDialog()
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblAssetConfigProducts_LinkClicked(ByVal Sender As Object) Handles lblAssetConfigProducts.LinkClicked
        Cursor.Current = Cursors.WaitCursor

        ' Opens the product browser with check boxes and no side bar. Its dialog result is not
        ' read, so this handler applies nothing from it.
        Dim newObjectBrowser As New frmObjectBrowser
        newObjectBrowser.CurrentBrowseMode = TheObjectType.Product
        newObjectBrowser.CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti
        newObjectBrowser.CurrentSideBarMode = TheCurrentSideBarMode.None
        newObjectBrowser.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Application.DoEvents processes pending window messages, such as repaints, before the wait
    ''' cursor is set and the modal feedback form opens. Unlike the asset, knowledge base and user
    ''' variants, this method carries no Handles clause.
    ''' </summary>
    Private Sub lblCompanyTechSupport_LinkClicked(ByVal Sender As Object)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim newFeedbackForm As New frmFeedback
        newFeedbackForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same feedback sequence as the company variant, wired to the asset panel's link.
    ''' </summary>
    Private Sub lblAssetTechSupport_LinkClicked(ByVal Sender As Object) Handles lblAssetTechSupport.LinkClicked
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim newFeedbackForm As New frmFeedback
        newFeedbackForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblKBTechSupport_LinkClicked(ByVal Sender As Object) Handles lblKBtechSupport.LinkClicked
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim newFeedbackForm As New frmFeedback
        newFeedbackForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblUserTechSupport_LinkClicked(ByVal Sender As Object) Handles lblUserTechSupport.LinkClicked
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim newFeedbackForm As New frmFeedback
        newFeedbackForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same feedback sequence, and like the company variant it has no Handles clause.
    ''' </summary>
    Private Sub lblWoTechSupport_LinkClicked(ByVal Sender As Object)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Dim newFeedbackForm As New frmFeedback
        newFeedbackForm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblPrintUsers_LinkClicked(ByVal Sender As Object) Handles lblPrintUsers.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        ' SelectedIndex preselects an entry in the wizard's report list before it is shown. The
        ' print links pass indexes 0 to 4, one per link, so reordering lstReportTypes changes
        ' which report each link opens.
        Dim ReportWizard As New ReportWizardDialog
        ReportWizard.lstReportTypes.SelectedIndex = 1
        ReportWizard.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblPrintWorkOrders_LinkClicked(ByVal Sender As Object) Handles lblPrintWorkOrders.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim ReportWizard As New ReportWizardDialog
        ReportWizard.lstReportTypes.SelectedIndex = 0
        ReportWizard.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblPrintCompanies_LinkClicked(ByVal Sender As Object) Handles lblPrintCompanies.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim ReportWizard As New ReportWizardDialog
        ReportWizard.lstReportTypes.SelectedIndex = 2
        ReportWizard.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblPrintAssets_LinkClicked(ByVal Sender As Object) Handles lblPrintAssets.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim ReportWizard As New ReportWizardDialog
        ReportWizard.lstReportTypes.SelectedIndex = 4
        ReportWizard.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblKBPrint_LinkClicked(ByVal Sender As Object) Handles lblKBPrint.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        Dim ReportWizard As New ReportWizardDialog
        ReportWizard.lstReportTypes.SelectedIndex = 3
        ReportWizard.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opening the selected asset is left to Open_AssetItem on the main form; this panel passes
    ''' nothing to it.
    ''' </summary>
    Private Sub lblAssetViewSelected_LinkClicked(ByVal Sender As Object) Handles lblAssetViewSelected.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Open_AssetItem()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblAssetDelete_LinkClicked(ByVal Sender As Object) Handles lblAssetDelete.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Item_Delete()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Toggles search mode on the main form and keeps its menu item and toolbar button in step.
    ''' Nothing happens while mnuSearch is disabled. Turning search on sets the Search mode, checks
    ''' the menu, pushes the button and releases the folders button and menu. Turning it off sets
    ''' the None mode and releases only the search controls, so the folders are not switched back
    ''' on.
    ''' </summary>
    Public Sub GoSearch()
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        If modForms.frmMain.mnuSearch.Enabled = True Then
            Select Case modForms.frmMain.mnuSearch.Checked
                Case True
                    modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None
                    modForms.frmMain.mnuSearch.Checked = False
                    modForms.frmMain.btnSearch.Pushed = False
                Case False
                    modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Search
                    modForms.frmMain.mnuSearch.Checked = True
                    modForms.frmMain.btnSearch.Pushed = True
                    modForms.frmMain.btnFolders.Pushed = False
                    modForms.frmMain.mnuFolders.Checked = False
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' The handlers ending in Users link to every folder except \Users. Each passes a fixed path to
    ''' SetCurrentDirectory, and the same paths recur in the other groups, so renaming a folder
    ''' means editing every copy.
    ''' </summary>
    Private Sub lblGoWorkOrdersUsers_LinkClicked(ByVal Sender As Object) Handles lblGoWorkOrdersUsers.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Work Orders")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoCompaniesUsers_LinkClicked(ByVal Sender As Object) Handles lblGoCompaniesUsers.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Companies")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoKnowledgeBaseUsers_LinkClicked(ByVal Sender As Object) Handles lblGoKnowledgeBaseUsers.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Knowledge Base")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoAssetsUsers_LinkClicked(ByVal Sender As Object) Handles lblGoAssetsUsers.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Assets")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblSearchUsers_LinkClicked(ByVal Sender As Object) Handles lblSearchUsers.LinkClicked
        ' Each group's search link calls GoSearch, so a second click turns search off again.
        GoSearch()
    End Sub

    ''' <summary>
    ''' The handlers ending in WorkOrders link to every folder except \Work Orders.
    ''' </summary>
    Private Sub lblGoUsersWorkOrders_LinkClicked(ByVal Sender As Object) Handles lblGoUsersWorkOrders.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Users")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoCompaniesWorkOrders_LinkClicked(ByVal Sender As Object) Handles lblGoCompaniesWorkOrders.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Companies")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoKnowledgeBaseWorkOrders_LinkClicked(ByVal Sender As Object) Handles lblGoKnowledgeBaseWorkOrders.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Knowledge Base")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoAssetsWorkOrders_LinkClicked(ByVal Sender As Object) Handles lblGoAssetsWorkOrders.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Assets")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblSearchWorkOrders_LinkClicked(ByVal Sender As Object) Handles lblSearchWorkOrders.LinkClicked
        GoSearch()
    End Sub

    ''' <summary>
    ''' The handlers ending in Companies link to every folder except \Companies.
    ''' </summary>
    Private Sub lblGoWorkOrdersCompanies_LinkClicked(ByVal Sender As Object) Handles lblGoWorkOrdersCompanies.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Work Orders")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoUsersCompanies_LinkClicked(ByVal Sender As Object) Handles lblGoUsersCompanies.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Users")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoKnowledgeBaseCompanies_LinkClicked(ByVal Sender As Object) Handles lblGoKnowledgeBaseCompanies.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Knowledge Base")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoAssetsCompanies_LinkClicked(ByVal Sender As Object) Handles lblGoAssetsCompanies.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Assets")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblSearchCompanies_LinkClicked(ByVal Sender As Object) Handles lblSearchCompanies.LinkClicked
        GoSearch()
    End Sub

    ''' <summary>
    ''' The handlers ending in Assets link to every folder except \Assets.
    ''' </summary>
    Private Sub lblGoWorkOrdersAssets_LinkClicked(ByVal Sender As Object) Handles lblGoWorkOrdersAssets.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Work Orders")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoUsersAssets_LinkClicked(ByVal Sender As Object) Handles lblGoUsersAssets.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Users")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoCompaniesAssets_LinkClicked(ByVal Sender As Object) Handles lblGoCompaniesAssets.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Companies")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblGoKnowledgeBaseAssets_LinkClicked(ByVal Sender As Object) Handles lblGoKnowledgeBaseAssets.LinkClicked
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.SetCurrentDirectory("\Knowledge Base")
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Same search toggle as the other groups.
    ''' </summary>
    Private Sub lblSearchAssets_LinkClicked(ByVal Sender As Object) Handles lblSearchAssets.LinkClicked
        GoSearch()
    End Sub
#End Region

End Class
