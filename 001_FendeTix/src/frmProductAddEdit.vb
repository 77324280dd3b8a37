' A modal dialog that creates or edits a product: manufacturer, name, product type and a grid of
' vendor rows. On load it fills the vendor choices. In Edit mode it then fetches the product and
' the type list on the window's own thread; in Add mode it fetches the types on a worker thread,
' whose result returns to the window through Invoke. OK checks the user's permission, disables the
' panel and button, and starts a worker that builds a Product from the controls and sends it to
' the create or edit call. Success closes the dialog; failure shows the error and re-enables the
' controls. A grey "Click here to add vendor..." row sits last in the grid; saving skips it by its
' colour, and choosing a vendor on it appends a new one.
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.RemoteAccess.Service
Imports FendeTix.DranoTro.Management
Imports System.Threading

Public Class frmProductAddEdit

    ''' <summary>
    ''' Selects which service call OK makes and how Load fills the form.
    ''' </summary>
    Enum TheCurrentMode
        Add
        Edit
    End Enum

    Public Sub New()
        InitializeComponent()
        RenderSecurityPolicy()
    End Sub

    ''' <summary>
    ''' A new form is in Add mode until assigned, because Add is the enum's first value and so the
    ''' field's default; the caption and status text change only when the property is set.
    ''' </summary>
    Private xCurrentMode As TheCurrentMode
    Public Property CurrentMode() As TheCurrentMode
        Get
            Return xCurrentMode
        End Get
        Set(ByVal value As TheCurrentMode)
            xCurrentMode = value
            ' Add mode fetches product types on a worker thread when the form loads, once its
            ' window exists for Invoke. Edit mode does not, because GetProduct loads them itself
            ' before rendering the product.
            Select Case value
                Case TheCurrentMode.Add
                    lblStatus.Text = "Add Product"
                    Me.Text = "Add Product"
                Case TheCurrentMode.Edit
                    lblStatus.Text = "Edit Product"
                    Me.Text = "Edit Product"
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Starts as an empty Product so that Add mode has an object for GenerateProduct to fill;
    ''' GetProduct replaces it with the retrieved product in Edit mode.
    ''' </summary>
    Private xCurrentProduct As New Product
    Public Property CurrentProduct() As Product
        Get
            Return xCurrentProduct
        End Get
        Set(ByVal value As Product)
            xCurrentProduct = value
        End Set
    End Property

    Private xCurrentProductName As String
    ''' <summary>
    ''' Setting the name also switches the form to Edit, so a caller must set it before the form
    ''' loads for Load to fetch that product.
    ''' </summary>
    Public Property CurrentProductName() As String
        Get
            Return xCurrentProductName
        End Get
        Set(ByVal value As String)
            xCurrentProductName = value
            CurrentMode = frmProductAddEdit.TheCurrentMode.Edit
        End Set
    End Property

    ''' <summary>
    ''' Vendor names from the service, filled by RenderVendors and enumerated there as strings.
    ''' </summary>
    Private xCurrentVendors() As Object
    Public Property CurrentVendors() As Object()
        Get
            Return xCurrentVendors
        End Get
        Set(ByVal value As Object())
            xCurrentVendors = value
        End Set
    End Property

    ''' <summary>
    ''' Loads the types first so that the list already holds the product's type when RenderProduct
    ''' assigns SelectedItem. When called from Load this runs on the window's thread, where Invoke
    ''' runs the delegate at once.
    ''' </summary>
    Public Sub GetProduct()
        RetrieveProductTypes_Thread()
        CurrentProduct = ProductManagement.Product_Retrieve(CurrentProductName).ReturnObject
        ' A lookup that returns no object goes to the message path, which also re-enables the
        ' panel and OK that Load disabled.
        If CurrentProduct IsNot Nothing Then
            Me.Invoke(New RenderProduct_Delegate(AddressOf RenderProduct))
        Else
            Me.Invoke(New RenderMessage_Delegate(AddressOf RenderMessage), "The specified product could not be found.")
        End If
    End Sub

    ''' <summary>
    ''' Holds the most recently started worker. Each start overwrites it, and Closing acts only on
    ''' the thread it refers to then.
    ''' </summary>
    Private CurrentThread As System.Threading.Thread
    Public Sub RetrieveProductTypes()
        CurrentThread = New Thread(New ThreadStart(AddressOf RetrieveProductTypes_Thread))
        CurrentThread.Start()
    End Sub

    Public Sub RetrieveProductTypes_Thread()
        Dim TypeList As Object() = modService.Collection_GetAll(TheObjectType.ProductType)
        ' The list is wrapped in a new Object array so that Invoke passes it as the single
        ' parameter; passed bare, its elements would be spread out as separate arguments.
        Me.Invoke(New RenderProductTypes_Delegate(AddressOf RenderProductTypes), New Object() {TypeList})
    End Sub

    Public Delegate Sub RenderProductTypes_Delegate(ByVal ProductTypeCollection() As Object)
    ''' <summary>
    ''' Rebuilds the type list with a blank first entry, so "no type" can be selected. A Nothing
    ''' collection leaves only that blank entry, and Nothing elements are skipped: {"A", Nothing,
    ''' "B"} yields "", "A", "B".
    ''' </summary>
    Public Sub RenderProductTypes(ByVal ProductTypeCollection() As Object)
        lstProductType.Items.Clear()
        lstProductType.Items.Add("")
        If ProductTypeCollection Is Nothing Then Return
        Dim TheItem As String
        For Each TheItem In ProductTypeCollection
            If TheItem Is Nothing Then
                Continue For
            End If
            lstProductType.Items.Add(TheItem)
        Next
    End Sub

    Public Delegate Sub RenderMessage_Delegate(ByVal Message As String)
    ''' <summary>
    ''' Runs on the window's thread and undoes the disabling done before a worker or the product
    ''' fetch started.
    ''' </summary>
    Public Sub RenderMessage(ByVal Message As String)
        MessageBox.Show(Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        pnlMain.Enabled = True
        btnOK.Enabled = True
    End Sub

    Public Delegate Sub RenderProduct_Delegate()
    ''' <summary>
    ''' Adds one row per vendor with subitems in the order part number, support, warranty and price,
    ''' the order GenerateProduct reads back at subitem indexes 1 to 4.
    ''' </summary>
    Public Sub RenderProduct()
        txtManufacturer.Text = CurrentProduct.Product_Manufacturer
        txtProductName.Text = CurrentProduct.Product_Name
        lstProductType.SelectedItem = CurrentProduct.Product_Type
        For Each TheItem As ProductVendor In CurrentProduct.Product_Vendors
            Dim NewItem As New ListViewItem
            NewItem.Text = TheItem.Vendor_Name
            NewItem.SubItems.Add(TheItem.Product_Part_No)
            NewItem.SubItems.Add(TheItem.Product_Support)
            NewItem.SubItems.Add(TheItem.Product_Warranty)
            NewItem.SubItems.Add(TheItem.Product_Price)
            lstVendors.Items.Add(NewItem)
        Next
        ' The AppWorkspace colour is what marks this row as the placeholder for GenerateProduct,
        ' so it must keep that colour and stay last.
        Dim myitem As New ListViewItem
        myitem.ForeColor = SystemColors.AppWorkspace
        myitem.Text = "Click here to add vendor..."
        lstVendors.Items.Add(myitem)
        pnlMain.Enabled = True
        btnOK.Enabled = True
    End Sub


    ''' <summary>
    ''' Called from the constructor after InitializeComponent, so the renderer control exists when
    ''' it receives the current user's restrictions.
    ''' </summary>
    Public Sub RenderSecurityPolicy()
        CurrentPolicyRenderer.CurrentSecurityPolicy = DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions
        CurrentPolicyRenderer.Refresh()
    End Sub

    ''' <summary>
    ''' Writes the control values into the shared CurrentProduct and returns that same object, so a
    ''' failed save leaves those values in it. The vendor list is rebuilt from the grid rows each
    ''' time.
    ''' </summary>
    Public Function GenerateProduct() As Product
        CurrentProduct.Product_Manufacturer = txtManufacturer.Text
        CurrentProduct.Product_Name = txtProductName.Text
        CurrentProduct.Product_Type = lstProductType.SelectedItem
        CurrentProduct.Product_Vendors.Clear()
        Dim CheckItemColor As Color
        For Each TheItem As ListViewItem In lstVendors.Items
            CheckItemColor = TheItem.ForeColor
            ' Compares ARGB values rather than Color objects, because Color equality also compares
            ' how a colour was named, and a system colour would not equal the same shade given as
            ' plain ARGB.
            If CheckItemColor.ToArgb = SystemColors.AppWorkspace.ToArgb Then Continue For
            Dim NewPV As New ProductVendor
            NewPV.Vendor_Name = TheItem.Text
            ' SubItems includes the row's own text at index 0, so a count of 3 sets name, part
            ' number and support and leaves warranty and price unset.
            If TheItem.SubItems.Count >= 2 Then NewPV.Product_Part_No = TheItem.SubItems(1).Text
            If TheItem.SubItems.Count >= 3 Then NewPV.Product_Support = TheItem.SubItems(2).Text
            If TheItem.SubItems.Count >= 4 Then NewPV.Product_Warranty = TheItem.SubItems(3).Text
            If TheItem.SubItems.Count >= 5 Then NewPV.Product_Price = TheItem.SubItems(4).Text
            CurrentProduct.Product_Vendors.Add(NewPV)
        Next
        Return CurrentProduct
    End Function

    ''' <summary>
    ''' Compares each entry's text with Name. If several entries match, the last one stays selected;
    ''' with no match the selection is unchanged.
    ''' </summary>
    Public Sub SelectProductType(ByVal Name As String)
        Dim Counter As Integer
        For Counter = 0 To lstProductType.Items.Count - 1
            If lstProductType.Items(Counter).ToString = Name Then
                lstProductType.SelectedIndex = Counter
            End If
        Next
    End Sub

    ''' <summary>
    ''' Without Product_Add permission the security dialog is shown and nothing is sent. The panel
    ''' and OK are disabled so a second click cannot start another save while the worker runs.
    ''' </summary>
    Public Sub Product_Add()
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Product_Add) = False Then
            Dim SecurityDialog As New frmSecurityDialog
            SecurityDialog.ShowDialog()
            Exit Sub
        End If
        pnlMain.Enabled = False
        btnOK.Enabled = False
        CurrentThread = New Thread(New ThreadStart(AddressOf Product_Add_Thread))
        CurrentThread.Start()
    End Sub

    Public Sub Product_Add_Thread()
        ' GenerateProduct is called here on the worker, right before the create request.
        Dim AddProduct As Response = ProductManagement.Product_Create(GenerateProduct)
        If AddProduct.Response = TheRequestResponse.[True] Then
            ' Setting DialogResult, on the window's thread, ends the modal dialog with OK. On
            ' failure the message path re-enables the controls instead.
            Me.Invoke(New MethodInvoker(Sub() Me.DialogResult = Windows.Forms.DialogResult.OK))
        Else
            Me.Invoke(New RenderMessage_Delegate(AddressOf RenderMessage), AddProduct.ToErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Same flow as Product_Add, checked against the Product_Edit permission and sent through the
    ''' edit call.
    ''' </summary>
    Public Sub Product_Edit()
        If CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.Product_Edit) = False Then
            Dim SecurityDialog As New frmSecurityDialog
            SecurityDialog.ShowDialog()
            Exit Sub
        End If
        pnlMain.Enabled = False
        btnOK.Enabled = False
        CurrentThread = New Thread(New ThreadStart(AddressOf Product_Edit_Thead))
        CurrentThread.Start()
    End Sub

    Public Sub Product_Edit_Thead()
        ' Reads the controls through GenerateProduct on the worker and sends the result to the
        ' edit call; the result is handled as in Product_Add_Thread.
        Dim EditProduct As Response = ProductManagement.Product_Edit(GenerateProduct)
        If EditProduct.Response = TheRequestResponse.[True] Then
            Me.Invoke(New MethodInvoker(Sub() Me.DialogResult = Windows.Forms.DialogResult.OK))
        Else
            Me.Invoke(New RenderMessage_Delegate(AddressOf RenderMessage), EditProduct.ToErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Fills the choice list of the grid's first control item with vendor names, then inserts the
    ''' two command entries at positions 0 and 1 so they appear first. If the service returns
    ''' Nothing, the choices and command entries are left unset.
    ''' </summary>
    Public Sub RenderVendors()
        CurrentVendors = modService.Collection_GetAll(TheObjectType.Vendor)
        If CurrentVendors Is Nothing Then Exit Sub
        Dim ControlItem As SelectionItem = lstVendors.CurrentControlItems.Item(0)
        ControlItem.ItemType = Fendetix.SelectionItemType.Standard
        Dim VendorName As String
        For Each VendorName In CurrentVendors
            ControlItem.ItemItems.Add(VendorName)
        Next
        ControlItem.ItemItems.Insert(0, "(Create a new vendor...)")
        ControlItem.ItemItems.Insert(1, "(Browse for vendor...)")
    End Sub

    ''' <summary>
    ''' Load positions the form, focuses the name box and fills vendor choices before branching on
    ''' the mode.
    ''' </summary>
    Private Sub frmProductAddEdit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        txtProductName.Select()

        RenderVendors()

        If CurrentMode = frmProductAddEdit.TheCurrentMode.Edit Then
            ' Kept disabled until RenderProduct or RenderMessage enables them again.
            pnlMain.Enabled = False
            btnOK.Enabled = False
            GetProduct()
        Else
            ' A new product starts with only the placeholder row.
            Dim MyItem As New ListViewItem
            MyItem.ForeColor = SystemColors.AppWorkspace
            MyItem.Text = "Click here to add vendor..."
            lstVendors.Items.Add(MyItem)
            RetrieveProductTypes()
        End If
    End Sub

    ''' <summary>
    ''' Opens the product type manager. On OK the type list is reloaded from that dialog's
    ''' collection and its chosen item is selected; any other result leaves the list as it was.
    ''' </summary>
    Private Sub btnProductType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProductType.Click
        Cursor.Current = Cursors.WaitCursor
        Dim ManageTypes As New frmCollectionManagement
        ManageTypes.CurrentMode = TheObjectType.ProductType
        Dim TypeChangesResults As DialogResult = ManageTypes.ShowDialog
        If TypeChangesResults = Windows.Forms.DialogResult.OK Then
            RenderProductTypes(ManageTypes.CurrentCollection)
            SelectProductType(ManageTypes.CurrentSelectedItem)
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Trimming rejects a name of only spaces, such as "   ".
        If txtProductName.Text.Trim.Length > 0 Then
            Select Case CurrentMode
                Case TheCurrentMode.Add
                    Product_Add()
                Case TheCurrentMode.Edit
                    Product_Edit()
            End Select
        Else
            MessageBox.Show("Please specify a product name for this item.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
    End Sub

    Private Sub frmProductAddEdit_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Stops any worker started by this form and drops the reference before the form closes.
        If CurrentThread IsNot Nothing Then
            CurrentThread.Abort()
            CurrentThread = Nothing
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult closes the modal dialog with Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub lstVendors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstVendors.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' On OK, the new company's name is added to the vendor choices and written into the row.
    ''' Clearing the row colour makes GenerateProduct treat it as a vendor. The result is returned
    ''' so the caller can restore the row's previous text on a cancel.
    ''' </summary>
    Public Function VendorCreate(ByVal SubItem As ListViewItem) As DialogResult
        Dim CreateVendorWindow As New frmCompanyAddEdit()
        Dim CreateVendorResult As DialogResult = CreateVendorWindow.ShowDialog
        If CreateVendorResult = Windows.Forms.DialogResult.OK Then
            lstVendors.CurrentControlItems.Item(0).ItemItems.Add(CreateVendorWindow.CurrentCompany.Company_Name)
            SubItem.ForeColor = Color.Empty
            SubItem.Text = CreateVendorWindow.CurrentCompany.Company_Name
        End If
        Return CreateVendorWindow.DialogResult
    End Function

    ''' <summary>
    ''' The browser allows several selections. Each name missing from the choices is added, but the
    ''' row text is overwritten for each one, so selecting A then B adds both choices and leaves the
    ''' row showing B.
    ''' </summary>
    Public Function VendorBrowse(ByVal SubItem As ListViewItem) As DialogResult
        Dim VendorBrowserDialog As New frmObjectBrowser
        VendorBrowserDialog.CurrentBrowseMode = TheObjectType.Company
        VendorBrowserDialog.CurrentSelectionMode = FendeTix.TheCurrentSelectionMode.SelectMulti
        VendorBrowserDialog.CurrentSideBarMode = FendeTix.TheCurrentSideBarMode.None
        Dim VendorBrowserDialogResult As DialogResult = VendorBrowserDialog.ShowDialog
        If VendorBrowserDialogResult = Windows.Forms.DialogResult.OK Then
            Dim SelectedVendor As Company
            If VendorBrowserDialog.CurrentSelectedItems IsNot Nothing Then
                For Each SelectedVendor In VendorBrowserDialog.CurrentSelectedItems
                    If Not lstVendors.CurrentControlItems.Item(0).ItemItems.Contains(SelectedVendor.Company_Name) Then
                        lstVendors.CurrentControlItems.Item(0).ItemItems.Add(SelectedVendor.Company_Name)
                    End If
                    SubItem.ForeColor = Color.Empty
                    SubItem.Text = SelectedVendor.Company_Name
                Next
            End If
        End If
        Return VendorBrowserDialog.DialogResult
    End Function

    ''' <summary>
    ''' When the edited row is the last one, a completed choice turns the placeholder into a vendor
    ''' row and appends a fresh placeholder, so one always stays last. On other rows only the two
    ''' command entries open dialogs. Whenever a dialog is cancelled, the row text goes back to
    ''' PreviousSelection.
    ''' </summary>
    Private Sub lstVendors_OnItemSelectedChanged(ByVal SubItem As System.Windows.Forms.ListViewItem, ByVal SelectedText As String, ByVal PreviousSelection As String) Handles lstVendors.OnItemSelectedChanged
        Try
            If lstVendors.Items.IndexOf(SubItem) = lstVendors.Items.Count - 1 Then
                Select Case SelectedText
                    Case "(Create a new vendor...)"
                        If VendorCreate(SubItem) = Windows.Forms.DialogResult.OK Then
                            lstVendors.Controls.Clear()
                            Dim myitem As New ListViewItem
                            myitem.ForeColor = SystemColors.AppWorkspace
                            myitem.Text = "Click here to add vendor..."
                            lstVendors.Items.Add(myitem)
                        Else
                            SubItem.Text = PreviousSelection
                        End If
                    Case "(Browse for vendor...)"
                        If VendorBrowse(SubItem) = Windows.Forms.DialogResult.OK Then
                            lstVendors.Controls.Clear()
                            Dim myitem As New ListViewItem
                            myitem.ForeColor = SystemColors.AppWorkspace
                            myitem.Text = "Click here to add vendor..."
                            lstVendors.Items.Add(myitem)
                        Else
                            SubItem.Text = PreviousSelection
                        End If
                    Case Else
                        ' An ordinary vendor name chosen on the placeholder row; clearing the grey
                        ' colour makes the row count as a vendor.
                        SubItem.ForeColor = Color.Empty
                        lstVendors.Controls.Clear()
                        Dim myitem As New ListViewItem
                        myitem.ForeColor = SystemColors.AppWorkspace
                        myitem.Text = "Click here to add vendor..."
                        lstVendors.Items.Add(myitem)
                End Select
            Else
                Select Case SelectedText
                    Case "(Create a new vendor...)"
                        If VendorCreate(SubItem) <> Windows.Forms.DialogResult.OK Then SubItem.Text = PreviousSelection
                    Case "(Browse for vendor...)"
                        If VendorBrowse(SubItem) <> Windows.Forms.DialogResult.OK Then SubItem.Text = PreviousSelection
                End Select
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub lstVendors_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstVendors.Click
    End Sub

    ''' <summary>
    ''' Only the last selected company ends up in the manufacturer box. Clearing the product's
    ''' vendor list leaves the grid rows alone, and GenerateProduct rebuilds that list from the rows
    ''' on save.
    ''' </summary>
    Private Sub btnManufacturer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnManufacturer.Click
        Cursor.Current = Cursors.WaitCursor
        Dim ManufacturerBrowser As New frmObjectBrowser
        ManufacturerBrowser.CurrentSelectionMode = FendeTix.TheCurrentSelectionMode.SelectMulti
        ManufacturerBrowser.CurrentSideBarMode = FendeTix.TheCurrentSideBarMode.None
        ManufacturerBrowser.CurrentBrowseMode = TheObjectType.Company
        Dim Results As DialogResult = ManufacturerBrowser.ShowDialog
        If Results = Windows.Forms.DialogResult.OK Then
            CurrentProduct.Product_Vendors.Clear()
            Dim TheCompany As Company
            For Each TheCompany In ManufacturerBrowser.CurrentSelectedItems
                txtManufacturer.Text = TheCompany.Company_Name
            Next
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lstVendors_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lstVendors.KeyPress

    End Sub

    Private Sub lstVendors_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstVendors.KeyUp
        If e.KeyCode = Keys.Delete Then
            If lstVendors.SelectedItems.Count <= 0 Then Exit Sub
            ' Button2, No, is the default, so pressing Enter does not delete.
            Dim DiscardResult As DialogResult = MessageBox.Show("Are you sure you'd like to delete the seleced item(s)?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If DiscardResult = Windows.Forms.DialogResult.Yes Then
                ' Rows are collected first and removed afterwards, so SelectedItems is not changed
                ' while it is being enumerated. The placeholder is skipped by its text and
                ' remains.
                Dim RemoveItem As New ArrayList
                For Each thesubitem As ListViewItem In lstVendors.SelectedItems
                    If thesubitem.Text = "Click here to add vendor..." Then Continue For
                    RemoveItem.Add(thesubitem)
                Next
                For Each TheItem As ListViewItem In RemoveItem
                    TheItem.Remove()
                Next
            End If
        End If
    End Sub

    Private Sub CtrlVerticalSeparator1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CtrlVerticalSeparator1.Load

    End Sub
End Class
