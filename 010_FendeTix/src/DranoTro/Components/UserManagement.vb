' Manages user accounts on top of the generic object store. Lookups by name, id or email go
' through ObjectManagement with the User object type, while create and edit first reject
' restricted characters and then reject a name that clashes without regard to case. The
' UserAuthenticated overloads compare the stored password with the supplied one, and the richer
' ones also decide folder access from the folder's permission entries, handing the matching entry
' back by reference. Active Directory checks are passed to a supplied plugin. The nested
' Presentation class fills and updates a MagnoListBox, using each item's Tag as the username key
' that later edits and deletes search for.
Imports System.Data.SqlClient
Imports System.Windows.Forms.ListViewItem
Imports System.DirectoryServices
Imports System.Security.Cryptography


Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Fields


Namespace DranoTro.Components

    Public Class UserManagement
        Inherits DataManagement

        Public Shared Cache As Hashtable = New Hashtable

        ''' <summary>
        ''' Passes the username and password, packed into an object array, to the plugin's
        ''' SpecialMethod1 and returns its result as a Boolean; a missing plugin or any exception
        ''' counts as not authenticated.
        ''' </summary>
        Public Shared Function UserAuthenticateActiveDirectory(ByVal Username As String, ByVal Password As String, ByVal AdiPlugin As Plugin) As Boolean
            Try
                Dim tempPlugin As Plugin = AdiPlugin

                If tempPlugin IsNot Nothing Then
                    Return tempPlugin.SpecialMethod1(New Object() {Username, Password})
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function User_GenerateUsersList() As ArrayList
            Try
                ' Users are read as the items of the folder at the path \Users. If the lookup
                ' throws, the empty Catch lets the function end without a Return, so the caller
                ' receives Nothing.
                Dim tempFolder As Folder = FolderManagement.Folder_Retrieve("\Users")
                Return tempFolder.FolderItems
            Catch ex As Exception

            End Try
        End Function

        Public Shared Function User_Retrieve(ByVal Username As String) As Response
            Try
                ' The Field pairs a column name with the value to match; any exception becomes an
                ' Unknown response instead of reaching the caller.
                Return ObjectManagement.Objects_RetrieveObject(New Field("User_Name", Username), TheObjectType.User)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        Public Shared Function User_Retrieve_CaseInSensitive(ByVal Username As String) As Response
            Try
                ' Create and edit use this lookup so that names differing only in case count as
                ' the same name.
                Return ObjectManagement.Objects_RetrieveObject_CaseInSensitive(New Field("User_Name", Username), TheObjectType.User)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        Public Shared Function User_Retrieve(ByVal Identifier As Integer) As Response
            Try
                ' An overload that matches on the numeric Identifier column instead of the name.
                Return ObjectManagement.Objects_RetrieveObject(New Field("Identifier", Identifier), TheObjectType.User)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        Public Shared Function User_Retrieve_ByEmail(ByVal Email As String) As Response
            Try
                ' Matches on the User_Email column; failures give an Unknown response, as with the
                ' name lookups.
                Return ObjectManagement.Objects_RetrieveObject(New Field("User_Email", Email), TheObjectType.User)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        Public Shared Function User_Edit(ByVal PreviousUsername As String, ByVal User As User) As Response
            Try
                ' The restricted-character check runs before any lookup, so a bad name is rejected
                ' without touching the store.
                If Not dtFunctions.StringContainsInvalidCharacters(User.User_Name, Utility.RestrictedCharacters) Then
                    ' Example: renaming "Bob" to "bob" finds Bob's own record, but the lowered
                    ' previous name equals the new one, so the save goes ahead; renaming "Bob" to
                    ' "Alice" while "alice" exists returns UsernameAlreadyUsed. Or evaluates both
                    ' sides, so a Nothing PreviousUsername throws and ends as Unknown.
                    If User_Retrieve_CaseInSensitive(User.User_Name).ReturnObject Is Nothing Or PreviousUsername.ToLower() = User.User_Name.ToLower() Then
                        ' The save is keyed on Identifier, not on the name, so a rename updates
                        ' the existing record.
                        Return ObjectManagement.Objects_Save(User, New Field("Identifier", User.Identifier), TheObjectType.User)
                    Else
                        Return New Response(TheRequestResponse.User_UsernameAlreadyUsed)
                    End If
                Else
                    Return New Response(TheRequestResponse.User_UsernameRestrictedCharacters)
                End If
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        Public Shared Function User_Create(ByVal User As User) As Response
            Try
                If Not dtFunctions.StringContainsInvalidCharacters(User.User_Name, Utility.RestrictedCharacters) Then
                    ' Unlike edit, there is no previous name to exempt, so any case-insensitive
                    ' match blocks creation.
                    If User_Retrieve_CaseInSensitive(User.User_Name).ReturnObject Is Nothing Then
                        Return ObjectManagement.Objects_Create(User, TheObjectType.User)
                    Else
                        Return New Response(TheRequestResponse.User_UsernameAlreadyUsed)
                    End If
                Else
                    Return New Response(TheRequestResponse.User_UsernameRestrictedCharacters)
                End If
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function


        Public Shared Function User_Exists(ByVal Username As String) As Boolean
            Try
                ' Uses the plain User_Name match, not the case-insensitive lookup that create and
                ' edit rely on.
                Return ObjectManagement.Objects_Exist(New Field("User_Name", Username), TheObjectType.User)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Shared Function User_RetrieveUsers() As ObjectBaseCollection
            ' No Try here, so an exception from the retrieval reaches the caller. A Nothing result
            ' is passed through unchanged.
            Dim tempUserArray As ObjectBaseCollection = Objects_Retrieve("users", "")
            If tempUserArray IsNot Nothing Then
                ' The conversion lets callers such as Presentation iterate the collection typed As
                ' User.
                tempUserArray.ConvertTo(GetType(User))
            End If
            Return tempUserArray
        End Function

        Public Shared Function User_Delete(ByVal Username As String) As Response
            Try
                ' Deletes by exact User_Name match; exceptions become an Unknown response.
                Return ObjectManagement.Objects_Delete(New Field("User_Name", Username), TheObjectType.User)
            Catch ex As Exception
                Return New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        Public Shared Function UserAuthenticated(ByVal Username As String, ByVal Password As String) As TheRequestResponse
            Try
                ' The simplest check: True only when a user with this name exists and its stored
                ' password equals the supplied one; a missing user or any exception gives False.
                Dim tempUser As User = User_Retrieve(Username).ReturnObject

                If tempUser IsNot Nothing Then
                    If tempUser.User_Password = Password Then
                        Return TheRequestResponse.True
                    Else
                        Return TheRequestResponse.False
                    End If
                Else
                    Return TheRequestResponse.False
                End If
            Catch ex As Exception
                Return TheRequestResponse.False
            End Try
        End Function

        Public Shared Function UserAuthenticated(ByVal Username As String, ByVal Password As String, ByRef UserSecurityPolicy As UserSecurityPolicy) As TheRequestResponse
            Try
                Dim tempUser As User = User_Retrieve(Username).ReturnObject

                If tempUser IsNot Nothing Then
                    If tempUser.User_Password = Password Then
                        ' The policy is written only on success; on every False path the caller's
                        ' variable keeps whatever it held before.
                        UserSecurityPolicy = tempUser.User_SecurityRestrictions
                        Return TheRequestResponse.True
                    Else
                        Return TheRequestResponse.False
                    End If
                Else
                    Return TheRequestResponse.False
                End If
            Catch ex As Exception
                Return TheRequestResponse.False
            End Try
        End Function

        Public Shared Function UserAuthenticated(ByVal Username As String, ByVal Password As String, ByVal Folder As Folder) As TheRequestResponse
            Try
                Dim tempUser As User = User_Retrieve(Username).ReturnObject

                If tempUser IsNot Nothing Then
                    If tempUser.User_Password = Password Then
                        ' A missing folder is denied even when the password matched.
                        If Folder Is Nothing = False Then
                            ' Only folders of type Folder are checked for restrictions; any other
                            ' folder type grants access once the password matches.
                            Select Case Folder.FolderType
                                Case Is = TheFolderType.Folder
                                    Select Case Folder.FolderIsRestricted
                                        Case Is = False
                                            Return TheRequestResponse.True
                                        Case Is = True
                                            For Each FolderPermissionEntry As FolderPermissionEntry In Folder.FolderPermissionEntries
                                                ' Only the username is compared, ignoring case,
                                                ' against every entry; location, department, company
                                                ' and "everyone" entries are not checked in this
                                                ' overload.
                                                If FolderPermissionEntry.User.ToLower() = Username.ToLower Then
                                                    Return TheRequestResponse.True
                                                End If
                                            Next
                                            Return TheRequestResponse.False
                                    End Select
                                Case Else
                                    Return TheRequestResponse.True
                            End Select
                        Else
                            Return TheRequestResponse.False
                        End If
                    Else
                        Return TheRequestResponse.False
                    End If
                Else
                    Return TheRequestResponse.False
                End If
            Catch ex As Exception
                Return TheRequestResponse.False
            End Try
        End Function

        Public Shared Function UserAuthenticated(ByVal UserName As String, ByVal Password As String, ByVal Folder As Folder, ByRef PermissionEntry As FolderPermissionEntry) As TheRequestResponse
            Try
                Dim tempUser As User = User_Retrieve(UserName).ReturnObject
                ' Resolves the user by name and defers the password and permission work to the
                ' User overload.
                Return UserAuthenticated(tempUser, Password, Folder, PermissionEntry)
            Catch ex As Exception
                ' On failure the User overload is called with no user so that its deny path fills
                ' PermissionEntry with a deny-all entry before returning False.
                Return UserAuthenticated(CType(Nothing, User), "", Nothing, PermissionEntry)
            End Try
        End Function

        Public Shared Function UserAuthenticated(ByVal User As User, ByVal Password As String, ByVal Folder As Folder, ByRef PermissionEntry As FolderPermissionEntry) As TheRequestResponse
            Try
                ' Checks run in a fixed order: user exists, password matches, folder present, then
                ' the folder's restriction and permission entries.
                If User Is Nothing = False Then
                    If User.User_Password = Password Then
                        If Folder Is Nothing = False Then
                            Select Case Folder.FolderIsRestricted
                                Case Is = False
                                    ' An unrestricted folder hands back a fresh entry whose flags
                                    ' are left at their defaults.
                                    PermissionEntry = New FolderPermissionEntry
                                    Return TheRequestResponse.True

                                Case Is = True
                                    ' Check and loop through users first
                                    For Each PermissionEntry In Folder.FolderPermissionEntries.GenerateFolderPermissionEntries(TheObjectType.User)
                                        ' The For Each loops use the ByRef PermissionEntry as
                                        ' their loop variable, so on a match the caller receives
                                        ' the very entry that granted access. Matches are tried by
                                        ' user, then location, department and company, and the
                                        ' first hit wins.
                                        If PermissionEntry.User.ToLower() = User.User_Name.ToLower Then
                                            Return TheRequestResponse.True
                                        End If
                                    Next

                                    ' Locations permissions
                                    For Each PermissionEntry In Folder.FolderPermissionEntries.GenerateFolderPermissionEntries(TheObjectType.Location)
                                        ' If the user's location, department or company is
                                        ' Nothing, ToLower throws and the Catch returns the
                                        ' deny-all result.
                                        If PermissionEntry.User.ToLower() = User.User_Location.ToLower Then
                                            Return TheRequestResponse.True
                                        End If
                                    Next

                                    ' Department Permissions
                                    For Each PermissionEntry In Folder.FolderPermissionEntries.GenerateFolderPermissionEntries(TheObjectType.Department)
                                        If PermissionEntry.User.ToLower() = User.User_Department.ToLower Then
                                            Return TheRequestResponse.True
                                        End If
                                    Next

                                    ' Company Permissions
                                    For Each PermissionEntry In Folder.FolderPermissionEntries.GenerateFolderPermissionEntries(TheObjectType.Company)
                                        If PermissionEntry.User.ToLower() = User.User_Company.ToLower Then
                                            Return TheRequestResponse.True
                                        End If
                                    Next

                                    ' Checks for entries granted to all users
                                    For Each PermissionEntry In Folder.FolderPermissionEntries
                                        ' This pass walks every entry regardless of its object
                                        ' type, so an "everyone" entry of any kind grants access.
                                        If PermissionEntry.User.ToLower() = "everyone" Then
                                            Return TheRequestResponse.True
                                        End If
                                    Next

                                    ' If nothing is found, deny all permissions
                                    PermissionEntry = New FolderPermissionEntry
                                    ' Each flag is cleared explicitly on the fresh entry so the
                                    ' caller gets a deny-all entry rather than the last entry the
                                    ' loops visited.
                                    PermissionEntry.Write = False
                                    PermissionEntry.Read = False
                                    PermissionEntry.Modify = False
                                    PermissionEntry.Delete = False
                                    PermissionEntry.ListContents = False
                                    Return TheRequestResponse.False
                            End Select
                        Else
                            ' The same deny-all entry is built on each failure path, so
                            ' PermissionEntry is always assigned, whatever the outcome.
                            PermissionEntry = New FolderPermissionEntry
                            PermissionEntry.Write = False
                            PermissionEntry.Read = False
                            PermissionEntry.Modify = False
                            PermissionEntry.Delete = False
                            PermissionEntry.ListContents = False
                            Return TheRequestResponse.False
                        End If
                    Else
                        PermissionEntry = New FolderPermissionEntry
                        PermissionEntry.Write = False
                        PermissionEntry.Read = False
                        PermissionEntry.Modify = False
                        PermissionEntry.Delete = False
                        PermissionEntry.ListContents = False
                        Return TheRequestResponse.False
                    End If
                Else
                    PermissionEntry = New FolderPermissionEntry
                    PermissionEntry.Write = False
                    PermissionEntry.Read = False
                    PermissionEntry.Modify = False
                    PermissionEntry.Delete = False
                    PermissionEntry.ListContents = False
                    Return TheRequestResponse.False
                End If

            Catch ex As Exception
                ' Any exception, including a Nothing field on the user or folder, ends here with a
                ' deny-all entry and False.
                PermissionEntry = New FolderPermissionEntry
                PermissionEntry.Write = False
                PermissionEntry.Read = False
                PermissionEntry.Modify = False
                PermissionEntry.Delete = False
                PermissionEntry.ListContents = False
                Return TheRequestResponse.False
            End Try
        End Function


#Region "Presentation Layer"
        Public Class Presentation

            ''' <summary>
            ''' Rebuilds the list from the store, keeping users whose type matches UserType, or
            ''' every user when AllUsers is passed.
            ''' </summary>
            Public Shared Function User_PopulateMagnoListBox(ByVal MagnoListBox As MagnoListBox, ByVal UserType As TheUserType)
                ' BeginUpdate and EndUpdate bracket the clear-and-refill so the control redraws
                ' once instead of once per item.
                MagnoListBox.BeginUpdate()
                MagnoListBox.Items.Clear()

                Dim tempUsers As ObjectBaseCollection = User_RetrieveUsers()
                If tempUsers IsNot Nothing Then
                For Each tempUser As User In tempUsers
                    ' The per-user Try means a user that cannot be read as User or added is
                    ' skipped, not allowed to stop the rest.
                    Try
                        If UserType = TheUserType.AllUsers Or tempUser.User_Type = UserType Then
                            User_AddToListBox(MagnoListBox, tempUser)
                        End If
                    Catch ex As Exception

                    End Try
                Next
                End If

                MagnoListBox.EndUpdate()
            End Function

            Public Shared Sub User_AddToListBox(ByVal MagnoListBox As MagnoListBox, ByVal User As User)
                Try
                    Dim NewMagnoListBoxItem As New MagnoListBoxItem
                    With NewMagnoListBoxItem
                        ' The text joins the name and the type name with a "|" separator, and the
                        ' Tag holds the bare username that the edit and delete helpers match on.
                        .Text = User.User_Name & "|Type of User: " & CType(User.User_Type, TheUserType).ToString
                        .Tag = User.User_Name
                    End With
                    MagnoListBox.Items.Add(NewMagnoListBoxItem)
                Catch ex As Exception

                End Try
            End Sub

            Public Shared Sub User_EditToListBox(ByVal MagnoListBox As MagnoListBox, ByVal PreviousUsername As String, ByVal User As User)
                For Each MagnoListBoxItem As MagnoListBoxItem In MagnoListBox.Items
                    ' Every item whose Tag equals the old name is rewritten, and its Tag is moved
                    ' to the new name so later edits and deletes still find it.
                    If MagnoListBoxItem.Tag = PreviousUsername Then
                        With MagnoListBoxItem
                            .Text = User.User_Name & "|Type of User: " & CType(User.User_Type, TheUserType).ToString
                            .Tag = User.User_Name
                        End With
                    End If
                Next
                ' Refresh redraws the list once after all matching items are updated.
                MagnoListBox.Refresh()
            End Sub

            Public Shared Sub User_DeleteToListbox(ByVal MagnoListBox As MagnoListBox, ByVal Username As String)
                Try
                    For Each MagnoListBoxItem As MagnoListBoxItem In MagnoListBox.Items
                        Try
                            ' Only the first item with this Tag is removed.
                            If MagnoListBoxItem.Tag = Username Then
                                MagnoListBox.Items.Remove(MagnoListBoxItem)
                                MagnoListBox.Refresh()
                                ' Leaving the loop right after Remove means the enumeration never
                                ' continues over a collection it has just changed.
                                Exit Sub
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                Catch ex As Exception

                End Try
            End Sub

        End Class
#End Region

    End Class
End Namespace
