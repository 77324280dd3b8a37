Imports FendeTix.DranoTro.RemoteAccess.Service
''' <summary>
''' Lists the server's departments, locations or categories (CurrentMode) and adds or removes
''' them. After the dialog, CurrentCollection holds the list and CurrentSelectedItem the item
''' chosen or added last.
''' </summary>
Public Class frmCollectionManagement
    Inherits ClientDialog

    Friend WithEvents lstItems As New ListBox
    Friend WithEvents txtItem As New TextBox
    Friend WithEvents btnItemAdd As New Button
    Friend WithEvents btnItemRemove As New Button
    Friend WithEvents btnClose As New Button
    Public CurrentCollection As Object()
    Public CurrentSelectedItem As String
    Private xCurrentMode As TheObjectType

    Public Sub New()
        MyBase.New()
        Me.ClientSize = New Size(320, 330)
        txtItem.SetBounds(12, 12, 215, 20)
        btnItemAdd.Text = "&Add"
        btnItemAdd.SetBounds(233, 11, 75, 23)
        lstItems.SetBounds(12, 40, 215, 250)
        btnItemRemove.Text = "&Remove"
        btnItemRemove.Enabled = False
        btnItemRemove.SetBounds(233, 40, 75, 23)
        btnClose.Text = "&Close"
        btnClose.DialogResult = DialogResult.OK
        btnClose.SetBounds(233, 297, 75, 23)
        Me.Controls.AddRange(New Control() {txtItem, btnItemAdd, lstItems, btnItemRemove, btnClose})
        Me.CancelButton = btnClose
    End Sub

    Public Property CurrentMode() As TheObjectType
        Get
            Return xCurrentMode
        End Get
        Set(ByVal Value As TheObjectType)
            xCurrentMode = Value
            Me.Text = "Manage " & Value.ToString & " List"
            RenderItems()
        End Set
    End Property

    Private Sub RenderItems()
        CurrentCollection = modService.Collection_GetAll(CurrentMode)
        lstItems.Items.Clear()
        If CurrentCollection IsNot Nothing Then lstItems.Items.AddRange(CurrentCollection)
    End Sub

    Private Sub txtItem_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtItem.Enter
        Me.AcceptButton = btnItemAdd
    End Sub

    Private Sub btnItemAdd_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnItemAdd.Click
        If txtItem.Text.Trim = "" Then Exit Sub
        If modService.Collection_Add(CurrentMode, txtItem.Text.Trim) Then
            CurrentSelectedItem = txtItem.Text.Trim
            RenderItems()
            lstItems.SelectedItem = CurrentSelectedItem
            txtItem.Clear()
        Else
            MessageBox.Show("The item could not be added.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstItems.SelectedIndexChanged
        btnItemRemove.Enabled = lstItems.SelectedIndex <> -1
        If lstItems.SelectedIndex <> -1 Then CurrentSelectedItem = CStr(lstItems.SelectedItem)
    End Sub

    Private Sub btnItemRemove_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnItemRemove.Click
        If MessageBox.Show("Are you sure you'd like to remove the selected item?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub
        If modService.Collection_Remove(CurrentMode, CStr(lstItems.SelectedItem)) Then
            CurrentSelectedItem = Nothing
            RenderItems()
        End If
    End Sub

End Class
