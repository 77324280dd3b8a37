' Edits one of the session's shared lists (departments, locations, product types, work order
' categories or work order statuses), chosen by setting CurrentMode. Setting the mode retitles the
' form and fills the list boxes from DranoTro.Session.Server.CurrentSession.Lists. Add, Remove and
' Remove All change the session list first and only touch the on-screen items when that call
' returns True. Two extra lists pick the closure and default statuses: they are reselected from
' session settings on each render and, in work order status mode, written back when the form
' closes.
Imports FendeTix.DranoTro.Core
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Static
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro

Public Class frmCollectionManagement

    ''' <summary>
    ''' A field initializer does not run the property setter, so nothing is rendered until a caller
    ''' assigns CurrentMode.
    ''' </summary>
    Dim xCurrentMode As TheObjectType = TheObjectType.ProductDepartment

#Region " Windows Form Designer generated code "


    Public Property CurrentMode() As TheObjectType
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheObjectType)
            ' Stored before rendering because RenderItems and RenderClosureItems both read
            ' CurrentMode to choose the session list.
            xCurrentMode = Value
            Select Case Value
                Case TheObjectType.ProductDepartment
                    Me.Text = "Configure Departments"
                    lblDescription.Text = "To add a department, enter its name into the text box below, and then click Add."
                Case TheObjectType.ProductLocation
                    Me.Text = "Configure Locations"
                    lblDescription.Text = "To add a location, enter its name into the text box below, and then click Add."
                Case TheObjectType.ProductType
                    Me.Text = "Configure Product Types"
                    lblDescription.Text = "To add a product type, enter it into the text box below, and then click Add."
                Case TheObjectType.WorkOrderCategory
                    Me.Text = "Configure Work Order Categories"
                    lblDescription.Text = "To add a work order category, enter it into the text box below, and then click Add."
                Case TheObjectType.WorkOrderStatus
                    Me.Text = "Configure Work Order Statuses"
                    lblDescription.Text = "To add a work order status, enter it into the text box below, and then click Add."
                    ' Only the work order status mode changes the height; the other modes keep the
                    ' designer height.
                    Me.Height = 473
            End Select
            RenderItems()
            RenderClosureItems()
        End Set
    End Property

    ''' <summary>
    ''' Appends to lstItems without clearing it first; the add and remove handlers then edit
    ''' lstItems directly rather than calling this again.
    ''' </summary>
    Public Sub RenderItems()
        Dim Item As String
        For Each Item In DranoTro.Session.Server.CurrentSession.Lists(CurrentMode)
            lstItems.Items.Add(Item)
        Next
    End Sub

    ''' <summary>
    ''' Runs in every mode, and after each successful add, remove or clear, so both status lists
    ''' always mirror the current session list before the saved settings are reselected.
    ''' </summary>
    Public Sub RenderClosureItems()
        lstClosureStatus.Items.Clear()
        lstDefaultStatus.Items.Clear()
        Dim sItem As String
        For Each sItem In DranoTro.Session.Server.CurrentSession.Lists(CurrentMode)
            lstClosureStatus.Items.Add(sItem)
            lstDefaultStatus.Items.Add(sItem)
        Next
        lstClosureStatus.SelectedItem = DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus
        lstDefaultStatus.SelectedItem = DranoTro.Session.Server.CurrentSession.Settings_DefaultStatus
    End Sub

#End Region

    Private Sub frmCollectionManagement_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
        ' Focusing the text box fires txtItem_Enter, so the Enter key starts out mapped to Add.
        txtItem.Select()
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged
    End Sub

    Private Sub txtItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.Leave
        ' Once focus leaves the text box, the Enter key closes the form instead of adding.
        Me.AcceptButton = btnClose
    End Sub

    Private Sub txtItem_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtItem.Enter
        Me.AcceptButton = btnItemAdd
    End Sub

    Private Sub btnItemAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemAdd.Click
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        'Add to a list.
        If DranoTro.Session.Server.CurrentSession.Lists(CurrentMode).Add(txtItem.Text) Then
            'Add it to the closure status list also.
            Me.RenderClosureItems()

            ' Selecting the new item raises SelectedIndexChanged, which enables the Remove button.
            Dim xItem As New ListViewItem(txtItem.Text)
            lstItems.Items.Add(xItem)
            xItem.Selected = True
            ' The text is cleared only on success; if the session rejects the entry, it stays in
            ' the box for editing.
            txtItem.Clear()
            txtItem.Select()
        End If

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' Remove needs exactly one selected item, so it is disabled whenever the selection is
        ' empty.
        If lstItems.SelectedItems.Count = 0 Then
            btnItemRemove.Enabled = False
        Else
            btnItemRemove.Enabled = True
        End If
    End Sub

    Private Sub btnItemRemoveAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemRemoveAll.Click
        'Remove all items from the list.
        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        ' MessageBox.Show returns a DialogResult, but it is matched against MsgBoxResult members;
        ' this works because Yes and No share the same numeric values in both enums.
        Select Case MessageBox.Show("Are you sure you'd like to clear all items from this list?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation)
            Case MsgBoxResult.Yes
                ' The visible list is emptied only when the session reports that its list was
                ' cleared.
                If DranoTro.Session.Server.CurrentSession.Lists(CurrentMode).Clear() Then
                    Me.RenderClosureItems()
                    lstItems.Items.Clear()
                End If
            Case MsgBoxResult.No
        End Select

        Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub

    Private Sub btnItemRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnItemRemove.Click
        'Remove the selected item from the list.

        If lstItems.SelectedItems.Count <> 1 Then Return

        ' Only a Yes answer falls through to the removal; any other result leaves the list
        ' untouched.
        Select Case MessageBox.Show("Are you sure you'd like to remove the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            Case MsgBoxResult.Yes
            Case MsgBoxResult.No
                Return
            Case Else
                Return
        End Select

        ' The item is removed by its display text, so the session list is matched on the string,
        ' not on its position.
        If DranoTro.Session.Server.CurrentSession.Lists(CurrentMode).Remove(lstItems.SelectedItems(0).Text) Then
            'Remove it from the closure status list also.
            Me.RenderClosureItems()
            lstItems.SelectedItems(0).Remove()
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

    End Sub

    Private Sub Label9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label9.Click

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

    End Sub

    Private Sub lblDescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDescription.Click

    End Sub

    Private Sub lstClosureStatus_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstClosureStatus.SelectedIndexChanged

    End Sub

    Private Sub frmCollectionManagement_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed
        'Save the work order closure and default statuses.
        If CurrentMode = TheObjectType.WorkOrderStatus Then
            ' If no status is selected, CType yields Nothing, and that Nothing is stored as the
            ' setting.
            DranoTro.Session.Server.CurrentSession.Settings_ClosureStatus = CType(lstClosureStatus.SelectedItem, String)
            DranoTro.Session.Server.CurrentSession.Settings_DefaultStatus = CType(lstDefaultStatus.SelectedItem, String)
        End If
    End Sub

    Private Sub frmCollectionManagement_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing fires before Closed, so the cache is cleared on every close, whatever the mode.
        DataManagement.CachedObjects.Clear()
    End Sub
End Class
