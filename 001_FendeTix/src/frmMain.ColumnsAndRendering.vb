' Builds, saves and reads the main list view's columns, fills the list and the folder tree from
' server data, rebuilds two menus, and handles both log-off and a forced disconnect for the main
' form. Column layouts live in ModSettings as "Name|Width" strings, one array per folder type.
' RenderColumns picks a folder type from the current folder path, runs on the UI thread through
' Invoke, clears the list's columns and rebuilds them, and SaveColumns writes the live layout back
' into the slot for CurrentFolderType. RenderItems likewise hands off to RenderItemsInvoke, which
' reads a folder header from the collection's first element and sends each later row to an add
' routine chosen by its type tag. LogOff and InvokeDisconnect both abort the work-order thread,
' ask the server to drop the client when its State is 1, save settings and bring the login form
' back.
Imports FendeTix.Components.WindowsXP.Utils
Imports FendeTix.DranoTro.Components.WebServicesLayer
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Forms

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LogOff and InvokeDisconnect abort whatever thread is stored here and then set it to Nothing,
    ''' so a worker that must be stopped at log-off has to be kept in this field.
    ''' </summary>
    Public GetWorkOrdersThread As Threading.Thread 'this thread is used to retrieve the work orders

    Friend WithEvents pnlFenraNor As FendeTix.pnlMain
    Public WithEvents notificationIcon As New NotifyIcon

#Region " Form Interface "
    Dim frmSaveChanges As frmSaveChanges

#Region " New Interface Code "
    ''' <summary>
    ''' Adds one left-aligned column per saved entry without clearing first, so
    ''' RenderColumns_Uithread clears before calling it. For example, "Serial|120" adds a column
    ''' "Serial" that is 120 pixels wide. Nothing entries are skipped. An entry with no "|" or a
    ''' non-numeric width throws, and the empty Catch leaves that column out.
    ''' </summary>
    Public Sub FormatAssetColumns()
        CenterListViewPanel.lstMain.View = View.Details
        For Each ColumnData As String In ModSettings.ColumnWidths_AssetColumns
            Try
                If Not ColumnData Is Nothing Then
                    Dim Splitter As String() = ColumnData.Split("|")
                    CenterListViewPanel.lstMain.Columns.Add(Splitter(0).ToString, CType(Splitter(1), Integer), HorizontalAlignment.Left)
                End If
            Catch ex As Exception

            End Try
        Next
    End Sub
    ''' <summary>
    ''' Writes each column as Text &amp; "|" &amp; Width in column-collection order, so a column
    ''' "Status" 80 pixels wide becomes "Status|80". With no columns the array is empty. A folder
    ''' type with no Case here leaves the settings unchanged.
    ''' </summary>
    Public Sub SaveColumns()
        Dim ColumnsArray(CenterListViewPanel.lstMain.Columns.Count - 1) As String
        For x As Integer = 0 To CenterListViewPanel.lstMain.Columns.Count - 1
            ColumnsArray(x) = CenterListViewPanel.lstMain.Columns(x).Text & "|" & CenterListViewPanel.lstMain.Columns(x).Width
        Next
        ' The layout is filed under CurrentFolderType, so that value must still describe the
        ' folder whose columns are on screen. LogOff calls this just before SaveSettings.
        Select Case CurrentFolderType
            Case TheFolderType.WorkOrders
                ModSettings.ColumnWidths_WorkOrders = ColumnsArray
            Case TheFolderType.WorkOrders
                ModSettings.ColumnWidths_WorkOrders = ColumnsArray
            Case TheFolderType.Users
                ModSettings.ColumnWidths_UsersColumns = ColumnsArray
            Case TheFolderType.Company
                ModSettings.ColumnWidths_CompaniesColumns = ColumnsArray
            Case TheFolderType.KnowledgeBase
                ModSettings.ColumnWidths_ArticleColumns = ColumnsArray
            Case TheFolderType.Asset
                ModSettings.ColumnWidths_AssetColumns = ColumnsArray
        End Select
    End Sub
    Public Sub RenderColumns()
        ' Matches the whole path exactly. Any other path, including a subfolder such as
        ' "\Users\Archive", falls through to the work-order layout.
        Select Case CurrentFolderHeader.Folder_Path
            Case "\Users"
                RenderColumns(TheFolderType.Users)
            Case "\Companies"
                RenderColumns(TheFolderType.Company)
            Case "\Knowledge Base"
                RenderColumns(TheFolderType.KnowledgeBase)
            Case "\Assets"
                RenderColumns(TheFolderType.Asset)
            Case Else
                RenderColumns(TheFolderType.WorkOrders)
        End Select
    End Sub
    Public Sub RenderColumns(ByVal FolderType As TheFolderType)
        ' Checks the shared form reference rather than Me and returns quietly when it is gone or
        ' disposed, because Invoke on a disposed form throws.
        If modForms.frmMain Is Nothing OrElse modForms.frmMain.IsDisposed Then Exit Sub
        ' Invoke blocks the calling thread until the UI thread has rebuilt the columns.
        Invoke(New RenderColumns_Delegate(AddressOf RenderColumns_Uithread), FolderType)
    End Sub
    Public Sub RenderColumns_Uithread(ByVal FolderType As TheFolderType)
        ' The Format routines only add columns, so without this Clear, switching folders would
        ' append the new layout to the old one.
        CenterListViewPanel.lstMain.Columns.Clear()
        Select Case FolderType
            Case TheFolderType.WorkOrders
                FormatStandardColumns()
            Case TheFolderType.WorkOrders
                FormatStandardColumns()
            Case TheFolderType.Users
                FormatUsersColumns()
            Case TheFolderType.Company
                FormatCompaniesColumns()
            Case TheFolderType.KnowledgeBase
                FormatArticlesColumns()
            Case TheFolderType.Asset
                FormatAssetColumns()
        End Select
    End Sub
    Public Function GenerateListViewFieldNames() As String()
        ' One name per column, so that each row gets as many values as the list has columns.
        Dim FieldNames(CenterListViewPanel.lstMain.Columns.Count - 1) As String

        For x As Integer = 0 To CenterListViewPanel.lstMain.Columns.Count - 1
            FieldNames(x) = CenterListViewPanel.lstMain.Columns(x).Text
        Next
        Return FieldNames
    End Function
    ''' <summary>
    ''' Reads names from the saved settings rather than from the live list, so it can give the field
    ''' names for a folder type that is not on screen.
    ''' </summary>
    Public Function GenerateListViewFieldNames(ByVal FolderType As TheFolderType) As String()
        Dim FieldNames() As String
        Dim ColumnData() As String
        Select Case FolderType
            Case TheFolderType.Asset
                ColumnData = ModSettings.ColumnWidths_AssetColumns
            Case TheFolderType.Company
                ColumnData = ModSettings.ColumnWidths_CompaniesColumns
            Case TheFolderType.WorkOrders
                ColumnData = ModSettings.ColumnWidths_WorkOrders
            Case TheFolderType.KnowledgeBase
                ColumnData = ModSettings.ColumnWidths_ArticleColumns
            Case TheFolderType.Users
                ColumnData = ModSettings.ColumnWidths_UsersColumns
            Case TheFolderType.WorkOrders
                ColumnData = ModSettings.ColumnWidths_WorkOrders
        End Select
        ' One slot per column entry; entries that fail to split leave their slot Nothing.
        ReDim FieldNames(ColumnData.Length - 1)
        For x As Integer = 0 To ColumnData.Length - 1
            Try
                ' Split returns the whole entry as element 0 when there is no "|", so such an
                ' entry yields its full text as the name. For example, "Priority|60" yields
                ' "Priority".
                Dim Splitter() As String = ColumnData(x).Split("|")
                If Not Splitter Is Nothing Then
                    FieldNames(x) = Splitter(0)
                Else
                    FieldNames(x) = ""
                End If
            Catch ex As Exception

            End Try
        Next
        Return FieldNames
    End Function
    ''' <summary>
    ''' Does the same as the folder-type overload but takes an object type. User and WorkOrder map
    ''' to the same settings arrays that the Users and WorkOrders folders use.
    ''' </summary>
    Public Function GenerateListViewFieldNames(ByVal ObjectType As TheObjectType) As String()
        Dim FieldNames() As String
        Dim ColumnData() As String
        Select Case ObjectType
            Case TheObjectType.Asset
                ColumnData = ModSettings.ColumnWidths_AssetColumns
            Case TheObjectType.Company
                ColumnData = ModSettings.ColumnWidths_CompaniesColumns
            Case TheObjectType.KnowledgeBase
                ColumnData = ModSettings.ColumnWidths_ArticleColumns
            Case TheObjectType.User
                ColumnData = ModSettings.ColumnWidths_UsersColumns
            Case TheObjectType.WorkOrder
                ColumnData = ModSettings.ColumnWidths_WorkOrders
        End Select
        ' One slot per column entry; entries that fail to split leave their slot Nothing.
        ReDim FieldNames(ColumnData.Length - 1)
        For x As Integer = 0 To ColumnData.Length - 1
            Try
                Dim Splitter() As String = ColumnData(x).Split("|")
                If Not Splitter Is Nothing Then
                    FieldNames(x) = Splitter(0)
                Else
                    FieldNames(x) = ""
                End If
            Catch ex As Exception

            End Try
        Next
        Return FieldNames
    End Function
    ''' <summary>
    ''' Compares header text case-insensitively and returns the first match's Index. For example,
    ''' "status" against a header "Status" at position 2 returns 2. When nothing matches, or when
    ''' FieldName is Nothing and ToLower throws, the result is -1.
    ''' </summary>
    Public Function GenerateListViewFieldIndex(ByVal FieldName As String) As Integer
        Try
            For Each Item As ColumnHeader In CenterListViewPanel.lstMain.Columns
                If Item.Text.ToLower = FieldName.ToLower Then
                    Return Item.Index
                End If
            Next
            Return -1
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The order of steps matters: prompt about unsaved tabs, hide, close property windows, remove
    ''' work-order tabs, abort the worker thread, disconnect, save columns and settings, then show
    ''' the login form.
    ''' </summary>
    Public Sub LogOff()
        'Check for unsaved changes on work orders and user controls in existence
        For Each Tab As TD.SandDock.DockControl In CenterDocumentContainer.Documents
            ' A tab with no child control throws on Controls(0), and the empty Catch at the end of
            ' the loop skips it.
            Try
                If TypeOf CType(Tab, Control).Controls(0) Is ctrlWorkOrder Then
                    Dim FoundCtrl As ctrlWorkOrder
                    FoundCtrl = CType(CType(Tab, Control).Controls(0), ctrlWorkOrder)
                    If FoundCtrl.CurrentChangesSaved = False Then
                        Dim SaveDlg As New frmSaveChanges
                        ' OK stops checking the remaining tabs and goes on with log-off. Cancel
                        ' shows the form again and abandons log-off. Any other result moves on to
                        ' the next tab.
                        Select Case SaveDlg.ShowDialog()
                            Case Windows.Forms.DialogResult.OK
                                Exit For
                            Case Windows.Forms.DialogResult.Cancel
                                Me.Show()
                                Application.DoEvents()
                                Exit Sub
                        End Select
                    End If
                    If TypeOf CType(Tab, Control).Controls(0) Is ctrlUser Then
                        Dim FoundCtrl2 As ctrlUser = CType(CType(Tab, Control).Controls(0), ctrlUser)
                        If FoundCtrl2.CurrentChangesSaved = False Then
                            Dim SaveDlg As New frmSaveChanges
                            Select Case SaveDlg.ShowDialog()
                                Case Windows.Forms.DialogResult.OK
                                    Exit For
                                Case Windows.Forms.DialogResult.Cancel
                                    Me.Show()
                                    Application.DoEvents()
                                    Exit Sub
                            End Select
                        End If
                    End If
                End If
            Catch : End Try
        Next
        ' The form is hidden and the message queue pumped before the slower shutdown steps, so the
        ' window disappears at once.
        Me.Hide()
        Application.DoEvents()
        'Close Properties windows
        'Open LoggingOff window
        Dim frmLoggingOff As New frmLoggingOff
        frmLoggingOff.Show()
        Application.DoEvents()
        ' Each status change is followed by DoEvents so the label repaints while the UI thread is
        ' busy with shutdown work.
        frmLoggingOff.lblStatus.Text = "Closing property windows..."
        Application.DoEvents()
        ' Property windows are only hidden, not closed, and the list that tracks them is then
        ' emptied.
        For Each frm As frmProperties In WindowList_Properties
            If Not frm Is Nothing Then
                frm.Hide()
            End If
        Next
        WindowList_Properties.Clear()
        'Close Work Orders
        frmLoggingOff.lblStatus.Text = "Closing tab forms..."
        Application.DoEvents()
        ' Only tabs hosting a ctrlWorkOrder are removed here; other document tabs stay open.
        For Each Tab As TD.SandDock.DockControl In CenterDocumentContainer.Documents
            If CType(Tab, Control).Controls.Count > 0 Then
                If TypeOf CType(Tab, Control).Controls(0) Is ctrlWorkOrder Then
                    CenterDocumentContainer.RemoveDocument(Tab)
                End If
            End If
        Next
        'Kill any threads that may still be running
        frmLoggingOff.lblStatus.Text = "Ending working threads..."
        Application.DoEvents()
        If ((Not GetWorkOrdersThread Is Nothing)) Then
            ' The field is cleared after the abort so that a later log-on starts with no stale
            ' thread and InvokeDisconnect finds nothing to abort.
            GetWorkOrdersThread.Abort()
            GetWorkOrdersThread = Nothing
        End If
        'Disconnect from server
        frmLoggingOff.lblStatus.Text = "Disconnecting from server..."
        Application.DoEvents()
        Try
            ' The server is only asked to drop this client when a session client exists and its
            ' State is 1. Any failure is swallowed so that log-off still finishes.
            If Not DranoTro.Management.CurrentSession.modCurrentSession.CurrentClient Is Nothing AndAlso DranoTro.Management.CurrentSession.modCurrentSession.CurrentClient.State = 1 Then
                DranoTro.RemoteAccess.Service.modService.Server_DisconnectClient(ModSettings.ClientProperties.Client_GUID)
            End If
        Catch : End Try
        frmLoggingOff.lblStatus.Text = "Saving settings..."
        Application.DoEvents()
        ' SaveColumns must run before SaveSettings, otherwise the current column layout would not
        ' be in what gets saved.
        SaveColumns()
        ModSettings.SaveSettings()
        frmLoggingOff.DialogResult = System.Windows.Forms.DialogResult.OK
        frmLoggingOff.Close()

        ' The login form's result is reset before it is shown again. The tray menu items are then
        ' disabled while no one is logged on.
        modForms.frmLogin.DialogResult = Nothing
        modForms.frmLogin.Show()
        modForms.frmLogin.RenderFrmLogin(Nothing, TheConnectionError.WrongProtocol)
        Application.DoEvents()
        mnuCtxtShowHideDT.Enabled = False
        mnuCtxtExit.Enabled = False
    End Sub
    Public Sub Disconnect()
        ' Skipped once the window has been closed. Otherwise the disconnect runs synchronously on
        ' the UI thread, because it hides forms and changes menus.
        If CurrentWindowClosed = False Then Invoke(New del_Disconnect(AddressOf InvokeDisconnect))
    End Sub
    Public Sub InvokeDisconnect()
        ' Unlike LogOff, nothing here checks for unsaved tabs and no columns are saved; the form
        ' is hidden straight away and the user is told by a tray balloon.
        Me.Hide()
        ModSettings.ClientProperties.Client_GUID = Nothing
        notificationIcon.ShowBalloon(NotifyIcon.EBalloonIcon.Error, "You have been unexpectedly disconnected from the server and have been logged off." & vbNewLine & vbNewLine & "This could have been caused by a lack of connectivity to the network or a manual disconnect by the DranoTro Server.", "Unexpected Disconnect", 25000)

        modForms.frmLogin.DialogResult = Nothing
        ' The login form's Activated handler is called directly, before Show, with this form as
        ' sender.
        modForms.frmLogin.frmLogin_Activated(Me, Nothing)
        modForms.frmLogin.Show()
        modForms.frmLogin.RenderFrmLogin(Nothing, TheConnectionError.WrongProtocol)
        mnuCtxtShowHideDT.Enabled = False
        mnuCtxtExit.Enabled = False
        Services.Service.Abort()
        If Not GetWorkOrdersThread Is Nothing Then GetWorkOrdersThread.Abort()
        GetWorkOrdersThread = Nothing
        If Not DranoTro.Management.CurrentSession.modCurrentSession.CurrentClient Is Nothing AndAlso DranoTro.Management.CurrentSession.modCurrentSession.CurrentClient.State = 1 Then
            DranoTro.RemoteAccess.Service.modService.Server_DisconnectClient(ModSettings.ClientProperties.Client_GUID)
        End If

        ' Settings are saved last, after the session teardown, so the cleared client GUID is what
        ' gets stored.
        ModSettings.SaveSettings()
    End Sub
#End Region
    ''' <summary>
    ''' Joins the elements between the first and the last, each followed by a space. For example,
    ''' {"Work Order","A","B","X"} gives "A B ". With fewer than three elements the loop never runs
    ''' and the string stays Nothing. A Nothing array throws and returns "".
    ''' </summary>
    Public Function GenerateWorkOrderCriteriaString(ByVal Wo As Object()) As String
        Dim CriteriaString As String
        Try
            For x As Integer = 1 To Wo.Length - 2
                CriteriaString &= Wo(x) & " "
            Next
            Return CriteriaString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Returns the first tab whose ctrlWorkOrder has this ID, or Nothing. The inner Try skips tabs
    ''' with no child control instead of ending the search.
    ''' </summary>
    Public Function GetWorkOrderTabPage(ByVal WoID As Integer) As TD.SandDock.DockControl
        Try
            For Each Tab As TD.SandDock.DockControl In CenterDocumentContainer.Documents
                Try
                    If TypeOf CType(Tab, Control).Controls(0) Is ctrlWorkOrder Then
                        Dim FoundCtrl As ctrlWorkOrder = CType(CType(Tab, Control).Controls(0), ctrlWorkOrder)
                        If FoundCtrl.CurrentWorkOrderID = WoID Then
                            Return Tab
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Matches the control's temporary user name case-insensitively. A Nothing UserName throws
    ''' inside the inner Try for every user tab, so the result is Nothing.
    ''' </summary>
    Public Function GetUserTabPage(ByVal UserName As String) As TD.SandDock.DockControl
        Try
            For Each Tab As TD.SandDock.DockControl In CenterDocumentContainer.Documents
                Try
                    If TypeOf CType(Tab, Control).Controls(0) Is ctrlUser Then
                        Dim FoundCtrl As ctrlUser = CType(CType(Tab, Control).Controls(0), ctrlUser)
                        If FoundCtrl.CurrentTemporaryUserName.ToLower = UserName.ToLower Then
                            Return Tab
                        End If
                    End If
                Catch ex As Exception

                End Try
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Collection(0) must be a serialized FolderHeader string. Each later element is an object
    ''' array whose first item is a type tag. Dashboard data is fetched before the list is filled.
    ''' </summary>
    Public Sub RenderItemsInvoke(ByVal Collection As Object(), ByVal GetDashboardData As Boolean)
        If GetDashboardData = True Then
            Me.GetDashboardData()
        End If
        Try
            If Not Collection Is Nothing Then
                CurrentFolderHeader = dtFunctions.GetDeserializedClass(CType(Collection(0), String), GetType(FendeTix.DranoTro.Components.FolderHeader))
                If Not CurrentFolderHeader Is Nothing Then
                    ' BeginUpdate holds off repainting while rows are added, and the matching
                    ' EndUpdate follows the loop.
                    CenterListViewPanel.lstMain.BeginUpdate()
                    If Collection.Length > 1 Then
                        Dim NewCollection(Collection.Length - 1) As Object
                        Array.Copy(Collection, 1, NewCollection, 0, Collection.Length - 1)
                        For Each ObjectData As Object() In NewCollection
                            'Choose objecttype from first object of array
                            If Not ObjectData Is Nothing Then
                                ' A row whose tag matches none of these Cases is silently left out
                                ' of the list.
                                Select Case ObjectData(0)
                                    Case "Work Order"
                                        AddWorkOrderToListView(ObjectData, -1)
                                    Case "File Folder"
                                        AddFolderToListView(ObjectData)
                                    Case "User"
                                        AddUserToListView(ObjectData, False, -1)
                                    Case "Company"
                                        AddCompanyToListView(ObjectData, -1)
                                    Case "Article"
                                        AddKbArticleToListView(ObjectData, -1)
                                    Case "Asset"
                                        AddAssetToListView(ObjectData, -1)
                                End Select

                            End If
                        Next
                    End If
                    CenterListViewPanel.lstMain.EndUpdate()
                    Application.DoEvents()
                End If
            End If
        Catch ex As Exception

        End Try
        ' Runs after every call, including when the header fails to deserialize or an exception
        ' was swallowed above.
        RenderPostRetrievalOperations()
    End Sub
    Public Sub RenderItems(ByVal Collection As Object(), ByVal GetDashboardData As Boolean)
        ' Skips rendering when the shared form reference is gone, disposed or closed, because
        ' Invoke on a dead form would throw. Otherwise Invoke blocks the caller until the list is
        ' filled.
        If Not modForms.frmMain Is Nothing AndAlso modForms.frmMain.IsDisposed = False AndAlso CurrentWindowClosed = False Then
            Invoke(New del_RenderItems(AddressOf RenderItemsInvoke), Collection, GetDashboardData)
        End If
    End Sub
    ''' <summary>
    ''' Recursive: element 0 is the node text, element 2 the folder type and element 3 the array of
    ''' child folders. Children are built into the new node before it is added to the parent
    ''' collection. Tag keeps the whole array for later use.
    ''' </summary>
    Public Sub RenderFolders(ByVal FolderCollection As Object(), ByVal Collection As TreeNodeCollection)
        pnlFenraNor.lstFolders.ImageList = modForms.frmMain.lstImages16
        If Not FolderCollection Is Nothing Then
            For Each FolderData As Object() In FolderCollection
                If Not FolderData Is Nothing Then
                    Dim NewNode As New System.Windows.Forms.TreeNode
                    NewNode.Text = FolderData(0)
                    NewNode.Tag = FolderData
                    RenderFolders(FolderData(3), NewNode.Nodes)
                    Collection.Add(NewNode)
                    ' Folder types not listed keep the node's default image index.
                    Select Case CType(FolderData(2), TheFolderType)
                        Case TheFolderType.WorkOrders
                            NewNode.SelectedImageIndex = 29
                            NewNode.ImageIndex = 29
                        Case TheFolderType.WorkOrders
                            NewNode.SelectedImageIndex = 0
                            NewNode.ImageIndex = 0
                        Case TheFolderType.Users
                            NewNode.SelectedImageIndex = 31
                            NewNode.ImageIndex = 31
                        Case TheFolderType.Company
                            NewNode.SelectedImageIndex = 36
                            NewNode.ImageIndex = 36
                        Case TheFolderType.KnowledgeBase
                            NewNode.SelectedImageIndex = 37
                            NewNode.ImageIndex = 37
                        Case TheFolderType.Asset
                            NewNode.SelectedImageIndex = 40
                            NewNode.ImageIndex = 40
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Removes each listed item from the list view, then brings the main document tab to the front
    ''' so the updated list is visible.
    ''' </summary>
    Public Sub RenderDeletion(ByVal DeletionArray As ArrayList)
        For x As Integer = 0 To DeletionArray.Count - 1
            CenterListViewPanel.lstMain.Items.Remove(DeletionArray(x))
        Next
        CenterDocumentContainer.ActiveDocument = CenterDocument
    End Sub
    ''' <summary>
    ''' The menu is laid out as: the email entry, a separator, numbered path entries, a second
    ''' separator only when there are paths, then the customize entry. The caption "&amp;" plus the
    ''' position makes the second path read "&amp;2" followed by three spaces and the path, so its
    ''' access key is 2. IndexOf finds the first match, so duplicate paths share a number.
    ''' </summary>
    Public Sub RenderSendToMenu()
        If ModSettings.EnableSendTo = True Then
            mnuSendTo.Items.Clear()
            mnuSendTo.Items.Add(mnuSendEmailRecipient)
            mnuSendTo.Items.Add(mnuSep)
            For Each SendToPath As Object In ModSettings.SendToItems
                Dim SendToLinkMenuItem As New FendeTix.Components.Toolbar.MagnoBarItem
                SendToLinkMenuItem.Image = modForms.frmMain.ImagingComponent.img16Folder.ItemImage
                SendToLinkMenuItem.Tag = SendToPath
                SendToLinkMenuItem.Caption = "&" & ModSettings.SendToItems.IndexOf(SendToPath) + 1 & "   " & SendToPath
                AddHandler SendToLinkMenuItem.Click, AddressOf mnuSendToItemClick
                mnuSendTo.Items.Add(SendToLinkMenuItem)
            Next
            If ModSettings.SendToItems.Count > 0 Then
                mnuSendTo.Items.Add(mnuSep)
            End If
            mnuSendTo.Items.Add(mnuSendToCustomize)
            mnuSendTo.Visible = True
        Else
            mnuSendTo.Visible = False
        End If
    End Sub
    Public Sub RenderRecentFoldersMenu()
        mnuRecentDirectories.Items.Clear()
        Try
            If WindowList_RecentFolders.Count > 0 Then
                For Each Folder As String In WindowList_RecentFolders
                    ' Only entries at indices 0 to 9 are shown. IndexOf returns the first
                    ' occurrence, so a duplicate folder gets the same number and the same limit as
                    ' its first copy.
                    If Not WindowList_RecentFolders.IndexOf(Folder) >= 10 Then
                        Dim NewItem As New FendeTix.Components.Toolbar.MagnoBarItem
                        NewItem.Caption = "&" & WindowList_RecentFolders.IndexOf(Folder) + 1 & "   " & Folder
                        With NewItem
                            Select Case Folder
                                Case "\Work Orders"
                                    .Image = ImagingComponent.img16WorkOrders.ItemImage
                                Case "\Users"
                                    .Image = ImagingComponent.img16Users.ItemImage
                                Case Else
                                    .Image = ImagingComponent.img16Folder.ItemImage
                            End Select
                            .Tag = Folder
                            ' The recent folder equal to CurrentDirectory is shown checked.
                            If Folder = CurrentDirectory Then
                                .Checked = True
                            End If
                            AddHandler .Click, AddressOf OnMnuRecentFoldersItemClick
                            mnuRecentDirectories.Items.Add(NewItem)
                        End With
                    End If
                Next
            Else
                Dim NewItem As New FendeTix.Components.Toolbar.MagnoBarItem
                NewItem.Caption = "(Empty)"
                NewItem.Enabled = False
                mnuRecentDirectories.Items.Add(NewItem)
            End If
        Catch ex As Exception
            Dim NewItem As New FendeTix.Components.Toolbar.MagnoBarItem
            NewItem.Caption = "(Empty)"
            NewItem.Enabled = False
            mnuRecentDirectories.Items.Add(NewItem)
        End Try
        ' The separator and the clear command are appended in every case, whether the list was
        ' filled, empty or failed.
        mnuRecentDirectories.Items.Add(mnuSep)
        mnuRecentDirectories.Items.Add(mnuClearRecentDirectories)
    End Sub
#End Region

End Class
