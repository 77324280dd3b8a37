''' <summary>
''' Toolbox-hidden, and its members assume an arrangement: Parent is a DraderelBoxItem and
''' Parent.Parent is the DraderelBoxCollection.
''' </summary>
<System.ComponentModel.ToolboxItem(False)> Public Class DraderelBoxSubItem
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Walks two levels up the parent chain and returns Nothing if either level is missing, so
    ''' callers here test it before use; the grandparent is converted to DraderelBoxCollection on
    ''' return.
    ''' </summary>
    Public ReadOnly Property CollectionParent() As DraderelBoxCollection
        Get
            If Not Me.Parent Is Nothing Then
                If Not Me.Parent.Parent Is Nothing Then
                    Return Me.Parent.Parent
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If
        End Get
    End Property
#Region " Properties "

    Public Property ItemSelected() As Boolean
        Get
            Return xItemSelected
        End Get
        Set(ByVal Value As Boolean)
            xItemSelected = Value
        End Set
    End Property
    Private xItemSelected As Boolean = False
#End Region
#Region " SubBox Routines "
    Public Sub New()

        MyBase.New()
        InitializeComponent()

    End Sub

    '---------------------------------------------------------------------------
    ' Public Parameterized Class Constructor for Explicit Initialization
    '---------------------------------------------------------------------------
    Sub New(ByVal ItemText As String)

        ' Call initializer.
        MyBase.New()
        InitializeComponent()
        ' Runs after InitializeComponent because the setter writes to lblText; the control has no
        ' parent yet, so CalculateSize leaves the image unset and the tooltip text comes back as
        ' "".
        Me.ItemText = ItemText

    End Sub

    Public Sub Item_Select()
        ' Highlights the label with the system selection colours, records the state in
        ' ItemSelected, then moves selection to the parent container.
        lblText.BackColor = SystemColors.Highlight
        lblText.ForeColor = SystemColors.HighlightText
        ItemSelected = True
        Me.Parent.Select()
    End Sub

    Public Sub Item_Deselect()
        ' Nothing for a Color is Color.Empty, so the label falls back to the colours it inherits.
        lblText.BackColor = Nothing
        lblText.ForeColor = Nothing
        ItemSelected = False
    End Sub

    ''' <summary>
    ''' Delete, Add and Edit all pass through the parent DraderelBoxItem; Delete and Edit hand over
    ''' this sub-item, while Add takes no argument.
    ''' </summary>
    Public Sub Item_Delete()
        ' Parent must be a DraderelBoxItem, or the cast throws InvalidCastException.
        CType(Me.Parent, DraderelBoxItem).Collection_Delete(Me)
    End Sub

    Public Sub Item_Add()
        CType(Me.Parent, DraderelBoxItem).Collection_Add()
    End Sub

    Public Sub Item_Edit()
        CType(Me.Parent, DraderelBoxItem).Collection_Edit(Me)
    End Sub

    Public Property ItemText() As String

        Get
            Return lblText.Text
        End Get

        Set(ByVal Value As String)
            lblText.Text = Value
            ' Resizing after every text change keeps the control's width in step with the label.
            CalculateSize()
        End Set

    End Property

    ''' <summary>
    ''' Takes the icon from the collection when one is reachable, docks left, sizes the label to its
    ''' measured text and refreshes the tooltip.
    ''' </summary>
    Public Sub CalculateSize()

        If Me.CollectionParent Is Nothing = False Then
            imgPic.Image = Me.CollectionParent.ItemImage
        End If
        Me.Dock = System.Windows.Forms.DockStyle.Left

        Dim gfx As System.Drawing.Graphics = lblText.CreateGraphics
        ' The measured width is a Single converted to Integer; for example a measured 40.6 becomes
        ' 41, so the label is 41 pixels wide and the control 57.
        Dim TextSize As Integer = gfx.MeasureString(lblText.Text, lblText.Font).Width
        gfx.Dispose()

        lblText.Width = TextSize
        ' 16 pixels are added to the text width to give the control's width.
        Me.Width = 16 + TextSize
        GenerateCollectionTooltip()
    End Sub

    ''' <summary>
    ''' Joins the ItemText of every entry in the collection's Items with ", " (items "a", "b", "c"
    ''' give "a, b, c"), sets it as the tooltip on the control, picture and label, and returns it;
    ''' returns "" when there is no collection.
    ''' </summary>
    Public Function GenerateCollectionTooltip() As String
        Dim strText As String
        If Not Me.CollectionParent Is Nothing Then
            Dim Counter As Integer
            ' With an empty Items list the loop body never runs and strText is never assigned.
            For Counter = 0 To Me.CollectionParent.Items.Count - 1
                If Counter = 0 Then
                    ' Every entry in Items must be a DraderelBoxSubItem, or the cast throws.
                    strText = CType(Me.CollectionParent.Items(Counter), DraderelBoxSubItem).ItemText

                Else
                    strText = strText & ", " & CType(Me.CollectionParent.Items(Counter), DraderelBoxSubItem).ItemText
                End If
            Next

            Tooltip.SetToolTip(Me, strText)
            Tooltip.SetToolTip(Me.imgPic, strText)
            Tooltip.SetToolTip(Me.lblText, strText)

            Return strText
        Else
            Return ""

        End If


    End Function


#End Region
#Region " Event Code "

    Private Sub DraderelBoxSubItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles MyBase.Load
        ' Sizing is repeated at Load, once the control is parented, so the collection image and
        ' tooltip can be found; BringToFront changes z-order, which decides where left-docked
        ' controls line up.
        CalculateSize()
        Me.BringToFront()
    End Sub

    Private Sub DraderelBoxSubItem_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
              Handles MyBase.Paint
        ' Sizing again on each paint makes width, image and tooltip follow later changes to the
        ' text or the collection.
        CalculateSize()
    End Sub

    Private Sub lblText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles lblText.Click

    End Sub

    Private Sub lblText_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblText.MouseDown
        ' Selection goes through the parent so it can coordinate selection across its sub-items;
        ' the picture and the label both route here.
        CType(Me.Parent, DraderelBoxItem).Collection_Select(Me)
    End Sub

    Private Sub imgPic_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles imgPic.MouseDown
        CType(Me.Parent, DraderelBoxItem).Collection_Select(Me)
    End Sub

    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        ' ctxt_Popup sets Enabled from the collection flags just before the menu shows.
        If mnuAdd.Enabled = True Then Me.Item_Add()
    End Sub

    Private Sub mnuRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemove.Click
        If mnuRemove.Enabled = True Then Me.Item_Delete()
    End Sub

    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        If mnuEdit.Enabled = True Then Me.Item_Edit()
    End Sub


    Private Sub DraderelBoxSubItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Delete Then
            ' The Delete key removes whatever the parent has selected, not only this sub-item.
            CType(Me.Parent, DraderelBoxItem).Collection_DeleteSelected()

        End If
    End Sub

    Private Sub ctxt_Popup(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctxt.Popup
        If Not Me.CollectionParent Is Nothing Then
            ' Menu entries mirror the collection's ItemAllowAdd, ItemAllowEdit and ItemDelete
            ' flags; with no collection they keep their previous state.
            mnuAdd.Enabled = Me.CollectionParent.ItemAllowAdd
            mnuEdit.Enabled = Me.CollectionParent.ItemAllowEdit
            mnuRemove.Enabled = Me.CollectionParent.ItemDelete
        End If
    End Sub

    Private Sub imgPic_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles imgPic.DoubleClick
        ' Double-clicking the picture or the label edits only when the collection allows edits.
        If Me.CollectionParent.ItemAllowEdit = True Then Item_Edit()
    End Sub

    Private Sub lblText_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblText.DoubleClick
        If Me.CollectionParent.ItemAllowEdit = True Then Item_Edit()
    End Sub

    Private Sub DraderelBoxSubItem_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Leave
        ' Leaving the control and losing focus both clear the highlight and ItemSelected.
        Item_Deselect()
    End Sub

    Private Sub DraderelBoxSubItem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus
        Item_Deselect()
    End Sub

#End Region

End Class
