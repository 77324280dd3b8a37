' Stores, finds and arranges the folder tree that holds the program's records, and searches the
' items inside folders. Folders are loaded from the flat "folders" object store and matched only
' by their Path string. Folder_GetFolderHierarchy rebuilds the tree in memory, and renames and
' moves rewrite the Path of each descendant before the folder itself is saved. The tree,
' content-list and database search methods skip per-folder permission checks when
' Session.DisableFolderRestrictions is set, while the separate "DAP" setting adds a per-item
' data-access check. Searches are routed by CurrentDataMode either to DatabaseAccess, which walks
' folder items in memory, or to WebServiceAccess, which serializes the Search and asks the server.
Imports System.Web.Services
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.WebServicesLayer
Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Components

    ''' <summary>
    ''' Holds no fields of its own. Every method declared directly in this class is Shared and works
    ''' through the Objects_* methods inherited from DataManagement and the current Session.
    ''' </summary>
    Public Class FolderManagement
        Inherits DataManagement

#Region "Folder Management"


        Public Shared Function Folder_Retrieve(ByVal Path As String) As Folder
            ' A client in the server's data mode has no database of its own: its searches send the
            ' folder's path, and the server looks the folder up.
            If CurrentDataMode = TheDataMode.WebService Then Return Nothing
            Try
                ' Reads the whole folder store and scans it in order, so the first folder whose
                ' Path equals the argument exactly is returned. There is no keyed lookup, so the
                ' cost grows with the number of stored folders.
                Dim FolderCollection As ObjectBaseCollection = Objects_Retrieve("folders", "")
                If Not IsNothing(FolderCollection) Then
                    For Each Item As ObjectBase In FolderCollection
                        Dim TestFolder As Folder = Item.ConvertTo(GetType(Folder))

                        If TestFolder.Path = Path Then
                            Return TestFolder
                        End If
                    Next

                    Return Nothing
                Else
                    Return Nothing
                End If
            Catch ex As Exception

                ' Any failure while loading or converting folders is reported the same way as a
                ' missing folder, so callers cannot tell the two apart.
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the folder only when it exists and UserAuthenticated accepts the credentials for
        ''' that folder. A missing folder, a rejected user and an exception all give Nothing, which
        ''' Folder_RetrieveContentsList reports as a Restricted header.
        ''' </summary>
        Public Shared Function Folder_Retrieve(Username As String, Password As String, Path As String) As Folder
            Try
                Dim RequestedFolder As Folder = Folder_Retrieve(Path)

                If Not IsNothing(RequestedFolder) Then
                    If UserManagement.UserAuthenticated(Username, Password, RequestedFolder) = TheRequestResponse.True Then
                        Return RequestedFolder
                    Else
                        Return Nothing
                    End If
                Else
                    Return Nothing
                End If
            Catch ex As Exception

                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Maps each built-in folder type to its fixed root path, for example KnowledgeBase to
        ''' "\Knowledge Base" and FollowUps to "\Follow-ups", then looks that path up like any
        ''' other. Each of these root paths begins with a backslash.
        ''' </summary>
        Public Shared Function Folder_Retrieve(FolderType As TheFolderType) As Folder
            Dim FolderName As String

            Select Case FolderType
                Case TheFolderType.Asset
                    FolderName = "\Assets"
                Case TheFolderType.Company
                    FolderName = "\Companies"
                Case TheFolderType.KnowledgeBase
                    FolderName = "\Knowledge Base"
                Case TheFolderType.Users
                    FolderName = "\Users"
                Case TheFolderType.WorkOrders
                    FolderName = "\Work Orders"
                Case TheFolderType.Bulletins
                    FolderName = "\Bulletins"
                Case TheFolderType.Products
                    FolderName = "\Products"
                Case TheFolderType.FollowUps
                    FolderName = "\Follow-ups"
            End Select

            Return Folder_Retrieve(FolderName)
        End Function

        ''' <summary>
        ''' Saves the folder over the stored record selected by its Path and returns the response
        ''' code carried by the Objects_Save result.
        ''' </summary>
        Public Shared Function Folder_Save(Folder As Folder) As TheRequestResponse
            Try
                Dim PersistentRetrievedFolder As Folder = Folder_Retrieve(Folder.Path)

                If Not IsNothing(PersistentRetrievedFolder) Then
                    If PersistentRetrievedFolder.Path <> Folder.Path Then
                        Return TheRequestResponse.Folder_AlreadyExists
                    End If
                End If

                ' The third argument selects which stored record is overwritten by quoting the
                ' path into a filter; for a folder at \Assets it reads Path="\Assets".
                Return Objects_Save("folders", Folder, "Path=""" & Folder.Path & """").Response
            Catch ex As Exception

            End Try
        End Function

        ''' <summary>
        ''' Creates a new folder record only when no folder already has its path. A Nothing argument
        ''' or any exception gives Unknown rather than Folder_NotFound.
        ''' </summary>
        Public Shared Function Folder_Create(Folder As Folder) As TheRequestResponse
            Try
                If Not IsNothing(Folder) Then
                    If IsNothing(Folder_Retrieve(Folder.Path)) Then
                        Return Objects_Create("folders", Folder).Response
                    Else
                        Return TheRequestResponse.Folder_AlreadyExists
                    End If
                Else
                    Return TheRequestResponse.Unknown
                End If
            Catch ex As Exception

                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Renames the folder at Path. It loads that folder with its full subtree (LimitScope
        ''' False) and rewrites every descendant's path under the new name through
        ''' Folder_UpdateSubFolders. Only then does it save the folder itself, found by its old
        ''' path.
        ''' </summary>
        Public Shared Function Folder_Rename(Path As String, NewName As String) As TheRequestResponse
            Try
                Dim NewFolder As Folder = Folder_GetFolderHierarchy(Path, False)

                If Not IsNothing(NewFolder) Then
                    ' Proceeds when no folder sits at the renamed path, or when the renamed path
                    ' equals the current one, so renaming a folder to its own name still saves.
                    ' Any other clash returns Folder_AlreadyExists before anything is written.
                    If IsNothing(Folder_Retrieve(NewFolder.Rename(NewName))) Or NewFolder.Rename(NewName) = NewFolder.Path Then
                        'rename subfolders
                        Folder_UpdateSubFolders(NewFolder.Rename(NewName), NewFolder.Folders(True, False))

                        ' The record is found by the original Path argument, not by
                        ' NewFolder.Path. Replacing the in-memory Path here therefore does not
                        ' lose the stored row.
                        NewFolder.Path = NewFolder.Rename(NewName)
                        Return Objects_Save("folders", NewFolder, "Path=""" & Path & """").Response
                    Else
                        Return TheRequestResponse.Folder_AlreadyExists
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception

                Return TheRequestResponse.False
            End Try
        End Function

        ''' <summary>
        ''' Recursively rewrites the paths of a subtree. Each child's new path is the parent's new
        ''' path plus a backslash and the child's FolderName, so NewPath "\Projects2" and child
        ''' "Docs" give "\Projects2\Docs". Each child is saved under its original path before its
        ''' own children are visited.
        ''' </summary>
        Public Shared Function Folder_UpdateSubFolders(NewPath As String, FolderHierarchyCollection As FolderHierarchyCollection)
            For Each TempFolder As Folder In FolderHierarchyCollection
                Dim FolderName As String = TempFolder.FolderName
                Dim OriginalPath As String = TempFolder.Path

                TempFolder.Path = NewPath & "\" & FolderName
                Dim SaveResponse As TheRequestResponse = Objects_Save("folders", TempFolder, "Path=""" & OriginalPath & """").Response

                ' A child's own children are moved only when its save returned True. If the save
                ' fails, that branch keeps its old paths and the loop carries on with the next
                ' sibling.
                If SaveResponse = TheRequestResponse.True Then
                    ' Recurses with the children loaded on this child, passing the child's already
                    ' rewritten path as their new parent path.
                    Folder_UpdateSubFolders(TempFolder.Path, TempFolder.Folders)
                End If
            Next
        End Function

        ''' <summary>
        ''' Wraps the path-based rename and also updates the caller's Folder object. Its Path
        ''' changes only when the rename returned True; on any other response the object is left as
        ''' it was.
        ''' </summary>
        Public Shared Function Folder_Rename(Folder As Folder, NewName As String) As TheRequestResponse
            Try
                If Not IsNothing(Folder) Then
                    Dim Response As TheRequestResponse = Folder_Rename(Folder.Path, NewName)

                    If Response = TheRequestResponse.True Then
                        Folder.Path = Folder.Rename(NewName)
                        Return Response
                    Else
                        Return Response
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception

                Return TheRequestResponse.False
            End Try
        End Function

        ''' <summary>
        ''' Moves SourceFolder under DestinationPath. Folder.MoveIsLegal decides first whether the
        ''' move is allowed, and a refusal comes back as Folder_DestinationSourceTheSame. The
        ''' destination folder must already exist, otherwise the result is Folder_NotFound.
        ''' </summary>
        Public Shared Function Folder_Move(SourceFolder As Folder, DestinationPath As String) As TheRequestResponse
            Try
                If Folder.MoveIsLegal(SourceFolder.Path, DestinationPath) Then
                    If Not IsNothing(SourceFolder) Then
                        If Not IsNothing(Folder_Retrieve(DestinationPath)) Then
                            ' The old path is kept because the stored record must still be found
                            ' by it after SourceFolder.Path has been replaced below.
                            Dim OriginalPath As String = SourceFolder.Path
                            ' Descendants are repathed before the moved folder itself is saved,
                            ' the same order Folder_Rename uses. Unlike Folder_Rename, the
                            ' children come from SourceFolder as the caller loaded it, not from a
                            ' freshly built hierarchy.
                            Folder_UpdateSubFolders(SourceFolder.Move(DestinationPath), SourceFolder.Folders(True, False))
                            SourceFolder.Path = SourceFolder.Move(DestinationPath)

                            Return Objects_Save("folders", SourceFolder, "Path=""" & OriginalPath & """").Response
                        Else
                            Return TheRequestResponse.Folder_NotFound
                        End If
                    Else
                        Return TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Return TheRequestResponse.Folder_DestinationSourceTheSame
                End If
            Catch ex As Exception

                Return TheRequestResponse.False
            End Try
        End Function

        ''' <summary>
        ''' Asks Objects_Delete to remove the folder identified by the Path field and returns its
        ''' response code. An exception gives False.
        ''' </summary>
        Public Shared Function Folder_Delete(Path As String) As TheRequestResponse
            Try
                Dim TheResponse As Response = Objects_Delete(New Fields.Field("Path", Path), TheObjectType.Folder)
                Return TheResponse.Response
            Catch ex As Exception
                Return TheRequestResponse.False
            End Try
        End Function

        ''' <summary>
        ''' Loads the full folder store and builds a tree from it. An empty Path yields a new root
        ''' Folder with an empty path whose children are the top-level folders; otherwise the stored
        ''' folder with that path becomes the root. LimitScope True attaches only direct children,
        ''' without filling their own Folders.
        ''' </summary>
        Public Shared Function Folder_GetFolderHierarchy(Optional ByVal Path As String = "", Optional ByVal LimitScope As Boolean = False) As Folder
            Try
                Dim BaseCollection As ObjectBaseCollection = Objects_Retrieve("folders", "")

                If Not IsNothing(BaseCollection) Then
                    ' The collection is converted to Folder items before it is walked, because the
                    ' overloads below iterate it As Folder.
                    BaseCollection.ConvertTo(GetType(Folder))

                    Return Folder_GetFolderHierarchy(BaseCollection, Path, LimitScope)
                Else
                    Return Nothing
                End If
            Catch ex As Exception

                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Builds the tree from an already loaded collection. Every item is tested against the root
        ''' with IsSubFolder. Unless LimitScope is set, a matching item is first filled with its own
        ''' descendants through the ByRef overload and then added, so the Folder objects from the
        ''' collection become the tree's nodes. Each level scans the whole collection again.
        ''' </summary>
        Public Shared Function Folder_GetFolderHierarchy(FolderObjectBaseCollection As ObjectBaseCollection, Optional ByVal Path As String = "", Optional ByVal LimitScope As Boolean = False)
            Dim CurrentFolder As Folder

            If Path = "" Then
                CurrentFolder = New Folder
                CurrentFolder.Path = ""
            Else
                CurrentFolder = Folder_GetFolderByPathFromObjectBaseCollection(Path, FolderObjectBaseCollection)
            End If

            For Each TempFolder As Folder In FolderObjectBaseCollection
                If CurrentFolder.IsSubFolder(TempFolder.Path) Then
                    If Not LimitScope Then
                        Folder_GetFolderHierarchy(FolderObjectBaseCollection, TempFolder)
                    End If

                    CurrentFolder.Folders.Add(TempFolder)
                End If
            Next

            Return CurrentFolder
        End Function

        ''' <summary>
        ''' Recursive helper that fills CurrentFolder.Folders with each item IsSubFolder accepts,
        ''' descending into every child before it is added. It always goes to full depth, since it
        ''' has no LimitScope.
        ''' </summary>
        Public Shared Function Folder_GetFolderHierarchy(FolderObjectBaseCollection As ObjectBaseCollection, ByRef CurrentFolder As Folder)
            Dim TempFolder As Folder

            For Each TempFolder In FolderObjectBaseCollection
                If CurrentFolder.IsSubFolder(TempFolder.Path) Then
                    Folder_GetFolderHierarchy(FolderObjectBaseCollection, TempFolder)
                    CurrentFolder.Folders.Add(TempFolder)
                End If
            Next

            Return CurrentFolder
        End Function

        ''' <summary>
        ''' Linear scan for the first item whose Path equals Path exactly. When none matches, the
        ''' function reaches its end and returns Nothing.
        ''' </summary>
        Public Shared Function Folder_GetFolderByPathFromObjectBaseCollection(Path As String, FolderObjectbaseCollection As ObjectBaseCollection) As Folder
            For Each FolderItem As Folder In FolderObjectbaseCollection
                If FolderItem.Path = Path Then
                    Return FolderItem
                End If
            Next
        End Function

        ''' <summary>
        ''' Returns one slot per entry of Folder.Folders, indexed by IndexOf, each {FolderName,
        ''' Path, type as Integer, child array}. Slots for Bulletins, folders hidden from the user
        ''' and filtered-out types stay Nothing, so consumers must skip Nothing entries. Folder must
        ''' not be Nothing.
        ''' </summary>
        Public Shared Function Folder_RetrieveTreeView(UserName As String, Password As String, Folder As Folder, SpecialFolders As Boolean)
            ' Compared with SpecialFolders below. Since both are Boolean, the ElseIf branch is
            ' reached exactly when SpecialFolders is True.
            Const ShowSpecialFolders As Boolean = True

            If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.True Then
                ' One slot per child, so a slot's index matches the child's IndexOf in
                ' Folder.Folders. A folder with no children gives an empty array (upper bound -1),
                ' which ends the recursion.
                Dim TempFolderComponent(Folder.Folders.Count - 1) As Object
                ' When folder restrictions are disabled for the session, the per-folder
                ' ViewInHierarchy check is skipped and every non-Bulletins child is considered.
                Dim DAP As Boolean = Session.DisableFolderRestrictions

                For Each TempFolder As Folder In Folder.Folders
                    'this is part of the hidden folder support
                    If TempFolder.FolderType <> TheFolderType.Bulletins Then
                        If Not DAP Then
                            'this is the access of the folder for purposes of hierarchy
                            Dim TempFolderPermissions As FolderPermissionEntry
                            ' The folder-level authentication call is made for the permission
                            ' entry passed to it. Its return value is not checked here, so
                            ' visibility rests on ViewInHierarchy alone.
                            UserManagement.UserAuthenticated(UserName, Password, TempFolder, TempFolderPermissions)

                            'make folder visible in hierarchy
                            If Not TempFolderPermissions.ViewInHierarchy Then
                                Continue For
                            End If
                        End If

                        'get subitems
                        If Not SpecialFolders Then
                            ' Without special folders only plain folders and work-order folders
                            ' appear. Recursion keeps the same filter, so a special folder and
                            ' everything beneath it are left out.
                            If TempFolder.FolderType = TheFolderType.Folder Or TempFolder.FolderType = TheFolderType.WorkOrders Then
                                ' The fourth element recurses with the same credentials and flag,
                                ' so the nesting depth of the result follows the visible tree.
                                TempFolderComponent(Folder.Folders.IndexOf(TempFolder)) = {TempFolder.FolderName, TempFolder.Path, CInt(TempFolder.FolderType), Folder_RetrieveTreeView(UserName, Password, TempFolder, SpecialFolders)}
                            End If
                        ElseIf SpecialFolders = ShowSpecialFolders Then
                            If TempFolder Is Nothing Then
                                Continue For
                            End If

                            ' With special folders, every non-Bulletins type is included, such as
                            ' Users, Company and Products, again recursing with the same flag.
                            TempFolderComponent(Folder.Folders.IndexOf(TempFolder)) = {TempFolder.FolderName, TempFolder.Path, CInt(TempFolder.FolderType), Folder_RetrieveTreeView(UserName, Password, TempFolder, SpecialFolders)}
                        End If
                    End If
                Next

                Return TempFolderComponent
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Lists the folder types that Folder_PopulateTreeView never adds as nodes: Bulletins,
        ''' FollowUps, Products and None. Every other type returns False.
        ''' </summary>
        Public Shared Function Folder_IsInvisible(FolderType As TheFolderType) As Boolean
            Select Case FolderType
                Case TheFolderType.Bulletins, TheFolderType.FollowUps, TheFolderType.Products, TheFolderType.None
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>
        ''' Fills a Windows Forms tree with the folder hierarchy, loading the full tree when no
        ''' Folder is given. Each node's Tag holds its Folder object, and its icon index is chosen
        ''' by folder type.
        ''' </summary>
        Public Shared Sub Folder_PopulateTreeView(ByRef TreeNodeCollection As System.Windows.Forms.TreeNodeCollection, Optional ByVal Folder As Folder = Nothing, Optional ByVal ShowAdvanced As Boolean = True, Optional ByVal ExpandAll As Boolean = False)
            Dim FolderItem As Folder
            Dim Node As System.Windows.Forms.TreeNode

            ' The target collection is cleared first, so calling this again on the same nodes
            ' replaces the nodes rather than appending to them.
            TreeNodeCollection.Clear()

            If Folder Is Nothing Then
                FolderItem = Folder_GetFolderHierarchy
            Else
                FolderItem = Folder
            End If

            For Each Item As Folder In FolderItem.Folders
                Node = New System.Windows.Forms.TreeNode
                Node.Text = Item.GetFolderName
                Node.Tag = Item

                'set icons
                Select Case Item.FolderType
                    Case TheFolderType.WorkOrders
                        Node.SelectedImageIndex = 29
                        Node.ImageIndex = 29
                    Case TheFolderType.Folder
                        Node.SelectedImageIndex = 0
                        Node.ImageIndex = 0
                    Case TheFolderType.Users
                        Node.SelectedImageIndex = 31
                        Node.ImageIndex = 31
                        ' With ShowAdvanced False only work-order and plain folders survive this
                        ' Select. Users, Company, KnowledgeBase, Asset and every other type skip
                        ' to the next item before a node is added.
                        If Not ShowAdvanced Then Continue For
                    Case TheFolderType.Company
                        Node.SelectedImageIndex = 36
                        Node.ImageIndex = 36
                        If Not ShowAdvanced Then Continue For
                    Case TheFolderType.KnowledgeBase
                        Node.SelectedImageIndex = 37
                        Node.ImageIndex = 37
                        If Not ShowAdvanced Then Continue For
                    Case TheFolderType.Asset
                        Node.SelectedImageIndex = 40
                        Node.ImageIndex = 40
                        If Not ShowAdvanced Then Continue For
                    Case Else
                        If Not ShowAdvanced Then Continue For
                End Select

                ' Invisible types are dropped even when ShowAdvanced is True, and their subtrees
                ' are dropped with them.
                If Not Folder_IsInvisible(Item.FolderType) Then
                    TreeNodeCollection.Add(Node)
                    ' The recursive call passes ShowAdvanced True and leaves ExpandAll False. The
                    ' ShowAdvanced filter therefore applies to the top level only, and only
                    ' top-level nodes are expanded when ExpandAll is set.
                    Folder_PopulateTreeView(Node.Nodes, Item, True)

                    If ExpandAll Then Node.Expand()
                End If
            Next
        End Sub

        ''' <summary>
        ''' Returns the size of Folder.FolderItems. Folder must not be Nothing.
        ''' </summary>
        Public Shared Function Folder_GetSubRecordCount(Folder As Folder) As Integer
            Return Folder.FolderItems.Count
        End Function

        ''' <summary>
        ''' Adds one content-list entry per user to FolderCollection. When DAP is True, each user is
        ''' kept only if Objects_DataAccessPermitted allows CurrentUser to see it, so CurrentUser
        ''' must then be set. When DAP is False the list is unfiltered and CurrentUser is not read.
        ''' </summary>
        Private Shared Sub Folder_RetrieveContentListUsers(DAP As Boolean, CurrentUser As User, FieldNames() As String, ByRef FolderCollection As ArrayList)
            If DAP Then
                For Each User As User In UserManagement.User_GenerateUsersList()
                    If ObjectManagement.Objects_DataAccessPermitted(User, CurrentUser) Then
                        FolderCollection.Add(User.GenerateContentListItem(FieldNames))
                    End If
                Next
            Else
                For Each User As User In UserManagement.User_GenerateUsersList()
                    FolderCollection.Add(User.GenerateContentListItem(FieldNames))
                Next
            End If
        End Sub

        ''' <summary>
        ''' Same pattern for ordinary records. With DAP True an item is listed only if
        ''' Objects_DataAccessPermitted passes for CurrentUser; otherwise every item in the
        ''' collection is listed in collection order.
        ''' </summary>
        Private Shared Sub Folder_RetrieveContentListObjectParents(DAP As Boolean, CurrentUser As User, FieldNames() As String, FolderCollection As ArrayList, ObjectBaseCollection As ObjectBaseCollection)
            If DAP Then
                For Each TempObject As ObjectParent In ObjectBaseCollection

                    If ObjectManagement.Objects_DataAccessPermitted(TempObject, CurrentUser) Then
                        FolderCollection.Add(TempObject.GenerateContentListItem(FieldNames))
                    End If
                Next

            Else
                For Each TempObject As ObjectParent In ObjectBaseCollection
                    FolderCollection.Add(TempObject.GenerateContentListItem(FieldNames))
                Next
            End If
        End Sub

        ''' <summary>
        ''' Chooses from FolderType how a folder's contents become content-list entries. Users
        ''' folders list the user accounts rather than FolderItems. Products and FollowUps use their
        ''' parameterless GenerateContentListItem, ignore FieldNames and are never DAP-filtered, and
        ''' every other type goes through the ObjectParent path.
        ''' </summary>
        Private Shared Sub Folder_RetrieveContentListSubCommand(DAP As Boolean, Folder As Folder, FieldNames() As String, CurrentUser As User, ByRef FolderResponseRequest As TheRequestResponse, ByRef FolderCollection As ArrayList, DisableFolderPermissionsSystem As Boolean)
            Select Case Folder.FolderType
                Case TheFolderType.Users
                    If DisableFolderPermissionsSystem Then
                        Folder_RetrieveContentListUsers(DAP, CurrentUser, FieldNames, FolderCollection)
                    Else
                        ' With folder permissions active, listing a Users folder also needs the
                        ' Users_List operation to be unrestricted for the current user. Otherwise
                        ' nothing is added and the response becomes Permissions_ReadRestriction.
                        If Not CurrentUser.User_SecurityRestrictions.IsRestricted(TheSecurityOperation.Users_List) Then
                            Folder_RetrieveContentListUsers(DAP, CurrentUser, FieldNames, FolderCollection)
                        Else
                            FolderResponseRequest = TheRequestResponse.Permissions_ReadRestriction
                        End If
                    End If
                Case TheFolderType.Products
                    For Each TempObject As Product In Folder.FolderItems
                        FolderCollection.Add(TempObject.GenerateContentListItem)
                    Next
                Case TheFolderType.FollowUps
                    For Each TempObject As FollowUp In Folder.FolderItems
                        FolderCollection.Add(TempObject.GenerateContentListItem)
                    Next
                Case Else
                    Folder_RetrieveContentListObjectParents(DAP, CurrentUser, FieldNames, FolderCollection, Folder.FolderItems)
            End Select
        End Sub

        ''' <summary>
        ''' Lists the contents of the folder at Path that the user may see, after the serialized
        ''' FolderHeader that the client reads first; an unknown or denied folder gives the header
        ''' alone.
        ''' </summary>
        Public Shared Function Folder_RetrieveContentsList(UserName As String, Password As String, Path As String, FieldNames() As String) As ArrayList
            Dim FolderCollection As New ArrayList
            ' Restricted stays as the response when Folder_Retrieve returns Nothing, which covers
            ' both a missing folder and rejected credentials.
            Dim FolderResponseRequest As TheRequestResponse = TheRequestResponse.Restricted
            Dim RequestedFolder As Folder = Folder_Retrieve(UserName, Password, Path)
            Dim Header As New FolderHeader With {.Folder_Path = Path}

            If Not IsNothing(RequestedFolder) Then
                FolderResponseRequest = TheRequestResponse.True
                ' The response is set to True just before this call, and the sub-listing may still
                ' change it, for example to Permissions_ReadRestriction or Unknown.
                Folder_RetrieveContentsListSub(RequestedFolder, FolderCollection, UserName, Password, FieldNames, FolderResponseRequest, Session.DisableFolderRestrictions)
                Header.Folder_Type = RequestedFolder.FolderType
                Header.Folder_ParentPath = RequestedFolder.GetParentFolderPath(Path)
            End If
            Header.Folder_RequestResponse = FolderResponseRequest
            ' The header is completed only once the response is final. Inserting at index 0 places
            ' it ahead of the subfolder and item entries already gathered.
            FolderCollection.Insert(0, dtFunctions.GetSerializedClass(Header, GetType(FolderHeader)))
            Return FolderCollection
        End Function

        ''' <summary>
        ''' Appends subfolder entries first, then item entries, to FolderCollection.
        ''' DisableFolderPermissionsSystem skips both the per-subfolder ViewInHierarchy check and
        ''' the Users_List check. The separate "DAP" session setting decides whether individual
        ''' items are filtered by data-access permission.
        ''' </summary>
        Public Shared Sub Folder_RetrieveContentsListSub(Folder As Folder, ByRef FolderCollection As ArrayList, Username As String, Password As String, FieldNames() As String, ByRef FolderResponseRequest As TheRequestResponse, DisableFolderPermissionsSystem As Boolean)
            'retrieve subfolders

            For Each TempFolder As Folder In Folder.Folders(True, True)
                If DisableFolderPermissionsSystem Then
                    FolderCollection.Add(TempFolder.GenerateCollectionData)
                Else
                    Dim TempFolderPermissions As FolderPermissionEntry
                    UserManagement.UserAuthenticated(Username, Password, TempFolder, TempFolderPermissions)

                    If TempFolderPermissions.ViewInHierarchy Then
                        FolderCollection.Add(TempFolder.GenerateCollectionData)
                    End If
                End If
            Next

            'retrieve files and other items
            Dim DAP As Boolean = Session.GetSettings("DAP", False)

            ' The current user is looked up only when something will read it: when permissions are
            ' on, or when DAP filtering is on. With both off, Nothing is passed, and the
            ' sub-listing does not read the user on that path.
            If (DisableFolderPermissionsSystem) Then
                If DAP Then
                    Dim TempCurrentUser As Components.User = CType(UserManagement.User_Retrieve(Username).ReturnObject, Components.User)
                    Folder_RetrieveContentListSubCommand(DAP, Folder, FieldNames, TempCurrentUser, FolderResponseRequest, FolderCollection, DisableFolderPermissionsSystem)
                Else
                    Folder_RetrieveContentListSubCommand(DAP, Folder, FieldNames, Nothing, FolderResponseRequest, FolderCollection, DisableFolderPermissionsSystem)
                End If
            Else
                Dim TempCurrentUser As Components.User = CType(UserManagement.User_Retrieve(Username).ReturnObject, Components.User)
                ' Without a matching user record nothing from FolderItems is listed and the
                ' response becomes Unknown. Subfolder entries added above remain in the list.
                If Not TempCurrentUser Is Nothing Then
                    Folder_RetrieveContentListSubCommand(DAP, Folder, FieldNames, TempCurrentUser, FolderResponseRequest, FolderCollection, DisableFolderPermissionsSystem)
                    FolderResponseRequest = TheRequestResponse.True
                Else
                    FolderResponseRequest = TheRequestResponse.Unknown
                End If
            End If
        End Sub

        ''' <summary>
        ''' Builds the visible tree as one flat string of paths, each followed by "|", in
        ''' depth-first order with a folder before its children; a folder \A containing \A\B gives
        ''' "\A|\A\B|". A folder without visible children contributes Nothing, which appends as an
        ''' empty string. Unlike Folder_RetrieveTreeView, it checks ViewInHierarchy on every folder
        ''' regardless of Session.DisableFolderRestrictions.
        ''' </summary>
        Public Shared Function Folder_RetrieveTreeViewMobile(UserName As String, Password As String, Folder As Folder, SpecialFolders As Boolean) As String
            Const ShowSpecialFolders As Boolean = True
            Dim TempFolderString As String

            Try
                If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.True Then
                    ' With no starting folder the whole hierarchy is loaded. Recursive calls
                    ' always pass a child, so this load happens only at the top.
                    If Folder Is Nothing Then Folder = Folder_GetFolderHierarchy
                    For Each TempFolder As Folder In Folder.Folders
                        Dim TempFolderPermissions As FolderPermissionEntry
                        UserManagement.UserAuthenticated(UserName, Password, TempFolder, TempFolderPermissions)

                        'get subitems
                        If TempFolderPermissions.ViewInHierarchy Then
                            If Not SpecialFolders Then
                                ' Same filter as Folder_RetrieveTreeView: without special folders
                                ' only plain and work-order folders, and their subtrees, are
                                ' listed.
                                If TempFolder.FolderType = TheFolderType.Folder Or TempFolder.FolderType = TheFolderType.WorkOrders Then
                                    TempFolderString &= TempFolder.Path & "|"
                                    TempFolderString &= Folder_RetrieveTreeViewMobile(UserName, Password, TempFolder, SpecialFolders)
                                End If
                            ElseIf SpecialFolders = ShowSpecialFolders Then
                                If TempFolder Is Nothing Then
                                    Continue For
                                End If

                                TempFolderString &= TempFolder.Path & "|"
                                TempFolderString &= Folder_RetrieveTreeViewMobile(UserName, Password, TempFolder, SpecialFolders)
                            End If
                        End If
                    Next

                    Return TempFolderString
                Else
                    Return Nothing
                End If
            Catch ex As Exception

            End Try
        End Function

        ''' <summary>
        ''' Dispatches on CurrentDataMode. In Database mode the search runs locally against Folder;
        ''' in WebService mode the Search is sent to the server and Folder is not sent. Any other
        ''' mode falls through and returns 0.
        ''' </summary>
        Public Shared Function Folder_DashboardRecentItems(Username As String, Password As String, Search As Search, Folder As Folder, FieldNames() As String) As Integer
            Select Case CurrentDataMode
                Case TheDataMode.Database
                    Return DatabaseAccess.Folder_DashboardRecentItems(Username, Password, Search, Folder, FieldNames, True)
                Case TheDataMode.WebService
                    Return WebServiceAccess.Folder_DashboardRecentItems(Username, Password, Search, FieldNames)
            End Select
        End Function

        ''' <summary>
        ''' Credentialed search, dispatched the same way. Locally, ConvertToStringArray True makes
        ''' each hit a content-list row. Any other data mode returns Nothing.
        ''' </summary>
        Public Shared Function Folder_Search(Username As String, Password As String, Search As Search, Folder As Folder, FieldNames() As String) As Object()
            Select Case CurrentDataMode
                Case TheDataMode.Database
                    Return DatabaseAccess.Folder_Search(Username, Password, Search, Folder, FieldNames, True)
                Case TheDataMode.WebService
                    Return WebServiceAccess.Folder_Search(Username, Password, Search, FieldNames)
            End Select
        End Function

        ''' <summary>
        ''' Search without credentials. Locally it runs Folder_QuickSearch, which makes no
        ''' permission checks; through the web service it uses the stored credentials of the current
        ''' service user.
        ''' </summary>
        Public Shared Function Folder_Search(Search As Search, Folder As Folder, FieldNames() As String) As Object()
            Select Case CurrentDataMode
                Case TheDataMode.Database
                    Return DatabaseAccess.Folder_QuickSearch(Search, Folder, FieldNames)
                Case TheDataMode.WebService
                    Return WebServiceAccess.Folder_Search(Search, FieldNames)
            End Select
        End Function

#End Region


#Region "Search"
        ''' <summary>
        ''' Searches folder items in memory. Field matching goes through the Folder_SearchIsMatch
        ''' overloads, and recursion into subfolders goes back through Folder_Search or
        ''' Folder_QuickSearch, so each level applies the same rules.
        ''' </summary>
        Public Class DatabaseAccess
            Inherits DataManagement

            ''' <summary>
            ''' Compares one field of a content-list item, read by name through
            ''' ParseContentListItem, with a criteria value according to the field's data type. A
            ''' Boolean function that ends without Return gives False, so an exception or any
            ''' unmatched case counts as a non-match.
            ''' </summary>
            Public Shared Function Folder_SearchIsMatch(FieldName As String, FieldValue As String, FieldDataType As FieldDataType, Item As Object, ExactMatch As Boolean) As Boolean
                Try
                    Select Case FieldDataType
                        Case FieldDataType.Text

                            If Not Item Is Nothing Then
                                Dim Text As String = Item.ParseContentListItem(FieldName).ToString
                                ' Non-exact text matching uses IsCriteriaInString and also
                                ' requires a non-empty field. Exact matching compares lowercased
                                ' strings, so "Open" equals "open".
                                If Not ExactMatch Then
                                    If dtFunctions.IsCriteriaInString(FieldValue, Text, False) And Text <> "" Then
                                        Return True
                                    End If
                                ElseIf Text.ToLower = FieldValue.ToLower Then
                                    Return True
                                End If
                            Else
                                Return False
                            End If
                        Case FieldDataType.Currency
                            Dim Value As Object = Item.ParseContentListItem(FieldName)
                            ' Both sides must be numeric and are compared as Double, so a stored
                            ' "10.00" matches criteria "10".
                            If IsNumeric(Value) And IsNumeric(FieldValue) Then
                                If CDbl(Item.ParseContentListItem(FieldName)) = CDbl(FieldValue) Then
                                    Return True
                                End If
                            Else
                                Return False
                            End If
                        Case FieldDataType.Number
                            Dim Value As Object = Item.ParseContentListItem(FieldName)
                            If IsNumeric(Value) And IsNumeric(FieldValue) Then
                                If CDbl(Item.ParseContentListItem(FieldName)) = CDbl(FieldValue) Then Return True
                            Else
                                Return False
                            End If
                        Case FieldDataType.DateTime
                            ' Dates are reduced to their short-date form before
                            ' ConditionManagement.DateIsCriteria judges them against the criteria
                            ' text, so the time of day never affects the match.
                            If ConditionManagement.DateIsCriteria(FieldValue, FormatDateTime(CDate(Item.ParseContentListItem(FieldName)), DateFormat.ShortDate)) Then Return True
                        Case Else
                            ' Other types fall back to IsCriteriaInString with its third argument
                            ' False, whatever ExactMatch says.
                            If dtFunctions.IsCriteriaInString(FieldValue, Item.ParseContentListItem(FieldName), False) Then
                                Return True
                            End If
                    End Select
                Catch ex As Exception


                End Try
            End Function

            ''' <summary>
            ''' Compares one criteria field with the record's value. The value is read through the
            ''' field definition when the criteria carries one, otherwise by reference name. An
            ''' empty or missing value never matches, and an exception gives False.
            ''' </summary>
            Public Shared Function Folder_SearchIsMatch(ObjectParent As ObjectParent, CriteriaField As Fields.Field, ExactMatch As Boolean) As Boolean
                Try
                    Dim ObjectParentValue As Object
                    Dim FieldValue As Object

                    If Not CriteriaField.Field_Definition Is Nothing Then
                        ObjectParentValue = ObjectParent.GetValue(CriteriaField.Field_Definition)
                        FieldValue = CriteriaField.Field_Value
                    Else
                        ObjectParentValue = ObjectParent.GetFieldByReference(CriteriaField.Field_ReferenceName).Field_Value
                        FieldValue = CriteriaField.Field_Value
                    End If

                    If ObjectParentValue = Nothing Then
                        Return False
                    End If
                    If ObjectParentValue = "" Then
                        Return False
                    End If

                    If Not ObjectParentValue Is Nothing Then
                        If Not CriteriaField.Field_Definition Is Nothing Then
                            ' Text and Picklist honour ExactMatch with case-insensitive equality,
                            ' Number compares as Double, and DateTime compares by short date.
                            ' Types not listed here go to Folder_CriteriaIsMatch.
                            Select Case CriteriaField.Field_Definition.Field_DataType

                                Case FieldDataType.Text
                                    If Not ExactMatch Then
                                        If dtFunctions.IsCriteriaInString(FieldValue, ObjectParentValue, False) Then
                                            Return True
                                        End If
                                    Else
                                        If ObjectParentValue.ToString.ToLower = FieldValue.ToString.ToLower Then
                                            Return True
                                        Else
                                            Return False
                                        End If
                                    End If
                                ' Exit Function returns the default False, so fields of this type
                                ' never match through additional criteria.
                                Case FieldDataType.TextAreaDontTrack : Exit Function
                                Case FieldDataType.Number
                                    If IsNumeric(ObjectParentValue) And IsNumeric(FieldValue) Then
                                        If CDbl(ObjectParentValue) = CDbl(FieldValue) Then Return True
                                    Else
                                        Return False
                                    End If
                                Case FieldDataType.DateTime
                                    If ConditionManagement.DateIsCriteria(CStr(FieldValue), FormatDateTime(CDate(ObjectParentValue), DateFormat.ShortDate)) Then Return True
                                Case FieldDataType.Picklist
                                    If Not ExactMatch Then
                                        If dtFunctions.IsCriteriaInString(FieldValue, ObjectParentValue, False) Then
                                            Return True
                                        Else
                                            ' Returning Nothing from a Boolean function yields
                                            ' False.
                                            Return Nothing
                                        End If
                                    ElseIf ExactMatch = True Then
                                        If ObjectParentValue.ToString.ToLower = FieldValue.ToString.ToLower Then
                                            Return True
                                        Else
                                            Return False
                                        End If
                                    End If
                                Case Else

                                    Return Folder_CriteriaIsMatch(ObjectParent, CriteriaField)
                            End Select
                        Else
                            ' Without a definition there is no data type. Non-exact matching uses
                            ' IsCriteriaInString and exact matching uses a plain = comparison,
                            ' which, unlike the typed branch, does not lowercase either side.
                            If ExactMatch = False Then
                                If dtFunctions.IsCriteriaInString(FieldValue, ObjectParentValue, False) Then
                                    Return True
                                End If
                            ElseIf ExactMatch = True Then
                                If ObjectParentValue = FieldValue Then
                                    Return True
                                Else
                                    Return False
                                End If
                            End If
                        End If
                    Else
                        Return False
                    End If
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Handles values that are collections: a technician list matches when any technician's
            ''' Name equals the criteria value, and an asset list when any Asset_Name does. Other
            ''' values fall back to IsCriteriaInString. When no field is found by reference name, or
            ''' anything throws, the result is False.
            ''' </summary>
            Public Shared Function Folder_CriteriaIsMatch(ObjectParent As ObjectParent, CriteriaField As Fields.Field) As Boolean
                Try
                    'special check
                    Dim TempField As Fields.Field = ObjectParent.GetFieldByReference(CriteriaField.Field_ReferenceName)
                    If Not TempField Is Nothing Then
                        If TypeOf TempField.Field_Value Is WorkOrderTechnicianCollection Then
                            Dim TempTechnicianCollection As WorkOrderTechnicianCollection = TempField.Field_Value
                            For Each Technician As WorkOrderTechnician In TempTechnicianCollection
                                If Technician.Name = CriteriaField.Field_Value Then
                                    Return True
                                End If
                            Next

                            Return False
                        End If

                        If TypeOf TempField.Field_Value Is WorkOrderAssetCollection Then
                            Dim TempAssetCollection As WorkOrderAssetCollection = TempField.Field_Value
                            For Each Asset As WorkOrderAsset In TempAssetCollection
                                If Asset.Asset_Name = CriteriaField.Field_Value Then
                                    Return True
                                End If
                            Next
                            Return False
                        End If

                        Dim ObjectParentValue As Object
                        Dim FieldValue As Object

                        If Not CriteriaField.Field_Definition Is Nothing Then
                            ObjectParentValue = ObjectParent.GetValue(CriteriaField.Field_Definition)
                            FieldValue = CriteriaField.Field_Value
                        Else
                            ObjectParentValue = ObjectParent.GetFieldByReference(CriteriaField.Field_ReferenceName).Field_Value
                            FieldValue = CriteriaField.Field_Value
                        End If

                        If dtFunctions.IsCriteriaInString(FieldValue, ObjectParentValue, False) Then
                            Return True
                        Else
                            Return False
                        End If
                    End If

                    Return False
                Catch ex As Exception
                    Return False
                End Try
            End Function

            ''' <summary>
            ''' Counts the hits of the credentialed search for the user named Username. Any
            ''' exception, including one from a Nothing result, returns Nothing, which is 0 for an
            ''' Integer.
            ''' </summary>
            Public Shared Function Folder_DashboardRecentItems(Username As String, Password As String, Search As Search, Folder As Folder, FieldNames() As String, ConvertToStringArray As Boolean) As Integer
                Try
                    Dim TempCurrentUser As Components.User = CType(UserManagement.User_Retrieve(Username).ReturnObject, Components.User)

                    Return Folder_Search(TempCurrentUser, Password, Search, Folder, FieldNames, ConvertToStringArray).Length
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function

            Public Shared Function Folder_Search(Username As String, Password As String, Search As Search, Folder As Folder, FieldNames() As String, ConvertToStringArray As Boolean) As Object()
                Try
                    Dim TempCurrentUser As Components.User = CType(UserManagement.User_Retrieve(Username).ReturnObject, Components.User)

                    Return Folder_Search(TempCurrentUser, Password, Search, Folder, FieldNames, ConvertToStringArray)
                Catch ex As Exception

                    Return Nothing
                End Try
            End Function

            ''' <summary>
            ''' Entry point for a credentialed search of one folder and, through Folder_SearchSub,
            ''' its subfolders. Unless folder restrictions are disabled, each folder reached this
            ''' way is checked on its own: a folder without ListContents contributes nothing, and
            ''' its subfolders are not searched either. A Nothing user gives Nothing.
            ''' </summary>
            Public Shared Function Folder_Search(User As User, Password As String, Search As Search, Folder As Folder, FieldNames() As String, ConvertToStringArray As Boolean) As Object()
                If Not User Is Nothing Then
                    Dim DAP As Boolean = Session.DisableFolderRestrictions
                    Dim SearchResultsCollection As New ArrayList

                    'if access to list limited, then only results from folders visible will apply
                    If DAP Then
                        Folder_SearchSub(Search, Folder, SearchResultsCollection, User, Password, FieldNames, ConvertToStringArray)
                    Else
                        Dim ViewPermission As FolderPermissionEntry
                        If UserManagement.UserAuthenticated(User, Password, Folder, ViewPermission) = TheRequestResponse.True Then
                            If ViewPermission.ListContents Then
                                Folder_SearchSub(Search, Folder, SearchResultsCollection, User, Password, FieldNames, ConvertToStringArray)
                            End If
                        End If
                    End If

                    Return SearchResultsCollection.ToArray
                Else
                    Return Nothing
                End If
            End Function

            ''' <summary>
            ''' Fills SearchResultsCollection for one folder. First come the results of each
            ''' subfolder when Search_SubFolders is set. Then come this folder's items that pass, in
            ''' order, the DAP check, the main criteria, the additional criteria and the match rule.
            ''' </summary>
            Public Shared Function Folder_SearchSub(Search As Search, Folder As Folder, ByRef SearchResultsCollection As ArrayList, User As User, Password As String, FieldNames() As String, ConvertToStringArray As Boolean)
                If Search.Search_SubFolders Then
                    For Each TempSubFolder As Folder In Folder.Folders(True, False)
                        Dim ResultCollection() As Object = Folder_Search(User, Password, Search, TempSubFolder, FieldNames, ConvertToStringArray)

                        If Not ResultCollection Is Nothing Then
                            For Each resultitem As Object In ResultCollection
                                Dim AddItem As Object = resultitem
                                SearchResultsCollection.Add(AddItem)
                            Next
                        End If
                    Next
                End If
                ' The "DAP" setting, not Session.DisableFolderRestrictions, decides the per-item
                ' data-access check; the two settings are independent.
                Dim DAP As Boolean = Session.GetSettings("DAP", False)

                'this section will contain search logic
                For Each TempObject As ObjectParent In Folder.FolderItems
                    ' An exception while testing one item drops only that item; the loop continues
                    ' with the next.
                    Try
                        'data access permissions
                        If DAP Then
                            If Not User Is Nothing Then
                                If Not ObjectManagement.Objects_DataAccessPermitted(TempObject, User) Then
                                    Continue For
                                End If
                            End If
                        End If

                        'command perform
                        'command filter and catch
                        Dim PosFeedback As Boolean = False
                        ' An item-ID or command-filter match marks the item for the top of the
                        ' results and skips the text test. Otherwise, when the criteria is not
                        ' blank, the item's GenerateCriteriaString must contain it.
                        If ConditionManagement.ItemIdIsMatch(Search.Search_Criteria, TempObject) Then
                            PosFeedback = True
                        ElseIf dtFunctions.CommandFilterIsTrueAndOr(Search.Search_Criteria, TempObject) Then
                            'command filter
                            PosFeedback = True
                        ElseIf Not dtFunctions.IsCriteriaInStringAndOr(Search.Search_Criteria, TempObject.GenerateCriteriaString, PosFeedback) And Search.Search_Criteria.Trim.Length > 0 Then
                            Continue For
                        End If

                        'quick search
                        Dim SkipItem As Boolean = False
                        ' Criteria fields whose value is Nothing are ignored. Under
                        ' TheSearchType.All the first failing field skips the item; under Any the
                        ' loop stops at the first matching field, and a failing field never skips
                        ' the item on its own. An exception in one field's comparison is ignored,
                        ' as if that field had not been given.
                        For Each TempCriteriaField As Fields.Field In Search.Search_AdditionalCriteria
                            If Not TempCriteriaField.Field_Value = Nothing Then
                                Try
                                    'if it's not a match, it's null
                                    'then test match type
                                    If Folder_SearchIsMatch(TempObject, TempCriteriaField, Search.Search_ExactMatch) Then
                                        If Search.Search_Type = TheSearchType.Any Then
                                            'need to do this to skip doing other checks
                                            Exit For
                                        Else
                                            'do nothing
                                        End If
                                    Else
                                        If Search.Search_Type = TheSearchType.All Then
                                            SkipItem = True
                                            Exit For
                                        Else
                                            'do nothing
                                        End If
                                    End If
                                Catch ex As Exception
                                End Try
                            End If
                        Next

                        If SkipItem Then
                            Continue For
                        End If

                        'match rule
                        If Not Search.Search_MatchRule Is Nothing Then
                            ' The match rule is the last filter and receives the searching user,
                            ' so it can exclude an item even after all criteria matched.
                            If Not Search.Search_MatchRule.IsMatch(TempObject, User) Then
                                Continue For
                            End If
                        End If

                        'command perform.  If item found, insert at top
                        'search. If search command found, insert at top.  Otherwise, just add normally.
                        If ConvertToStringArray Then
                            ' Marked items go to index 0, ahead of everything gathered so far,
                            ' including subfolder results. Among marked items the last one found
                            ' ends up first.
                            If PosFeedback Then
                                SearchResultsCollection.Insert(0, TempObject.GenerateContentListItem(FieldNames))
                            Else
                                SearchResultsCollection.Add(TempObject.GenerateContentListItem(FieldNames))
                            End If
                        Else
                            If PosFeedback Then
                                SearchResultsCollection.Insert(0, TempObject)
                            Else
                                SearchResultsCollection.Add(TempObject)
                            End If
                        End If
                    Catch ex As Exception
                    End Try
                Next
            End Function

            ''' <summary>
            ''' Credential-free search over a folder and, with Search_SubFolders, its subfolders,
            ''' with no permission checks. An item passes the main criteria when the criteria is
            ''' blank or matches by text, command filter or item ID. Each additional criterion with
            ''' a non-empty value must then match, whatever Search_Type says.
            ''' </summary>
            Public Shared Function Folder_QuickSearch(Search As Search, Folder As Folder, FieldNames() As String) As Object()
                Dim SearchResultsCollection As New ArrayList

                If Search.Search_SubFolders Then
                    For Each TempSubFolder As Folder In Folder.Folders(True, False)
                        Dim ResultCollection() As Object = Folder_QuickSearch(Search, TempSubFolder, FieldNames)

                        If Not ResultCollection Is Nothing Then
                            For Each resultitem As Object In ResultCollection
                                Dim AddItem As Object = resultitem
                                SearchResultsCollection.Add(AddItem)
                            Next
                        End If
                    Next
                End If

                'this section will contain search logic
                For Each TempObject As ObjectParent In Folder.FolderItems
                    'command perform
                    'command filter and catch
                    If dtFunctions.IsCriteriaInStringAndOr(Search.Search_Criteria, TempObject.GenerateCriteriaString, False) Or Search.Search_Criteria.Trim.Length = 0 Or dtFunctions.CommandFilterIsTrueAndOr(Search.Search_Criteria, TempObject) Or ConditionManagement.ItemIdIsMatch(Search.Search_Criteria, TempObject) Then
                        'quick search.  not based on string.
                        Dim IsMatch As Boolean = True
                        ' Each additional criterion is read here as an ArrayList of field name,
                        ' value and data type. Folder_SearchSub reads the same list as
                        ' Fields.Field objects, so the shape of Search_AdditionalCriteria decides
                        ' which search can use it.
                        For Each TempQuickSearch As ArrayList In Search.Search_AdditionalCriteria

                            If Not TempQuickSearch Is Nothing Then
                                If TempQuickSearch.Count > 0 Then
                                    If Not TempQuickSearch(1) = "" And Not TempQuickSearch(1) = Nothing Then
                                        'if it's not a match, it's null
                                        'then test match type
                                        If Not Folder_SearchIsMatch(TempQuickSearch(0), TempQuickSearch(1), TempQuickSearch(2), TempObject, Search.Search_ExactMatch) Then
                                            'It's not a match for one field, therefore
                                            'fail
                                            IsMatch = False
                                            Exit For
                                        End If
                                    End If
                                End If
                            End If
                        Next

                        If IsMatch Then
                            ' Results are always content-list rows, appended in collection order
                            ' with no moving of priority matches to the top.
                            SearchResultsCollection.Add(TempObject.GenerateContentListItem(FieldNames))
                        End If
                    End If
                Next

                Return SearchResultsCollection.ToArray
            End Function

        End Class

        ''' <summary>
        ''' Forwards searches to the server's web service, sending the Search as the serialized text
        ''' from dtFunctions.GetSerializedClass. Any exception gives Nothing, which is 0 for the
        ''' Integer count.
        ''' </summary>
        Public Class WebServiceAccess
            Inherits DataManagement
            Public Shared Function Folder_DashboardRecentItems(Username As String, Password As String, Search As Search, FieldNames() As String) As Integer
                Try
                    Return WebServicesLayer.Services.Service.Folder_DashboardRecentItems(Username, Password, dtFunctions.GetSerializedClass(Search, Search.GetType), FieldNames)
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function

            Public Shared Function Folder_Search(Username As String, Password As String, Search As Search, FieldNames() As String) As Object()
                Try
                    Return WebServicesLayer.Services.Service.Folders_Search(Username, Password, dtFunctions.GetSerializedClass(Search, Search.GetType), FieldNames)
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function

            Public Shared Function Folder_Search(Search As Search, FieldNames() As String) As Object()
                Try
                    ' Credentials come from WebServicesLayer.Services.CurrentUser. If it is not
                    ' set, the call ends in the catch and returns Nothing.
                    Return WebServicesLayer.Services.Service.Folders_Search(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, dtFunctions.GetSerializedClass(Search, Search.GetType), FieldNames)
                Catch ex As Exception
                    Return Nothing
                End Try
            End Function
        End Class
#End Region

        ''' <summary>
        ''' Toggles a start time. A call on a cleared instance with Track True stores Now, and the
        ''' next call clears it again. CurrentTime starts as New DateTime, which equals Nothing for
        ''' a DateTime, so the first tracking call starts timing.
        ''' </summary>
        Public Class TimeMeasure
            Private CurrentTime As New DateTime

            ''' <summary>
            ''' Returns the same instance so calls can be chained. With Track False a cleared
            ''' instance stays cleared, while a running one is still cleared.
            ''' </summary>
            Public Function MeasureTime(Caption As String, Optional ByVal Track As Boolean = True) As TimeMeasure
                If CurrentTime = Nothing Then
                    If Track Then CurrentTime = Now()
                Else
                    CurrentTime = Nothing
                End If

                Return Me
            End Function
        End Class
    End Class
End Namespace
