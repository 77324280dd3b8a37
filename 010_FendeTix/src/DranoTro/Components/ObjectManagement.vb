' Routes create, save, copy, move, delete, retrieval and mail requests for the application's
' object records either straight to the local data store or to a remote web service, chosen by
' CurrentDataMode. The public shared methods of ObjectManagement are the entry points: each
' forwards to the nested DatabaseAccess or WebServiceAccess class, and the changing ones raise
' InvokeEvent with the matching data event once the response is True. Overloads that take a
' username and password check folder permissions in DatabaseAccess unless
' Session.DisableFolderRestrictions is set. The credential-free overloads skip those checks in
' Database mode and send WebServicesLayer.Services.CurrentUser credentials in WebService mode.
' DatabaseAccess saves and creates also keep two-way RelatedItems links in step through
' Objects_CheckLinks, and keep attachment data in step through AttachmentManagement.
Imports FendeTix.DranoTro.Components.WebServicesLayer
Imports FendeTix.DranoTro.Components.Services
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Security
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.WorkOrders
Imports System.Net.Mail
Imports MySql.Data.MySqlClient

Namespace DranoTro.Components
Public Class ObjectManagement
    Inherits DataManagement

#Region "Automation Methods"


    ''' <summary>
    ''' Saves an object keyed by its own Identifier through the credential-free path. In Database
    ''' mode no folder permissions are checked, and in WebService mode the current user's
    ''' credentials are sent. Unlike Objects_Save, no InvokeEvent is raised, so data-event handlers
    ''' do not see automation changes. If CurrentDataMode matches neither case, the function returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function Automation_Save(ByVal ObjectParent As ObjectParent) As Response
        Dim aField As New Field("Identifier", ObjectParent.Identifier)
        Dim ObjectType As TheObjectType = (ObjectParent.ObjectType)
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Automation_Save = DatabaseAccess.Objects_Save(ObjectParent, aField, ObjectType)
            Case TheDataMode.WebService
                Automation_Save = WebServiceAccess.Objects_Save(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, ObjectParent, aField, ObjectType)
        End Select
    End Function

    ''' <summary>
    ''' Moves the object, found by its Identifier, to DestinationPath without folder permission
    ''' checks in Database mode. DestinationPath must name an existing folder, or DatabaseAccess
    ''' reports Folder_NotFound. As with the other automation methods, no data event is raised.
    ''' </summary>
    Public Shared Function Automation_Move(ByVal ObjectParent As ObjectParent, ByVal DestinationPath As String) As Response
        Dim aField As New Field("Identifier", ObjectParent.Identifier)
        Dim ObjectType As TheObjectType = (ObjectParent.ObjectType)
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Automation_Move = DatabaseAccess.Objects_Move(aField, ObjectType, DestinationPath)
            Case TheDataMode.WebService
                Automation_Move = WebServiceAccess.Objects_Move(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, aField, ObjectType, DestinationPath)
        End Select
    End Function

    ''' <summary>
    ''' Deletes the object found by its Identifier without folder permission checks in Database
    ''' mode. There the attachment data is removed after the record is gone. No Delete event is
    ''' raised, unlike Objects_Delete.
    ''' </summary>
    Public Shared Function Automation_Delete(ByVal ObjectParent As ObjectParent) As Response
        Dim aField As New Field("Identifier", ObjectParent.Identifier)
        Dim ObjectType As TheObjectType = (ObjectParent.ObjectType)
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Automation_Delete = DatabaseAccess.Objects_Delete(aField, ObjectType)
            Case TheDataMode.WebService
                Automation_Delete = WebServiceAccess.Objects_Delete(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, aField, ObjectType)
        End Select
    End Function

#End Region

    ''' <summary>
    ''' Decides whether User may see ObjectParent under the single policy rule for its object type.
    ''' Access is permitted by default: the result is True when there is no user, no restrictions,
    ''' no rule, or a rule with no conditions. A Grant rule permits only matching objects, and a
    ''' Deny rule blocks only matching ones. For example, a Deny rule whose conditions match gives
    ''' False, and the same rule not matching gives True. Any exception gives False. A
    ''' RuleGrantOrDeny that is neither value falls out of the Select, and the function returns the
    ''' Boolean default False.
    ''' </summary>
    Public Shared Function Objects_DataAccessPermitted(ByVal ObjectParent As ObjectParent, ByVal User As User) As Boolean
        Try
            If User Is Nothing = False Then
                If User.User_SecurityRestrictions Is Nothing = False Then
                    ' GetPolicyRule returns one Rule for the object's type, so only that rule is
                    ' consulted and other rules for the user play no part here.
                    Dim aRule As Rule = User.User_SecurityRestrictions.GetPolicyRule(ObjectParent.ObjectType)
                    If aRule Is Nothing = False Then
                        ' A rule with zero conditions is treated as if no rule existed and grants
                        ' access.
                        If aRule.RuleConditions.Count > 0 Then
                            If aRule Is Nothing = False Then
                                Select Case aRule.RuleGrantOrDeny
                                    Case TheGrantOrDeny.Grant
                                        If aRule.IsMatch(ObjectParent, User) = True Then
                                            Return True
                                        Else
                                            Return False
                                        End If
                                    Case TheGrantOrDeny.Deny
                                        If aRule.IsMatch(ObjectParent, User) = True Then
                                            Return False
                                        Else
                                            Return True
                                        End If
                                End Select
                            Else
                                Return True
                            End If
                        Else
                            Return True
                        End If
                    Else
                        Return True
                    End If
                Else
                    Return True
                End If
            Else
                Return True
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

#Region "Delete Methods"

    ''' <summary>
    ''' Credentialed delete. In Database mode this checks Delete permission on the object's folder.
    ''' On a True response the Delete event is raised with Username as the actor and with the
    ''' deleted object, which DatabaseAccess places in ObjectParent only on success.
    ''' </summary>
    Public Shared Function Objects_Delete(ByVal Username As String, ByVal Password As String, ByVal FieldToDeleteBy As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Delete = DatabaseAccess.Objects_Delete(Username, Password, FieldToDeleteBy, ObjectType)
            Case TheDataMode.WebService
                Objects_Delete = WebServiceAccess.Objects_Delete(Username, Password, FieldToDeleteBy, ObjectType)
        End Select
        If Objects_Delete.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Delete, Objects_Delete.ObjectParent, Objects_Delete.OnDiskObjectParent, Username)
        End If

    End Function
    ''' <summary>
    ''' Credential-free delete. In Database mode no folder permission is checked, and in WebService
    ''' mode the current user's credentials go to the service. The event records the actor as
    ''' "Server user" rather than a real name.
    ''' </summary>
    Public Shared Function Objects_Delete(ByVal FieldToDeleteBy As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Delete = DatabaseAccess.Objects_Delete(FieldToDeleteBy, ObjectType)
            Case TheDataMode.WebService
                Objects_Delete = WebServiceAccess.Objects_Delete(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, FieldToDeleteBy, ObjectType)
        End Select
        If Objects_Delete.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Delete, Objects_Delete.ObjectParent, Objects_Delete.OnDiskObjectParent, "Server user")
        End If
    End Function

#End Region

#Region "Copy Methods"

    ''' <summary>
    ''' Credential-free copy to DestinationPath. In Database mode only the existence of the
    ''' destination folder is checked. The Copy event receives the source object, because
    ''' DatabaseAccess puts the original, not the new record, into ObjectParent.
    ''' </summary>
    Public Shared Function Objects_Copy(ByVal FieldToCopyBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Copy = DatabaseAccess.Objects_Copy(FieldToCopyBy, ObjectType, DestinationPath)
            Case TheDataMode.WebService
                Objects_Copy = WebServiceAccess.Objects_Copy(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, FieldToCopyBy, ObjectType, DestinationPath)
        End Select
        If Objects_Copy.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Copy, Objects_Copy.ObjectParent, Objects_Copy.OnDiskObjectParent, "Server user")
        End If
    End Function

    ''' <summary>
    ''' Credentialed copy. In Database mode this needs Write on the destination folder and Read on
    ''' the source folder, and the Copy event is logged under Username.
    ''' </summary>
    Public Shared Function Objects_Copy(ByVal Username As String, ByVal Password As String, ByVal FieldToCopyBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Copy = DatabaseAccess.Objects_Copy(Username, Password, FieldToCopyBy, ObjectType, DestinationPath)
            Case TheDataMode.WebService
                Objects_Copy = WebServiceAccess.Objects_Copy(Username, Password, FieldToCopyBy, ObjectType, DestinationPath)
        End Select
        If Objects_Copy.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Copy, Objects_Copy.ObjectParent, Objects_Copy.OnDiskObjectParent, Username)
        End If
    End Function

#End Region

#Region "Move Methods"

    ''' <summary>
    ''' Credentialed move. In Database mode this needs Modify and Read on the current folder and
    ''' Write on the destination. On success the Move event carries the object, with its Path
    ''' already set to DestinationPath.
    ''' </summary>
    Public Shared Function Objects_Move(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Move = DatabaseAccess.Objects_Move(Username, Password, FieldToFindBy, ObjectType, DestinationPath)
            Case TheDataMode.WebService
                Objects_Move = WebServiceAccess.Objects_Move(Username, Password, FieldToFindBy, ObjectType, DestinationPath)
        End Select
        If Objects_Move.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Move, Objects_Move.ObjectParent, Objects_Move.OnDiskObjectParent, Username)
        End If
    End Function

    ''' <summary>
    ''' Credential-free move. This only requires the destination folder to exist in Database mode,
    ''' and raises the Move event as "Server user".
    ''' </summary>
    Public Shared Function Objects_Move(ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Move = DatabaseAccess.Objects_Move(FieldToFindBy, ObjectType, DestinationPath)
            Case TheDataMode.WebService
                Objects_Move = WebServiceAccess.Objects_Move(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, FieldToFindBy, ObjectType, DestinationPath)
        End Select
        If Objects_Move.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Move, Objects_Move.ObjectParent, Objects_Move.OnDiskObjectParent, "Server user")
        End If
    End Function

#End Region

#Region "Retrieve Methods"

    ''' <summary>
    ''' Always calls DatabaseAccess, whatever the mode. DatabaseAccess.Objects_RetrieveCollection
    ''' returns an empty collection when CurrentDataMode is not Database, so in WebService mode this
    ''' yields no objects.
    ''' </summary>
    Public Shared Function Objects_RetrieveCollection(ByVal ObjectType As TheObjectType, ByVal FieldToFilterBy As Field) As ObjectBaseCollection
        Return DatabaseAccess.Objects_RetrieveCollection(ObjectType, FieldToFilterBy)
    End Function
    ''' <summary>
    ''' Also database-only. Outside Database mode the inner call reaches End Function without a
    ''' Return and so yields Nothing.
    ''' </summary>
    Public Shared Function Objects_RetrieveIdentifiersOnly(ByVal ObjectType As TheObjectType) As String()
        Return DatabaseAccess.Objects_RetrieveIdentifiers(ObjectType)
    End Function

    ''' <summary>
    ''' Returns a Response whose ReturnObject2 holds one content list item per object, limited to
    ''' FieldColumnNames. aResponse stays Nothing only when CurrentDataMode matches neither case.
    ''' </summary>
    Public Shared Function Objects_RetrieveCollectionArray(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType, ByVal FieldToFilterBy As Field) As Response
        Dim aResponse As Response = Nothing
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveCollectionArray(FieldColumnNames, ObjectType, FieldToFilterBy)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveCollectionArray(FieldColumnNames, ObjectType, FieldToFilterBy)
        End Select
        Return aResponse
    End Function
    ''' <summary>
    ''' Credential-free sub-note lookup. The Database branch performs no user or folder check, while
    ''' the WebService branch sends the current user's credentials. The result holds one entry per
    ''' identifier that resolved to an object.
    ''' </summary>
    Public Shared Function Objects_RetrieveSubNoteCollection(ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveSubNoteCollection(ParentIdentifiers, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveSubNoteCollection(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, ParentIdentifiers, ObjectType)
        End Select
    End Function
    ''' <summary>
    ''' Same shape as the sub-note lookup, but returns call log entries, and each entry also carries
    ''' the work order summary.
    ''' </summary>
    Public Shared Function Objects_RetrieveCallLogCollection(ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveCallLogCollection(ParentIdentifiers, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveCallLogCollection(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, ParentIdentifiers, ObjectType)
        End Select
    End Function
    ''' <summary>
    ''' Credentialed sub-note lookup. In Database mode only the user's login is verified; no folder
    ''' permissions are checked, and a failed login returns Nothing.
    ''' </summary>
    Public Shared Function Objects_RetrieveSubNoteCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveSubNoteCollection(Username, Password, ParentIdentifiers, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveSubNoteCollection(Username, Password, ParentIdentifiers, ObjectType)
        End Select
    End Function

    ''' <summary>
    ''' Credential-free single-object lookup. In Database mode the match on Field is exact, and no
    ''' folder Read permission is required.
    ''' </summary>
    Public Shared Function Objects_RetrieveObject(ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveObject(Field, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveObject(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, Field, ObjectType)
        End Select
    End Function

    ''' <summary>
    ''' Credentialed single-object lookup. In Database mode the object is returned only if the user
    ''' has Read on its folder; otherwise the response code says why.
    ''' </summary>
    Public Shared Function Objects_RetrieveObject(ByVal Username As String, ByVal Password As String, ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveObject(Username, Password, Field, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveObject(Username, Password, Field, ObjectType)
        End Select
    End Function

    ''' <summary>
    ''' In Database mode existence is tested with the case-insensitive lookup, so a stored "ABC"
    ''' satisfies a search for "abc".
    ''' </summary>
    Public Shared Function Objects_Exist(ByVal Field As Field, ByVal ObjectType As TheObjectType) As Boolean
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_Exist(Field, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_Exist(Field, ObjectType)
        End Select
    End Function

    ''' <summary>
    ''' Case-insensitive single-object lookup with no credentials in either mode.
    ''' </summary>
    Public Shared Function Objects_RetrieveObject_CaseInSensitive(ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Return DatabaseAccess.Objects_RetrieveObject_CaseInSensitive(Field, ObjectType)
            Case TheDataMode.WebService
                Return WebServiceAccess.Objects_RetrieveObject_CaseInSensitive(Field, ObjectType)
        End Select
    End Function

#End Region

#Region "Update Methods"


    ''' <summary>
    ''' Credentialed save. On success the Update event receives the saved object and
    ''' OnDiskObjectParent, which in Database mode is the stored version from before the change, so
    ''' handlers can compare old and new values.
    ''' </summary>
    Public Shared Function Objects_Save(ByVal Username As String, ByVal Password As String, ByVal ObjectParent As ObjectParent, ByVal FieldToSaveBy As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Save = DatabaseAccess.Objects_Save(Username, Password, ObjectParent, FieldToSaveBy, ObjectType)
            Case TheDataMode.WebService
                Objects_Save = WebServiceAccess.Objects_Save(Username, Password, ObjectParent, FieldToSaveBy, ObjectType)
        End Select
        If Objects_Save.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Update, Objects_Save.ObjectParent, Objects_Save.OnDiskObjectParent, Username)
        End If
    End Function

    ''' <summary>
    ''' Credential-free save. In Database mode this skips the Merge step and all permission checks,
    ''' and the activity log entry and event actor are "Server user".
    ''' </summary>
    Public Shared Function Objects_Save(ByVal ObjectParent As ObjectParent, ByVal FieldToSaveBy As Field, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Save = DatabaseAccess.Objects_Save(ObjectParent, FieldToSaveBy, ObjectType)
            Case TheDataMode.WebService
                Objects_Save = WebServiceAccess.Objects_Save(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, ObjectParent, FieldToSaveBy, ObjectType)
        End Select
        If Objects_Save.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Update, Objects_Save.ObjectParent, Objects_Save.OnDiskObjectParent, "Server user")
        End If
    End Function

#End Region

#Region "Server Methods"

    ''' <summary>
    ''' The Database branch returns a one-element array holding an empty string instead of Nothing,
    ''' so callers can index element 0 in both modes. In WebService mode a failed call returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function Server_RetrieveEmailReceiverAccountEmails() As String()
        Dim RetVal() As String = Nothing
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Dim RetVal2(0) As String
                RetVal2(0) = ""
                RetVal = RetVal2
            Case TheDataMode.WebService
                RetVal = WebServiceAccess.Server_RetrieveEmailReceiverAccountEmails
        End Select
        Return RetVal
    End Function

    ''' <summary>
    ''' Only WebService mode sends mail here. Database mode reports False without sending, and the
    ''' six-argument DatabaseAccess.Server_SendMail is not reached from this method.
    ''' </summary>
    Public Shared Function Server_SendMail(ByVal Subject As String, ByVal Body As String, ByVal [To]() As String, ByVal AccountName As String, ByVal Attachments() As Object) As Boolean
        Try
            Dim RetVal As Boolean
            Select Case CurrentDataMode
                Case TheDataMode.Database
                    RetVal = False
                Case TheDataMode.WebService
                    RetVal = WebServiceAccess.Server_SendMail(Subject, Body, [To], AccountName, Attachments)
            End Select
            Return RetVal
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

#Region "Create Methods"

    ''' <summary>
    ''' Credential-free create. In Database mode no folder Write check is made, no "CREATED BY"
    ''' activity entry is added, and links are not processed. The Create event is raised as "Server
    ''' user".
    ''' </summary>
    Public Shared Function Objects_Create(ByVal ObjectParent As ObjectParent, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Create = DatabaseAccess.Objects_Create(ObjectParent, ObjectType)
            Case TheDataMode.WebService
                Objects_Create = WebServiceAccess.Objects_Create(WebServicesLayer.Services.CurrentUser.User_Name, WebServicesLayer.Services.CurrentUser.User_Password, ObjectParent, ObjectType)
        End Select
        If Objects_Create.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Create, Objects_Create.ObjectParent, Objects_Create.OnDiskObjectParent, "Server user")
        End If
    End Function

    ''' <summary>
    ''' Credentialed create. In Database mode this needs Write on the target folder, and it records
    ''' the creator in the activity log before the record is stored.
    ''' </summary>
    Public Shared Function Objects_Create(ByVal Username As String, ByVal Password As String, ByVal ObjectParent As ObjectParent, ByVal ObjectType As TheObjectType) As Response
        Select Case CurrentDataMode
            Case TheDataMode.Database
                Objects_Create = DatabaseAccess.Objects_Create(Username, Password, ObjectParent, ObjectType)
            Case TheDataMode.WebService
                Objects_Create = WebServiceAccess.Objects_Create(Username, Password, ObjectParent, ObjectType)
        End Select
        If Objects_Create.Response = TheRequestResponse.True Then
            InvokeEvent(TheDataEvent.Create, Objects_Create.ObjectParent, Objects_Create.OnDiskObjectParent, Username)
        End If
    End Function

#End Region

#Region "Database Access"

    ''' <summary>
    ''' Works on the local data store. The credentialed overloads share one pattern: honour
    ''' Session.DisableFolderRestrictions by delegating to the unrestricted overload, look up the
    ''' folder by path, let UserManagement.UserAuthenticated fill PathPermissions, test the specific
    ''' flag, and then delegate. Each failed step sets a distinct TheRequestResponse code.
    ''' </summary>
    Public Class DatabaseAccess
        Inherits DataManagement

        ''' <summary>
        ''' Deletes after checking Delete permission on the folder that holds the object. The
        ''' response starts as Unknown, and it stays Unknown when the object cannot be found or
        ''' read, because that branch has no Else.
        ''' </summary>
        Public Shared Function Objects_Delete(ByVal Username As String, ByVal Password As String, ByVal FieldToDeleteBy As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_Delete = New Response(TheRequestResponse.Unknown)
            Try
                ' With folder restrictions disabled for the session, the credentials are not used
                ' at all and the unrestricted overload does the work.
                Dim SecurityOverride As Boolean = Session.DisableFolderRestrictions
                If SecurityOverride = True Then
                    Objects_Delete = DatabaseAccess.Objects_Delete(FieldToDeleteBy, ObjectType)
                    Exit Function
                End If
                ' The credentialed lookup requires Read on the object's folder. So a user with
                ' Delete but without Read gets Nothing here and the delete does not happen.
                Dim ObjectParent As ObjectParent = Objects_RetrieveObject(Username, Password, FieldToDeleteBy, ObjectType).ReturnObject
                If ObjectParent Is Nothing = False Then
                    Dim Folder As Folder = FolderManagement.Folder_Retrieve(ObjectParent.Path)
                    If Folder Is Nothing = False Then
                        Dim FolderAuth As TheRequestResponse
                        Dim PathPermissions As FolderPermissionEntry = Nothing
                        FolderAuth = UserManagement.UserAuthenticated(Username, Password, Folder, PathPermissions)
                        If FolderAuth = TheRequestResponse.True Then
                            ' PathPermissions starts as Nothing and is read only after
                            ' UserAuthenticated returned True, the call through which it is
                            ' filled.
                            If PathPermissions.Delete = True Then
                                ' The record is deleted before its attachments, so a failed delete
                                ' leaves the attachment data in place. The deleted object is then
                                ' put on the response so the Delete event can see it.
                                Objects_Delete = DataManagement.Objects_Delete(FieldToDeleteBy, ObjectType)
                                If Objects_Delete.Response = TheRequestResponse.True Then
                                    AttachmentManagement.Attachment_DeleteData(ObjectParent.Attachments)
                                    Objects_Delete.ObjectParent = ObjectParent
                                End If
                            Else
                                Objects_Delete.Response = TheRequestResponse.Permissions_DeleteRestriction
                            End If
                        Else
                            Objects_Delete.Response = TheRequestResponse.Restricted
                        End If
                    Else
                        Objects_Delete.Response = TheRequestResponse.Folder_NotFound
                    End If
                End If
            Catch ex As Exception
                Objects_Delete.Response = TheRequestResponse.Unknown
            End Try
        End Function
        ''' <summary>
        ''' Unrestricted delete. The object is looked up first so that its Attachments are still
        ''' known after the record is removed. A missing object leaves the response as Unknown.
        ''' </summary>
        Public Shared Function Objects_Delete(ByVal FieldToDeleteBy As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_Delete = New Response(TheRequestResponse.Unknown)
            Try
                Dim ObjectParent As ObjectParent = Objects_RetrieveObject(FieldToDeleteBy, ObjectType).ReturnObject
                If ObjectParent Is Nothing = False Then
                    Objects_Delete = DataManagement.Objects_Delete(FieldToDeleteBy, ObjectType)
                    If Objects_Delete.Response = TheRequestResponse.True Then
                        AttachmentManagement.Attachment_DeleteData(ObjectParent.Attachments)
                        Objects_Delete.ObjectParent = ObjectParent
                    End If
                End If
            Catch ex As Exception
                Objects_Delete.Response = TheRequestResponse.Unknown
            End Try
        End Function
        ''' <summary>
        ''' Unrestricted copy. The destination folder must exist, and a missing source reports
        ''' WorkOrder_NotFound whatever the object type.
        ''' </summary>
        Public Shared Function Objects_Copy(ByVal FieldToCopyBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
            Objects_Copy = New Response()
            Try
                Dim ObjectParent As ObjectParent = Objects_RetrieveObject(FieldToCopyBy, ObjectType).ReturnObject
                If ObjectParent Is Nothing = False Then
                    Dim DestFolder As Folder = FolderManagement.Folder_Retrieve(DestinationPath)
                    If DestFolder Is Nothing = False Then
                        Objects_Copy = Objects_Copy(ObjectParent, DestinationPath)
                    Else
                        Objects_Copy.Response = TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Objects_Copy.Response = TheRequestResponse.WorkOrder_NotFound
                End If
            Catch ex As Exception
                Objects_Copy.Response = TheRequestResponse.Unknown
            End Try
        End Function
        ''' <summary>
        ''' Builds a new object from the original's field collection and table, places it at
        ''' DestinationPath, and stores it through Create.
        ''' </summary>
        Public Shared Function Objects_Copy(ByVal ObjectParentOriginal As ObjectParent, ByVal DestinationPath As String) As Response
            Objects_Copy = New Response()
            Try
                Dim ObjectParent As New ObjectParent()
                ObjectParent.ObjectFieldCollection = ObjectParentOriginal.ObjectFieldCollection
                ObjectParent.ObjectTable = ObjectParentOriginal.ObjectTable
                ObjectParent.Path = DestinationPath
                ObjectParent.DateCreated = Now
                ObjectParent.DateModified = Now
                ' Clearing GUID and Identifier lets Create assign fresh ones, so the copy becomes
                ' a new record instead of targeting the original's. Both dates are reset to now.
                ObjectParent.GUID = Nothing
                ObjectParent.Identifier = Nothing
                Objects_Copy = ObjectParent.Create()
                ' The Response returned by Create has its ObjectParent replaced with the original,
                ' so the Copy event reports the source object.
                Objects_Copy.ObjectParent = ObjectParentOriginal
            Catch ex As Exception
                Objects_Copy.Response = TheRequestResponse.Unknown
            End Try

        End Function


        ''' <summary>
        ''' Checks the destination before the source. The destination needs Write, and the source
        ''' needs Read. For example, a user with Write on the destination but no Read on the
        ''' source's folder gets Permissions_ReadRestriction. Missing folders give Folder_NotFound
        ''' and a missing object gives WorkOrder_NotFound.
        ''' </summary>
        Public Shared Function Objects_Copy(ByVal Username As String, ByVal Password As String, ByVal FieldToCopyBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
            Objects_Copy = New Response()
            Try
                Dim SecurityOverride As Boolean = Session.DisableFolderRestrictions
                If SecurityOverride = True Then
                    Objects_Copy = DatabaseAccess.Objects_Copy(FieldToCopyBy, ObjectType, DestinationPath)
                    Exit Function
                End If
                Dim DestFolder As Folder = FolderManagement.Folder_Retrieve(DestinationPath)
                If DestFolder Is Nothing = False Then
                    Dim FolderAuth As TheRequestResponse
                    Dim PathPermissions As FolderPermissionEntry = Nothing
                    FolderAuth = UserManagement.UserAuthenticated(Username, Password, DestFolder, PathPermissions)
                    If FolderAuth = TheRequestResponse.True Then
                        If PathPermissions.Write = True Then
                            ' The source is fetched without credentials because Read on its folder
                            ' is tested explicitly just below.
                            Dim ObjectParent As ObjectParent = Objects_RetrieveObject(FieldToCopyBy, ObjectType).ReturnObject
                            If ObjectParent Is Nothing = False Then
                                Dim ObjectFolder As Folder = FolderManagement.Folder_Retrieve(ObjectParent.Path)
                                If ObjectFolder Is Nothing = False Then
                                    Dim SrcFolderAuth As TheRequestResponse
                                    Dim SrcPathPermissions As FolderPermissionEntry = Nothing
                                    SrcFolderAuth = UserManagement.UserAuthenticated(Username, Password, ObjectFolder, SrcPathPermissions)
                                    If SrcFolderAuth = TheRequestResponse.True Then
                                        If SrcPathPermissions.Read = True Then
                                            Objects_Copy = Objects_Copy(ObjectParent, DestinationPath)
                                        Else
                                            Objects_Copy.Response = TheRequestResponse.Permissions_ReadRestriction
                                        End If
                                    Else
                                        Objects_Copy.Response = TheRequestResponse.Restricted
                                    End If
                                Else
                                    Objects_Copy.Response = TheRequestResponse.Folder_NotFound
                                End If
                            Else
                                Objects_Copy.Response = TheRequestResponse.WorkOrder_NotFound
                            End If
                        Else
                            Objects_Copy.Response = TheRequestResponse.Permissions_WriteRestriction
                        End If
                    Else
                        Objects_Copy.Response = TheRequestResponse.Restricted
                    End If
                Else
                    Objects_Copy.Response = TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Objects_Copy.Response = TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' The user needs Modify and Read on the object's current folder and Write on the
        ''' destination folder. The actual move is delegated to the unrestricted overload. If the
        ''' object is not found, the response keeps its initial state, since there is no Else
        ''' branch.
        ''' </summary>
        Public Shared Function Objects_Move(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
            Objects_Move = New Response()
            Try
                Dim SecurityOverride As Boolean = Session.DisableFolderRestrictions
                If SecurityOverride = True Then
                    Objects_Move = DatabaseAccess.Objects_Move(FieldToFindBy, ObjectType, DestinationPath)
                    Exit Function
                End If
                Dim ObjectParent As ObjectParent = Objects_RetrieveObject(FieldToFindBy, ObjectType).ReturnObject
                If ObjectParent Is Nothing = False Then
                    Dim FolderObject As Folder = FolderManagement.Folder_Retrieve(ObjectParent.Path)
                    If FolderObject Is Nothing = False Then
                        Dim FolderAuth As TheRequestResponse
                        Dim PathPermissions As FolderPermissionEntry = Nothing

                        FolderAuth = UserManagement.UserAuthenticated(Username, Password, FolderObject, PathPermissions)
                        If FolderAuth = TheRequestResponse.True Then
                            ' Both flags are required: Modify to change the object and Read to
                            ' take it out of its folder.
                            If PathPermissions.Modify = True And PathPermissions.Read = True Then
                                Dim FolderDest As Folder = FolderManagement.Folder_Retrieve(DestinationPath)
                                If FolderDest Is Nothing = False Then
                                    Dim FolderAuthDest As TheRequestResponse
                                    Dim PathPermissionsDest As FolderPermissionEntry = Nothing
                                    FolderAuthDest = UserManagement.UserAuthenticated(Username, Password, FolderDest, PathPermissionsDest)
                                    If FolderAuthDest = TheRequestResponse.True Then
                                        If PathPermissionsDest.Write = True Then
                                            ' Only the Response code is taken from the inner call,
                                            ' which looks the object up again itself. The instance
                                            ' fetched above is returned, and its Path is updated
                                            ' on success so that it matches what was saved.
                                            Objects_Move.Response = DatabaseAccess.Objects_Move(FieldToFindBy, ObjectType, DestinationPath).Response
                                            Objects_Move.ObjectParent = ObjectParent
                                            If Objects_Move.Response = TheRequestResponse.True Then
                                                ObjectParent.Path = DestinationPath
                                            End If
                                        Else
                                            Objects_Move.Response = TheRequestResponse.Permissions_WriteRestriction
                                        End If
                                    Else
                                        Objects_Move.Response = TheRequestResponse.Restricted
                                    End If
                                Else
                                    Objects_Move.Response = TheRequestResponse.Folder_NotFound
                                End If
                            Else
                                ' When both flags are missing, Modify is reported first. For
                                ' example, Modify=False and Read=False gives
                                ' Permissions_ModifyRestriction.
                                If PathPermissions.Modify = False Then
                                    Objects_Move.Response = TheRequestResponse.Permissions_ModifyRestriction
                                ElseIf PathPermissions.Read = False Then
                                    Objects_Move.Response = TheRequestResponse.Permissions_ReadRestriction
                                End If
                            End If
                        Else
                            Objects_Move.Response = TheRequestResponse.Restricted
                        End If
                    Else
                        Objects_Move.Response = TheRequestResponse.Folder_NotFound
                    End If
                End If
            Catch ex As Exception
                Objects_Move.Response = TheRequestResponse.Unknown
            End Try
        End Function
        ''' <summary>
        ''' Moves by changing Path and DateModified and calling ObjectParent.Save directly. Unlike
        ''' Objects_Save, this adds no activity log entry and processes neither attachments nor
        ''' links.
        ''' </summary>
        Public Shared Function Objects_Move(ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
            Objects_Move = New Response()
            Try
                Dim ObjectParent As ObjectParent = Objects_RetrieveObject(FieldToFindBy, ObjectType).ReturnObject
                If ObjectParent Is Nothing = False Then
                    Dim DestFolder As Folder = FolderManagement.Folder_Retrieve(DestinationPath)
                    If DestFolder Is Nothing = False Then
                        ObjectParent.Path = DestinationPath
                        ObjectParent.DateModified = Now
                        Objects_Move.Response = ObjectParent.Save.Response
                        Objects_Move.ObjectParent = ObjectParent
                        If Objects_Move.Response = TheRequestResponse.True Then
                            ObjectParent.Path = DestinationPath
                        End If
                    Else
                        Objects_Move.Response = TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Objects_Move.Response = TheRequestResponse.WorkOrder_NotFound
                End If
            Catch ex As Exception
                Objects_Move.Response = TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' The query and relations are generated from ObjectType and FieldToFilterBy, and the table
        ''' comes from Objects_GetTableName. Outside Database mode an empty collection is returned,
        ''' never Nothing.
        ''' </summary>
        Public Shared Function Objects_RetrieveCollection(ByVal ObjectType As TheObjectType, ByVal FieldToFilterBy As Field) As ObjectBaseCollection
            If CurrentDataMode = TheDataMode.Database Then
                Return Objects_Retrieve( _
            Objects_GetTableName(ObjectType), _
            GenerateDataQueriesByObjectType(ObjectType, FieldToFilterBy), _
            GenerateDataRelationsByObjectType(ObjectType) _
            )
            End If
            Return New ObjectBaseCollection
        End Function

        ''' <summary>
        ''' Reads only the identifiers from the type's primary table, not whole objects.
        ''' </summary>
        Public Shared Function Objects_RetrieveIdentifiers(ByVal ObjectType As TheObjectType) As String()
            If CurrentDataMode = TheDataMode.Database Then
                Dim aTable As String = GetTableNameFromObjectType(ObjectType, TheTableType.PrimaryTable)
                Return DataManagement.Objects_RetrieveIdentifiersOnly(aTable)
            End If
        End Function

        ''' <summary>
        ''' Turns every object of the type matching the filter into a content list item limited to
        ''' FieldColumnNames. Exceptions are swallowed, so a failure returns the Unknown response
        ''' with no data instead of throwing.
        ''' </summary>
        Public Shared Function Objects_RetrieveCollectionArray(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType, ByVal FieldToFilterBy As Field) As Response
            Dim aResponse As New Response(TheRequestResponse.Unknown)
            Try
                Dim ObjectBaseCollection As ObjectBaseCollection = Objects_RetrieveCollection(ObjectType, FieldToFilterBy)
                If ObjectBaseCollection Is Nothing = False Then
                    Dim Collection As New ArrayList
                    Dim ObjectParent As ObjectParent
                    For Each ObjectParent In ObjectBaseCollection
                        Collection.Add(ObjectParent.GenerateContentListItem(FieldColumnNames))
                    Next
                    aResponse = New Response(TheRequestResponse.True)
                    ' ReturnObject2 holds an Object array with one entry per retrieved object, in
                    ' collection order.
                    aResponse.ReturnObject2 = Collection.ToArray
                End If
            Catch ex As Exception

            End Try
            Return aResponse
        End Function

        ''' <summary>
        ''' Runs the filtered query and then checks each result in memory against Field. It returns
        ''' the first object whose field of the same reference name equals Field.Field_Value. Any
        ''' failure, or no match, gives WorkOrder_NotFound, whatever the object type.
        ''' </summary>
        Public Shared Function Objects_RetrieveObject(ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_RetrieveObject = New Response()
            Try
                Dim ObjectBaseCollection As ObjectBaseCollection = Objects_Retrieve( _
                Objects_GetTableName(ObjectType), _
                GenerateDataQueriesByObjectType(ObjectType, Field), _
                GenerateDataRelationsByObjectType(ObjectType) _
                )
                If ObjectBaseCollection Is Nothing = False Then
                    For Each ObjectBase As ObjectBase In ObjectBaseCollection
                        ' A per-item exception, for example an object without the field or with a
                        ' Nothing value, only skips that object and the search goes on.
                        Try
                            Dim FieldValue As Object = ObjectBase.GetFieldByReference(Field.Field_ReferenceName).Field_Value
                            ' Both operands are Object, so the = comparison is late-bound and
                            ' converts between runtime types before comparing.
                            If FieldValue = Field.Field_Value Then
                                Objects_RetrieveObject.Response = TheRequestResponse.True
                                Objects_RetrieveObject.ReturnObject = ObjectBase
                                Exit Function
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                    Objects_RetrieveObject.Response = TheRequestResponse.WorkOrder_NotFound
                Else
                    Objects_RetrieveObject.Response = TheRequestResponse.WorkOrder_NotFound
                End If
            Catch ex As Exception
                ' Errors are reported as WorkOrder_NotFound rather than Unknown, so callers cannot
                ' tell a failed query from a missing object.
                Objects_RetrieveObject.Response = TheRequestResponse.WorkOrder_NotFound
            End Try
        End Function

        ''' <summary>
        ''' Returns the object only when the user has Read on its folder. The object lookup happens
        ''' before the DisableFolderRestrictions check, so a missing object always reports
        ''' WorkOrder_NotFound, even with restrictions off.
        ''' </summary>
        Public Shared Function Objects_RetrieveObject(ByVal Username As String, ByVal Password As String, ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_RetrieveObject = New Response()
            Try
                Dim ObjectParent As ObjectParent = Objects_RetrieveObject(Field, ObjectType).ReturnObject
                If ObjectParent Is Nothing = False Then
                    Dim SecurityOverride As Boolean = Session.DisableFolderRestrictions
                    If SecurityOverride = True Then
                        Objects_RetrieveObject.Response = TheRequestResponse.True
                        Objects_RetrieveObject.ReturnObject = ObjectParent
                        Exit Function
                    End If
                    Dim ObjectFolder As Folder = FolderManagement.Folder_Retrieve(ObjectParent.Path)
                    If ObjectFolder Is Nothing = False Then
                        Dim FolderAuth As TheRequestResponse
                        Dim PathPermissions As FolderPermissionEntry = Nothing
                        FolderAuth = UserManagement.UserAuthenticated(Username, Password, ObjectFolder, PathPermissions)
                        If FolderAuth = TheRequestResponse.True Then
                            If PathPermissions.Read = True Then
                                Objects_RetrieveObject.Response = TheRequestResponse.True
                                Objects_RetrieveObject.ReturnObject = ObjectParent
                            Else
                                Objects_RetrieveObject.Response = TheRequestResponse.Permissions_ReadRestriction
                            End If
                        Else
                            Objects_RetrieveObject.Response = TheRequestResponse.Restricted
                        End If
                    Else
                        Objects_RetrieveObject.Response = TheRequestResponse.Folder_NotFound
                    End If
                Else
                    Objects_RetrieveObject.Response = TheRequestResponse.WorkOrder_NotFound
                End If
            Catch ex As Exception
                Objects_RetrieveObject.Response = TheRequestResponse.Unknown
            End Try
        End Function
        ''' <summary>
        ''' Same search as Objects_RetrieveObject, but compares the lowercase text of both values.
        ''' For example, a stored "Smith" matches a search for "SMITH" because both become "smith".
        ''' </summary>
        Public Shared Function Objects_RetrieveObject_CaseInSensitive(ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_RetrieveObject_CaseInSensitive = New Response()
            Try
                Dim ObjectBaseCollection As ObjectBaseCollection = Objects_Retrieve( _
                Objects_GetTableName(ObjectType), _
                GenerateDataQueriesByObjectType(ObjectType, Field), _
                GenerateDataRelationsByObjectType(ObjectType) _
                )
                If ObjectBaseCollection Is Nothing = False Then
                    For Each ObjectBase As ObjectBase In ObjectBaseCollection
                        Try
                            Dim FieldValue As Object = ObjectBase.GetFieldByReference(Field.Field_ReferenceName).Field_Value
                            ' A stored value of Nothing throws on ToString; the inner Catch skips
                            ' that object.
                            If FieldValue.ToString.ToLower = Field.Field_Value.ToString.ToLower Then
                                Objects_RetrieveObject_CaseInSensitive.Response = TheRequestResponse.True
                                Objects_RetrieveObject_CaseInSensitive.ReturnObject = ObjectBase
                                Exit Function
                            End If
                        Catch ex As Exception
                        End Try
                    Next
                    Objects_RetrieveObject_CaseInSensitive.Response = TheRequestResponse.WorkOrder_NotFound
                Else
                    Objects_RetrieveObject_CaseInSensitive.Response = TheRequestResponse.WorkOrder_NotFound
                End If
            Catch ex As Exception
                Objects_RetrieveObject_CaseInSensitive.Response = TheRequestResponse.WorkOrder_NotFound
            End Try
        End Function

        ''' <summary>
        ''' Collects the field values that hold correspondence, attachment or work-order note
        ''' collections. ArrayList.ToArray(Type) requires each collected value to be castable to
        ''' ObjectBaseCollection. Fields with Nothing values are ignored.
        ''' </summary>
        Public Shared Function Objects_CompareCollectionRetrieval(ByVal ObjectParent As ObjectParent) As ObjectBaseCollection()
            Dim Collections As New ArrayList
            For Each aField As Field In ObjectParent.ObjectFieldCollection
                If aField.Field_Value Is Nothing = False Then
                    If TypeOf aField.Field_Value Is CorrespondenceCollection Or TypeOf aField.Field_Value Is AttachmentCollection Or TypeOf aField.Field_Value Is WorkOrderNoteCollection Then
                        Collections.Add(aField.Field_Value)
                    End If
                End If
            Next
            Return Collections.ToArray(GetType(ObjectBaseCollection))
        End Function

        ''' <summary>
        ''' Saves changes under the caller's credentials. The stored version is loaded, merged into
        ''' the incoming object, moved first if its Path changed, and then saved if the user has
        ''' Modify on the original folder. On success, attachments and related-item links are
        ''' brought in line with the change. Both versions are put on the response for the Update
        ''' event.
        ''' </summary>
        Public Shared Function Objects_Save(ByVal Username As String, ByVal Password As String, ByVal ObjectParent As ObjectParent, ByVal FieldToSaveBy As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_Save = New Response()
            Try
                Dim SecurityOverride As Boolean = Session.DisableFolderRestrictions
                If SecurityOverride = True Then
                    Objects_Save = Objects_Save(ObjectParent, FieldToSaveBy, ObjectType)
                    Exit Function
                End If
                ' The stored copy is fetched without credentials. If it is missing, nothing is
                ' saved and the response keeps its initial state.
                Dim ObjectParentOriginal As ObjectParent = Objects_RetrieveObject(FieldToSaveBy, ObjectType).ReturnObject
                If ObjectParentOriginal Is Nothing = False Then

                    ' From here on, ObjectParent refers to the object that Merge returns, not the
                    ' instance the caller passed in.
                    ObjectParent = ObjectParent.Merge(ObjectParentOriginal)

                    ' A changed Path is handled as a credentialed move, so a move refused for lack
                    ' of permission stops the save with that move's error code.
                    If ObjectParentOriginal.Path <> ObjectParent.Path Then
                        Objects_Save.Response = Objects_Move(Username, Password, FieldToSaveBy, ObjectType, ObjectParent.Path).Response
                    End If

                    ' The modify step runs only if Response equals True here. When the paths are
                    ' equal, Response still holds what New Response() set.
                    If Objects_Save.Response = TheRequestResponse.True Then
                        ' Modify permission is checked on the folder the object was in before this
                        ' save, not on the new path.
                        Dim ObjectFolder As Folder = FolderManagement.Folder_Retrieve(ObjectParentOriginal.Path)
                        If ObjectFolder Is Nothing = False Then
                            Dim FolderAuth As TheRequestResponse
                            Dim PathPermissions As FolderPermissionEntry = Nothing
                            FolderAuth = UserManagement.UserAuthenticated(Username, Password, ObjectFolder, PathPermissions)
                            If FolderAuth = TheRequestResponse.True Then
                                If PathPermissions.Modify = True Then

                                    ObjectParent.DateModified = Now
                                    ' The activity log is taken from the stored copy, so a client
                                    ' cannot replace it. The new entry gets the original object so
                                    ' the change can be recorded against it.
                                    ObjectParent.ActivityLog = ObjectParentOriginal.ActivityLog
                                    ObjectParent.ActivityLog_CreateEntry("UPDATE BY " & Username, ObjectParentOriginal)
                                    Objects_Save.Response = ObjectParent.Save.Response
                                    ' ReturnObject2 carries the updated activity log, so callers
                                    ' can refresh their view without reloading the object.
                                    Objects_Save.ReturnObject2 = ObjectParent.ActivityLog
                                    If Objects_Save.Response = TheRequestResponse.True Then
                                        ' Attachments and links are processed only after a
                                        ' successful save, by comparing the original with the new
                                        ' version.
                                        AttachmentManagement.Attachment_ProcessObjectParent(ObjectParentOriginal, ObjectParent)

                                        Objects_CheckLinks(ObjectParent, ObjectParentOriginal)

                                        Objects_Save.ObjectParent = ObjectParent
                                        Objects_Save.OnDiskObjectParent = ObjectParentOriginal
                                    End If
                                Else
                                    Objects_Save.Response = TheRequestResponse.Permissions_ModifyRestriction
                                End If
                            Else
                                Objects_Save.Response = TheRequestResponse.Restricted
                            End If
                        Else
                            Objects_Save.Response = TheRequestResponse.Folder_NotFound
                        End If
                    End If
                End If
            Catch ex As Exception
                Objects_Save.Response = TheRequestResponse.Unknown
            End Try
        End Function


        ''' <summary>
        ''' Unrestricted save. Like the credentialed one, but without Merge and permission checks,
        ''' and the activity entry reads "UPDATE BY Server user". The object passed in is saved as
        ''' is, so fields the caller left unset are written as they stand.
        ''' </summary>
        Public Shared Function Objects_Save(ByVal ObjectParent As ObjectParent, ByVal FieldToSaveBy As Field, ByVal ObjectType As TheObjectType) As Response
            Objects_Save = New Response()
            Try
                Dim ObjectParentOriginal As ObjectParent = Objects_RetrieveObject(FieldToSaveBy, ObjectType).ReturnObject
                If ObjectParentOriginal Is Nothing = False Then

                    If ObjectParentOriginal.Path <> ObjectParent.Path Then
                        ' A path change goes through the unrestricted move, which only requires
                        ' the destination folder to exist.
                        Objects_Save.Response = Objects_Move(FieldToSaveBy, ObjectType, ObjectParent.Path).Response
                    End If

                    If Objects_Save.Response = TheRequestResponse.True Then
                        ' The original folder must still exist, or Folder_NotFound is returned
                        ' even after a successful move above.
                        Dim ObjectFolder As Folder = FolderManagement.Folder_Retrieve(ObjectParentOriginal.Path)
                        If ObjectFolder Is Nothing = False Then
                            ObjectParent.DateModified = Now
                            ObjectParent.ActivityLog = ObjectParentOriginal.ActivityLog
                            ObjectParent.ActivityLog_CreateEntry("UPDATE BY Server user", ObjectParentOriginal)
                            Objects_Save.Response = ObjectParent.Save.Response
                            Objects_Save.ReturnObject2 = ObjectParent.ActivityLog
                            If Objects_Save.Response = TheRequestResponse.True Then
                                AttachmentManagement.Attachment_ProcessObjectParent(ObjectParentOriginal, ObjectParent)

                                Objects_CheckLinks(ObjectParent, ObjectParentOriginal)

                                Objects_Save.ObjectParent = ObjectParent
                                Objects_Save.OnDiskObjectParent = ObjectParentOriginal
                            End If
                        Else
                            Objects_Save.Response = TheRequestResponse.Folder_NotFound
                        End If
                    End If
                End If
            Catch ex As Exception
                Objects_Save.Response = TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Stamps DateModified and stores the object in the table for ObjectType. On success the
        ''' object is put on the response for the Create event.
        ''' </summary>
        Public Shared Function Objects_Create(ByVal ObjectParent As ObjectParent, ByVal ObjectType As TheObjectType) As Response
            Objects_Create = New Response()
            Try
                ObjectParent.DateModified = Now
                ' Comparing a Date with Nothing tests for the default date. So a creation date
                ' that the caller already set, for example on an imported record, is kept.
                If ObjectParent.DateCreated = Nothing Then
                    ObjectParent.DateCreated = Now
                End If
                Objects_Create = DataManagement.Objects_Create( _
                   Objects_GetTableName(ObjectType), _
                   ObjectParent _
                   )
                If Objects_Create.Response = TheRequestResponse.True Then
                    Objects_Create.ObjectParent = ObjectParent
                End If
            Catch ex As Exception
                Objects_Create.Response = TheRequestResponse.Unknown
            End Try

        End Function



        ''' <summary>
        ''' Creates the object only if the user has Write on the folder named by ObjectParent.Path,
        ''' recording "CREATED BY" and the username in the activity log first, so the entry is
        ''' stored with the record.
        ''' </summary>
        Public Shared Function Objects_Create(ByVal Username As String, ByVal Password As String, ByVal ObjectParent As ObjectParent, ByVal ObjectType As TheObjectType) As Response
            Objects_Create = New Response()
            Try
                'Check folder permisions.
                Dim aFolder As Folder = FolderManagement.Folder_Retrieve(ObjectParent.Path)
                If aFolder Is Nothing = False Then
                    Dim FolderAuth As TheRequestResponse
                    Dim PathPermissions As FolderPermissionEntry = Nothing
                    FolderAuth = UserManagement.UserAuthenticated(Username, Password, aFolder, PathPermissions)
                    If FolderAuth = TheRequestResponse.True Then
                        If PathPermissions.Write = True Then
                            ObjectParent.ActivityLog_CreateEntry("CREATED BY " & Username)
                            Objects_Create = Objects_Create(ObjectParent, ObjectType)
                            Objects_Create.ReturnObject2 = ObjectParent.ActivityLog
                            ' Called without a previous version, so only the add pass of
                            ' Objects_CheckLinks runs. It runs whatever the create's result.
                            Objects_CheckLinks(ObjectParent)
                            If Objects_Create.Response = TheRequestResponse.True Then
                                Objects_Create.ObjectParent = ObjectParent
                            End If
                        Else
                            Objects_Create.Response = TheRequestResponse.Permissions_WriteRestriction
                        End If
                    Else
                        Objects_Create.Response = TheRequestResponse.Restricted
                    End If
                Else
                    Objects_Create.Response = TheRequestResponse.Folder_NotFound
                End If
            Catch ex As Exception
                Objects_Create.Response = TheRequestResponse.Unknown
            End Try
        End Function

        ''' <summary>
        ''' Existence is judged case-insensitively. Any error counts as not existing, so False does
        ''' not prove the object is absent.
        ''' </summary>
        Public Shared Function Objects_Exist(ByVal Field As Field, ByVal ObjectType As TheObjectType) As Boolean
            Try
                If (Objects_RetrieveObject_CaseInSensitive(Field, ObjectType).ReturnObject Is Nothing) = True Then
                    Return False
                Else
                    Return True
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function


#Region "Correspondence Methods"

        ''' <summary>
        ''' Keeps RelatedItems two-way. First, for each link present in PreviousObjectParent but
        ''' gone from ObjectParent, it removes the back-links to this object from the linked object.
        ''' Second, for each current link, it adds or refreshes the back-link on the linked object.
        ''' Changed objects are saved through ObjectManagement.Objects_Save, so in Database mode
        ''' each such save runs this method again for that object. Each pass swallows its own
        ''' exceptions, so link upkeep never fails the caller's save, but a failure part-way leaves
        ''' earlier targets already changed.
        ''' </summary>
        Public Shared Function Objects_CheckLinks(ByVal ObjectParent As ObjectParent, Optional ByVal PreviousObjectParent As ObjectParent = Nothing)

            'Check for any removals from reference files.
            Try
                If PreviousObjectParent Is Nothing = False Then
                    If PreviousObjectParent.RelatedItems.Count > 0 Then
                        For Each ReferenceItem As RelatedItem In PreviousObjectParent.RelatedItems
                            For Each RefItem As RelatedItem In ObjectParent.RelatedItems
                                ' A link counts as still present only when both Item_Value and
                                ' Item_Name match. The GoTo then skips straight to the next
                                ' previous link.
                                If RefItem.Item_Value = ReferenceItem.Item_Value And RefItem.Item_Name = ReferenceItem.Item_Name Then
                                    GoTo TransferReference
                                End If
                            Next
                            Dim ProcessReferenceObjectParent As ObjectParent
                            ProcessReferenceObjectParent = Objects_RetrieveObjectParentFromRelatedItem(ReferenceItem)
                            If ProcessReferenceObjectParent Is Nothing = False Then
                                Dim RelatedItemsToRemove As New ArrayList
                                For Each RelatedItem As RelatedItem In ProcessReferenceObjectParent.RelatedItems
                                    ' A back-link to this object is one whose Item_Name equals
                                    ' this object's generated related-item name and whose
                                    ' Item_Value2, formatted with FormatPropertyValue, equals this
                                    ' object's Identifier.
                                    If RelatedItem.Item_Name = ObjectParent.GenerateRelatedItem.Item_Name And ObjectBase.FormatPropertyValue(RelatedItem.Item_Value2, 0) = ObjectParent.Identifier Then
                                        RelatedItemsToRemove.Add(RelatedItem)
                                    End If
                                Next
                                For Each RelatedItem As RelatedItem In RelatedItemsToRemove
                                    ProcessReferenceObjectParent.RelatedItems.Remove(RelatedItem)
                                Next
                                ' Saved without credentials, so no folder permission applies, and
                                ' the Update event is raised as "Server user".
                                ObjectManagement.Objects_Save(ProcessReferenceObjectParent, New Field("Identifier", ProcessReferenceObjectParent.Identifier), ProcessReferenceObjectParent.ObjectType)
                            End If
TransferReference:
                        Next
                    End If
                End If
            Catch ex As Exception

            End Try

            'Check for any new items added to reference files.
            Try
                If ObjectParent Is Nothing = False Then
                    If ObjectParent.RelatedItems.Count > 0 Then
                        ' Every current link is checked, not only new ones, so back-links that
                        ' went stale or missing get repaired as well.
                        For Each ReferenceItem As RelatedItem In ObjectParent.RelatedItems

                            Dim ProcessReferenceObjectParent As ObjectParent
                            ProcessReferenceObjectParent = Objects_RetrieveObjectParentFromRelatedItem(ReferenceItem)
                            If ProcessReferenceObjectParent Is Nothing = False Then
                                Dim SaveItem As Boolean = False
                                Dim ShouldBe As Boolean = True
                                Dim RelatedItemsToRemove As New ArrayList
                                For Each RelatedItem As RelatedItem In ProcessReferenceObjectParent.RelatedItems
                                    If RelatedItem.Item_Name = ObjectParent.GenerateRelatedItem.Item_Name And ObjectBase.FormatPropertyValue(RelatedItem.Item_Value2, 0) = ObjectParent.Identifier Then
                                        ' A back-link whose Item_Value differs from the one this
                                        ' object generates now is stale. For example, if "Old" is
                                        ' stored and "New" is generated, the old link is removed
                                        ' and SaveItem is set so the fresh one is added.
                                        If RelatedItem.Item_Value <> ObjectParent.GenerateRelatedItem.Item_Value Then
                                            RelatedItemsToRemove.Add(RelatedItem)
                                            SaveItem = True
                                        End If
                                        ' Any back-link to this object, current or stale, means
                                        ' one does not need to be added from scratch.
                                        ShouldBe = False
                                    End If
                                Next
                                For Each RelatedItem As RelatedItem In RelatedItemsToRemove
                                    ProcessReferenceObjectParent.RelatedItems.Remove(RelatedItem)
                                Next
                                ' A save happens only when a stale link was replaced or no
                                ' back-link existed. A target whose back-link is already current
                                ' is left alone, which is what ends the mutual saves.
                                If SaveItem Or ShouldBe Then
                                    ProcessReferenceObjectParent.RelatedItems.Add(ObjectParent.GenerateRelatedItem)
                                    ObjectManagement.Objects_Save(ProcessReferenceObjectParent, New Field("Identifier", ProcessReferenceObjectParent.Identifier), ProcessReferenceObjectParent.ObjectType)
                                End If
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception

            End Try
        End Function


        ''' <summary>
        ''' Maps a related item to its object. Item_Name must equal the name of one of the five
        ''' listed TheObjectType members, and Item_Value2 is used as the Identifier. Any other name
        ''' falls out of the Select, and Nothing is returned.
        ''' </summary>
        Public Shared Function Objects_RetrieveObjectParentFromRelatedItem(ByVal RelatedItem As RelatedItem) As ObjectParent
            Select Case RelatedItem.Item_Name
                Case TheObjectType.WorkOrder.ToString
                    Return Objects_RetrieveObject(New Field("Identifier", RelatedItem.Item_Value2), TheObjectType.WorkOrder).ReturnObject
                Case TheObjectType.User.ToString
                    Return Objects_RetrieveObject(New Field("Identifier", RelatedItem.Item_Value2), TheObjectType.User).ReturnObject
                Case TheObjectType.Company.ToString
                    Return Objects_RetrieveObject(New Field("Identifier", RelatedItem.Item_Value2), TheObjectType.Company).ReturnObject
                Case TheObjectType.KnowledgeBase.ToString
                    Return Objects_RetrieveObject(New Field("Identifier", RelatedItem.Item_Value2), TheObjectType.KnowledgeBase).ReturnObject
                Case TheObjectType.Asset.ToString
                    Return Objects_RetrieveObject(New Field("Identifier", RelatedItem.Item_Value2), TheObjectType.Asset).ReturnObject
            End Select
        End Function

        ''' <summary>
        ''' Only work orders have call logs. For each identifier that resolves, it adds {identifier,
        ''' work order summary, array of call log content items}. Identifiers that do not resolve
        ''' are skipped. For example, input {5, 9} with 9 missing yields one entry. Other object
        ''' types give an empty array.
        ''' </summary>
        Public Shared Function Objects_RetrieveCallLogCollection(ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            Dim CallLogCollectionArray As New ArrayList
            If ObjectType = TheObjectType.WorkOrder Then
                For Each PIN As Integer In ParentIdentifiers
                    Dim ObjectParent As ObjectParent = Objects_RetrieveObject(New Field("Identifier", PIN), ObjectType).ReturnObject
                    If ObjectParent Is Nothing = False Then
                        Dim CollectionList As New ArrayList
                        ' A work order without a call log still gets an entry, with an empty item
                        ' array.
                        If ObjectParent.ToWorkOrder.WoCallLog Is Nothing = False Then
                            For Each SubNote As WorkOrderCallLog In ObjectParent.ToWorkOrder.WoCallLog.CallLogCollection
                                CollectionList.Add(SubNote.ConvertToContentListItem)
                            Next
                        End If
                        CallLogCollectionArray.Add(New Object() {PIN, ObjectParent.ToWorkOrder.WoSummary, CollectionList.ToArray})
                    End If
                Next
            End If
            Return CallLogCollectionArray.ToArray
        End Function
        ''' <summary>
        ''' Like the call log variant, but each entry is {identifier, array of note content items}
        ''' from WoItems, without a summary.
        ''' </summary>
        Public Shared Function Objects_RetrieveSubNoteCollection(ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            Dim SubNoteCollectionArray As New ArrayList
            If ObjectType = TheObjectType.WorkOrder Then
                For Each PIN As Integer In ParentIdentifiers
                    Dim ObjectParent As ObjectParent = Objects_RetrieveObject(New Field("Identifier", PIN), ObjectType).ReturnObject
                    If ObjectParent Is Nothing = False Then
                        Dim CollectionList As New ArrayList
                        For Each SubNote As WorkOrderNote In ObjectParent.ToWorkOrder.WoItems
                            CollectionList.Add(SubNote.ConvertToContentListItem)
                        Next
                        SubNoteCollectionArray.Add(New Object() {PIN, CollectionList.ToArray})
                    End If
                Next
            End If
            Return SubNoteCollectionArray.ToArray
        End Function
        ''' <summary>
        ''' Verifies only the username and password, not folder permissions, before returning the
        ''' notes. A failed login reaches End Function and returns Nothing.
        ''' </summary>
        Public Shared Function Objects_RetrieveSubNoteCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            If UserManagement.UserAuthenticated(Username, Password) = TheRequestResponse.True Then
                Return Objects_RetrieveSubNoteCollection(ParentIdentifiers, ObjectType)
            End If
        End Function

#End Region

#Region "Send Email"

        ''' <summary>
        ''' Sends Body as an HTML message through the SMTP server in MailServer, from its configured
        ''' address, to every address in [To]. The send is synchronous. Credentials and SSL follow
        ''' the MailServer flags. Any exception, including an invalid address or an SMTP failure, is
        ''' caught by the outer Catch and gives False.
        ''' </summary>
        Public Shared Function Server_SendMail(ByVal Subject As String, ByVal Body As String, ByVal [To]() As String, ByVal AccountName As String, ByVal Attachments() As Object, ByVal MailServer As MailServer) As Boolean
            Try
                Dim MessageObject As New MailMessage
                MessageObject.Subject = Subject
                MessageObject.Body = Body
                MessageObject.IsBodyHtml = True
                ' A Nothing recipient list adds no recipients; it is not treated as an error here.
                If [To] Is Nothing = False Then
                    For Each sRecipient As String In [To]
                        MessageObject.To.Add(sRecipient)
                    Next
                End If
                MessageObject.From = New System.Net.Mail.MailAddress(MailServer.MailEmailAddress)
                If MailServer Is Nothing = False Then
                    ' Host and port come from MailServer, so the port must suit the SSL setting
                    ' chosen below.
                    Dim SMTP As New SmtpClient(MailServer.MailSMTPServer, MailServer.MailSMTPPort)
                    If MailServer.MailSMTPAuthentication = True Then
                        Try
                            SMTP.Credentials = New System.Net.NetworkCredential(MailServer.MailUsername, MailServer.MailPassword)
                        Catch ex As Exception
                            Return CBool(ex.Message)
                        End Try
                    End If
                    If MailServer.MailSMTPSSL = True Then
                        SMTP.EnableSsl = True
                    Else
                        SMTP.EnableSsl = False
                    End If
                    SMTP.Send(MessageObject)
                    Return True
                Else
                    Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Function

#End Region

    End Class

#End Region

#Region "WebService Access"
    ''' <summary>
    ''' Thin wrappers over the remote service. Fields go out as Field.ToArray, objects as serialized
    ''' classes of the runtime type mapped from ObjectType. Replies are rebuilt with
    ''' Response.FromSerializedArray for the same type. Any exception becomes an Unknown response,
    ''' or Nothing or False for the non-Response methods, so network failures never reach the caller
    ''' as exceptions.
    ''' </summary>
    Public Class WebServiceAccess
        Inherits DataManagement

        Public Shared Function Objects_Delete(ByVal Username As String, ByVal Password As String, ByVal FieldToDeleteBy As Field, ByVal ObjectType As TheObjectType) As Response
            Try
                ' The type from GetTypeFromObjectType tells FromSerializedArray which class to
                ' rebuild the returned object as, so ObjectType must match the object being
                ' deleted.
                Objects_Delete = Response.FromSerializedArray(WebServicesLayer.Services.Service.Objects_Delete(Username, Password, FieldToDeleteBy.ToArray, ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_Delete = New Response(TheRequestResponse.Unknown)
            End Try
        End Function
        Public Shared Function Objects_Copy(ByVal Username As String, ByVal Password As String, ByVal FieldToCopyBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
            Try
                Objects_Copy = Response.FromSerializedArray(WebServicesLayer.Services.Service.Objects_Copy(Username, Password, FieldToCopyBy.ToArray, ObjectType, DestinationPath), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_Copy = New Response(TheRequestResponse.Unknown)
            End Try
        End Function
        Public Shared Function Objects_Move(ByVal Username As String, ByVal Password As String, ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType, ByVal DestinationPath As String) As Response
            Try
                Objects_Move = Response.FromSerializedArray(WebServicesLayer.Services.Service.Objects_Move(Username, Password, FieldToFindBy.ToArray, ObjectType, DestinationPath), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_Move = New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' A failed service call gives Nothing, unlike the Database branch of the facade, which
        ''' returns an array holding one empty string.
        ''' </summary>
        Public Shared Function Server_RetrieveEmailReceiverAccountEmails() As String()
            Try
                Server_RetrieveEmailReceiverAccountEmails = WebServicesLayer.Services.Service.Server_RetrieveEmailReceiverAccountEmails
            Catch ex As Exception
                Server_RetrieveEmailReceiverAccountEmails = Nothing
            End Try
        End Function

        ''' <summary>
        ''' The Attachments array and AccountName are passed to the service unchanged, and the
        ''' service does the actual sending.
        ''' </summary>
        Public Shared Function Server_SendMail(ByVal Subject As String, ByVal Body As String, ByVal [To]() As String, ByVal AccountName As String, ByVal Attachments() As Object) As Boolean
            Try
                Server_SendMail = WebServicesLayer.Services.Service.Server_SendMail(Subject, Body, [To], AccountName, Attachments)
            Catch ex As Exception
                Server_SendMail = False
            End Try
        End Function

        ''' <summary>
        ''' Permission checks for this lookup are left to the service, which receives the caller's
        ''' credentials.
        ''' </summary>
        Public Shared Function Objects_RetrieveObject(ByVal Username As String, ByVal Password As String, ByVal Field As Field, ByVal ObjectType As TheObjectType) As Response
            Try
                Objects_RetrieveObject = Response.FromSerializedArray( _
                    WebServicesLayer.Services.Service.Objects_Retrieve(Username, Password, Field.ToArray, ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_RetrieveObject = New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' No credentials are sent. Any error is reported as False, the same as a missing object.
        ''' </summary>
        Public Shared Function Objects_Exist(ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType) As Boolean
            Try
                Objects_Exist = WebServicesLayer.Services.Service.Objects_Exist(FieldToFindBy.ToArray, ObjectType)
            Catch ex As Exception
                Objects_Exist = False
            End Try
        End Function

        ''' <summary>
        ''' This lookup sends no credentials either; an error gives an Unknown response, not
        ''' WorkOrder_NotFound.
        ''' </summary>
        Public Shared Function Objects_RetrieveObject_CaseInSensitive(ByVal FieldToFindBy As Field, ByVal ObjectType As TheObjectType) As Response
            Try
                Objects_RetrieveObject_CaseInSensitive = Response.FromSerializedArray( _
                    WebServicesLayer.Services.Service.Objects_RetrieveObject_CaseInSensitive(FieldToFindBy.ToArray, ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_RetrieveObject_CaseInSensitive = New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Two service operations exist: one with a filter field, and
        ''' Objects_RetrieveCollectionArray1 without one. Which is called depends on whether
        ''' FieldToFilterBy is Nothing, since ToArray cannot be called on Nothing.
        ''' </summary>
        Public Shared Function Objects_RetrieveCollectionArray(ByVal FieldColumnNames() As String, ByVal ObjectType As TheObjectType, ByVal FieldToFilterBy As Field) As Response
            Try
                If FieldToFilterBy Is Nothing = False Then
                    Objects_RetrieveCollectionArray = Response.FromSerializedArray( _
                        WebServicesLayer.Services.Service.Objects_RetrieveCollectionArray(FieldColumnNames, FieldToFilterBy.ToArray, ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
                Else
                    Objects_RetrieveCollectionArray = Response.FromSerializedArray( _
                        WebServicesLayer.Services.Service.Objects_RetrieveCollectionArray1(FieldColumnNames, ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
                End If
            Catch ex As Exception
                Objects_RetrieveCollectionArray = New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Returns Nothing on any failure, so callers must check for Nothing before iterating.
        ''' </summary>
        Public Shared Function Objects_RetrieveSubNoteCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            Try
                Objects_RetrieveSubNoteCollection = WebServicesLayer.Services.Service.Objects_RetrieveSubNoteCollection(Username, Password, ParentIdentifiers, ObjectType)
            Catch ex As Exception
                Objects_RetrieveSubNoteCollection = Nothing
            End Try
        End Function
        ''' <summary>
        ''' Same contract as the sub-note call: Nothing on failure, otherwise the service's array of
        ''' per-identifier entries.
        ''' </summary>
        Public Shared Function Objects_RetrieveCallLogCollection(ByVal Username As String, ByVal Password As String, ByVal ParentIdentifiers() As Integer, ByVal ObjectType As TheObjectType) As Object()
            Try
                Objects_RetrieveCallLogCollection = WebServicesLayer.Services.Service.Objects_RetrieveCallLogCollection(Username, Password, ParentIdentifiers, ObjectType)
            Catch ex As Exception
                Objects_RetrieveCallLogCollection = Nothing
            End Try
        End Function

        ''' <summary>
        ''' The object is serialized with the class mapped from ObjectType, and that class is also
        ''' used to read the reply. A mismatch between the object and ObjectType ends in the Catch
        ''' and returns Unknown.
        ''' </summary>
        Public Shared Function Objects_Save(ByVal Username As String, ByVal Password As String, ByVal ObjectParent As ObjectParent, ByVal FieldToSaveBy As Field, ByVal ObjectType As TheObjectType) As Response
            Try
                Objects_Save = Response.FromSerializedArray( _
                    WebServicesLayer.Services.Service.Objects_Save(Username, Password, dtFunctions.GetSerializedClass(ObjectParent, DataManagement.GetTypeFromObjectType(ObjectType)), FieldToSaveBy.ToArray, ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_Save = New Response(TheRequestResponse.Unknown)
            End Try
        End Function

        ''' <summary>
        ''' Serialized the same way as Objects_Save. The response's object is rebuilt as the
        ''' ObjectType class, so callers get the created object with any values the service filled
        ''' in.
        ''' </summary>
        Public Shared Function Objects_Create(ByVal Username As String, ByVal Password As String, ByVal ObjectParent As ObjectParent, ByVal ObjectType As TheObjectType) As Response
            Try
                Objects_Create = Response.FromSerializedArray( _
                    WebServicesLayer.Services.Service.Objects_Create(Username, Password, dtFunctions.GetSerializedClass(ObjectParent, DataManagement.GetTypeFromObjectType(ObjectType)), ObjectType), DataManagement.GetTypeFromObjectType(ObjectType))
            Catch ex As Exception
                Objects_Create = New Response(TheRequestResponse.Unknown)
            End Try
        End Function


    End Class
#End Region

End Class
End Namespace
