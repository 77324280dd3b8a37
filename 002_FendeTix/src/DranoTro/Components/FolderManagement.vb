' Keeps a tree of Folder objects rooted at modOrganization.Collection.Folders and offers lookup by
' reference, path or type, plus create, delete, move and rename operations that rebuild each
' folder's FolderPath list and ParentFolder. It also reads named fields from the work orders and
' users held in folders. Searching walks a folder and, if asked, its subfolders, checking
' permissions through UserManagement.UserAuthenticated and filtering items by free-text and typed
' criteria, including date phrases. Paths are backslash-separated strings, normalised by
' FormatPath and compared without regard to case. Folder trees are also rendered as TreeNodes,
' nested object arrays or pipe-delimited strings.
Imports FendeTix.dtFunctions
Imports FendeTix.DranoTro.Organization

Namespace DranoTro.Components
    Public Class FolderManagement

#Region "Property"
        ''' <summary>
        ''' Gets a reference to a folder
        ''' </summary>
        ''' <param name="Path">The path of the folder to get</param>
        Public Shared Function Folder_GetFolder(ByVal Path As String) As Folder
            ' The lookup starts from the root's child list through Locate(String, ...), so an
            ' empty path, "\" or "/" returns the root folder itself. Any exception also gives
            ' Nothing, so a caller cannot tell a missing folder from a failed lookup.
            Try
                Dim tmpFolder As Folder
                tmpFolder = Locate(Path, modOrganization.Collection.Folders.Folders)
                If Not tmpFolder Is Nothing Then
                    Return tmpFolder
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Gets a reference to a folder
        ''' </summary>
        ''' <param name="UserName">The username of the user</param>
        ''' <param name="Password">The password of the user</param>
        ''' <param name="Path">The path of the folder to get</param>
        Public Shared Function Folder_GetFolder(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As Folder
            ' Same path lookup as the overload above, but the folder is only handed back when
            ' UserAuthenticated, checked against that specific folder, answers
            ' TheRequestResponse.True.
            Try
                Dim tmpFolder As Folder
                tmpFolder = Locate(Path, modOrganization.Collection.Folders.Folders)
                If Not tmpFolder Is Nothing Then
                    ' A failed check and a path that does not exist both produce Nothing, so the
                    ' caller cannot tell which one happened.
                    If UserManagement.UserAuthenticated(UserName, Password, tmpFolder) = TheRequestResponse.[True] Then
                        Return tmpFolder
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
#End Region

#Region "Folder Content"
        ''' <summary>
        ''' Gets specific information from a folder item
        ''' </summary>
        ''' <param name="FieldNames">The field data we want</param>
        ''' <param name="Item">The item to send the information from</param>
        ''' <param name="Folder">The folder to use</param>
        Public Shared Function Folder_GetFolderItem(ByVal FieldNames() As String, ByVal Item As Object, ByVal Folder As Folder) As Object()
            ' Builds one value per requested field name, in the same order as FieldNames. For
            ' example, {"ID", "Status"} gives {WoId, WoStatus} for a work order. The folder's
            ' FolderType decides how Item is read. If any field throws, the whole result is
            ' Nothing rather than a partial array.
            Try
                Dim ResultItems As New ArrayList

                For Each Field As String In FieldNames
                    ResultItems.Add(Folder_ParseFolderItemField(Item, Field, Folder.FolderType))
                Next

                Return ResultItems.ToArray
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function Folder_ParseFolderItemField(ByVal Item As Object, ByVal FieldName As String, ByVal FolderType As TheFolderType) As Object
            ' Folder and Invoice folders both hold work orders, and Users folders hold users. Any
            ' other folder type matches no case, so the function ends without a Return and gives
            ' Nothing.
            Select Case FolderType
                Case TheFolderType.Folder
                    Return Folder_ParseWorkOrderFolderItem(Item, FieldName)
                Case TheFolderType.Invoice
                    Return Folder_ParseWorkOrderFolderItem(Item, FieldName)
                Case TheFolderType.Users
                    Return Folder_ParseUserFolderItem(Item, FieldName)
            End Select
        End Function

        ''' <summary>
        ''' Item reaches this method as Object and is converted to WorkOrder when it is passed in.
        ''' If it is not a WorkOrder, the error is raised at the call and caught by the Try in
        ''' Folder_GetFolderItem.
        ''' </summary>
        Public Shared Function Folder_ParseWorkOrderFolderItem(ByVal WorkOrder As WorkOrder, ByVal FieldName As String) As String
            Try
                ' Names are matched exactly, with case and spaces as written here. Because the
                ' return type is String, dates, numbers and flags come back as text. "Equipment"
                ' and "Technician" are not stored properties; they are built by WorkOrder helper
                ' methods.
                Select Case FieldName
                    Case "Approved"
                        Return WorkOrder.WoApproved
                    Case "Category"
                        Return WorkOrder.WoCategory
                    Case "Date Assigned"
                        Return WorkOrder.WoDateAssigned
                    Case "Date Completed"
                        Return WorkOrder.WoDateCompleted
                    Case "Date Due"
                        Return WorkOrder.WoDateDue
                    Case "Department"
                        Return WorkOrder.WoDepartment
                    Case "Equipment"
                        Return WorkOrder.GenerateEquipmentString(True)
                    Case "Hours"
                        Return WorkOrder.WoHours
                    Case "ID"
                        Return WorkOrder.WoId
                    Case "Location"
                        Return WorkOrder.WoLocation
                    Case "Path"
                        Return WorkOrder.WoPath
                    Case "Priority"
                        Return WorkOrder.WoPriority
                    Case "Description"
                        Return WorkOrder.WoProblemDescription
                    Case "Resolution"
                        Return WorkOrder.WoProblemResolution
                    Case "Requester"
                        Return WorkOrder.WoRequester
                    Case "Status"
                        Return WorkOrder.WoStatus
                    Case "Summary"
                        Return WorkOrder.WoSummary
                    Case "Technician"
                        Return WorkOrder.GenerateTechnicianString(True)
                End Select
                ' Used only when no built-in name matched, so a built-in name always takes
                ' priority over a user-defined field with the same name. Each entry is an
                ' ArrayList holding {name, value}, and the first entry whose name matches wins.
                ' For example, an entry {"Cost Center", "42"} returns "42" for FieldName "Cost
                ' Center".
                For Each UserDef As ArrayList In WorkOrder.WoUserDefinedInformation
                    Try
                        ' A malformed entry, such as one with fewer than two elements or a null
                        ' name, throws here and is skipped, so it cannot stop the scan of the
                        ' remaining entries.
                        If UserDef(0).ToString = FieldName Then Return UserDef(1)
                    Catch ex As Exception
                    End Try
                Next
                ' An unknown field name and any error both give an empty string, so callers always
                ' receive a string from this method.
                Return ""
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Uses the same exact, case-sensitive name matching as the work-order reader. "Notes"
        ''' always yields an empty string. A name that is not listed reaches the end without a
        ''' Return and yields Nothing, while an exception yields an empty string.
        ''' </summary>
        Public Shared Function Folder_ParseUserFolderItem(ByVal User As User, ByVal FieldName As String) As String
            Try
                Select Case FieldName
                    Case "Comments"
                        Return User.User_Comments
                    Case "Company"
                        Return User.User_Company
                    Case "Default Folder"
                        Return User.User_DefaultFolder
                    Case "Department"
                        Return User.User_Department
                    Case "Email"
                        Return User.User_Email
                    Case "First Name"
                        Return User.User_FirstName
                    Case "Hourly Rate"
                        Return User.User_HourlyRate
                    Case "ID"
                        Return User.User_ID
                    Case "Last Name"
                        Return User.User_LastName
                    Case "Location"
                        Return User.User_Location
                    Case "Username"
                        Return User.User_Name
                    Case "Notes"
                        Return ""
                    Case "Phone"
                        Return User.User_Phone
                    Case "Type"
                        Return User.User_Type.ToString
                End Select
            Catch ex As Exception
                Return ""
            End Try
        End Function
#End Region

#Region "Structure"
        ''' <summary>
        ''' Creates a folder based on attributes
        ''' </summary>
        Public Shared Function Folder_Create(ByVal Folder As Folder, ByVal DestinationFolder As Folder, Optional ByVal InsertIndex As Integer = -1) As Folder
            ' The new path is the destination's segments followed by the folder's own name. For
            ' example, destination {"Shop", "Orders"} plus folder "Open" gives {"Shop", "Orders",
            ' "Open"}. The segments are appended to whatever FolderPath already holds, so the
            ' folder is expected to arrive with an empty list. Only FolderPath, FolderDateCreated
            ' and the destination's child list are touched here.
            Try
                For i = 0 To DestinationFolder.FolderPath.Count - 1
                    Folder.FolderPath.Add(DestinationFolder.FolderPath(i))
                Next

                Folder.FolderDateCreated = Now
                Folder.FolderPath.Add(Folder.FolderName)
                ' -1 appends the folder; any other value inserts it at that position. An
                ' out-of-range index throws inside the Try, which returns Nothing after FolderPath
                ' and FolderDateCreated have already been changed.
                If InsertIndex = -1 Then
                    DestinationFolder.Folders.Add(Folder)
                Else
                    DestinationFolder.Folders.Insert(InsertIndex, Folder)
                End If
                Return Folder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Deletes the folder at the specified path
        ''' </summary>
        ''' <param name="Path">The path of the folder to delete</param>
        Public Shared Function Folder_Delete(ByVal Path As String) As Boolean
            ' Finds the folder by path, then removes it from its parent's child list. A folder
            ' with no ParentFolder is treated as a child of the root. The child to remove is
            ' chosen by a case-insensitive name match, not by reference. False comes back only
            ' when the path is not found or an exception occurs.
            Try
                Dim tmpFolder As Folder = Folder_GetFolder(Path)
                If Not tmpFolder Is Nothing Then
                    Dim tmpParentFolder As Folder
                    If tmpFolder.ParentFolder Is Nothing Then
                        tmpParentFolder = modOrganization.Collection.Folders
                    Else
                        tmpParentFolder = tmpFolder.ParentFolder
                    End If
                    If Not tmpParentFolder Is Nothing Then
                        For Each SubFolder As Folder In tmpParentFolder.Folders
                            If SubFolder.FolderName.ToLower = tmpFolder.FolderName.ToLower Then
                                Try
                                    ' The shared WriteEntry overload takes a source and a message;
                                    ' here they are the folder name and the parent's path. Logging
                                    ' errors are swallowed so they cannot stop the removal.
                                    EventLog.WriteEntry(SubFolder.FolderName, tmpParentFolder.GetFolderPath)
                                Catch ex As Exception
                                End Try
                                tmpParentFolder.Folders.Remove(SubFolder)
                                ' Returning straight after Remove means the For Each never
                                ' advances over the list it just changed, which an ArrayList
                                ' enumerator would reject with an exception.
                                Return True
                            End If
                        Next
                        ' Also reached when no child matched by name, and that case is reported as
                        ' True as well.
                        Return True
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function Move(ByVal SourceFolder As Folder, ByVal DestinationFolder As Folder) As Boolean
            ' Rejects moving a folder into itself or into any of its own descendants. Locate
            ' searches SourceFolder's subtree by reference, so either case would otherwise create
            ' a cycle in the tree.
            If DestinationFolder Is SourceFolder OrElse Not Locate(DestinationFolder, SourceFolder.Folders) Is Nothing Then Return False
            ' The sibling check happens before anything is detached, so a rejected move leaves the
            ' tree untouched.
            For i = 0 To DestinationFolder.Folders.Count - 1
                ' This name comparison ignores case. When the destination already has a
                ' folder of that name, nothing is changed and False is returned.
                If CType(DestinationFolder.Folders(i), Folder).FolderName.ToLower = SourceFolder.FolderName.ToLower Then
                    Return False
                End If
            Next

            ' Top-level folders have no ParentFolder and live directly in the root's child list,
            ' so they must be removed from there instead.
            If SourceFolder.ParentFolder Is Nothing Then
                modOrganization.Collection.Folders.Folders.Remove(SourceFolder)
            Else
                SourceFolder.ParentFolder.Folders.Remove(SourceFolder)
            End If

            ' The folder's own path must be rebuilt before xMove runs, because xMove copies this
            ' path into every descendant.
            SourceFolder.FolderPath.Clear()

            For i = 0 To DestinationFolder.FolderPath.Count - 1
                SourceFolder.FolderPath.Add(DestinationFolder.FolderPath(i))
            Next
            SourceFolder.FolderPath.Add(SourceFolder.FolderName)

            SourceFolder.ParentFolder = DestinationFolder

            If Not SourceFolder.Folders Is Nothing Then
                ' Depth-first pass that gives every descendant the new path prefix and a correct
                ' ParentFolder.
                xMove(SourceFolder, SourceFolder.Folders)
            End If

            ' The folder is attached only after its whole subtree has been updated. ChangeNotSaved
            ' is then called, as it is after every structural change made by Move, xMove and
            ' Rename.
            DestinationFolder.Folders.Add(SourceFolder)
            ChangeNotSaved()
            Return True
        End Function

        ''' <summary>
        ''' For each child, the path becomes the parent's path plus the child's own name,
        ''' ParentFolder is reset, and the same is done for the child's subtree. For example, parent
        ''' {"A", "B"} with child "C" gives {"A", "B", "C"}, and C's child "D" then gets {"A", "B",
        ''' "C", "D"}. ChangeNotSaved is called once per non-null collection visited.
        ''' </summary>
        Private Shared Sub xMove(ByVal Folder As Folder, ByVal Collection As ArrayList)
            If Not Collection Is Nothing Then
                For i = 0 To Collection.Count - 1
                    Dim tmpFolder As Folder = CType(Collection.Item(i), Folder)

                    tmpFolder.FolderPath.Clear()

                    For j = 0 To Folder.FolderPath.Count - 1
                        tmpFolder.FolderPath.Add(Folder.FolderPath(j))
                    Next
                    tmpFolder.FolderPath.Add(tmpFolder.FolderName)
                    tmpFolder.ParentFolder = Folder

                    xMove(tmpFolder, tmpFolder.Folders)
                Next
                ChangeNotSaved()
            End If
        End Sub

        ''' <summary>
        ''' Checks siblings for a clash, ignoring case, then renames the folder. The change cascades
        ''' to descendant paths through xMove, and WoPath is refreshed for work orders held directly
        ''' in this folder. The folder itself is excluded from the clash check, so changing only
        ''' case (for example "Parts" to "PARTS") is allowed. No Try surrounds this method, so
        ''' errors reach the caller.
        ''' </summary>
        Public Shared Function Rename(ByVal SourceFolder As Folder, ByVal Name As String, ByVal ShowErrorMessage As Boolean) As Boolean
            Dim tmpParentFolder As Folder
            If SourceFolder.ParentFolder Is Nothing Then
                tmpParentFolder = modOrganization.Collection.Folders
            Else
                tmpParentFolder = SourceFolder.ParentFolder
            End If
            For Each Folder As Folder In tmpParentFolder.Folders
                If Folder.FolderName.ToLower = Name.ToLower And Not Folder Is SourceFolder Then
                    If ShowErrorMessage = True Then
                        ' The dialog appears only when the caller asks for it. Either way the
                        ' method returns False and nothing is changed.
                        MessageBox.Show("A folder with the name you specified already exists.", Application.ProductName, _
                                        MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                        MessageBoxDefaultButton.Button1)
                    End If
                    Return False
                End If
            Next

            SourceFolder.FolderName = Name
            ' Relies on the last path segment being the folder's own name, which Folder_Create,
            ' Move and xMove all maintain. With an empty FolderPath, the index becomes -1 and an
            ' exception is thrown.
            SourceFolder.FolderPath(SourceFolder.FolderPath.Count - 1) = Name

            If Not SourceFolder.Folders Is Nothing Then
                xMove(SourceFolder, SourceFolder.Folders)
            End If

            For Each Item In SourceFolder.FolderItems
                If TypeOf (Item) Is WorkOrder Then
                    Dim tmpWorkOrder As WorkOrder = CType(Item, WorkOrder)
                    ' Work orders store their folder path as a string, so it has to be rewritten
                    ' here to follow the new name.
                    tmpWorkOrder.WoPath = SourceFolder.GetFolderPath
                End If
            Next
            ChangeNotSaved()
            Return True
        End Function

        ''' <summary>
        ''' Updates the referential integrity
        ''' </summary>
        Public Shared Sub Folder_UpdateReferentialIntegrity(ByVal Folder As Folder)
            ' Rebuilds ParentFolder and FolderPath for the whole subtree below Folder, working
            ' from Folder's own path, which is left unchanged. The result is the same as xMove's,
            ' but ChangeNotSaved is not called.
            Dim tmpFolder As Folder
            For Each tmpFolder In Folder.Folders
                tmpFolder.ParentFolder = Folder
                tmpFolder.FolderPath.Clear()
                For i = 0 To Folder.FolderPath.Count - 1
                    tmpFolder.FolderPath.Add(Folder.FolderPath(i))
                Next
                tmpFolder.FolderPath.Add(tmpFolder.FolderName)
                Folder_UpdateReferentialIntegrity(tmpFolder)

            Next
        End Sub
#End Region

#Region "Visual"
        Public Shared Sub Folder_PopulateTreeView(ByVal Collection As TreeNodeCollection, ByVal Folder As Folder, Optional ByVal ExpandAll As Boolean = True, Optional ByVal ShowAdvanced As Boolean = True)
            ' Existing nodes are cleared, so each level shows exactly Folder's children. Each node
            ' carries its Folder in Tag and gets an image index chosen by folder type.
            Collection.Clear()
            For Each tmpFolder As Folder In Folder.Folders
                Dim tmpNode As New TreeNode
                tmpNode.Text = tmpFolder.FolderName
                tmpNode.Tag = tmpFolder
                Select Case tmpFolder.FolderType
                    Case TheFolderType.Folder
                        tmpNode.SelectedImageIndex = 29
                        tmpNode.ImageIndex = 29
                    Case TheFolderType.Invoice
                        tmpNode.SelectedImageIndex = 0
                        tmpNode.ImageIndex = 0
                    Case TheFolderType.Users
                        tmpNode.SelectedImageIndex = 31
                        tmpNode.ImageIndex = 31
                        ' When ShowAdvanced is False, Users, Asset, Company, Knowledgebase and any
                        ' unlisted type are skipped before the node is added. Because recursion is
                        ' skipped too, everything beneath such a folder is hidden.
                        If ShowAdvanced = False Then GoTo NextFolder
                    Case TheFolderType.Asset
                        tmpNode.SelectedImageIndex = 36
                        tmpNode.ImageIndex = 36
                        If ShowAdvanced = False Then GoTo NextFolder
                    Case TheFolderType.Company
                        tmpNode.SelectedImageIndex = 37
                        tmpNode.ImageIndex = 37
                        If ShowAdvanced = False Then GoTo NextFolder
                    Case TheFolderType.Knowledgebase
                        tmpNode.SelectedImageIndex = 40
                        tmpNode.ImageIndex = 40
                        If ShowAdvanced = False Then GoTo NextFolder
                    Case Else
                        If ShowAdvanced = False Then GoTo NextFolder
                End Select

                Collection.Add(tmpNode)

                ' Children are filled in after the node is added, so the Expand call below runs on
                ' a node that already holds its subtree.
                Folder_PopulateTreeView(tmpNode.Nodes, tmpFolder, ExpandAll, ShowAdvanced)

                If ExpandAll = True Then tmpNode.Expand()
' This label at the end of the loop body acts as "continue" for the GoTo jumps above.
NextFolder:
            Next
        End Sub
#End Region

#Region "Search"

        ''' <summary>
        ''' Determines if a field of the given item matches the given value
        ''' </summary>
        ''' <param name="FieldName">The name of the field to check</param>
        ''' <param name="FieldValue">The value to look for</param>
        ''' <param name="FieldDataType">The data type of the field</param>
        ''' <param name="Item">The item to check</param>
        ''' <param name="ExactMatch">Whether text must match exactly</param>
        Public Shared Function Folder_SearchIsMatch(ByVal FieldName As String, ByVal FieldValue As String, ByVal FieldDataType As TheUserDefinedDataType, ByVal Item As Object, ByVal ExactMatch As Boolean) As Boolean
            ' Item is late-bound: its ParseContentListItem(FieldName) supplies the field value,
            ' which is then compared by data type. Text uses IsCriteriaInString, or a
            ' case-insensitive equality test when ExactMatch is set; non-exact matching also
            ' requires a non-empty field. Currency and Number are compared as Double, so "12.50"
            ' matches "12.5", and a non-numeric value on either side gives False. A non-match
            ' falls off the end as False, and so does any late-binding or conversion error.
            Dim FieldData As String
            Try
                Select Case FieldDataType
                    Case TheUserDefinedDataType.Text
                        If Not Item Is Nothing Then
                            FieldData = Item.ParseContentListItem(FieldName).ToString
                            If ExactMatch = False Then
                                If IsCriteriaInString(FieldValue, FieldData) And Not FieldData = "" Then Return True
                            Else
                                If FieldData.ToLower = FieldValue.ToLower Then Return True
                            End If
                        Else
                            Return False
                        End If
                    Case TheUserDefinedDataType.Currency
                        If IsNumeric(Item.ParseContentListItem(FieldName)) And IsNumeric(FieldValue) Then
                            If CDbl(Item.ParseContentListItem(FieldName)) = CDbl(FieldValue) Then Return True
                        Else
                            Return False
                        End If
                    Case TheUserDefinedDataType.Number
                        If IsNumeric(Item.ParseContentListItem(FieldName)) And IsNumeric(FieldValue) Then
                            If CDbl(Item.ParseContentListItem(FieldName)) = CDbl(FieldValue) Then Return True
                        Else
                            Return False
                        End If
                    Case TheUserDefinedDataType.Date
                        ' Passing the value through a short-date string and back drops the time of
                        ' day. For example, a value at 15:30 becomes midnight of that day before
                        ' DateIsCriteria compares it against day-based criteria.
                        If DateIsCriteria(FieldValue, CDate(FormatDateTime(CDate(Item.ParseContentListItem(FieldName)), DateFormat.ShortDate))) Then Return True
                    Case Else
                        If IsCriteriaInString(FieldValue, Item.ParseContentListItem(FieldName)) Then Return True
                End Select
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Searches a folder, and optionally its subfolders, for items that meet the search criteria
        ''' </summary>
        ''' <param name="UserName">The username of the user</param>
        ''' <param name="Password">The password of the user</param>
        ''' <param name="Search">The search to perform</param>
        ''' <param name="Folder">The folder to search</param>
        ''' <param name="FieldNames">The fields to return when converting to content list items</param>
        ''' <param name="ConvertToContentListItem">Whether to return content list items instead of serialized items</param>
        Public Shared Function Folder_Search(ByVal UserName As String, ByVal Password As String, ByVal Search As Search, ByVal Folder As Folder, ByVal FieldNames() As String, ByVal ConvertToContentListItem As Boolean) As Object
            ' Returns Nothing when the user fails authentication for this folder. When
            ' authentication passes but ListContents is not granted, it returns an empty array and
            ' subfolders are not searched either. Each subfolder is checked with its own
            ' permission entry, so its hits come first, depth-first, ahead of this folder's own
            ' items.
            Dim NewPermissionEntry As FolderPermissionEntry
            Dim ResultItems As New ArrayList
            If UserManagement.UserAuthenticated(UserName, Password, Folder, NewPermissionEntry) = TheRequestResponse.[True] Then
                If NewPermissionEntry.ListContents = True Then
                    If Search.Search_SubFolders = True Then
                        For Each tmpFolder As Folder In Folder.Folders
                            Dim tmpResults() As Object = Folder_Search(UserName, Password, Search, tmpFolder, FieldNames, ConvertToContentListItem)
                            If Not tmpResults Is Nothing Then
                                For Each tmpResult As Object In tmpResults
                                    ResultItems.Add(tmpResult)
                                Next
                            End If
                        Next
                    End If

                    For Each Item As Object In Folder.FolderItems
                        ' An item passes the main criteria if any one of these holds: the criteria
                        ' text is found in its criteria string, the criteria are blank, a command
                        ' filter evaluates true, or the criteria are a numeric ID equal to the
                        ' item's ID. Because Or does not short-circuit, all four checks are
                        ' evaluated every time.
                        If IsCriteriaInStringAndOr(Search.Search_Criteria, Item.GenerateCriteriaString) Or Search.Search_Criteria.Trim.Length = 0 Or CommandFilterIsTrueAndOr(Search.Search_Criteria, Item) Or ItemIdIsMatch(Search.Search_Criteria, Item) Then
                            ' Each additional criterion is an ArrayList of {field name, value,
                            ' data type}. One with an empty value is ignored. Every other
                            ' criterion must match, because a single failure jumps to NextItem and
                            ' drops the item.
                            For Each AdditionalCriteria As ArrayList In Search.Search_AdditionalCriteria
                                If Not AdditionalCriteria Is Nothing AndAlso AdditionalCriteria.Count > 0 AndAlso (Not AdditionalCriteria(1) = "" And Not AdditionalCriteria(1) = Nothing) AndAlso Not Folder_SearchIsMatch(AdditionalCriteria(0), AdditionalCriteria(1), AdditionalCriteria(2), Item, Search.Search_ExactMatch) Then
                                    GoTo NextItem
                                End If
                            Next

                            If ConvertToContentListItem = False Then
                                ' Items are serialized as the type named by Search_Mode; a mode
                                ' not listed here adds nothing. Otherwise the item produces a
                                ' content-list row containing FieldNames.
                                Select Case Search.Search_Mode
                                    Case TheSearchMode.Assets
                                        ResultItems.Add(GetSerializedClass(Item, GetType(Asset)))
                                    Case TheSearchMode.Companies
                                        ResultItems.Add(GetSerializedClass(Item, GetType(Company)))
                                    Case TheSearchMode.KnowledgeBase
                                        ResultItems.Add(GetSerializedClass(Item, GetType(KnowledgeBaseArticle)))
                                    Case TheSearchMode.Products
                                        ResultItems.Add(GetSerializedClass(Item, GetType(Product)))
                                    Case TheSearchMode.Users
                                        ResultItems.Add(GetSerializedClass(Item, GetType(User)))
                                    Case TheSearchMode.WorkOrders
                                        ResultItems.Add(GetSerializedClass(Item, GetType(WorkOrder)))
                                End Select
                            Else
                                ResultItems.Add(Item.GenerateContentListItem(FieldNames))
                            End If
                        End If
NextItem:
                    Next
                End If
                Return ResultItems.ToArray
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Searches the entire collection for a folder based on the reference given. Only folders beneath the specified folder in the collection will be searched.
        ''' </summary>
        ''' <param name="Folder">The reference of the folder to look for</param>
        ''' <param name="Collection">The collection to search upon</param>
        Public Shared Function Locate(ByVal Folder As Folder, ByVal Collection As ArrayList) As Folder
            ' Depth-first, pre-order search that compares by reference with Is, so two folders
            ' with the same name are never confused. Nothing is returned when the folder is not in
            ' the collection or any of its descendants.
            Try
                Dim tmpFolder As Folder
                If Not Collection Is Nothing Then
                    For Each Item As Folder In Collection
                        If Item Is Folder Then
                            Return Item
                        Else
                            tmpFolder = Locate(Folder, Item.Folders)
                            If Not tmpFolder Is Nothing Then Return tmpFolder
                        End If
                    Next
                End If
                Return tmpFolder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Searches the entire collection for a folder with the specified path
        ''' </summary>
        ''' <param name="Path">The path of the item to look for</param>
        ''' <param name="Collection">The collection to search upon</param>
        Public Shared Function Locate(ByVal Path As String, ByVal Collection As ArrayList) As Folder
            Try
                Dim tmpFolder As Folder
                ' These three root spellings short-circuit before FormatPath, which would turn "\"
                ' into an empty string.
                If Path = "" Or Path = "\" Or Path = "/" Then
                    Return modOrganization.Collection.Folders
                End If
                ' Normalises and lowercases the input; for example, "Shop\Orders\" becomes
                ' "\shop\orders". Each folder's GetFolderPath is lowercased in the same way, so
                ' the match ignores case. The recursive call passes the raw Path, so it is
                ' formatted again at every level.
                Dim FormattedPath As String = FormatPath(Path).ToLower
                If Not Collection Is Nothing Then
                    For Each Item As Folder In Collection
                        If Item.GetFolderPath.ToLower = FormattedPath Then
                            Return Item
                        Else
                            tmpFolder = Locate(Path, Item.Folders)
                            If Not tmpFolder Is Nothing Then Return tmpFolder
                        End If
                    Next
                End If
                Return tmpFolder
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Searches the entire collection for a folder of the specified type
        ''' </summary>
        ''' <param name="FolderType">The type of folder to find</param>
        ''' <param name="Collection">The collection to search upon</param>
        Public Shared Function Locate(ByVal FolderType As TheFolderType, ByVal Collection As ArrayList) As Folder
            ' Returns the first folder of the requested type in depth-first, pre-order order, or
            ' Nothing if none exists. Unlike the other Locate overloads, errors are not caught
            ' here.
            Dim tmpFolder As Folder
            If Not Collection Is Nothing Then
                For Each Item As Folder In Collection
                    If Item.FolderType = FolderType Then
                        Return Item
                    Else
                        tmpFolder = Locate(FolderType, Item.Folders)
                        If Not tmpFolder Is Nothing Then Return tmpFolder
                    End If
                Next
            End If
            Return tmpFolder
        End Function

#End Region

#Region "Advanced"
        ''' <summary>
        ''' Formats a path name so it is accurate
        ''' </summary>
        Public Shared Function FormatPath(ByVal Path As String) As String
            ' Ensures exactly one leading backslash and removes one trailing backslash. For
            ' example, "A\B\" and "\A\B\" both become "\A\B", "A\B" becomes "\A\B", and "\A\B" is
            ' returned unchanged. "\" alone becomes an empty string. An empty input makes Path(0)
            ' throw, which also returns an empty string.
            Try
                If Path(0) <> "\" And Path(Path.Length - 1) = "\" Then
                    Return "\" & Path.Remove(Path.Length - 1, 1)
                ElseIf Path(Path.Length - 1) = "\" Then
                    Return Path.Remove(Path.Length - 1, 1)
                ElseIf Path(0) <> "\" Then
                    Return "\" & Path
                Else
                    Return Path
                End If
            Catch ex As Exception
                Return ""
            End Try
        End Function

        ''' <summary>
        ''' Creates an array list containing the data needed to dynamically load a folder and it's subfolders
        ''' </summary>
        Public Shared Function Folder_GetFolderTreeView(ByVal UserName As String, ByVal Password As String, ByVal Folder As Folder, ByVal SpecialFolders As Boolean) As Object
            ' Returns an array with one slot per child, in the same order as Folder.Folders. Each
            ' slot is Nothing or {name, FolderPath, type as Integer, the same structure for that
            ' child}. Children without ViewInHierarchy, or filtered out by type, leave Nothing in
            ' their slot. With SpecialFolders True, every visible child is included; with False,
            ' only Folder and Invoice types are. A folder with no children yields a zero-length
            ' array.
            If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True] Then
                Dim tmpArray(0 To Folder.Folders.Count - 1) As Object
                Dim tmpFolder As Folder

                Dim NewPermissionEntry As FolderPermissionEntry
                For Each tmpFolder In Folder.Folders
                    ' Only the permission entry filled in by this call is read; the call's return
                    ' value is not checked.
                    UserManagement.UserAuthenticated(UserName, Password, tmpFolder, NewPermissionEntry)
                    If NewPermissionEntry.ViewInHierarchy = True Then
                        ' The empty branch is deliberate: with SpecialFolders False, control falls
                        ' through to the Folder/Invoice filter below.
                        If SpecialFolders = False Then
                        ElseIf SpecialFolders = True Then
                            If Not tmpFolder Is Nothing Then
                                ' Each slot is written at the child's own index, so positions in
                                ' the returned array stay aligned with the child list even when
                                ' some slots are skipped.
                                tmpArray(Folder.Folders.IndexOf(tmpFolder)) = New Object() {tmpFolder.FolderName, tmpFolder.FolderPath, CInt(tmpFolder.FolderType), Folder_GetFolderTreeView(UserName, Password, tmpFolder, SpecialFolders)}
                                GoTo NextFolder
                            End If
                        Else
                            GoTo NextFolder
                        End If

                        If Not tmpFolder Is Nothing Then
                            If tmpFolder.FolderType = TheFolderType.Folder Or tmpFolder.FolderType = TheFolderType.Invoice Then
                                tmpArray(Folder.Folders.IndexOf(tmpFolder)) = New Object() {tmpFolder.FolderName, tmpFolder.FolderPath, CInt(tmpFolder.FolderType), Folder_GetFolderTreeView(UserName, Password, tmpFolder, SpecialFolders)}
                            End If
                        End If
NextFolder:
                    End If
                Next

                Return tmpArray
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Walks the tree with the same authentication and filtering as Folder_GetFolderTreeView,
        ''' but flattens it into one string in pre-order. Each included folder contributes its
        ''' GetFolderPath followed by "|", and its descendants follow immediately after it. With no
        ''' included children, Ret is never assigned and Nothing is returned; VB treats Nothing as
        ''' an empty string in the callers' concatenation.
        ''' </summary>
        Public Shared Function GetFolderCollectionMobile(ByVal UserName As String, ByVal Password As String, ByVal Folder As Folder, ByVal SpecialFolders As Boolean) As String
            If UserManagement.UserAuthenticated(UserName, Password) = TheRequestResponse.[True] Then
                Dim tmpFolder As Folder
                Dim Ret As String
                Dim NewPermissionEntry As FolderPermissionEntry
                For Each tmpFolder In Folder.Folders
                    UserManagement.UserAuthenticated(UserName, Password, tmpFolder, NewPermissionEntry)
                    If NewPermissionEntry.ViewInHierarchy = True Then
                        If SpecialFolders = False Then
                        ElseIf SpecialFolders = True Then
                            If Not tmpFolder Is Nothing Then
                                Ret &= tmpFolder.GetFolderPath & "|"
                                Ret &= GetFolderCollectionMobile(UserName, Password, tmpFolder, SpecialFolders)
                                GoTo NextFolder
                            End If
                        Else
                            GoTo NextFolder
                        End If

                        If Not tmpFolder Is Nothing Then
                            If tmpFolder.FolderType = TheFolderType.Folder Or tmpFolder.FolderType = TheFolderType.Invoice Then
                                Ret &= tmpFolder.GetFolderPath & "|"
                                Ret &= GetFolderCollectionMobile(UserName, Password, tmpFolder, SpecialFolders)
                            End If
                        End If
NextFolder:
                    End If
                Next

                Return Ret
            Else
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Lets a search typed as a plain number find an item by its ID. A non-numeric ID returns
        ''' False. Otherwise both values are compared as Double using the ID property that matches
        ''' the item's type; for example, "42" matches a WorkOrder whose WoId is 42. Items of any
        ''' other type give False.
        ''' </summary>
        Public Shared Function ItemIdIsMatch(ByVal ID As String, ByVal Item As Object) As Boolean
            Try
                If IsNumeric(ID) Then
                    If TypeOf (Item) Is Asset Then
                        If CType(Item, Asset).Asset_ID = CDbl(ID) Then Return True Else GoTo ReturnFalse
                    ElseIf TypeOf (Item) Is Company Then
                        If CType(Item, Company).Company_ID = CDbl(ID) Then Return True Else GoTo ReturnFalse
                    ElseIf TypeOf (Item) Is KnowledgeBaseArticle Then
                        If CType(Item, KnowledgeBaseArticle).Article_ID = CDbl(ID) Then Return True Else GoTo ReturnFalse
                    ElseIf TypeOf (Item) Is User Then
                        If CType(Item, User).User_ID = CDbl(ID) Then Return True Else GoTo ReturnFalse
                    ElseIf TypeOf (Item) Is WorkOrder Then
                        If CType(Item, WorkOrder).WoId = CDbl(ID) Then Return True
                    End If
                Else
                    Return False
                End If
ReturnFalse:
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "Users"

        Public Shared Function SearchUsers(ByVal Search As Search)

        End Function

#End Region

#Region "Date Searching"
        ''' <summary>
        ''' Determines if the given date meets the given criteria
        ''' </summary>
        Public Shared Function DateIsCriteria(ByVal DateTime As String, ByVal ObjectDate As Date) As Boolean
            ' An empty string matches any date. The three phrases map to rolling windows ending
            ' now and must match exactly, including case. Any other text is interpreted by
            ' IsDateCriteria.
            Select Case DateTime
                Case ""
                    Return True
                Case "Within the past week"
                    Return IsPastWeek(ObjectDate)
                Case "Within the past month"
                    Return IsPastMonth(ObjectDate)
                Case "Within the past year"
                    Return IsPastYear(ObjectDate)
                Case Else
                    Return IsDateCriteria(DateTime, ObjectDate)
            End Select
        End Function

        ''' <summary>
        ''' Used to determine if the given date is in the given date range
        ''' </summary>
        Public Shared Function DateIsCriteria(ByVal DateTime As String, _
        ByVal DateSearch As TheDateSearch, ByVal ObjectDate As Date) As Boolean
            ' The DateTime text is only used for TheDateSearch.String. A DateSearch value not
            ' listed here falls through and returns False.
            Select Case DateSearch
                Case TheDateSearch.DontRemember
                    Return True
                Case TheDateSearch.PastMonth
                    Return IsPastMonth(ObjectDate)
                Case TheDateSearch.PastWeek
                    Return IsPastWeek(ObjectDate)
                Case TheDateSearch.PastYear
                    Return IsPastYear(ObjectDate)
                Case TheDateSearch.String
                    Return IsDateCriteria(DateTime, ObjectDate)
            End Select
        End Function

        ''' <summary>
        ''' The parameter is untyped, so the comparison is late-bound. The window runs from 365 days
        ''' before now up to now, inclusive at both ends. Future dates and values that cannot be
        ''' compared as dates give False. The next two functions do the same over 31 days and 7
        ''' days.
        ''' </summary>
        Public Shared Function IsPastYear(ByVal DateTime) As Boolean
            Try
                Dim tmpDate As Date
                tmpDate = Now.Subtract(New TimeSpan(365, 0, 0, 0, 0))
                If DateTime >= tmpDate And DateTime <= Now Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function IsPastMonth(ByVal DateTime) As Boolean
            Try
                Dim tmpDate As Date
                tmpDate = Now.Subtract(New TimeSpan(31, 0, 0, 0, 0))
                If DateTime >= tmpDate And DateTime <= Now Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function IsPastWeek(ByVal DateTime) As Boolean
            Try
                Dim tmpDate As Date
                tmpDate = Now.Subtract(New TimeSpan(7, 0, 0, 0, 0))
                If DateTime >= tmpDate And DateTime <= Now Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Determines if the given date matches the given date information
        ''' </summary>
        Public Shared Function IsDateCriteria(ByVal DateTimeInformation As String, ByVal ObjectDate As Date) As Boolean
            ' Nothing or an empty string matches every date. "today" and "yesterday" ignore case
            ' and require the same calendar day, checked by comparing DayOfYear and Year. Text
            ' that IsDate accepts as a single date is always treated as one date, even if it
            ' contains a comma or "to". Anything that cannot be interpreted throws and gives
            ' False.
            Try
                If DateTimeInformation = Nothing Then Return True

                If DateTimeInformation.ToLower = "today" Then
                    If ObjectDate.DayOfYear = Now.DayOfYear And ObjectDate.Year = Now.Year Then
                        Return True
                    Else
                        Return False
                    End If
                ElseIf DateTimeInformation.ToLower = "yesterday" Then
                    Dim OneDay As New TimeSpan(1, 0, 0, 0)
                    Dim Yesterday As Date
                    Yesterday = Now.Subtract(OneDay)
                    If ObjectDate.DayOfYear = Yesterday.DayOfYear And ObjectDate.Year = Yesterday.Year Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    ' In a comma-separated list, each piece is parsed on its own and any piece on
                    ' the same calendar day matches. Pieces that cannot be parsed are skipped.
                    If DateTimeInformation.IndexOf(",") > -1 AndAlso Not IsDate(DateTimeInformation) Then
                        Dim tmpCollection() As String = DateTimeInformation.Split(",")
                        If Not tmpCollection Is Nothing Then
                            For Each tmpString As String In tmpCollection
                                Try
                                    Dim tmpDate As Date = CDate(tmpString)
                                    If tmpDate.DayOfYear = ObjectDate.DayOfYear And tmpDate.Year = ObjectDate.Year Then Return True
                                Catch ex As Exception
                                End Try
                            Next
                            Return False
                        Else
                            Return False
                        End If
                    ElseIf DateTimeInformation.IndexOf("to") > -1 AndAlso Not IsDate(DateTimeInformation) Then
                        ' In a range like "A to B", both ends are inclusive. StartDate and EndDate
                        ' stay strings and are converted to Date during the comparison, so a plain
                        ' end date means midnight of that day. Dates passed in from
                        ' Folder_SearchIsMatch are already truncated to midnight, so the end day
                        ' itself still matches.
                        Dim tmpCollectionString As String = DateTimeInformation.Replace("to", ";").Trim()
                        Dim tmpCollection() As String = tmpCollectionString.Split(";")
                        If Not tmpCollection Is Nothing Then
                            Dim StartDate As String = tmpCollection(0).Trim
                            Dim EndDate As String = tmpCollection(1).Trim
                            If ObjectDate >= StartDate And ObjectDate <= EndDate Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    ElseIf DateTimeInformation.IndexOf("TO") > -1 AndAlso Not IsDate(DateTimeInformation) Then
                        ' Same range handling for the upper-case spelling "TO".
                        Dim tmpCollectionString As String = DateTimeInformation.Replace("TO", ";").Trim()
                        Dim tmpCollection() As String = tmpCollectionString.Split(";")
                        If Not tmpCollection Is Nothing Then
                            Dim StartDate As String = tmpCollection(0).Trim
                            Dim EndDate As String = tmpCollection(1).Trim
                            If ObjectDate >= StartDate And ObjectDate <= EndDate Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    ElseIf DateTimeInformation.IndexOf("To") > -1 AndAlso Not IsDate(DateTimeInformation) Then
                        ' Same range handling for the spelling "To"; the three spellings are
                        ' checked in turn before falling back to a single date.
                        Dim tmpCollectionString As String = DateTimeInformation.Replace("To", ";").Trim()
                        Dim tmpCollection() As String = tmpCollectionString.Split(";")
                        If Not tmpCollection Is Nothing Then
                            Dim StartDate As String = tmpCollection(0).Trim
                            Dim EndDate As String = tmpCollection(1).Trim
                            If ObjectDate >= StartDate And ObjectDate <= EndDate Then
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            Return False
                        End If
                    Else
                        ' A single date matches on the same calendar day. A non-match reaches the
                        ' end of the function and returns False.
                        Dim tmpDate As Date = CDate(DateTimeInformation)
                        If tmpDate.DayOfYear = ObjectDate.DayOfYear And tmpDate.Year = ObjectDate.Year Then Return True
                    End If
                End If
            Catch ex As Exception
                Return False
            End Try

        End Function
#End Region

#Region "Populate"
        ''' <summary>
        ''' Compares entries case-insensitively after trimming both ends. For example, " Plant A"
        ''' matches "plant a ". A non-string element throws and makes the whole check return False.
        ''' </summary>
        Private Shared Function IsItemInArrayList(ByVal Item As String, ByVal Arraylist As ArrayList) As Boolean
            Try
                For Each ArrayItem As String In Arraylist
                    If ArrayItem.ToLower.TrimEnd().TrimStart = Item.ToLower.TrimEnd.TrimStart Then Return True
                Next
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Adds the item only if no equivalent entry is already present. A blank or whitespace-only
        ''' item is replaced by "Other or N/A", which therefore appears at most once.
        ''' </summary>
        Private Shared Function AddItemToArrayList(ByVal Item As String, ByVal ArrayList As ArrayList)
            If Not Item.Trim.Length = 0 Then
                If Not IsItemInArrayList(Item, ArrayList) Then
                    ArrayList.Add(Item)
                End If
            Else
                AddItemToArrayList("Other or N/A", ArrayList)
            End If
        End Function

        ''' <summary>
        ''' Appends Folder's own path first, then its descendants in depth-first, pre-order order,
        ''' into the list passed in, and returns that same list.
        ''' </summary>
        Public Shared Function GetSimpleList(ByVal Folder As Folder, ByVal ListCollection As ArrayList) As ArrayList
            ListCollection.Add(Folder.GetFolderPath)
            For Each tmpFolder As Folder In Folder.Folders
                GetSimpleList(tmpFolder, ListCollection)
            Next
            Return ListCollection
        End Function

        ''' <summary>
        ''' Splits a backslash path into its segments, ignoring one leading and one trailing
        ''' backslash; "\" or an empty string gives an empty list. For example, "\A\BC" gives {"A",
        ''' "BC"}: index 0 is skipped, "A" is added at the backslash at index 2, and at the last
        ''' index "BC" is completed and added.
        ''' </summary>
        Public Shared Function ParsePath(ByVal Path As String) As ArrayList
            Dim tmpArrayList As New ArrayList

            If Path = "\" Or Path = "" Then Return tmpArrayList
            Dim tmpString As String
            For x = 0 To Path.Length - 1
                If x = 0 Then
                    If Path(x) <> "\" Then
                        tmpString &= Path(x)
                    End If
                    ' A one-character path never reaches the last-index branch below, because
                    ' index 0 is also the last index, so the segment is added here instead.
                    If Path.Length = 1 Then tmpArrayList.Add(tmpString)
                ElseIf x = Path.Length - 1 Then
                    If Path(x) <> "\" Then
                        tmpString &= Path(x)
                    End If
                    ' The final segment is added even when the path ends in a backslash; for
                    ' example, "A\B\" gives {"A", "B"}.
                    tmpArrayList.Add(tmpString)
                    Exit For
                Else
                    If Path(x) = "\" Then
                        tmpArrayList.Add(tmpString)
                        tmpString = ""
                    Else
                        tmpString &= Path(x)
                    End If
                End If
            Next

            Return tmpArrayList
        End Function
#End Region

    End Class
End Namespace
