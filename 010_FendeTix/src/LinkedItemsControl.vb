' The control keeps a collection of related items and shows it in a list view, one row per item
' with its value, its identifier and a type label taken from the item's name. Setting
' LinkCollection or calling RenderLinks rebuilds the rows, while InsertLink and LinkRemove change
' the collection and the rows together. Each of these ends in UpdateStatus, which raises
' OnLinkUpdateMade and writes the row count into the parent's caption. Opening a row, or choosing
' in the quick search dialog, raises OnSelected with a mode, an object type and an identifier, and
' the host decides what to do with it.
Imports FendeTix.DranoTro.Components

<System.ComponentModel.DefaultEvent("OnSelected")> _
Public Class LinkedItemsControl
    Inherits System.Windows.Forms.UserControl
    Public Event OnLinkUpdateMade()
    Public Event OnSelected(ByVal Mode As QuickSearchDialog.TheCurrentMode, _
                            ByVal ObjectType As TheObjectType, _
                            ByVal Identifier As Integer)
    ''' <summary>
    ''' The setter stores the collection and then rebuilds the list at once. Assigning Nothing
    ''' clears every row, and the caption becomes "Links".
    ''' </summary>
    Public Property LinkCollection() As RelatedItemCollection
        Get
            Return Me.varLinkCollection
        End Get
        Set(ByVal value As RelatedItemCollection)
            Me.varLinkCollection = value
            Me.RenderLinks(value)
        End Set

    End Property
    ''' <summary>
    ''' Starts as an empty collection, so LinkCollection is Nothing only after Nothing is assigned
    ''' to it.
    ''' </summary>
    Private varLinkCollection As New RelatedItemCollection()

    ''' <summary>
    ''' Builds one row and leaves the collection alone. Sub-item 1 and the Tag both hold
    ''' Item_Value2, which LinkOpen and LinkRemove later read as the identifier. Name holds the type
    ''' name, and sub-item 2 gets the type label.
    ''' </summary>
    Public Sub RenderLink(ByVal RelatedItem As FendeTix.DranoTro.Components.RelatedItem)
        Dim lstitem As New ListViewItem()
        'SET THE FIRST COLUMN
        lstitem.Text = RelatedItem.Item_Value
        lstitem.SubItems.Add(RelatedItem.Item_Value2)
        'SET THE TAG TO THE IDENTIFIER 
        lstitem.Tag = RelatedItem.Item_Value2
        lstitem.Name = RelatedItem.Item_Name
        'Spin the type and determine the 'Type' from the object name stored in the query
        Select Case RelatedItem.Item_Name
            Case TheObjectType.WorkOrder.ToString()
                ' The image index points into lstImagesDranoTro, which becomes the SmallImageList
                ' in Load.
                lstitem.ImageIndex = 0
                lstitem.SubItems.Add("Work Order")
            Case TheObjectType.User.ToString()
                lstitem.ImageIndex = 1
                lstitem.SubItems.Add("User")
            Case TheObjectType.Company.ToString()
                lstitem.ImageIndex = 2
                lstitem.SubItems.Add("Company")
            Case TheObjectType.KnowledgeBase.ToString()
                lstitem.ImageIndex = 3
                lstitem.SubItems.Add("Knowledge Base Article")
            Case TheObjectType.Asset.ToString()
                lstitem.ImageIndex = 4
                lstitem.SubItems.Add("Asset")
            Case Else
                ' An item with an unknown type gets no row. If it came through InsertLink it still
                ' sits in the collection, so the caption count, which counts rows, can be lower
                ' than the collection's count.
                Exit Sub
        End Select
        Me.lstItems.Items.Add(lstitem)
    End Sub
    Public Sub RenderLinks(ByVal RelatedItemCollection As RelatedItemCollection)
        'CLEAR THE LISTVIEW
        lstItems.Items.Clear()
        If RelatedItemCollection IsNot Nothing Then
            For Each RelatedItem As FendeTix.DranoTro.Components.RelatedItem In RelatedItemCollection
                RenderLink(RelatedItem)
            Next
        End If
        Me.UpdateStatus()
    End Sub
    Public Sub UpdateStatus()
        RaiseEvent OnLinkUpdateMade()
        ' The count comes from the list rows, not the collection. Three rows give "Links (3)", and
        ' no rows or a Nothing collection give "Links". A parent control must exist, because its
        ' Text is written.
        If LinkCollection IsNot Nothing Then
            If Me.lstItems.Items.Count > 0 Then
                Me.Parent.Text = "Links (" & Me.lstItems.Items.Count & ")"
            Else
                Me.Parent.Text = "Links"
            End If
        Else
            Me.Parent.Text = "Links"

        End If
    End Sub
    Public Function ParseRelatedItem() As Object

    End Function
    Public Sub InsertLink(ByVal RelatedItem As FendeTix.DranoTro.Components.RelatedItem)
        ' Calls UpdateStatus, so the caption count follows each added row.
        If LinkCollection Is Nothing Then Me.varLinkCollection = New RelatedItemCollection()
        LinkCollection.Add(RelatedItem)
        RenderLink(RelatedItem)
        Me.UpdateStatus()
    End Sub
    Public Sub LinkInsert()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        ' The dialog is shown modelessly, so this method returns before any choice is made. Each
        ' call creates a new dialog and attaches a new handler, and later choices arrive through
        ' QuickFindSelection. Adding the chosen link to the collection is left to whoever handles
        ' OnSelected.
        Dim frm As New QuickSearchDialog()
        frm.CurrentMode = QuickSearchDialog.TheCurrentMode.Link
        frm.Show()
        AddHandler frm.OnSelected, AddressOf QuickFindSelection
        Me.UpdateStatus()
        RaiseEvent OnLinkUpdateMade()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Public Sub LinkRemove()
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        If (Me.lstItems.SelectedItems.Count > 0) Then
            ' Only the first selected row is used. It is held before removal so that its Name and
            ' Tag can still be matched against the collection.
            Dim lstitem As ListViewItem = Me.lstItems.SelectedItems(0)
            Me.lstItems.SelectedItems(0).Remove()
            For Each ReletedItem As DranoTro.Components.RelatedItem In LinkCollection
                ' Rows are matched to entries by type name and identifier, and only the first
                ' matching entry is removed.
                If ReletedItem.Item_Name = lstitem.Name AndAlso ReletedItem.Item_Value2 = lstitem.Tag Then
                    LinkCollection.Remove(ReletedItem)
                    Exit For
                End If
            Next
        End If
        Me.UpdateStatus()
        RaiseEvent OnLinkUpdateMade()
        System.Windows.Forms.Cursor.Current = Cursors.Default
    End Sub
    Public Sub LinkOpen()
        Me.Cursor = Cursors.WaitCursor
        If (Me.lstItems.SelectedItems.Count > 0) Then
            'Get The Selected Item, Then get the Tag Item
            Dim lstitem As ListViewItem = Me.lstItems.SelectedItems(0)
            Dim ObjectType As TheObjectType
            Dim Identifier As Integer
            'Determine the Item Type
            Select Case lstitem.SubItems(2).Text
                Case "Work Order"
                    ObjectType = TheObjectType.WorkOrder
                    Identifier = CInt(lstitem.Tag)
                Case "User"
                    ObjectType = TheObjectType.User
                    Identifier = CInt(lstitem.Tag)
                Case "Company"
                    ObjectType = TheObjectType.Company
                    Identifier = CInt(lstitem.Tag)
                Case "Knowledge Base Article"
                    ObjectType = TheObjectType.KnowledgeBase
                    Identifier = CInt(lstitem.Tag)
                Case "Asset"
                    ObjectType = TheObjectType.Asset
                    Identifier = CInt(lstitem.Tag)
            End Select
            ' The mode is always Open here, whatever mode the row was added under.
            RaiseEvent OnSelected(QuickSearchDialog.TheCurrentMode.Open, _
                           ObjectType, _
                           Identifier)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Handles the dialog's OnSelected and raises it again with the same mode for Open or Link. Any
    ''' other mode raises nothing. DoEvents lets pending window messages run before the wait cursor
    ''' is set.
    ''' </summary>
    Public Sub QuickFindSelection(ByVal SelectionType As QuickSearchDialog.TheCurrentMode, _
                                  ByVal ObjectType As TheObjectType, _
                                  ByVal Identifier As Integer)
        Application.DoEvents()
        Me.Cursor = Cursors.WaitCursor
        Select Case SelectionType
            Case QuickSearchDialog.TheCurrentMode.Open
                RaiseEvent OnSelected(QuickSearchDialog.TheCurrentMode.Open, _
                                      ObjectType, _
                                      Identifier)
            Case QuickSearchDialog.TheCurrentMode.Link
                RaiseEvent OnSelected(QuickSearchDialog.TheCurrentMode.Link, _
                                      ObjectType, _
                                      Identifier)
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Image indexes 0 to 4 used in RenderLink point into lstImagesDranoTro, so its images must be
    ''' loaded here before rows are drawn with icons.
    ''' </summary>
    Private Sub LinkedItemsControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'ADD IMAGES TO IMAGELIST 
        Me.ImageContainerDranoTro.AddToImageList(Me.lstImagesDranoTro)
        'SET LISTVIEW SMALL IMAGELIST TO IMAGELIST 
        Me.lstItems.SmallImageList = Me.lstImagesDranoTro
        'CONVERT ITEMS FROM IMAGE CONTAINER TO IMAGE LIST 
        Me.ImageContainer.ConvertItemsToImageList(Me.lstImages, True)
    End Sub

    Private Sub lstItems_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstItems.SelectedIndexChanged
        ' Delete and Open are enabled only while a row is selected, which matches the selection
        ' checks in LinkRemove and LinkOpen.
        Me.lblDelete.Enabled = (Me.lstItems.SelectedItems.Count > 0)
        Me.lblOpen.Enabled = (Me.lstItems.SelectedItems.Count > 0)
    End Sub
    Private Sub lstItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstItems.DoubleClick
        Me.LinkOpen()
    End Sub
    Private Sub lstItems_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstItems.ColumnClick
        dtFunctions.SortColumn(e.Column, DirectCast(sender, ListView), True)
    End Sub
    Private Sub lblDelete_LinkClicked(ByVal Sender As Object) Handles lblDelete.LinkClicked
        Me.LinkRemove()
    End Sub
    Private Sub lblOpen_LinkClicked(ByVal Sender As Object) Handles lblOpen.LinkClicked
        Me.LinkOpen()
    End Sub
    Private Sub lblLink_LinkClicked(ByVal Sender As Object) Handles lblLink.LinkClicked
        Me.LinkInsert()
    End Sub
End Class
