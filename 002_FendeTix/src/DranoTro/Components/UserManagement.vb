' Manages user records kept as the items of the \Users folder from Folder_GetFolder; lookups,
' deletes and edits scan its FolderItems linearly, and names and emails are compared
' case-insensitively. The UserAuthenticated overloads match the stored password and answer with
' TheRequestResponse; the folder-aware ones also walk FolderPermissionEntries. Active Directory
' work goes to a plugin found by its type-name string. A rename in User_Edit is pushed through
' permission entries and work orders under the WORKORDERS folder, and changes call ChangeNotSaved.
' Most methods catch every exception and fall back to Nothing, False, 0 or Restricted.
Imports FendeTix.DranoTro.Security
Imports FendeTix.DranoTro.Organization
Imports FendeTix.DranoTro.Plugins
Imports FendeTix.DranoTro.Forms
Imports FendeTix.DranoTro.FileSystem
Imports FendeTix.DranoTro.Components.FolderManagement

Namespace DranoTro.Components
Public Class UserManagement

    ''' <summary>
    ''' If reading the folder throws, the empty Catch lets the function end without a Return, so the
    ''' result is Nothing.
    ''' </summary>
    Public Shared Function User_GenerateUsersList() As ArrayList
        Try
            Dim UsersFolder As Folder
            UsersFolder = Folder_GetFolder("\Users")
            Return UsersFolder.FolderItems
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Finds the plugin by its full type-name string, passes name and password in that order to
    ''' SpecialMethod1 and casts the answer to Boolean; a missing plugin, an uncastable answer or
    ''' any exception yields False.
    ''' </summary>
    Public Shared Function UserAuthenticateActiveDirectory(ByVal Username As String, ByVal Password As String) As Boolean
        Try
            Dim ADI As Plugin = Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration")
            If (Not ADI Is Nothing) Then
                Return CType(ADI.SpecialMethod1(New Object() {Username, Password}), Boolean)
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Same plugin lookup, passing only the name to SpecialMethod2; DeleteUser calls this after
    ''' removing a user.
    ''' </summary>
    Public Shared Function UserExclude(ByVal Username As String) As Boolean
        Try
            Dim ADI As Plugin = Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.ActiveDirectoryIntegration.PluginActiveDirectoryIntegration")
            If (Not ADI Is Nothing) Then
                Return CType(ADI.SpecialMethod2(New Object() {Username}), Boolean)
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the record through the case-insensitive GetUser(String) and compares User_Password
    ''' with the = operator; an unknown name, a wrong password and an exception all return
    ''' Restricted, so callers cannot tell them apart.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, ByVal Password As String) As TheRequestResponse
        Try
            Dim User As User = GetUser(UserName)
            If (Not User Is Nothing) Then
                If (User.User_Password = Password) Then
                    Return TheRequestResponse.[True]
                End If
                Return TheRequestResponse.Restricted
            End If
            Return TheRequestResponse.Restricted
        Catch ex As Exception
            Return TheRequestResponse.Restricted
        End Try
    End Function
    ''' <summary>
    ''' The ByRef policy is written only on success; otherwise it keeps whatever the caller passed
    ''' in.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, ByVal Password As String, ByRef UserSecurityPolicy As UserSecurityPolicy) As TheRequestResponse
        Try
            Dim User As User = GetUser(UserName)
            If (Not User Is Nothing) Then
                If (User.User_Password = Password) Then
                    UserSecurityPolicy = User.User_SecurityRestrictions
                    Return TheRequestResponse.[True]
                End If
                Return TheRequestResponse.Restricted
            End If
            Return TheRequestResponse.Restricted
        Catch ex As Exception
            Return TheRequestResponse.Restricted
        End Try
    End Function
    ''' <summary>
    ''' After the password check, only a ROOT folder is tested for restriction; any other folder
    ''' type returns True at once, and a Nothing folder returns Restricted.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, ByVal Password As String, ByVal Folder As Folder) As TheRequestResponse
        Try

            Dim User As User = GetUser(UserName)
            If (Not User Is Nothing) Then
                If (User.User_Password = Password) Then
                    If (Not Folder Is Nothing) Then
                        Select Case Folder.FolderType
                            Case TheFolderType.ROOT
                                Select Case Folder.FolderIsRestricted
                                    Case False
                                        Return TheRequestResponse.[True]
                                    Case True
                                        ' A restricted root admits only a user named in an entry;
                                        ' location, department, company and everyone entries are
                                        ' not consulted. Example: entries alice and Team give True
                                        ' for Alice and Restricted for bob.
                                        For Each entry As FolderPermissionEntry In Folder.FolderPermissionEntries
                                            If (entry.User.ToLower() = UserName.ToLower()) Then
                                                Return TheRequestResponse.[True]
                                            End If
                                        Next
                                        Return TheRequestResponse.Restricted
                                End Select

                            Case Else
                                Return TheRequestResponse.[True]
                        End Select
                    End If
                    Return TheRequestResponse.Restricted
                End If
                Return TheRequestResponse.Restricted
            End If
            Return TheRequestResponse.Restricted
        Catch ex As Exception
            Return TheRequestResponse.Restricted
        End Try
    End Function
    ''' <summary>
    ''' Ignores the folder type and reports through PermissionEntry which entry granted access.
    ''' Every return path assigns it: a fresh default entry when unrestricted, the matching entry on
    ''' a grant, and an all-False entry on any refusal or exception.
    ''' </summary>
    Public Shared Function UserAuthenticated(ByVal UserName As String, ByVal Password As String, ByVal Folder As Folder, ByRef PermissionEntry As FolderPermissionEntry) As TheRequestResponse
        Try
            Dim User As User = GetUser(UserName)
            If (Not User Is Nothing) Then
                If (User.User_Password = Password) Then
                    If (Not Folder Is Nothing) Then
                        Select Case Folder.FolderIsRestricted
                            Case False
                                PermissionEntry = New FolderPermissionEntry()
                                Return TheRequestResponse.[True]
                            Case True
                                ' First match wins, in this order: User entries against the name,
                                ' then LOCATION, DEPARTMENT and COMPANY entries against the user's
                                ' fields, then everyone. Example: bob with User_Location HQ and
                                ' entries User alice, LOCATION hq gets True with PermissionEntry
                                ' set to the hq entry.
                                For Each entry As FolderPermissionEntry In Folder.GenerateFolderPermissionEntries(TheObjectType.User)
                                    ' Assigned before the test so a match already holds the
                                    ' granting entry; after a loop with no match the stale value
                                    ' is replaced by the all-False entry below.
                                    PermissionEntry = entry
                                    If (entry.User.ToLower() = UserName.ToLower()) Then
                                        Return TheRequestResponse.[True]
                                    End If
                                Next

                                For Each entry As FolderPermissionEntry In Folder.GenerateFolderPermissionEntries(TheObjectType.LOCATION)
                                    PermissionEntry = entry
                                    If (entry.User.ToLower() = User.User_Location.ToLower()) Then
                                        Return TheRequestResponse.[True]
                                    End If
                                Next

                                For Each entry As FolderPermissionEntry In Folder.GenerateFolderPermissionEntries(TheObjectType.DEPARTMENT)
                                    PermissionEntry = entry
                                    If (entry.User.ToLower() = User.User_Department.ToLower()) Then
                                        Return TheRequestResponse.[True]
                                    End If
                                Next

                                For Each entry As FolderPermissionEntry In Folder.GenerateFolderPermissionEntries(TheObjectType.COMPANY)
                                    PermissionEntry = entry
                                    If (entry.User.ToLower() = User.User_Company.ToLower()) Then
                                        Return TheRequestResponse.[True]
                                    End If
                                Next

                                ' This pass runs over all FolderPermissionEntries, not a
                                ' type-filtered list, so an entry of any type whose User text is
                                ' everyone, in any case, grants access.
                                For Each entry As FolderPermissionEntry In Folder.FolderPermissionEntries
                                    PermissionEntry = entry
                                    If (entry.User.ToLower() = "everyone") Then
                                        Return TheRequestResponse.[True]
                                    End If
                                Next
                                PermissionEntry = New FolderPermissionEntry()
                                With PermissionEntry
                                    .Write = False
                                    .Read = False
                                    .Modify = False
                                    .Delete = False
                                    .ListContents = False
                                End With
                                Return TheRequestResponse.Restricted
                        End Select
                    End If
                    ' Reached only when Folder is Nothing; the password matched, but the caller
                    ' still gets a no-rights entry.
                    PermissionEntry = New FolderPermissionEntry()
                    With PermissionEntry
                        .Write = False
                        .Read = False
                        .Modify = False
                        .Delete = False
                        .ListContents = False
                    End With
                    Return TheRequestResponse.Restricted
                End If
                PermissionEntry = New FolderPermissionEntry()
                With PermissionEntry
                    .Write = False
                    .Read = False
                    .Modify = False
                    .Delete = False
                    .ListContents = False
                End With
                Return TheRequestResponse.Restricted
            End If
            PermissionEntry = New FolderPermissionEntry()
            With PermissionEntry
                .Write = False
                .Read = False
                .Modify = False
                .Delete = False
                .ListContents = False
            End With
            Return TheRequestResponse.Restricted
        Catch ex As Exception
            PermissionEntry = New FolderPermissionEntry()
            With PermissionEntry
                .Write = False
                .Read = False
                .Modify = False
                .Delete = False
                .ListContents = False
            End With
            Return TheRequestResponse.Restricted
        End Try
    End Function

    ''' <summary>
    ''' Returns the first item whose User_ID equals the argument; a missing \Users folder, no match
    ''' or an exception all give Nothing.
    ''' </summary>
    Public Shared Function GetUser(ByVal UserID As Integer) As Components.User
        Try
            Dim UserFolder As Folder = Folder_GetFolder("\Users")
            If (Not UserFolder Is Nothing) Then
                For Each User As User In UserFolder.FolderItems
                    If (User.User_ID = UserID) Then
                        Return User
                    End If
                Next
                Return Nothing
            End If
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' ToLower on both sides makes JSmith and jsmith find the same record; if two records differ
    ''' only in case, the first in FolderItems wins.
    ''' </summary>
    Public Shared Function GetUser(ByVal UserName As String) As Components.User
        Try
            Dim UserFolder As Folder = Folder_GetFolder("\Users")
            If (Not UserFolder Is Nothing) Then
                For Each User As User In UserFolder.FolderItems
                    If (User.User_Name.ToLower() = UserName.ToLower()) Then
                        Return User
                    End If
                Next
                Return Nothing
            End If
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Same case-insensitive first-match scan as GetUser(String), on User_Email.
    ''' </summary>
    Public Shared Function GetUserByEmail(ByVal Email As String) As Components.User
        Try
            Dim UserFolder As Folder = Folder_GetFolder("\Users")
            If (Not UserFolder Is Nothing) Then
                For Each User As User In UserFolder.FolderItems
                    If (User.User_Email.ToLower() = Email.ToLower()) Then
                        Return User
                    End If
                Next
                Return Nothing
            End If
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' UserIds is raised before it is assigned: with UserIds at 5 the new user gets 6 and the
    ''' counter stays 6; the delete methods here never lower it. No duplicate-name check is made.
    ''' Returns 0 for a Nothing user, missing folder or exception.
    ''' </summary>
    Public Shared Function AddUser(ByVal User As User) As Integer
        Try
            Dim UserFolder As Folder = Folder_GetFolder("\Users")
            If (Not UserFolder Is Nothing) Then
                If (User Is Nothing) Then Return 0
                modOrganization.Collection.UserIds = modOrganization.Collection.UserIds + 1
                User.User_ID = modOrganization.Collection.UserIds
                UserFolder.FolderItems.Add(User)
                ChangeNotSaved()
                Return User.User_ID
            End If
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Removing from FolderItems inside the For Each works only because the method returns straight
    ''' after, before the enumerator moves on.
    ''' </summary>
    Public Shared Function DeleteUser(ByVal UserName As String) As Boolean
        Try
            Dim UserFolder As Folder = Folder_GetFolder("\Users")
            If (Not UserFolder Is Nothing) Then
                For Each User As User In UserFolder.FolderItems
                    If (User.User_Name.ToLower() = UserName.ToLower()) Then
                        UserFolder.FolderItems.Remove(User)
                        ' Own Try so a failure in the form does not stop ChangeNotSaved and
                        ' UserExclude below; UserExclude's answer is ignored.
                        Try
                            If (Not frmMain Is Nothing) Then
                                frmMain.DeleteUserToListbox(UserName)
                            End If
                        Catch ex As Exception
                        End Try

                        ChangeNotSaved()
                        UserManagement.UserExclude(User.User_Name)
                        Return True
                    End If
                Next
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Maps the ID to the record's current name and delegates, so the form update and plugin
    ''' exclusion happen in one place.
    ''' </summary>
    Public Shared Function DeleteUser(ByVal UserID As Integer) As Boolean
        Try
            Dim UserFolder As Folder = Folder_GetFolder("\Users")
            If (Not UserFolder Is Nothing) Then
                For Each User As User In UserFolder.FolderItems
                    If (User.User_ID = UserID) Then
                        Return DeleteUser(User.User_Name)
                    End If
                Next
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds the WORKORDERS folder by type through Locate over the top-level folders and rewrites
    ''' every reference to the old name beneath it.
    ''' </summary>
    Public Shared Sub UpdateFileSystemForNewUserName(ByVal OldUserName As String, ByVal NewUserName As String)
        Dim WorkOrdersFolder As Folder = Locate(TheFolderType.WORKORDERS, modOrganization.Collection.Folders.Folders)
        UpdateWorkOrdersToNewUserName(OldUserName, NewUserName, WorkOrdersFolder)

    End Sub

    ''' <summary>
    ''' Rewrites this folder's permission entries, then each work order's requester and technicians,
    ''' then each subfolder's entries before recursing into it. Subfolder entries are thus visited
    ''' twice; the second visit finds only the new name, so nothing changes. Items are cast to
    ''' WorkOrder, so these folders must hold only work orders.
    ''' </summary>
    Public Shared Sub UpdateWorkOrdersToNewUserName(ByVal OldUserName As String, ByVal NewUserName As String, ByVal Folder As Folder)
        For Each Entry As FolderPermissionEntry In Folder.FolderPermissionEntries
            If Entry.User.ToLower = OldUserName.ToLower Then
                Entry.User = NewUserName
            End If
        Next
        For Each Work_Order As WorkOrder In Folder.FolderItems
            If Work_Order.WoRequester.ToLower = OldUserName.ToLower Then Work_Order.WoRequester = NewUserName
            ' Matches are gathered first so the technician list is not changed while it is being
            ' enumerated.
            Dim ToChange As New ArrayList
            For Each WoTechnicianEntry As String In Work_Order.WoTechnician
                If WoTechnicianEntry.ToLower = OldUserName.ToLower Then ToChange.Add(WoTechnicianEntry)
            Next
            For Each ChangeItem As String In ToChange
                ' IndexOf searches with the stored casing, and each hit is overwritten before the
                ' next lookup, so duplicates go one at a time. Example: technicians Ann, ann with
                ' old name ANN give ToChange Ann, ann; index 0, then index 1, become the new name.
                Work_Order.WoTechnician(Work_Order.WoTechnician.IndexOf(ChangeItem)) = NewUserName
            Next
        Next
        For Each Folder_ As Folder In Folder.Folders
            For Each Entry As FolderPermissionEntry In Folder_.FolderPermissionEntries
                If Entry.User.ToLower = OldUserName.ToLower Then
                    Entry.User = NewUserName
                End If
            Next
            UpdateWorkOrdersToNewUserName(OldUserName, NewUserName, Folder_)
        Next
    End Sub

    ''' <summary>
    ''' One row per user from GenerateCollectionData, cast to Object(); with no As clause the
    ''' declared return type is Object.
    ''' </summary>
    Public Shared Function GetUsers()
        Dim UserList As New ArrayList
        For Each User As User In User_GenerateUsersList()
            UserList.Add(CType(User.GenerateCollectionData(), Object()))
        Next
        Return UserList.ToArray()
    End Function

    ''' <summary>
    ''' Or evaluates both sides; a user is kept when its type equals UserType or when AllUsers is
    ''' asked for, and only names are returned.
    ''' </summary>
    Public Shared Function GetUsersListSimple(ByVal UserType As TheUserType)
        Dim UserList As New ArrayList
        For Each User As User In User_GenerateUsersList()
            If User.User_Type = UserType Or UserType = TheUserType.AllUsers Then UserList.Add(User.User_Name)
        Next
        Return UserList.ToArray()
    End Function
    ''' <summary>
    ''' Clears the given list box inside BeginUpdate/EndUpdate, but users are added through
    ''' frmMain.AddUserToListBox, not through the MagnoListBox argument.
    ''' </summary>
    Public Shared Sub Populate(ByVal Type As TheUserType, ByVal MagnoListBox As MagnoListBox)
        MagnoListBox.BeginUpdate()
        MagnoListBox.Items.Clear()
        For Each User As User In User_GenerateUsersList()
            Try
                ' The first Case matches when the requested type equals this user's type, the
                ' second admits everyone for AllUsers; a failure for one user is swallowed so the
                ' loop continues and EndUpdate still runs.
                Select Case Type
                    Case User.User_Type
                        frmMain.AddUserToListBox(User)
                    Case TheUserType.AllUsers
                        frmMain.AddUserToListBox(User)
                End Select
            Catch ex As Exception
            End Try
        Next
        MagnoListBox.EndUpdate()
    End Sub

    ''' <summary>
    ''' Copies the edited fields onto the stored record found under OldUserName, leaving User_ID
    ''' untouched. Restricted characters are refused before any lookup; a Nothing SelectedUser or
    ''' unknown OldUserName gives OBJECT_NOTEXIST, an exception Restricted.
    ''' </summary>
    Public Shared Function User_Edit(ByVal OldUserName As String, ByVal SelectedUser As User) As TheRequestResponse
        Try
            If (Not SelectedUser Is Nothing) Then

                If StringContainsInvalidCharacters(SelectedUser.User_Name, RestrictedCharacters) Then
                    Return TheRequestResponse.User_UsernameRestrictedCharacters
                End If
                Dim UserTreeNodeObject As User = UserManagement.GetUser(OldUserName)
                Dim FindTreeNodeName As User = UserManagement.GetUser(SelectedUser.User_Name)
                If (Not UserTreeNodeObject Is Nothing) And (Not FindTreeNodeName Is Nothing) Then
                    ' Both lookups found a record: equal names mean the new name is the old one or
                    ' differs only in case, so the edit goes through. Example: jsmith to JSmith
                    ' updates; jsmith to adoe with adoe present gives NAME_ALREADY_EXISTS.
                    If UserTreeNodeObject.User_Name.ToLower() = FindTreeNodeName.User_Name.ToLower() Then
                        UserTreeNodeObject.User_DefaultFolder = SelectedUser.User_DefaultFolder
                        UserTreeNodeObject.User_Department = SelectedUser.User_Department
                        UserTreeNodeObject.User_Email = SelectedUser.User_Email
                        UserTreeNodeObject.User_FirstName = SelectedUser.User_FirstName
                        UserTreeNodeObject.User_LastName = SelectedUser.User_LastName
                        UserTreeNodeObject.User_Location = SelectedUser.User_Location
                        UserTreeNodeObject.User_Name = SelectedUser.User_Name
                        UserTreeNodeObject.User_Comments = SelectedUser.User_Comments
                        UserTreeNodeObject.User_Notes = SelectedUser.User_Notes
                        UserTreeNodeObject.User_Password = SelectedUser.User_Password
                        UserTreeNodeObject.User_PhoneNumber = SelectedUser.User_PhoneNumber
                        UserTreeNodeObject.User_Company = SelectedUser.User_Company
                        UserTreeNodeObject.User_HourlyRate = SelectedUser.User_HourlyRate
                        UserTreeNodeObject.User_SecurityRestrictions = SelectedUser.User_SecurityRestrictions
                        UserTreeNodeObject.User_Type = SelectedUser.User_Type
                        UserTreeNodeObject.User_AuthenticateActiveDirectory = SelectedUser.User_AuthenticateActiveDirectory
                        ' Runs even when the name is unchanged, leaving references as they were; a
                        ' case-only change rewrites them to the new casing.
                        UpdateFileSystemForNewUserName(OldUserName, SelectedUser.User_Name)
                        ChangeNotSaved()
                        Return TheRequestResponse.[True]
                    Else
                        Return TheRequestResponse.NAME_ALREADY_EXISTS
                    End If
                Else
                    ' With the edited record found, a missing FindTreeNodeName means no one holds
                    ' the new name, so the ElseIf applies the same field copy.
                    If UserTreeNodeObject Is Nothing Then
                        Return TheRequestResponse.OBJECT_NOTEXIST
                    ElseIf (FindTreeNodeName Is Nothing) Then
                        UserTreeNodeObject.User_DefaultFolder = SelectedUser.User_DefaultFolder
                        UserTreeNodeObject.User_Department = SelectedUser.User_Department
                        UserTreeNodeObject.User_Email = SelectedUser.User_Email
                        UserTreeNodeObject.User_FirstName = SelectedUser.User_FirstName
                        UserTreeNodeObject.User_LastName = SelectedUser.User_LastName
                        UserTreeNodeObject.User_Location = SelectedUser.User_Location
                        UserTreeNodeObject.User_Name = SelectedUser.User_Name
                        UserTreeNodeObject.User_Comments = SelectedUser.User_Comments
                        UserTreeNodeObject.User_Notes = SelectedUser.User_Notes
                        UserTreeNodeObject.User_Password = SelectedUser.User_Password
                        UserTreeNodeObject.User_PhoneNumber = SelectedUser.User_PhoneNumber
                        UserTreeNodeObject.User_Company = SelectedUser.User_Company
                        UserTreeNodeObject.User_HourlyRate = SelectedUser.User_HourlyRate
                        UserTreeNodeObject.User_SecurityRestrictions = SelectedUser.User_SecurityRestrictions
                        UserTreeNodeObject.User_Type = SelectedUser.User_Type
                        UserTreeNodeObject.User_AuthenticateActiveDirectory = SelectedUser.User_AuthenticateActiveDirectory
                        UpdateFileSystemForNewUserName(OldUserName, SelectedUser.User_Name)
                        ChangeNotSaved()
                        Return TheRequestResponse.[True]
                    Else
                        Return TheRequestResponse.Restricted
                    End If
                End If
            End If
            Return TheRequestResponse.OBJECT_NOTEXIST
        Catch ex As Exception
            Return TheRequestResponse.Restricted
        End Try
    End Function

End Class
End Namespace
