' Stores companies as items of the "\Companies" folder and provides ID allocation, existence
' checks by ID or by name, and create, edit, retrieve and delete operations. Each operation has a
' plain form that works directly on the folder. Each also has a credentialed form that first runs
' UserManagement.UserAuthenticated on "\Companies" and checks Read, Write, Modify or Delete in the
' returned FolderPermissionEntry. Company names are kept unique without regard to case, and
' renaming a company also rewrites matching vendor names in Collection.Products. New IDs come from
' the shared counter Collection.CompanyIds.
Imports FendeTix.DranoTro.Objects
Imports FendeTix.DranoTro.Organization
Imports FendeTix.DranoTro.System

Namespace DranoTro.Components

    Public Class CompanyManagement

        ''' <summary>
        ''' Get the next available company ID.
        ''' </summary>
        Public Shared Function Company_GetNewID() As Integer
            ' Raises the shared Collection.CompanyIds counter one step at a time and returns the
            ' first value that Company_Exists reports free, leaving the counter on that value.
            ' With the counter at 2 and company 3 already present, 3 is tested, then 4, and 4 is
            ' returned.
            While True
                Collection.CompanyIds += 1
                If Not Company_Exists(Collection.CompanyIds) Then
                    Return Collection.CompanyIds
                End If
            End While
        End Function

        ''' <summary>
        ''' Check that a company already exists.
        ''' </summary>
        ''' <param name="CompanyID">the unique ID of the company</param>
        ''' <returns>True if the company exists, otherwise false</returns>
        Public Shared Function Company_Exists(ByVal CompanyID As Integer) As Boolean
            ' A missing "\Companies" folder gives True, so the ID counts as taken. Nothing entries
            ' in the folder are skipped. Exceptions are not caught here and reach the caller.
            Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
            If Not Folder Is Nothing Then
                For Each Company As Company In Folder.FolderItems
                    If Not Company Is Nothing Then
                        If Company.Company_ID = CompanyID Then
                            Return True
                        End If
                    End If
                Next
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Both sides are lowered before comparing, so "Acme" and "ACME" count as the same company.
        ''' As in the ID overload, a missing folder answers True.
        ''' </summary>
        Public Shared Function Company_Exists(ByVal CompanyName As String) As Boolean
            Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
            If Not Folder Is Nothing Then
                For Each Company As Company In Folder.FolderItems
                    If Not Company Is Nothing Then
                        If Company.Company_Name.ToLower = CompanyName.ToLower Then
                            Return True
                        End If
                    End If
                Next
                Return False
            Else
                Return True
            End If
        End Function

        ''' <summary>
        ''' Create a company entry
        ''' </summary>
        ''' <param name="Company">The company to be created</param>
        Public Shared Function Company_Create(ByVal Username As String, ByVal Password As String, ByVal Company As Company) As TheRequestResponse
            ' Needs Write permission on "\Companies". When authentication does not return True,
            ' this method answers Permissions_WriteRestriction rather than
            ' InvalidUsernameOrPassword.
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    Dim PermissionEntry As FolderPermissionEntry
                    Dim AuthenticatedUser As TheRequestResponse = UserManagement.UserAuthenticated(Username, _
                    Password, Folder, PermissionEntry)
                    If AuthenticatedUser = TheRequestResponse.[True] Then
                        If Not PermissionEntry.Write Then
                            Return TheRequestResponse.Permissions_WriteRestriction
                        End If
                        ' A name already used by another company, compared without case, stops the
                        ' create with CompanyNameAlreadyInUse. Otherwise the ID, path and creation
                        ' time are set on the argument object before it is added. The new
                        ' Company_ID is returned converted to TheRequestResponse.
                        If Not Company_Exists(Company.Company_Name) Then
                            Company.Company_ID = Company_GetNewID()
                            Company.Company_Path = Folder.GetFolderPath
                            Company.Company_DateCreated = Now
                            Folder.FolderItems.Add(Company)
                            ChangeNotSaved()
                            Return Company.Company_ID
                        Else
                            Return TheRequestResponse.CompanyNameAlreadyInUse
                        End If
                    Else
                        Return TheRequestResponse.Permissions_WriteRestriction
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Performs the same steps as the credentialed create, with no authentication: the same
        ''' duplicate-name check, the same field assignments and the new ID as the result.
        ''' </summary>
        Public Shared Function Company_Create(ByVal Company As Company) As TheRequestResponse
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    If Not Company_Exists(Company.Company_Name) Then
                        Company.Company_ID = Company_GetNewID()
                        Company.Company_Path = Folder.GetFolderPath
                        Company.Company_DateCreated = Now
                        Folder.FolderItems.Add(Company)
                        ChangeNotSaved()
                        Return Company.Company_ID
                    Else
                        Return TheRequestResponse.CompanyNameAlreadyInUse
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Modifies a company entry.
        ''' </summary>
        ''' <param name="CompanyID">The unique ID of the company being modified.</param>
        ''' <param name="Company">The company containing the new changes.</param>
        ''' <returns>A successful modification or a possible error message condition.</returns>
        ''' <remarks>If the new company name produces a conflict then only modify if the company name given is identical to the existing company name.</remarks>
        Public Shared Function Company_Edit(ByVal CompanyID As Integer, ByVal Company As Company) As TheRequestResponse
            ' The new name is accepted when it equals the stored name ignoring case, or when no
            ' company uses it yet. For example, renaming "Acme" to "ACME" passes the first test,
            ' while renaming it to "Beta" when a "Beta" already exists returns
            ' CompanyNameAlreadyInUse. The given object replaces the stored one at the same index
            ' and keeps its own Company_ID, Company_Path and Company_DateCreated, because none of
            ' them are copied from the stored entry.
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    If Company_Exists(CompanyID) Then
                        Dim CompanyBind As Company = Company_Retrieve(CompanyID)
                        If Not CompanyBind Is Nothing Then
                            ' Or evaluates both operands, so Company_Exists is called with the new
                            ' name even when the names already match.
                            If CompanyBind.Company_Name.ToLower = _
                                Company.Company_Name.ToLower Or Not Company_Exists(Company.Company_Name) Then
                                Dim CompanyIndex As Integer = Folder.FolderItems.IndexOf(CompanyBind)
                                If CompanyIndex <> -1 Then
                                    ' Vendor names in products are rewritten before the swap, with
                                    ' the stored name as the old value. When only the letter case
                                    ' changes, matching entries take on the new spelling.
                                    Company_UpdateItems(CompanyBind.Company_Name, Company.Company_Name)
                                    Folder.FolderItems.Remove(CompanyBind)
                                    Folder.FolderItems.Insert(CompanyIndex, Company)
                                    ChangeNotSaved()
                                    Return TheRequestResponse.[True]
                                Else
                                    Return TheRequestResponse.Unknown
                                End If
                            Else
                                Return TheRequestResponse.CompanyNameAlreadyInUse
                            End If
                        Else
                            Return TheRequestResponse.CompanyNotFound
                        End If
                    Else
                        Return TheRequestResponse.CompanyNotFound
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Goes through every product in Collection.Products and replaces the first vendor entry
        ''' that equals the previous name, ignoring case, with the new name. Leaving the inner loop
        ''' right after the assignment keeps the enumeration from continuing over the vendor list it
        ''' has just changed. An error on one product is swallowed and the loop moves on to the next
        ''' product. No value is returned.
        ''' </summary>
        Public Shared Function Company_UpdateItems(ByVal PreviousCompanyName As String, ByVal NewCompanyName As String)
            For Each Product As Product In Collection.Products
                Try
                    For Each Companies As String In Product.Product_Vendors
                        If Companies.ToLower = PreviousCompanyName.ToLower Then
                            Product.Product_Vendors(Product.Product_Vendors.IndexOf(Companies)) = NewCompanyName
                            Exit For
                        End If
                    Next
                Catch ex As Exception

                End Try
            Next
        End Function

        ''' <summary>
        ''' Authenticates against "\Companies" and requires Modify permission. It then delegates to
        ''' the plain Company_Edit, whose name checks and results apply unchanged.
        ''' </summary>
        Public Shared Function Company_Edit(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal Company As Company) As TheRequestResponse
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    Dim PermissionEntry As FolderPermissionEntry
                    Dim AutheticatedUser As TheRequestResponse = UserManagement.UserAuthenticated(Username, _
                    Password, Folder, PermissionEntry)
                    If AutheticatedUser = TheRequestResponse.[True] Then
                        If PermissionEntry.Modify Then
                            Return Company_Edit(CompanyID, Company)
                        Else
                            Return TheRequestResponse.Permissions_ModifyRestriction
                        End If
                    Else
                        Return TheRequestResponse.InvalidUsernameOrPassword
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Return the company with the given unique id.
        ''' </summary>
        ''' <param name="CompanyID">The unique ID of the company.</param>
        ''' <returns>The company with the given unique ID.</returns>
        ''' <remarks>Otherwise returns nothing.</remarks>
        Public Shared Function Company_Retrieve(ByVal CompanyID As Integer) As Company
            ' Linear scan that returns the first company with the given ID. Unlike Company_Exists,
            ' it does not skip Nothing entries, so reading Company_ID on such an entry throws and
            ' the catch returns Nothing.
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    For Each Company As Company In Folder.FolderItems
                        If Company.Company_ID = CompanyID Then
                            Return Company
                        End If
                    Next
                    Return Nothing
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Retrieve a company entry.
        ''' </summary>
        ''' <param name="Username">The username with read permissions.</param>
        ''' <param name="Password">The password of the given User.</param>
        ''' <param name="CompanyID">The particular company being retrieved.</param>
        ''' <returns>Returns the company that meets the given criteria.</returns>
        Public Shared Function Company_Retrieve(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer) As Company
            ' Each failure returns Nothing: a missing folder, a failed login, no Read permission,
            ' no match or an exception. A caller therefore cannot tell a refused request from an
            ' absent company.
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    Dim PermissionEntry As FolderPermissionEntry
                    Dim AuthenticationUser As TheRequestResponse = UserManagement.UserAuthenticated(Username, Password, Folder, PermissionEntry)
                    If AuthenticationUser = TheRequestResponse.[True] Then
                        If PermissionEntry.Read Then
                            For Each Company As Company In Folder.FolderItems
                                If Company.Company_ID = CompanyID Then
                                    Return Company
                                End If
                            Next
                            Return Nothing
                        Else
                            Return Nothing
                        End If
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
        ''' Remove an existing company from the collection.
        ''' </summary>
        ''' <param name="CompanyID">the unique id of the particular company</param>
        ''' <returns>Whether the request was deleted sucessfully.</returns>
        Public Shared Function Company_Delete(ByVal CompanyID As Integer) As TheRequestResponse
            ' Removes the first company with the given ID. Returning right after Remove keeps the
            ' For Each from continuing over the item list it has just changed.
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    For Each Company As Company In Folder.FolderItems
                        If Company.Company_ID = CompanyID Then
                            Folder.FolderItems.Remove(Company)
                            Return TheRequestResponse.[True]
                        End If
                    Next
                    Return TheRequestResponse.CompanyNotFound
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Delete a company entry.
        ''' </summary>
        ''' <param name="Username">The username with delete permission.</param>
        ''' <param name="Password">The password of the given User.</param>
        ''' <param name="CompanyID">The unique CompanyID of the company that is to be deleted.</param>
        Public Shared Function Company_Delete(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer) As TheRequestResponse
            ' Requires Delete permission on "\Companies" and then delegates the search and removal
            ' to the plain Company_Delete.
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Companies")
                If Not Folder Is Nothing Then
                    Dim PermissionEntry As FolderPermissionEntry
                    If UserManagement.UserAuthenticated(Username, Password, Folder, PermissionEntry) = TheRequestResponse.[True] Then
                        If PermissionEntry.Delete Then
                            Return Company_Delete(CompanyID)
                        Else
                            Return TheRequestResponse.Permissions_DeleteRestriction
                        End If
                    Else
                        Return TheRequestResponse.InvalidUsernameOrPassword
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

    End Class
End Namespace
