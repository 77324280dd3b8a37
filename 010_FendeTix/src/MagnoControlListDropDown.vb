''' <summary>
''' Shows a text label with a right arrow that drops down DropDownContextMenu, and puts the text of
''' a chosen menu item into the label.
''' </summary>
Public Class MagnoControlListDropDown
    Dim varDropDownContextMenu As ContextMenu
    Property DropDownContextMenu() As ContextMenu
        Get
            Return varDropDownContextMenu
        End Get
        Set(ByVal value As ContextMenu)
            varDropDownContextMenu = value
        End Set
    End Property

    Private Sub lblRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRight.Click
        ' Shows the DropDownContextMenu, just below the arrow and 1 pixel left of it.
        If Me.DropDownContextMenu Is Nothing = False Then
            Me.DropDownContextMenu.Show(Me, New Point(Me.lblRight.Left - 1, Me.lblRight.Top + Me.lblRight.Height + 2))
        End If

    End Sub

    ''' <summary>
    ''' The sender is the clicked MenuItem, since Load attaches this handler only to menu items.
    ''' </summary>
    Private Sub ContextMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.MagnoControlLabel.LabelText = CType(sender, MenuItem).Text
    End Sub

    ''' <summary>
    ''' Handlers go only to the menu's top-level items present at Load, so the menu must be set and
    ''' filled before the control loads.
    ''' </summary>
    Private Sub MagnoControlListDropDown_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If DropDownContextMenu Is Nothing = False Then
            Dim MenuItem As MenuItem
            For Each MenuItem In DropDownContextMenu.MenuItems
                AddHandler MenuItem.Click, AddressOf ContextMenu_Click
            Next
        End If
    End Sub
End Class
