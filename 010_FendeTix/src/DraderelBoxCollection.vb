Option Explicit On
''' <summary>
''' Double-clicking the control in the designer creates an OnItemAdded handler.
''' </summary>
<System.ComponentModel.DefaultEvent("OnItemAdded"), _
System.ComponentModel.ToolboxItem(True)> _
Public Class DraderelBoxCollection

#Region "Properties"
    ''' <summary>
    ''' Items are the child controls of the inner strip. Each one must be a DraderelBoxSubItem,
    ''' because the loops below cast every child to that type.
    ''' </summary>
    <System.ComponentModel.Browsable(True)> _
    Public Property Items() As System.Windows.Forms.Control.ControlCollection
        Get
            Return DraderelBoxItem1.Items
        End Get
        Set(ByVal value As System.Windows.Forms.Control.ControlCollection)
            DraderelBoxItem1.Items = value
        End Set
    End Property
    'This property allows the setting of an image for the item
    Dim xItemImage As System.Drawing.Image
    Public Property ItemImage() As System.Drawing.Image
        Get
            Return xItemImage
        End Get
        Set(ByVal value As System.Drawing.Image)
            xItemImage = value
        End Set
    End Property
    'This property toggles the editability of added items. If you turn it off
    'then no changes can be made on the fly
    Dim xItemAllowEdit As Boolean = True
    Public Property ItemAllowEdit() As Boolean
        Get
            Return xItemAllowEdit
        End Get
        Set(ByVal value As Boolean)
            xItemAllowEdit = value
        End Set
    End Property
    'This property controls whether items can be added to the collection
    Dim xItemAllowAdd As Boolean = True
    Public Property ItemAllowAdd() As Boolean
        Get
            Return xItemAllowAdd
        End Get
        Set(ByVal value As Boolean)
            xItemAllowAdd = value
        End Set
    End Property
    'This toggles deletion of items
    Dim xItemDelete As Boolean = True
    Public Property ItemDelete() As Boolean
        Get
            Return xItemDelete
        End Get
        Set(ByVal value As Boolean)
            xItemDelete = value
        End Set
    End Property
    'This property sets the amount of items that can be added. Useful for search options
    'where you will only ever need to see one or two values. Default 1024.
    Dim xItemMaximum As Integer = 1024
    Public Property ItemMaximum() As Integer
        Get
            Return xItemMaximum
        End Get
        Set(ByVal value As Integer)
            xItemMaximum = value
        End Set
    End Property
    'This property disables the left and right scroll buttons
    Dim xItemEnableScrolling As Boolean = True
    Public Property ItemEnableScrolling() As Boolean
        Get
            Return xItemEnableScrolling
        End Get
        Set(ByVal value As Boolean)
            xItemEnableScrolling = value
            CalculateLayout()
        End Set
    End Property

    'Text property return is overridden so that is can display
    'The tooltips
    Public Overrides Property Text() As String
        Get
            ' Any exception is swallowed, and the getter then returns Nothing rather than an empty
            ' string.
            Try
                'If user requests text, refresh the tooltips (the layout is left alone: the
                'window system reads Text often, and CalculateLayout runs Application.DoEvents)
                GenerateTooltips()
                'Now, return the collated tooltips
                If Items.Count = 0 Then Return ""
                Return CType(Items.Item(0), DraderelBoxSubItem).GenerateCollectionTooltip
            Catch Hell As Exception
            End Try
        End Get
        Set(ByVal Value As String)
            ' Setting text replaces every item with at most one new item. An empty string leaves
            ' the collection empty.
            Do While Items.Count > 0
                Items.Item(0).Dispose()
            Loop
            Items.Clear()
            If Value <> "" Then
                If Items.Count = 0 Then
                    Items.Add(New DraderelBoxSubItem(Value))
                Else
                    CType(Items.Item(0), DraderelBoxSubItem).Text = Value
                End If
            End If
            CalculateLayout()
        End Set
    End Property
#End Region

#Region "Events"
    Public Event OnItemAdded()
    Public Event OnItemRemoved(ByVal Item As DraderelBoxSubItem)
    Public Event OnItemEdited(ByVal Item As DraderelBoxSubItem)
#End Region

    ''' <summary>
    ''' 35 pixels on the right are kept for the two scroll buttons. A strip Left of 2 means it is
    ''' unscrolled. Example: a width of 189 leaves 154 pixels, so the items fit when their total
    ''' width minus the scrolled amount is under 154.
    ''' </summary>
    Public Sub CalculateScroller(ByVal CollectionWidth As Int32, ByVal LeftBound As Int32)
        'Verify collection elements are too big, and that we have more than one item
        If ItemEnableScrolling = True And Me.Items.Count > 1 Then
            'Check whether the right bound is off screen. If not, disable scrollers
            btnScrollLeft.Visible = True
            btnScrollRight.Visible = True
            ' The buttons hide only when everything fits and the strip is back at the start. After
            ' scrolling they stay until the user scrolls home.
            If CollectionWidth - LeftBound < Me.Width - 35 And DraderelBoxItem1.Left = 2 Then
                btnScrollLeft.Visible = False
                btnScrollRight.Visible = False
            End If
            If CollectionWidth - LeftBound < Me.Width - 35 Then
                btnScrollRight.Enabled = False
            Else
                btnScrollRight.Enabled = True
            End If
            If DraderelBoxItem1.Left = 2 Then
                btnScrollLeft.Enabled = False
            Else
                btnScrollLeft.Enabled = True
            End If
        Else
            btnScrollLeft.Visible = False
            btnScrollRight.Visible = False
            DraderelBoxItem1.Left = 2
            LeftBound = 2
        End If
        'If we have no items, display the lookup
        If Items.Count = 0 Then
            lblLookup.Visible = True
        Else
            lblLookup.Visible = False
        End If
        'Are we allowed to lookup?
        If ItemAllowAdd = False Then
            ' The lookup label shows only when there are no items and adding is allowed.
            lblLookup.Visible = False
        End If
        'Is the scrollbars visible?
        If btnScrollLeft.Visible = False Then
            ' Adding LeftBound keeps the strip's right edge fixed while it slides left. Example:
            ' Left -40 with buttons gives a width of 40 + 154 = 194, ending at 154.
            DraderelBoxItem1.Width = LeftBound + (Me.Width - 6)
        Else
            DraderelBoxItem1.Width = LeftBound + (Me.Width - 35)
        End If
    End Sub

    Public Sub CalculateLayout()
        ' Tooltips are rebuilt first so that Text reads current values.
        GenerateTooltips()
        Dim CollectionWidth As Integer
        Dim LeftBound As Integer = Math.Abs(DraderelBoxItem1.Left)
        CollectionWidth = GetCollectionWidth()
        CalculateScroller(CollectionWidth, LeftBound)
        ' This lets each one-pixel scroll step repaint. It also runs queued events mid-call, so
        ' handlers can re-enter this method.
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Public Sub GenerateArrows()
        ' Marlett draws these characters as arrow glyphs, replacing the designer's < and >.
        Dim ArrowFont As New System.Drawing.Font("Marlett", 10)
        btnScrollLeft.Font = ArrowFont
        btnScrollLeft.Text = "3"
        btnScrollRight.Font = ArrowFont
        btnScrollRight.Text = "4"
    End Sub

    Public Sub Reset()
        ' 2 is the unscrolled position that CalculateScroller tests for.
        DraderelBoxItem1.Left = 2
        CalculateLayout()
    End Sub

    ''' <summary>
    ''' Returns 0 when there are no items. It is declared without a type, so the sum comes back as
    ''' Object.
    ''' </summary>
    Public Function GetCollectionWidth()
        Dim CollectionWidth As Integer
        Dim DraderelBoxSubItem1 As DraderelBoxSubItem
        For Each DraderelBoxSubItem1 In Items
            CollectionWidth = CollectionWidth + DraderelBoxSubItem1.Width
        Next
        Return CollectionWidth
    End Function

    Public Sub ItemAdded()
        ' This only requests an addition; nothing is added here and ItemMaximum is not checked.
        ' The lookup label and the Lookup menu both raise it. Layout runs after the handlers, so
        ' items they add are laid out.
        RaiseEvent OnItemAdded()
        CalculateLayout()
    End Sub

    Public Sub ItemRemoved(ByVal Item As DraderelBoxSubItem)
        ' The item has already left the collection when this is raised.
        RaiseEvent OnItemRemoved(Item)
        CalculateLayout()
    End Sub

    Public Sub ItemEdited(ByVal Item As DraderelBoxSubItem)
        RaiseEvent OnItemEdited(Item)
        CalculateLayout()
    End Sub

    Public Sub GenerateTooltips()
        Dim DraderelBoxSubItem1 As DraderelBoxSubItem
        Try
            ' An exception, such as a child that is not a DraderelBoxSubItem, ends the loop
            ' silently and leaves later tooltips unrefreshed.
            For Each DraderelBoxSubItem1 In Items
                DraderelBoxSubItem1.GenerateCollectionTooltip()
            Next
        Catch Hell As Exception
        End Try
    End Sub
    Private Sub DraderelBoxItem1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles DraderelBoxItem1.Load
        CalculateLayout()
    End Sub

    Private Sub DraderelBoxCollection_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GenerateArrows()
        CalculateLayout()
    End Sub

    Private Sub DraderelBoxCollection_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        CalculateLayout()
    End Sub

    Private Sub btnScrollLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScrollLeft.Click
        ' Scrolls up to 76 pixels, one at a time, rerunning layout at each step. It stops early
        ' once the button disables at either end.
        For X As Integer = 0 To 75
            If btnScrollLeft.Enabled = True Then
                DraderelBoxItem1.Left = DraderelBoxItem1.Left + 1
                CalculateLayout()
            End If
        Next
    End Sub

    Private Sub btnScrollRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnScrollRight.Click
        For X As Integer = 0 To 75
            If btnScrollRight.Enabled = True Then
                DraderelBoxItem1.Left = DraderelBoxItem1.Left - 1
                CalculateLayout()
            End If
        Next
    End Sub

    Private Sub lblLookup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLookup.Click
        If ItemAllowAdd = True Then
            ItemAdded()
        End If
    End Sub
End Class
