' Drives the main window's center list and document tabs: it groups list items under headers taken
' from a chosen column, opens property windows, and opens or creates knowledge-base articles,
' assets, work orders, users and companies. Grouping runs from DoGroup through Group_GetValue and
' Group_By to Group_ByCaption. The chosen column is stored per folder type through Group_GetValue
' and Group_SetValue, and CheckGroupMenu shows it in the Arrange By menu. Each create or open
' action first checks the current user's security restrictions and shows frmSecurityDialog when
' the action is refused. New items become tabs in CenterDocumentContainer whose titles are made
' unique by rescanning the open tabs with a counter suffix, and an open work order is found by the
' ID held in its tab's first control.
#Region "Imports"
Imports FendeTix.Components
Imports FendeTix.DranoTro.Components
Imports FendeTix.ColorScheme
Imports System.ComponentModel
Imports System.Data
Imports System.Math
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports FendeTix.DranoTro.Management.CurrentSession
Imports System.IO
Imports FendeTix.DranoTro.Forms
Imports TD.SandBar
Imports TD.SandDock
Imports FendeTix.DranoTro.Plugins.PluginManagement
Imports FendeTix.Web.Controls
Imports FendeTix.DranoTro.Components.Services
Imports FendeTix.DranoTro.Components.WorkOrders
#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Properties"
#Region "Center Panel"
#End Region


#End Region



    ''' <summary>
    ''' Turns a date into "MonthName Year" so Group_ByCaption can put older dates into one group per
    ''' month; month 3 gives "March " followed by the year. The long-date string set first is always
    ''' replaced, because Date.Month is always 1 to 12.
    ''' </summary>
    Public Function Group_GenerateMonthValue(ByVal DateValue As Date) As String
        Dim ReturnValue As String = FormatDateTime(DateValue, DateFormat.LongDate)

        Select Case DateValue.Month
            Case 12
                ReturnValue = "December " & DateValue.Year.ToString
            Case 11
                ReturnValue = "November " & DateValue.Year.ToString
            Case 10
                ReturnValue = "October " & DateValue.Year.ToString
            Case 9
                ReturnValue = "September " & DateValue.Year.ToString
            Case 8
                ReturnValue = "August " & DateValue.Year.ToString
            Case 7
                ReturnValue = "July " & DateValue.Year.ToString
            Case 6
                ReturnValue = "June " & DateValue.Year.ToString
            Case 5
                ReturnValue = "May " & DateValue.Year.ToString
            Case 4
                ReturnValue = "April " & DateValue.Year.ToString
            Case 3
                ReturnValue = "March " & DateValue.Year.ToString
            Case 2
                ReturnValue = "February " & DateValue.Year.ToString
            Case 1
                ReturnValue = "January " & DateValue.Year.ToString
        End Select

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Replaces a date's group text with a relative caption, so Group_By groups nearby dates by day
    ''' and older ones by month. It acts only for DateTime fields and only when dtFunctions.IsDate
    ''' accepts the second argument. Group_By passes the cell text as both arguments, so the text
    ''' that is tested is also the text that is parsed. Text from non-date fields, and text that
    ''' fails the test, comes back unchanged.
    ''' </summary>
    Public Function Group_ByCaption(ByVal ReturnValue As String, ByVal FieldName As String, ByVal DataType As DranoTro.Components.Fields.FieldDataType) As String


        If DataType = DranoTro.Components.Fields.FieldDataType.DateTime Then
            If dtFunctions.IsDate(FieldName) = True Then
                ' Date.Parse reads the text using the current culture and throws to the caller if
                ' it cannot parse it.
                Dim DateValue As Date = Date.Parse(ReturnValue)
                ' This test comes first so that the last day of the previous year still reads
                ' "Yesterday" on the first day of a year; the DayOfYear test below covers the
                ' usual same-year case.
                If DateValue.Date = Now.Date.AddDays(-1) Then
                    ReturnValue = "Yesterday"
                ElseIf DateValue.Year = Now.Year Then
                    If DateValue.DayOfYear = Now.DayOfYear Then
                        ReturnValue = "Today"
                    ElseIf DateValue.DayOfYear = Now.DayOfYear - 1 Then
                        ReturnValue = "Yesterday"
                    ElseIf DateValue.Month < Now.Month Then
                        ReturnValue = Group_GenerateMonthValue(DateValue)
                    Else
                        ReturnValue = FormatDateTime(DateValue, DateFormat.LongDate)
                    End If
                ElseIf DateValue.Year = Now.Year - 1 Then
                    ReturnValue = Group_GenerateMonthValue(DateValue)
                End If
            End If
        End If

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Reads the saved group-by column for the folder type shown in the center panel; Search and
    ''' any unlisted type share GroupByColumnSearch. An empty string means no grouping, which
    ''' DoGroup and CheckGroupMenu treat as "None".
    ''' </summary>
    Public Function Group_GetValue() As String
        Select Case CurrentFolderHeader.Folder_Type
            Case TheFolderType.WorkOrders
                Return DranoTro.Settings.ModSettings.GroupByColumnWorkOrders
            Case TheFolderType.Users
                Return DranoTro.Settings.ModSettings.GroupByColumnUsers
            Case TheFolderType.Company
                Return DranoTro.Settings.ModSettings.GroupByColumnCompanies
            Case TheFolderType.KnowledgeBase
                Return DranoTro.Settings.ModSettings.GroupByColumnKb
            Case TheFolderType.Asset
                Return DranoTro.Settings.ModSettings.GroupByColumnAssets
            Case Else
                Return DranoTro.Settings.ModSettings.GroupByColumnSearch
        End Select
    End Function

    ''' <summary>
    ''' Mirrors Group_GetValue: each folder type writes to the same setting it reads from, so a
    ''' value stored here is what Group_GetValue returns for that folder later.
    ''' </summary>
    Public Sub Group_SetValue(ByVal Value As String)
        Select Case CurrentFolderHeader.Folder_Type
            Case TheFolderType.WorkOrders
                DranoTro.Settings.ModSettings.GroupByColumnWorkOrders = Value
            Case TheFolderType.Users
                DranoTro.Settings.ModSettings.GroupByColumnUsers = Value
            Case TheFolderType.Company
                DranoTro.Settings.ModSettings.GroupByColumnCompanies = Value
            Case TheFolderType.KnowledgeBase
                DranoTro.Settings.ModSettings.GroupByColumnKb = Value
            Case TheFolderType.Asset
                DranoTro.Settings.ModSettings.GroupByColumnAssets = Value
            Case Else
                DranoTro.Settings.ModSettings.GroupByColumnSearch = Value
        End Select
    End Sub

    ''' <summary>
    ''' Reapplies the saved grouping for the current folder type.
    ''' </summary>
    Public Sub DoGroup()
        CenterListViewPanel.GetSortColumn(False)

        Dim FieldName As String = Group_GetValue()
        ' An empty saved value means the list stays ungrouped, so it is refreshed instead of
        ' grouped.
        If FieldName = "" Then
            dtFunctions.RefreshListView(CenterListViewPanel.lstMain)
        Else
            Group_By(FieldName)
        End If

        ' Runs on both paths so the menu ticks match the saved value; on the grouping path
        ' Group_By has already ticked the same item.
        CheckGroupMenu(FieldName)
    End Sub

    ''' <summary>
    ''' Ticks the Arrange By item whose caption equals the grouping column, which relies on menu
    ''' captions matching the list's column header text. Every item is cleared first so an earlier
    ''' tick does not remain, and "None" is ticked when no column is set.
    ''' </summary>
    Public Sub CheckGroupMenu(ByVal FieldName As String)
        For Each mnuItem As Components.Toolbar.MagnoBarItem In mnuArrangeBy.Items
            mnuItem.Checked = False
            If mnuItem.Caption = "None" And FieldName = "" Then
                mnuItem.Checked = True
            ElseIf mnuItem.Caption = FieldName Then
                mnuItem.Checked = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Groups the center list by the column whose header text equals FieldName, using the current
    ''' folder's field definition to decide whether values are dates. It also saves FieldName as
    ''' that folder's grouping, so later DoGroup calls repeat it.
    ''' </summary>
    Public Sub Group_By(ByVal FieldName As String)
        'Group ListView
        Dim Group As ColumnHeader = Nothing
        Dim ColumnHeader As ColumnHeader
        Dim ListView As ListView = CenterListViewPanel.lstMain

        ' Groups are switched on even when no matching column or field definition is found; in
        ' that case no items are assigned, and only the menu and the saved setting change.
        ListView.ShowGroups = True
        Dim FieldDefinition As DranoTro.Components.Fields.FieldDefinition

        Select Case CurrentFolderHeader.Folder_Type
            Case TheFolderType.WorkOrders
                FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, TheObjectType.WorkOrder)
            Case TheFolderType.Users
                FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, TheObjectType.User)
            Case TheFolderType.Company
                FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, TheObjectType.Company)
            Case TheFolderType.KnowledgeBase
                FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, TheObjectType.KnowledgeBase)
            Case TheFolderType.Asset
                FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, TheObjectType.Asset)
            ' Search folders use work-order field definitions.
            Case TheFolderType.Search
                FieldDefinition = FieldManagement.Field_GetFieldDefinitionByFieldName(FieldName, TheObjectType.WorkOrder)
            Case Else
                FieldDefinition = Nothing
        End Select

        ' The loop has no Exit For, so if several headers share the text, the last one is used.
        For Each ColumnHeader In ListView.Columns
            If ColumnHeader.Text = FieldName Then
                Group = ColumnHeader
            End If
        Next

        ' Both are needed: the column index locates each item's cell, and the definition supplies
        ' the data type for Group_ByCaption.
        If Group IsNot Nothing AndAlso FieldDefinition IsNot Nothing Then
            For X As Integer = 0 To ListView.Items.Count - 1
                Dim ListViewItem As ListViewItem = ListView.Items(X)
                ' The cell is read by column index, so each item needs a subitem at that index.
                Dim GroupText As String = ListViewItem.SubItems(Group.Index).Text
                If GroupText = "" Then GroupText = "Unspecified"

                'Get
                If TypeOf ListViewItem.Tag Is Array Then
                    Dim ListViewArray As Array = CType(ListViewItem.Tag, Array)
                    If ListViewArray(0).ToString = "File Folder" Then
                        GroupText = "Folder"
                    End If
                End If

                GroupText = Group_ByCaption(GroupText, GroupText, FieldDefinition.Field_DataType)

                'Add
                Dim GroupView As ListViewGroup = ListView.Groups(GroupText)
                If ListView.Groups(GroupText) Is Nothing Then
                    GroupView = ListView.Groups.Add(GroupText, GroupText)
                End If
                ListViewItem.Group = GroupView
                ' Sets each grouped item's background to the system window color.
                ListViewItem.BackColor = SystemColors.Window
            Next
        End If

        CheckGroupMenu(FieldName)

        ' Saving here makes the choice stick for this folder type; DoGroup reads it back through
        ' Group_GetValue.
        Group_SetValue(FieldName)

        ' Lets the list repaint with its new groups before returning.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Opens property windows for the selected items of the given list, or of the center list when
    ''' none is passed. With nothing selected, it shows the current folder's properties. If the
    ''' first selected item has a non-string Tag, it treats that item as a folder and stops.
    ''' Otherwise each selected item with a string Tag opens its own non-modal frmProperties window.
    ''' </summary>
    Public Sub ViewProperties(Optional ByVal ListView As ListView = Nothing)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If ListView Is Nothing Then ListView = CenterListViewPanel.lstMain

        Dim SelectedItemsCount As Integer = ListView.SelectedItems.Count
        Dim CurrentItem As ListViewItem
        ' After this dialog closes, the loop below has no items to visit, so control falls through
        ' to resetting the cursor.
        If SelectedItemsCount = 0 Then 'Open the folder
            Cursor.Current = Cursors.WaitCursor

            Dim CurrentFolder As New frmFolderProperties(modForms.frmMain.CurrentDirectory)
            CurrentFolder.ShowDialog()

            Cursor.Current = Cursors.Default
        ElseIf Not TypeOf ListView.SelectedItems(0).Tag Is String Then 'Open a folder.
            ' Folder items carry an Object array in their Tag; element 2 is passed to
            ' frmFolderProperties in the place CurrentDirectory takes when nothing is selected.
            Dim ArrayData As Object() = CType(ListView.SelectedItems(0).Tag, Object())

            Cursor.Current = Cursors.WaitCursor

            Dim CurrentFolder As New frmFolderProperties(CStr(ArrayData(2)))
            CurrentFolder.ShowDialog()

            Cursor.Current = Cursors.Default
            ' Only the first selected item is checked, so a folder at the front of the selection
            ' means no other selected item is opened.
            Exit Sub
        End If
        For Each CurrentItem In ListView.SelectedItems
            Try
                ' Only items with a string Tag are records; other selected items are skipped.
                If TypeOf CurrentItem.Tag Is String Then 'Folder Check
                    Dim ObjectType As TheObjectType
                    ' The type comes from CurrentFolderType; Search and any unlisted folder type
                    ' open as work orders.
                    Select Case CurrentFolderType
                        Case TheFolderType.Asset
                            ObjectType = TheObjectType.Asset
                        Case TheFolderType.Company
                            ObjectType = TheObjectType.Company
                        Case TheFolderType.KnowledgeBase
                            ObjectType = TheObjectType.KnowledgeBase
                        Case TheFolderType.Users
                            ObjectType = TheObjectType.User
                        Case Else
                            ObjectType = TheObjectType.WorkOrder
                    End Select

                    ' The record ID is read from the "Identifier" column found by
                    ' GenerateListViewFieldIndex. Text that is not a number makes CInt throw, and
                    ' the empty Catch absorbs it, so the remaining selected items still open.
                    Dim PropertiesWindow As New frmProperties(CInt(CurrentItem.SubItems(GenerateListViewFieldIndex("Identifier")).Text), ObjectType)
                    PropertiesWindow.Show()
                End If
            Catch ex As Exception
            End Try
        Next

        Cursor.Current = Cursors.Default
    End Sub

#Region "Articles Management"
    ''' <summary>
    ''' Opens a new knowledge-base article tab in Add mode, filled from a work order: its summary
    ''' becomes the title, and its decoded problem resolution and description fill the matching
    ''' boxes. It does nothing for Nothing and shows the security dialog when the user may not
    ''' create articles.
    ''' </summary>
    Public Sub Article_ConvertFromWorkOrder(ByVal WorkOrder As DranoTro.Components.WorkOrder)
        If WorkOrder Is Nothing Then Exit Sub

        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.KnowledgeBaseCreate) Then
            Dim Counter As Integer = 0
            Dim NewDocument As New DockControl
            NewDocument.BackColor = Color_SubColor
            Dim CurrentArticle As New ctrlArticle(NewDocument, TheCurrentMode.Add)
            NewDocument.Controls.Add(CurrentArticle)
            CurrentArticle.Dock = DockStyle.Fill

            'Title
            CurrentArticle.txtTitle.Text = WorkOrder.WoSummary

            'Description
            CurrentArticle.txtResolution.Text = dtFunctions.DecodeString(WorkOrder.WoProblemResolution)

            'Problem Description
            CurrentArticle.txtDescription.Text = dtFunctions.DecodeString(WorkOrder.WoProblemDescription)

            Dim CurrentControl As DockControl
' Finds an unused tab title. A tab whose title equals the candidate raises Counter and restarts
' the scan; a full pass with no match leaves the title set for the current Counter. With "New KB
' Article" and "New KB Article (1)" open, the scans stop at Counter 2 and the tab is titled "New
' KB Article (2)".
StartOver:
            For Each CurrentControl In Me.CenterDocumentContainer.Documents
                Select Case Counter
                    Case 0
                        Select Case CurrentControl.Text
                            Case "New KB Article"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New KB Article"
                        End Select
                    Case Else
                        Select Case CurrentControl.Text
                            Case "New KB Article (" & Counter & ")"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New KB Article (" & Counter & ")"
                        End Select
                End Select
            Next

            ' The document is added only after its title is set, then made the active tab;
            ' DoEvents lets it draw.
            CenterDocumentContainer.AddDocument(NewDocument)
            CenterDocumentContainer.ActiveDocument = NewDocument
            Application.DoEvents()
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Works like Article_ConvertFromWorkOrder but opens an empty article, with the same title
    ''' scheme.
    ''' </summary>
    Public Sub Article_Add()
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.KnowledgeBaseCreate) Then
            Dim Counter As Integer = 0
            Dim NewDocument As New DockControl
            NewDocument.BackColor = Color_SubColor
            Dim CurrentArticle As New ctrlArticle(NewDocument, TheCurrentMode.Add)
            NewDocument.Controls.Add(CurrentArticle)
            CurrentArticle.Dock = DockStyle.Fill

            Dim CurrentControl As DockControl
StartOver:
            For Each CurrentControl In Me.CenterDocumentContainer.Documents
                Select Case Counter
                    Case 0
                        Select Case CurrentControl.Text
                            Case "New KB Article"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New KB Article"
                        End Select
                    Case Else
                        Select Case CurrentControl.Text
                            Case "New KB Article (" & Counter & ")"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New KB Article (" & Counter & ")"
                        End Select
                End Select
            Next

            CenterDocumentContainer.AddDocument(NewDocument)
            CenterDocumentContainer.ActiveDocument = NewDocument
            Application.DoEvents()
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub
#End Region

#Region "Assets Management"
    ''' <summary>
    ''' Asks for the kind of asset entry first, and does nothing if that dialog is cancelled. If the
    ''' create-audit box is checked, the asset audit dialog opens; otherwise an empty asset tab
    ''' opens in Add mode, titled "New Asset" or "New Asset (n)" by the same rescan used for
    ''' articles.
    ''' </summary>
    Public Sub Asset_Add()
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.InventoryAddItems) Then
            Dim AssetEntry As New frmAssetCreateNew
            Dim Result As DialogResult = AssetEntry.ShowDialog
            If Result = Windows.Forms.DialogResult.OK Then


                If AssetEntry.chkCreateAudit.Checked Then
                    Dim AuditView As New frmAssetAudit
                    AuditView.ShowDialog()
                Else
                    Dim Counter As Integer = 0
                    Dim NewDocument As New DockControl
                    NewDocument.BackColor = Color_SubColor
                    Dim CurrentArticle As New ctrlAsset(NewDocument, TheCurrentMode.Add)
                    NewDocument.Controls.Add(CurrentArticle)
                    CurrentArticle.Dock = DockStyle.Fill

                    Dim CurrentControl As DockControl
StartOver:
                    For Each CurrentControl In Me.CenterDocumentContainer.Documents
                        Select Case Counter
                            Case 0
                                Select Case CurrentControl.Text
                                    Case "New Asset"
                                        Counter += 1
                                        GoTo StartOver
                                    Case Else
                                        NewDocument.Text = "New Asset"
                                End Select
                            Case Else
                                Select Case CurrentControl.Text
                                    Case "New Asset (" & Counter & ")"
                                        Counter += 1
                                        GoTo StartOver
                                    Case Else
                                        NewDocument.Text = "New Asset (" & Counter & ")"
                                End Select
                        End Select
                    Next

                    CenterDocumentContainer.AddDocument(NewDocument)
                    CenterDocumentContainer.ActiveDocument = NewDocument

                    Application.DoEvents()
                End If
            End If
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub
#End Region

#Region "Work Order Management"
    ''' <summary>
    ''' Opens an empty work-order tab for users allowed to modify work orders, titled "New Work
    ''' Order" or "New Work Order (n)" by the same rescan used for articles.
    ''' </summary>
    Public Sub WorkOrder_Add()
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WorkOrdersModify) Then
            Dim Counter As Integer = 0
            Dim NewDocument As New DockControl
            NewDocument.BackColor = Color_SubColor

            Dim CurrentWorkOrderWindow As New ctrlWorkOrder(NewDocument)
            Dim CurrentControl As DockControl
StartOver:
            For Each CurrentControl In Me.CenterDocumentContainer.Documents
                Select Case Counter
                    Case 0
                        Select Case CurrentControl.Text
                            Case "New Work Order"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New Work Order"
                        End Select
                    Case Else
                        Select Case CurrentControl.Text
                            Case "New Work Order (" & Counter & ")"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New Work Order (" & Counter & ")"
                        End Select
                End Select
            Next

            Application.DoEvents()
            ' The control is put into the document only after the title is chosen; unlike the
            ' article and asset controls, it is not docked to fill.
            NewDocument.Controls.Add(CurrentWorkOrderWindow)

            CenterDocumentContainer.AddDocument(NewDocument)
            CenterDocumentContainer.ActiveDocument = NewDocument
            Application.DoEvents()
            ' Focus is set last, once the tab is active and pending messages have been processed,
            ' so the summary box is on a visible tab when it is selected.
            CurrentWorkOrderWindow.txtSummary.Select()
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub
#End Region

#Region "User Management"
    ''' <summary>
    ''' Opens an empty user tab in Add mode for users with user-administration rights.
    ''' </summary>
    Public Sub User_Add()
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.UserAdministration) = True Then
            Dim Counter As Integer = 0
            Dim NewDocument As New DockControl
            NewDocument.BackColor = Color_SubColor

            Dim CurrentControl As DockControl
StartOver:
            For Each CurrentControl In Me.CenterDocumentContainer.Documents
                Select Case Counter
                    Case 0
                        Select Case CurrentControl.Text
                            Case "New User"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New User"
                        End Select
                    Case Else
                        Select Case CurrentControl.Text
                            Case "New User (" & Counter & ")"
                                Counter += 1
                                GoTo StartOver
                            Case Else
                                NewDocument.Text = "New User (" & Counter & ")"
                        End Select
                End Select
            Next

            ' Built after the title loop because the control receives NewDocument.Text; it also
            ' gets the current session user's security restrictions.
            Dim CurrentUserWindow As New ctrlUser(NewDocument, NewDocument.Text, TheCurrentMode.Add, DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser.User_SecurityRestrictions)
            NewDocument.Controls.Add(CurrentUserWindow)
            CurrentUserWindow.Dock = DockStyle.Fill

            CenterDocumentContainer.AddDocument(NewDocument)
            CenterDocumentContainer.ActiveDocument = NewDocument

            CurrentUserWindow.txtUsername.Select()
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub
#End Region

#Region "Company Management"
    ''' <summary>
    ''' Adds a company through a modal dialog rather than a tab. After OK, the new company is added
    ''' to the main list only when that list shows the company folder, and its row is built from the
    ''' list's current field names.
    ''' </summary>
    Public Sub Company_Add()
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CompaniesModify) = True Then
            Dim AddCompanyWindow As New frmCompanyAddEdit
            AddCompanyWindow.CurrentMode = TheCurrentMode.Add
            Dim Result As DialogResult = AddCompanyWindow.ShowDialog()
            If Result = DialogResult.OK Then
                If modForms.frmMain.CurrentFolderType = TheFolderType.Company Then
                    modForms.frmMain.AddCompanyToListView(AddCompanyWindow.CurrentCompany.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames()), -1)
                End If
            End If
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub
#End Region

#Region "Menu Management"

#Region "Open Items"
    ''' <summary>
    ''' Opens each selected "Work Order" item of the given list, or of the center list, as a tab,
    ''' reading the ID from SubItems(1) rather than the Identifier column. Only the last selected
    ''' item passes True, so if it is already open its tab comes forward, while other items that are
    ''' already open are left as they are.
    ''' </summary>
    Public Sub Open_WorkOrderItem(Optional ByVal ListView As ListView = Nothing)
        'Check permissions
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.WorkOrdersRead) Then
            If ListView Is Nothing Then ListView = CenterListViewPanel.lstMain

            ' The Try wraps the whole loop, so an error on one item, such as a non-numeric ID,
            ' stops all the remaining items without any message.
            Try
                Dim CurrentItem As ListViewItem
                Me.CenterDocumentContainer.ActiveDocument = Me.CenterDocument
                Application.DoEvents()
                For Each CurrentItem In ListView.SelectedItems
                    If TypeOf CurrentItem.Tag Is String Then
                        If CurrentItem.Tag = "Work Order" Then
                            If ListView.SelectedItems.IndexOf(CurrentItem) = ListView.SelectedItems.Count - 1 Then
                                Open_WorkOrderItem(CInt(CurrentItem.SubItems(1).Text), True)
                            Else
                                Open_WorkOrderItem(CInt(CurrentItem.SubItems(1).Text), False)
                            End If

                        End If
                    End If
                Next
            Catch ex As Exception
            End Try
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Opens or focuses the tab for one work order, and returns at once when CurrentWindowClosed is
    ''' set. Open tabs are matched by the CurrentWorkOrderID of their first control, so a work order
    ''' already open in a tab gets no second tab from this method.
    ''' </summary>
    Public Sub Open_WorkOrderItem(ByVal WoID As Integer, ByVal SelectTabIfAlreadyOpened As Boolean)
        'Close
        If CurrentWindowClosed = True Then Exit Sub

        'Check for currently open files
        Dim CurrentControl As DockControl
        Dim CurrentWorkOrder As ctrlWorkOrder
        For Each CurrentControl In Me.CenterDocumentContainer.Documents

            If TypeOf CurrentControl.Controls.Item(0) Is ctrlWorkOrder Then
                CurrentWorkOrder = CType(CurrentControl.Controls.Item(0), ctrlWorkOrder)
                If CurrentWorkOrder.CurrentWorkOrderID = WoID Then
                    If SelectTabIfAlreadyOpened Then
                        Me.CenterDocumentContainer.ActiveDocument = CurrentControl
                    Else
                        'Don't open a new window
                    End If
                    ' Returns whether or not the existing tab was activated, so no duplicate tab
                    ' is created.
                    Exit Sub
                End If
            End If
        Next


        Dim NewWoWindow As New DockControl
        NewWoWindow.BackColor = Color_SubColor
        Dim CenterViewPanel As New ctrlWorkOrder(NewWoWindow, WoID, DranoTro.Management.CurrentSession.modCurrentSession.CurrentUser)

        NewWoWindow.Text = "Work Order " & WoID
        ' The tab is added and activated before the control is placed and loaded;
        ' RetrieveWorkOrder then fills it. Dock is not set on the control here, so it is sized to
        ' the window by hand.
        CenterDocumentContainer.AddDocument(NewWoWindow)

        NewWoWindow.Controls.Add(CenterViewPanel)
        CenterDocumentContainer.ActiveDocument = NewWoWindow
        Application.DoEvents()
        CenterViewPanel.RetrieveWorkOrder()
        CenterViewPanel.txtSummary.Select()
        CenterViewPanel.Size = NewWoWindow.Size
    End Sub

    ''' <summary>
    ''' Opens the company editor only when exactly one item is selected and its Tag is "Company",
    ''' taking the ID from the Identifier column.
    ''' </summary>
    Public Sub Open_CompanyItem()
        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CompaniesRead) = True Then
            If CenterListViewPanel.lstMain.SelectedItems.Count = 1 Then
                Dim Item As ListViewItem = CenterListViewPanel.lstMain.SelectedItems.Item(0)
                If TypeOf Item.Tag Is String Then
                    If Item.Tag = "Company" Then
                        Dim IdentifierIndex As Integer = GenerateListViewFieldIndex("Identifier")
                        Open_CompanyItem(CInt(Item.SubItems(IdentifierIndex).Text))
                    End If
                End If
            End If
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Edits one company in a modal dialog and returns at once when CurrentWindowClosed is set. The
    ''' permission is checked here too, so callers that pass an ID directly are also checked. After
    ''' OK, the edited row is refreshed in the main list only when that list shows the company
    ''' folder.
    ''' </summary>
    Public Sub Open_CompanyItem(ByVal Identifier As Integer)
        If CurrentWindowClosed = True Then Exit Sub

        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.CompaniesRead) = True Then
            Dim IdentifierIndex As Integer = GenerateListViewFieldIndex("Identifier")

            Dim EditCompany As New frmCompanyAddEdit
            EditCompany.CurrentCompanyID = Identifier

            Dim Result As DialogResult = EditCompany.ShowDialog()
            If Result = Windows.Forms.DialogResult.OK Then
                If modForms.frmMain.CurrentFolderType = TheFolderType.Company Then
                    modForms.frmMain.EditCompanyToListView(EditCompany.CurrentCompany.GenerateContentListItem(modForms.frmMain.GenerateListViewFieldNames()))
                End If
            End If
        Else
            Dim SecurityForm As New frmSecurityDialog
            SecurityForm.ShowDialog()
        End If
    End Sub
#End Region


#End Region

End Class
