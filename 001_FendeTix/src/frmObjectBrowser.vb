' Implements a dialog for browsing companies, products, departments, locations, users and assets,
' with the option of returning the rows the user picks. GetItems puts the form into a busy state
' and starts a worker thread for the current browse mode. The worker fills CurrentCollection from
' the remote service, then uses Invoke to run PostListRender on the UI thread. PostListRender
' filters the rows and rebuilds the list view. Filtering, add and edit all work on the cached
' CurrentCollection, which is shared between threads. A caller sets CurrentBrowseMode and
' CurrentSelectionMode before showing the form and reads CurrentSelectedItems after an OK result.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Management.Sorting
Imports FendeTix.DranoTro.Settings

Public Class frmObjectBrowser
    ''' <summary>
    ''' Hosts the toolbar as a band. It is only added to the form's controls when GenerateToolbar
    ''' runs during Load.
    ''' </summary>
    Public WithEvents SystemBar As New FendeTix.Components.Toolbar.SystemBar

    ''' <summary>
    ''' Lets CurrentFolderHeader, which is assigned on the worker thread, marshal RenderError onto
    ''' the UI thread through Invoke.
    ''' </summary>
    Public Delegate Sub RenderError_Delegate(ByVal Message As String)

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        If lstFilter.SelectedIndex = -1 Then
            CurrentUserTypeFilter = TheUserType.AllUsers
        End If
    End Sub

    ''' <summary>
    ''' The setter always rebuilds the type list, so a new value is shown in lstFilter at once. The
    ''' value also serves as the list index that GenerateUserTypes selects.
    ''' </summary>
    Public Property CurrentUserTypeFilter As TheUserType
        Set(ByVal value As TheUserType)
            varCurrentUserTypeFilter = value
            GenerateUserTypes()
        End Set
        Get
            Return varCurrentUserTypeFilter
        End Get
    End Property

    ''' <summary>
    ''' Builds the 16-pixel image list from imgContainer before assigning it, so the toolbar buttons
    ''' can resolve their images. The bar is sized two pixels taller than the toolbar it hosts.
    ''' </summary>
    Public Sub GenerateToolbar()
        imgContainer.ConvertItemsToImageList(lstImages16, True)
        SystemBar.Bands.Add(toolbar)
        Me.Controls.Add(SystemBar)
        toolbar.ImageList = lstImages16

        Select Case Me.CurrentSideBarMode
            Case TheCurrentSideBarMode.AssetSelect

            Case TheCurrentSideBarMode.None

            Case TheCurrentSideBarMode.WorkOrderItemSelect

        End Select

        SystemBar.Height = toolbar.Height + 2
    End Sub

    ''' <summary>
    ''' Set by FormClosing. RenderCollection checks it so a late worker thread does not invoke onto
    ''' a form that is closing.
    ''' </summary>
    Private varWindowClosed As Boolean = False
    ''' <summary>
    ''' Holds the user type currently filtered on. It is kept in step with lstFilter's selected
    ''' index.
    ''' </summary>
    Private varCurrentUserTypeFilter As TheUserType = TheUserType.AllUsers

    'main properties for browser object
    Private varCurrentBrowseType As TheObjectType
    ''' <summary>
    ''' Setting the mode clears every menu check mark, retitles the form and button, and rebuilds
    ''' the list view columns. The menu click handlers check their own item after this, so that
    ''' order must be kept.
    ''' </summary>
    Public Property CurrentBrowseMode() As TheObjectType
        Set(ByVal Value As TheObjectType)
            'set variable to match value
            varCurrentBrowseType = Value

            'revert menu for toolbar to original settings
            For Each menuc As MenuItem In ctxt1.MenuItems
                menuc.Checked = False
            Next

            'edit main settings depending on objecttype
            Select Case Value
                Case TheObjectType.Company
                    Me.Text = "Browse Companies"
                    btnBrowseFor.Text = "Browse for: Companies"
                Case TheObjectType.Product
                    Me.Text = "Browse Products"
                    btnBrowseFor.Text = "Browse for: Products"
                Case TheObjectType.Department
                    Me.Text = "Browse Departments"
                    btnBrowseFor.Text = "Browse for: Departments"
                Case TheObjectType.Location
                    Me.Text = "Browse Locations"
                    btnBrowseFor.Text = "Browse for: Locations"
                Case TheObjectType.User
                    ' In user mode the filter text box is narrowed by the type list's width plus 5
                    ' pixels, so both controls share the same row.
                    txtFilter.Width -= (lstFilter.Width + 5)
                    Me.Text = "Browse Users"
                    btnBrowseFor.Text = "Browse for: Users"
                Case TheObjectType.Asset
                    Me.Text = "Browse Assets"
                    btnBrowseFor.Text = "Browse for: Assets"
            End Select

            'trigger column information and setup
            RenderListViewColumns(Me.CurrentBrowseMode)
        End Set
        Get
            Return varCurrentBrowseType
        End Get
    End Property

    ''' <summary>
    ''' Shared row cache. For folder fetches, slot 0 holds the serialized folder header and the
    ''' later slots hold one Object() row each. It is written on the worker thread and read on the
    ''' UI thread.
    ''' </summary>
    Private xCurrentCollection() As Object
    Public Property CurrentCollection() As Object()
        Set(ByVal value() As Object)
            xCurrentCollection = value
        End Set
        Get
            Return xCurrentCollection
        End Get
    End Property

    ''' <summary>
    ''' Picks how the selection is returned. CheckMulti turns on list checkboxes at Load, and both
    ''' SelectMulti and CheckMulti let OK fill CurrentSelectedItems.
    ''' </summary>
    Private xCurrentSelectionMode As TheCurrentSelectionMode = TheCurrentSelectionMode.None
    Public Property CurrentSelectionMode As TheCurrentSelectionMode
        Set(ByVal value As TheCurrentSelectionMode)
            xCurrentSelectionMode = value
        End Set
        Get
            Return xCurrentSelectionMode
        End Get
    End Property

    ''' <summary>
    ''' Filled by GenerateSelectedItems with retrieved objects, or with plain name strings for
    ''' departments and locations. It is read by the caller after an OK result.
    ''' </summary>
    Private xCurrentSelectedItems() As Object
    Public Property CurrentSelectedItems() As Object()
        Set(ByVal value() As Object)
            xCurrentSelectedItems = value
        End Set
        Get

            Return xCurrentSelectedItems

        End Get
    End Property

    Private xCurrentSideBarMode As TheCurrentSideBarMode = TheCurrentSideBarMode.None
    ''' <summary>
    ''' btnBrowseFor is shown only in AssetSelect mode. The None and WorkOrderItemSelect modes hide
    ''' it.
    ''' </summary>
    Public Property CurrentSideBarMode As TheCurrentSideBarMode
        Set(ByVal value As TheCurrentSideBarMode)

            xCurrentSideBarMode = value

            Select Case value
                Case TheCurrentSideBarMode.AssetSelect
                    btnBrowseFor.Visible = True
                Case TheCurrentSideBarMode.None
                    btnBrowseFor.Visible = False
                Case TheCurrentSideBarMode.WorkOrderItemSelect
                    btnBrowseFor.Visible = False
            End Select
        End Set
        Get
            Return xCurrentSideBarMode
        End Get
    End Property

    Private xCurrentObjectSelectionType As TheObjectType

    Private xCurrentFolderHeader As FolderHeader
    ''' <summary>
    ''' Runs on the worker thread. A response other than True is shown through its generated error
    ''' text. A True response without read access is shown as Restricted. Both cases go through
    ''' Invoke because they touch controls.
    ''' </summary>
    Public Property CurrentFolderHeader() As FolderHeader
        Set(ByVal value As FolderHeader)
            xCurrentFolderHeader = value
            If value.Folder_RequestResponse <> TheRequestResponse.[True] Then
                Me.Invoke(New RenderError_Delegate(AddressOf RenderError), ErrorGenerator(value.Folder_RequestResponse))
            Else
                If Not value.Folder_Read Then
                    Me.Invoke(New RenderError_Delegate(AddressOf RenderError), ErrorGenerator(TheRequestResponse.Restricted))
                End If
            End If
        End Set
        Get
            Return xCurrentFolderHeader
        End Get
    End Property

    ''' <summary>
    ''' Maps a browse mode to its column spec. Departments and locations get a fixed single
    ''' 250-pixel column, and the other modes take their widths from ModSettings.
    ''' </summary>
    Public Sub RenderListViewColumns(ByVal CurrentBrowseMode As TheObjectType)
        Select Case CurrentBrowseMode
            Case TheObjectType.Product
                RenderListViewColumns(ModSettings.ColumnWidths_ProductsColumns)
            Case TheObjectType.Company
                RenderListViewColumns(ModSettings.ColumnWidths_CompaniesColumns)
            Case TheObjectType.User
                RenderListViewColumns(ModSettings.ColumnWidths_UsersColumns)
            Case TheObjectType.Department
                RenderListViewColumns(New String() {"Department Name|250"})
            Case TheObjectType.Location
                RenderListViewColumns(New String() {"Location Name|250"})
            Case TheObjectType.Asset
                RenderListViewColumns(ModSettings.ColumnWidths_AssetColumns)
        End Select
    End Sub

    ''' <summary>
    ''' Each spec entry is "Header|Width". For example, "Location Name|250" gives a column titled
    ''' "Location Name" that is 250 pixels wide. Nothing entries are skipped. An entry without a "|"
    ''' or with a non-numeric width throws, because the split result is indexed and converted
    ''' directly.
    ''' </summary>
    Public Sub RenderListViewColumns(ByVal ColumnCollection() As String)
        lstItems.Columns.Clear()
        For Each ColumnStr As String In ColumnCollection
            If ColumnStr IsNot Nothing Then
                Dim listsplit() As String = ColumnStr.Split("|"c)
                Dim columnnew As New ColumnHeader
                columnnew.Text = listsplit(0)
                columnnew.Width = CInt(listsplit(1))
                lstItems.Columns.Add(columnnew)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the browse-type context menu with the same six items in a fixed order. This
    ''' discards any other entries added to ctxt1.
    ''' </summary>
    Public Sub RevertMenu()
        With ctxt1.MenuItems
            .Clear()
            .Add(mnu1Companies)
            .Add(mnu1Users)
            .Add(mnu1Departments)
            .Add(mnu1Locations)
            .Add(mnu1Products)
            .Add(mnu1Assets)
        End With
    End Sub

    Public Sub ManageFilterTypes()
        RevertMenu()
    End Sub

    ''' <summary>
    ''' Holds the most recently started fetch thread. Each Retrieve method replaces it without
    ''' waiting on or stopping the previous one.
    ''' </summary>
    Private CurrentThread As System.Threading.Thread

    ''' <summary>
    ''' Products, companies and users show add, edit and delete. RetrieveAssets hides all three, and
    ''' all of them share the same folder-fetch thread.
    ''' </summary>
    Public Sub RetrieveProducts()

        btnAdd.Visible = True
        btnEdit.Visible = True
        btnDelete.Visible = True

        CurrentThread = New System.Threading.Thread(AddressOf RetrieveItems_Thread)
        CurrentThread.Start()
    End Sub


    Public Sub RetrieveCompanies()
        btnAdd.Visible = True
        btnEdit.Visible = True
        btnDelete.Visible = True

        CurrentThread = New System.Threading.Thread(AddressOf RetrieveItems_Thread)
        CurrentThread.Start()
    End Sub

    Public Sub RetrieveAssets()
        btnAdd.Visible = False
        btnEdit.Visible = False
        btnDelete.Visible = False
        CurrentThread = New System.Threading.Thread(AddressOf RetrieveItems_Thread)
        CurrentThread.Start()
    End Sub

    Public Sub RetrieveUsers()
        btnAdd.Visible = True
        btnEdit.Visible = True
        btnDelete.Visible = True
        CurrentThread = New System.Threading.Thread(AddressOf RetrieveItems_Thread)
        CurrentThread.Start()
    End Sub

    ''' <summary>
    ''' Runs off the UI thread. It fetches the default folder for the mode and requests the fields
    ''' named by the current column headers. Slot 0 of the result is deserialized as the
    ''' FolderHeader, whose setter reports errors. The rest is rendered through RenderCollection.
    ''' </summary>
    Public Sub RetrieveItems_Thread()
        Me.CurrentCollection() = FendeTix.DranoTro.RemoteAccess.Service.modService.Folders_GetFolderContentsList(New ObjectParent().GetDefaultPath(Me.CurrentBrowseMode), GenerateColumnFields)
        Me.CurrentFolderHeader = GetDeserializedClass(CStr(Me.CurrentCollection(0)), GetType(FolderHeader))
        RenderCollection()
    End Sub

    ''' <summary>
    ''' Departments and locations can only be added from this form, so edit and delete are hidden.
    ''' </summary>
    Public Sub RetrieveDepartmentLocation()
        btnAdd.Visible = True
        btnEdit.Visible = False
        btnDelete.Visible = False
        CurrentThread = New System.Threading.Thread(AddressOf RetrieveDepartmentLocation_Thread)
        CurrentThread.Start()
    End Sub

    ''' <summary>
    ''' Builds rows shaped like folder rows, {"Item", name}, so PostListRender and AddItemToListView
    ''' can treat them alike. The name becomes the row text because AddItemToListView reads slot 1.
    ''' If the service returns Nothing, nothing is rendered, and the busy state set by GetItems
    ''' stays on.
    ''' </summary>
    Public Sub RetrieveDepartmentLocation_Thread()
        System.Threading.Thread.Sleep(250)
        Dim objQueryResults As Object()
        Select Case CurrentBrowseMode
            Case TheObjectType.Department
                objQueryResults = FendeTix.DranoTro.RemoteAccess.Service.modService.Collection_GetAll(TheObjectType.Department)
            Case TheObjectType.Location
                objQueryResults = FendeTix.DranoTro.RemoteAccess.Service.modService.Collection_GetAll(TheObjectType.Location)
        End Select

        If Not objQueryResults Is Nothing Then
            'walk thru the connection and piece together a dataset
            ReDim CurrentCollection(objQueryResults.Length)

            For intWalk1 = 0 To objQueryResults.Length - 1
                ' A String() passes the Object() type test in PostListRender through array
                ' covariance, so these rows are rendered like fetched rows.
                Me.CurrentCollection(intWalk1) = New String() {"Item", objQueryResults(intWalk1)}
            Next
            RenderCollection()
        End If
    End Sub

    Public Delegate Sub del_PostListRender(ByVal AdditionalFilterInfo As String)

    ''' <summary>
    ''' Safe to call from either thread, because Invoke runs PostListRender on the UI thread and
    ''' waits for it to finish.
    ''' </summary>
    Public Sub RenderCollection(Optional ByVal AdditionalFilterInfo As String = Nothing)
        If Not varWindowClosed Then
            Me.Invoke(New del_PostListRender(AddressOf PostListRender), New String() {AdditionalFilterInfo})
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list view from CurrentCollection. Entries that are not Object() are skipped,
    ''' which includes the header string in slot 0. A row that throws is dropped silently.
    ''' Afterwards the first row is selected and the busy state set by GetItems is undone.
    ''' </summary>
    Public Sub PostListRender(ByVal AdditionalFilterInfo As String)
        lstItems.Items.Clear()
        Try
            If Not Me.CurrentCollection Is Nothing Then
                For Each leobc As Object In Me.CurrentCollection
                    Try
                        If TypeOf leobc Is Object() Then
                            If leobc IsNot Nothing Then
                                If Me.IsFilterItem(DirectCast(leobc, Object()), AdditionalFilterInfo) Then
                                    Me.AddItemToListView(DirectCast(leobc, Object()), 0, True)
                                End If
                            End If
                        End If

                    Catch ex As Exception
                    End Try
                Next
            End If
        Catch ex As Exception
        End Try

        If lstItems.Items.Count > 0 Then
            lstItems.Items(0).Selected = True
        End If

        txtFilter.ReadOnly = False
        lstFilter.Enabled = True
        dtFunctions.RefreshListView(lstItems)
        pnlStatus.Visible = False
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Applies two filters in turn. In user mode, the row's slot 7 must equal the selected type
    ''' text unless the index equals TheUserType.AllUsers. Then every non-Nothing slot is joined
    ''' with leading spaces and searched for the filter text. Errors in the type check are ignored,
    ''' and errors in the text check reject the row.
    ''' </summary>
    Public Function IsFilterItem(ByVal Item() As Object, ByVal AdditionalFilterInfo As String) As Boolean
        Try
            'first, we need to do type specific checks...necessary because of enum mathematical differences
            If CurrentBrowseMode = TheObjectType.User Then
                ' The selected list index is compared with the enum directly. The entry order in
                ' GenerateUserTypes therefore has to match TheUserType's values.
                If Me.lstFilter.SelectedIndex <> TheUserType.AllUsers Then
                    Dim varCurrentString As String = Item(7).ToString
                    If varCurrentString <> Me.lstFilter.SelectedItem.ToString Then
                        Return False
                    End If
                End If
            End If
        Catch ex As Exception
        End Try

        'continue on if type check is successful...rebuild the string and search everything
        Try
            If txtFilter.Text <> "" Then
                ' For a row {"Item", "Acme", "12"}, the searched string is " Item Acme 12". The
                ' filter therefore also matches slot 0.
                Dim varCurrentString As String = ""
                For Each varCurrentObject In Item
                    If Not varCurrentObject Is Nothing Then
                        varCurrentString &= " " & varCurrentObject
                    End If
                Next

                If IsCriteriaInString(txtFilter.Text, varCurrentString, False) Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Row slot 1 becomes the item text, and slot n from 2 onward becomes SubItems(n-1), with
    ''' Nothing shown as blank. The whole row is kept in Tag. An Index of 0 appends the item only.
    ''' Any other index inserts, selects and scrolls to the item, and with Redim set it also appends
    ''' the row to CurrentCollection so that later filtering redraws it.
    ''' </summary>
    Public Sub AddItemToListView(ByVal Item() As Object, Optional ByVal Index As Integer = 0, Optional ByVal [Redim] As Boolean = True)
        Dim newitem As New ListViewItem
        newitem.Text = Item(1)

        For intWalk1 = 2 To Item.Length - 1
            If Not Item(intWalk1) Is Nothing Then
                Try
                    newitem.SubItems.Add(Item(intWalk1).ToString)
                Catch ex As Exception
                    newitem.SubItems.Add("")
                End Try
            Else
                newitem.SubItems.Add("")
            End If
        Next

        newitem.Tag = Item
        If Index = 0 Then
            lstItems.Items.Add(newitem)
        Else
            lstItems.Items.Insert(Index, newitem)
            newitem.Selected = True
            newitem.EnsureVisible()
            If [Redim] Then
                ReDim Preserve CurrentCollection(CurrentCollection.Length + 1)
                CurrentCollection(CurrentCollection.Length - 1) = Item
            End If
        End If
    End Sub

    ''' <summary>
    ''' Swaps the edited row into the cache, then redraws it at its old position. Redim is False so
    ''' the cache is not grown a second time. Companies are matched on slot 2, which
    ''' AddItemToListView showed as SubItems(1). Products are matched on slot 1, the row text.
    ''' </summary>
    Public Sub EditItemToListView(ByVal Item() As Object, ByVal PreviousIndex As Integer)
        For Each leobj As Object In CurrentCollection
            If TypeOf leobj Is Object() Then
                If leobj IsNot Nothing Then
                    Select Case Me.CurrentBrowseMode
                        Case TheObjectType.Company
                            If leobj(2) = lstItems.Items(PreviousIndex).SubItems(1).Text Then
                                CurrentCollection(Array.IndexOf(CurrentCollection, leobj)) = Item
                            End If
                        Case TheObjectType.Product
                            If leobj(1) = lstItems.Items(PreviousIndex).Text Then
                                CurrentCollection(Array.IndexOf(CurrentCollection, leobj)) = Item
                            End If
                    End Select
                End If
            End If
        Next
        lstItems.Items.RemoveAt(PreviousIndex)
        AddItemToListView(Item, PreviousIndex, False)
    End Sub

    ''' <summary>
    ''' The entry order here sets which index each user type gets. Selecting CurrentUserTypeFilter
    ''' raises lstFilter's SelectedIndexChanged, whose equality check stops a refetch loop.
    ''' </summary>
    Public Sub GenerateUserTypes()
        Me.lstFilter.Tag = "Type"
        Me.lstFilter.Items.Clear()
        Me.lstFilter.Items.Add("Staff")
        Me.lstFilter.Items.Add("Administrator")
        Me.lstFilter.Items.Add("Technician")
        Me.lstFilter.Items.Add("Customer")
        Me.lstFilter.Items.Add("All Users")
        Me.lstFilter.SelectedIndex = CurrentUserTypeFilter
    End Sub

    ''' <summary>
    ''' Each type is gated by its security operation, and a denied request shows the security dialog
    ''' instead. Company, product and user rows returned by their dialogs are inserted at the end of
    ''' the list. Departments and locations are refetched in full through GetItems.
    ''' </summary>
    Public Sub AddItem()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Select Case CurrentBrowseMode
            Case TheObjectType.Company

                If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Company_Add) Then
                    Dim CompanyAdd As New frmCompanyAddEdit
                    CompanyAdd.CurrentMode = TheCurrentMode.Add
                    Dim der = CompanyAdd.ShowDialog()
                    If der = Windows.Forms.DialogResult.OK Then
                        AddItemToListView(CompanyAdd.CurrentCompany.GenerateContentListItem(GenerateColumnFields), lstItems.Items.Count)
                    End If
                Else
                    Dim PermissionDenied As New frmSecurityDialog
                    PermissionDenied.ShowDialog()
                End If

            Case TheObjectType.Product
                If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Product_Add) Then
                    Dim ProductAdd As New frmProductAddEdit
                    ProductAdd.CurrentMode = TheCurrentMode.Add
                    Dim der = ProductAdd.ShowDialog()
                    If der = Windows.Forms.DialogResult.OK Then
                        AddItemToListView(ProductAdd.CurrentProduct.GenerateContentListItem(), lstItems.Items.Count)
                    End If
                Else
                    Dim PermissionDenied As New frmSecurityDialog
                    PermissionDenied.ShowDialog()
                End If

            Case TheObjectType.User
                If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.User_Add) Then
                    Dim UserAdd As New frmAddUserLimited
                    Dim der = UserAdd.ShowDialog
                    If der = Windows.Forms.DialogResult.OK Then
                        AddItemToListView(UserAdd.CurrentUser.GenerateContentListItem(GenerateColumnFields), lstItems.Items.Count)
                    End If
                Else
                    Dim PermissionDenied As New frmSecurityDialog
                    PermissionDenied.ShowDialog()
                End If

            Case TheObjectType.Department
                If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Department_Add) Then
                    Dim AddCollectionItem As New frmCollectionManagement
                    AddCollectionItem.CurrentMode = TheObjectType.Department
                    Dim der = AddCollectionItem.ShowDialog
                    If der = Windows.Forms.DialogResult.OK Then
                        Me.GetItems()
                    End If
                Else
                    Dim PermissionDenied As New frmSecurityDialog
                    PermissionDenied.ShowDialog()
                End If

            Case TheObjectType.Location
                If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Location_Add) Then
                    Dim AddCollectionItem As New frmCollectionManagement
                    AddCollectionItem.CurrentMode = TheObjectType.Location
                    Dim der = AddCollectionItem.ShowDialog
                    If der = Windows.Forms.DialogResult.OK Then
                        Me.GetItems()
                    End If
                Else
                    Dim PermissionDenied As New frmSecurityDialog
                    PermissionDenied.ShowDialog()
                End If
        End Select

        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Works only on a single selected row. The edit dialog is keyed by the company ID in
    ''' SubItems(1), or by the name in the item text for products and users. Other browse modes do
    ''' nothing here.
    ''' </summary>
    Public Sub EditItem()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If lstItems.SelectedItems.Count = 1 Then
            Select Case CurrentBrowseMode
                Case TheObjectType.Company
                    If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Company_Edit) Then
                        Dim CompanyEdit As New frmCompanyAddEdit
                        CompanyEdit.CurrentMode = TheCurrentMode.Edit
                        CompanyEdit.CurrentCompanyID = lstItems.SelectedItems(0).SubItems(1).Text
                        Dim der = CompanyEdit.ShowDialog()
                        If der = Windows.Forms.DialogResult.OK Then
                            EditItemToListView(CompanyEdit.CurrentCompany.GenerateContentListItem(GenerateColumnFields), lstItems.SelectedItems(0).Index)
                        End If
                    Else
                        Dim PermissionDenied As New frmSecurityDialog
                        PermissionDenied.ShowDialog()
                    End If

                Case TheObjectType.Product
                    If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Product_Edit) Then
                        Dim ProductEdit As New frmProductAddEdit
                        ProductEdit.CurrentMode = TheCurrentMode.Edit
                        ProductEdit.CurrentProductName = lstItems.SelectedItems(0).Text
                        Dim der = ProductEdit.ShowDialog()
                        If der = Windows.Forms.DialogResult.OK Then
                            EditItemToListView(ProductEdit.CurrentProduct.GenerateContentListItem(), lstItems.SelectedItems(0).Index)
                        End If
                    Else
                        Dim PermissionDenied As New frmSecurityDialog
                        PermissionDenied.ShowDialog()
                    End If

                Case TheObjectType.User
                    If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.User_Edit) Then
                        Dim EditUser As New frmEditUserLimited
                        EditUser.CurrentUserName = lstItems.SelectedItems(0).Text
                        Dim der = EditUser.ShowDialog
                        If der = Windows.Forms.DialogResult.OK Then
                            EditItemToListView(EditUser.CurrentUser.GenerateContentListItem(GenerateColumnFields), lstItems.SelectedItems(0).Index)
                        End If
                    Else
                        Dim PermissionDenied As New frmSecurityDialog
                        PermissionDenied.ShowDialog()
                    End If
            End Select
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' The confirmation prompt comes first, and the permission check follows. The Identifier column
    ''' is located by header name, so its text is what the service is asked to delete. The row is
    ''' removed only when the service answers True. Otherwise the service's error message is shown.
    ''' </summary>
    Public Sub DeleteItem()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If lstItems.SelectedItems.Count = 1 Then
            If MessageBox.Show("Are you sure you'd like to delete the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = Windows.Forms.DialogResult.Yes Then
                System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

                Dim varObjectType As TheObjectType

                ' Maps the browse mode to the object type sent to the delete service.
                Select Case CurrentBrowseMode
                    Case TheObjectType.Asset
                        varObjectType = TheObjectType.Asset
                    Case TheObjectType.Company
                        varObjectType = TheObjectType.Company
                    Case TheObjectType.Department
                        varObjectType = TheObjectType.Department
                    Case TheObjectType.Product
                        varObjectType = TheObjectType.Product
                    Case TheObjectType.User
                        varObjectType = TheObjectType.User
                End Select

                Select Case Me.CurrentBrowseMode
                    Case TheObjectType.Company
                        If Not CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Company_Delete) Then
                            Dim NewDialog As New frmSecurityDialog
                            NewDialog.ShowDialog()
                            Return
                        End If
                    Case TheObjectType.Product
                        If Not CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Product_Delete) Then
                            Dim NewDialog As New frmSecurityDialog
                            NewDialog.ShowDialog()
                            Return
                        End If
                    Case TheObjectType.User
                        If Not CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.User_Delete) Then
                            Dim NewDialog As New frmSecurityDialog
                            NewDialog.ShowDialog()
                            Return
                        End If
                End Select

                Dim strResponse = ObjectManagement.Objects_Delete(New Fields.Field("Identifier", lstItems.SelectedItems(0).SubItems(Me.GenerateListViewFieldIndex("Identifier")).Text), varObjectType)

                If strResponse.Response = TheRequestResponse.[True] Then
                    lstItems.SelectedItems(0).Remove()
                Else
                    MessageBox.Show(strResponse.ToErrorMessage, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

                System.Windows.Forms.Cursor.Current = Cursors.Default
            End If
        End If
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Locks the filter controls and disables the buttons that act on a selection while a fetch
    ''' runs. PostListRender unlocks the filter controls, and the list's selection event re-enables
    ''' the buttons.
    ''' </summary>
    Public Sub GetItems()
        Me.Cursor = Cursors.WaitCursor
        pnlError.Visible = False
        pnlStatus.Visible = True
        txtFilter.ReadOnly = True
        lstFilter.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False
        btnOK.Enabled = False

        ManageFilterTypes()

        Select Case CurrentBrowseMode
            Case TheObjectType.Product
                RetrieveProducts()
            Case TheObjectType.Company
                RetrieveCompanies()
            Case TheObjectType.User
                RetrieveUsers()
            Case TheObjectType.Department
                RetrieveDepartmentLocation()
            Case TheObjectType.Location
                RetrieveDepartmentLocation()
            Case TheObjectType.Asset
                RetrieveAssets()
        End Select
    End Sub

    ''' <summary>
    ''' Only runs in the two multi modes. Checked rows take priority over a single selected row.
    ''' Companies and assets are retrieved by the integer ID in SubItems(1), and products and users
    ''' by the row text. Departments and locations return just their names. The retrieval calls run
    ''' on the UI thread.
    ''' </summary>
    Public Sub GenerateSelectedItems()
        If Me.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti Or Me.CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti Then
            Select Case CurrentBrowseMode
                Case TheObjectType.Company
                    If lstItems.CheckedItems.Count > 0 Then
                        ReDim Me.CurrentSelectedItems(lstItems.CheckedItems.Count - 1)
                        For intWalk1 = 0 To lstItems.CheckedItems.Count - 1
                            Me.CurrentSelectedItems(intWalk1) = CompanyManagement.Company_Retrieve(Integer.Parse(lstItems.CheckedItems(intWalk1).SubItems(1).Text)).ReturnObject
                        Next
                    ElseIf lstItems.SelectedItems.Count = 1 Then
                        ReDim Me.CurrentSelectedItems(0)
                        Me.CurrentSelectedItems(0) = CompanyManagement.Company_Retrieve(Integer.Parse(lstItems.SelectedItems(0).SubItems(1).Text)).ReturnObject
                    End If
                Case TheObjectType.Product
                    If lstItems.CheckedItems.Count > 0 Then
                        ReDim Me.CurrentSelectedItems(lstItems.CheckedItems.Count - 1)
                        For intWalk1 = 0 To lstItems.CheckedItems.Count - 1
                            Me.CurrentSelectedItems(intWalk1) = ProductManagement.Product_Retrieve(lstItems.CheckedItems(intWalk1).Text).ReturnObject
                        Next
                    ElseIf lstItems.SelectedItems.Count = 1 Then
                        ReDim Me.CurrentSelectedItems(0)
                        Me.CurrentSelectedItems(0) = ProductManagement.Product_Retrieve(lstItems.SelectedItems(0).Text).ReturnObject
                    End If
                Case TheObjectType.User
                    If lstItems.CheckedItems.Count > 0 Then
                        ReDim Me.CurrentSelectedItems(lstItems.CheckedItems.Count - 1)
                        For intWalk1 = 0 To lstItems.CheckedItems.Count - 1
                            Me.CurrentSelectedItems(intWalk1) = UserManagement.User_Retrieve(lstItems.CheckedItems(intWalk1).Text).ReturnObject
                        Next
                    ElseIf lstItems.SelectedItems.Count = 1 Then
                        ReDim Me.CurrentSelectedItems(0)
                        Me.CurrentSelectedItems(0) = UserManagement.User_Retrieve(lstItems.SelectedItems(0).Text).ReturnObject
                    End If
                Case TheObjectType.Department
                    If lstItems.CheckedItems.Count > 0 Then
                        ReDim Me.CurrentSelectedItems(lstItems.CheckedItems.Count - 1)
                        For intWalk1 = 0 To lstItems.CheckedItems.Count - 1
                            Me.CurrentSelectedItems(intWalk1) = lstItems.CheckedItems(intWalk1).Text
                        Next
                    ElseIf lstItems.SelectedItems.Count = 1 Then
                        ReDim Me.CurrentSelectedItems(0)
                        Me.CurrentSelectedItems(0) = lstItems.SelectedItems(0).Text
                    End If
                Case TheObjectType.Location
                    If lstItems.CheckedItems.Count > 0 Then
                        ReDim Me.CurrentSelectedItems(lstItems.CheckedItems.Count - 1)
                        For intWalk1 = 0 To lstItems.CheckedItems.Count - 1
                            Me.CurrentSelectedItems(intWalk1) = lstItems.CheckedItems(intWalk1).Text
                        Next
                    ElseIf lstItems.SelectedItems.Count = 1 Then
                        ReDim Me.CurrentSelectedItems(0)
                        Me.CurrentSelectedItems(0) = lstItems.SelectedItems(0).Text
                    End If
                Case TheObjectType.Asset
                    If lstItems.CheckedItems.Count > 0 Then
                        ReDim Me.CurrentSelectedItems(lstItems.CheckedItems.Count - 1)
                        For intWalk1 = 0 To lstItems.CheckedItems.Count - 1
                            Me.CurrentSelectedItems(intWalk1) = AssetManagement.Asset_Retrieve(CInt(lstItems.CheckedItems.Item(intWalk1).SubItems(1).Text)).ReturnObject
                        Next
                    ElseIf lstItems.SelectedItems.Count = 1 Then
                        ReDim Me.CurrentSelectedItems(0)
                        Me.CurrentSelectedItems(0) = AssetManagement.Asset_Retrieve(CInt(lstItems.SelectedItems(0).SubItems(1).Text)).ReturnObject
                    End If
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Must run on the UI thread. The worker reaches it only through Invoke in the
    ''' CurrentFolderHeader setter.
    ''' </summary>
    Public Sub RenderError(ByVal Message As String)
        'render error panel on status list

        pnlStatus.Visible = True
        pnlError.Visible = True
        lblError.Text = Message

    End Sub

    ''' <summary>
    ''' Collects the header texts in column order. RetrieveItems_Thread sends them to the service to
    ''' choose the row fields.
    ''' </summary>
    Public Function GenerateColumnFields() As String()
        Dim stringc(lstItems.Columns.Count) As String
        For intWalk1 = 0 To lstItems.Columns.Count - 1
            stringc(intWalk1) = lstItems.Columns(intWalk1).Text
        Next
        Return stringc
    End Function

    ''' <summary>
    ''' The header match ignores case. The method returns -1 when no header matches or the lookup
    ''' throws.
    ''' </summary>
    Public Function GenerateListViewFieldIndex(ByVal FieldName As String) As Integer
        Try
            For Each objField As ColumnHeader In lstItems.Columns
                If objField.Text.ToLower = FieldName.ToLower Then
                    Return objField.Index
                End If
            Next

            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Private Sub frmObjectBrowser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        varWindowClosed = True
    End Sub

    ''' <summary>
    ''' Checkboxes are set before GetItems so rows are created in the right mode. The first fetch
    ''' starts during Load.
    ''' </summary>
    Private Sub frmObjectBrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GenerateToolbar()
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        If CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti Then
            lstItems.CheckBoxes = True
        End If
        txtFilter.Select()
        GetItems()
        pnlMain.Dock = DockStyle.Fill
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' One selected row enables edit and delete, and also OK in SelectMulti mode. No selection
    ''' disables all three. A multi-row selection leaves the buttons as they were.
    ''' </summary>
    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        Select Case lstItems.SelectedItems.Count
            Case 0
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                btnOK.Enabled = False
            Case 1
                btnDelete.Enabled = True
                btnEdit.Enabled = True
                If CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti Then
                    btnOK.Enabled = True
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Double-click confirms only in SelectMulti mode. In CheckMulti mode the user has to press OK.
    ''' </summary>
    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        If (lstItems.SelectedItems.Count = 1 Or lstItems.CheckedItems.Count > 0) AndAlso CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.GenerateSelectedItems()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub


    ''' <summary>
    ''' Fills CurrentSelectedItems before setting DialogResult, because setting the result closes
    ''' the modal dialog and the caller then reads that array.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If (lstItems.SelectedItems.Count = 1 Or lstItems.CheckedItems.Count > 0) AndAlso (CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti Or CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti) Then
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            Me.GenerateSelectedItems()
            System.Windows.Forms.Cursor.Current = Cursors.Default
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        End If
    End Sub

    Private Sub lstItems_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles lstItems.ItemCheck
    End Sub

    ''' <summary>
    ''' Runs only in the multi modes. An empty list disables OK and stops here. A list with rows
    ''' enables OK.
    ''' </summary>
    Private Sub Timer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer.Tick
        If CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti Or CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti Then
            'perform check of checkstate and OK button
            Try
                If lstItems.Items.Count = 0 Then
                    btnOK.Enabled = False
                    Exit Sub
                End If


                If lstItems.SelectedItems.Count <> -1 Or lstItems.CheckedItems.Count <> -1 Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If
            Catch ex As Exception
                btnOK.Enabled = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Setting the mode clears all check marks, so the clicked item is checked afterwards. sender
    ''' is late-bound, which the language allows only when Option Strict is off.
    ''' </summary>
    Private Sub mnu1Companies_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1Companies.Click
        Me.CurrentBrowseMode = TheObjectType.Company
        sender.Checked = True
        GetItems()
    End Sub

    Private Sub mnu1Users_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1Users.Click
        Me.CurrentBrowseMode = TheObjectType.User
        sender.Checked = True
        GetItems()
    End Sub

    Private Sub mnu1Departments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1Departments.Click
        Me.CurrentBrowseMode = TheObjectType.Department
        sender.Checked = True
        GetItems()
    End Sub

    Private Sub mnu1Locations_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1Locations.Click
        Me.CurrentBrowseMode = TheObjectType.Location
        sender.Checked = True
        GetItems()
    End Sub

    Private Sub mnu1Products_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1Products.Click
        Me.CurrentBrowseMode = TheObjectType.Product
        sender.Checked = True
        GetItems()
    End Sub

    Private Sub mnu1Assets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnu1Assets.Click
        Me.CurrentBrowseMode = TheObjectType.Asset
        sender.Checked = True
        GetItems()
    End Sub

    ''' <summary>
    ''' Sorts on the clicked column through the imported Sorting module's SortColumn.
    ''' </summary>
    Private Sub lstItems_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstItems.ColumnClick
        SortColumn(e.Column, sender, True)
    End Sub


    ''' <summary>
    ''' Buttons are told apart by their tooltip text. Any tooltip not listed, including "Refresh",
    ''' refetches the list.
    ''' </summary>
    Private Sub toolbar_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles toolbar.ButtonClick
        Select Case e.Button.ToolTipText
            Case "Add"
                AddItem()
            Case "Edit"
                EditItem()
            Case "Delete"
                DeleteItem()
            Case "Refresh"
                GetItems()
            Case Else
                GetItems()
        End Select
    End Sub

    ''' <summary>
    ''' The equality check skips a refetch when GenerateUserTypes sets the index itself. The Integer
    ''' index is assigned to the enum property through implicit conversion.
    ''' </summary>
    Private Sub lstFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFilter.SelectedIndexChanged
        If lstFilter.SelectedIndex <> CurrentUserTypeFilter Then
            CurrentUserTypeFilter = lstFilter.SelectedIndex
            GetItems()
        End If
        txtFilter.Select()
    End Sub

    ''' <summary>
    ''' Redraws from the cached CurrentCollection without calling the service again. IsFilterItem
    ''' reads txtFilter directly as it checks each row.
    ''' </summary>
    Private Sub txtFilter_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFilter.TextChanged
        RenderCollection(txtFilter.Text)
    End Sub

End Class
