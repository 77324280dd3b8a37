' Turns the saved favorites folder tree into UI views: TreeView nodes, or nested MagnoBarItem
' menus. Both are built recursively, with each folder's subfolders placed before its favorites and
' the source object kept in each Tag. The menu click handlers read the Favorite back from the Tag
' and either open the matching work order, asset, article, search or statistics dialog, or fill in
' the export form. The Locate overloads search the nested folder collections by reference or by
' path, and Favorite is the serializable record each folder holds.
Imports System.Xml.Serialization
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Forms

Namespace DranoTro.Management.Favorites
Module ModFavorites
#Region "Main Import"
    ''' <summary>
    ''' Walks the folders depth-first, filling each child node before it is added to its parent.
    ''' Folder nodes carry the folder in Tag and favorite nodes carry the Favorite, so click code
    ''' can tell them apart by Tag type.
    ''' </summary>
    Private Sub PopulateNode(ByVal TreeNode As TreeNode, ByVal Folder As Components.Folder_OLDVERSION, Optional ByVal ShowFavoriteItems As Boolean = True)
        TreeNode.Tag = Folder
        For Each TF As Components.Folder_OLDVERSION In Folder.Folders
            ' ParentFolder is not saved with the settings, so it is joined again here.
            TF.ParentFolder = Folder
            Dim FolderNode As New TreeNode(TF.FolderName)
            PopulateNode(FolderNode, TF, ShowFavoriteItems)
            TreeNode.Nodes.Add(FolderNode)
        Next
        If ShowFavoriteItems Then
            For Each TN As Favorite In Folder.FolderItems
                ' ItemCaption is typed Object, so it is converted to text for the node label.
                TreeNode.Nodes.Add(New TreeNode(CStr(TN.ItemCaption)) With {.Tag = TN})
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills the tree with one root node, "Favorites", holding the favorites folder's subfolders
    ''' and, with ShowFavoriteItems, its favorites; Expand opens the root.
    ''' </summary>
    Public Sub Favorites_Populate(ByVal Tree As TreeView, ByVal ShowFavoriteItems As Boolean, ByVal Expand As Boolean)
        ' Clearing first makes repeated calls rebuild the tree rather than append a second root.
        Tree.Nodes.Clear()
        Dim Root As New TreeNode("Favorites")
        PopulateNode(Root, FendeTix.DranoTro.Settings.ModSettings.FavoritesFolder, ShowFavoriteItems)
        Tree.Nodes.Add(Root)
        If Expand Then Root.Expand()
    End Sub
    ''' <summary>
    ''' Builds a submenu for every folder, recursively, then one entry per favorite. With
    ''' OnlySearchFavorites, only Search favorites are added, and they are wired to the export
    ''' handler; otherwise every favorite is wired to mnu_OpenFavorite. Folders are added even when
    ''' the filter leaves them no entries.
    ''' </summary>
    Public Sub PopulateMenuItem(ByVal Menu As FendeTix.Components.Toolbar.MagnoBarItem, ByVal Folder As Components.Folder_OLDVERSION, Optional ByVal OnlySearchFavorites As Boolean = False)
        For Each TF As Components.Folder_OLDVERSION In Folder.Folders
            Dim TreeMenuItem As New FendeTix.Components.Toolbar.MagnoBarItem(TF.FolderName)
            TreeMenuItem.Image = modForms.frmMain.ImagingComponent.img16Folder.ItemImage
            TreeMenuItem.Tag = TF
            PopulateMenuItem(TreeMenuItem, TF, OnlySearchFavorites)
            Menu.Items.Add(TreeMenuItem)
        Next
        With Folder
            For Each TN As Favorite In .FolderItems
                Dim TI As New FendeTix.Components.Toolbar.MagnoBarItem
                ' The caption shows type and ID; for example, a WorkOrder with ItemID 42 and
                ' caption "Printer" reads "Work Order ID 42: Printer". An ItemType not listed here
                ' leaves the caption and image unset.
                Select Case TN.ItemType
                    Case TheObjectType.Asset
                        TI.Caption = "Asset ID " & CStr(TN.ItemID) & ": " & TN.ItemCaption
                        TI.Image = modForms.frmMain.ImagingComponent.img16Asset.ItemImage
                    Case TheObjectType.KnowledgeBase
                        TI.Caption = "KB ID " & CStr(TN.ItemID) & ": " & TN.ItemCaption
                        TI.Image = modForms.frmMain.ImagingComponent.imgKbArticle.ItemImage
                    Case TheObjectType.Search
                        TI.Caption = "Search: " & TN.ItemCaption
                        TI.Image = modForms.frmMain.ImagingComponent.img16PrintFavorite.ItemImage
                    Case TheObjectType.User
                        TI.Caption = "User ID " & CStr(TN.ItemID) & ": " & TN.ItemCaption
                        TI.Image = modForms.frmMain.ImagingComponent.img16People.ItemImage
                    Case TheObjectType.WorkOrder
                        TI.Caption = "Work Order ID " & CStr(TN.ItemID) & ": " & TN.ItemCaption
                        TI.Image = modForms.frmMain.ImagingComponent.img16WorkOrder.ItemImage
                    Case TheObjectType.Statistic
                        TI.Caption = "Statistic: " & TN.ItemCaption
                        TI.Image = modForms.frmMain.ImagingComponent.img16Stat.ItemImage
                End Select
                TI.Tag = TN
                If OnlySearchFavorites = True And TN.ItemType = TheObjectType.Search Then
                    AddHandler TI.Click, AddressOf mnu_OpenFavoriteSearchForExport
                    Menu.Items.Add(TI)
                ElseIf OnlySearchFavorites = False Then
                    AddHandler TI.Click, AddressOf mnu_OpenFavorite
                    Menu.Items.Add(TI)
                End If
            Next
        End With
        ' Counted after both folders and favorites, so only a menu with neither, or one whose
        ' favorites were all filtered out, gets the disabled "(Empty)" entry.
        If Menu.Items.Count = 0 Then
            Dim EmptyItem As New FendeTix.Components.Toolbar.MagnoBarItem("(Empty)")
            EmptyItem.Enabled = False
            Menu.Items.Add(EmptyItem)
        End If
    End Sub
    ''' <summary>
    ''' Matches by reference identity, depth-first, and returns the instance found in the
    ''' collection. A Nothing collection, or no match, yields Nothing, and any exception during the
    ''' walk also returns Nothing.
    ''' </summary>
    Public Function Locate(ByVal Folder As Components.Folder_OLDVERSION, ByVal Collection As ArrayList) As Components.Folder_OLDVERSION
        Dim xFolder As Components.Folder_OLDVERSION
        Try
            If Not Collection Is Nothing Then
                For I As Integer = 0 To Collection.Count - 1
                    Dim _TF As Components.Folder_OLDVERSION = Collection.Item(I)
                    If _TF Is Folder Then
                        Return _TF
                    End If
                    xFolder = Locate(Folder, _TF.Folders)
                    If Not xFolder Is Nothing Then
                        Return xFolder
                    End If
                Next
            End If
            Return xFolder
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' The folder whose GetFolderPath is Path (case ignored), searched depth-first; Nothing if none.
    ''' </summary>
    Public Function Locate(ByVal Path As String, ByVal Collection As ArrayList) As Components.Folder_OLDVERSION
        If Collection Is Nothing Then Return Nothing
        For Each TF As Components.Folder_OLDVERSION In Collection
            ' Paths are compared ordinally and without regard to case, so two paths differing only
            ' in letter case match. A parent folder is tested before its subfolders.
            If String.Equals(TF.GetFolderPath, Path, StringComparison.OrdinalIgnoreCase) Then Return TF
            Dim Found As Components.Folder_OLDVERSION = Locate(Path, TF.Folders)
            If Found IsNot Nothing Then Return Found
        Next
        Return Nothing
    End Function
    Public Function GetFolderPath(ByVal Folder As Components.Folder_OLDVERSION) As String

    End Function
    ''' <summary>
    ''' Dispatches on ItemType: Search switches the main window to search mode, and WorkOrder, Asset
    ''' and KnowledgeBase open by ItemID. A Statistic runs the generator on the stored Search, which
    ''' ItemData must hold. An item with no Tag, or of a type not listed, does nothing.
    ''' </summary>
    Public Sub mnu_OpenFavorite(ByVal sender As Object, ByVal e As EventArgs)
        Dim SenderItem As FendeTix.Components.Toolbar.MagnoBarItem = CType(sender, FendeTix.Components.Toolbar.MagnoBarItem)
        If SenderItem.Tag Is Nothing = False Then
            Dim _Favorite As Favorite = CType(SenderItem.Tag, Favorite)
            Select Case _Favorite.ItemType
                Case TheObjectType.Search
                    SetFavorite_Search(_Favorite)
                Case TheObjectType.WorkOrder
                    modForms.frmMain.Open_WorkOrderItem(_Favorite.ItemID, True)
                Case TheObjectType.Asset
                    modForms.frmMain.Open_AssetItem(_Favorite.ItemID, True)
                Case TheObjectType.KnowledgeBase
                    modForms.frmMain.Open_ArticleItem(_Favorite.ItemID, True)
                Case TheObjectType.Statistic
                    Dim _CurrentStats As New frmStatisticsGenerator
                    _CurrentStats.CurrentSearch = CType(_Favorite.ItemData, Components.Search)
                    Dim _CurrentDialogResult As DialogResult = _CurrentStats.ShowDialog()
                    ' A Cancel result from the generator is reported as a failure to build the
                    ' query.
                    If _CurrentDialogResult = DialogResult.Cancel Then
                        MessageBox.Show("The selected statistics query could not be generated.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
            End Select
        End If
    End Sub
    ''' <summary>
    ''' Sets the export form's folder type from the saved search's Search_Folder; any value other
    ''' than the four listed, such as "\Reports", falls back to WorkOrders. The favorite's caption
    ''' is shown, and the Favorite itself goes into the text box's Tag for later use.
    ''' </summary>
    Public Sub mnu_OpenFavoriteSearchForExport(ByVal sender As Object, ByVal e As EventArgs)
        Dim SenderItem As FendeTix.Components.Toolbar.MagnoBarItem = CType(sender, FendeTix.Components.Toolbar.MagnoBarItem)
        If SenderItem.Tag Is Nothing = False Then
            Dim _Favorite As Favorite = CType(SenderItem.Tag, Favorite)
            Select Case _Favorite.ItemType
                Case TheObjectType.Search
                    Dim _SearchFolder As String = CType(_Favorite.ItemData, Components.Search).Search_Folder
                    Select Case _SearchFolder
                        Case Is = "\Users"
                            modForms.frmExport.CurrentFolderType = TheFolderType.Users
                        Case Is = "\Companies"
                            modForms.frmExport.CurrentFolderType = TheFolderType.Company
                        Case Is = "\Knowledge base"
                            modForms.frmExport.CurrentFolderType = TheFolderType.KnowledgeBase
                        Case Is = "\Assets"
                            modForms.frmExport.CurrentFolderType = TheFolderType.Asset
                        Case Else
                            modForms.frmExport.CurrentFolderType = TheFolderType.WorkOrders
                    End Select
                    modForms.frmExport.txtExportSearchFavorite.Text = _Favorite.ItemCaption
                    modForms.frmExport.txtExportSearchFavorite.Tag = _Favorite
            End Select
        End If
    End Sub
    ''' <summary>
    ''' The mode, menu checks and button states change only when the main window is not already in
    ''' search mode. The panel receives the favorite in every case.
    ''' </summary>
    Public Sub SetFavorite_Search(ByVal Favorite As Favorite)
        If Not modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Search Then
            modForms.frmMain.CurrentManagementMode = TheCurrentManagementMode.Search
            modForms.frmMain.mnuSearch.Checked = True
            modForms.frmMain.btnFolders.Pushed = False
            modForms.frmMain.mnuFolders.Checked = False
            modForms.frmMain.btnSearch.Pushed = True
        End If
        modForms.frmMain.pnlFenraNor.MagnoSearchPanel.SetFavorite(Favorite)
    End Sub
#End Region
End Module

#Region "Favorites Component"
''' <summary>
''' Serializable, with XmlInclude(Search) so XmlSerializer can write a Search held in the
''' Object-typed ItemData. The code here reads ItemData as a Search for Search and Statistic
''' favorites. ItemType defaults to Search.
''' </summary>
<Serializable(), _
XmlInclude(GetType(Search))> _
Public Class Favorite
    Public ItemID As Integer
    Public ItemCaption As Object
    Public ItemType As TheObjectType = TheObjectType.Search
    Public ItemData As Object
    Public ItemSearchFields As New ArrayList
End Class
#End Region
End Namespace
