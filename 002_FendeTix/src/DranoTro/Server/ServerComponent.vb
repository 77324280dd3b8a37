' Exposes the server's operations to remote clients through .NET Remoting. Because the class
' derives from MarshalByRefObject, clients call a proxy and each method runs in the server process
' against shared state under Session.Server: the session settings, the report query table, the
' list of connected clients, the TCP client table and the loaded plugins. Most methods follow one
' path. They deserialize an XML argument with dtFunctions.GetDeserializedClass, hand the object
' and any credentials to a Components management module, and send the result back as a serialized
' array or an XML string. Most methods catch exceptions and return Nothing, False, zero or a
' Response carrying TheRequestResponse.Unknown, so remote callers see a failure value rather than
' an exception. A client is expected to register through Server_CreateClient before
' Server_EditClient or Server_DisconnectClient can find it by GUID, and a report query must be
' created before it can be retrieved by its key.
Imports FendeTix.DranoTro.Components
Imports System.Runtime.Remoting
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Data

Namespace DranoTro.Server
    ''' <summary>
    ''' The server component that the remote clients will access. Note that this object's methods will run without security clearance by providing username,password.
    ''' </summary>
    <Serializable()> _
    Public Class ServerComponent
        Inherits MarshalByRefObject


#Region " Report Query Functions "
        ''' <summary>
        ''' Engages the component for creating a specific report query. Given the XML for a report query, it returns the GUID given to that ReportQuery at the server end.
        ''' </summary>
        Function ReportQuery_Create(ByVal ReportQueryXML As String) As String
            ' Any failure, including XML that does not deserialize into a ReportQuery or an
            ' exception from the table's Add, ends in the catch and returns Nothing, so the caller
            ' gets no key.
            Try
                ' The cast to Components.ReportQuery succeeds only for a ReportQuery or a type
                ' derived from it; anything else throws and is caught below.
                Dim rq = CType(dtFunctions.GetDeserializedClass(ReportQueryXML, GetType(ReportQuery)), Components.ReportQuery)
                If Not rq Is Nothing Then
                    ' The key is the table's current Count converted to a string. The first query
                    ' stored gets "0", the next "1", and so on, so the key depends on how many
                    ' entries the table holds at the moment of the call.
                    Dim GUID As String = Session.Server.CurrentReportQueries.Count
                    ' Stores the live object, so ReportQuery_Retrieve serializes whatever state
                    ' this instance holds at that later time.
                    Session.Server.CurrentReportQueries.Add(GUID, rq)
                    Return GUID
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the ReportQueryXML of a report query given the GUID of that report query at the server end.
        ''' </summary>
        Function ReportQuery_Retrieve(ByVal GUID As String) As String
            Try
                ' An unknown key returns Nothing rather than throwing, so callers can't tell a
                ' missing key apart from a serialization failure caught below.
                If Session.Server.CurrentReportQueries.Contains(GUID) Then
                    Dim rq = CType(Session.Server.CurrentReportQueries(GUID), Components.ReportQuery)
                    ' Serializes with the stored object's runtime type rather than
                    ' GetType(ReportQuery), so a derived query is written out with its own type.
                    Return dtFunctions.GetSerializedClass(rq, rq.GetType)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

#Region " Server-Client Connection Functions "
        ''' <summary>
        ''' Always returns True. A client that gets any answer knows the remoting channel reached
        ''' the server; an unreachable server shows up on the client side as a remoting exception,
        ''' not as False.
        ''' </summary>
        Public Function IsConnected() As Boolean
            Return True
        End Function
#End Region

#Region " System Functions "
        Function System_GetInitialCollection(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String) As Object
            Try
                ' An upper bound of 1 gives two slots: slot 0 holds the folder tree and slot 1
                ' holds the contents of Path.
                Dim ReturnedObjects(1) As Object
                Dim t As New Components.FolderManagement.TimeMeasure
                ' The two MeasureTime calls bracket the two folder fetches below.
                t.MeasureTime("Retrieving initial collection...", True)
                ' Folders_GetFolderTreeView catches its own errors and returns Nothing, so slot 0
                ' can be Nothing while slot 1 is still filled.
                ReturnedObjects(0) = Me.Folders_GetFolderTreeView(UserName, Password, True)
                ' Folders_GetFolderContentsList has no handler of its own, so any exception it
                ' raises lands in the catch below and the whole call returns Nothing rather than a
                ' half-filled pair.
                ReturnedObjects(1) = Me.Folders_GetFolderContentsList(UserName, Password, Path, FieldNames)
                t.MeasureTime(Nothing, True)
                Return ReturnedObjects
            Catch ex As Exception
                Return Nothing
            End Try

        End Function
#End Region

#Region " Asset Functions "
        ''' <summary>
        ''' Every asset method returns a Response flattened by ToSerializedArray. Whatever goes
        ''' wrong, including a failed deserialization or a failure inside AssetManagement, becomes a
        ''' Response carrying TheRequestResponse.Unknown.
        ''' </summary>
        Function Asset_Create(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String) As Object()
            Try
                ' The deserialized asset is passed on without a Nothing check, unlike Asset_Edit.
                ' XML that does not parse reaches AssetManagement.Asset_Create as Nothing.
                Return Components.AssetManagement.Asset_Create(Username, Password, CType(dtFunctions.GetDeserializedClass(AssetXML, GetType(Asset)), Asset)).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
        Function Asset_Retrieve(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer) As Object()
            Try
                Return Components.AssetManagement.Asset_Retrieve(Username, Password, AssetID).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
        Function Asset_RetrieveByMappedIP(ByVal Username As String, ByVal Password As String, ByVal MappedIP As String) As Object()
            Try
                ' Uses the Asset_Retrieve overload that takes the mapped IP string instead of the
                ' integer identifier.
                Return Components.AssetManagement.Asset_Retrieve(Username, Password, MappedIP).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
        Function Asset_Edit(ByVal Username As String, ByVal Password As String, ByVal AssetXML As String) As Object()
            Try
                ' The record to change is chosen by the Identifier carried inside the XML itself,
                ' so the XML must carry the identifier of an existing asset.
                Dim NewAsset = CType(dtFunctions.GetDeserializedClass(AssetXML, GetType(Asset)), Asset)
                If Not NewAsset Is Nothing Then
                    Return Components.AssetManagement.Asset_Edit(Username, Password, NewAsset.Identifier, NewAsset).ToSerializedArray
                Else
                    ' XML that does not deserialize into an Asset is reported as Unknown, with no
                    ' call to AssetManagement.
                    Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
                End If
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
        Function Asset_Delete(ByVal Username As String, ByVal Password As String, ByVal AssetID As Integer) As Object()
            Try
                Return Components.AssetManagement.Asset_Delete(Username, Password, AssetID).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

        ''' <summary>
        ''' Unlike the other asset methods, the host address comes first and the credentials follow
        ''' it.
        ''' </summary>
        Function Asset_Audit(ByVal HostIpAddress As String, ByVal Username As String, ByVal Password As String) As Object()
            Try
                ' The audit runs through the plugin registered under this full type name.
                ' Plugin_GetPlugin's result is passed on unchecked, so how a missing plugin is
                ' handled depends on AssetManagement.Asset_Audit.
                Return Components.AssetManagement.Asset_Audit(HostIpAddress, Username, Password, Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.NetworkWorkstationAudit.PluginNetworkStationAudit")).ToSerializedArray
            Catch ex As Exception
                ' Failures here report AuditingError rather than Unknown, so clients can tell a
                ' failed audit apart from other errors.
                Return New Components.Response(TheRequestResponse.AuditingError).ToSerializedArray
            End Try
        End Function

#End Region

#Region "Knowledge Base Functions"
        Function Article_Create(ByVal Username As String, ByVal Password As String, ByVal ArticleXML As String) As Object()
            Try
                ' The article is deserialized without a Nothing check before it is passed to
                ' KnowledgeBaseManagement with the caller's credentials.
                Dim Article = CType(dtFunctions.GetDeserializedClass(ArticleXML, GetType(KnowledgeBaseArticle)), KnowledgeBaseArticle)
                Return Components.KnowledgeBaseManagement.Article_Create(Username, Password, Article).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

        ''' <summary>
        ''' Takes no credentials; existence is judged by whether the credential-free
        ''' Article_Retrieve overload returns Nothing.
        ''' </summary>
        Function Article_Exists(ByVal ID As Integer) As Boolean
            Try
                If Components.KnowledgeBaseManagement.Article_Retrieve(ID) Is Nothing Then
                    Return False
                Else
                    Return True
                End If

            Catch ex As Exception
                ' An exception is reported as True, so a lookup that fails counts as an existing
                ' article to the caller.
                Return True
            End Try
        End Function
        Function Article_Retrieve(ByVal Username As String, ByVal Password As String, ByVal ID As Integer) As Object()
            Try
                Return Components.KnowledgeBaseManagement.Article_Retrieve(Username, Password, ID).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
        ''' <summary>
        ''' Credential-free overload. Its declared return type is Object, but it always returns an
        ''' Object() array, either the article's serialized array or an Unknown Response.
        ''' </summary>
        Function Article_Retrieve(ByVal ID As Integer) As Object
            Try
                Return CType(Components.KnowledgeBaseManagement.Article_Retrieve(ID).ToSerializedArray, Object())
            Catch ex As Exception
                Return CType(New Components.Response(TheRequestResponse.Unknown).ToSerializedArray, Object())
            End Try
        End Function

        Function Article_Edit(ByVal UserName As String, ByVal Password As String, ByVal ArticleXML As String) As Object()
            Try
                Dim Article = CType(dtFunctions.GetDeserializedClass(ArticleXML, GetType(KnowledgeBaseArticle)), KnowledgeBaseArticle)
                ' Like Asset_Edit, the target is the Identifier inside the XML. If the XML does
                ' not parse, reading Article.Identifier throws and the catch returns Unknown.
                Return Components.KnowledgeBaseManagement.Article_Edit(UserName, Password, Article.Identifier, Article).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

        Function Article_Delete(ByVal Username As String, ByVal Password As String, ByVal ID As Integer) As Object()
            Try
                Return Components.KnowledgeBaseManagement.Article_Delete(Username, Password, ID).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
#End Region

#Region " Folder Management "   ' Folder class;FolderManagement module;FolderTreeView class;FolderProperties class;
        ''' <summary>
        ''' Returns the folder tree view for mobile clients.
        ''' </summary>
        Function Folders_RetrieveTreeViewMobile(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As String
            Try
                ' Nothing is passed as the third argument. Only the credentials and the
                ' SpecialFolders switch come from the caller.
                Return Components.FolderManagement.Folder_RetrieveTreeViewMobile(UserName, Password, Nothing, SpecialFolders)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Retrieves an array that represents every field in the folder, from the version of FieldNames array.
        ''' </summary>
        Function Folders_GetFolderContentsList(ByVal UserName As String, ByVal Password As String, ByVal Path As String, ByVal FieldNames() As String) As Object
            ' There is no handler here, so a failure inside Folder_RetrieveContentsList, or a
            ' Nothing result hitting ToArray, reaches the caller as an exception.
            ' Folders_RetrieveSpecialFolderItems and System_GetInitialCollection catch it; direct
            ' remote callers receive it.
            Return Components.FolderManagement.Folder_RetrieveContentsList(UserName, Password, Path, FieldNames).ToArray
        End Function

        ''' <summary>
        ''' Retrieves the list of items for a special folder.
        ''' </summary>
        Function Folders_RetrieveSpecialFolderItems(ByVal UserName As String, ByVal Password As String, ByVal FolderType As TheFolderType, ByVal FieldNames() As String) As Object
            Try
                ' Resolves the special folder from its type, then reuses the path-based listing,
                ' so access checks follow the same path as a listing by path.
                Dim cf = Components.FolderManagement.Folder_Retrieve(FolderType)
                If Not cf Is Nothing Then
                    Return Folders_GetFolderContentsList(UserName, Password, cf.Path, FieldNames)
                Else
                    ' A folder type with no matching folder returns Nothing, the same value as a
                    ' failure.
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Retrieves the dashboard recent items for the given search.
        ''' </summary>
        Function Folder_DashboardRecentItems(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String) As Integer
            ' Zero is returned both when the search XML does not parse and when an exception
            ' occurs, so zero can't be told apart from a genuine count of none.
            Try
                Dim Search = CType(dtFunctions.GetDeserializedClass(SearchXML, GetType(Components.Search)), Components.Search)
                If Not Search Is Nothing Then
                    ' The search names its folder in Search_Folder. That name is resolved here and
                    ' the folder is passed alongside the search.
                    Return Components.FolderManagement.Folder_DashboardRecentItems(Username, Password, Search, Components.FolderManagement.Folder_Retrieve(Search.Search_Folder), FieldNames)
                Else
                    Return 0
                End If
            Catch ex As Exception
                Return 0
            End Try
        End Function

        ''' <summary>
        ''' Searches the folder in the given path for the specified criteria.
        ''' </summary>
        Function Folders_Search(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String, ByVal FieldNames() As String) As Object
            Try
                ' The search XML carries both the criteria and the folder to search;
                ' Folders_Search has no separate path argument.
                Dim Search = CType(dtFunctions.GetDeserializedClass(SearchXML, GetType(Components.Search)), Components.Search)
                If Not Search Is Nothing Then
                    ' The result is cast to Object() so that it crosses the remoting boundary as a
                    ' plain array. A result of another type fails the cast and the method returns
                    ' Nothing.
                    Return CType(Components.FolderManagement.Folder_Search(Username, Password, Search, Components.FolderManagement.Folder_Retrieve(Search.Search_Folder), FieldNames), Object())
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the list containing the ListView item data (Text,ImageIndex,SubItem(0),SubItem(1)), the first item containing a folder, second not. A non-recursive call (with respect to subfolders) to populate the server-client treeview.
        ''' </summary>
        Function Folders_GetFolderTreeView(ByVal UserName As String, ByVal Password As String, ByVal SpecialFolders As Boolean) As Object()
            Try
                ' The hierarchy is built from the root path "" with False as its second argument,
                ' then filtered for the caller by Folder_RetrieveTreeView.
                Return CType(Components.FolderManagement.Folder_RetrieveTreeView(UserName, Password, Components.FolderManagement.Folder_GetFolderHierarchy("", False), SpecialFolders), Object())
            Catch ex As Exception
                Return Nothing
            End Try
        End Function


        ''' <summary>
        ''' Returns true if the folder path exists, false if otherwise.
        ''' </summary>
        Function Folders_Exists(ByVal Path As String) As Boolean
            Try
                ' Needs no credentials, and every exception counts as not existing, so False
                ' covers both an unknown path and a lookup error.
                Dim f = Components.FolderManagement.Folder_Retrieve(Path)
                If Not f Is Nothing Then
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Returns the list of properties that make up the security of this folder.
        ''' </summary>
        Function Folders_RetrieveFolderSecurityProperties(ByVal UserName As String, ByVal Password As String, ByVal Path As String) As String
            Try
                ' An unknown path returns Nothing without trying the credentials.
                Dim rFolder = Components.FolderManagement.Folder_Retrieve(Path)
                If Not rFolder Is Nothing Then
                    Dim sProperties As New FolderSecurityProperties

                    ' Starts as Nothing and must be filled in by the UserAuthenticated call below
                    ' through its ByRef argument. If it stays Nothing, reading rPermission.Read
                    ' throws and the method returns Nothing.
                    Dim rPermission As FolderPermissionEntry = Nothing

                    ' The call's return value is ignored. The caller's rights are taken only from
                    ' the permission entry it yields for this folder.
                    Components.UserManagement.UserAuthenticated(UserName, Password, rFolder, rPermission)
                    With sProperties
                        ' The five Folder_ flags mirror the caller's own permission entry, while
                        ' FolderPermissionEntries below lists every entry on the folder.
                        .Folder_Read = rPermission.Read
                        .Folder_Write = rPermission.Write
                        .Folder_Modify = rPermission.Modify
                        .Folder_Delete = rPermission.Delete
                        .Folder_ListContents = rPermission.ListContents
                        .Folder_Type = rFolder.FolderType
                        .FolderIsRestricted = rFolder.FolderIsRestricted
                    End With

                    ' FolderPermissionEntries must hold an ArrayList, or this cast throws and the
                    ' method returns Nothing. The entries are added one at a time to the new
                    ' properties object's own list.
                    For Each EntryPermission As FolderPermissionEntry In CType(rFolder.FolderPermissionEntries, ArrayList)
                        sProperties.FolderPermissionEntries.Add(EntryPermission)
                    Next

                    ' The result is sent as XML of FolderSecurityProperties, and the client must
                    ' deserialize it with that type.
                    Return dtFunctions.GetSerializedClass(sProperties, sProperties.GetType)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Retrieves the Folder Properties XML of this folder, returns nothing if an error occurs (no exceptions thrown).
        ''' </summary>
        Function Folders_Properties(ByVal Path As String) As String
            Try
                ' Takes no credentials; it answers for any existing path and returns Nothing for
                ' an unknown one.
                Dim rFolder = Components.FolderManagement.Folder_Retrieve(Path)
                If Not rFolder Is Nothing Then
                    ' GenerateFolderProperties builds the properties object, which is serialized
                    ' with its runtime type.
                    Dim rProperties As FolderProperties = rFolder.GenerateFolderProperties
                    Return dtFunctions.GetSerializedClass(rProperties, rProperties.GetType)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
#End Region

#Region " Object Management " ' Generic
        ''' <summary>
        ''' Deletes the given object.
        ''' </summary>
        Function Objects_Delete(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As Object()
            ' FieldToFindBy is a two-element pair: index 0 is the field name, converted with CType
            ' to String, and index 1 is the value to match. For example {"SomeField", 42} finds
            ' the object whose SomeField equals 42. A shorter array throws, and with no handler in
            ' these object methods, the exception goes back to the remote caller.
            Return Components.ObjectManagement.Objects_Delete(Username, Password, New Fields.Field(CType(FieldToFindBy(0), String), FieldToFindBy(1)), ObjectType).ToSerializedArray
        End Function


        ''' <summary>
        ''' Copies objects to the specified path.
        ''' </summary>
        Function Objects_Copy(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Object()
            ' Uses the same name/value pair as Objects_Delete to locate the object, then copies it
            ' under DestinationPath.
            Return Components.ObjectManagement.Objects_Copy(Username, Password, New Fields.Field(CType(FieldToFindBy(0), String), FieldToFindBy(1)), ObjectType, DestinationPath).ToSerializedArray
        End Function
        ''' <summary>
        ''' Moves an object to the specified path.
        ''' </summary>
        Function Objects_Move(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Object()
            ' Same lookup pair as Objects_Copy. The object is moved rather than copied, and the
            ' result comes back as a Response array.
            Return Components.ObjectManagement.Objects_Move(Username, Password, New Fields.Field(CType(FieldToFindBy(0), String), FieldToFindBy(1)), ObjectType, DestinationPath).ToSerializedArray
        End Function
        ''' <summary>
        ''' Returns the object found by the given field, in its serialized form.
        ''' </summary>
        Function Objects_Retrieve(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As Object()
            ' Returns the object found by the pair, flattened with ToSerializedArray; ObjectType
            ' tells ObjectManagement which kind of object to search.
            Return Components.ObjectManagement.Objects_RetrieveObject(Username, Password, New Fields.Field(CType(FieldToFindBy(0), String), FieldToFindBy(1)), ObjectType).ToSerializedArray
        End Function
        ''' <summary>
        ''' Saves object. If object with same GUID does not exist, then the object will be created in the location given by the user.
        ''' </summary>
        Function Objects_Save(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal FieldToSaveBy() As Object, ByVal ObjectType As TheObjectType) As Object()
            ' The type to deserialize into comes from ObjectType through GetTypeFromObjectType.
            ' Each type mapped there must derive from ObjectParent, or the CType throws back to
            ' the caller.
            Dim Object_ = CType(dtFunctions.GetDeserializedClass(ObjectXML, Components.Data.DataManagement.GetTypeFromObjectType(ObjectType)), Components.ObjectParent)
            ' FieldToSaveBy uses the same name/value layout as FieldToFindBy. It is passed with
            ' the object so that ObjectManagement can find an existing object to overwrite.
            Return Components.ObjectManagement.Objects_Save(Username, Password, Object_, New Fields.Field(CType(FieldToSaveBy(0), String), FieldToSaveBy(1)), ObjectType).ToSerializedArray
        End Function
        ''' <summary>
        ''' Creates the object in the location given by the user.
        ''' </summary>
        Function Objects_Create(ByVal Username As String, ByVal Password As String, ByVal ObjectXML As String, ByVal ObjectType As TheObjectType) As Object()
            ' Deserialized the same way as in Objects_Save, but no lookup pair is passed, so the
            ' call always asks for a new object.
            Dim Object_ = CType(dtFunctions.GetDeserializedClass(ObjectXML, Components.Data.DataManagement.GetTypeFromObjectType(ObjectType)), Components.ObjectParent)
            Return Components.ObjectManagement.Objects_Create(Username, Password, Object_, ObjectType).ToSerializedArray
        End Function

        ''' <summary>
        ''' Returns a multiple dimension object containing the values of the given objects. Returns nothing if no object could be retrieved.
        ''' </summary>
        ''' <param name="FieldToFilterBy">List of GUIDS to return in list</param>
        Function Objects_RetrieveCollectionArray(ByVal FieldColumnNames() As String, ByVal FieldToFilterBy() As Object, ByVal ObjectType As TheObjectType) As Object()
            ' The flat FieldToFilterBy array is turned into a filter field by Field.FromArray.
            ' FieldColumnNames picks the columns returned for each object.
            Return Components.ObjectManagement.Objects_RetrieveCollectionArray(FieldColumnNames, ObjectType, New Components.Fields.Field().FromArray(FieldToFilterBy)).ToSerializedArray
        End Function
        Function Objects_RetrieveCollectionArray1(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType) As Object()
            ' Same as Objects_RetrieveCollectionArray, but Nothing is passed in place of the
            ' filter field.
            Return Components.ObjectManagement.Objects_RetrieveCollectionArray(FieldColumnNames, ObjectType, Nothing).ToSerializedArray
        End Function
        Function Objects_RetrieveCallLogCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            Try
                ' The credentials are checked here before the collection is fetched. Wrong
                ' credentials and exceptions both return Nothing.
                If Components.UserManagement.UserAuthenticated(Username, Password) = TheRequestResponse.True Then
                    ' The collection goes back as is, without ToSerializedArray, and
                    ' ObjectManagement gets only the parent identifiers and type, not the
                    ' credentials.
                    Return Components.ObjectManagement.Objects_RetrieveCallLogCollection(ParentIdentifiers, ObjectType)
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        Function Objects_RetrieveSubNoteCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            Try
                ' Unlike the call log variant, the credentials are passed down and checked inside
                ' ObjectManagement rather than here.
                Return Components.ObjectManagement.Objects_RetrieveSubNoteCollection(Username, Password, ParentIdentifiers, ObjectType)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        Function Objects_Exist(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As Boolean
            ' Builds the same name/value lookup field as the other object methods and asks only
            ' whether a match exists; no credentials are required.
            Return Components.ObjectManagement.Objects_Exist(New Fields.Field(CType(FieldToFindBy(0), String), FieldToFindBy(1)), ObjectType)
        End Function


        Function Objects_RetrieveObject_CaseInSensitive(ByVal FieldToFindBy() As Object, ByVal ObjectType As TheObjectType) As Object
            ' The lookup is case-insensitive. The serialized array is cast to Object() even though
            ' the declared return type is Object.
            Return CType(Components.ObjectManagement.Objects_RetrieveObject_CaseInSensitive(New Fields.Field(CType(FieldToFindBy(0), String), FieldToFindBy(1)), ObjectType).ToSerializedArray, Object())
        End Function
#End Region

#Region " Work Order Functions "
        ''' <summary>
        ''' Submits a work order to the server.
        ''' </summary>
        Function WorkOrder_Submit(ByVal UserName As String, ByVal Password As String, ByVal WorkOrderXML As String) As Object()
            Try
                ' Work orders arrive as XML; one that does not parse returns an Unknown Response
                ' without touching the session.
                Dim NewWorkOrder = CType(dtFunctions.GetDeserializedClass(WorkOrderXML, GetType(WorkOrder)), WorkOrder)
                If Not NewWorkOrder Is Nothing Then
                    ' The work order's Path is replaced by the session's default incoming work
                    ' order setting, so the path a client sends is ignored.
                    NewWorkOrder.Path = Session.Server.CurrentSession.Settings_DefaultIncomingWorkOrder

                    ' WorkOrder Submission/Acknowledgement Notifications.
                    If Session.Server.CurrentSession.Notifications.IsEnabled(TheNotificationType.WorkOrderSubmission) Then
                        ' When submission notifications are enabled, the order is stored with the
                        ' flag "False". The setting has to be read before WorkOrder_Create so that
                        ' the flag is saved along with the work order.
                        NewWorkOrder.RelatedItems("WorkOrder_Submission_Notification_Sent") = "False"
                    Else
                        ' With submission notifications disabled, the order is created with the
                        ' flag already "True".
                        NewWorkOrder.RelatedItems("WorkOrder_Submission_Notification_Sent") = "True"
                    End If

                    ' Create the work order.
                    Dim rResponse = Components.WorkOrderManagement.WorkOrder_Create(UserName, Password, NewWorkOrder)
                    ' Desktop clients are notified only after the create succeeds, so they are
                    ' never told about a work order that was not stored.
                    If rResponse.Response = TheRequestResponse.[True] Then
                        Try
                            ' Any exception from the notification loop is swallowed here, so a
                            ' notification failure never changes the Response of a work order that
                            ' was already created.
                            Server_SendDesktopClientSubmissionNotification(NewWorkOrder.WoRequester, NewWorkOrder)
                        Catch ex As Exception

                        End Try
                    End If
                    ' The Response from WorkOrder_Create is returned whether it succeeded or not.
                    Return rResponse.ToSerializedArray
                Else
                    Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
                End If
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

#End Region

#Region " User Registration Functions "
        ''' <summary>
        ''' Registers the user, given the USERXML structure.
        ''' </summary>
        Function User_Register(ByVal UserXML As String) As Object()
            Try
                ' Registration is refused with Restricted before the XML is even parsed when the
                ' session setting disallows self-registration.
                If Not Session.Server.CurrentSession.Settings_WebClientAllowUsersToRegisterAccounts Then
                    Return New Components.Response(TheRequestResponse.Restricted).ToSerializedArray
                End If
                ' No Nothing check: XML that does not parse makes the next assignment throw, and
                ' the outer catch returns Unknown.
                Dim NewUser = CType(dtFunctions.GetDeserializedClass(UserXML, GetType(User)), User)
                ' The account type and restrictions are the server's registration settings, not the caller's.
                NewUser.User_Type = Session.Server.CurrentSession.Settings_WebClientDefaultRegistrationAccountType
                ' The caller's restrictions are discarded and replaced with a fresh policy before
                ' the default registration policy is merged in.
                NewUser.User_SecurityRestrictions = New UserSecurityPolicy
                Try
                    ' The default policy's name is read from
                    ' Components.Data.DataManagement.Session, a different session reference from
                    ' the Session.Server.CurrentSession used elsewhere in this method.
                    Dim DefaultPolicyForClientRegistration = Components.Data.DataManagement.Session.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration")
                    Dim sPolicy = Components.PolicyManagement.Policy_Retrieve(DefaultPolicyForClientRegistration)
                    If Not sPolicy Is Nothing Then
                        ' InheritFrom returns the merged policy, and the result is assigned back.
                        ' A policy name that resolves to Nothing leaves the fresh empty policy in
                        ' place.
                        NewUser.User_SecurityRestrictions = NewUser.User_SecurityRestrictions.InheritFrom(sPolicy)
                    End If
                Catch ex As Exception
                    ' If looking up the default policy throws, the new account is created with
                    ' UserLockedOut among its restricted operations rather than with no
                    ' restrictions at all.
                    NewUser.User_SecurityRestrictions.RestrictedOperations.Add(TheSecurityOperation.UserLockedOut.ToString)
                End Try
                ' User_Create's Response is returned as a serialized array, the same shape as the
                ' Restricted answer above.
                Return Components.UserManagement.User_Create(NewUser).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function
#End Region

#Region " Settings Management Functions "
        ''' <summary>
        ''' Reinitializes the server
        ''' </summary>
        Function RefreshSettings()
            ' The session is reloaded into DataManagement first, then the initialization procedure
            ' runs. The function has no return type, so it returns Object with the value Nothing.
            Components.Data.DataManagement.Session = Components.SessionManagement.Session_Retrieve
            Session.Server.CurrentManagement.InitializationProcedure()
        End Function

        Function Bulletin_GetAllSpecific(ByVal Username As String) As Object()
            ' Only ReturnObject2 of the bulletin Response is passed on, cast to Object(); the
            ' Response code itself is not returned.
            Return CType(Components.BulletinManagement.Bulletin_GetAllSpecific(Username).ReturnObject2, Object())
        End Function
#End Region

#Region " WorkOrder Management Functions "
        ''' <summary>
        ''' Gets the workorder statistics and serializes it through the report query xml
        ''' </summary>
        Function WorkOrder_Statistics(ByVal Username As String, ByVal Password As String, ByVal SearchXML As String) As String
            Try
                ' Every failure, whether bad credentials, XML that does not parse, an empty search
                ' result or an exception, gives Nothing.
                If Components.UserManagement.UserAuthenticated(Username, Password) = TheRequestResponse.[True] Then
                    Dim Search = CType(dtFunctions.GetDeserializedClass(SearchXML, GetType(Components.Search)), Components.Search)
                    If Not Search Is Nothing Then
                        ' Searches through DatabaseAccess directly, with Nothing for the field
                        ' names and False for the last argument, and resolves the folder from the
                        ' search's own Search_Folder.
                        Dim rArray = Components.FolderManagement.DatabaseAccess.Folder_Search(Username, Password, Search, Components.FolderManagement.Folder_Retrieve(Search.Search_Folder), Nothing, False)
                        If Not rArray Is Nothing Then
                            Dim Result = Components.WorkOrderManagement.WorkOrder_Statistics(rArray)
                            ' The statistics are serialized as a ReportQuery, so
                            ' WorkOrder_Statistics must return a ReportQuery; any other type makes
                            ' the serializer throw and the method returns Nothing.
                            Return dtFunctions.GetSerializedClass(Result, GetType(ReportQuery))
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
        Function WorkOrder_RetrieveWebClient(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer)

        End Function


        ''' <summary>
        ''' Approves a work order, given its identifier.
        ''' </summary>
        Function WorkOrder_Approve(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer, ByVal Approved As Boolean) As Boolean
        End Function
        ''' <summary>
        ''' Retrieves a folder property string given the work order identifier. 
        ''' </summary>
        Function WorkOrder_Properties(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer) As String
        End Function
        ''' <summary>
        ''' Returns the last write info for a workorder
        ''' </summary>
        Function WorkOrder_GetLastWriteInfo(ByVal UserName As String, ByVal Password As String, ByVal Identifier As Integer) As String
        End Function

        Function WorkOrder_GetFieldValue(ByVal UserName As String, ByVal Password As String, ByVal FieldName As String, ByVal Identifier As Integer) As String
        End Function
        Function WorkOrder_MoveUp(ByVal Identifier As Integer) As Boolean

        End Function
        Function WorkOrder_MoveDown(ByVal Identifier As Integer) As Boolean

        End Function
#End Region

#Region " Attachment Management Functions "
        ''' <summary>
        ''' Uploads a file to the server, given the AttachmentXML.
        ''' </summary>
        Function Attachment_Upload(ByVal AttachmentXML As String) As Object()
            ' No handler: an exception here, including one from XML that does not parse, reaches
            ' the remote caller, unlike most methods in this class.
            Return Components.AttachmentManagement.Attachment_Upload(CType(dtFunctions.GetDeserializedClass(AttachmentXML, GetType(Attachment)), Attachment)).ToSerializedArray
        End Function

        ''' <summary>
        ''' Retrieves the data for a file, given the AttachmentXML.
        ''' </summary>
        Function Attachment_RetrieveData(ByVal AttachmentXML As String) As Byte()
            ' The attachment object sent by the client is used only to locate the stored file,
            ' whose raw bytes are returned.
            Return Components.AttachmentManagement.Attachment_RetrieveData(CType(dtFunctions.GetDeserializedClass(AttachmentXML, GetType(Attachment)), Attachment))
        End Function

        ''' <summary>
        ''' Retrieves the data for a work order's file, given its GUID.
        ''' </summary>
        Function Attachment_GetFile(ByVal AttachmentGUID As String) As Byte()
            ' Looks the attachment up only among work order attachments, by its GUID, then reads
            ' its bytes the same way Attachment_RetrieveData does.
            Return Components.AttachmentManagement.Attachment_RetrieveData(Components.AttachmentManagement.Attachment_Retrieve(TheObjectType.WorkOrder, AttachmentGUID))
        End Function

#End Region

#Region " User Security Management Functions "
        ''' <summary>
        ''' Authenticates the user, given the username and password. Returns true or false.
        ''' </summary>
        Function User_Authenticate(ByVal Username As String, ByVal Password As String) As Boolean
            Try
                ' The account is found case-insensitively, so "Admin" and "admin" reach the same
                ' user; the password check below is not part of that lookup.
                Dim rUser As User = CType(Components.UserManagement.User_Retrieve_CaseInSensitive(Username).ReturnObject, User)
                If Not rUser Is Nothing Then
                    ' Accounts flagged for Active Directory are checked through the AD plugin, and
                    ' the stored password is not consulted.
                    If rUser.User_AuthenticateActiveDirectory Then
                        Return Components.UserManagement.UserAuthenticateActiveDirectory(Username, Password, Plugins.Plugins.Plugin_Get_AdiPlugin)
                    Else
                        ' Otherwise the plain string comparison of the stored password decides the
                        ' result.
                        If rUser.User_Password = Password Then
                            Return True
                        Else
                            Return False
                        End If
                    End If
                Else
                    ' An unknown user name and any exception both give False, so callers can't
                    ' tell them apart.
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Indicates whether the username password is correct.Uses the username to find the account, and then checks the password.
        ''' </summary>
        Function User_IsAuthenticated(ByVal UserName As String, ByVal Password As String) As Boolean
            Try
                ' Unlike User_Authenticate, the lookup uses User_Retrieve rather than the
                ' case-insensitive variant, and there is no Active Directory branch. An AD-flagged
                ' account passes here only if its stored password matches.
                Dim rUser As User = CType(Components.UserManagement.User_Retrieve(UserName).ReturnObject, User)
                If Not rUser Is Nothing Then
                    If rUser.User_Password = Password Then
                        Return True
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region " User Management Functions "     ' User class;UserManagement module
        ''' <summary>
        ''' Returns the userXML for the given Username, without its password: the caller gives no credentials.
        ''' </summary>
        Function User_GetUserByUsername(ByVal Username As String) As String
            Try
                Dim rUser As User = CType(Components.UserManagement.User_Retrieve(Username).ReturnObject, User)
                ' The password is cleared on the retrieved object before serializing, because this
                ' method asks for no credentials.
                If Not rUser Is Nothing Then rUser.User_Password = Nothing
                ' When the user is not found, rUser is Nothing and what comes back depends on how
                ' GetSerializedClass handles Nothing.
                Return dtFunctions.GetSerializedClass(rUser, GetType(User))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns the userXML for the given logon credentials.
        ''' </summary>
        Function User_GetUserByLogin(ByVal UserName As String, ByVal Password As String) As String
            Try
                ' Credentials are checked first through User_Authenticate, so Active Directory
                ' accounts work here. The user is then fetched again with the same
                ' case-insensitive lookup.
                If User_Authenticate(UserName, Password) Then
                    Return dtFunctions.GetSerializedClass(Components.UserManagement.User_Retrieve_CaseInSensitive(UserName).ReturnObject, GetType(User))
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Retrieves specified user's information.
        ''' </summary>
        Function User_GetUser(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserNameToGet As String, ByVal SessionSecurityRestictions As String) As Object
            ' The result is either the user's XML string or an Integer TheRequestResponse code, so
            ' callers must check the type of the returned Object before using it.
            Try
                ' The administrator must pass User_IsAuthenticated, which has no Active Directory
                ' branch, and then hold Manage_User_Accounts in their own security restrictions.
                If Me.User_IsAuthenticated(AdministratorUserName, AdministratorPassword) Then
                    Dim rAdminUser As User = CType(Components.UserManagement.User_Retrieve(AdministratorUserName).ReturnObject, User)
                    If Not rAdminUser Is Nothing Then
                        Dim rSessionSecurityPolicy = rAdminUser.User_SecurityRestrictions
                        If Not rSessionSecurityPolicy Is Nothing Then
                            If rSessionSecurityPolicy.IsAllowed(TheSecurityOperation.Manage_User_Accounts) Then
                                Dim rUser As User = CType(Components.UserManagement.User_Retrieve(UserNameToGet).ReturnObject, User)
                                If Not rUser Is Nothing Then
                                    Return dtFunctions.GetSerializedClass(rUser, rUser.GetType)
                                Else
                                    ' A target that can't be found gives NoSuchUserExists, the
                                    ' same code as a missing administrator below.
                                    Return CInt(TheRequestResponse.NoSuchUserExists)
                                End If
                            Else
                                Return CInt(TheRequestResponse.Restricted)
                            End If
                        Else
                            ' An administrator with no security restrictions object gets Unknown
                            ' rather than Restricted.
                            Return CInt(TheRequestResponse.Unknown)
                        End If
                    Else
                        Return CInt(TheRequestResponse.NoSuchUserExists)
                    End If
                Else
                    ' Wrong administrator credentials give Restricted, the same code as an
                    ' administrator lacking the right.
                    Return CInt(TheRequestResponse.Restricted)
                End If
            Catch ex As Exception
                Return CInt(TheRequestResponse.Unknown)
            End Try
        End Function
        ''' <summary>
        ''' Retrieves specified user's information.
        ''' </summary>
        Function User_GetUserById(ByVal AdministratorUserName As String, ByVal AdministratorPassword As String, ByVal UserIdToGet As Integer, ByVal SessionSecurityRestictions As String) As Object
            ' Same checks and return codes as User_GetUser, but the target is found through the
            ' User_Retrieve overload that takes an integer identifier.
            Try
                If Me.User_IsAuthenticated(AdministratorUserName, AdministratorPassword) Then
                    Dim rAdminUser As User = CType(Components.UserManagement.User_Retrieve(AdministratorUserName).ReturnObject, User)
                    If Not rAdminUser Is Nothing Then
                        Dim rSessionSecurityPolicy = rAdminUser.User_SecurityRestrictions
                        If Not rSessionSecurityPolicy Is Nothing Then
                            If rSessionSecurityPolicy.IsAllowed(TheSecurityOperation.Manage_User_Accounts) Then
                                Dim rUser As User = CType(Components.UserManagement.User_Retrieve(UserIdToGet).ReturnObject, User)
                                If Not rUser Is Nothing Then
                                    Return dtFunctions.GetSerializedClass(rUser, rUser.GetType)
                                Else
                                    Return CInt(TheRequestResponse.NoSuchUserExists)
                                End If
                            Else
                                Return CInt(TheRequestResponse.Restricted)
                            End If
                        Else
                            Return CInt(TheRequestResponse.Unknown)
                        End If
                    Else
                        Return CInt(TheRequestResponse.NoSuchUserExists)
                    End If
                Else
                    Return CInt(TheRequestResponse.Restricted)
                End If
            Catch ex As Exception
                Return CInt(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Edits an user account. The username(s) are used to retrieve the objects. The new user XML is the object going to be used as a replacement.
        ''' </summary>
        Function User_Edit(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal SessionSecurityRestrictions As String, ByVal OldUserName As String, ByVal UserXML As String) As Integer
        End Function
        ''' <summary>
        ''' Edits an user account.
        ''' </summary>
        Function User_Edit(ByVal OldUserName As String, ByVal UserXML As String, ByVal AssemblySecurityKey As String) As Integer

        End Function

        ''' <summary>
        ''' Adds an user account, given the user XML.
        ''' </summary>
        Function User_Add(ByVal UserXML As String) As Object()
        End Function

        ''' <summary>
        ''' Gets the user quick information to be displayed in the status bar. The current order is: EMail - Phone - Comments.
        ''' </summary>
        Function User_GetUserSummary(ByVal UserName As String) As Object()
            Try
                ' Only email, phone and comments are returned. Each goes through
                ' FormatDataBaseText with False before it is sent.
                Dim rUser As User = CType(Components.UserManagement.User_Retrieve(UserName).ReturnObject, User)
                If Not rUser Is Nothing Then
                    Return New Object() { _
                    dtFunctions.FormatDataBaseText(rUser.User_Email, False), _
                    dtFunctions.FormatDataBaseText(rUser.User_Phone, False), _
                    dtFunctions.FormatDataBaseText(rUser.User_Comments, False)}
                Else
                    ' An unknown user gives Nothing rather than an array of empty strings.
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try

        End Function
        Function User_GetUserByEmail(ByVal Email As String) As String
            Try
                Return dtFunctions.GetSerializedClass(Components.UserManagement.User_Retrieve_ByEmail(Email), GetType(User))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Returns a list of users in the system, with the name and user type of each.
        ''' </summary>
        Function User_GetUsers_Simple() As Object()
            Try
                Dim rList As New ArrayList
                ' Builds one two-element row per user: the name and the user type's enum name as
                ' text.
                For Each rUser As User In Components.UserManagement.User_GenerateUsersList
                    Try
                        ' A user whose row can't be built is skipped silently, so one bad record
                        ' doesn't empty the whole list.
                        rList.Add(New Object() {rUser.User_Name, rUser.User_Type.ToString})
                    Catch ex As Exception

                    End Try
                Next
                ' Returns Object() of rows, for example {{"name1", "TypeA"}, {"name2", "TypeB"}}.
                Return rList.ToArray
            Catch ex As Exception
                Return Nothing
            End Try

        End Function

        ''' <summary>
        ''' Gets the user id
        ''' </summary>
        Function User_GetUserIDByName(ByVal UserName As String) As Integer
            ' No handler: a lookup exception reaches the caller.
            Dim rUser As User = CType(Components.UserManagement.User_Retrieve(UserName).ReturnObject, User)
            If Not rUser Is Nothing Then
                Return rUser.Identifier
            Else
                ' Returning Nothing from an Integer function yields 0, so an unknown name comes
                ' back as identifier 0.
                Return Nothing
            End If
        End Function

        ''' <summary>
        ''' Returns the user department-location.
        ''' </summary>
        Function User_GetUserDepartmentLocation(ByVal UserName As String) As Object()
        End Function
        Function User_ChangeRestrictions(ByVal AdministratorUsername As String, ByVal AdministratorPassword As String, ByVal Username As String, ByVal SecurityRestrictions As String) As Integer
            Try
                ' Authenticates through UserManagement.UserAuthenticated, not through
                ' User_IsAuthenticated as User_GetUser does. Failed credentials return Unknown
                ' rather than Restricted.
                If Components.UserManagement.UserAuthenticated(AdministratorUsername, AdministratorPassword) = TheRequestResponse.[True] Then
                    Dim rAdminUser As User = CType(Components.UserManagement.User_Retrieve(AdministratorUsername).ReturnObject, User)
                    If Not rAdminUser Is Nothing Then
                        ' The administrator needs RemoveRestrictionsFromUser; without it the
                        ' method returns 15.
                        If rAdminUser.User_SecurityRestrictions.IsAllowed(TheSecurityOperation.RemoveRestrictionsFromUser) Then
                            ' The deserialized policy replaces the user's restrictions outright;
                            ' nothing from the old policy is merged in.
                            Dim rPolicy = CType(dtFunctions.GetDeserializedClass(SecurityRestrictions, GetType(UserSecurityPolicy)), UserSecurityPolicy)
                            Dim rUser As User = CType(Components.UserManagement.User_Retrieve(Username).ReturnObject, User)
                            If Not rUser Is Nothing Then
                                rUser.User_SecurityRestrictions = rPolicy
                                ' The change is saved under the user's current name, and the
                                ' Response code of User_Edit is returned as an Integer.
                                Return CInt(Components.UserManagement.User_Edit(rUser.User_Name, rUser).Response)
                            Else
                                ' The enum values returned here and below convert implicitly to
                                ' the Integer return type.
                                Return TheRequestResponse.NoSuchUserExists
                            End If
                        Else
                            Return 15
                        End If
                    Else
                        Return TheRequestResponse.Unknown
                    End If
                Else
                    Return TheRequestResponse.Unknown
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function

        Function User_ChangePassword(ByVal UserName As String, ByVal NewPassword As String, ByVal AssemblySecurityKey As String) As Integer
        End Function

        Function User_GetHourlyRate(ByVal UserName As String) As Double
            Try
                ' Returning Nothing from a Double function yields 0, so an unknown user, an
                ' exception and a genuine zero rate all look the same to the caller.
                Dim rUser As User = CType(Components.UserManagement.User_Retrieve(UserName).ReturnObject, User)
                If Not rUser Is Nothing Then
                    Return rUser.User_HourlyRate
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function


        ''' <summary>
        ''' Sends out a notification to the given email address containing the username(s) of the accounts linked to this email and their respective passwords.
        ''' </summary>
        Function User_SendOutPasswordRecoveryNotification(ByVal Email As String) As Boolean
            Try
                ' An address that no user holds is reported as not found.
                If Components.UserManagement.User_Retrieve_ByEmail(Email).Response <> TheRequestResponse.True Then Return False
                ' The notification is sent only after the address is found. An exception from
                ' sending returns False, even though the address check passed.
                Components.NotificationManagement.Send_PasswordRecoveryNotification(Email)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region " Server-Client Communication Functions  " ' ListViewItem class is serialized throughout this section.

        ''' <summary>
        ''' Sends a desktop client notification for work order submission to the given requester.
        ''' </summary>
        Private Function Server_SendDesktopClientSubmissionNotification(ByVal Requester As String, ByVal WorkOrder As WorkOrder)
            ' Runs through every connected client, not only the requester's. Requester is only
            ' part of the message text.
            For Each lvi As ListViewItem In Session.Server.CurrentConnectedClients
                ' Each list entry's Tag must hold the ClientProperties stored by
                ' Server_CreateClient or Server_EditClient; any other Tag makes the cast throw to
                ' the caller.
                Dim ClientProps As ClientProperties = CType(lvi.Tag, ClientProperties)
                If ClientProps.Client_EnableClientNotification Then
                    ' The TCP connection is found by the client's GUID. A client listed here but
                    ' no longer in the TCP table is skipped.
                    Dim FoundClient As Client = CType(Session.Server.CurrentManagement.TCPServer.Clients(ClientProps.Client_GUID), Client)
                    If Not FoundClient Is Nothing Then
                        ' The message is pipe-delimited: kind, work order identifier, requester,
                        ' default incoming folder. For work order 57 it reads
                        ' "SubmissionNotification|57|" followed by the requester, another pipe and
                        ' the folder setting.
                        FoundClient.Send("SubmissionNotification|" & WorkOrder.Identifier & "|" & Requester & "|" & Session.Server.CurrentSession.Settings_DefaultIncomingWorkOrder)
                    End If
                End If
            Next

        End Function


        ''' <summary>
        ''' Returns the servers properties, and returns their serialized form.
        ''' </summary>
        Function Server_GetServerProperties() As String
            Try
                ' ServerProperties is a serializable snapshot of selected session settings, so
                ' clients read settings without reaching into the session object.
                Dim sp As New ServerProperties

                With Session.Server.CurrentSession
                    sp.Settings_WebClientAllowUsersToRegisterAccounts = Session.Server.CurrentSession.Settings_WebClientAllowUsersToRegisterAccounts
                    sp.Settings_WebClientAllowUsersModifyContactInformation = Session.Server.CurrentSession.Settings_WebClientAllowUsersModifyContactInformation
                    sp.Settings_WebClientAllowUsersViewWorkOrderDetails = Session.Server.CurrentSession.Settings_WebClientAllowUsersViewWorkOrderDetails
                    sp.Settings_WebClientAllowUsersEditWorkOrders = Session.Server.CurrentSession.Settings_WebClientAllowUsersEditWorkOrders
                    sp.settings_WebClientAllowTechsEditWorkOrders = Session.Server.CurrentSession.settings_WebClientAllowTechsEditWorkOrders
                    sp.Settings_WebClientHistoryScope = Session.Server.CurrentSession.Settings_WebClientHistoryScope
                    sp.Settings_WebClientAllowUsersTraverseFileSystem = Session.Server.CurrentSession.Settings_WebClientAllowUsersTraverseFileSystem
                    sp.Settings_ForgottenPasswordNotificationEnabled = Session.Server.CurrentSession.Settings_ForgottenPasswordNotificationEnabled
                    sp.Settings_ClosureStatus = Session.Server.CurrentSession.Settings_ClosureStatus
                    sp.Settings_WebClientShowCompanyAsLookup = Session.Server.CurrentSession.Settings_WebClientShowCompanyAsLookup
                    sp.Settings_WebClientTCPipPort = Session.Server.CurrentSession.Settings_WebClientTCPipPort
                    ' Sends the name of the default registration policy, looked up in
                    ' DefaultSecurityPolicies, rather than the policy itself.
                    sp.Settings_WebClientDefaultRegistrationPolicy = Session.Server.CurrentSession.Settings_DefaultSecurityPolicies("DefaultPolicy_WebClientRegistration")
                    sp.Settings_WebClientDefaultRegistrationAccountType = Session.Server.CurrentSession.Settings_WebClientDefaultRegistrationAccountType
                    sp.Settings_WebClientDomainPassthroughAuthentication = Session.Server.CurrentSession.Settings_WebClientDomainPassthroughAuthentication
                    sp.Settings_WebClientShowHistoryLink = Session.Server.CurrentSession.Settings_WebClientShowHistoryLink
                    sp.Settings_WebClientShowKnowledgeBaseLink = Session.Server.CurrentSession.Settings_WebClientShowKnowledgeBaseLink
                    sp.Settings_WebClientShowBulletinsLink = Session.Server.CurrentSession.Settings_WebClientShowBulletinsLink
                    sp.Settings_WebClientShowAccountSettingsLink = Session.Server.CurrentSession.Settings_WebClientShowAccountSettingsLink
                    sp.Settings_WebClientShowAboutLink = Session.Server.CurrentSession.Settings_WebClientShowAboutLink
                    sp.Settings_DefaultStatus = Session.Server.CurrentSession.Settings_DefaultStatus

                    ' Add the installed plugins
                    For Each pin As String In Session.Server.CurrentLoadedPlugins.Keys
                        Try
                            Dim pUnit As Plugin = CType(Session.Server.CurrentLoadedPlugins(pin), Plugin)
                            ' A plugin that fails the cast or the PluginEnabled read still has its
                            ' key listed by the catch below. An error therefore lists the plugin,
                            ' while a clean False omits it.
                            If pUnit.PluginEnabled Then
                                sp.Settings_InstalledPlugins.Add(pin)
                            End If
                        Catch ex As Exception
                            sp.Settings_InstalledPlugins.Add(pin)
                        End Try
                    Next
                    sp.Settings_ClientEnableClientNotification = Session.Server.CurrentSession.Settings_ClientEnableClientNotification
                End With
                ' Serialized with its runtime type; a failure anywhere above gives Nothing instead
                ' of partial properties.
                Return dtFunctions.GetSerializedClass(sp, sp.GetType)
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Deals with a client connecting to the server for the first time. Send the ClientFriendlyName, the ClientGUID that you will be using in later communications.
        ''' </summary>
        Function Server_CreateClient(ByVal UserName As String, ByVal ClientInformationXML As String) As Integer
            Try
                ' The client describes itself in XML. Its Client_GUID becomes the key that later
                ' disconnect, edit and lookup calls match on.
                Dim Properties As ClientProperties = CType(dtFunctions.GetDeserializedClass(ClientInformationXML, GetType(ClientProperties)), ClientProperties)
                If Not Properties Is Nothing Then

                    ' Create and add the client item.
                    Dim li As New ListViewItem
                    ' The list entry's Text holds the GUID, SubItems(1) the client's name and
                    ' SubItems(2) the user name. Server_GetClients reads them back by those
                    ' positions, since SubItems(0) mirrors Text.
                    li.Text = Properties.Client_GUID
                    li.SubItems.Add(Properties.Client_Name)
                    li.SubItems.Add(UserName)
                    li.Tag = Properties

                    ' The entry is appended without checking for an existing entry with the same
                    ' GUID, so a client that registers twice is listed twice.
                    Session.Server.CurrentConnectedClients.Add(li)

                    ' Notify other clients that this client has connected to the server.
                    Try
                        ' Every other client with notifications enabled is told about the new
                        ' connection.
                        For Each lvi As ListViewItem In Session.Server.CurrentConnectedClients
                            Dim ClientProps As ClientProperties = CType(lvi.Tag, ClientProperties)
                            If ClientProps.Client_EnableClientNotification Then
                                Dim FoundClient As Client = CType(Session.Server.CurrentManagement.TCPServer.Clients(ClientProps.Client_GUID), Client)
                                If Not FoundClient Is Nothing Then
                                    ' Compares references, so only the entry just added is
                                    ' skipped, and the new client is not told about itself.
                                    If Not ClientProps Is Properties Then
                                        ' Message layout: "Notification|" then the connecting
                                        ' user, the new client's name and the recipient's own ID,
                                        ' joined by pipes.
                                        FoundClient.Send("Notification|" & UserName & "|" & Properties.Client_Name & "|" & FoundClient.ID)
                                    End If
                                End If
                            End If
                        Next
                    Catch ex As Exception

                    End Try
                    Session.Server.CurrentManagement.UpdateClients()
                    ' Success is the literal 1, while failure returns TheRequestResponse.Unknown
                    ' converted to Integer.
                    Return 1 'DranoTroRemovingClientReply.ClientOK
                Else
                    Return TheRequestResponse.Unknown
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function
        ''' <summary>
        ''' Disconnects a client from the server, given the client GUID.
        ''' </summary>
        Function Server_DisconnectClient(ByVal GUID As String) As Boolean
            Try
                ' The keys are copied into a new ArrayList before looping, because removing
                ' entries from Clients while enumerating its live Keys collection would throw.
                For Each ClientKeyName As String In New ArrayList(Session.Server.CurrentManagement.TCPServer.Clients.Keys)
                    If Not Session.Server.CurrentManagement.TCPServer.Clients(ClientKeyName) Is Nothing Then
                        Dim FoundItem As Client = CType(Session.Server.CurrentManagement.TCPServer.Clients(ClientKeyName), Client)
                        ' Matches on the client's ID rather than on the table key, and keeps
                        ' looping, so every TCP entry with that ID is removed.
                        If FoundItem.ID = GUID Then
                            Session.Server.CurrentManagement.TCPServer.Clients.Remove(ClientKeyName)

                            ' Remove from the form
                            For Each lvi As ListViewItem In Session.Server.CurrentConnectedClients
                                ' Only the first list entry whose Text equals the ID is removed.
                                If lvi.Text = FoundItem.ID Then
                                    Session.Server.CurrentConnectedClients.Remove(lvi)
                                    ' Leaving the loop right after Remove is required: continuing
                                    ' to enumerate the list after changing it would throw.
                                    Exit For
                                End If
                            Next
                            Session.Server.CurrentManagement.UpdateClients()

                        End If
                    End If
                Next
                ' True means no exception occurred, not that a client was found; an unknown GUID
                ' also returns True.
                Return True

            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Edits the client properties, given the current username and edited client properties XML.
        ''' </summary>
        Function Server_EditClient(ByVal UserName As String, ByVal ClientPropertiesXML As String) As Boolean
            Try
                Dim Properties As ClientProperties = CType(dtFunctions.GetDeserializedClass(ClientPropertiesXML, GetType(ClientProperties)), ClientProperties)
                If Not Properties Is Nothing Then

                    ' Find the client.
                    For Each lvi As ListViewItem In Session.Server.CurrentConnectedClients
                        ' Every entry with a matching GUID is rewritten, so duplicates left by
                        ' Server_CreateClient are all updated. A GUID with no entry changes
                        ' nothing but still returns True.
                        If lvi.Text = Properties.Client_GUID Then
                            ' After clearing, Text is set again before the two sub-items are
                            ' added, so the name and user name land at SubItems(1) and SubItems(2)
                            ' as in Server_CreateClient.
                            lvi.SubItems.Clear()

                            ' Create and add the client item.
                            lvi.Text = Properties.Client_GUID
                            lvi.SubItems.Add(Properties.Client_Name)
                            lvi.SubItems.Add(UserName)
                            ' The new properties replace the old Tag. The
                            ' Client_EnableClientNotification value sent here is what later
                            ' notification loops read.
                            lvi.Tag = Properties
                        End If
                    Next
                    Session.Server.CurrentManagement.UpdateClients()

                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Gets the clients that connect to the server.
        ''' </summary>
        Function Server_GetClients() As Object
            Try
                ' Sized from the current count: with no clients the upper bound is -1, which gives
                ' an empty array rather than Nothing.
                Dim tl(Session.Server.CurrentConnectedClients.Count() - 1) As Object
                For i As Integer = 0 To Session.Server.CurrentConnectedClients.Count - 1
                    Try
                        Dim lvi As ListViewItem = CType(Session.Server.CurrentConnectedClients(i), ListViewItem)
                        ' Each row is {GUID, client name, user name}, read by the sub-item
                        ' positions set in Server_CreateClient.
                        tl(i) = New Object() {lvi.Text, lvi.SubItems(1).Text, lvi.SubItems(2).Text}
                    Catch ex2 As Exception

                    End Try

                Next
                Return tl
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Gets the serialized version of a client to an external client.
        ''' </summary>
        Function Server_GetClientInformation(ByVal GUID As String) As String
            Try
                ' Reads the main form's client list control rather than
                ' Session.Server.CurrentConnectedClients, and returns the Tag of the first entry
                ' whose text equals the GUID.
                For Each rItem As ListViewItem In Forms.modForms.frmMain.lstClients.Items
                    Try
                        If rItem.Text = GUID Then
                            ' The Tag is serialized as ClientProperties, the type
                            ' Server_CreateClient stores there.
                            Return dtFunctions.GetSerializedClass(rItem.Tag, GetType(ClientProperties))
                        End If
                    Catch ex As Exception

                    End Try
                Next
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

#End Region

#Region " Assembly DataBag Functions "
        ''' <summary>
        ''' Returns the central servers host address, or nothing if an error occurs.
        ''' </summary>
        Function Server_GetCentralServerHost() As String
            Try
                Return "central-host.example"
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Retrieves the web client TCP/IP port used by the server, and returns zero if an error occurs.
        ''' </summary>
        Function Server_GetWebClientPort() As Integer
            Try
                ' The same setting is also sent as Settings_WebClientTCPipPort inside
                ' Server_GetServerProperties.
                Return Session.Server.CurrentSession.Settings_WebClientTCPipPort
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        ''' <summary>
        ''' Checks the version specified with that of the server. Returns a DranoTroClientTypeCompatibility value.
        ''' </summary>
        Function Server_CheckVersion(ByVal ClientVersion As String, ByVal ProgramGUID As String) As Integer
            Try
                ' Both the client's program GUID and its version must pass. A foreign program GUID
                ' returns 20 without the version being examined.
                If ProgramGUID = modMain.AssemblyCompatibleClientGUID Then
                    ' The client's version is compared as given against the server's compatibility
                    ' value, and an equal version is accepted.
                    If ClientVersion >= modMain.AssemblyClientCompatibility Then
                        Return TheRequestResponse.[True]
                    Else
                        Return 20 'DranoTroClientTypeCompatibility.UpdateNeeded
                    End If
                Else
                    Return 20 'DranoTroClientTypeCompatibility.UpdateNeeded
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function
#End Region

#Region " Plugin Management "
        ''' <summary>
        ''' True if the plugin is enabled, false if otherwise
        ''' </summary>
        Function Server_PluginIsEnabled(ByVal PluginKeyName As String) As Boolean
            Try
                ' Delegates to the plugin registry; every exception is reported as disabled.
                Return Plugins.Plugins.Plugin_IsPluginEnabled(PluginKeyName)
            Catch ex As Exception
                Return False
            End Try

        End Function

#End Region

#Region " Company Management "
        ''' <summary>
        ''' Creates the company, given the company and Response XML structure
        ''' </summary>
        Function Company_Create(ByVal Username As String, ByVal Password As String, ByVal CompanyXML As String) As Object()
            Try
                ' XML that does not parse gives an Unknown Response without calling
                ' CompanyManagement.
                Dim Company = CType(dtFunctions.GetDeserializedClass(CompanyXML, GetType(Company)), Company)
                If Not Company Is Nothing Then
                    Dim rResponse = Components.CompanyManagement.Company_Create(Username, Password, Company)
                    If rResponse.Response = TheRequestResponse.[True] Then

                    End If
                    ' The Response from Company_Create is returned as is, whether it succeeded or
                    ' not.
                    Return rResponse.ToSerializedArray
                Else
                    Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
                End If
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

        ''' <summary>
        ''' Modifies a specific company's settings, given its identifier.
        ''' </summary>
        Function Company_Edit(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer, ByVal CompanyXML As String) As Object()
            Try
                Dim Company = CType(dtFunctions.GetDeserializedClass(CompanyXML, GetType(Company)), Company)
                If Not Company Is Nothing Then
                    ' The company to change is chosen by the CompanyID argument, not by any
                    ' identifier inside the XML, unlike Asset_Edit and Article_Edit.
                    Return Components.CompanyManagement.Company_Edit(Username, Password, CompanyID, Company).ToSerializedArray
                Else
                    Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
                End If
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

        ''' <summary>
        ''' Retrieves the company XML, given the company identifier.
        ''' </summary>
        Function Company_Retrieve(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer) As Object()
            Try
                ' Access is decided inside CompanyManagement with the caller's credentials; any
                ' exception here becomes an Unknown Response.
                Return Components.CompanyManagement.Company_Retrieve(Username, Password, CompanyID).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

        ''' <summary>
        ''' Deletes a company, given its identifier.
        ''' </summary>
        Function Company_Delete(ByVal Username As String, ByVal Password As String, ByVal CompanyID As Integer) As Object()
            Try
                ' Deletion goes through CompanyManagement with the caller's credentials, and only
                ' an exception turns into Unknown here.
                Return Components.CompanyManagement.Company_Delete(Username, Password, CompanyID).ToSerializedArray
            Catch ex As Exception
                Return New Components.Response(TheRequestResponse.Unknown).ToSerializedArray
            End Try
        End Function

#End Region

#Region "Server Email Communcation"
        ''' <summary>
        ''' Retrieves the names of the mail accounts of the receiver plugin.
        ''' </summary>
        Function Server_RetrieveEmailReceiverAccountEmails() As String()
            ' Created outside the Try so that whatever was collected before an error is still
            ' returned. The method never returns Nothing, only a possibly empty array.
            Dim rArrayList As New ArrayList
            Try
                ' The mail accounts belong to the receiver plugin, found by its full type name. A
                ' missing or disabled plugin gives an empty array.
                Dim ep = Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.Receiver.Accounts.PluginReceiver")
                If Not ep Is Nothing Then
                    If ep.PluginEnabled Then
                        ' SpecialMethod1 called with Nothing is expected to return an ArrayList of
                        ' MailServer objects. Anything else makes the cast throw and yields
                        ' whatever was collected.
                        Dim rAccounts = CType(ep.SpecialMethod1(Nothing), ArrayList)
                        If Not rAccounts Is Nothing Then
                            For Each rServer As MailServer In rAccounts
                                rArrayList.Add(rServer.MailAccountName)
                            Next
                        End If
                    End If
                End If
            Catch ex As Exception

            End Try
            ' ToArray(GetType(String)) builds a String array directly, so the CType cast to
            ' String() is exact.
            Return CType(rArrayList.ToArray(GetType(String)), String())
        End Function

        ''' <summary>
        ''' True if the email to the given receiver was successful. Otherwise, false. Attachments represent an array of two values: FilePath -> FileName
        ''' </summary>
        Function Server_SendMail(ByVal Subject As String, ByVal Body As String, ByVal [To]() As String, ByVal AccountName As String, ByVal Attachments() As Object) As Boolean
            Try
                ' Looks up the same receiver plugin and account list as
                ' Server_RetrieveEmailReceiverAccountEmails.
                Dim ep = Plugins.Plugins.Plugin_GetPlugin("FendeTix.DranoTro.Plugins.Receiver.Accounts.PluginReceiver")
                Dim rAccount As MailServer = Nothing
                If Not ep Is Nothing Then
                    If ep.PluginEnabled Then
                        Dim rAccounts = CType(ep.SpecialMethod1(Nothing), ArrayList)
                        If Not rAccounts Is Nothing Then
                            For Each rServer As MailServer In rAccounts
                                ' The loop does not stop at the first match, so if two accounts
                                ' share a name the last one wins.
                                If rServer.MailAccountName = AccountName Then rAccount = rServer
                            Next
                        End If
                    End If
                End If

                ' Return the results.
                If Not rAccount Is Nothing Then
                    ' Sends through DatabaseAccess, passing the account's name and also the
                    ' matching MailServer object.
                    Return Components.ObjectManagement.DatabaseAccess.Server_SendMail(Subject, Body, [To], AccountName, Attachments, rAccount)
                Else
                    ' An unknown account name, a missing plugin or a disabled plugin all give
                    ' False without attempting to send.
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region " Collection Management Functions "
        ''' <summary>
        ''' Adds an item to the collection type.
        ''' </summary>
        Function Collection_Add(ByVal ObjectType As Integer, ByVal ItemName As String) As Boolean
            Try
                ' The integer from the client is cast to TheObjectType to pick the session list.
                ' An integer with no matching list makes the indexer fail, which the catch turns
                ' into False.
                Return Session.Server.CurrentSession.Lists(CType(ObjectType, TheObjectType)).Add(ItemName)
            Catch ex As Exception
                Return False
            End Try

        End Function

        ''' <summary>
        ''' Removes an item from the collection type.
        ''' </summary>
        Function Collection_Remove(ByVal ObjectType As Integer, ByVal ItemName As String) As Boolean
            Try
                ' Removes from the same session list that Collection_Add uses; the list's own
                ' Boolean result is returned.
                Return Session.Server.CurrentSession.Lists(CType(ObjectType, TheObjectType)).Remove(ItemName)
            Catch ex As Exception
                Return False
            End Try

        End Function


        ''' <summary>
        ''' Returns the collection list of the given type, as an array.
        ''' </summary>
        Function Collection_GetAll(ByVal ObjectType As Integer) As Object()
            Try
                ' Reads through ListManagement rather than Session.Server.CurrentSession.Lists
                ' directly, and converts the ArrayList it returns into an array.
                Return CType(Components.ListManagement.List_GetCollectionList(CType(ObjectType, TheObjectType)), ArrayList).ToArray
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Removes all items from the collection type.
        ''' </summary>
        Function Collection_RemoveAll(ByVal ObjectType As Integer) As Boolean
            Try
                ' Clears the whole list for that type in one call and returns the list's own
                ' result.
                Return Session.Server.CurrentSession.Lists(CType(ObjectType, TheObjectType)).Clear
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

#Region "Field Management"
        Function Field_Add(ByVal FieldDefinitionXML As String) As Boolean
            Try
                ' XML that does not parse reaches FieldManagement.Field_Add as Nothing; every
                ' exception gives False.
                Dim fDef = CType(dtFunctions.GetDeserializedClass(FieldDefinitionXML, GetType(FieldDefinition)), FieldDefinition)
                Return FieldManagement.Field_Add(fDef)
            Catch ex As Exception
                Return False
            End Try
        End Function
        Function Field_Update(ByVal PreviousFieldReferenceName As String, ByVal FieldDefinitionXML As String) As Boolean
            Try
                Dim fDef = CType(dtFunctions.GetDeserializedClass(FieldDefinitionXML, GetType(FieldDefinition)), FieldDefinition)
                ' The field is found by its previous reference name, so a definition whose
                ' reference name changed is still found. False is passed as the third argument.
                Return FieldManagement.Field_Update(PreviousFieldReferenceName, fDef, False)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Function Field_Retrieve(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As String
            Try
                ' The definition found by reference name and object type is sent back as
                ' FieldDefinition XML; an exception gives Nothing.
                Return dtFunctions.GetSerializedClass(FieldManagement.Field_Retrieve(FieldReferenceName, ObjectType), GetType(FieldDefinition))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Function Field_RetrieveFields(ByVal ObjectType As TheObjectType) As Object()
            Try
                Dim fdf = FieldManagement.Field_RetrieveFields(ObjectType)
                If Not fdf Is Nothing Then
                    Dim al As New ArrayList
                    ' FieldManagement's result must be an ArrayList of FieldDefinition, and each
                    ' definition is serialized to its own XML string.
                    For Each fDef As FieldDefinition In CType(fdf, ArrayList)
                        al.Add(dtFunctions.GetSerializedClass(fDef, fDef.GetType))
                    Next
                    ' The String array from ToArray can be cast to Object() because .NET arrays of
                    ' reference types are covariant.
                    Return CType(al.ToArray(GetType(String)), Object())
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        Function Field_Remove(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As Boolean
            Try
                ' Removal is keyed by reference name and object type together; an exception gives
                ' False.
                Return FieldManagement.Field_Remove(FieldReferenceName, ObjectType)
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

#Region "Policy Management"
        Function Policy_Retrieve(ByVal PolicyName As String) As String
            Try
                ' The policy named here is sent as UserSecurityPolicy XML, the same form
                ' Policy_Add and Policy_Update accept.
                Return dtFunctions.GetSerializedClass(PolicyManagement.Policy_Retrieve(PolicyName), GetType(UserSecurityPolicy))
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        Function Policy_RetrieveAllPolicies() As Object()
            Try
                Dim pList = PolicyManagement.Policy_RetrieveAllPolicies
                If Not pList Is Nothing Then
                    Dim al As New ArrayList
                    ' Each policy is serialized with its runtime type into one XML string, in the
                    ' same way Field_RetrieveFields serializes field definitions.
                    For Each p As UserSecurityPolicy In pList
                        al.Add(dtFunctions.GetSerializedClass(p, p.GetType))
                    Next
                    Return CType(al.ToArray(GetType(String)), Object())
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                Return Nothing
            End Try
        End Function
        Function Policy_Remove(ByVal PolicyName As String) As Boolean
            Try
                ' Delegates removal by name to PolicyManagement; exceptions become False.
                Return PolicyManagement.Policy_Remove(PolicyName)
            Catch ex As Exception
                Return False
            End Try
        End Function

        Function Policy_Add(ByVal PolicyXML As String) As Boolean
            Try
                ' The policy XML is deserialized and passed straight to Policy_Add without a
                ' Nothing check.
                Return PolicyManagement.Policy_Add(CType(dtFunctions.GetDeserializedClass(PolicyXML, GetType(UserSecurityPolicy)), UserSecurityPolicy))
            Catch ex As Exception
                Return False
            End Try
        End Function
        Function Policy_Update(ByVal PolicyName As String, ByVal PolicyXML As String) As Boolean
            Try
                ' PolicyName picks the stored policy to replace, so a policy can be renamed
                ' through the name inside the new XML.
                Return PolicyManagement.Policy_Update(PolicyName, CType(dtFunctions.GetDeserializedClass(PolicyXML, GetType(UserSecurityPolicy)), UserSecurityPolicy))
            Catch ex As Exception
                Return False
            End Try
        End Function
#End Region

    End Class

End Namespace
