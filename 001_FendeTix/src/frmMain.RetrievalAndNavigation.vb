' Fetches folder trees and folder contents for the main window and shows them, and keeps its
' navigation state. The Get* methods mark the window busy, disable features and start one worker
' thread, held in GetWorkOrdersThread, which loads data off the UI thread and hands rendering back
' through Invoke. RenderPostRetrievalOperations is the closing step: it updates the back/forward
' history and the recent-folder list, recomputes totals, and re-enables the toolbar. It also
' clears GetWorkOrdersThread and CurrentIsProcessing so the next load can start. GetBack,
' GetForward and GetUp navigate through SetCurrentDirectory, and CurrentBackOrForward decides
' whether the forward list survives. A separate dashboard thread counts recently submitted work
' orders.
Imports System.Threading
Imports System.Web

Imports FendeTix.DranoTro.Management.CurrentSession.modCurrentSession

Imports System.Drawing.Printing
Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.RemoteAccess
Imports FendeTix.DranoTro.RemoteAccess.Service.modService

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the Window menu from the open center documents: a Close All item, a separator, then
    ''' up to ten document entries with the active document first and checked.
    ''' </summary>
    Public Sub RenderWindowList()

        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' WindowList_Menu still holds documents from the last render, so any that have since left
        ' the container are disposed here before the list is rebuilt.
        For Each Document As TD.SandDock.DockControl In WindowList_Menu
            If CenterDocumentContainer.Documents.Contains(Document) = False Then
                Document.Dispose()
            End If
        Next

        mnuWindow.Items.Clear()
        WindowList_Menu.Clear()

        With mnuWindow
            .Items.Add(mnuCloseAll)
            .Items.Add(mnuSep)

            ' Documents are added in container order, and the IndexOf check keeps each one in the
            ' list only once.
            For Each XDocument As TD.SandDock.DockControl In CenterDocumentContainer.Documents
                If WindowList_Menu.IndexOf(XDocument) = -1 Then
                    WindowList_Menu.Add(XDocument)
                End If
            Next

            ' Moving the active document to index 0 makes it the first, checked entry. If there is
            ' no active document, a Nothing entry lands at 0 and is skipped below, because
            ' Array.IndexOf on Documents returns -1 for it.
            WindowList_Menu.Remove(CenterDocumentContainer.ActiveDocument)
            WindowList_Menu.Insert(0, CenterDocumentContainer.ActiveDocument)

            For Each cDocument As TD.SandDock.DockControl In WindowList_Menu
                ' Only list positions 0 to 9 get menu items, so the menu shows at most ten
                ' documents, captioned 1 to 10.
                If WindowList_Menu.IndexOf(cDocument) < 10 Then
                    If Array.IndexOf(CenterDocumentContainer.Documents, cDocument) > -1 Then
                        Dim ListItem As New MagnoBarItem
                        ' The Alt+Q shortcut goes to the first document in the container's own
                        ' order, which need not be the active, checked entry at list position 0.
                        If Array.IndexOf(CenterDocumentContainer.Documents, cDocument) = 0 Then
                            ListItem.Shortcut = Keys.Alt Or Keys.Q
                        End If
                        If TypeOf cDocument.Controls(0) Is ctrlWorkOrder Then
                            ' Work order documents with a non-blank summary get it appended. For
                            ' example, the document at position 1 titled "WO 17" with summary
                            ' "Printer" becomes "&2 WO 17:  Printer".
                            If CType(cDocument.Controls(0), ctrlWorkOrder).txtSummary.Text.Trim.Length > 0 Then
                                ListItem.Caption = "&" & WindowList_Menu.IndexOf(cDocument) + 1 & " " & cDocument.Text & ":  " & CType(cDocument.Controls(0), ctrlWorkOrder).txtSummary.Text
                            Else
                                ListItem.Caption = "&" & WindowList_Menu.IndexOf(cDocument) + 1 & " " & cDocument.Text
                            End If
                        Else
                            ListItem.Caption = "&" & WindowList_Menu.IndexOf(cDocument) + 1 & " " & cDocument.Text
                        End If

                        If WindowList_Menu.IndexOf(cDocument) = 0 Then ListItem.Checked = True
                        ' The click handler reads the target document back from Tag.
                        ListItem.Tag = cDocument
                        AddHandler ListItem.Click, AddressOf WindowListItem_Clicked

                        .Items.Add(ListItem)

                    End If
                End If
            Next
        End With

        Windows.Forms.Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Runs once a retrieval ends, or is aborted, to bring history, menus, status and enabled state
    ''' in line with CurrentDirectory.
    ''' </summary>
    Public Sub RenderPostRetrievalOperations()


        ' The back list ends with the current directory, and a directory is pushed only if it
        ' differs from the last entry. For example, Back = [A, B] and current B adds nothing,
        ' while current C gives [A, B, C].
        If Directories_Back.Count > 0 Then
            If Not Directories_Back(Directories_Back.Count - 1) = CurrentDirectory Then
                Directories_Back.Add(CurrentDirectory)
            End If
        Else
            Directories_Back.Add(CurrentDirectory)
        End If

        ' A fresh navigation discards the forward history. GetBack and GetForward set
        ' CurrentBackOrForward first so that their own loads keep it.
        If Not CurrentBackOrForward = True Then
            Directories_Forward.Clear()
        End If

        SelectNode(FormatPath(CurrentDirectory), pnlFenraNor.lstFolders)

        pnlPath.Text = CurrentDirectory

        ' The recent folder list is most-recent-first: a folder already present is moved to the
        ' front rather than added twice.
        If WindowList_RecentFolders.IndexOf(CurrentDirectory) = -1 Then
            WindowList_RecentFolders.Insert(0, CurrentDirectory)
        Else
            WindowList_RecentFolders.Remove(CurrentDirectory)
            WindowList_RecentFolders.Insert(0, CurrentDirectory)
        End If

        RenderRecentFoldersMenu()

        CurrentDirectoryCreatedFrom = TheCreatedFrom.BrowserView

        DetermineObjectCount()
        RenderDetails()
        CheckFeatures()

        ' Clearing the thread reference tells the next Get* call that no load is running, so it
        ' starts a new thread instead of aborting this one.
        GetWorkOrdersThread = Nothing
        CurrentBackOrForward = False

        pnlFenraNor.EnablePanels()

        CenterDocument.Text = GetDirectoryName(CurrentDirectory)

        DoGroup()
        System.Windows.Forms.Application.DoEvents()

        TaskBarProgressController.SetNone(Me.Handle)
        ' The taskbar jump list is refreshed with the recent items and folders after every
        ' retrieval.
        TaskBarProgressController.EnableDesktopClientJumpList(Me.Handle, FendeTix.DranoTro.Management.RecentItems.ModRecentItems.GetRecentItems(), FendeTix.DranoTro.Management.RecentItems.ModRecentItems.GetRecentFolders())

        mnuRefresh.Enabled = True
        tlbar.Enabled = True

        CurrentIsProcessing = False

        ' A pending startup command is processed at most once, because it is blanked right after.
        FendeTix.DranoTro.Forms.modForms.ProcessStartupCommand(StartupCommand)
        StartupCommand = ""

        ' The status panel is hidden when the folder request succeeded, and otherwise shows the
        ' message ErrorGenerator derives from the response code.
        If CurrentFolderHeader.Folder_RequestResponse = TheRequestResponse.[True] Then
            Me.pnlStatus.PanelMode = TheStatusRenderMode.None
            Me.pnlStatus.Hide()
        Else
            Me.pnlStatus.PanelErrorMessage = ErrorGenerator(CurrentFolderHeader.Folder_RequestResponse)
            Me.pnlStatus.PanelMode = TheStatusRenderMode.Error
        End If

    End Sub

    ''' <summary>
    ''' thread_Dashboard doubles as a busy flag: while it is set, further calls do nothing, and
    ''' RenderDashboard clears it on the UI thread.
    ''' </summary>
    Public Sub GetDashboardData()

        If thread_Dashboard Is Nothing Then

            pnlFenraNor.pnlDashboard.Visible = True
            pnlFenraNor.lnkDashboardData.Enabled = False
            pnlFenraNor.picDashboardAnimation.Visible = True
            thread_Dashboard = New Thread(AddressOf thread_GetDashboardData)
            thread_Dashboard.Priority = ThreadPriority.Highest
            thread_Dashboard.Start()

        End If

    End Sub

    ''' <summary>
    ''' Runs on the dashboard thread. It counts work orders under "\Work Orders", including
    ''' subfolders, that were submitted since the date GenerateRecentDate returns, then hands the
    ''' count to RenderDashboard on the UI thread.
    ''' </summary>
    Public Sub thread_GetDashboardData()

        Dim xCollection As Integer

        ' CurrentWindowClosed is checked again before each remote call and before Invoke, so a
        ' window closed mid-query gets no call marshalled to it.
        If CurrentWindowClosed = False Then

            Dim xCriteria As New DranoTro.Components.Search
            xCriteria.Search_Folder = "\Work Orders"
            xCriteria.Search_Criteria = "rec-submitted:" & FormatDateTime(pnlFenraNor.MagnoSearchPanel.GenerateRecentDate, DateFormat.ShortDate)
            xCriteria.Search_SubFolders = True
            xCriteria.Search_ExactMatch = False

            If CurrentWindowClosed = False Then xCollection = FolderManagement.Folder_DashboardRecentItems(CurrentUser.User_Name, CurrentUser.User_Password, xCriteria, Nothing, FendeTix.DranoTro.Forms.modForms.frmMain.GenerateListViewFieldNames(TheObjectType.WorkOrder))

            If Not FendeTix.DranoTro.Forms.modForms.frmMain Is Nothing Then
                If Not FendeTix.DranoTro.Forms.modForms.frmMain.IsDisposed Then
                    If CurrentWindowClosed = False Then
                        Me.Invoke(New del_RenderDashboard(AddressOf RenderDashboard), xCollection)
                    End If
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' A positive count enables the link with the count in its text, and zero or less disables it.
    ''' In both cases the dashboard panel is hidden and the thread slot is freed.
    ''' </summary>
    Public Sub RenderDashboard(ByVal RecentItemsCount As Integer)

        If RecentItemsCount > 0 Then
            pnlFenraNor.lnkDashboardData.LinkText = RecentItemsCount.ToString & " recently submited item(s)"
            pnlFenraNor.lnkDashboardData.Enabled = True
            pnlFenraNor.pnlDashboard.Visible = False
        Else
            pnlFenraNor.lnkDashboardData.LinkText = "No recently submited items"
            pnlFenraNor.lnkDashboardData.Enabled = False
            pnlFenraNor.pnlDashboard.Visible = False
        End If
        thread_Dashboard = Nothing

    End Sub

    ''' <summary>
    ''' Returns the last backslash-separated segment of a path, for example "\Work Orders\Open"
    ''' gives "Open". Nothing or an empty string gives "", and so does a path ending in a backslash.
    ''' </summary>
    Public Function GetDirectoryName(ByVal Directory As String) As String

        Try
            If Directory <> Nothing Then
                Dim xDirectories() As String = Directory.Split("\"c)
                Return xDirectories(xDirectories.Length - 1)
            Else
                Return ""
            End If
        Catch ex As Exception
            Return ""
        End Try

    End Function

    Public Sub RenderDetails()

        xRenderDetails()

    End Sub

    ''' <summary>
    ''' Totals the Charge and Hours columns of work order rows, either the selected rows or, with
    ''' nothing selected, every row, and writes them to the status panels.
    ''' GenerateListViewFieldIndex gives -1 for a column the current view lacks.
    ''' </summary>
    Private Sub xRenderDetails()

        Try
            If Not IsOperating Then

                Dim xCharge As Integer = GenerateListViewFieldIndex("Charge")
                Dim xHours As Integer = GenerateListViewFieldIndex("Hours")

                Dim xTotal_Work_Order_Charge As Double
                Dim xTotal_Work_Order_Hours As Double
                Dim xTitle As String
                Dim xType As String
                Dim xCount As Integer
                Thread.Sleep(250)

                Select Case FendeTix.DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems.Count
                    Case Is > 0

                        ' Totals are gathered only in WorkOrders, RosettaStone and Search folders.
                        ' In other folder types both stay 0, so the panels show zero currency and
                        ' "0 Hr(s)".
                        If CurrentFolderType = TheFolderType.WorkOrders Or CurrentFolderType = TheFolderType.RosettaStone Or CurrentFolderType = TheFolderType.Search Then

                            For Each ListView As ListViewItem In FendeTix.DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain.SelectedItems
                                If TypeOf ListView.Tag Is String Then
                                    If ListView.Tag = "Work Order" Then
                                        If xCharge <> -1 Or xHours <> -1 Then
                                            Dim xCostCharge = If(xCharge <> -1, ListView.SubItems(xCharge).Text, "")
                                            Dim xHoursCharge = If(xHours <> -1, ListView.SubItems(xHours).Text, "")

                                            ' Cells that are not numeric are skipped, not counted
                                            ' as zero errors. For example, charges "12.50", "n/a"
                                            ' and "7.50" total 20.
                                            If IsNumeric(xCostCharge) Then xTotal_Work_Order_Charge += xCostCharge
                                            If IsNumeric(xHoursCharge) Then xTotal_Work_Order_Hours += xHoursCharge
                                        End If
                                        xCount += 1
                                    End If
                                End If
                            Next

                        End If

                        xTitle = "Selection Details"
                        xType = " Selected Work Order(s)"

                    Case 0

                        If CurrentFolderType = TheFolderType.WorkOrders Or CurrentFolderType = TheFolderType.RosettaStone Or CurrentFolderType = TheFolderType.Search Then

                            For Each ListView As ListViewItem In FendeTix.DranoTro.Forms.modForms.frmMain.CenterListViewPanel.lstMain.Items
                                ' An exception for one row is caught here, so that row adds
                                ' nothing and the remaining rows are still totalled.
                                Try
                                    If TypeOf ListView.Tag Is String Then

                                        If ListView.Tag = "Work Order" Then

                                            If xCharge <> -1 Or xHours <> -1 Then


                                                Dim xCostCharge = ListView.SubItems(xCharge).Text
                                                Dim xHoursCharge = ListView.SubItems(xHours).Text

                                                If IsNumeric(xCostCharge) Then xTotal_Work_Order_Charge += xCostCharge
                                                If IsNumeric(xHoursCharge) Then xTotal_Work_Order_Hours += xHoursCharge

                                            End If

                                            xCount += 1

                                        End If

                                    End If
                                Catch ex As Exception

                                End Try
                            Next

                        End If

                        xTitle = "Details for Current View"
                        xType = " Work Order(s)"

                End Select


                ' The charge is formatted with the current culture's currency format, while hours
                ' are shown as a plain number followed by " Hr(s)".
                pnlTotalCharge.Text = Format(xTotal_Work_Order_Charge, "currency")
                pnlTotalHours.Text = xTotal_Work_Order_Hours & " Hr(s)"

            End If

        Catch ex As Exception

        End Try
        Application.DoEvents()


    End Sub

    ''' <summary>
    ''' Starts the first load of the session. It clears back/forward history and starts
    ''' xGetInitialSystem on a worker thread when no load is running.
    ''' </summary>
    Public Sub GetInitialSystem()

        TaskBarProgressController.SetIntermediate(Me.Handle)

        CurrentIsProcessing = True
        DisableFeaturesExtended(True, True)
        Me.pnlStatus.PanelMode = TheStatusRenderMode.Progress
        CenterDocumentContainer.ActiveDocument = CenterDocument
        Application.DoEvents()
        Directories_Back.Clear()
        Directories_Forward.Clear()
        CurrentDirectoryCreatedFrom = TheCreatedFrom.RootSearch
        mnuRefresh.Enabled = False

        Application.DoEvents()

        Try
            If GetWorkOrdersThread Is Nothing Then

                CenterListViewPanel.lstMain.Items.Clear()
                CenterListViewPanel.lstMain.ListViewItemSorter = Nothing

                GetWorkOrdersThread = New Thread(AddressOf xGetInitialSystem)
                GetWorkOrdersThread.Start()

            Else
                ' When a load is already running, it is aborted and GetItemsNow reloads the
                ' current directory's contents, not the startup folder.
                GetWorkOrdersThread.Abort()
                GetWorkOrdersThread = Nothing
                GetItemsNow()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reloads the current directory's contents on a worker thread. If a load is running, it aborts
    ''' it, clears the slot and calls itself again, and the second call then takes the start branch.
    ''' </summary>
    Public Sub GetItemsNow()

        TaskBarProgressController.SetIntermediate(Me.Handle)

        CurrentIsProcessing = True
        DisableFeaturesExtended(False, True)

        mnuRefresh.Enabled = False


        Try
            If GetWorkOrdersThread Is Nothing Then

                CenterListViewPanel.lstMain.Items.Clear()
                CenterListViewPanel.lstMain.ListViewItemSorter = Nothing

                GetWorkOrdersThread = New Thread(AddressOf xGetItems)
                GetWorkOrdersThread.Start()
            Else
                GetWorkOrdersThread.Abort()
                GetWorkOrdersThread = Nothing
                GetItemsNow()
            End If
        Catch ex As Exception
            GetWorkOrdersThread.Abort()
            GetWorkOrdersThread = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' After a Yes confirmation, it replaces the saved column widths for the current folder type
    ''' with the defaults from a new Settings instance and reloads so they take effect.
    ''' </summary>
    Public Sub ResetColumns()

        Application.DoEvents()
        Windows.Forms.Cursor.Current = Cursors.WaitCursor

        Dim xListWidths As String()
        Dim xResult As Windows.Forms.DialogResult = MessageBox.Show("Are you sure you wish to use the default view settings?", Application.ProductName, MessageBoxButtons.YesNo)

        If xResult = Windows.Forms.DialogResult.Yes Then

            Select Case FendeTix.DranoTro.Forms.modForms.frmMain.CurrentFolderType
                Case TheFolderType.Company
                    xListWidths = New DranoTro.Components.Settings().xColumnWidths_CompaniesColumns
                Case TheFolderType.WorkOrders
                    xListWidths = New DranoTro.Components.Settings().xColumnWidths_WorkOrders
                Case TheFolderType.Asset
                    xListWidths = New DranoTro.Components.Settings().xColumnWidths_AssetColumns
                Case TheFolderType.KnowledgeBase
                    xListWidths = New DranoTro.Components.Settings().xColumnWidths_ArticleColumns
                Case TheFolderType.Users
                    xListWidths = New DranoTro.Components.Settings().xColumnWidths_UsersColumns
                ' RosettaStone folders read and store the work order widths. Folder types not
                ' listed here, such as Search, leave xListWidths as Nothing and no setting is
                ' written.
                Case TheFolderType.RosettaStone
                    xListWidths = New DranoTro.Components.Settings().xColumnWidths_WorkOrders
            End Select

            Select Case FendeTix.DranoTro.Forms.modForms.frmMain.CurrentFolderType
                Case TheFolderType.Company
                    FendeTix.DranoTro.Settings.ModSettings.ColumnWidths_CompaniesColumns = xListWidths
                Case TheFolderType.KnowledgeBase
                    FendeTix.DranoTro.Settings.ModSettings.ColumnWidths_ArticleColumns = xListWidths
                Case TheFolderType.WorkOrders
                    FendeTix.DranoTro.Settings.ModSettings.ColumnWidths_WorkOrders = xListWidths
                Case TheFolderType.Asset
                    FendeTix.DranoTro.Settings.ModSettings.ColumnWidths_AssetColumns = xListWidths
                Case TheFolderType.Users
                    FendeTix.DranoTro.Settings.ModSettings.ColumnWidths_UsersColumns = xListWidths
                Case TheFolderType.RosettaStone
                    FendeTix.DranoTro.Settings.ModSettings.ColumnWidths_WorkOrders = xListWidths
            End Select

            GetItemsNow()

            Windows.Forms.Cursor.Current = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Stops the current load. The web service call is aborted only when a load thread exists, and
    ''' the post-retrieval step then restores the UI either way.
    ''' </summary>
    Public Sub Abort()
        CurrentIsProcessing = False

        If Not GetWorkOrdersThread Is Nothing Then
            WebServicesLayer.Services.Service.Abort()
        End If

        RenderPostRetrievalOperations()
    End Sub

    ''' <summary>
    ''' The tree is emptied on the UI thread at once, while xGetFolders fetches the new tree in the
    ''' background.
    ''' </summary>
    Public Sub GetFolders()
        pnlFenraNor.lstFolders.Nodes.Clear()

        Dim CurrentThread As New Thread(AddressOf xGetFolders)
        CurrentThread.Start()
    End Sub

    ''' <summary>
    ''' Reloads both the folder tree and the items of CurrentFolderHeader.Folder_Path, falling back
    ''' to "\Work Orders" when there is no current directory, and clears history as on first load.
    ''' </summary>
    Public Sub GetRefresh()

        TaskBarProgressController.SetIntermediate(Me.Handle)

        CurrentIsProcessing = True
        DisableFeaturesExtended(True, True)

        If CurrentDirectory = Nothing Then CurrentFolderHeader.Folder_Path = "\Work Orders"
        Me.pnlStatus.PanelMode = TheStatusRenderMode.Progress
        CenterDocumentContainer.ActiveDocument = CenterDocument
        Application.DoEvents()
        Directories_Back.Clear()
        Directories_Forward.Clear()
        CurrentDirectoryCreatedFrom = TheCreatedFrom.RootSearch
        mnuRefresh.Enabled = False

        Application.DoEvents()
        Try
            If GetWorkOrdersThread Is Nothing Then

                CenterListViewPanel.lstMain.Items.Clear()
                CenterListViewPanel.lstMain.ListViewItemSorter = Nothing

                If CurrentWindowClosed = False Then
                    GetWorkOrdersThread = New Thread(AddressOf GetRefresh_Thread)
                    GetWorkOrdersThread.Start()
                End If

            Else
                GetWorkOrdersThread.Abort()
                GetWorkOrdersThread = Nothing
                GetItemsNow()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs on the load thread. Tree clearing and folder rendering are marshalled to the UI thread
    ''' with Invoke, and System_GetInitialCollection returns folders at index 0 and items at index
    ''' 1.
    ''' </summary>
    Public Sub GetRefresh_Thread()

        If CurrentWindowClosed = False Then
            Me.Invoke(New delegate_ClearFolderNodes(AddressOf ClearFolderNodes))

            CheckFeatures()
            RenderColumns(CurrentFolderHeader.Folder_Type)

            If CurrentWindowClosed = False Then
                Dim xResults As Object() = System_GetInitialCollection(CurrentFolderHeader.Folder_Path)
                If xResults IsNot Nothing Then
                    CurrentCollection_Folders = xResults(0)

                    If CurrentWindowClosed = False Then
                        Me.Invoke(New del_RenderFolders(AddressOf RenderFolders), CurrentCollection_Folders, pnlFenraNor.lstFolders.Nodes)
                        RenderItems(xResults(1), True)
                    End If

                    Exit Sub
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Back moves the current entry, the last in Directories_Back, onto the forward list and
    ''' navigates to the new last entry. For example, Back [A, B, C] becomes [A, B] with Forward
    ''' [C], and B is loaded. It needs at least two entries because the last one is the current
    ''' directory.
    ''' </summary>
    Public Sub GetBack()
        CurrentBackOrForward = True

        Try
            If Directories_Back.Count > 1 Then

                Directories_Forward.Add(Directories_Back(Directories_Back.Count - 1))
                Directories_Back.RemoveAt(Directories_Back.Count - 1)

                FendeTix.DranoTro.Forms.modForms.frmMain.SetCurrentDirectory(Directories_Back(Directories_Back.Count - 1))
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Forward navigates to the most recently backed-out directory and pops it, and the
    ''' post-retrieval step pushes it back onto Directories_Back.
    ''' </summary>
    Public Sub GetForward()
        CurrentBackOrForward = True

        Try
            If Directories_Forward.Count > 0 Then

                FendeTix.DranoTro.Forms.modForms.frmMain.SetCurrentDirectory(Directories_Forward(Directories_Forward.Count - 1))
                Directories_Forward.RemoveAt(Directories_Forward.Count - 1)

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' "\Work Orders" is treated as the top, so Up does nothing there.
    ''' </summary>
    Public Sub GetUp()


        If CurrentDirectory <> "\Work Orders" Then
            CurrentDirectoryCreatedFrom = TheCreatedFrom.RootSearch
            SetCurrentDirectory(CurrentDirectoryParent)
        End If

    End Sub

    ''' <summary>
    ''' Runs on the load thread for the first load. It opens "\Work Orders", or the folder path
    ''' passed as a startup command, and may launch an update check.
    ''' </summary>
    Private Sub xGetInitialSystem()

        If CurrentWindowClosed = False Then


            Me.Invoke(New delegate_ClearFolderNodes(AddressOf ClearFolderNodes))
            CheckFeatures()
            RenderColumns(TheFolderType.WorkOrders)

            Dim xStartupInfo As String = "\Work Orders"
            ' Only a startup command containing a backslash is taken as a folder path. Quotes are
            ' stripped from it and the command is consumed, so the post-retrieval step does not
            ' process it again.
            If StartupCommand <> "" Then
                If StartupCommand.Contains("\") Then
                    xStartupInfo = StartupCommand
                    If xStartupInfo.Contains(ControlChars.Quote) Then xStartupInfo = xStartupInfo.Replace(ControlChars.Quote, "")
                    StartupCommand = ""
                End If
            End If

            If CurrentWindowClosed = False Then
                Dim xResults As Object() = System_GetInitialCollection(xStartupInfo)
                If xResults IsNot Nothing Then

                    CurrentCollection_Folders = xResults(0)
                    If CurrentWindowClosed = False Then
                        Me.Invoke(New del_RenderFolders(AddressOf RenderFolders), CurrentCollection_Folders, pnlFenraNor.lstFolders.Nodes)
                        RenderItems(xResults(1), True)
                    End If

                End If

                ' With automatic checks on, the ThisTime flag alternates on each call: when True,
                ' it checks and sets it False, and when False, it only sets it True. So updates
                ' are checked on every other initial load.
                If FendeTix.DranoTro.Settings.ModSettings.Settings_CheckForUpdatesAutomatically = True Then
                    If FendeTix.DranoTro.Settings.ModSettings.Settings_CheckForUpdatesThisTime = True Then
                        FendeTix.DranoTro.Settings.ModSettings.Settings_CheckForUpdatesThisTime = False
                        Dim xThreadForUpdates As New Thread(AddressOf CheckForUpdates)
                        xThreadForUpdates.Priority = ThreadPriority.Lowest
                        xThreadForUpdates.Start()
                    Else
                        FendeTix.DranoTro.Settings.ModSettings.Settings_CheckForUpdatesThisTime = True
                    End If
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Runs on a low-priority thread and, when an update is found, asks the UI thread to prompt the
    ''' user. The parameterless del_DetermineObjectCount delegate type carries the call.
    ''' </summary>
    Public Sub CheckForUpdates()

        Dim xCheckForUpdates As New DranoTro.Components.CheckForUpdates
        With xCheckForUpdates
            .CurrentProductName = Application.ProductName
            .CurrentProductVersion = Application.ProductVersion
            .CurrentUpdateGUID = FendeTix.DranoTro.Forms.modForms.AssemblyGUID
            .CurrentProductInstallationHistory = FendeTix.DranoTro.Settings.ModSettings.CurrentInstallationHistory
        End With

        If xCheckForUpdates.CheckForUpdatesFound = True Then
            If CurrentWindowClosed = False Then
                Me.Invoke(New del_DetermineObjectCount(AddressOf CheckForUpdates_Notify))
            End If
        End If
        xCheckForUpdates = Nothing


    End Sub

    ''' <summary>
    ''' Hides the tip window so it does not cover the prompt. On Yes, a new checker opens the update
    ''' window and is given ExitApplication as its callback.
    ''' </summary>
    Public Sub CheckForUpdates_Notify()

        If Not FendeTix.DranoTro.Forms.modForms.frmTipOfTheDay Is Nothing Then
            FendeTix.DranoTro.Forms.modForms.frmTipOfTheDay.Hide()
        End If

        If MessageBox.Show("A new update was found for the " & Application.ProductName.ToString & ". Would you like to download it now?", Application.ProductName.ToString, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk) = Windows.Forms.DialogResult.Yes Then

            Dim xCheckForUpdates As New DranoTro.Components.CheckForUpdates
            With xCheckForUpdates
                .CurrentProductName = Application.ProductName
                .CurrentProductVersion = Application.ProductVersion
                .CurrentUpdateGUID = FendeTix.DranoTro.Forms.modForms.AssemblyGUID
                .CurrentProductInstallationHistory = FendeTix.DranoTro.Settings.ModSettings.CurrentInstallationHistory
                .InvokeUpdateWindow(False, AddressOf ExitApplication)
            End With

        End If

    End Sub

    ''' <summary>
    ''' Runs on the load thread and fills the list with CurrentDirectory's contents, using the field
    ''' names that match the current columns.
    ''' </summary>
    Private Sub xGetItems()

        RenderColumns()
        RenderItems(Folders_GetFolderContentsList(CurrentDirectory, GenerateListViewFieldNames()), False)

    End Sub

    Public Sub ClearFolderNodes()
        ' With a folder selected, Mono's Clear selects each folder left in turn, and each selection
        ' would start loading that folder and abort the load before it in mid-call (a log-on again
        ' and View > Refresh clear the tree): the aborted calls keep the client's connections to
        ' the server, and its next calls wait for one.
        pnlFenraNor.lstFolders.SelectedNode = Nothing
        pnlFenraNor.lstFolders.Nodes.Clear()
    End Sub

    ''' <summary>
    ''' Runs on its own thread: the tree is fetched first, then cleared and rendered on the UI
    ''' thread in one sequence of Invoke calls.
    ''' </summary>
    Private Sub xGetFolders()
        Dim xResults As Object() = Folders_GetFolderTreeView(True)

        Me.Invoke(New MethodInvoker(AddressOf PrepareFolderNodes))
        Me.Invoke(New del_RenderFolders(AddressOf RenderFolders), xResults, pnlFenraNor.lstFolders.Nodes)
        Windows.Forms.Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clearing again just before rendering leaves the tree holding only the fetched result, with
    ''' the 24-pixel image list attached.
    ''' </summary>
    Private Sub PrepareFolderNodes()
        pnlFenraNor.lstFolders.Nodes.Clear()
        pnlFenraNor.lstFolders.ImageList = lstImages24
    End Sub

End Class
