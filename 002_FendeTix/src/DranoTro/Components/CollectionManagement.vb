' Turns a collection mode into a list of names and edits those lists. Six modes return lists held
' on modOrganization.Collection, while the rest build a new ArrayList on each call from the
' "\Companies" or "\Assets" folder or from the user list. Collection_ItemExists, Collection_Add,
' Collection_Remove and Collection_RemovalAll all get their list through
' Collection_GetCollectionArrayList, and each successful edit calls ChangeNotSaved. Name matching
' ignores case.
Imports FendeTix.DranoTro.Organization

Namespace DranoTro.Components
Public Class CollectionManagement

#Region " Generaters "

    ''' <summary>
    ''' Collects the names of companies whose Company_IsVendor is set. Any exception, such as a
    ''' failed folder lookup or an item that is not a Company, is swallowed and the names gathered
    ''' so far are returned. The result may be empty but is never Nothing.
    ''' </summary>
    Private Shared Function GenerateVendorArrayList() As ArrayList

        Dim theArrayList As New ArrayList

        Try

            Dim theFolder As Folder = FolderManagement.Folder_GetFolder("\Companies")
            Dim company As Company

            For Each company In theFolder.FolderItems

                If company.Company_IsVendor Then

                    theArrayList.Add(company.Company_Name)

                End If

            Next

        Catch ex As Exception

        End Try

        Return theArrayList

    End Function

    ''' <summary>
    ''' Works like the vendor list but takes every company's name without filtering.
    ''' </summary>
    Private Shared Function GenerateCompanyArrayList() As ArrayList

        Dim theArrayList As New ArrayList

        Try

            Dim theFolder As Folder = FolderManagement.Folder_GetFolder("\Companies")
            Dim company As Company

            For Each company In theFolder.FolderItems

                theArrayList.Add(company.Company_Name)

            Next

        Catch ex As Exception

        End Try

        Return theArrayList

    End Function

    ''' <summary>
    ''' AllUsers takes every user, and any other value takes only users whose User_Type equals
    ''' UserType. The inner Try skips a single user that throws. The outer Try ends the loop and
    ''' keeps the names already added.
    ''' </summary>
    Private Shared Function GenerateUserArrayList(ByVal UserType As TheUserType) As ArrayList

        Dim theArrayList As New ArrayList

        Try

            Dim theUser As User

            For Each theUser In UserManagement.User_GenerateUsersList()

                Try

                    If UserType = TheUserType.AllUsers Then

                        theArrayList.Add(theUser.User_Name)

                    ElseIf theUser.User_Type = UserType

                        theArrayList.Add(theUser.User_Name)

                    End If

                Catch ex As Exception

                End Try

            Next

        Catch ex As Exception

        End Try

        Return theArrayList

    End Function

    ''' <summary>
    ''' Lists the names of items in the "\Assets" folder and returns a partial list on any
    ''' exception, like the company lists.
    ''' </summary>
    Private Shared Function GenerateAssetArrayList() As ArrayList

        Dim theArrayList As New ArrayList

        Try

            Dim theFolder As Folder = FolderManagement.Folder_GetFolder("\Assets")
            Dim asset As Asset

            For Each asset In theFolder.FolderItems

                theArrayList.Add(asset.Asset_Name)

            Next

        Catch ex As Exception

        End Try

        Return theArrayList

    End Function

#End Region

    ''' <summary>
    ''' CustomerList and KnowledgeBaseAuthors both return every user, and UserList returns only
    ''' administrators. A mode that is not listed falls out of the Select, so the function returns
    ''' Nothing, and the callers below turn that into their exception results.
    ''' </summary>
    Public Shared Function Collection_GetCollectionArrayList(ByVal CollectionMode As TheCollectionMode) As ArrayList

        Select Case CollectionMode
            Case TheCollectionMode.WorkOrderCategories
                Return modOrganization.Collection.WorkOrderCategories
            Case TheCollectionMode.Department
                Return modOrganization.Collection.Departments
            Case TheCollectionMode.Location
                Return modOrganization.Collection.Locations
            Case TheCollectionMode.ProductTypes
                Return modOrganization.Collection.ProductTypes
            Case TheCollectionMode.WorkOrderStaus
                Return modOrganization.Collection.WorkOrderStatuses
            Case TheCollectionMode.KnowledgeBaseCategories
                Return modOrganization.Collection.KnowledgeBaseCategories
            Case TheCollectionMode.VendorList
                Return GenerateVendorArrayList()
            Case TheCollectionMode.CompanyList
                Return GenerateCompanyArrayList()
            Case TheCollectionMode.CustomerList
                Return GenerateUserArrayList(TheUserType.AllUsers)
            Case TheCollectionMode.KnowledgeBaseAuthors
                Return GenerateUserArrayList(TheUserType.AllUsers)
            Case TheCollectionMode.TechnicianList
                Return GenerateUserArrayList(TheUserType.Technician)
            Case TheCollectionMode.ProjectManagerList
                Return GenerateUserArrayList(TheUserType.Manager)
            Case TheCollectionMode.UserList
                Return GenerateUserArrayList(TheUserType.Administrator)
            Case TheCollectionMode.AssetList
                Return GenerateAssetArrayList()
        End Select


    End Function

    ''' <summary>
    ''' Compares lower-cased strings, so "Printer" matches "PRINTER". Any exception, including a
    ''' Nothing list or a Nothing ItemName, returns True, which makes Collection_Add treat the item
    ''' as present and refuse it.
    ''' </summary>
    Public Shared Function Collection_ItemExists(ByVal CollectionMode As TheCollectionMode, ByVal ItemName As String) As Boolean

        Try

            Dim theArrayList As ArrayList = Collection_GetCollectionArrayList(CollectionMode)
            Dim theListItem As String

            For Each theListItem In theArrayList

                If theListItem.ToLower = ItemName.ToLower Then

                    Return True

                End If

            Next

            Return False

        Catch ex As Exception

            Return True

        End Try

    End Function

    ''' <summary>
    ''' Returns True only when the name was absent and the list is kept. Duplicates, generated lists
    ''' and exceptions return False.
    ''' </summary>
    Public Shared Function Collection_Add(ByVal CollectionMode As TheCollectionMode, ByVal ItemName As String) As Boolean

        Try

            If Collection_ItemExists(CollectionMode, ItemName) = False Then

                Dim theArrayList As ArrayList = Collection_GetCollectionArrayList(CollectionMode)
                ' Generated lists are rebuilt on each call, so an item added to one would not be kept.
                If theArrayList IsNot Collection_GetCollectionArrayList(CollectionMode) Then Return False
                theArrayList.Add(ItemName)

                ChangeNotSaved()

                Return True

            Else

                Return False

            End If

        Catch ex As Exception

            Return False

        End Try

    End Function

    Public Shared Function Collection_Remove(ByVal CollectionMode As TheCollectionMode, ByVal ItemName As String) As Boolean

        Try

            Dim theArrayList As ArrayList = Collection_GetCollectionArrayList(CollectionMode)
            Dim theListItem As String

            ' Only the first case-insensitive match is removed. The loop returns right after
            ' Remove, so the enumerator never moves over the changed list. Remove deletes the
            ' first exactly equal string, and that is the matched item, because any earlier exact
            ' copy would have matched first.
            For Each theListItem In theArrayList

                If theListItem.ToLower = ItemName.ToLower Then

                    theArrayList.Remove(theListItem)

                    ChangeNotSaved()

                    Return True

                End If

            Next

            Return False

        Catch ex As Exception

            Return False

        End Try

    End Function

    ''' <summary>
    ''' On a generated list this clears only a newly built list that nothing else holds, yet it
    ''' still calls ChangeNotSaved and returns True.
    ''' </summary>
    Public Shared Function Collection_RemovalAll(ByVal CollectionMode As TheCollectionMode) As Boolean

        Try

            Collection_GetCollectionArrayList(CollectionMode).Clear()

            ChangeNotSaved()

            Return True

        Catch ex As Exception

            Return False

        End Try

    End Function

End Class
End Namespace
