' Handles the main user control's side panels: enabling and showing them, navigating and moving
' items through the folder tree, and filling fields of the work order or user being edited from
' popup browsers and dialogs. Most handlers pass control to the main form reached through
' DranoTro.Forms.modForms.frmMain, which does the opening, deleting, cutting and pasting. The work
' order a handler edits is the ctrlWorkOrder held in a control's Tag (lstTechnicians, lstRequester
' or the sender), and the user is the ctrlUser in the active document. After changing a work order
' the lookups call RenderSidePanel to redraw it and set CurrentChangesSaved to False so the edit
' counts as unsaved. Access to moves and restriction edits depends on security checks against
' TheSecurityOperation values.
Imports MagnoBar
Imports MagnoBar.TreeViewThemed
Imports FendeTix.DranoTro.Management.CurrentSession
Imports FendeTix.DranoTro.Forms.modForms
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Database
Imports FendeTix.DranoTro.Management.Security
Imports FendeTix.DranoTro.Forms.Shared
Imports FendeTix.DranoTro.Management.WorkOrders
Imports FendeTix.DranoTro.Management.Search
Imports TD.SandDock
Imports System.IO
Imports VelvoTia

Partial Public Class pnlMain
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Turns the middle panels off while other work runs; only the folders panel can stay usable,
    ''' and it stays enabled when DisableFoldersPanel is False.
    ''' </summary>
    Public Sub DisablePanels(ByVal DisableFoldersPanel As Boolean, ByVal DisableCancelSearch As Boolean)

        pnlMidFenraNor.Enabled = False
        pnlMidDetails.Enabled = False
        pnlMidFolders.Enabled = Not DisableFoldersPanel
        pnlMidRequester.Enabled = False
        pnlMidTechnician.Enabled = False
        pnlMidUsers.Enabled = False
        pnlMidDetails.Enabled = False
        pnlMidPermissionsRestrictions.Enabled = False
        pnlMidUserInformation.Enabled = False

    End Sub

    ''' <summary>
    ''' Turns all middle panels back on, including the folders panel, whatever flag was passed to
    ''' DisablePanels before.
    ''' </summary>
    Public Sub EnablePanels()

        pnlMidFenraNor.Enabled = True
        pnlMidDetails.Enabled = True
        pnlMidFolders.Enabled = True
        pnlMidRequester.Enabled = True
        pnlMidTechnician.Enabled = True
        pnlMidUsers.Enabled = True
        pnlMidDetails.Enabled = True
        pnlMidPermissionsRestrictions.Enabled = True
        pnlMidUserInformation.Enabled = True

    End Sub

    ''' <summary>
    ''' Marshals the call onto the thread that owns this control through the del_RenderPanel
    ''' delegate, so a worker thread can switch panels; Invoke waits until RenderPanelInvoke has
    ''' finished.
    ''' </summary>
    Public Sub RenderPanel(ByVal Panel As Panel)

        Me.Invoke(New del_RenderPanel(AddressOf RenderPanelInvoke), Panel)

    End Sub

    ''' <summary>
    ''' Only one direct child of this control is left visible: the requested panel is shown and
    ''' raised first, then every other child is hidden.
    ''' </summary>
    Public Sub RenderPanelInvoke(ByVal Panel As Panel)

        '********************************************************
        '* This method renders a panel passed from another function
        '********************************************************

        Panel.Visible = True
        Panel.BringToFront()
        ' Processes pending window messages so the panel that was just shown can paint before the
        ' loop hides the others.
        Application.DoEvents()

        Dim item As Control

        ' Only direct children in Me.Controls are hidden; controls nested inside them keep their
        ' own Visible state.
        For Each item In Me.Controls
            If item IsNot Panel Then
                item.Hide()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Shows the wait cursor while the main form logs the session off, then restores the default
    ''' cursor.
    ''' </summary>
    Private Sub lblLogOff_Click()
        With DranoTro.Forms.modForms.frmMain
            Cursor.Current = Cursors.WaitCursor
            .LogOff()
            Cursor.Current = Cursors.Default
        End With
    End Sub

    Private Sub lblNewWorkOrder_Click(ByVal sender As Object) Handles lblNewWorkOrder.LinkClicked
        With DranoTro.Forms.modForms.frmMain
            Cursor.Current = Cursors.WaitCursor
            .WorkOrder_Add()
            Cursor.Current = Cursors.Default
        End With
    End Sub

    ''' <summary>
    ''' Opens the item through the main form's Item_Open, the same call lblUserEdit_LinkClicked uses
    ''' for users.
    ''' </summary>
    Private Sub lblOpenWorkOrder_Click(ByVal sender As Object) Handles lblOpenWorkOrder.LinkClicked
        With DranoTro.Forms.modForms.frmMain
            Cursor.Current = Cursors.WaitCursor
            DranoTro.Forms.modForms.frmMain.Item_Open()
            Cursor.Current = Cursors.Default
        End With
    End Sub

    Private Sub lblDeleteWorkOrder_Click(ByVal sender As Object) Handles lblDeleteWorkOrder.LinkClicked
        With DranoTro.Forms.modForms.frmMain
            ' Deletion runs only when the center list view has at least one selected item; with
            ' nothing selected the click does nothing.
            If .CenterListViewPanel.lstMain.SelectedItems.Count > 0 Then
                .Item_Delete()
            End If
        End With
    End Sub

    Private Sub lblWorkOrderProperties_Click(ByVal sender As Object)
        DranoTro.Forms.modForms.frmMain.ViewProperties(Nothing)
    End Sub

    Private Sub txtQuickFilter_KeyPress(ByVal sender As System.Object, ByVal e As KeyPressEventArgs)
        ' Chr(Keys.Enter) is the carriage-return character; marking it handled stops the text box
        ' from processing Enter as typed input.
        If e.KeyChar = Chr(Keys.Enter) Then
            e.Handled = True
        End If
    End Sub

    Private Sub lstFolders_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseUp

    End Sub

    Private Sub lstFolders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstFolders.Click

    End Sub

    Private Sub lstFolders_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles lstFolders.AfterSelect
        ' Any exception raised while switching directories is caught and dropped, so the tree
        ' selection changes but the current directory may not.
        Try
            ' Selections made while CurrentDirectoryCreatedFrom is SetCurrentDirectory are
            ' ignored; otherwise the flag is set to lstFolders_AfterSelect before
            ' SetCurrentDirectory is called, so the main form can tell where the change came from.
            If DranoTro.Forms.modForms.frmMain.CurrentDirectoryCreatedFrom <> TheCreatedFrom.SetCurrentDirectory Then
                ' The directory path is a leading backslash plus the node's FullPath; with the
                ' default separator, node "Open" under root "Orders" gives "\Orders\Open".
                ' Selecting the node for the directory already current does nothing.
                Dim mypath As String = "\" & e.Node.FullPath
                If DranoTro.Forms.modForms.frmMain.CurrentDirectory <> mypath Then
                    DranoTro.Forms.modForms.frmMain.CurrentDirectoryCreatedFrom = TheCreatedFrom.lstFolders_AfterSelect
                    DranoTro.Forms.modForms.frmMain.SetCurrentDirectory("\" & e.Node.FullPath)
                End If

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Moves dragged list items into the folder they are dropped on. Only ListViewItem data is
    ''' accepted, the MoveObject permission is checked again at drop time, and a user without it
    ''' gets frmSecurityDialog.
    ''' </summary>
    Private Sub lstFolders_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragDrop
        Try
            If e.Data.GetDataPresent("System.Windows.Forms.ListViewItem", True) Then

                ' DragEventArgs gives screen coordinates, so they are mapped into the tree's
                ' client area before asking which node lies under the drop point.
                Dim MyPoint As Point = DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstFolders.PointToClient(New Point(e.X, e.Y))
                Dim FolderNode As TreeNode = DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstFolders.GetNodeAt(MyPoint.X, MyPoint.Y)
                Dim item As ListViewItem = DirectCast(e.Data.GetData(GetType(ListViewItem)), ListViewItem)

                If Not FolderNode.Equals(item) Then

                    If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.MoveObject) Then
                        Cursor.Current = Cursors.WaitCursor

                        ' Target path is built the same way as in lstFolders_AfterSelect: a
                        ' backslash plus the node's FullPath.
                        Dim _path As String = "\" & FolderNode.FullPath

                        'Do nothing if destination path equals the source path
                        If FormatPath(_path) <> FormatPath(DranoTro.Forms.modForms.frmMain.CurrentDirectory) Then
                            ' The move is carried out as WorkOrder_Cut followed by WorkOrder_Paste
                            ' into the drop target's path, and only when the target differs from
                            ' the main form's CurrentDirectory after FormatPath.
                            DranoTro.Forms.modForms.frmMain.WorkOrder_Cut()
                            DranoTro.Forms.modForms.frmMain.WorkOrder_Paste(_path, True)
                        End If
                        Cursor.Current = Cursors.Default
                    Else
                        Dim mydialog As frmSecurityDialog
                        mydialog = New frmSecurityDialog
                        mydialog.ShowDialog()
                    End If


                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Effect stays None unless the current user may move objects; with None the drop is refused
    ''' and lstFolders_DragDrop is not raised for that drag.
    ''' </summary>
    Private Sub lstFolders_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFolders.DragEnter
        Try
            If CurrentUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.MoveObject) Then
                e.Effect = DragDropEffects.Move
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the department list on the main form's pnlFenraNor: index 0 is a blank entry, index
    ''' 1 the "&lt;Create New Department&gt;" entry that lstDepartment_SelectedIndexChanged watches
    ''' for, and then each non-Nothing entry of CurrentDepartments in order. For {"Sales", Nothing,
    ''' "IT"} the items are "", "&lt;Create New Department&gt;", "Sales", "IT".
    ''' </summary>
    Public Sub RenderDepartments()

        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstDepartment.Items.Clear()
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstDepartment.Items.Add("")
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstDepartment.Items.Add("<Create New Department>")

        Dim item As String

        For Each item In CurrentDepartments
            If item IsNot Nothing Then
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstDepartment.Items.Add(item)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same layout as RenderDepartments for locations: blank, the "&lt;Create New Location&gt;"
    ''' entry, then every non-Nothing entry of CurrentLocations.
    ''' </summary>
    Public Sub RenderLocations()

        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstLocation.Items.Clear()
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstLocation.Items.Add("")
        DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstLocation.Items.Add("<Create New Location>")

        Dim item As String

        For Each item In CurrentLocations
            If item IsNot Nothing Then
                DranoTro.Forms.modForms.frmMain.pnlFenraNor.lstLocation.Items.Add(item)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Lets the user pick companies in the object browser and writes the choice into the work order
    ''' stored in lstTechnicians.Tag. Nothing happens while btnGetCompany is disabled, on any result
    ''' other than OK, or when no work order is attached.
    ''' </summary>
    Public Sub LookupCompany()
        If btnGetCompany.Enabled = True Then

            Dim frmPopup As frmObjectBrowser

            Cursor.Current = Cursors.WaitCursor

            frmPopup = New frmObjectBrowser
            frmPopup.CurrentBrowseMode = TheObjectType.Company
            frmPopup.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            frmPopup.CurrentSideBarMode = TheCurrentSideBarMode.WorkOrderItemSelect
            Dim result As System.Windows.Forms.DialogResult = frmPopup.ShowDialog()

            If result = System.Windows.Forms.DialogResult.OK Then

                Dim MyWorkOrder As ctrlWorkOrder
                Dim ctrlCompany As Company

                MyWorkOrder = lstTechnicians.Tag
                If MyWorkOrder Is Nothing Then Exit Sub

                ' When the first selected entry is Nothing, the work order is left unchanged and
                ' is not marked unsaved.
                If frmPopup.CurrentSelectedItems(0) Is Nothing Then Exit Sub

                Dim xCompany As Object
                ' The work order keeps a single company name, so each pass overwrites WoCompany;
                ' selecting "A" then "B" leaves "B", the last entry in CurrentSelectedItems.
                For Each xCompany In frmPopup.CurrentSelectedItems
                    ctrlCompany = xCompany
                    MyWorkOrder.CurrentWorkOrder.WoCompany = ctrlCompany.Company_Name
                Next

                MyWorkOrder.RenderSidePanel()
                MyWorkOrder.CurrentChangesSaved = False

            End If
        End If
    End Sub

    ''' <summary>
    ''' Lets the user tick technicians in the object browser, filtered to TheUserType.Technician,
    ''' and replaces the technician list of the work order in lstTechnicians.Tag. Any exception is
    ''' caught, and the cursor is reset after the Try block either way.
    ''' </summary>
    Public Sub LookupTechnician()

        Cursor.Current = Cursors.WaitCursor

        Try
            Dim frmPopup As frmObjectBrowser
            frmPopup = New frmObjectBrowser


            frmPopup.CurrentBrowseMode = TheObjectType.User
            frmPopup.CurrentSideBarMode = TheCurrentSideBarMode.None
            frmPopup.CurrentSelectionMode = TheCurrentSelectionMode.CheckMulti
            frmPopup.CurrentUserTypeFilter = TheUserType.Technician
            Dim result As System.Windows.Forms.DialogResult = frmPopup.ShowDialog()

            If result = System.Windows.Forms.DialogResult.OK Then

                Dim MyWorkOrder As ctrlWorkOrder

                MyWorkOrder = lstTechnicians.Tag

                Dim UserObject As User
                If MyWorkOrder IsNot Nothing AndAlso frmPopup.CurrentSelectedItems IsNot Nothing Then

                    ' Clearing first makes the list match the dialog's choice exactly: with {"a"}
                    ' stored and b and c ticked, the result is {"b", "c"}, not {"a", "b", "c"}.
                    MyWorkOrder.CurrentWorkOrder.WoTechnician.Clear()
                    Dim xUser As Object
                    For Each xUser In frmPopup.CurrentSelectedItems
                        UserObject = xUser
                        MyWorkOrder.CurrentWorkOrder.WoTechnician.Add(UserObject.User_Name)
                    Next
                    MyWorkOrder.RenderSidePanel()
                    MyWorkOrder.CurrentChangesSaved = False
                End If
            End If

        Catch ex As Exception

        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picks a support representative from all users. The browser allows several selections, but
    ''' only the first is used, and the target is again the work order in lstTechnicians.Tag.
    ''' </summary>
    Public Sub LookupSupportRepresentative()
        Cursor.Current = Cursors.WaitCursor

        Try
            Dim frmPopup As frmObjectBrowser
            frmPopup = New frmObjectBrowser


            frmPopup.CurrentBrowseMode = TheObjectType.User
            frmPopup.CurrentSideBarMode = TheCurrentSideBarMode.None
            frmPopup.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            frmPopup.CurrentUserTypeFilter = TheUserType.AllUsers
            Dim result As System.Windows.Forms.DialogResult = frmPopup.ShowDialog()

            If result = System.Windows.Forms.DialogResult.OK Then

                Dim MyWorkOrder As ctrlWorkOrder


                MyWorkOrder = lstTechnicians.Tag

                Dim UserObject As User
                If MyWorkOrder IsNot Nothing AndAlso frmPopup.CurrentSelectedItems IsNot Nothing Then
                    UserObject = frmPopup.CurrentSelectedItems(0)
                    MyWorkOrder.CurrentWorkOrder.WoSupportRepresentative = UserObject.User_Name
                    MyWorkOrder.RenderSidePanel()
                    MyWorkOrder.CurrentChangesSaved = False
                End If
            End If

        Catch ex As Exception

        End Try

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picks the requester from all users for the work order in lstRequester.Tag. The chosen user's
    ''' name, company, department and location overwrite the matching work order fields, replacing
    ''' any values that were entered before.
    ''' </summary>
    Public Sub LookupRequester()

        Cursor.Current = Cursors.WaitCursor

        Try
            Dim frmPopup As frmObjectBrowser
            frmPopup = New frmObjectBrowser


            frmPopup.CurrentBrowseMode = TheObjectType.User
            frmPopup.CurrentSideBarMode = TheCurrentSideBarMode.None
            frmPopup.CurrentSelectionMode = TheCurrentSelectionMode.SelectMulti
            frmPopup.CurrentUserTypeFilter = TheUserType.AllUsers
            Dim result As System.Windows.Forms.DialogResult = frmPopup.ShowDialog()

            If result = System.Windows.Forms.DialogResult.OK Then

                Dim MyWorkOrder As ctrlWorkOrder


                MyWorkOrder = lstRequester.Tag

                Dim UserObject As User
                If MyWorkOrder IsNot Nothing AndAlso frmPopup.CurrentSelectedItems IsNot Nothing Then
                    UserObject = DirectCast(frmPopup.CurrentSelectedItems(0), User)
                    MyWorkOrder.CurrentWorkOrder.WoRequester = UserObject.User_Name
                    MyWorkOrder.CurrentWorkOrder.WoCompany = UserObject.User_Company
                    MyWorkOrder.CurrentWorkOrder.WoDepartment = UserObject.User_Department
                    MyWorkOrder.CurrentWorkOrder.WoLocation = UserObject.User_Location

                    MyWorkOrder.RenderSidePanel()
                    MyWorkOrder.CurrentChangesSaved = False
                End If
            End If
        Catch ex As Exception

        End Try
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Picking the "&lt;Create New Department&gt;" entry opens the department manager. On OK the
    ''' list is rebuilt and the new entry is selected; on any other result the selection is cleared.
    ''' The final selection is then written to the work order held in the sender's Tag.
    ''' </summary>
    Private Sub lstDepartment_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles lstDepartment.SelectedIndexChanged
        Cursor.Current = Cursors.WaitCursor

        ' SelectedItem is compared late-bound with the entry text; when nothing is selected it is
        ' Nothing, the comparison is False and no dialog opens.
        If lstDepartment.SelectedItem = "<Create New Department>" Then
            Dim frmDialog As frmCollectionManagement
            frmDialog = New frmCollectionManagement

            frmDialog.CurrentMode = TheObjectType.Department

            Dim result As System.Windows.Forms.DialogResult = frmDialog.ShowDialog()

            If result = System.Windows.Forms.DialogResult.OK Then
                RenderDepartments()
                ' Changing SelectedItem or SelectedIndex here raises this handler again before the
                ' outer call goes on; the nested call writes the new value, and the outer call
                ' then writes the same final selection.
                lstDepartment.SelectedItem = frmDialog.CurrentSelectedItem
            Else
                lstDepartment.SelectedIndex = -1
            End If

        End If

        ' The sender's Tag holds the work order the list is bound to; when it is Nothing the
        ' selection is not stored anywhere.
        Dim WorkOrder As ctrlWorkOrder = CType(sender.Tag, ctrlWorkOrder)
        If WorkOrder IsNot Nothing Then

            ' After a cancelled create the selection is cleared, so WoDepartment becomes Nothing
            ' rather than keeping its earlier value.
            WorkOrder.CurrentWorkOrder.WoDepartment = lstDepartment.SelectedItem
            WorkOrder.CurrentChangesSaved = False

        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Location counterpart of lstDepartment_SelectedIndexChanged, using "&lt;Create New
    ''' Location&gt;" and TheObjectType.Location. The write also requires the work order's
    ''' CurrentWorkOrder to exist.
    ''' </summary>
    Private Sub lstLocation_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles lstLocation.SelectedIndexChanged
        Cursor.Current = Cursors.WaitCursor

        If lstLocation.SelectedItem = "<Create New Location>" Then
            Dim frmDialog As frmCollectionManagement
            frmDialog = New frmCollectionManagement

            frmDialog.CurrentMode = TheObjectType.Location

            Dim result As System.Windows.Forms.DialogResult = frmDialog.ShowDialog()

            If result = System.Windows.Forms.DialogResult.OK Then
                RenderLocations()
                lstLocation.SelectedItem = frmDialog.CurrentSelectedItem
            Else
                ' Clearing the selection raises this handler again with SelectedItem Nothing, so
                ' the work order's location is cleared as well.
                lstLocation.SelectedIndex = -1
            End If
        End If


        Dim WorkOrder As ctrlWorkOrder = CType(sender.Tag, ctrlWorkOrder)
        If WorkOrder IsNot Nothing AndAlso WorkOrder.CurrentWorkOrder IsNot Nothing Then

            WorkOrder.CurrentWorkOrder.WoLocation = lstLocation.SelectedItem
            WorkOrder.CurrentChangesSaved = False

        End If

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnGetTechnicians_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetTechnicians.Click
        LookupTechnician()
    End Sub

    Private Sub btnGetRequester_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetRequester.Click
        LookupRequester()
    End Sub

    ''' <summary>
    ''' Adding an entry to txtCompany goes through the same company browser as btnGetCompany, so the
    ''' name comes from a browser selection rather than from what was typed.
    ''' </summary>
    Private Sub txtCompany_OnItemAdded() Handles txtCompany.OnItemAdded
        LookupCompany()
    End Sub

    ''' <summary>
    ''' Opens the company editor in Edit mode for the clicked entry's text. On OK the work order in
    ''' lstTechnicians.Tag takes the name of the company the editor returns, which also applies a
    ''' rename done in the dialog.
    ''' </summary>
    Private Sub txtCompany_OnItemEdited(ByVal Item As DraderelBoxSubItem) Handles txtCompany.OnItemEdited
        Cursor.Current = Cursors.WaitCursor

        Dim frmPopup As frmCompanyAddEdit
        frmPopup = New frmCompanyAddEdit
        frmPopup.CurrentMode = TheCurrentMode.Edit
        frmPopup.CurrentCompanyName = Item.ItemText

        Dim result As System.Windows.Forms.DialogResult = frmPopup.ShowDialog()
        If result = System.Windows.Forms.DialogResult.OK Then

            Dim MyWorkOrder As ctrlWorkOrder
            MyWorkOrder = lstTechnicians.Tag
            If MyWorkOrder IsNot Nothing Then

                MyWorkOrder.CurrentWorkOrder.WoCompany = frmPopup.CurrentCompany.Company_Name
                MyWorkOrder.RenderSidePanel()
                MyWorkOrder.CurrentChangesSaved = False

            End If

        End If

        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Removing any entry empties WoCompany, since the work order holds one company name; with no
    ''' work order in lstTechnicians.Tag the removal changes nothing.
    ''' </summary>
    Private Sub txtCompany_OnItemRemoved(ByVal Item As DraderelBoxSubItem) Handles txtCompany.OnItemRemoved
        Dim MyWorkOrder As ctrlWorkOrder
        MyWorkOrder = lstTechnicians.Tag

        If MyWorkOrder Is Nothing Then Exit Sub

        MyWorkOrder.CurrentWorkOrder.WoCompany = ""
        MyWorkOrder.RenderSidePanel()
        MyWorkOrder.CurrentChangesSaved = False
    End Sub

    Private Sub btnGetCompany_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGetCompany.Click

        LookupCompany()
    End Sub

    ''' <summary>
    ''' Bold Tahoma marks the checked user type, and the system menu font is restored when it is
    ''' cleared; the other three user-type check boxes follow the same pattern.
    ''' </summary>
    Private Sub chkUserRequester_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUserRequester.CheckedChanged
        If chkUserRequester.Checked = True Then
            chkUserRequester.Font = New Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Else
            chkUserRequester.Font = Windows.Forms.SystemInformation.MenuFont
        End If
    End Sub

    Private Sub chkUserAdministrator_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUserAdministrator.CheckedChanged
        If chkUserAdministrator.Checked = True Then
            chkUserAdministrator.Font = New Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Else
            chkUserAdministrator.Font = Windows.Forms.SystemInformation.MenuFont
        End If
    End Sub

    Private Sub chkUserTechnician_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUserTechnician.CheckedChanged
        If chkUserTechnician.Checked = True Then
            chkUserTechnician.Font = New Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Else
            chkUserTechnician.Font = Windows.Forms.SystemInformation.MenuFont
        End If
    End Sub

    ''' <summary>
    ''' Sets the user type of the ctrlUser shown in the active document. Controls.Count and the type
    ''' check guard the cast, so a document holding anything else is left alone. This box maps to
    ''' TheUserType.Customer.
    ''' </summary>
    Private Sub chkUserRequester_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserRequester.Click
        Dim ActiveControl As DockControl = DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.ActiveDocument
        If ActiveControl.Controls.Count > 0 Then

            If TypeOf ActiveControl.Controls.Item(0) Is ctrlUser Then
                Dim MyUser As ctrlUser = ActiveControl.Controls.Item(0)
                MyUser.CurrentUser.User_Type = TheUserType.Customer
                MyUser.CurrentChangesSaved = False


            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as chkUserRequester_Click but sets TheUserType.Administrator.
    ''' </summary>
    Private Sub chkUserAdministrator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserAdministrator.Click
        Dim ActiveControl As DockControl = DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.ActiveDocument
        If ActiveControl.Controls.Count > 0 Then

            If TypeOf ActiveControl.Controls.Item(0) Is ctrlUser Then
                Dim MyUser As ctrlUser = ActiveControl.Controls.Item(0)
                MyUser.CurrentUser.User_Type = TheUserType.Administrator
                MyUser.CurrentChangesSaved = False


            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as chkUserRequester_Click but sets TheUserType.Technician.
    ''' </summary>
    Private Sub chkUserTechnician_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkUserTechnician.Click
        Dim ActiveControl As DockControl = DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.ActiveDocument
        If ActiveControl.Controls.Count > 0 Then

            If TypeOf ActiveControl.Controls.Item(0) Is ctrlUser Then
                Dim MyUser As ctrlUser = ActiveControl.Controls.Item(0)
                MyUser.CurrentUser.User_Type = TheUserType.Technician
                MyUser.CurrentChangesSaved = False


            End If
        End If
    End Sub

    ''' <summary>
    ''' Edits the security restrictions of the user in the active document. A user editing their own
    ''' account needs EditSelfRestriction, and editing anyone else needs EditRestrictions. Both are
    ''' checked against the ctrlUser's CurrentUserSecurityRestrictions, and a refused check shows
    ''' frmSecurityDialog.
    ''' </summary>
    Private Sub lblUserRestrictions_LinkClicked(ByVal Sender As Object) Handles lblUserRestrictions.LinkClicked
        Cursor.Current = Cursors.WaitCursor

        Dim ActiveControl As DockControl = DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.ActiveDocument

        If TypeOf ActiveControl.Controls(0) Is ctrlUser Then
            Dim ctrlUser As ctrlUser = ActiveControl.Controls(0)

            ' Decides whether the edit targets the user's own account: the ctrlUser's
            ' CurrentTemporaryUserName is compared with the session's CurrentUser.User_Name.
            If ctrlUser.CurrentTemporaryUserName = CurrentUser.User_Name Then
                If ctrlUser.CurrentUserSecurityRestrictions.IsAllowed(TheSecurityOperation.EditSelfRestriction) Then


                    Dim RestrictionsDialog As RestrictionsDialog
                    RestrictionsDialog = New RestrictionsDialog
                    RestrictionsDialog.CurrentUserName = ctrlUser.CurrentTemporaryUserName
                    RestrictionsDialog.CurrentSecurityPolicy = ctrlUser.CurrentUser.User_SecurityRestrictions

                    Dim myresult As System.Windows.Forms.DialogResult = RestrictionsDialog.ShowDialog()

                    If myresult = Windows.Forms.DialogResult.OK Then

                        ' On OK the dialog's policy replaces the user's restrictions and the edit
                        ' is marked unsaved; on any other result the stored policy stays as it
                        ' was.
                        ctrlUser.CurrentUser.User_SecurityRestrictions = RestrictionsDialog.CurrentSecurityPolicy

                        ctrlUser.CurrentChangesSaved = False
                    End If
                Else

                    Dim mysecuritydialog As frmSecurityDialog
                    mysecuritydialog = New frmSecurityDialog
                    mysecuritydialog.ShowDialog()
                End If
            Else
                If ctrlUser.CurrentUserSecurityRestrictions.IsAllowed(TheSecurityOperation.EditRestrictions) Then

                    Dim RestrictionsDialog As RestrictionsDialog
                    RestrictionsDialog = New RestrictionsDialog
                    RestrictionsDialog.CurrentUserName = ctrlUser.CurrentTemporaryUserName
                    RestrictionsDialog.CurrentSecurityPolicy = ctrlUser.CurrentUser.User_SecurityRestrictions

                    Dim myresult As System.Windows.Forms.DialogResult = RestrictionsDialog.ShowDialog()

                    If myresult = Windows.Forms.DialogResult.OK Then

                        ctrlUser.CurrentUser.User_SecurityRestrictions = RestrictionsDialog.CurrentSecurityPolicy

                        ctrlUser.CurrentChangesSaved = False
                    End If

                Else

                    Dim mysecuritydialog As frmSecurityDialog
                    mysecuritydialog = New frmSecurityDialog
                    mysecuritydialog.ShowDialog()
                End If
            End If

        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub lblUserEdit_LinkClicked(ByVal Sender As Object) Handles lblUserEdit.LinkClicked

        Cursor.Current = Cursors.WaitCursor
        DranoTro.Forms.modForms.frmMain.Item_Open()
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Deletes through the main form's Item_Delete; unlike lblDeleteWorkOrder_Click it does not
    ''' check the list selection first.
    ''' </summary>
    Private Sub lblUserDelete_LinkClicked(ByVal Sender As Object) Handles lblUserDelete.LinkClicked

        Cursor.Current = Cursors.WaitCursor
        DranoTro.Forms.modForms.frmMain.Item_Delete()
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub lstFolders_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles lstFolders.Enter

    End Sub

    Private Sub lstFolders_MouseHover(ByVal sender As Object, ByVal e As EventArgs) Handles lstFolders.MouseHover
        ' Redraws the folder tree each time the mouse rests over it.
        lstFolders.Refresh()
    End Sub

    Private Sub pnlSearchPanel_Load(ByVal sender As System.Object, ByVal e As EventArgs)

    End Sub

    Private Sub pnlMain_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Leave

    End Sub

    Private Sub pnlDetails_PanelResizing() Handles pnlDetails.PanelResizing

    End Sub

    ''' <summary>
    ''' Starts the creation of a new user through the main form's User_Add.
    ''' </summary>
    Private Sub lblUserNew_LinkClicked(ByVal Sender As Object) Handles lblUserNew.LinkClicked

        Cursor.Current = Cursors.WaitCursor
        DranoTro.Forms.modForms.frmMain.User_Add()

        Cursor.Current = Cursors.WaitCursor

    End Sub

    ''' <summary>
    ''' Copies the typed department text into the active document's work order, but only when
    ''' lstLocation.Tag is that same work order. CheckIfFilled is then run on the work order and the
    ''' change is marked unsaved. Exceptions, such as having no active document, are caught and
    ''' dropped.
    ''' </summary>
    Private Sub lstDepartment_TextChanged(ByVal sender As Object, ByVal e As EventArgs)

        Try

            If TypeOf DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.ActiveDocument.Controls(0) Is ctrlWorkOrder Then
                Dim MyWorkOrder As ctrlWorkOrder = CType(DranoTro.Forms.modForms.frmMain.CenterDocumentContainer.ActiveDocument.Controls(0), ctrlWorkOrder)
                If lstLocation.Tag Is MyWorkOrder Then
                    MyWorkOrder.CurrentWorkOrder.WoDepartment = lstDepartment.Text
                    MyWorkOrder.CheckIfFilled()
                    MyWorkOrder.CurrentChangesSaved = False
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing the search panel sets the management mode to None and unchecks both the Search and
    ''' the Folders menu items and toolbar buttons, so neither toggle stays on.
    ''' </summary>
    Private Sub ctrlSearch_CloseBoxClicked() Handles ctrlSearch.CloseBoxClicked
        DranoTro.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None
        DranoTro.Forms.modForms.frmMain.mnuSearch.Checked = False
        DranoTro.Forms.modForms.frmMain.btnSearch.Pushed = False


        DranoTro.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None
        DranoTro.Forms.modForms.frmMain.mnuFolders.Checked = False
        DranoTro.Forms.modForms.frmMain.btnFolders.Pushed = False

        DranoTro.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None
    End Sub

    ''' <summary>
    ''' Closing the folders panel resets the same state as ctrlSearch_CloseBoxClicked: mode None and
    ''' both Search and Folders toggles off.
    ''' </summary>
    Private Sub ctrlFolders_CloseBoxClicked() Handles ctrlFolders.CloseBoxClicked

        DranoTro.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None
        DranoTro.Forms.modForms.frmMain.mnuSearch.Checked = False
        DranoTro.Forms.modForms.frmMain.btnSearch.Pushed = False

        DranoTro.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None
        DranoTro.Forms.modForms.frmMain.mnuFolders.Checked = False
        DranoTro.Forms.modForms.frmMain.btnFolders.Pushed = False
        DranoTro.Forms.modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.None

    End Sub

    ''' <summary>
    ''' Right-clicking does not change the TreeView's selection, so the node under the mouse is
    ''' found directly. It is passed with the click point, in tree client coordinates, to
    ''' EnableTreeViewContext. A right-click on empty space removes the context menu so none
    ''' appears.
    ''' </summary>
    Private Sub lstFolders_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFolders.MouseDown

        If e.Button = MouseButtons.Right Then
            Dim SelectedNode As TreeNode = lstFolders.GetNodeAt(e.X, e.Y)
            If SelectedNode IsNot Nothing Then
                DranoTro.Forms.modForms.frmMain.EnableTreeViewContext(SelectedNode, New Point(e.X, e.Y))
            Else
                lstFolders.ContextMenu = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same bold-or-menu-font marking as the other user-type check boxes.
    ''' </summary>
    Private Sub chkUserCustomer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkUserCustomer.CheckedChanged
        If chkUserCustomer.Checked = True Then
            chkUserCustomer.Font = New Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point)
        Else
            chkUserCustomer.Font = Windows.Forms.SystemInformation.MenuFont
        End If
    End Sub

End Class
