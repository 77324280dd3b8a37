#Region " Imports "

Imports FendeTix.DranoTro.RemoteAccess.Service
Imports FendeTix.DranoTro.RemoteAccess.Data
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.WebServicesLayer
Imports FendeTix.Components.Toolbar
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.Management
Imports FendeTix.DranoTro.Management.CurrentSession
Imports System.ApplicationException
Imports FendeTix.DranoTro.RemoteAccess
Imports FendeTix.DranoTro.Settings
Imports FendeTix.DranoTro.Settings.ModSettings
Imports System.Net
Imports TD.SandDock

Imports FendeTix.ColorScheme
Imports FendeTix.DranoTro.Management.modManagement
#End Region

Partial Public Class frmMain
    Inherits Form

    Public Function IsWorkOrderOpen(ByVal WoID As Integer) As Boolean
        For Each mc As DockControl In CenterDocumentContainer.Documents
            If TypeOf (mc.Controls(0)) Is ctrlWorkOrder Then
                Dim theControl As ctrlWorkOrder = mc.Controls(0)
                If theControl.CurrentWorkOrderID = WoID Then
                    Return True
                End If
            End If
        Next
        Return False
    End Function

    Public Sub PaintForm()
        pnlFenraNor.BackColor = Color_MainColor
        For Each mc As DockControl In CenterDocumentContainer.Documents
            If ActiveControl IsNot mc Then
                mc.BackColor = Color_MiddlePanel
            Else
                mc.BackColor = Color_SubColor
            End If
        Next

    End Sub

#Region " File Handling "

    Private Sub frmMain_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

    End Sub

    Private Sub btnEdit_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        Cursor.Current = Cursors.WaitCursor
        modForms.frmMain.Item_Open()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnAdd_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        WorkOrder_Add()
    End Sub

    'Prevent The Tab Key From Doing Anything:
    Protected Overrides Function ProcessTabKey(ByVal forward As Boolean) As Boolean

    End Function

#End Region

#Region " Window List Menu Item Clicked "

    Public Sub WindowListItem_Clicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim theItem As MagnoBarItem = sender
        If theItem IsNot Nothing Then CenterDocumentContainer.ActiveDocument = theItem.Tag
    End Sub

#End Region

#Region " Toolbar "

    Private Sub tlbar_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbar.ButtonClick
        Cursor.Current = Cursors.AppStarting : Application.DoEvents()

        'Handle Calling the Routines Based off of the Toolbar Button
        Select Case e.Button.Tag

#Region " Tag Handling "

            'Super Button
            Case "Log Off" : LogOff()

            Case "Search"
                Select Case e.Button.Pushed
                    Case False
                        mnuSearch.Checked = False
                        CurrentManagementMode = TheCurrentManagementMode.None

                    Case True
                        CurrentManagementMode = TheCurrentManagementMode.Search
                        mnuSearch.Checked = True
                        btnFolders.Pushed = False
                        mnuFolders.Checked = False

                End Select

                Application.DoEvents()

            Case "Folders"
                CurrentDirectoryCreatedFrom = TheCreatedFrom.None
                Select Case e.Button.Pushed
                    Case False
                        mnuFolders.Checked = False
                        CurrentManagementMode = TheCurrentManagementMode.None

                    Case True
                        CurrentManagementMode = TheCurrentManagementMode.Folder
                        mnuFolders.Checked = True
                        btnSearch.Pushed = False
                        mnuSearch.Checked = False
                End Select
                CurrentDirectoryCreatedFrom = TheCreatedFrom.UserTreeView

                Application.DoEvents()

            Case "Back" : GetBack()
            Case "Forward" : GetForward()
            Case "Up" : GetUp()
            Case "Remove" : If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then Item_Delete()
            Case "Cut" : If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then WorkOrder_Cut()
            Case "Copy" : If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then WorkOrder_Copy()
            Case "Paste" : If ClipBoard IsNot Nothing Then If CurrentDirectory <> Nothing Then WorkOrder_Paste(CurrentDirectory, True)
            Case "Refresh" : GetRefresh()

#End Region

#Region " Reports Handling "

            Case "Reports"
                Cursor.Current = Cursors.WaitCursor
                Dim frmReports As New ReportWizardDialog
                frmReports.ShowDialog()
                Cursor.Current = Cursors.Default

            Case "Statistics"
                Cursor.Current = Cursors.WaitCursor
                Dim frmReportStats As New ReportStatisticsWizard
                frmReportStats.Show()
                Cursor.Current = Cursors.Default

#End Region

#Region " Help Center "

            Case "Help Center" : DranoTro.Components.HelpCenter.ShowHelpCenter()

#End Region

        End Select

        'Set The Cursor Back To The Default Style:
        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " User Tree Handling "

    Private Sub lblRefresh_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        GetFolders()
    End Sub

    Private Sub btnDelete_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then Item_Delete()
    End Sub

#End Region

#Region " Tray Icon Handling "

    ''' <summary>
    ''' Executes A Clean Closure of the Application:
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub mnuExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shows the About UI.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub mnuAbout_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frmAbout As New frmAbout

        frmAbout.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuEnableToolbar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnableToolbar.Click
        Try
            If tlbar.Visible Then
                tlbar.Visible = False
                ModSettings.EnableToolbar = False
                mnuEnableToolbar.Checked = False
                SystemBar.Bands.Remove(tlbar)
            Else
                SystemBar.Bands.Add(tlbar)
                tlbar.Visible = True
                ModSettings.EnableToolbar = True
                mnuEnableToolbar.Checked = True
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region

#Region " Menu Item Handling "

    Private Sub mnuNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewWorkOrder.Click
        WorkOrder_Add()
    End Sub

    Private Sub mnuLogOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLogOff.Click
        LogOff()
    End Sub

    Private Sub mnuCut_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCut.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuCut.Enabled AndAlso CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
            WorkOrder_Cut()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuCopy.Enabled AndAlso CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then WorkOrder_Copy()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuPaste_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaste.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuPaste.Enabled AndAlso ClipBoard IsNot Nothing AndAlso CurrentDirectory <> Nothing Then WorkOrder_Paste(CurrentDirectory, True)

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        If mnuDelete.Enabled AndAlso CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then Item_Delete()

    End Sub

    Private Sub mnuSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSelectAll.Click
        SelectAll()
    End Sub

    Private Sub mnuDeSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDeSelectAll.Click
        DeSelectAll()
    End Sub

    Private Sub mnuOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.SettingsAllowed) Then
            Dim newSettings As New frmSettings
            newSettings.ShowDialog()
        Else
            Dim frmSecurity As New frmSecurityDialog
            frmSecurity.ShowDialog()
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        GetRefresh()
    End Sub

    Private Sub mnuEnableStatusbar_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuEnableStatusbar.Click
        Select Case pnlStat.Visible
            Case False
                pnlStat.Visible = True
                mnuEnableStatusbar.Checked = True
                ModSettings.EnableStatusBar = True

            Case True
                pnlStat.Visible = False
                mnuEnableStatusbar.Checked = False
                ModSettings.EnableStatusBar = False

        End Select
    End Sub

    Private Sub mnuUp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuUp.Click
        If mnuUp.Enabled Then GetUp()

    End Sub

    Private Sub mnuBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        If mnuBack.Enabled Then GetBack()
    End Sub

    Private Sub mnuForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuForward.Click
        If mnuForward.Enabled Then GetForward()
    End Sub

    Private Sub mnuOpenSelected_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenSelected.Click
        If mnuOpenSelected.Enabled Then

            'Set The Cursor To The Wait Cursor:
            Cursor.Current = Cursors.WaitCursor : Application.DoEvents()

            'Open The Item:
            modForms.frmMain.Item_Open()

            'Set The Cursor Back To The Default Style:
            Cursor.Current = Cursors.Default

        End If

    End Sub

    Private Sub mnuOpenSelectedAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenSelectedAs.Click
        If mnuOpenSelectedAs.Enabled Then

            'Set The Cursor To The Wait Cursor:
            Cursor.Current = Cursors.WaitCursor : Application.DoEvents()

            'Open The Item:
            Item_OpenAs()

            'Set The Cursor Back To The Default Style:
            Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuCopyToFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCopyToFolder.Click
        If mnuCopyToFolder.Enabled Then
            Application.DoEvents()
            If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then WorkOrder_CopyToFolder()
        End If
    End Sub

    Private Sub mnuMoveToFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuMoveToFolder.Click
        If mnuMoveToFolder.Enabled Then
            Application.DoEvents()
            If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then WorkOrder_MoveToFolder()
        End If
    End Sub

    Private Sub mnuSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        If mnuSave.Enabled AndAlso TypeOf (CenterDocumentContainer.ActiveDocument.Controls(0)) Is ctrlWorkOrder Then
            Dim currentDisplay As ctrlWorkOrder = CType(CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
            currentDisplay.Edit(True, True)
        End If
    End Sub

    Private Sub mnuSessionInformation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSessionInformation.Click
        Cursor.Current = Cursors.WaitCursor
        Dim frm As New frmSettings
        frm.tbMain.SelectedIndex = 1
        frm.ShowDialog()
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuSendToItemClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim thisItem As MagnoBarItem = sender
        If thisItem.Enabled Then
            If CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
                WorkOrder_SendTo(thisItem.Tag)
            End If
        End If
    End Sub

    Private Sub frmMain_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        PaintForm()
    End Sub

    Private Sub btnBack_Disposed(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

#End Region

#Region " Update Handling "

    Private Sub mnuCheckForUpdates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCheckForUpdates.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        'Let's Instantiate The WebService:
        Dim NewUpdateService As New frmUpdate
        If EnableProxy Then
            Dim Credentials As New NetworkCredential(Encryption.Decrypt(ModSettings.ProxySettings.Proxy_Username, modForms.AssemblyKey), _
                                                     Encryption.Decrypt(ModSettings.ProxySettings.Proxy_Password, modForms.AssemblyKey))
            Dim TheProxy As New WebProxy(ModSettings.ProxySettings.Proxy_Address, ModSettings.ProxySettings.Proxy_Port)
            TheProxy.Credentials = Credentials
            NewUpdateService.CurrentWebService.Proxy = TheProxy
        End If
        NewUpdateService.CurrentProductName = Application.ProductName
        NewUpdateService.CurrentProductVersion = Application.ProductVersion
        NewUpdateService.CurrentUpdateGUID = modForms.AssemblyGUID
        NewUpdateService.CurrentProductInstallationHistory = ModSettings.CurrentInstallationHistory
        Dim Result As DialogResult = NewUpdateService.ShowDialog()

        If Result = Windows.Forms.DialogResult.OK Then
            'Handle Launching The Updated Installer and Closing Down the Application:
            ModSettings.CurrentInstallationHistory.Add(NewUpdateService.CurrentProductUpdateName)
            Process.Start(NewUpdateService.CurrentDownloadPath)
            modForms.frmMain.Close()
        End If

        Cursor.Current = Cursors.Default

    End Sub

#End Region

#Region " Manage Modes "

    Private Sub mnuSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuSearch.Enabled Then
            Select Case mnuSearch.Checked
                Case True
                    CurrentManagementMode = TheCurrentManagementMode.None
                    mnuSearch.Checked = False
                    btnSearch.Pushed = False
                Case False
                    CurrentManagementMode = TheCurrentManagementMode.Search
                    mnuSearch.Checked = True
                    btnSearch.Pushed = True
                    btnFolders.Pushed = False
                    mnuFolders.Checked = False
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuFolders_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFolders.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        If mnuFolders.Enabled Then
            Select Case mnuFolders.Checked
                Case True
                    CurrentManagementMode = TheCurrentManagementMode.None
                    mnuFolders.Checked = False
                    btnFolders.Pushed = False
                Case False
                    CurrentManagementMode = TheCurrentManagementMode.Folder
                    mnuFolders.Checked = True
                    btnFolders.Pushed = True
                    btnSearch.Pushed = False
                    mnuSearch.Checked = False
            End Select
        End If
        Cursor.Current = Cursors.Default
    End Sub

#End Region

#Region " System Bar "

    Private Sub mnuCtxtExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxtExit.Click
        If mnuCtxtExit.Visible Then
            Me.Close()
        End If
    End Sub

    Private Sub frmMain_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        Select Case Me.Visible
            Case True
                mnuCtxtShowHideDT.Text = "Hide the DranoTro"
            Case Else
                mnuCtxtShowHideDT.Text = "Show the DranoTro"

        End Select

    End Sub

    Private Sub mnuCtxtShowHideDT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCtxtShowHideDT.Click
        If mnuCtxtShowHideDT.Enabled Then

            Select Case Me.Visible
                Case True : Me.Visible = False
                Case Else : Me.Visible = True
            End Select
        End If

    End Sub

#End Region

    Private Sub mnuWindow_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuWindow.DropDown
        RenderWindowList()
    End Sub

    Private Sub mnuCloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCloseAll.Click
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Try
            For Each mc As DockControl In CenterDocumentContainer.Documents
                If mc IsNot CenterDocument Then
                    If TypeOf (mc.Controls(0)) Is ctrlWorkOrder Then
                        Dim theDocument As ctrlWorkOrder = mc.Controls(0)
                        Select Case theDocument.CurrentMode
                            Case TheCurrentMode.Close : theDocument.Close()
                        End Select
                    ElseIf TypeOf (mc.Controls(0)) Is ctrlUser Then
                        Dim theDocument As ctrlUser = mc.Controls(0)
                        Select Case theDocument.CurrentMode
                            Case TheCurrentMode.Close : theDocument.Close()
                        End Select
                    ElseIf TypeOf (mc.Controls(0)) Is ctrlAsset Then
                        Dim theDocument As ctrlAsset = mc.Controls(0)
                        Select Case theDocument.CurrentMode
                            Case TheCurrentMode.Close : theDocument.Close()
                        End Select
                    ElseIf TypeOf (mc.Controls(0)) Is ctrlArticle Then
                        Dim theDocument As ctrlArticle = mc.Controls(0)
                        Select Case theDocument.CurrentMode
                            Case TheCurrentMode.Close : theDocument.Close()
                        End Select
                    End If
                End If
            Next
        Catch theException As Exception

        End Try
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProperties.Click
        'Let's Open the Updated / Incorporated Form:
        ViewProperties(Nothing)
    End Sub

    Public Sub OnFrmPropertiesClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WindowList_Properties.Remove(sender)
    End Sub

    Public Sub OnFrmDetailsClose(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WindowList_WorkOrderDetails.Remove(sender)
    End Sub

    Public Sub OnMnuArrangeByItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Dim theItem As MagnoBarItem = sender
        If sender IsNot Nothing Then
            If theItem.Checked Then
                CenterListViewPanel.lstMain.Sorting = SortOrder.None
            Else
                If TypeOf (theItem.Tag) Is ColumnHeader Then
                    Dim theColumn As ColumnHeader = theItem.Tag
                    Group_By(theColumn.Text)
                Else
                    Group_SetValue("")
                    DoGroup()
                End If
            End If
        End If

        Cursor.Current = Cursors.Default
    End Sub

    Public Sub OnMnuRecentFoldersItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        Application.DoEvents()

        SetCurrentDirectory(CType(sender, MagnoBarItem).Tag)

        Cursor.Current = Cursors.Default

    End Sub

    Private Sub mnuSecurityRestrictions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSecurityRestrictions.Click
    End Sub

    Private Sub mnuIdentification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuIdentification.Click
        Cursor.Current = Cursors.WaitCursor
        Me.Refresh()

        'First Let's Instantiate our Form:
        Dim frmIdent As New frmIdentification
        frmIdent.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

#Region " Notifaction Icon "

    Private Sub notificationIcon_BalloonClick(ByVal sender As System.Object) Handles notificationIcon.BalloonClick
        Try
            If modCurrentSession.CurrentNotification IsNot Nothing AndAlso modCurrentSession.CurrentNotification(0) IsNot Nothing Then
                Select Case modCurrentSession.CurrentNotification(0)
                    Case "Notification"
                        Cursor.Current = Cursors.WaitCursor
                        Dim theForm As New frmClientProperties(modCurrentSession.CurrentNotification(3))
                        theForm.ShowDialog()
                        Cursor.Current = Cursors.Default
                    Case "Update"
                        'Let's Instantiate The WebService:
                        Cursor.Current = Cursors.WaitCursor
                        Dim NewUpdateService As New frmUpdate
                        NewUpdateService.CurrentWebService = Services.DraderelService
                        NewUpdateService.CurrentProductName = Application.ProductName
                        NewUpdateService.CurrentProductVersion = Application.ProductVersion
                        NewUpdateService.CurrentUpdateGUID = modForms.AssemblyGUID
                        NewUpdateService.CurrentProductInstallationHistory = ModSettings.CurrentInstallationHistory
                        Dim Result As DialogResult = NewUpdateService.ShowDialog()

                        If Result = Windows.Forms.DialogResult.OK Then
                            'Handle Launching The Updated Installer and Closing Down the Application:
                            ModSettings.CurrentInstallationHistory = NewUpdateService.CurrentProductInstallationHistory
                            Process.Start(NewUpdateService.CurrentDownloadPath)
                            modForms.frmMain.Close()
                        End If

                        Cursor.Current = Cursors.Default
                End Select
            End If
        Catch ex As Exception
            Cursor.Current = Cursors.Default
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region " FenraNor "

    Private Sub mnuWebInterface_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWebClient.Click
        'Navigate to the proper URL:
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        'Use the Port Number of the Application's Web Client:
        Process.Start("http://" & modCurrentSession.CurrentHost & ":" & CStr(modService.Server_GetWebClientPort()) & "/Home.aspx")
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuFenraNorOnline_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFenraNorOnline.Click
        'Navigate to the proper URL:
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
        Process.Start("http://vendor.example/")
        Cursor.Current = Cursors.Default
    End Sub

#End Region

    Private Sub frmMain_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
    End Sub

    Private Sub mnuCurrentConnections_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCurrentConnections.Click
        Cursor.Current = Cursors.WaitCursor
        Me.Refresh()

        Dim frmCurrentConnections As New frmClientManager
        frmCurrentConnections.ShowDialog()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub mnuOpenSelected_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenSelected.DropDown

    End Sub

    Private Sub mnuOpenSelectedUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenSelectedUser.Click
        If mnuOpenSelectedUser.Enabled Then
            'Set The Cursor To The Wait Cursor:
            Cursor.Current = Cursors.WaitCursor : Application.DoEvents()

            'Open The Item:
            modForms.frmMain.Item_Open()

            'Set The Cursor Back To The Default Style:
            Cursor.Current = Cursors.Default

        End If
    End Sub

    Private Sub mnuNewUser_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuNewUser.Click
        If mnuNewUser.Enabled Then

            'Set The Cursor To The Wait Cursor:
            Cursor.Current = Cursors.WaitCursor : Application.DoEvents()

            'Add the New User:
            User_Add()

            'Set The Cursor Back To The Default Style:
            Cursor.Current = Cursors.Default


        End If
    End Sub

    Private Sub mnuOpenSelectedUserAs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOpenSelectedUserAs.Click
        If mnuOpenSelectedUserAs.Enabled Then
            'Set The Cursor To The Wait Cursor:
            Cursor.Current = Cursors.WaitCursor : Application.DoEvents()

            'Open The Item:
            Item_OpenAs()

            'Set The Cursor Back To The Default Style:
            Cursor.Current = Cursors.Default

        End If
    End Sub

End Class
