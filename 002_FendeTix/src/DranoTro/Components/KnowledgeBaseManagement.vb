' Manages knowledge base articles kept as items in a tree of folders rooted at the \Knowledge Base
' folder. Lookups walk that tree recursively by numeric ID. Create, edit, move and delete each
' resolve a folder from an article path, authenticate the user against that folder, and check a
' permission flag before changing the folder's item list. New IDs come from a shared counter on
' the organization collection, advanced until an unused ID is found. Successful changes call
' ChangeNotSaved to mark the organization as having unsaved changes, and failures come back as
' TheRequestResponse codes rather than exceptions.
Namespace DranoTro.Components
Public Class KnowledgeBaseManagement
    ''' <summary>
    ''' Searches only under \Knowledge Base, so an article in a folder outside that tree counts as
    ''' absent. Any exception during the search is also reported as False.
    ''' </summary>
    Public Shared Function Article_Exists(ByVal ID As Integer) As Boolean
        Try
            If Article_Retrieve(ID, "\Knowledge Base") Is Nothing Then
                Article_Exists = False
            Else
                Article_Exists = True
            End If
        Catch ex As Exception
            Article_Exists = False
        End Try
    End Function
    ''' <summary>
    ''' Resolves the path to a folder first; an unknown path gives a Nothing folder, which the
    ''' overload turns into a Nothing result.
    ''' </summary>
    Public Shared Function Article_Retrieve(ByVal ID As Integer, ByVal Path As String) As KnowledgeBaseArticle
        Dim kbFolder As Folder = FolderManagement.Folder_GetFolder(Path)
        Return Article_Retrieve(ID, kbFolder)

    End Function
    ''' <summary>
    ''' Depth-first search: a folder's own items are checked before its subfolders, and the first
    ''' match wins. A folder whose type is not KnowledgeBase leaves the If without a Return, so the
    ''' function yields Nothing and that folder's subfolders are never searched.
    ''' </summary>
    Public Shared Function Article_Retrieve(ByVal ID As Integer, ByVal Folder As Folder) As KnowledgeBaseArticle
        If Not Folder Is Nothing Then
            If Folder.FolderType = TheFolderType.KnowledgeBase Then
                For Each item As FendeTix.DranoTro.KnowledgeBaseArticle In Folder.FolderItems
                    If item.Article_ID = ID Then Return item
                Next

                For Each fold As FendeTix.DranoTro.Folder In Folder.Folders
                    ' Each recursive call goes one level deeper, so the search reaches knowledge
                    ' base folders nested to any depth.
                    Dim temp As FendeTix.DranoTro.KnowledgeBaseArticle = Article_Retrieve(ID, fold)
                    If Not temp Is Nothing Then
                        Return temp
                    End If
                Next
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The counter is incremented before use, so with KBIds at 41 the first candidate is 42. If
    ''' article 42 already exists, the loop moves on to 43, and so on. Every candidate is written
    ''' back to the shared counter even when rejected, so the counter ends equal to the returned ID.
    ''' </summary>
    Public Shared Function Article_GetNewID() As Integer
        Dim newID As Integer
        Do
            FendeTix.DranoTro.Organization.modOrganization.Collection.KBIds += 1
            newID = FendeTix.DranoTro.Organization.modOrganization.Collection.KBIds
            If Not Article_Exists(newID) Then Return newID
        Loop
    End Function
    Public Shared Function Article_Create(ByVal UserName As String, ByVal Password As String, ByVal Article As KnowledgeBaseArticle) As TheRequestResponse
        Dim kbFolder As FendeTix.DranoTro.Folder = FolderManagement.Folder_GetFolder(Article.Article_Path)
        If Not kbFolder Is Nothing Then
            Dim Permission As FolderPermissionEntry
            ' Authentication runs against the target folder, and the permission entry it fills in
            ' is what the Write check reads.
            If UserManagement.UserAuthenticated(UserName, Password, kbFolder, Permission) = TheRequestResponse.SUCCESS Then
                If Permission.Write Then
                    ' The ID is drawn only after authentication and the permission check pass, so
                    ' a refused request does not advance the shared counter. Any ID already set on
                    ' the incoming article is overwritten.
                    Article.Article_ID = Article_GetNewID()
                    kbFolder.FolderItems.Add(Article)
                    Organization.modOrganization.ChangeNotSaved()
                    ' The caller reads the new ID from Article.Article_ID; returned here, it could
                    ' equal a response code.
                    Return TheRequestResponse.SUCCESS
                Else
                    Return TheRequestResponse.Permissions_WriteRestriction
                End If
            Else
                Return TheRequestResponse.InvalidUsernameOrPassword
            End If
        Else
            Return TheRequestResponse.Folder_NotFound
        End If
    End Function
    Public Shared Function Article_Edit(ByVal Username As String, ByVal Password As String, ByVal Article As KnowledgeBaseArticle) As TheRequestResponse
        Try
            ' The stored article is found by ID, and its path, not the caller's, tells where the
            ' article currently lives.
            Dim Temp As KnowledgeBaseArticle = Article_Retrieve(Article.Article_ID, "\Knowledge Base")
            If Not Temp Is Nothing Then
                'Folder Path Changed??
                If Article.Article_Path.ToLower <> Temp.Article_Path.ToLower Then
                    'Yes it changed?
                    Dim DestFolder As FendeTix.DranoTro.Folder = FolderManagement.Folder_GetFolder(Article.Article_Path)
                    If Not DestFolder Is Nothing Then
                        Dim destPerm As FolderPermissionEntry
                        ' Only a successful login without Modify on the destination stops here. A
                        ' failed login falls through to Article_Move, which authenticates again
                        ' and returns its own code.
                        If UserManagement.UserAuthenticated(Username, Password, DestFolder, destPerm) = TheRequestResponse.SUCCESS AndAlso Not destPerm.Modify Then
                            Return TheRequestResponse.Permissions_ModifyRestriction
                        End If
                        'The new folder exists, so move here
                        Dim Reply As TheRequestResponse = Article_Move(Username, Password, Temp.Article_ID, Article.Article_Path)
                        If Reply = TheRequestResponse.SUCCESS Then
                            'Do the rest of this
                        Else
                            Return Reply
                        End If
                    Else
                        Return TheRequestResponse.Folder_NotFound
                    End If
                End If
                ' After a move, the stored article sits in the folder named by the new path, so
                ' this lookup finds the folder that now holds Temp.
                Dim folder As Folder = FolderManagement.Folder_GetFolder(Article.Article_Path)
                If Not folder Is Nothing Then
                    Dim perm As FolderPermissionEntry
                    If UserManagement.UserAuthenticated(Username, Password, folder, perm) = TheRequestResponse.SUCCESS Then
                        If perm.Modify Then
                            ' The caller's object replaces the stored article but goes to position
                            ' 0 rather than the old index, so an edited article moves to the front
                            ' of its folder's list.
                            Dim tempVar As Integer = folder.FolderItems.IndexOf(Temp)
                            folder.FolderItems.RemoveAt(tempVar)
                            folder.FolderItems.Insert(0, Article)
                            Organization.modOrganization.ChangeNotSaved()
                            Return TheRequestResponse.SUCCESS
                        Else
                            Return TheRequestResponse.Permissions_ModifyRestriction
                        End If
                    Else
                        Return TheRequestResponse.InvalidUsernameOrPassword
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Else
                Return TheRequestResponse.ITEM_DOESNT_EXIST
            End If
        Catch ex As Exception
            ' Any exception, including one from the index-based replace, is reported as Unknown; a
            ' move completed before the exception stays in effect.
            Return TheRequestResponse.Unknown
        End Try
    End Function
    Public Shared Function Article_Move(ByVal Username As String, ByVal Password As String, ByVal ID As Integer, ByVal DestinationPath As String) As TheRequestResponse
        Try
            Dim kbArticle As KnowledgeBaseArticle = Article_Retrieve(ID, "\Knowledge Base")
            If Not kbArticle Is Nothing Then
                Dim SourceFolder As FendeTix.DranoTro.Folder = FolderManagement.Folder_GetFolder(kbArticle.Article_Path)
                Dim DestFolder As FendeTix.DranoTro.Folder = FolderManagement.Folder_GetFolder(DestinationPath)
                ' Both folders are resolved before any permission check, so a missing source or
                ' destination reports Folder_NotFound even for a user who would fail to
                ' authenticate.
                If Not SourceFolder Is Nothing And Not DestFolder Is Nothing Then
                    Dim perm As FolderPermissionEntry
                    If UserManagement.UserAuthenticated(Username, Password, SourceFolder, perm) = TheRequestResponse.SUCCESS Then
                        ' The user needs Read and Modify on the source; Write on the destination
                        ' is checked separately below.
                        If perm.Read And perm.Modify Then
                            Dim destPerm As FolderPermissionEntry
                            If UserManagement.UserAuthenticated(Username, Password, DestFolder, destPerm) <> TheRequestResponse.SUCCESS Then
                                Return TheRequestResponse.InvalidUsernameOrPassword
                            End If
                            If Not destPerm.Write Then
                                Return TheRequestResponse.Permissions_WriteRestriction
                            End If
                            ' The order is remove, update the path, then add. Updating
                            ' Article_Path keeps later lookups by Edit, Delete or another Move
                            ' resolving the folder that now holds the article.
                            SourceFolder.FolderItems.Remove(kbArticle)
                            kbArticle.Article_Path = DestinationPath
                            DestFolder.FolderItems.Add(kbArticle)
                            Organization.modOrganization.ChangeNotSaved()
                            Return TheRequestResponse.SUCCESS
                        Else
                            ' Modify is tested first, so a user lacking both Read and Modify gets
                            ' Permissions_ModifyRestriction.
                            If Not perm.Modify Then
                                Return TheRequestResponse.Permissions_ModifyRestriction
                            ElseIf Not perm.Read Then
                                Return TheRequestResponse.Permissions_ReadRestriction
                            End If
                        End If
                    Else
                        Return TheRequestResponse.InvalidUsernameOrPassword
                    End If
                Else
                    Return TheRequestResponse.Folder_NotFound
                End If
            Else
                Return TheRequestResponse.ITEM_DOESNT_EXIST
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function
    Public Shared Function Article_Delete(ByVal Username As String, ByVal Password As String, ByVal ID As Integer) As TheRequestResponse
        Try
            ' Deletion needs only the Delete flag on the folder named by the article's stored
            ' path; no other permission is consulted.
            Dim kbArticle As KnowledgeBaseArticle = Article_Retrieve(ID, "\Knowledge Base")
            If Not kbArticle Is Nothing Then
                Dim SourceFolder As FendeTix.DranoTro.Folder = FolderManagement.Folder_GetFolder(kbArticle.Article_Path)
                If Not SourceFolder Is Nothing Then
                    Dim perm As FolderPermissionEntry
                    If UserManagement.UserAuthenticated(Username, Password, SourceFolder, perm) = TheRequestResponse.SUCCESS Then
                        If perm.Delete Then
                            ' The shared ID counter is left untouched, and Article_GetNewID only
                            ' counts upward, so the freed ID is not handed out again.
                            SourceFolder.FolderItems.Remove(kbArticle)
                            Organization.modOrganization.ChangeNotSaved()
                            Return TheRequestResponse.SUCCESS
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
                Return TheRequestResponse.ITEM_DOESNT_EXIST
            End If
        Catch ex As Exception
            Return TheRequestResponse.Unknown
        End Try
    End Function
End Class
End Namespace
