' Provides the tabbed editor for one asset record, loading, showing, creating and saving it
' through the AssetManagement calls. The constructor picks Add mode for an ID of 0, or Edit mode
' with a background load that GetAsset_Thread runs and RenderAsset finishes on the UI thread. The
' CurrentChangesSaved flag ties the parts together: edit and child-control events clear it,
' successful loads and saves set it, its setter enables the OK button, and Close reads it to
' decide whether to ask about saving. The CurrentIsLoading flag stops the vendor prompt while a
' load fills the form.
Imports TD.SandDock
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Settings

Public Class ctrlAsset
    Inherits System.Windows.Forms.UserControl

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        ' The status panel fills the control from the start; the mode setter and the load path
        ' decide whether it shows.
        pnlStat.Dock = DockStyle.Fill

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub GenerateTabImage()
        CurrentTabPage.TabImage = ImageContainerDranoTro.GetImageFromObjectType(TheObjectType.Asset, TheWorkOrderPriority.Low)

        Try
            Dim cs As ControlLayoutSystem = rightSandDock.LayoutSystem.LayoutSystems(0)
            ' Reopens the right dock pane that Close recorded for this control's name, with 0 as
            ' the default index; any failure, such as a saved index beyond the pane count, is
            ' ignored and the default selection stays.
            cs.SelectedControl = cs.Controls(Settings(Me.Name, 0))
        Catch ex As Exception

        End Try
    End Sub

    Sub New(ByVal TabPage As DockControl, Optional ByVal AssetID As Integer = 0)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        pnlStat.Dock = DockStyle.Fill

        ' Double buffering with all painting in WM_PAINT and user painting reduces flicker while
        ' the many child controls redraw.
        SetStyle(ControlStyles.DoubleBuffer, True)
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.UserPaint, True)

        CurrentTabPage = TabPage
        ' Assigning the property to itself runs the setter with the field's default Add value, so
        ' the button text, Close button and status panel start in their Add state before the real
        ' mode is chosen.
        CurrentMode = CurrentMode
        CurrentAssetID = AssetID

        ' Applies the current user's restrictions before the tab image and asset exist, so the
        ' policy renderers are set even if the load later fails.
        RenderSecurityPolicy()

        MagnoBalloon.TabDocumentContainer = modForms.frmMain.CenterDocumentContainer
        GenerateTabImage()

        ' The setter hands this blank asset to ctrlAssetInformation and rechecks the audit plugin,
        ' so the information pane has an object in both modes.
        CurrentAsset = New DranoTro.Components.Asset

        If AssetID <> 0 Then
            ' CurrentIsLoading stays True until RenderAsset clears it, which keeps
            ' lstVendors_SelectedIndexChanged from prompting while stored values are put back into
            ' the form.
            CurrentIsLoading = True
            CurrentChangesSaved = True
            pnlStat.Dock = DockStyle.Fill
            ' The status panel covers the form during the load; RenderAsset hides it on success,
            ' and RenderError leaves it up with the error text.
            pnlStat.Visible = True

            CurrentMode = TheCurrentMode.Edit
            GetAsset()
        Else
            ' A zero ID means a new asset: the OK button reads Create and stays disabled until an
            ' edit clears CurrentChangesSaved.
            CurrentMode = TheCurrentMode.Add
            CurrentChangesSaved = True
        End If

    End Sub

#Region " Public Variables "

    ''' <summary>
    ''' Server identifier of the asset, 0 until Add stores the ID the server returns; Edit sends it
    ''' with every save.
    ''' </summary>
    Private xCurrentAssetID As Integer
    Private xCurrentMode As TheCurrentMode = TheCurrentMode.Add
    Private xCurrentTabPage As DockControl
    ''' <summary>
    ''' True when the form matches what was last loaded or saved; most edit events set it to False.
    ''' </summary>
    Private xCurrentChangesSaved As Boolean = True
    ''' <summary>
    ''' The object the form reads into and writes from; GenerateAsset copies the fields into it
    ''' before each save.
    ''' </summary>
    Private xCurrentAsset As New DranoTro.Components.Asset
    ''' <summary>
    ''' Product whose vendor list fills lstVendors; Nothing when the asset names no product.
    ''' </summary>
    Private xCurrentProduct As DranoTro.Components.Product
    ''' <summary>
    ''' Read by the vendor selection handler so that selections made by code during a load don't ask
    ''' the user anything.
    ''' </summary>
    Private xCurrentIsLoading As Boolean = False

    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheCurrentMode)
            xCurrentMode = Value

            ' Only Add mode hides the status panel and enables Close; Edit mode changes just the
            ' button caption, because the load path controls the panel itself.
            Select Case Value
                Case TheCurrentMode.Add
                    btnOK.Text = "C&reate"
                    btnClose.Enabled = True
                    pnlStat.Visible = False
                Case TheCurrentMode.Edit
                    btnOK.Text = "&Save"
            End Select
        End Set
    End Property

    Public Property CurrentTabPage() As DockControl
        Get
            Return xCurrentTabPage
        End Get
        Set(ByVal Value As DockControl)
            xCurrentTabPage = Value
        End Set
    End Property

    Public Property CurrentChangesSaved() As Boolean
        Get
            Return xCurrentChangesSaved
        End Get
        Set(ByVal Value As Boolean)
            xCurrentChangesSaved = Value

            ' The OK button is enabled exactly while there are unsaved changes, so a saved or
            ' freshly loaded form cannot be saved again until something changes.
            If Value = False Then
                btnOK.Enabled = True
            ElseIf Value = True Then
                btnOK.Enabled = False
            End If
        End Set
    End Property

    Public Property CurrentAsset() As FendeTix.DranoTro.Components.Asset
        Get
            Return xCurrentAsset
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.Asset)
            xCurrentAsset = Value

            ' Setting Nothing only stores the field, leaving the information pane and the plugin
            ' state as they were.
            If Not Value Is Nothing Then
                ctrlAssetInformation.CurrentAsset = Value

                CheckIfNwaInstalled()
            End If
        End Set
    End Property

    Public Property CurrentAssetID() As Integer
        Get
            Return xCurrentAssetID
        End Get
        Set(ByVal Value As Integer)
            xCurrentAssetID = Value
        End Set
    End Property

    Public Property CurrentProduct() As FendeTix.DranoTro.Components.Product
        Get
            Return xCurrentProduct
        End Get
        Set(ByVal Value As FendeTix.DranoTro.Components.Product)
            xCurrentProduct = Value

            ' Refills the vendor list from the product and selects the first entry; after a
            ' lookup, with loading finished, that selection runs lstVendors_SelectedIndexChanged,
            ' which can offer to copy that vendor's price and terms.
            If Not value Is Nothing Then
                lstVendors.Items.Clear()
                For Each pv As DranoTro.Components.ProductVendor In value.Product_Vendors
                    lstVendors.Items.Add(pv.Vendor_Name)
                    ' Only the first pass moves the index from -1 to 0 and raises
                    ' SelectedIndexChanged; later passes set the same index again.
                    lstVendors.SelectedIndex = 0
                Next

                txtManufacturer.Text = value.Product_Manufacturer
            End If
        End Set
    End Property

    Public Property CurrentIsLoading() As Boolean
        Get
            Return xCurrentIsLoading
        End Get
        Set(ByVal Value As Boolean)
            xCurrentIsLoading = Value
        End Set
    End Property

#End Region

    Sub GenerateAsset()
        ' Every asset is saved under the same path, whatever its earlier value was.
        CurrentAsset.Path = "\Assets"
        CurrentAsset.Asset_BarCode = txtBarcode.Text
        ' Comments are encoded here and decoded in RenderAsset, so text goes through the pair in
        ' both directions.
        CurrentAsset.Asset_Comments = EncodeString(txtComments.Text)
        ' The cost is sent as the box text, which holds currency formatting unless the cost box
        ' still has focus.
        CurrentAsset.Asset_Cost = txtCost.Text
        CurrentAsset.Asset_Manufacturer = txtManufacturer.Text
        CurrentAsset.Asset_Name = txtName.Text
        CurrentAsset.Asset_Product = txtProduct.Text
        CurrentAsset.Asset_SerialNo = txtSerial.Text
        ' lstVendors.Text takes either a listed vendor or text typed into the box.
        CurrentAsset.Asset_Vendor = lstVendors.Text
        CurrentAsset.Asset_Warranty = txtWarranty.Text
        CurrentAsset.Asset_Support = txtSupport.Text
        CurrentAsset.Asset_PartNo = txtPartNo.Text

        ' Attachments, user-defined fields and links come back from their controls by reference,
        ' including edits made without typing in this form.
        CurrentAsset.Attachments = AttachmentsControl.AttachmentCollection
        CurrentAsset.UserDefinedFields = FieldControlCollection.CurrentUserDefinedFieldCollection

        CurrentAsset.RelatedItems = LinkedItemsControl.LinkCollection

        ' Lets the information pane write its own fields into the asset after the form fields are
        ' copied.
        ctrlAssetInformation.UpdateParentAsset()
    End Sub

    Sub GetAsset()
        ' Disables saving before the thread starts so the half-loaded form can't be submitted; the
        ' CurrentChangesSaved setter also keeps OK disabled.
        btnOK.Enabled = False
        CurrentChangesSaved = True

        ' The retrieval runs off the UI thread so the tab stays responsive while the server
        ' answers.
        Dim NewThread As New System.Threading.Thread(AddressOf GetAsset_Thread)
        NewThread.Start()

    End Sub

    Sub GetAsset_Thread()
        ' MainFormClosed is checked before and after the pause, and again before each Invoke, so a
        ' shutdown stops the load without touching disposed controls; an Invoke that fails because
        ' this tab was closed meanwhile is ignored.
        If modForms.MainFormClosed = True Then Exit Sub
        ' Waits half a second before asking the server for the asset.
        System.Threading.Thread.Sleep(500)
        If modForms.MainFormClosed = True Then Exit Sub

        Dim ResponseObject As DranoTro.Components.Response = DranoTro.Components.AssetManagement.Asset_Retrieve(CurrentAssetID)

        If ResponseObject.Response = TheRequestResponse.[True] Then
            ' The retrieved asset is stored here, on the worker thread, before the UI thread is
            ' asked to render it.
            CurrentAsset = ResponseObject.ReturnObject

            If modForms.MainFormClosed = True Then Exit Sub
            Try
                ' Invoke runs RenderAsset on the thread that owns the control and blocks until it
                ' finishes.
                Me.Invoke(New RenderAsset_Delegate(AddressOf RenderAsset))
            Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
            End Try
        Else
            If modForms.MainFormClosed = True Then Exit Sub
            Try
                ' On failure the Response object goes to RenderError so its error text reaches the
                ' status panel.
                Me.Invoke(New del_RenderError(AddressOf RenderError), ResponseObject)
            Catch ex As InvalidOperationException When IsDisposed OrElse Disposing
            End Try
        End If

    End Sub

    Delegate Sub del_RenderError(ByVal Response As DranoTro.Components.Response)
    ''' <summary>
    ''' Leaves the form unusable for saving but lets the user close the tab; the status panel shows
    ''' the warning image and the server's message.
    ''' </summary>
    Sub RenderError(ByVal Response As DranoTro.Components.Response)
        btnOK.Enabled = False
        btnClose.Enabled = True

        imgWarning.Visible = True
        lblStat.Text = Response.ToErrorMessage

        pnlStat.Dock = DockStyle.Fill
    End Sub

    Delegate Sub RenderAsset_Delegate()
    Sub RenderAsset()
        ' Any failing statement is skipped and rendering goes on, so one bad field or a missing
        ' main-form panel does not stop the rest of the form from filling.
        On Error Resume Next

        ' When the asset names a product, that product is fetched so its vendors fill lstVendors
        ' before the stored vendor is selected below.
        If Not CurrentAsset.Asset_Product = Nothing Then
            CurrentProduct = DranoTro.Components.ProductManagement.Product_Retrieve(CurrentAsset.Asset_Product).ReturnObject
        Else
            CurrentProduct = Nothing
        End If

        If modSettings.UseDocumentTitlesForTabs = True Then
            ' With document titles turned on, the hosting tab shows a caption built from the asset
            ' instead of the default tab text.
            Me.Parent.Text = DranoTro.Components.ObjectParent.GenerateCaption(CurrentAsset, True)
        End If

        ' Each assignment raises a TextChanged handler that clears CurrentChangesSaved; the reset
        ' near the end of this method undoes that.
        txtBarcode.Text = CurrentAsset.Asset_BarCode
        txtComments.Text = DecodeString(CurrentAsset.Asset_Comments)
        txtCost.Text = CurrentAsset.Asset_Cost
        txtManufacturer.Text = CurrentAsset.Asset_Manufacturer
        txtName.Text = CurrentAsset.Asset_Name
        txtProduct.Text = CurrentAsset.Asset_Product
        txtSerial.Text = CurrentAsset.Asset_SerialNo
        txtWarranty.Text = CurrentAsset.Asset_Warranty
        txtSupport.Text = CurrentAsset.Asset_Support
        txtPartNo.Text = CurrentAsset.Asset_PartNo

        txtActivityLog.Text = DecodeString(CurrentAsset.ActivityLog)

        ' A vendor still offered by the product is selected in the list; any other stored vendor
        ' is put back as free text, so a vendor the product dropped isn't lost.
        If lstVendors.Items.IndexOf(CurrentAsset.Asset_Vendor) > -1 Then
            lstVendors.SelectedItem = CurrentAsset.Asset_Vendor
        Else
            lstVendors.Text = CurrentAsset.Asset_Vendor
        End If

        ' The child controls are given the asset's own collections, so their edits change the same
        ' objects GenerateAsset reads back.
        AttachmentsControl.AttachmentCollection = CurrentAsset.Attachments

        FieldControlCollection.CurrentUserDefinedFieldCollection = CurrentAsset.UserDefinedFields

        LinkedItemsControl.LinkCollection = CurrentAsset.RelatedItems

        ' The shared side panel is updated only while its Tag points at this control, which
        ' RenderSidePanel sets; another open asset tab keeps its own values.
        If modForms.frmMain.pnlFenraNor.txtAssetAllocatedTo.Tag Is Nothing = False Then
            If modForms.frmMain.pnlFenraNor.txtAssetAllocatedTo.Tag Is Me = True Then
                modForms.frmMain.pnlFenraNor.txtAssetAllocatedTo.Text = CurrentAsset.GenerateAllocatedToString
                modForms.frmMain.pnlFenraNor.txtAssetDateAcquired.Value = CurrentAsset.Asset_DateAcquired
            End If
        End If

        ' Marks the form clean after filling, since the text assignments above raised change
        ' events; then shows the form, enables Close and Print, and ends the loading state.
        CurrentChangesSaved = True
        pnlStat.Visible = False
        btnClose.Enabled = True
        btnPrint.Enabled = True
        CurrentIsLoading = False
    End Sub

    ''' <summary>
    ''' Claims the main form's side panel for this asset by tagging its fields with this control,
    ''' then shows the allocation text and acquisition date.
    ''' </summary>
    Sub RenderSidePanel()
        modForms.frmMain.pnlFenraNor.txtAssetAllocatedTo.Tag = Me
        modForms.frmMain.pnlFenraNor.txtAssetDateAcquired.Tag = Me

        modForms.frmMain.pnlFenraNor.txtAssetAllocatedTo.Text = CurrentAsset.GenerateAllocatedToString
        modForms.frmMain.pnlFenraNor.txtAssetDateAcquired.Value = CurrentAsset.Asset_DateAcquired

        RenderSecurityPolicy()
    End Sub

    ''' <summary>
    ''' The same user restrictions go to three renderers: the side panel's, this control's own, and
    ''' the one inside the user-defined field collection; only the first two are refreshed here.
    ''' </summary>
    Sub RenderSecurityPolicy()
        modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions
        modForms.frmMain.pnlFenraNor.CurrentPolicyRenderer.Refresh()

        CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions
        CurrentPolicyRenderer.Refresh()

        FieldControlCollection.CurrentPolicyRenderer.CurrentSecurityPolicy = CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions
    End Sub

    Sub CheckIfNwaInstalled()
        Try

            ' The hardware and software information pane is enabled only when the server lists the
            ' network workstation audit plugin by this exact type name.
            If CurrentSession.modCurrentSession.CurrentServerProperties.Settings_InstalledPlugins.Contains("FendeTix.DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit") = False Then
                ctrlAssetInformation.CurrentlyEnabled = False
            Else
                ctrlAssetInformation.CurrentlyEnabled = True
            End If

        Catch ex As Exception
            ' If server properties or their plugin list can't be read, the pane stays disabled.
            ctrlAssetInformation.CurrentlyEnabled = False
        End Try
    End Sub

    'Proxy Methods
    Function Add() As TheRequestResponse
        ' Without the add permission nothing is sent; the security dialog is shown and Restricted
        ' is returned.
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.AssetAdd) = True Then
            GenerateAsset()

            Dim ResponseObject As DranoTro.Components.Response = DranoTro.Components.AssetManagement.Asset_Create(CurrentAsset)

            If ResponseObject.Response = TheRequestResponse.[True] Then
                ' After a successful create the form moves to Edit mode, so later OK clicks and
                ' save prompts go through Edit with the new ID.
                CurrentMode = TheCurrentMode.Edit
                CurrentChangesSaved = True
                CurrentAssetID = ResponseObject.ReturnID
                ' The returned ID and GUID are copied into the asset so captions, list items and
                ' later edits refer to the stored record.
                CurrentAsset.Identifier = ResponseObject.ReturnID
                CurrentAsset.GUID = ResponseObject.ReturnGUID

                ' The server sends back the updated activity log in ReturnObject2, encoded the
                ' same way as the comments.
                txtActivityLog.Text = DecodeString(ResponseObject.ReturnObject2)

                If modSettings.UseDocumentTitlesForTabs = True Then
                    Me.Parent.Text = DranoTro.Components.ObjectParent.GenerateCaption(CurrentAsset, True)
                Else
                    ' Without document titles the tab is named from the new ID, for example "Asset
                    ' ID 42" when ReturnID is 42.
                    CurrentTabPage.Text = "Asset ID " & CurrentAssetID
                End If

                If modForms.frmMain.CurrentFolderType = TheFolderType.AssetInformation Then
                    ' The new asset is added to the main list only while that list shows the asset
                    ' folder, built with the list's current column names.
                    modForms.frmMain.AddAssetToListView(CurrentAsset.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames), -1)
                End If
            Else
                ' A failed create leaves the mode, ID and unsaved flag as they were, so the user
                ' can correct the form and try again.
                MessageBox.Show(ResponseObject.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            Dim dlg As New frmSecurityDialog
            dlg.ShowDialog()
            Return TheRequestResponse.Restricted
        End If
    End Function

    Sub Edit()
        ' Saves need the edit permission; if it is missing, the security dialog is shown and the
        ' form keeps its unsaved state.
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.AssetEdit) = True Then
            GenerateAsset()

            Dim ResponseObject As DranoTro.Components.Response = DranoTro.Components.AssetManagement.Asset_Edit(CurrentAssetID, CurrentAsset)

            If ResponseObject.Response = TheRequestResponse.[True] Then
                CurrentMode = TheCurrentMode.Edit
                CurrentChangesSaved = True
                txtActivityLog.Text = DecodeString(ResponseObject.ReturnObject2)

                If modSettings.UseDocumentTitlesForTabs = True Then
                    Me.Parent.Text = DranoTro.Components.ObjectParent.GenerateCaption(CurrentAsset, True)
                End If

                If modForms.frmMain.CurrentFolderType = TheFolderType.AssetInformation Then
                    ' Updates the matching row of the main list when it shows the asset folder.
                    modForms.frmMain.EditAssetToListView(CurrentAsset.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames))
                End If
            Else
                MessageBox.Show(ResponseObject.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            Dim dlg As New frmSecurityDialog
            dlg.ShowDialog()
        End If
    End Sub

    Function Close() As Boolean
        Try
            Dim cs As ControlLayoutSystem = rightSandDock.LayoutSystem.LayoutSystems(0)
            ' Stores the selected right-pane index under this control's name, which
            ' GenerateTabImage reads when a later asset tab opens.
            Settings(Me.Name) = cs.Controls.IndexOf(cs.SelectedControl)
        Catch ex As Exception

        End Try

        Select Case CurrentChangesSaved
            Case True
                ' The control is disposed before its tab leaves the document container.
                Dispose()
                modForms.frmMain.CenterDocumentContainer.RemoveDocument(CurrentTabPage)
                Return True

            Case False
                Dim dr As DialogResult = MessageBox.Show("Would you like to save changes made to this asset?", Application.ProductName, MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Select Case dr
                    Case DialogResult.Yes
                        If CurrentMode = TheCurrentMode.Add Then
                            Add()
                        Else
                            Edit()
                        End If
                        ' Calls Close again after the save: if the save worked the flag is now
                        ' True and the tab closes; if it failed or was denied the flag is still
                        ' False and the question is asked again.
                        Return Close()
                    Case DialogResult.No
                        ' Marks the form clean before disposing, discarding the edits.
                        CurrentChangesSaved = True
                        Dispose()
                        modForms.frmMain.CenterDocumentContainer.RemoveDocument(CurrentTabPage)
                        Return True
                    Case DialogResult.Cancel
                        ' False tells callers such as the audit handler that the tab stayed open.
                        Return False
                End Select
        End Select
    End Function

    Sub LookupProduct()
        Dim LookupDialog As New frmObjectBrowser
        ' Multiple selection is allowed in the browser, but only the first selected item is used.
        LookupDialog.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
        LookupDialog.CurrentSideBarMode = TheCurrentSideBarMode.None
        LookupDialog.CurrentBrowseMode = TheObjectType.Product

        Dim TheResult As DialogResult = LookupDialog.ShowDialog
        If TheResult = DialogResult.OK Then
            If Not LookupDialog.CurrentSelectedItems Is Nothing Then
                ' The first selected item is taken as a Product; setting CurrentProduct then
                ' refills the vendor list and the manufacturer box.
                Dim TheProduct As DranoTro.Components.Product = LookupDialog.CurrentSelectedItems(0)
                If Not TheProduct Is Nothing Then
                    txtProduct.Text = TheProduct.Product_Name
                    Me.CurrentProduct = TheProduct
                End If
                ' Any OK result with a selection list marks the form changed, even when its first
                ' item is Nothing.
                CurrentChangesSaved = False
            End If

        End If

    End Sub

    Sub LookupManufacturer()
        Dim LookupDialog As New frmObjectBrowser
        LookupDialog.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
        LookupDialog.CurrentSideBarMode = TheCurrentSideBarMode.None
        LookupDialog.CurrentBrowseMode = TheObjectType.Company

        Dim TheResult As DialogResult = LookupDialog.ShowDialog
        If TheResult = DialogResult.OK Then
            If Not LookupDialog.CurrentSelectedItems Is Nothing Then
                ' Only the company's name is copied into the manufacturer box; nothing else about
                ' the company is kept.
                Dim TheRecord As DranoTro.Components.Company = LookupDialog.CurrentSelectedItems(0)
                If Not TheRecord Is Nothing Then
                    txtManufacturer.Text = TheRecord.Company_Name
                End If
                CurrentChangesSaved = False
            End If


        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        ' A name made only of spaces counts as empty, so "   " gets the warning and nothing is
        ' saved.
        If txtName.Text.Trim.Length > 0 Then
            Select Case CurrentMode
                Case TheCurrentMode.Add
                    Add()
                Case TheCurrentMode.Edit
                    Edit()
            End Select
        Else
            MessageBox.Show("Please specify a name for this asset.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

        Me.Cursor = Cursors.Default
    End Sub

    Private Sub txtComments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtComments.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtBarcode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBarcode.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtSerial_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSerial.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtCost_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtCost.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtVendor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        CurrentChangesSaved = False
    End Sub

    Private Sub txtName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtName.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub btnGetProducts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetProducts.Click
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        LookupProduct()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnGetManufacturers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetManufacturers.Click
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        LookupManufacturer()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub lstVendors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVendors.SelectedIndexChanged
        If Not CurrentIsLoading = True Then
            If Not CurrentProduct Is Nothing Then
                For Each Vendor As DranoTro.Components.ProductVendor In CurrentProduct.Product_Vendors
                    ' Vendor names are compared case-insensitively, so "ABC" in the product
                    ' matches a selected "abc".
                    If Vendor.Vendor_Name.ToLower = lstVendors.SelectedItem.ToString.ToLower Then
                        Dim sMessage As String = "The cost, warranty, support, and part number " & _
                                                 "associated with this vendor may different than the values " & _
                                                 "currently on this form.  Would you like to update the values on " & _
                                                 "this form to reflect that of this vendor?"
                        ' The default button is No, so pressing Enter keeps the values already on
                        ' the form.
                        Dim dr As DialogResult = MessageBox.Show(sMessage, Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                        If dr = Windows.Forms.DialogResult.Yes Then
                            ' The price is shown with the current culture's currency format, as
                            ' txtCost_Leave does.
                            txtCost.Text = Format(Vendor.Product_Price, "Currency")
                            txtWarranty.Text = Vendor.Product_Warranty
                            txtSupport.Text = Vendor.Product_Support
                            txtPartNo.Text = Vendor.Product_Part_No
                        End If
                    End If
                Next

                ' Any user change of vendor marks the form changed, whether or not the values were
                ' copied.
                CurrentChangesSaved = False
            End If
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        Close()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub txtCost_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost.Leave
        ' Leaving the box reapplies currency formatting; entering it (below) passes the text
        ' through UnformatCurrency, so the formatted text shows only while the box doesn't have
        ' focus.
        txtCost.Text = Format(txtCost.Text, "Currency")
    End Sub

    Private Sub txtCost_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCost.Enter
        txtCost.Text = UnformatCurrency(txtCost.Text)
    End Sub

    Private Sub txtPartNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPartNo.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtWarranty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtWarranty.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtSupport_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSupport.TextChanged
        CurrentChangesSaved = False
    End Sub

    Private Sub txtProduct_OnItemAdded() Handles txtProduct.OnItemAdded
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        LookupProduct()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub txtManufacturer_OnItemAdded() Handles txtManufacturer.OnItemAdded
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        LookupManufacturer()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub txtManufacturer_OnItemRemoved(ByVal Item As FendeTix.DraderelBoxSubItem) Handles txtManufacturer.OnItemRemoved
        CurrentChangesSaved = False
    End Sub

    Private Sub txtProduct_OnItemRemoved(ByVal Item As FendeTix.DraderelBoxSubItem) Handles txtProduct.OnItemRemoved
        CurrentChangesSaved = False
    End Sub

    Private Sub ctrlAssetInformation_OnItemModified() Handles ctrlAssetInformation.OnItemModified
        CurrentChangesSaved = False
    End Sub

    Private Sub ctrlAssetInformation_OnItemAuditNow() Handles ctrlAssetInformation.OnItemAuditNow
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        ' The tab is closed first, which may ask about saving; the audit dialog opens only if the
        ' close went through, using the asset's host value.
        If Close() = True Then
            Dim dlg As New frmAssetAudit
            dlg.CurrentSpecifiedIP = CurrentAsset.Asset_Host
            dlg.ShowDialog()

            Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
        End If
    End Sub

    Private Sub DockControl1_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles tbHardwareSoftwareX.Closing

    End Sub

    Private Sub tbHardwareSoftware_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbHardwareSoftwareX.Enter
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        ' Rechecks the plugin every time the hardware and software pane is entered, since the
        ' server's plugin list can change while the tab is open.
        CheckIfNwaInstalled()

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub ctrlAsset_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' Detaches this control's handlers from its child controls' events when the control is
        ' disposed.
        RemoveHandler LinkedItemsControl.OnLinkUpdateMade, AddressOf LinkedItemsControl_OnLinkUpdateMade
        RemoveHandler LinkedItemsControl.OnSelected, AddressOf LinkedItemsControl_OnSelected
        RemoveHandler FieldControlCollection.OnFieldUpdateMade, AddressOf FieldControlCollection_OnFieldUpdateMade
        RemoveHandler AttachmentsControl.OnAttachmentUpdateMade, AddressOf AttachmentsControl_OnAttachmentUpdateMade
    End Sub

    Private Sub ctrlAsset_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' Repaints the field collection on every resize of this control.
        FieldControlCollection.Invalidate()
    End Sub

    Private Sub FieldControlCollection_OnFieldUpdateMade() Handles FieldControlCollection.OnFieldUpdateMade
        CurrentChangesSaved = False
    End Sub

    Private Sub AttachmentsControl_OnAttachmentUpdateMade() Handles AttachmentsControl.OnAttachmentUpdateMade
        CurrentChangesSaved = False
    End Sub

    Private Sub btnPreview_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor

        ' Printing is allowed only after RenderAsset has enabled the button, so a blank or failed
        ' load is never sent to the report wizard.
        If btnPrint.Enabled = True Then
            Dim dlg As New frmReportWizardGenerator
            dlg.CurrentReportType = frmReportWizardGenerator.ReportType.ObjectReport
            dlg.CurrentReportObjectParent = CurrentAsset
            dlg.ShowDialog()
        End If

        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default
    End Sub

    Private Sub LinkedItemsControl_OnSelected(ByVal Mode As QuickSearchDialog.TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer) Handles LinkedItemsControl.OnSelected
        Try

            Select Case Mode
                Case QuickSearchDialog.TheCurrentMode.Link

                    ' In Link mode the chosen object is fetched by its Identifier field, turned
                    ' into a related item, and added to the asset; the collection is then set
                    ' again so the control redraws the list.
                    Dim ResponseObject As DranoTro.Components.Response = DranoTro.Components.ObjectManagement.Objects_RetrieveObject(New DranoTro.Components.Fields.Field("Identifier", Identifier), ObjectType)
                    If ResponseObject.Response = TheRequestResponse.[True] Then
                        Dim obj As DranoTro.Components.ObjectParent = ResponseObject.ReturnObject
                        CurrentAsset.RelatedItems.Add(obj.GenerateRelatedItem())
                        LinkedItemsControl.LinkCollection = CurrentAsset.RelatedItems
                    Else
                        MessageBox.Show(ResponseObject.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If

                Case QuickSearchDialog.TheCurrentMode.Open
                    ' In Open mode the main form opens the chosen item in its own tab and this
                    ' asset is not changed.
                    modForms.frmMain.Item_Open(ObjectType, Identifier)
            End Select


        Catch ex As Exception
            ' Any exception in either mode ends with one generic message instead of the exception
            ' text.
            MessageBox.Show("An error occurred while accessing the remote item.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub LinkedItemsControl_OnLinkUpdateMade() Handles LinkedItemsControl.OnLinkUpdateMade
        CurrentChangesSaved = False
    End Sub

    Private Sub DockControl2_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles DockControl2.Closing

    End Sub

    Private Sub lstVendors_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVendors.TextChanged
        ' Typing a vendor name that is not in the list marks the form changed, as selecting one
        ' does.
        CurrentChangesSaved = False
    End Sub
End Class
