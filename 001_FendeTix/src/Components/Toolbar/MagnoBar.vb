Imports System.ComponentModel
Namespace Components.Toolbar

    Public Enum MagnoBarStyle
        Menu
        ToolBar
    End Enum

    Public Enum MagnoBarItemStyle
        Normal
        Separator
        SeparatorX
    End Enum

    ''' <summary>
    ''' One entry of a menu bar or context menu: its caption, image, shortcut and state, and the
    ''' entries under it (Items). One entry may stand in several menus at once; each menu shows its
    ''' own copy, built when the menu opens, and the state set here reaches every copy.
    ''' </summary>
    Public Class MagnoBarItem
        Inherits Component

        Public Event Click As EventHandler
        Public Event DropDown As EventHandler

        Private xCaption As String = ""
        Private xChecked As Boolean
        Private xEnabled As Boolean = True
        Private xVisible As Boolean = True
        Private xImage As Image
        Private xShortcut As Keys = Keys.None
        Private xItems As New ArrayList
        Private xStyle As MagnoBarItemStyle = MagnoBarItemStyle.Normal
        Private xIsDefault As Boolean
        Private xViews As New List(Of ToolStripMenuItem)
        Public Tag As Object

        Public Sub New()
        End Sub

        Public Sub New(ByVal Caption As String)
            xCaption = Caption
        End Sub

        Public Sub New(ByVal Caption As String, ByVal Image As Image, ByVal ClickHandler As EventHandler, ByVal Shortcut As Keys, Optional ByVal IsDefault As Boolean = False)
            xCaption = Caption
            xImage = Image
            xShortcut = Shortcut
            xIsDefault = IsDefault
            If ClickHandler IsNot Nothing Then AddHandler Click, ClickHandler
        End Sub

        Public Sub New(ByVal Style As MagnoBarItemStyle)
            xStyle = Style
        End Sub

        Public Property Caption() As String
            Get
                Return xCaption
            End Get
            Set(ByVal Value As String)
                xCaption = Value
                For Each x As ToolStripMenuItem In xViews : x.Text = Value : Next
            End Set
        End Property

        Public Property Checked() As Boolean
            Get
                Return xChecked
            End Get
            Set(ByVal Value As Boolean)
                xChecked = Value
                For Each x As ToolStripMenuItem In xViews : x.Checked = Value : Next
            End Set
        End Property

        Public Property Enabled() As Boolean
            Get
                Return xEnabled
            End Get
            Set(ByVal Value As Boolean)
                xEnabled = Value
                For Each x As ToolStripMenuItem In xViews : x.Enabled = Value : Next
            End Set
        End Property

        Public Property Visible() As Boolean
            Get
                Return xVisible
            End Get
            Set(ByVal Value As Boolean)
                xVisible = Value
                For Each x As ToolStripMenuItem In xViews : x.Visible = Value : Next
            End Set
        End Property

        Public Property Image() As Image
            Get
                Return xImage
            End Get
            Set(ByVal Value As Image)
                xImage = Value
                For Each x As ToolStripMenuItem In xViews : x.Image = Value : Next
            End Set
        End Property

        Public Property Shortcut() As Keys
            Get
                Return xShortcut
            End Get
            Set(ByVal Value As Keys)
                xShortcut = Value
            End Set
        End Property

        Public Property Items() As ArrayList
            Get
                Return xItems
            End Get
            Set(ByVal Value As ArrayList)
                xItems = Value
            End Set
        End Property

        Public Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
        End Sub

        Friend Sub PerformDropDown()
            RaiseEvent DropDown(Me, EventArgs.Empty)
        End Sub

        ''' <summary>The visible (and, if asked, enabled) entry at or under this one with the shortcut.</summary>
        Friend Function FindShortcut(ByVal Key As Keys, ByVal RequireEnabled As Boolean) As MagnoBarItem
            If Not xVisible OrElse (RequireEnabled AndAlso Not xEnabled) Then Return Nothing
            If xShortcut = Key AndAlso xItems.Count = 0 Then Return Me
            For Each xItem As MagnoBarItem In xItems
                Dim xFound As MagnoBarItem = xItem.FindShortcut(Key, RequireEnabled)
                If xFound IsNot Nothing Then Return xFound
            Next
            Return Nothing
        End Function

        ''' <summary>A copy of this entry for a menu strip; its entries are built when it opens.</summary>
        Friend Function CreateView() As ToolStripItem
            If xStyle <> MagnoBarItemStyle.Normal Then Return New ToolStripSeparator
            Dim xView As New ToolStripMenuItem(xCaption, xImage)
            xView.Checked = xChecked
            xView.Enabled = xEnabled
            xView.Visible = xVisible
            xView.Tag = Me
            If xShortcut <> Keys.None Then xView.ShortcutKeyDisplayString = New KeysConverter().ConvertToString(xShortcut)
            If xIsDefault Then xView.Font = New Font(xView.Font, FontStyle.Bold)
            If xItems.Count > 0 Then
                xView.DropDownItems.Add(New ToolStripSeparator)
                AddHandler xView.DropDownOpening, AddressOf OnViewDropDownOpening
            Else
                AddHandler xView.Click, AddressOf OnViewClick
            End If
            xViews.Add(xView)
            Return xView
        End Function

        Friend Sub ReleaseViews(ByVal Views As ToolStripItemCollection)
            For Each xView As ToolStripItem In Views
                Dim xItem As MagnoBarItem = TryCast(xView.Tag, MagnoBarItem)
                If xItem IsNot Nothing Then xItem.xViews.Remove(DirectCast(xView, ToolStripMenuItem))
            Next
            Views.Clear()
        End Sub

        Private Sub OnViewDropDownOpening(ByVal sender As Object, ByVal e As EventArgs)
            PerformDropDown()
            Dim xView As ToolStripMenuItem = DirectCast(sender, ToolStripMenuItem)
            ReleaseViews(xView.DropDownItems)
            For Each xItem As MagnoBarItem In xItems
                xView.DropDownItems.Add(xItem.CreateView())
            Next
        End Sub

        Private Sub OnViewClick(ByVal sender As Object, ByVal e As EventArgs)
            PerformClick()
        End Sub

        ''' <summary>A copy of this entry for a classic context menu.</summary>
        Friend Function CreateMenuItem() As MenuItem
            If xStyle <> MagnoBarItemStyle.Normal Then Return New MenuItem("-")
            Dim xMenuItem As New MenuItem(xCaption)
            xMenuItem.Checked = xChecked
            xMenuItem.Enabled = xEnabled
            xMenuItem.Visible = xVisible
            xMenuItem.DefaultItem = xIsDefault
            If xItems.Count > 0 Then
                xMenuItem.MenuItems.Add("-")
                AddHandler xMenuItem.Popup, AddressOf OnMenuItemPopup
            Else
                AddHandler xMenuItem.Click, AddressOf OnViewClick
            End If
            Return xMenuItem
        End Function

        Private Sub OnMenuItemPopup(ByVal sender As Object, ByVal e As EventArgs)
            PerformDropDown()
            Dim xMenuItem As MenuItem = DirectCast(sender, MenuItem)
            xMenuItem.MenuItems.Clear()
            For Each xItem As MagnoBarItem In xItems
                xMenuItem.MenuItems.Add(xItem.CreateMenuItem())
            Next
        End Sub

    End Class

    ''' <summary>
    ''' A menu bar whose entries are MagnoBarItems. It shows them once it is placed on a form, and
    ''' runs an entry's Click for its shortcut key.
    ''' </summary>
    Public Class MagnoBar
        Inherits MenuStrip

        Private xItems As New ArrayList
        Private xRoot As New MagnoBarItem

        Public Sub New(ByVal Style As MagnoBarStyle)
            Me.Dock = DockStyle.None
            xRoot.Items = xItems
        End Sub

        Public Shadows ReadOnly Property Items() As ArrayList
            Get
                Return xItems
            End Get
        End Property

        Protected Overrides Sub OnParentChanged(ByVal e As EventArgs)
            MyBase.OnParentChanged(e)
            xRoot.ReleaseViews(MyBase.Items)
            For Each xItem As MagnoBarItem In xItems
                MyBase.Items.Add(xItem.CreateView())
            Next
            If Parent IsNot Nothing Then HookForm()
        End Sub

        ' A bar placed in a band before the band joins its window finds the window once its handle is made.
        Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
            MyBase.OnHandleCreated(e)
            HookForm()
        End Sub

        Private Sub HookForm()
            Dim xForm As Form = FindForm()
            If xForm IsNot Nothing Then
                xForm.KeyPreview = True
                RemoveHandler xForm.KeyDown, AddressOf OnFormKeyDown
                AddHandler xForm.KeyDown, AddressOf OnFormKeyDown
            End If
        End Sub

        Private Sub OnFormKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
            If e.KeyData = Keys.None Then Exit Sub
            For Each xMenu As MagnoBarItem In xItems
                ' The menu's DropDown handlers update its entries before the entry is looked at.
                If xMenu.FindShortcut(e.KeyData, False) IsNot Nothing Then
                    xMenu.PerformDropDown()
                    Dim xFound As MagnoBarItem = xMenu.FindShortcut(e.KeyData, True)
                    e.Handled = True
                    If xFound IsNot Nothing Then
                        e.SuppressKeyPress = True
                        xFound.PerformClick()
                        Exit Sub
                    End If
                End If
            Next
        End Sub

    End Class

    ''' <summary>A context menu whose entries are MagnoBarItems, built each time it pops up.</summary>
    Public Class MagnoBarContextMenu
        Inherits ContextMenu

        Private xItems As New ArrayList

        Public Property Items() As ArrayList
            Get
                Return xItems
            End Get
            Set(ByVal Value As ArrayList)
                xItems = Value
            End Set
        End Property

        Protected Overrides Sub OnPopup(ByVal e As EventArgs)
            MyBase.OnPopup(e)
            MenuItems.Clear()
            For Each xItem As MagnoBarItem In xItems
                MenuItems.Add(xItem.CreateMenuItem())
            Next
        End Sub

    End Class

    ''' <summary>An entry of the classic form menu that shows the entries of a MagnoBarItem.</summary>
    Public Class MyMenuItem
        Inherits MenuItem

        Private xItems As New ArrayList

        Public Property Items() As ArrayList
            Get
                Return xItems
            End Get
            Set(ByVal Value As ArrayList)
                xItems = Value
            End Set
        End Property

        Protected Overrides Sub OnPopup(ByVal e As EventArgs)
            MyBase.OnPopup(e)
            MenuItems.Clear()
            For Each xItem As MagnoBarItem In xItems
                MenuItems.Add(xItem.CreateMenuItem())
            Next
        End Sub

    End Class

End Namespace
