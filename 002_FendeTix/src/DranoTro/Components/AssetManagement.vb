' Keeps assets as items of the "\Assets" folder and provides lookup, creation, editing, deletion
' and a remote audit for them. Lookups scan that folder's items for a matching ID or mapped IP.
' The credentialed overloads wrap the plain ones: they first call UserManagement.UserAuthenticated
' against a folder and then check the returned FolderPermissionEntry for Read, Write, Modify or
' Delete. New IDs come from the shared counter Collection.AssetIds. Apart from Asset_GetNewID,
' each method catches exceptions and answers with Nothing, True, a TheRequestResponse code or, for
' the audit, a WMIConnectionStatus value. Each change to a folder's items is followed by
' ChangeNotSaved.
Imports FendeTix.DranoTro.Objects
Imports FendeTix.DranoTro.Organization
Imports FendeTix.DranoTro.System
Imports FendeTix.DranoTro.Plugins

Namespace DranoTro.Components

    Public Class AssetManagement

        ''' <summary>
        ''' Raises the shared Collection.AssetIds counter one step at a time until Asset_Exists
        ''' reports the value free, and leaves the counter there so the next call starts above it.
        ''' For example, with the counter at 5 and assets 6 and 7 already stored, the loop tests 6,
        ''' 7 and 8 and returns 8.
        ''' </summary>
        Public Shared Function Asset_GetNewID() As Integer
            While True
                Collection.AssetIds += 1
                If Not Asset_Exists(Collection.AssetIds) Then
                    Return Collection.AssetIds
                End If
            End While
        End Function

        ''' <summary>
        ''' A found asset gives True and Nothing gives False. An exception is answered with True, so
        ''' an ID whose lookup fails is treated as taken and skipped by Asset_GetNewID.
        ''' </summary>
        Public Shared Function Asset_Exists(ByVal AssetID As Integer) As Boolean
            Try
                If Asset_Retrieve(AssetID) Is Nothing Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
                Return True
            End Try
        End Function

        ''' <summary>
        ''' Linear scan of the "\Assets" items that returns the first asset with a matching
        ''' Asset_ID. A missing folder, no match and an exception all give Nothing, so callers
        ''' cannot tell these cases apart.
        ''' </summary>
        Public Shared Function Asset_Retrieve(ByVal AssetID As Integer) As Asset
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Assets")
                If Not Folder Is Nothing Then
                    For Each Asset As Asset In Folder.FolderItems
                        If Asset.Asset_ID = AssetID Then
                            Return Asset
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
        ''' Same scan as the ID overload, but it matches Asset_MapToIP against the given string. If
        ''' several assets share a mapped IP, the first one in folder order is returned.
        ''' </summary>
        Public Shared Function Asset_Retrieve(ByVal MappedIP As String) As Asset
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Assets")
                If Not Folder Is Nothing Then
                    For Each Asset As Asset In Folder.FolderItems
                        If Asset.Asset_MapToIP = MappedIP Then
                            Return Asset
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
        ''' With no declared return type, the result is an Object: the Asset when the user may read
        ''' it, otherwise a TheRequestResponse code, so callers must test its type. Authentication
        ''' runs against the folder named by the asset's Asset_Path rather than a fixed folder.
        ''' </summary>
        Public Shared Function Asset_Retrieve(ByVal Username As String, ByVal Password As String, _
        ByVal AssetID As Integer)
            Try
                Dim Asset As Asset = Asset_Retrieve(AssetID)
                If Not Asset Is Nothing Then
                    Dim Folder As Folder = FolderManagement.Folder_GetFolder(Asset.Asset_Path)
                    If Not Folder Is Nothing Then
                        Dim FolderPermission As FolderPermissionEntry
                        Dim AuthenticationResponse As TheRequestResponse = UserManagement.UserAuthenticated(Username, _
                        Password, Folder, FolderPermission)
                        If AuthenticationResponse = TheRequestResponse.[True] Then
                            If FolderPermission.Read = True Then
                                Return Asset
                            Else
                                Return TheRequestResponse.Permissions_ReadRestriction
                            End If
                        Else
                            Return TheRequestResponse.InvalidUsernameOrPassword
                        End If
                    Else
                        Return TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Return TheRequestResponse.AssetNotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Mirrors the ID overload step for step, except that the asset is found by its mapped IP
        ''' through Asset_Retrieve(String). The result is the same Object that holds either an Asset
        ''' or a TheRequestResponse code.
        ''' </summary>
        Public Shared Function Asset_Retrieve(ByVal Username As String, ByVal Password As String, _
        ByVal MappedIP As String)
            Try
                Dim Asset As Asset = Asset_Retrieve(MappedIP)
                If Not Asset Is Nothing Then
                    Dim Folder As Folder = FolderManagement.Folder_GetFolder(Asset.Asset_Path)
                    If Not Folder Is Nothing Then
                        Dim FolderPermission As FolderPermissionEntry
                        Dim AuthenticationResponse As TheRequestResponse = UserManagement.UserAuthenticated(Username, _
                        Password, Folder, FolderPermission)
                        If AuthenticationResponse = TheRequestResponse.[True] Then
                            If FolderPermission.Read = True Then
                                Return Asset
                            Else
                                Return TheRequestResponse.Permissions_ReadRestriction
                            End If
                        Else
                            Return TheRequestResponse.InvalidUsernameOrPassword
                        End If
                    Else
                        Return TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Return TheRequestResponse.AssetNotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' The ID and path are assigned before the asset is added, so the search in Asset_GetNewID
        ''' runs while the asset is not yet in the folder. On success the new Asset_ID itself is
        ''' returned, converted to TheRequestResponse, instead of TheRequestResponse.True. The
        ''' argument object is changed in place and then stored.
        ''' </summary>
        Public Shared Function Asset_Create(ByVal Asset As Asset) As TheRequestResponse
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Assets")
                If Not Folder Is Nothing Then
                    Asset.Asset_ID = Asset_GetNewID()
                    Asset.Asset_Path = Folder.GetFolderPath
                    ' Compare receives Nothing as the earlier state together with the label "ASSET
                    ' CREATED"; Asset_Edit passes the stored asset in that position instead.
                    Asset.Compare(Nothing, "ASSET CREATED")
                    Folder.FolderItems.Add(Asset)
                    ChangeNotSaved()
                    Return Asset.Asset_ID
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Requires Write permission on "\Assets", the same folder the plain overload adds to, and
        ''' then delegates to it, so the result is either the new ID or an error code.
        ''' </summary>
        Public Shared Function Asset_Create(ByVal Username As String, ByVal Password As String, ByVal Asset As Asset) As TheRequestResponse
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder("\Assets")
                If Not Folder Is Nothing Then
                    Dim FolderPermission As FolderPermissionEntry
                    Dim AuthenticationResponse As TheRequestResponse = UserManagement.UserAuthenticated(Username, Password, Folder, FolderPermission)
                    If AuthenticationResponse = TheRequestResponse.[True] Then
                        If FolderPermission.Write Then
                            Return Asset_Create(Asset)
                        Else
                            Return TheRequestResponse.Permissions_WriteRestriction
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
        ''' Replaces the stored asset that has the same Asset_ID with the given object at the same
        ''' index, which keeps the folder's item order. The stored asset is located in "\Assets",
        ''' but its folder is then resolved from its Asset_Path; if that folder does not hold the
        ''' asset, IndexOf gives -1 and the result is AssetNotFound. Although the function is
        ''' declared As Integer, it returns TheRequestResponse values.
        ''' </summary>
        Public Shared Function Asset_Edit(ByVal Asset As Asset) As Integer
            Try
                Dim ExistingAsset As Asset = Asset_Retrieve(Asset.Asset_ID)
                If Not ExistingAsset Is Nothing Then
                    Dim Folder As Folder = FolderManagement.Folder_GetFolder(ExistingAsset.Asset_Path)
                    If Not Folder Is Nothing Then
                        Dim FolderIndex As Integer = Folder.FolderItems.IndexOf(ExistingAsset)
                        If Not FolderIndex = -1 Then
                            Folder.FolderItems.RemoveAt(FolderIndex)
                            Folder.FolderItems.Insert(FolderIndex, Asset)
                            ' The history is copied onto the new object before Compare runs, so
                            ' the comparison against the old asset starts from the old history.
                            Asset.Asset_History = ExistingAsset.Asset_History
                            Asset.Compare(ExistingAsset, "ASSET UPDATED")
                            ChangeNotSaved()
                            Return TheRequestResponse.[True]
                        Else
                            Return TheRequestResponse.AssetNotFound
                        End If
                    Else
                        Return TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Return TheRequestResponse.AssetNotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Permission is checked on the folder named by the incoming asset's Asset_Path, not on the
        ''' stored asset's folder. Modify permission is required before the call is delegated to the
        ''' plain overload.
        ''' </summary>
        Public Shared Function Asset_Edit(ByVal Username As String, ByVal Password As String, ByVal Asset As Asset) As TheRequestResponse
            Try
                Dim Folder As Folder = FolderManagement.Folder_GetFolder(Asset.Asset_Path)
                If Not Folder Is Nothing Then
                    Dim FolderPermission As FolderPermissionEntry
                    Dim AuthenticationResponse As TheRequestResponse = UserManagement.UserAuthenticated(Username, Password, Folder, FolderPermission)
                    If AuthenticationResponse = TheRequestResponse.[True] Then
                        If FolderPermission.Modify Then
                            Return Asset_Edit(Asset)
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
        ''' Needs Delete permission on the folder of the stored asset. The asset is removed from
        ''' that folder's items by reference, using the object that Asset_Retrieve found.
        ''' </summary>
        Public Shared Function Asset_Delete(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer) As TheRequestResponse
            Try
                Dim Asset As Asset = Asset_Retrieve(AssetID)
                If Not Asset Is Nothing Then
                    Dim Folder As Folder = FolderManagement.Folder_GetFolder(Asset.Asset_Path)
                    If Not Folder Is Nothing Then
                        Dim FolderPermission As FolderPermissionEntry
                        Dim AuthenticationResponse As TheRequestResponse = UserManagement.UserAuthenticated(Username, Password, Folder, FolderPermission)
                        If AuthenticationResponse = TheRequestResponse.[True] Then
                            If FolderPermission.Delete = True Then
                                Folder.FolderItems.Remove(Asset)
                                ChangeNotSaved()
                                Return TheRequestResponse.[True]
                            Else
                                Return TheRequestResponse.Permissions_DeleteRestriction
                            End If
                        Else
                            Return TheRequestResponse.InvalidUsernameOrPassword
                        End If
                    Else
                        Return TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Return TheRequestResponse.AssetNotFound
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Finds the network workstation audit plugin by its full type name and passes the IP
        ''' address and credentials to SpecialMethod1 as one object array. The result is an Object:
        ''' the asset the plugin returned, which may be Nothing, or
        ''' WMIConnectionStatus.InvalidAuthentication when the plugin is not found or anything
        ''' throws.
        ''' </summary>
        Public Shared Function Asset_Audit(ByVal IpAddress As String, _
            ByVal Username As String, ByVal Password As String)
            Try
                Dim Plugin As Plugin = Plugins.Plugins.Plugin_GetPlugin _
                    ("FendeTix.DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit")
                If Not Plugin Is Nothing Then
                    Dim AuditAsset As Asset = Plugin.SpecialMethod1(New Object() {IpAddress, Username, Password})
                    If Not AuditAsset Is Nothing Then
                        Return AuditAsset
                    Else
                        Return AuditAsset
                    End If
                Else
                    Return WMIConnectionStatus.InvalidAuthentication
                End If
            Catch ex As Exception
                Return WMIConnectionStatus.InvalidAuthentication
            End Try
        End Function

    End Class

End Namespace
