''' <summary>
''' The inner strip, whose child controls are the items. Its Parent must be a DraderelBoxCollection,
''' because every notification casts it.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> _
Public Class DraderelBoxItem
    ''' <summary>
    ''' Items is the strip's own Controls collection, so children added here are laid out inside the
    ''' strip.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property Items() As System.Windows.Forms.Control.ControlCollection
        Get
            Return Me.Controls
        End Get
        Set(ByVal value As System.Windows.Forms.Control.ControlCollection)
        End Set
    End Property

    Public Sub Collection_DeselectAll()
        Dim DraderelBoxSubItem1 As DraderelBoxSubItem
        ' The loop casts every child to DraderelBoxSubItem, so a child of any other type throws
        ' here.
        For Each DraderelBoxSubItem1 In Controls
            DraderelBoxSubItem1.Item_Deselect()
        Next
    End Sub

    Public Sub Collection_Select(ByVal Item As DraderelBoxSubItem)
        ' Deselecting everything first means this path leaves exactly one item selected.
        Collection_DeselectAll()
        Item.Item_Select()
    End Sub

    Public Sub Collection_Delete(ByVal Item As DraderelBoxSubItem)
        ' The item leaves Controls before the parent is told, so the parent's width sum and
        ' scroller check count only the items that remain.
        Me.Controls.Remove(Item)
        CType(Me.Parent, DraderelBoxCollection).ItemRemoved(Item)
    End Sub

    Public Sub Collection_Add()
        ' No item is created here; the parent only raises OnItemAdded for its handler to act on.
        CType(Me.Parent, DraderelBoxCollection).ItemAdded()
    End Sub

    Public Sub Collection_Edit(ByVal Item As DraderelBoxSubItem)
        CType(Me.Parent, DraderelBoxCollection).ItemEdited(Item)
    End Sub

    Public Sub Collection_DeleteSelected()
        Dim DraderelBoxSubItem1 As DraderelBoxSubItem
        ' Nothing is deleted when the parent's ItemDelete flag is False; otherwise each selected
        ' child handles its own deletion.
        If CType(Me.Parent, DraderelBoxCollection).ItemDelete = True Then
            For Each DraderelBoxSubItem1 In Me.Items
                If Not DraderelBoxSubItem1 Is Nothing Then
                    If DraderelBoxSubItem1.ItemSelected = True Then
                        DraderelBoxSubItem1.Item_Delete()
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub DraderelBoxItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip1.SetToolTip(Me, "Right click to add or delete." & vbNewLine & "Alernatively, press the Del key" & vbNewLine & "to remove the selected item.")
    End Sub

    Private Sub DraderelBoxItem_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        ' A click on empty strip area clears the selection.
        Collection_DeselectAll()
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        If mnuAdd.Enabled = True Then
            Collection_Add()
        End If
    End Sub

    Private Sub DraderelBoxItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            Collection_DeleteSelected()
        End If
    End Sub

    Private Sub mnuAdd_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Popup

    End Sub

    Private Sub ctxt_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxt.Popup
        mnuAdd.Enabled = CType(Me.Parent, DraderelBoxCollection).ItemAllowAdd
        ' Add stays enabled only while the item count is below ItemMaximum: with ItemMaximum 1 and
        ' one item, 1 >= 1 disables it.
        If Me.Items.Count >= CType(Me.Parent, DraderelBoxCollection).ItemMaximum Then
            mnuAdd.Enabled = False
        End If
    End Sub

    Private Sub DraderelBoxItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' Clearing the selection when focus leaves means a later Del key press deletes nothing
        ' until an item is selected again.
        Collection_DeselectAll()
    End Sub

    Private Sub DraderelBoxItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Collection_DeselectAll()
    End Sub
End Class
