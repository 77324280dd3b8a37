' Shows the saved group security policies in a list and lets the user create, modify, delete or
' pick one. On Load, Policies_Retrieve fetches every policy from PolicyManagement and hands the
' collection to Policies_Render through Invoke. Each list entry is a MagnoListBoxItem whose Text
' holds the policy name and whose Tag holds the policy object. Create and modify open a
' RestrictionsDialog, store the result through PolicyManagement, apply it by name and only then
' update the list. The selection mode decides what a double-click does, and picking a policy
' raises OnSelectionMade.
Imports FendeTix.DranoTro.Components

Public Class GroupPolicyEditorControl
    Delegate Sub Policies_Render_Delegate(ByVal PolicyCollection As Collections.ArrayList)

    Private varCurrentSelectionMode As TheCurrentSelectionMode = TheCurrentSelectionMode.Manage

    Public Property CurrentSelectionMode() As TheCurrentSelectionMode
        Get
            Return varCurrentSelectionMode
        End Get
        Set(ByVal Mode_In As TheCurrentSelectionMode)
            varCurrentSelectionMode = Mode_In
            Select Case Mode_In
                Case TheCurrentSelectionMode.Select
                Case TheCurrentSelectionMode.Manage
                    ' Only Manage mode moves the button panel, lining its top up with btnSelect;
                    ' Select mode leaves the layout unchanged.
                    pnlButtons.Top = btnSelect.Top
            End Select
        End Set
    End Property


    Public ReadOnly Property CurrentSelectedPolicy() As UserSecurityPolicy
        Get
            ' Returns Nothing when no row is selected (SelectedIndex is -1).
            If lstPolicies.SelectedIndex > -1 Then
                Return DirectCast(CType(lstPolicies.SelectedItem, MagnoListBoxItem).Tag, UserSecurityPolicy)
            End If
            Return Nothing
        End Get
    End Property

    Public Sub Policies_Retrieve()
        Dim CurrentPolicyCollection = PolicyManagement.Policy_RetrieveAllPolicies
        ' Invoke runs Policies_Render on the thread that owns the control, so this method can also
        ' be called from a worker thread once the handle exists.
        Me.Invoke(New Policies_Render_Delegate(AddressOf Policies_Render), New Object() {CurrentPolicyCollection})
    End Sub

    Public Sub Policies_Render(ByVal PolicyCollection As Collections.ArrayList)
        ' A Nothing collection leaves the list untouched. Rendering appends to the list and does
        ' not clear existing items.
        If PolicyCollection IsNot Nothing Then
            ' BeginUpdate and EndUpdate stop the list from repainting once for every added item.
            lstPolicies.BeginUpdate()
            For Each GroupPolicy As UserSecurityPolicy In PolicyCollection
                AddToListBox(GroupPolicy, False)
            Next
            lstPolicies.EndUpdate()
        End If
    End Sub

    Public Sub AddToListBox(ByVal Policy As UserSecurityPolicy, ByVal Selected As Boolean)
        lstPolicies.Items.Add(New MagnoListBoxItem(Policy.PolicyName, Policy))
        ' The new item is last, so for example a third item lands at index 2; selecting it raises
        ' SelectedIndexChanged, which enables the action buttons.
        If Selected Then lstPolicies.SelectedIndex = lstPolicies.Items.Count - 1
    End Sub

    Public Sub EditToListBox(ByVal SelectedIndex As Integer, ByVal Policy As UserSecurityPolicy)
        ' Ignores an index past the end; with 3 items, only indexes 0 to 2 pass.
        If lstPolicies.Items.Count - 1 >= SelectedIndex Then
            DirectCast(lstPolicies.Items.Item(SelectedIndex), MagnoListBoxItem).Tag = Policy
            DirectCast(lstPolicies.Items.Item(SelectedIndex), MagnoListBoxItem).Text = Policy.PolicyName
            ' Changing an item's Text does not repaint the list by itself, so it is refreshed
            ' here.
            lstPolicies.Refresh()
        End If
    End Sub

    Public Event OnSelectionMade(ByVal SelectedPolicy As UserSecurityPolicy)

    Private Sub GroupPolicyEditor_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Policies_Retrieve()
    End Sub

    Private Sub btnCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreate.Click
        Cursor.Current = Cursors.WaitCursor

        Dim NewRestrictionsDialog As New RestrictionsDialog
        NewRestrictionsDialog.CurrentMode = RestrictionsDialog.TheCurrentPolicyMode.GroupPolicyEditor
        NewRestrictionsDialog.CurrentUserName = "Group"
        Dim Result = NewRestrictionsDialog.ShowDialog
        If Result = Windows.Forms.DialogResult.OK Then
            ' Lets the form repaint after the dialog closes, before the store call runs; the wait
            ' cursor is then set again.
            Application.DoEvents()
            Cursor.Current = Cursors.WaitCursor
            ' The policy is applied and shown only if PolicyManagement reports that it was added.
            If PolicyManagement.Policy_Add(NewRestrictionsDialog.CurrentSecurityPolicy) Then
                PolicyManagement.Policy_Apply(NewRestrictionsDialog.CurrentSecurityPolicy.PolicyName)
                AddToListBox(NewRestrictionsDialog.CurrentSecurityPolicy, True)
            Else
                MessageBox.Show("Unable to create the specified policy.  Please try again later.", Application.ProductName, MessageBoxButtons.OK)
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnModify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModify.Click
        Cursor.Current = Cursors.WaitCursor
        If lstPolicies.SelectedIndex > -1 Then
            Dim NewRestrictionsDialog As New RestrictionsDialog
            NewRestrictionsDialog.CurrentMode = RestrictionsDialog.TheCurrentPolicyMode.GroupPolicyEditor
            NewRestrictionsDialog.CurrentSecurityPolicy = DirectCast(DirectCast(lstPolicies.SelectedItem, MagnoListBoxItem).Tag, UserSecurityPolicy)
            NewRestrictionsDialog.CurrentUserName = "Group"
            Dim Result = NewRestrictionsDialog.ShowDialog
            If Result = Windows.Forms.DialogResult.OK Then
                Application.DoEvents()
                Cursor.Current = Cursors.WaitCursor
                ' The update is keyed by the name still shown in the list, because the dialog may
                ' have renamed the policy. The apply call then uses the new name.
                If PolicyManagement.Policy_Update(DirectCast(lstPolicies.SelectedItem, MagnoListBoxItem).Text, NewRestrictionsDialog.CurrentSecurityPolicy) Then
                    PolicyManagement.Policy_Apply(NewRestrictionsDialog.CurrentSecurityPolicy.PolicyName)
                    EditToListBox(lstPolicies.SelectedIndex, NewRestrictionsDialog.CurrentSecurityPolicy)
                Else
                    MessageBox.Show("Unable to modify the specified policy.  Please try again later.", Application.ProductName, MessageBoxButtons.OK)
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        If lstPolicies.SelectedIndex > -1 Then
            RaiseEvent OnSelectionMade(CurrentSelectedPolicy)
        End If
    End Sub

    Private Sub lstPolicies_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstPolicies.SelectedIndexChanged
        ' Select, Modify and Delete are usable only while a row is selected.
        If lstPolicies.SelectedIndex > -1 Then
            btnSelect.Enabled = True
            btnModify.Enabled = True
            btnDelete.Enabled = True
        Else

            btnSelect.Enabled = False
            btnModify.Enabled = False
            btnDelete.Enabled = False
        End If
    End Sub

    Private Sub lstPolicies_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstPolicies.DoubleClick
        ' Double-click reuses the button handlers, which ignore their sender and event arguments,
        ' so passing Nothing works.
        Select Case CurrentSelectionMode
            Case TheCurrentSelectionMode.Manage
                btnModify_Click(Nothing, Nothing)
            Case TheCurrentSelectionMode.Select
                btnSelect_Click(Nothing, Nothing)
        End Select
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Cursor.Current = Cursors.WaitCursor
        If lstPolicies.SelectedIndex > -1 Then
            Dim dlgResult = MessageBox.Show("Are you sure you wish to delete the selected group policy?", Application.ProductName, MessageBoxButtons.OKCancel, MessageBoxIcon.Question)
            If dlgResult = Windows.Forms.DialogResult.OK Then
                ' The item is removed from the list only if the store reports the delete
                ' succeeded; it is looked up by its displayed name.
                If PolicyManagement.Policy_Remove(DirectCast(lstPolicies.SelectedItem, MagnoListBoxItem).Text) Then

                    lstPolicies.Items.Remove(lstPolicies.SelectedItem)
                End If
            End If
        End If
        Cursor.Current = Cursors.Default
    End Sub


End Class
