Imports FendeTix.DranoTro.Components

Public Class frmBatchChange

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#Region " Common Methods "

    'Methods for this form:
    'GenerateFieldControls - Creates the controls based upon the object type.
    'UpdateSelectedItems - Initiates the threads of updating all selected items.
    'UpdateSelectedItems_Thread - Enumerates through all the selected items and divides the threads.
    'RetrieveSelectedItem - Retrieves the item information for a list item.
    'RetrieveSelectedItemInformation - Retrieves all selected items.
    'RetrieveSelectedItemInformation_Thread - Reurns the information necessary to read to the screen.
    'RenderRetrievedItemOnControls - Shows the information on the screen.
    'GenerateFieldListValues - Generates the proper value, if possible, for the fields generated.
    'GenerateUpdatedFields - Enumerates the form and picks out the fields that comprise all changes.
    'EditSelectedItem - Updates specific items.

#End Region

#Region " Common Objects "

    'Objects for this form:
    'RenderRetrievedItemOnControls_Delegate - Delegate to allow us to pass back to the main thread.
    Public Delegate Sub RenderRetrievedItemOnControls_Delegate(ByVal CurrentItem As Object)
    Private Delegate Function CopySelectedRows_Delegate() As ListViewItem()

#End Region

#Region " Common Variables "

    'Variables for this form:
    Dim CurrentFieldUpdateList As New ArrayList
    ''' <summary>
    ''' Holds whichever worker thread was started last; Closing aborts it.
    ''' </summary>
    Dim CurrentThread As System.Threading.Thread
    ''' <summary>
    ''' Set only by GenerateFieldControls, which must run before RetrieveSelectedItem and
    ''' EditSelectedItem, since both branch on it.
    ''' </summary>
    Dim CurrentObjectType As TheObjectType 'Current object being worked on
    ''' <summary>
    ''' Entries have the form "&lt;identifier&gt;|&lt;error text&gt;", for example "Work Order ID:
    ''' 42|" followed by the text from ErrorGenerator. The worker thread fills it, and Closing shows
    ''' it.
    ''' </summary>
    Dim CurrentErrorList As New ArrayList 'Holds all eventual errors

#End Region

#Region " Methods "

    ''' <summary>
    ''' Builds one checkbox-enabled control per batch-editable field of the current folder's object
    ''' type. Fields whose data type matches no case get no control. If no control is created at
    ''' all, selecting Controls(Count - 1) at the end fails with index -1.
    ''' </summary>
    Public Sub GenerateFieldControls()
        'We begin by generating the matching type of values
        Dim CurrentFieldArray() As String
        ' Every branch below overwrites this. The prefix plus the field name forms the policy key,
        ' for example "Assets_Fields_" & "Keep Updated" gives "Assets_Fields_Keep Updated".
        Dim CurrentFieldIdentifier As String = "WorkOrders_Fields_"

        'Set up our security policies
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = _
            CurrentSession.CurrentUser.User_SecurityRestrictions

        'Check our current folder header
        Select Case frmMain.CurrentFolderHeader.Folder_Type
            ' Any folder type not listed here falls through to work orders.
            Case TheFolderType.Asset
                CurrentFieldArray = Asset.GenerateFieldList_BatchChange
                CurrentObjectType = TheObjectType.Asset
                CurrentFieldIdentifier = "Assets_Fields_"
            Case TheFolderType.Company
                CurrentFieldArray = Company.GenerateFieldList_BatchChange
                CurrentObjectType = TheObjectType.Company
                CurrentFieldIdentifier = "Companies_Fields_"
            Case TheFolderType.Users
                CurrentFieldArray = User.GenerateFieldList_BatchChange
                CurrentObjectType = TheObjectType.User
                CurrentFieldIdentifier = "Users_Fields_"
            Case TheFolderType.KnowledgeBase
                CurrentFieldArray = KnowledgeBaseArticle.GenerateFieldList_BatchChange
                CurrentObjectType = TheObjectType.KnowledgeBase
                CurrentFieldIdentifier = "KB_Fields_"
            Case Else
                CurrentFieldArray = WorkOrder.GenerateFieldList_BatchChange
                CurrentObjectType = TheObjectType.WorkOrder
                CurrentFieldIdentifier = "WorkOrders_Fields_"
        End Select
        ' Each field control is docked to the top, and a control added later docks above those
        ' added before it. Reversing the array makes the panel show the fields in the order the
        ' list gives them. The last control in the collection is therefore the first field, and it
        ' is the one selected at the end of this method.
        System.Array.Reverse(CurrentFieldArray)

        'Subsubfield being processed through our loop
        Dim CurrentFieldValue As String

        'Specific controls based up there field types
        Dim SearchBox As FendeTix.MagnoSearchField
        Dim SearchLookup As FendeTix.MagnoSearchFieldLookup
        Dim SearchBoxDate As FendeTix.MagnoSearchFieldDate
        Dim SearchBoxCombo As FendeTix.MagnoSearchCombo

        'Now we have the array to process and we can begin looping through values
        'First suspend layout
        Me.pnlFields.SuspendLayout()

        'Begin looping the array and generating the controls based upon our array and values
        For Each CurrentFieldValue In CurrentFieldArray
            'Text box 
            Select Case dtFunctions.GetFieldDataType(CurrentObjectType, CurrentFieldValue, Settings.UserDefinedFields)
                Case TheUserDefinedDataType.Text
                    'Text Box
                    SearchBox = New FendeTix.MagnoSearchField
                    SearchBox.FieldName = CurrentFieldValue
                    SearchBox.Dock = DockStyle.Top
                    SearchBox.CurrentEnableCheck = True
                    ' Starts unticked, so a field is changed only when the user ticks it;
                    ' GenerateUpdatedFields collects only ticked controls.
                    SearchBox.chkCheck.Checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchBox, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchBox)
                Case TheUserDefinedDataType.Number
                    'Text Box Numeric
                    SearchBox = New FendeTix.MagnoSearchField
                    SearchBox.FieldName = CurrentFieldValue
                    SearchBox.FieldDataType = TheUserDefinedDataType.Number
                    SearchBox.Dock = DockStyle.Top
                    SearchBox.CurrentEnableCheck = True
                    SearchBox.chkCheck.Checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchBox, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchBox)
                Case TheUserDefinedDataType.Currency
                    'Text Box Currency
                    SearchBox = New FendeTix.MagnoSearchField
                    SearchBox.FieldName = CurrentFieldValue
                    SearchBox.FieldDataType = TheUserDefinedDataType.Currency
                    SearchBox.Dock = DockStyle.Top
                    SearchBox.CurrentEnableCheck = True
                    SearchBox.chkCheck.Checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchBox, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchBox)
                Case TheUserDefinedDataType.Date
                    'Date
                    'Text Box Date
                    SearchBoxDate = New FendeTix.MagnoSearchFieldDate
                    SearchBoxDate.FieldName = CurrentFieldValue
                    SearchBoxDate.Dock = DockStyle.Top
                    SearchBoxDate.CurrentEnableCheck = True
                    SearchBoxDate.chkCheck.Checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchBoxDate, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchBoxDate)
                Case TheUserDefinedDataType.Combo
                    'Combo
                    SearchBoxCombo = New FendeTix.MagnoSearchCombo
                    SearchBoxCombo.FieldName = CurrentFieldValue
                    SearchBoxCombo.Dock = DockStyle.Top
                    SearchBoxCombo.CurrentEnableCheck = True
                    SearchBoxCombo.chkCheck.Checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchBoxCombo, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchBoxCombo)
                Case TheUserDefinedDataType.Company
                    'Lookup Companies
                    SearchLookup = New FendeTix.MagnoSearchFieldLookup
                    SearchLookup.FieldName = CurrentFieldValue
                    SearchLookup.CurrentLookupType = TheCurrentBrowseMode.Companies
                    SearchLookup.Dock = DockStyle.Top
                    SearchLookup.CurrentEnableCheck = True
                    SearchLookup.chkCheck.Checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchLookup, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchLookup)
                Case TheUserDefinedDataType.User
                    'Lookup User Control.
                    SearchLookup = New FendeTix.MagnoSearchFieldLookup
                    SearchLookup.FieldName = CurrentFieldValue
                    SearchLookup.CurrentLookupType = TheCurrentBrowseMode.Users
                    SearchLookup.Dock = DockStyle.Top
                    SearchLookup.CurrentEnableCheck = True
                    SearchLookup.chkCheck.checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchLookup, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchLookup)
                Case TheUserDefinedDataType.Asset
                    'Lookup Asset Control.
                    SearchLookup = New FendeTix.MagnoSearchFieldLookup
                    SearchLookup.FieldName = CurrentFieldValue
                    SearchLookup.CurrentLookupType = TheCurrentBrowseMode.Assets
                    SearchLookup.Dock = DockStyle.Top
                    SearchLookup.CurrentEnableCheck = True
                    SearchLookup.chkCheck.checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchLookup, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchLookup)
                Case TheUserDefinedDataType.KnowledgeBase
                    'Lookup KnowledgeBase Control.
                    SearchLookup = New FendeTix.MagnoSearchFieldLookup
                    SearchLookup.FieldName = CurrentFieldValue
                    SearchLookup.CurrentLookupType = TheCurrentBrowseMode.KnowledgeBase
                    SearchLookup.Dock = DockStyle.Top
                    SearchLookup.CurrentEnableCheck = True
                    SearchLookup.chkCheck.checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchLookup, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchLookup)
                Case TheUserDefinedDataType.LicensedProduct
                    'Lookup Product Control.
                    SearchLookup = New FendeTix.MagnoSearchFieldLookup
                    SearchLookup.FieldName = CurrentFieldValue
                    SearchLookup.CurrentLookupType = TheCurrentBrowseMode.Products
                    SearchLookup.Dock = DockStyle.Top
                    SearchLookup.CurrentEnableCheck = True
                    SearchLookup.chkCheck.checked = False

                    'Add to the policy renderer
                    Me.CurrentPolicyRenderer.SetFieldName(SearchLookup, CurrentFieldIdentifier & CurrentFieldValue)

                    'Add to the controls list of the panel
                    Me.pnlFields.Controls.Add(SearchLookup)
            End Select
        Next

        'Resume layout of the panel
        Me.pnlFields.ResumeLayout()

        'Set the list possibilities
        GenerateFieldListValues(CurrentObjectType)

        'Set the focus on the bottom control
        Me.pnlFields.Controls(Me.pnlFields.Controls.Count - 1).Select()

        'Repaint our current controls
        Me.CurrentPolicyRenderer.Refresh()
    End Sub

    ''' <summary>
    ''' Combos are matched by their display field name, so a renamed field in
    ''' GenerateFieldList_BatchChange silently loses its values. An exception on one combo only
    ''' skips that combo. Only work orders fill user-defined combos and set multiselect lookups.
    ''' </summary>
    Public Sub GenerateFieldListValues(ByVal ObjectType As TheObjectType)
        ' gets the proper combo values based on the object type
        Select Case ObjectType
            Case TheObjectType.Asset
                Dim CurrentControl As Control
                For Each CurrentControl In Me.pnlFields.Controls
                    If TypeOf CurrentControl Is MagnoSearchCombo Then
                        Try
                            Dim CurrentCombo As MagnoSearchCombo = CurrentControl
                            Select Case CurrentCombo.FieldName
                                Case "Keep Updated"
                                    CurrentCombo(False) = New Object() {"False", "True"}
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                            End Select
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Case TheObjectType.Company
                Dim CurrentControl As Control
                For Each CurrentControl In Me.pnlFields.Controls
                    If TypeOf CurrentControl Is MagnoSearchCombo Then
                        Try
                            Dim CurrentCombo As MagnoSearchCombo = CurrentControl
                            Select Case CurrentCombo.FieldName
                                Case "Type"
                                    CurrentCombo(True) = New Object() {"Client", "Vendor", "Manufacturer"}
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                            End Select
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Case TheObjectType.KnowledgeBase
                Dim CurrentControl As Control
                For Each CurrentControl In Me.pnlFields.Controls
                    If TypeOf CurrentControl Is MagnoSearchCombo Then
                        Try
                            Dim CurrentCombo As MagnoSearchCombo = CurrentControl
                            Select Case CurrentCombo.FieldName
                                Case "Category"
                                    CurrentCombo(True) = CurrentSession.CurrentKbCategories
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                            End Select
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Case TheObjectType.User
                Dim CurrentControl As Control
                For Each CurrentControl In Me.pnlFields.Controls
                    If TypeOf CurrentControl Is MagnoSearchCombo Then
                        Try
                            Dim CurrentCombo As MagnoSearchCombo = CurrentControl
                            Select Case CurrentCombo.FieldName
                                Case "Type"
                                    CurrentCombo(False) = New Object() {"Staff", "Administrator", "Technician", "Customer"}
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Department"
                                    CurrentCombo(True) = CurrentSession.CurrentDepartments
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Location"
                                    CurrentCombo(True) = CurrentSession.CurrentLocations
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Authenticate against Active Directory"
                                    CurrentCombo(False) = New Object() {"True", "False"}
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                            End Select
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Case TheObjectType.WorkOrder
                Dim CurrentControl As Control
                For Each CurrentControl In Me.pnlFields.Controls
                    If TypeOf CurrentControl Is MagnoSearchCombo Then
                        Try
                            Dim CurrentCombo As MagnoSearchCombo = CurrentControl

                            'Add some specific items based on the field.
                            Select Case CurrentCombo.FieldName
                                Case "Status"
                                    CurrentCombo(False) = CurrentSession.CurrentWorkOrderStatuses
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Category"
                                    CurrentCombo(True) = CurrentSession.CurrentWorkOrderCategories
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Priority"
                                    CurrentCombo(False) = New Object() {"High", "Medium", "Low"}
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Department"
                                    CurrentCombo(True) = CurrentSession.CurrentDepartments
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                Case "Location"
                                    CurrentCombo(True) = CurrentSession.CurrentLocations
                                    CurrentCombo.txtField.DropDownStyle = ComboBoxStyle.DropDownList
                                ' User-defined combo values are appended without a DropDownList
                                ' style, so the user can still type a value not in the list.
                                Case Else
                                    ' Now will check for defined fields
                                    For Each CurUDF As UserDefinedField In Settings.UserDefinedFields
                                        If CurUDF.Field_Name = CurrentCombo.FieldName Then
                                            ' fill in the values
                                            Dim CurEntry As String
                                            For Each CurEntry In CurUDF.Field_Items
                                                CurrentCombo.txtField.Items.Add(CurEntry)
                                            Next
                                        End If
                                    Next
                            End Select

                        Catch ex As Exception
                        End Try
                    ElseIf TypeOf CurrentControl Is MagnoSearchFieldLookup Then

                        ' we will set the toggle property on the technician control
                        Dim CurLookup As MagnoSearchFieldLookup = CurrentControl
                        ' Both Technician(s) and Asset accept several entries, which
                        ' GenerateUpdatedFields sends as values 1 to n.
                        If CurLookup.FieldName = "Technician(s)" Then
                            ' multiselect
                            CurLookup.CurrentLookupSelectionMode = TheCurrentSelectionMode.Multiselect
                        ElseIf CurLookup.FieldName = "Asset" Then
                            ' assets are multiselect
                            CurLookup.CurrentLookupSelectionMode = TheCurrentSelectionMode.Multiselect
                        End If

                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds CurrentFieldUpdateList from scratch. Each entry is an ArrayList of the field name
    ''' followed by its new value or values.
    ''' </summary>
    Public Sub GenerateUpdatedFields()
        ' enumerates through the fields and generates a field list for the updates
        ' gets our list of updated fields
        CurrentFieldUpdateList.Clear()

        Dim CurrentControl As Control
        For Each CurrentControl In Me.pnlFields.Controls
            ' A control that throws here is left out of the update list while the other controls
            ' are still collected.
            Try

                ' we will enumerate through all the fields grabbing whatever information we want
                ' and adding it to an array if the field is checked
                If TypeOf CurrentControl Is MagnoSearchCombo Then
                    ' cast the control
                    Dim CurrentCombo As MagnoSearchCombo = CurrentControl
                    If CurrentCombo.CurrentItemChecked = True Then
                        ' add the CurrentControl to the list
                        Dim TempList As New ArrayList
                        TempList.Add(CurrentCombo.FieldName)
                        TempList.Add(CurrentCombo.FieldValue)
                        CurrentFieldUpdateList.Add(TempList)
                    End If
                ElseIf TypeOf CurrentControl Is MagnoSearchFieldDate Then
                    ' cast the control
                    Dim CurrentDate As MagnoSearchFieldDate = CurrentControl
                    If CurrentDate.CurrentItemChecked = True Then
                        ' add the CurrentControl to the list
                        Dim TempList As New ArrayList
                        TempList.Add(CurrentDate.FieldName)
                        TempList.Add(CurrentDate.FieldValue)
                        CurrentFieldUpdateList.Add(TempList)
                    End If
                ElseIf TypeOf CurrentControl Is MagnoSearchField Then
                    ' cast the control
                    Dim CurrentField As MagnoSearchField = CurrentControl
                    If CurrentField.CurrentItemChecked = True Then
                        ' add the CurrentControl to the list
                        Dim TempList As New ArrayList
                        TempList.Add(CurrentField.FieldName)
                        TempList.Add(CurrentField.FieldValue)
                        CurrentFieldUpdateList.Add(TempList)
                    End If
                ElseIf TypeOf CurrentControl Is MagnoSearchFieldLookup Then
                    ' cast the control
                    Dim CurrentLookup As MagnoSearchFieldLookup = CurrentControl
                    If CurrentLookup.CurrentItemChecked = True Then
                        ' add the CurrentControl to the list
                        Dim TempList As New ArrayList
                        ' Entry layout is field name at index 0, then one value per lookup item.
                        ' An empty lookup still gets an empty string, so index 1 always exists for
                        ' the SetValue call in EditSelectedItem. That call applies only index 1,
                        ' so other multi-item lookups contribute just their first entry.
                        TempList.Add(CurrentLookup.FieldName)
                        If CurrentLookup.lstField.Items.Count = 0 Then
                            TempList.Add("")
                        Else
                            ' cycle and add all the entries
                            Dim tempBoxItem As DraderelBoxSubItem
                            For Each tempBoxItem In CurrentLookup.lstField.Items
                                TempList.Add(tempBoxItem.ItemText)
                            Next
                        End If
                        ' add it
                        CurrentFieldUpdateList.Add(TempList)
                    End If
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' The controls stay disabled until the worker thread re-enables them.
    ''' </summary>
    Public Sub RetrieveSelectedItemInformation()
        ' ensures that we only have one item selected
        ' starts our thread to retrieve the information
        ' gets everything ready
        Me.pnlFields.Enabled = False
        Me.btnOK.Enabled = False

        ' starts our delgate
        Me.CurrentThread = New System.Threading.Thread(AddressOf RetrieveSelectedItemInformation_Thread)
        Me.CurrentThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread started by RetrieveSelectedItemInformation. It re-enables the
    ''' controls that method disabled.
    ''' </summary>
    Public Sub RetrieveSelectedItemInformation_Thread()
        ' runs through and generates our fields to the screen showing 
        If frmMain.CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
            ' we can update the checks to fields based upon within all items selected
        End If
        ' activates the button and fields
        Me.pnlFields.Enabled = True
        Me.btnOK.Enabled = True
    End Sub

    Public Sub RenderRetrievedItemOnControls(ByVal CurrentItem As Object)
        ' A field that fails to render is skipped and the loop moves on. The late-bound calls on
        ' CurrentControl and CurrentItem resolve at run time.
        On Error Resume Next

        ' this will enumerate through all fields and render values
        ' based upon the CurrentItem object
        Dim CurrentControl As Object
        For Each CurrentControl In Me.pnlFields.Controls
            If TypeOf CurrentControl Is MagnoSearchCombo Then
                ' we will render the field as
                CurrentControl.FieldValue = CurrentItem.ParseContentListItem(CurrentControl.FieldName)
            ElseIf TypeOf CurrentControl Is MagnoSearchFieldDate Then
                ' we will render the field as
                CurrentControl.FieldValue = CurrentItem.ParseContentListItem(CurrentControl.FieldName)
            ElseIf TypeOf CurrentControl Is MagnoSearchField Then
                ' we will render the field as
                CurrentControl.FieldValue = CurrentItem.ParseContentListItem(CurrentControl.FieldName)
            ElseIf TypeOf CurrentControl Is MagnoSearchFieldLookup Then
                ' special cases will need to be taken here
                Dim CurrentLookupControl As MagnoSearchFieldLookup = CurrentControl

                ' Add special items at the front of the controls
                Select Case CurrentLookupControl.FieldName
                    ' These two cases cast to WorkOrder; for other item types the cast raises and
                    ' the case is skipped under On Error Resume Next.
                    Case "Technician(s)"
                        ' adds all items from this field
                        Dim CurrentTech As String
                        For Each CurrentTech In CType(CurrentItem, WorkOrder).WoTechnician
                            Dim boxItem As New DraderelBoxSubItem(CurrentTech)
                            ' Items are appended without clearing the list, so rendering twice on
                            ' the same controls duplicates entries.
                            CurrentLookupControl.lstField.Items.Add(boxItem)
                        Next
                    Case "Asset"
                        ' adds all assets to this field
                        Dim CurrentAsset As WorkOrderAsset
                        For Each CurrentAsset In CType(CurrentItem, WorkOrder).WoAssetInformation
                            Dim boxItem As New DraderelBoxSubItem(CurrentAsset.Asset_Name)
                            ' The tag keeps the asset ID that GenerateAssets later writes back to
                            ' the work order.
                            boxItem.Tag = CurrentAsset.Asset_ID
                            CurrentLookupControl.lstField.Items.Add(boxItem)
                        Next
                    Case Else
                        ' otherwise will generate as usual
                        If CurrentItem.ParseContentListItem(CurrentLookupControl.FieldName) <> "" Then
                            ' adds a refreshed user interface
                            CurrentLookupControl.lstField.Items.Add(New DraderelBoxSubItem(CurrentItem.ParseContentListItem(CurrentLookupControl.FieldName)))
                        End If
                End Select
            End If
        Next
    End Sub

    Public Sub UpdateSelectedItems()
        ' runs through the entire list of controls and compiles information
        ' then begins our thread to update across all items
        Me.btnOK.Enabled = False
        Me.pnlFields.Enabled = False
        Me.pnlStat.Visible = True
        ' Lets the status panel paint before the worker thread starts.
        System.Windows.Forms.Application.DoEvents()

        ' opens the thread to enumerate and set values
        Me.CurrentThread = New System.Threading.Thread(AddressOf UpdateSelectedItems_Thread)
        Me.CurrentThread.Start()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. Each selected row is retrieved, edited and saved in turn;
    ''' failures are added to CurrentErrorList rather than stopping the loop.
    ''' </summary>
    Public Sub UpdateSelectedItems_Thread()
        ' letting user interface update
        System.Threading.Thread.Sleep(100)

        ' generates our updated field list
        Me.Invoke(New MethodInvoker(AddressOf GenerateUpdatedFields))
        ' With no field ticked nothing is edited, but the form is still closed with OK below.
        If Me.CurrentFieldUpdateList.Count > 0 Then
            ' creates the field list
            Dim CurrentListItem As ListViewItem
            For Each CurrentListItem In CType(Me.Invoke(New CopySelectedRows_Delegate(AddressOf CopySelectedRows)), ListViewItem())
                ' Rows without a String tag are skipped silently and add nothing to the error
                ' list.
                If TypeOf CurrentListItem.Tag Is String Then
                    ' gets the current item to edit
                    Dim CurrentItem As Object
                    Dim ItemIdentifier As Object
                    Dim RequestResponse As TheRequestResponse
                    CurrentItem = RetrieveSelectedItem(CurrentListItem, RequestResponse, ItemIdentifier)
                    ' A failed retrieval is reported with the identifier and response code set by
                    ' RetrieveSelectedItem.
                    If Not CurrentItem Is Nothing Then
                        ' now enumerates through all items and generates values to insert
                        Me.Invoke(New RenderRetrievedItemOnControls_Delegate(AddressOf EditSelectedItem), New Object() {CurrentItem})
                    Else
                        ' gets the error information
                        Me.CurrentErrorList.Add(ItemIdentifier & "|" & dtFunctions.ErrorGenerator(RequestResponse))
                    End If
                End If
            Next
        End If
        ' ok, we are done at this point, so we will just show our item
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Runs on the UI thread and copies the selected rows of the main list.
    ''' </summary>
    Private Function CopySelectedRows() As ListViewItem()
        Dim Rows(frmMain.CenterListViewPanel.lstMain.SelectedItems.Count - 1) As ListViewItem
        frmMain.CenterListViewPanel.lstMain.SelectedItems.CopyTo(Rows, 0)
        Return Rows
    End Function

    ''' <summary>
    ''' Fetches a fresh copy of the row's record from the remote service. It returns Nothing on
    ''' failure, with RequestResponse and ItemIdentifier describing the failure for the error list.
    ''' </summary>
    Public Function RetrieveSelectedItem(ByVal ListViewItem As ListViewItem, ByRef RequestResponse As _
        TheRequestResponse, ByRef ItemIdentifier As Object) As Object
        Try
            ' simply retrieves our current object based on a listview item
            Dim tempListItem As ListViewItem = ListViewItem
            ' When the tag is not a String the function returns Nothing and leaves both ByRef
            ' arguments unchanged. UpdateSelectedItems_Thread only passes rows whose tag is a
            ' String.
            If TypeOf tempListItem.Tag Is String Then
                ' retrieves our item information
                Dim CurrentObject As Object
                Dim ID As Object
                Dim RequestResponseItem As TheRequestResponse

                ' grabs our fieldIndex for the ID
                Dim ItemIndex As Integer = frmMain.GenerateListViewFieldIndex("ID")
                ' The ID is taken as the text in the list's ID column.
                ID = tempListItem.SubItems(ItemIndex).Text

                Select Case Me.CurrentObjectType
                    Case TheObjectType.Asset
                        'asset
                        CurrentObject = FendeTix.DranoTro.RemoteAccess.Service.modService.Asset_Retrieve(ID, RequestResponseItem)
                        ItemIdentifier = "Asset ID: " & ID
                    Case TheObjectType.Company
                        'Company
                        CurrentObject = FendeTix.DranoTro.RemoteAccess.Service.modService.Company_Retrieve(ID)
                        If CurrentObject Is Nothing Then RequestResponseItem = TheRequestResponse.Failed_NotFound
                        ItemIdentifier = "Company ID: " & ID
                    Case TheObjectType.KnowledgeBase
                        'KB Article
                        CurrentObject = FendeTix.DranoTro.RemoteAccess.Service.modService.Article_Retrieve(ID, RequestResponseItem)
                        ItemIdentifier = "KB Article ID: " & ID
                    Case TheObjectType.User
                        'User
                        ' overwrites to get our username
                        ItemIndex = frmMain.GenerateListViewFieldIndex("Username")
                        ID = tempListItem.SubItems(ItemIndex).Text
                        CurrentObject = FendeTix.DranoTro.RemoteAccess.Service.modService.User_GetUser(ID, RequestResponseItem)
                        ItemIdentifier = "Username: " & ID
                    Case TheObjectType.WorkOrder
                        'work order
                        CurrentObject = FendeTix.DranoTro.RemoteAccess.Service.modService.WorkOrder_Retrieve(ID, RequestResponseItem)
                        ItemIdentifier = "Work Order ID: " & ID
                End Select
                RequestResponse = RequestResponseItem
                Return CurrentObject
            End If
        Catch ex As Exception
            RequestResponse = TheRequestResponse.Failed_NotFound
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Applies every entry of CurrentFieldUpdateList to the item, saves it through the service,
    ''' then either refreshes the list row or records an error.
    ''' </summary>
    Public Sub EditSelectedItem(ByVal Item As Object)
        ' A field whose SetValue fails keeps the item from being sent, and its error is added
        ' to the error list.
        On Error Resume Next
        Dim FieldError As String = ""

        ' modifies our current field values
        Dim CurrentChangeValue As ArrayList
        For Each CurrentChangeValue In Me.CurrentFieldUpdateList
            Select Case CurrentChangeValue(0)
                Case "Technician(s)"
                    ' handles updating the technicians
                    If TypeOf Item Is WorkOrder Then
                        Dim CurrentWorkOrder As WorkOrder = Item
                        ' only will be true if the checkbox is checked
                        ' removes whatever values where on the work order
                        CurrentWorkOrder.WoTechnician.Clear()
                        Dim TechEnum As Integer
                        ' Index 0 is the field name, so the values start at 1.
                        For TechEnum = 1 To CurrentChangeValue.Count - 1
                            ' adds an item to the work order
                            CurrentWorkOrder.WoTechnician.Add(CurrentChangeValue(TechEnum))
                        Next
                    End If
                ' The update list holds only the display text of each asset, so GenerateAssets
                ' reads the asset IDs back from the item tags on the lookup control itself. It
                ' runs once per selected work order and replaces that order's whole asset list.
                Case "Asset"
                    ' update our asset information
                    If TypeOf Item Is WorkOrder Then
                        ' handles the assets fields
                        GenerateAssets(Item)
                    End If
                Case Else
                    ' just sets the current field to the given value
                    If Not Item.SetValue(CurrentChangeValue(0), CurrentChangeValue(1)) AndAlso FieldError = "" Then FieldError = CurrentChangeValue(0) & ": " & dtFunctions.ErrorGenerator(TheRequestResponse.False)
            End Select
        Next

        ' Pass it to the remote service
        Dim RequestResponse As TheRequestResponse = TheRequestResponse.Failed_NotFound
        If FieldError = "" Then
        Select Case Me.CurrentObjectType
            Case TheObjectType.Asset
                'asset
                RequestResponse = FendeTix.DranoTro.RemoteAccess.Service.modService.Asset_Edit(Item)
            Case TheObjectType.Company
                'Company
                RequestResponse = FendeTix.DranoTro.RemoteAccess.Service.modService.Company_Edit(Item)
            Case TheObjectType.KnowledgeBase
                'KB Article
                RequestResponse = FendeTix.DranoTro.RemoteAccess.Service.modService.Article_Edit(Item)
            Case TheObjectType.User
                'User
                RequestResponse = FendeTix.DranoTro.RemoteAccess.Service.modService.User_Edit(Item)
            Case TheObjectType.WorkOrder
                'work order
                RequestResponse = FendeTix.DranoTro.RemoteAccess.Service.modService.WorkOrder_Edit(Item, CurrentSession.CurrentUser)
        End Select
        End If

        ' Handles success and failure cases
        Select Case RequestResponse
            ' Refreshes the list row from the saved item using the list's current column names.
            Case TheRequestResponse.[True]
                ' code to just generate an item
                ' generates our list view
                Dim listValues As Object() = Item.GenerateContentListItem(frmMain.GenerateListViewFieldNames)
                ' adds our item to our list
                Select Case Me.CurrentObjectType
                    Case TheObjectType.Asset
                        frmMain.EditAssetToListView(listValues)
                    Case TheObjectType.Company
                        frmMain.EditCompanyToListView(listValues)
                    Case TheObjectType.KnowledgeBase
                        frmMain.EditKbArticleToListView(listValues)
                    Case TheObjectType.User
                        ' Users are passed with their username, matching RetrieveSelectedItem,
                        ' which identifies them by the Username column.
                        frmMain.EditUserToListView(CType(Item, User).User_Name, listValues)
                    Case TheObjectType.WorkOrder
                        frmMain.EditWorkOrderToListView(listValues)
                End Select
            ' The identifier comes from the item's own ID property rather than the list text.
            Case Else
                ' generates our string and error message
                Dim ItemString As String
                Select Case Me.CurrentObjectType
                    Case TheObjectType.Asset
                        'asset
                        ItemString = "Asset ID: " & CType(Item, Asset).Asset_ID
                    Case TheObjectType.Company
                        'Company
                        ItemString = "Company ID: " & CType(Item, Company).Company_ID
                    Case TheObjectType.KnowledgeBase
                        'KB Article
                        ItemString = "KB Article ID: " & CType(Item, KnowledgeBaseArticle).Article_ID
                    Case TheObjectType.User
                        'User
                        ItemString = "Username: " & CType(Item, User).User_Name
                    Case TheObjectType.WorkOrder
                        'work order
                        ItemString = "Work Order ID: " & CType(Item, WorkOrder).WoId
                End Select
                If FieldError = "" Then FieldError = dtFunctions.ErrorGenerator(RequestResponse)
                Me.CurrentErrorList.Add(ItemString & "|" & FieldError)
        End Select


    End Sub

    ''' <summary>
    ''' Replaces the work order's assets with the entries in the Asset lookup, taking each ID from
    ''' the item tag and each name from the item text.
    ''' </summary>
    Public Sub GenerateAssets(ByVal WorkOrder As WorkOrder)
        ' simply enumerates through our controls until we pick up the asset field looks it up
        ' and drops the value on a field
        Dim CurrentControl As Control
        For Each CurrentControl In Me.pnlFields.Controls

            If TypeOf CurrentControl Is MagnoSearchFieldLookup Then
                ' has to be an asset type
                Dim CurrentLookup As MagnoSearchFieldLookup = CurrentControl
                ' Only the Asset lookup is read, and only when it is ticked.
                If CurrentLookup.FieldName = "Asset" AndAlso CurrentLookup.CurrentItemChecked = True Then
                    ' goes through and adds our values
                    WorkOrder.WoAssetInformation.Clear()
                    Dim InnerControl As DraderelBoxSubItem
                    For Each InnerControl In CurrentLookup.lstField.Items
                        Dim tempAsset As New WorkOrderAsset
                        tempAsset.Asset_ID = InnerControl.Tag
                        tempAsset.Asset_Name = InnerControl.ItemText
                        WorkOrder.WoAssetInformation.Add(tempAsset)
                    Next
                End If
            End If
        Next
    End Sub

#End Region

#Region "Events"

    Private Sub frmBatchChange_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' StartPosition is Manual in the designer, so the location set here is kept.
        dtFunctions.SetFormLocation(Me)

        ' generates our field controls
        Me.GenerateFieldControls()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' handles all our checking for names
        ' updates everything and pops our information
        Cursor.Current = Cursors.WaitCursor
        ' UpdateSelectedItems returns once the worker thread has started, so the wait cursor
        ' covers only that setup.
        Me.UpdateSelectedItems()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' closes the form
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Also runs on Cancel, so errors collected before cancelling are still shown.
    ''' </summary>
    Private Sub frmBatchChange_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' eliminates the thread
        If Not Me.CurrentThread Is Nothing Then
            Me.CurrentThread.Abort()
            ' Cleared so that a later Closing does not abort it again.
            Me.CurrentThread = Nothing
        End If

        If Me.CurrentErrorList.Count > 0 Then
            ' we show an error form
            Dim BatchError As New frmErrorProvider
            BatchError.lstErrors.BeginUpdate()
            Dim CurrentError As String
            For Each CurrentError In Me.CurrentErrorList
                BatchError.lstErrors.Items.Add(CurrentError)
            Next
            BatchError.lstErrors.EndUpdate()
            ' Safe here because the list was just filled with at least one entry.
            BatchError.lstErrors.SelectedIndex = 0

            ' shows the dialog
            BatchError.ShowDialog()

        End If
    End Sub

#End Region

End Class
