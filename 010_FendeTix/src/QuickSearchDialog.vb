' Runs a quick find over the work order, user, company, knowledge base and asset folders, then
' lets the user pick one result to open, link or select. PerformSearch builds Search objects on
' the UI thread and starts a worker thread, which queries each folder and marshals status text and
' the collected results back through Me.Invoke. RenderSearchResultsCollection turns those results
' into a grouped list, and CompleteSearch resets the controls and preselects the first real
' result. varCurrentThread is shared state: while it is set, the Find button acts as Cancel.
' Choosing a result raises OnSelected with the mode, object type and identifier, then closes the
' dialog.
Imports System.Threading

Public Class QuickSearchDialog
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Set from the moment a search starts until CompleteSearch or Closing clears it. btnFind_Click
    ''' checks it to decide between starting a search and cancelling one.
    ''' </summary>
    Dim varCurrentThread As Thread

    ''' <summary>
    ''' Searches built on the UI thread before the worker starts, so the worker reads no controls.
    ''' </summary>
    Dim varCurrentSearches As FendeTix.DranoTro.Components.Search()

    ''' <summary>
    ''' Clearing first stops repeated calls from piling up duplicate links. Each link is labelled
    ''' with a field's reference name in brackets, and only user fields whose ContentListing query
    ''' policy is set get one. Calling BringToFront on each Top-docked link places it below the ones
    ''' added before it, so the links read top to bottom in the order the definitions are
    ''' enumerated.
    ''' </summary>
    Public Sub RenderCommandTextItems()
        pnlCommandText.Controls.Clear()
        For Each fld As FendeTix.DranoTro.Components.Fields.FieldDefinition In FendeTix.DranoTro.Components.FieldManagement.CachedObjects(TheObjectType.User)
            If fld.Field_DefinitionQueryPolicy(FendeTix.DranoTro.Components.Fields.FieldQueryPolicy.ContentListing) Then
                Dim newlink As New MagnoWebLabel
                newlink.LinkText = "[" & fld.Field_ReferenceName & "]"
                newlink.Dock = DockStyle.Top
                pnlCommandText.Controls.Add(newlink)
                newlink.BringToFront()
                AddHandler newlink.LinkClicked, AddressOf CommandField_LinkClicked
            End If
        Next
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The caller reads the bracketed label back from CurrentVariable. Setting DialogResult ends a
    ''' modal showing with OK.
    ''' </summary>
    Private Sub CommandField_LinkClicked(ByVal Sender As Object)
        CurrentVariable = CType(Sender, MagnoWebLabel).LinkText
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    ''' <summary>
    ''' Decides which buttons are shown and which handler a double-click runs.
    ''' </summary>
    Enum TheCurrentMode
        Link
        Open
        [Select]
    End Enum

    Dim varCurrentMode As TheCurrentMode = TheCurrentMode.Open
    Dim varCurrentObjectType As TheObjectType = TheObjectType.Other
    Dim varCurrentObjectIdentifier As Integer
    Dim varCurrentVariable As String = ""

    ''' <summary>
    ''' The setter also lays out the buttons. Link shows btnLink. Open moves btnOpen into btnLink's
    ''' place and hides btnLink. Select relabels btnLink and shows it. CompleteSearch checks
    ''' btnLink's visibility to choose the Enter-key button, so the mode also decides what Enter
    ''' does after a search.
    ''' </summary>
    Property CurrentMode() As TheCurrentMode
        Get
            Return Me.varCurrentMode
        End Get
        Set(ByVal value As TheCurrentMode)
            Me.varCurrentMode = value
            Select Case Me.CurrentMode
                Case TheCurrentMode.Link
                    btnLink.Visible = True
                Case TheCurrentMode.Open
                    btnOpen.Top = btnLink.Top
                    btnLink.Visible = False
                Case TheCurrentMode.Select
                    btnLink.Text = "&Select"
                    btnLink.Visible = True
            End Select
        End Set
    End Property

    ''' <summary>
    ''' Selects the list entry for the given type (indexes 0 to 4) and always disables the list,
    ''' which locks the search to that type. Load restores the saved type and criteria only while
    ''' this is still Other.
    ''' </summary>
    Property CurrentObjectType() As TheObjectType
        Get
            Return Me.varCurrentObjectType
        End Get
        Set(ByVal value As TheObjectType)
            varCurrentObjectType = value
            Select Case value
                Case TheObjectType.WorkOrder
                    lstFindType.SelectedIndex = 0
                Case TheObjectType.User
                    lstFindType.SelectedIndex = 1
                Case TheObjectType.Company
                    lstFindType.SelectedIndex = 2
                Case TheObjectType.KnowledgeBase
                    lstFindType.SelectedIndex = 3
                Case TheObjectType.Asset
                    lstFindType.SelectedIndex = 4
            End Select
            lstFindType.Enabled = False
        End Set
    End Property

    Property CurrentObjectIdentifier() As Integer
        Get
            Return varCurrentObjectIdentifier
        End Get
        Set(ByVal value As Integer)
            varCurrentObjectIdentifier = value
        End Set
    End Property

    Property CurrentVariable() As String
        Get
            Return varCurrentVariable
        End Get
        Set(ByVal value As String)
            varCurrentVariable = value
        End Set
    End Property

    Event OnSelected(ByVal Mode As TheCurrentMode, ByVal ObjectType As TheObjectType, ByVal Identifier As Integer)

    Function GenerateObjectPath() As String
        Return GenerateObjectPath(lstFindType.SelectedIndex)
    End Function

    ''' <summary>
    ''' Maps a type-list index to a folder path. Indexes 0 to 4 go through the type overload, for
    ''' example 3 gives KnowledgeBase and then "\Knowledge Base". Index 5 gives "\*", which means
    ''' every folder.
    ''' </summary>
    Function GenerateObjectPath(ByVal SelectionIndex As Integer) As String
        Select Case SelectionIndex
            Case 0
                Return GenerateObjectPath(TheObjectType.WorkOrder)
            Case 1
                Return GenerateObjectPath(TheObjectType.User)
            Case 2
                Return GenerateObjectPath(TheObjectType.Company)
            Case 3
                Return GenerateObjectPath(TheObjectType.KnowledgeBase)
            Case 4
                Return GenerateObjectPath(TheObjectType.Asset)
            Case 5
                Return "\*"
        End Select
    End Function

    Function GenerateObjectPath(ByVal ObjectType As TheObjectType) As String
        Select Case ObjectType
            Case TheObjectType.WorkOrder
                Return "\Work Orders"
            Case TheObjectType.User
                Return "\Users"
            Case TheObjectType.Company
                Return "\Companies"
            Case TheObjectType.KnowledgeBase
                Return "\Knowledge Base"
            Case TheObjectType.Asset
                Return "\Assets"
        End Select
    End Function

    ''' <summary>
    ''' Reverses the type overload of GenerateObjectPath, turning a folder path back into a type.
    ''' The worker uses it to pick field names. "\*" never arrives here because GenerateSearches
    ''' expands it into separate folders.
    ''' </summary>
    Function GenerateTypeFromPath(ByVal Path As String) As TheObjectType
        Select Case Path
            Case "\Work Orders"
                Return TheObjectType.WorkOrder
            Case "\Users"
                Return TheObjectType.User
            Case "\Companies"
                Return TheObjectType.Company
            Case "\Knowledge Base"
                Return TheObjectType.KnowledgeBase
            Case "\Assets"
                Return TheObjectType.Asset
        End Select
    End Function

    ''' <summary>
    ''' For "\*" this builds five searches, for indexes 0 to 4. Their order (work orders, users,
    ''' companies, knowledge base, assets) becomes the group order in the result list. Any other
    ''' selection builds one search for the selected index.
    ''' </summary>
    Function GenerateSearches() As FendeTix.DranoTro.Components.Search()
        Dim arrResults As New ArrayList
        If GenerateObjectPath() = "\*" Then
            For i As Integer = 0 To 4
                arrResults.Add(GenerateSearch(i))
            Next
        Else
            arrResults.Add(GenerateSearch(lstFindType.SelectedIndex))
        End If
        Return arrResults.ToArray(GetType(FendeTix.DranoTro.Components.Search))
    End Function

    ''' <summary>
    ''' Every search takes the text box criteria unchanged, matches with TheSearchType.Any and
    ''' includes subfolders. It reads a control, so it has to run on the UI thread.
    ''' </summary>
    Function GenerateSearch(ByVal SelectionIndex As Integer) As FendeTix.DranoTro.Components.Search
        Dim newSearch As New FendeTix.DranoTro.Components.Search
        newSearch.Search_Criteria = txtFindCriteria.Text
        newSearch.Search_Type = TheSearchType.Any
        newSearch.Search_SubFolders = True
        newSearch.Search_Folder = GenerateObjectPath(SelectionIndex)
        Return newSearch
    End Function

    ''' <summary>
    ''' Returns three field names in a fixed order: content field, info field, then Identifier. Each
    ''' is resolved from a reference name for the given type through FieldManagement. Work orders
    ''' and companies use Identifier for both the second and third names.
    ''' </summary>
    Function GenerateSearchFieldNames(ByVal ObjectType As TheObjectType) As String()
        Dim arrNames As New ArrayList
        Dim ContentField As String
        Dim InfoField As String
        Dim Field3 As String
        Select Case ObjectType
            Case TheObjectType.WorkOrder
                ContentField = "Work_Order_Summary"
                InfoField = "Identifier"
                Field3 = "Identifier"
            Case TheObjectType.User
                ContentField = "User_Name"
                InfoField = "User_Type"
                Field3 = "Identifier"
            Case TheObjectType.Company
                ContentField = "Company_Name"
                InfoField = "Identifier"
                Field3 = "Identifier"
            Case TheObjectType.KnowledgeBase
                ContentField = "Knowledge_Base_Title"
                InfoField = "Knowledge_Base_Category"
                Field3 = "Identifier"
            Case TheObjectType.Asset
                ContentField = "Asset_Name"
                InfoField = "Asset_AllocatedTo"
                Field3 = "Identifier"
        End Select
        arrNames.Add(FendeTix.DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(ContentField, ObjectType))
        arrNames.Add(FendeTix.DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(InfoField, ObjectType))
        arrNames.Add(FendeTix.DranoTro.Components.FieldManagement.Field_GetNameByReferenceName(Field3, ObjectType))
        Return arrNames.ToArray(GetType(String))
    End Function

    Function GenerateCaptionFrom()

    End Function

    ''' <summary>
    ''' Result(0) is the row's type string; it picks the image, the text layout and Tag2. Work order
    ''' rows take text and tag from positions 3 to 5, while the other types use positions 1 to 3.
    ''' For example, a Company row {"Company", name, id, x} becomes the text "name|Identifier: id"
    ''' with Tag x. A type string that matches no case gets an image and Tag2 but no Text or Tag.
    ''' </summary>
    Function GenerateContentListItem(ByVal Result() As Object) As MagnoListBoxItem
        Dim newItem As New MagnoListBoxItem
        newItem.Image = ImageContainerDranoTro.GetImageFromTypeString(CStr(Result(0)), Result(1))
        Select Case Result(0).ToString
            Case "Work Order"
                newItem.Text = Result(3) + "|Identifier: " + Result(4)
                newItem.Tag = Result(5)
            Case "User"
                newItem.Text = Result(1) + "|" + Result(2)
                newItem.Tag = Result(3)
            Case "Company"
                newItem.Text = Result(1) + "|Identifier: " + Result(2)
                newItem.Tag = Result(3)
            Case "Article"
                newItem.Text = Result(1) + "|" + Result(2)
                newItem.Tag = Result(3)
            Case "Asset"
                newItem.Text = Result(1) + "|" + Result(2)
                newItem.Tag = Result(3)
        End Select
        newItem.Tag2 = Result(0).ToString
        Return newItem
    End Function

    ''' <summary>
    ''' Only a selected item that is neither a group header nor disabled counts, which skips the
    ''' headers and the "No results" placeholders. Tag2 is mapped back to an object type and Tag is
    ''' converted to the Integer identifier, which is also kept in CurrentObjectIdentifier. After
    ''' OnSelected is raised, a modal dialog ends with OK and a modeless one closes.
    ''' </summary>
    Sub InvokeSelectionEvent(ByVal Type As TheCurrentMode)
        Application.DoEvents()
        Dim ObjectIdentifier As Integer
        Dim ObjectType As TheObjectType
        If lstSearchResults.SelectedItems.Count > 0 AndAlso CType(lstSearchResults.SelectedItem, MagnoListBoxItem).IsGroupHeader = False AndAlso CType(lstSearchResults.SelectedItem, MagnoListBoxItem).IsEnabled Then
            Dim lstItem As MagnoListBoxItem = lstSearchResults.SelectedItem
            Select Case lstItem.Tag2
                Case "Work Order"
                    ObjectType = TheObjectType.WorkOrder
                    ObjectIdentifier = lstItem.Tag
                Case "User"
                    ObjectType = TheObjectType.User
                    ObjectIdentifier = lstItem.Tag
                Case "Company"
                    ObjectType = TheObjectType.Company
                    ObjectIdentifier = lstItem.Tag
                Case "Article"
                    ObjectType = TheObjectType.KnowledgeBase
                    ObjectIdentifier = lstItem.Tag
                Case "Asset"
                    ObjectType = TheObjectType.Asset
                    ObjectIdentifier = lstItem.Tag
            End Select
            Me.CurrentObjectIdentifier = ObjectIdentifier
            RaiseEvent OnSelected(Type, ObjectType, ObjectIdentifier)
            Application.DoEvents()
            If Me.Modal Then
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The order matters here. The UI switches to its busy state, the searches are built on this
    ''' thread while the controls can still be read, and varCurrentThread is assigned before Start,
    ''' so a second Find click is treated as Cancel.
    ''' </summary>
    Sub PerformSearch()

        btnFind.Text = "Cancel"
        lstSearchResults.Items.Clear()
        Me.Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), "Searching...")
        Me.Cursor = Cursors.AppStarting
        pnlSearchStatus.Visible = True
        pnlSearchStatus.BringToFront()
        varCurrentSearches = GenerateSearches()
        varCurrentThread = New Thread(New ThreadStart(AddressOf PerformSearch_Thread))
        varCurrentThread.Start()

    End Sub

    Delegate Sub UpdateStatus_Delegate(ByVal StatusText As String)


    ''' <summary>
    ''' Runs off the UI thread, so every control update goes through Me.Invoke, which waits until
    ''' the UI thread has run it. Each search retrieves its folder, runs Folder_Search with that
    ''' type's field names, and adds a pair of {enum name such as "WorkOrder", result rows}. The
    ''' enum name later becomes the group header text.
    ''' </summary>
    Sub PerformSearch_Thread()
        Thread.Sleep(500)

        Me.Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), "Searching...")

        Dim arrSearchResults As New ArrayList

        For Each SearchObject As FendeTix.DranoTro.Components.Search In varCurrentSearches

            Me.Invoke(New UpdateStatus_Delegate(AddressOf UpdateStatus), "Searching " & SearchObject.Search_Folder & "...")

            Dim SearchFolder As FendeTix.DranoTro.Components.Folder = FendeTix.DranoTro.Components.FolderManagement.Folder_Retrieve(SearchObject.Search_Folder)
            Dim ObjectType As TheObjectType = GenerateTypeFromPath(SearchObject.Search_Folder)
            Dim SearchResults() As Object = FendeTix.DranoTro.Components.FolderManagement.Folder_Search(SearchObject, SearchFolder, GenerateSearchFieldNames(ObjectType))

            arrSearchResults.Add(New Object() {ObjectType.ToString, SearchResults})

        Next

        ' The whole collection is handed to the UI thread in a single call, after every folder has
        ' been searched.
        Me.Invoke(New RenderSearchResultsCollection_Delegate(AddressOf RenderSearchResultsCollection), arrSearchResults)

    End Sub

    ''' <summary>
    ''' Used both after results are rendered and when the user cancels. It stops the worker if one
    ''' is referenced and clears the reference, so the next Find starts a new search.
    ''' </summary>
    Sub CompleteSearch()
        If varCurrentThread IsNot Nothing Then

            varCurrentThread.Abort()
            varCurrentThread = Nothing
        End If
        If lstSearchResults.Items.Count > 0 Then
            ' Selects the first real result and makes Link, or otherwise Open, the accept button,
            ' so Enter acts on that result.
            For Each item As MagnoListBoxItem In lstSearchResults.Items
                If item.IsGroupHeader = False AndAlso item.IsEnabled Then
                    lstSearchResults.SelectedItem = item
                    If btnLink.Visible Then
                        Me.AcceptButton = btnLink
                    Else
                        Me.AcceptButton = btnOpen
                    End If
                    lstSearchResults.Select()
                    Exit For
                End If
            Next
        End If
        pnlSearchStatus.Visible = False
        btnFind.Text = "&Find"
        Me.Cursor = Cursors.Default
    End Sub

    Delegate Sub RenderSearchResultsCollection_Delegate(ByVal SearchResultsCollection As ArrayList)

    ''' <summary>
    ''' Each pair adds a group header (the True argument) followed by its rows, or a disabled "No
    ''' results found" when the rows are missing or empty. boolHasContent records whether any group
    ''' had rows. For example, an all-types search with hits only in Users shows five headers, four
    ''' placeholders and the user rows.
    ''' </summary>
    Sub RenderSearchResultsCollection(ByVal SearchResultsCollection As ArrayList)
        lstSearchResults.Items.Clear()
        Dim boolHasContent As Boolean = False
        For Each arrContent As Object() In SearchResultsCollection

            Dim ObjectType As String = arrContent(0).ToString
            Dim obj As Object() = arrContent(1)

            lstSearchResults.Items.Add(New MagnoListBoxItem(arrContent(0).ToString, True))

            If obj IsNot Nothing Then
                For Each Result As Object() In obj
                    Dim lstItem As MagnoListBoxItem = GenerateContentListItem(Result)
                    lstSearchResults.Items.Add(lstItem)
                Next

                If obj.Length = 0 Then
                    Dim objNone As New MagnoListBoxItem("No results found")
                    objNone.IsEnabled = False
                    lstSearchResults.Items.Add(objNone)
                Else
                    boolHasContent = True
                End If
            Else
                Dim objNone As New MagnoListBoxItem("No results found")
                objNone.IsEnabled = False
                lstSearchResults.Items.Add(objNone)
            End If

        Next

        ' When no group had any rows, the per-group placeholders are replaced by a single
        ' "Results" header and one disabled message.
        If boolHasContent = False Then
            lstSearchResults.Items.Clear()
            lstSearchResults.Items.Add(New MagnoListBoxItem("Results", True))
            Dim objNone As New MagnoListBoxItem("No results were found")
            objNone.IsEnabled = False
            lstSearchResults.Items.Add(objNone)
        End If

        ' In Visual Basic, comparing a String to Nothing is true for an empty string, so empty
        ' criteria gives the plain title. This overwrites the status text that UpdateStatus put in
        ' the title.
        If txtFindCriteria.Text = Nothing Then
            Me.Text = "Quick Find"
        Else
            Me.Text = "Quick Find: """ & txtFindCriteria.Text & """"
        End If

        CompleteSearch()
    End Sub

    ''' <summary>
    ''' Shows the same text in the status panel label and the window title.
    ''' </summary>
    Sub UpdateStatus(ByVal StatusText As String)
        lblSearchStatus.Text = StatusText
        Me.Text = StatusText
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The disabled hint item cannot be chosen as a result. When the caller has not fixed a type,
    ''' the last type index (default 5, all folders) and the last criteria are restored from
    ''' settings. The criteria text is fully selected so typing replaces it.
    ''' </summary>
    Private Sub QuickSearchDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim newItem As New MagnoListBoxItem("Specify your search criteria and then click Find.")
        newItem.IsEnabled = False
        lstSearchResults.Items.Add(newItem)

        If Me.CurrentObjectType = TheObjectType.Other Then
            lstFindType.SelectedIndex = CInt(dtFunctions.Settings("QuickFind_LastTypeSelection", 5))
            txtFindCriteria.Text = CStr(dtFunctions.Settings("QuickFind_LastSearch", ""))
        End If
        txtFindCriteria.Select()
        txtFindCriteria.SelectionStart = 0
        txtFindCriteria.SelectionLength = txtFindCriteria.Text.Length

        RenderCommandTextItems()

        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    ''' <summary>
    ''' Which action runs depends on whether a search thread is currently referenced.
    ''' </summary>
    Private Sub btnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFind.Click
        If varCurrentThread Is Nothing Then
            PerformSearch()
        Else
            ' The message replaces any partial list before CompleteSearch resets the controls.
            lstSearchResults.Items.Clear()
            Dim newItem As New MagnoListBoxItem("Search canceled.")
            newItem.IsEnabled = False
            lstSearchResults.Items.Add(newItem)
            CompleteSearch()
        End If
    End Sub

    ''' <summary>
    ''' Headers and placeholders also enable the buttons; InvokeSelectionEvent ignores them when
    ''' clicked.
    ''' </summary>
    Private Sub lstSearchResults_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstSearchResults.SelectedIndexChanged
        btnOpen.Enabled = lstSearchResults.SelectedItems.Count > 0
        btnLink.Enabled = lstSearchResults.SelectedItems.Count > 0
    End Sub

    Private Sub lstFindType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstFindType.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Saves the type index and criteria that Load reads back next time, and stops any running
    ''' search.
    ''' </summary>
    Private Sub QuickSearchDialog_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        dtFunctions.Settings("QuickFind_LastTypeSelection") = lstFindType.SelectedIndex
        dtFunctions.Settings("QuickFind_LastSearch") = txtFindCriteria.Text
        If varCurrentThread IsNot Nothing Then
            varCurrentThread.Abort()
            varCurrentThread = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Open and Link share InvokeSelectionEvent; the only difference is the mode reported to
    ''' OnSelected.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        Cursor.Current = Cursors.WaitCursor
        InvokeSelectionEvent(TheCurrentMode.Open)
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnLink_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLink.Click
        Cursor.Current = Cursors.WaitCursor
        InvokeSelectionEvent(TheCurrentMode.Link)
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' In Select mode the double-click goes through btnLink_Click, so OnSelected reports Link in
    ''' both Link and Select modes.
    ''' </summary>
    Private Sub lstSearchResults_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstSearchResults.DoubleClick
        If lstSearchResults.SelectedIndex > -1 Then
            Select Case CurrentMode
                Case TheCurrentMode.Link
                    btnLink_Click(Nothing, Nothing)
                Case TheCurrentMode.Open
                    btnOpen_Click(Nothing, Nothing)
                Case TheCurrentMode.Select
                    btnLink_Click(Nothing, Nothing)
            End Select
        End If

    End Sub

    Private Sub txtFindCriteria_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFindCriteria.TextChanged

    End Sub

    ''' <summary>
    ''' Clicking the label selects all the criteria text and focuses it.
    ''' </summary>
    Private Sub lblSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSearch.Click
        txtFindCriteria.Select(0, txtFindCriteria.Text.Length)
        txtFindCriteria.Focus()
    End Sub

    Private Sub lblType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblType.Click
        lstFindType.Select()
    End Sub

    ''' <summary>
    ''' Pressing Enter while typing criteria runs Find. CompleteSearch later moves the accept button
    ''' to Link or Open.
    ''' </summary>
    Private Sub txtFindCriteria_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFindCriteria.GotFocus
        Me.AcceptButton = btnFind
    End Sub

End Class
