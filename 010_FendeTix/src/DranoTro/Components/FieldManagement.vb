' Keeps custom field definitions for each object type, each stored as a reference name plus the
' whole definition serialized into a per-type table row, and reaches them either directly through
' the database or through a web service. The public shared methods on FieldManagement read
' DataManagement.CurrentDataMode and hand the call to the DatabaseAccess or WebServiceAccess
' nested class. Every add, update and remove ends by re-reading the whole field list for that
' object type and writing it into the shared cache through CachedObjects. The name and
' reference-name lookups read only that cache, while import and export move definitions to and
' from XML files.
Imports FendeTix.DranoTro.Components.Data
Imports FendeTix.DranoTro.Components.Analytics
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Services.Server
Imports FendeTix.DranoTro.Components.WebServicesLayer

Imports System.IO
Imports System.Xml.Serialization

Namespace DranoTro.Components
''' <summary>
''' Shared entry point: the nested classes hold the two storage paths, and the outer members
''' dispatch, cache and convert between names.
''' </summary>
Public Class FieldManagement
    Inherits FendeTix.DranoTro.Components.Data.DataManagement

    ''' <summary>
    ''' Talks to the per-type field tables through a DataAccessLayer that each method opens and
    ''' closes itself. Inside this class, calls to Field_Retrieve bind to this class's own version,
    ''' not to the mode dispatcher.
    ''' </summary>
    Public Class DatabaseAccess
        Inherits FendeTix.DranoTro.Components.Data.DataManagement

        'Retrieves field
        Public Shared Function Field_Retrieve(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As FieldDefinition

            'Variables
            Dim ReturnValue As FieldDefinition
            ' A fresh ID per call ties DAL_Open to the matching DAL_Close in the Finally block, so
            ' both must receive the same value.
            Dim TransactionID As String = Guid.NewGuid.ToString

            'Data Access Layer Initialization
            Dim DAL As DataAccessLayer = DAL_Open("Retreiving field [" & FieldReferenceName & "]", TransactionID)

            'Used Variables
            Dim DataQuery As New DataQuery("Field_Reference_Name=""" & FieldReferenceName & """")

            'Operation Variables
            Dim DS As DataSet
            Dim DR As DataRow

            'Process Data
            Try

                'Retrieves Data
                DS = DAL.ExecuteDataSet("SELECT * FROM " & Field_GetTableNameByObjectType(ObjectType) & " WHERE " & DataQuery.FormattedQueryStatement, CommandType.Text, DataQuery.Parameters)

                If DS IsNot Nothing Then

                    ' Every matching row is deserialized in turn, so if several rows share the
                    ' reference name, the last one that deserializes wins. A row that fails to
                    ' deserialize is skipped and leaves the earlier value in place.
                    For Each DR In DS.Tables(0).Rows
                        Try

                            'Deserializes field definition
                            ReturnValue = New FieldDefinition
                            ' Replaces the instance created on the previous line with the object
                            ' rebuilt from the Field_Data column.
                            ReturnValue = GetDeserializedClass(DR("Field_Data").ToString, GetType(FieldDefinition))

                        Catch ex As Exception
                        End Try
                    Next

                Else
                    ' ReturnValue also stays Nothing when the query throws or returns zero rows,
                    ' because the loop never assigns it then.
                    ReturnValue = Nothing
                End If

            Catch ex As Exception
            Finally
                ' Runs on success and on failure, so the connection is released before the
                ' list-value lookup below.
                DAL_Close(DAL, TransactionID)
            End Try

            Try
                'Retrieves and caches list values
                If ReturnValue IsNot Nothing Then
                    ' List values are attached after the data layer is closed. A failure here is
                    ' swallowed and the definition is still returned without them.
                    Field_GetListValuesSingle(ReturnValue)
                End If
            Catch ex As Exception
            End Try

            ' Nothing means no matching row, a failed query, or no row that could be deserialized;
            ' Field_Add and Field_Update both rely on this to detect duplicates.
            Return ReturnValue

        End Function

        'Retrieves fields
        Public Shared Function Field_RetrieveFields(ByVal ObjectType As TheObjectType) As FieldDefinitionCollection

            'Variables
            Dim ReturnValue As FieldDefinitionCollection
            Dim TransactionID As String = Guid.NewGuid.ToString

            'Data Access Layer Initialization
            Dim DAL As DataAccessLayer = DAL_Open("Retrieving fields for object type [" & ObjectType.ToString & "]", TransactionID)

            ' For an object type with no table mapping this is Nothing, which VB treats as equal
            ' to "", so the query below is skipped and an empty collection is returned.
            Dim TableName As String = Field_GetTableNameByObjectType(ObjectType)

            'Operation Variables
            Dim DS As DataSet
            Dim DR As DataRow

            Dim DBQuery As String

            'Process Data
            Try

                'Checks table name
                If TableName <> "" Then

                    'Builds query
                    DBQuery = "SELECT * FROM " & TableName

                    'Retrieves Data
                    DS = DAL.ExecuteDataSet(DBQuery, CommandType.Text, Nothing)

                    ' A non-null DataSet with zero rows still yields an empty but non-null
                    ' collection, which then overwrites the cache below.
                    If DS IsNot Nothing Then

                        ReturnValue = New FieldDefinitionCollection

                        Dim LoadedFieldDef As FieldDefinition

                        For Each DR In DS.Tables(0).Rows
                            Try
                                ' A row whose Field_Data cannot be deserialized is skipped rather
                                ' than failing the whole list.
                                LoadedFieldDef = GetDeserializedClass(DR("Field_Data").ToString, GetType(FieldDefinition))
                                ReturnValue.BaseAdd(LoadedFieldDef)
                            Catch ex As Exception
                            End Try
                        Next

                    Else
                        ' A null DataSet, a failed query and an unmapped table all end as an empty
                        ' collection that is not written to the cache.
                        ReturnValue = Nothing
                    End If

                End If

            Catch ex As Exception
            Finally
                ' The connection is closed before list values are filled and before the cache is
                ' written.
                DAL_Close(DAL, TransactionID)
            End Try

            'Validate that return value is populated
            If ReturnValue Is Nothing Then

                'Empty List
                ReturnValue = New FieldDefinitionCollection

            Else

                'Populate Items
                Field_GetListValues(ReturnValue)

                'Reload Caches
                FieldManagement.CachedObjects(ObjectType) = ReturnValue

            End If

            ' Never returns Nothing from this path; callers can enumerate the result directly.
            Return ReturnValue

        End Function

        'Removes field
        Public Shared Function Field_Remove(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As Boolean

            'Variables
            Dim TransactionID As String = Guid.NewGuid.ToString
            ' True only when the DELETE reports at least one affected row; a missing name gives
            ' False without an exception.
            Dim ReturnValue As Boolean

            'Data Access Layer Initialization
            Dim DAL As DataAccessLayer = DAL_Open("Removing field [" & FieldReferenceName & "]", TransactionID)

            'Used Variables
            Dim DataQuery As New DataQuery("Field_Reference_Name=""" & FieldReferenceName & """")

            'Process Data
            Try

                'Removes field
                If DAL.ExecuteCommand("DELETE FROM " & Field_GetTableNameByObjectType(ObjectType) & " WHERE " & DataQuery.FormattedQueryStatement, CommandType.Text, DataQuery.Parameters) > 0 Then
                    'Success
                    ReturnValue = True
                Else
                    'Failure
                    ReturnValue = False
                End If

            Catch ex As Exception

                'Process Failed
                ReturnValue = False

            Finally
                ' The cache refresh after this runs whether or not the delete succeeded.
                DAL_Close(DAL, TransactionID)
            End Try

            'Updates Cache
            UpdateCacheField(ObjectType)

            ' The value is decided before the cache refresh, so a refresh that returns no data
            ' does not change it.
            Return ReturnValue

        End Function

        'Adds field
        Public Shared Function Field_Add(ByVal FieldDefinition As FieldDefinition) As Boolean

            'Validates field object
            If Field_Retrieve(FieldDefinition.Field_ReferenceName, CType(FieldDefinition.Field_ObjectType, TheObjectType)) Is Nothing Then

                'Variables
                Dim TransactionID As String = Guid.NewGuid.ToString

                'Data Access Layer Initialization
                Dim DAL As DataAccessLayer = DAL_Open("Adding field", TransactionID)

                ' Reached only when no definition with this reference name exists yet for the
                ' object type; a duplicate returns False without touching the database.
                Dim ReturnValue As Boolean

                'Process Data
                Try

                    'Adds field
                    If DAL.Data_Record_Create(Field_GetTableNameByObjectType(FieldDefinition.Field_ObjectType), Field_GenerateFieldsFromDefinition(FieldDefinition)) > 0 Then
                        'Success
                        ReturnValue = True
                    Else
                        'Failure
                        ReturnValue = False
                    End If

                Catch ex As Exception

                    'Process Failed
                    ReturnValue = False

                Finally
                    ' Released before UpdateCacheField re-reads the table through the mode
                    ' dispatcher.
                    DAL_Close(DAL, TransactionID)
                End Try

                'Updates Cache
                UpdateCacheField(FieldDefinition.Field_ObjectType)

                ' True when Data_Record_Create reports at least one record written.
                Return ReturnValue

            Else

                'Return Failure
                Return False

            End If

        End Function

        'Updates field
        Public Shared Function Field_Update(ByVal PreviousReferenceName As String, ByVal FieldDefinition As FieldDefinition, Optional ByVal UtilizePreviousProperties As Boolean = False) As Boolean

            'Retrieves current definition
            Dim CurrentField As FieldDefinition = Field_Retrieve(FieldDefinition.Field_ReferenceName, CType(FieldDefinition.Field_ObjectType, TheObjectType))

            'Validates that field definition exists
            If CurrentField IsNot Nothing Then

                'Used for Cross-Checking
                If CurrentField.Field_ReferenceName <> PreviousReferenceName Then

                    'Return Failure - Field Already Exists with New Reference Name
                    Return False
                End If

            End If

            'Retrieves previous definition when the reference name changes
            Dim PreviousField As FieldDefinition = CurrentField
            ' When renaming to an unused name, CurrentField is Nothing. The stored properties are
            ' then read from the old name, and only when they are needed. For example, renaming
            ' "A" to "B" when "B" already exists fails above; when "B" does not exist, "A" is
            ' loaded here.
            If PreviousField Is Nothing AndAlso UtilizePreviousProperties Then
                ' If neither the new nor the old name exists, PreviousField stays Nothing. The
                ' Clone call below then throws, and the method returns False.
                PreviousField = Field_Retrieve(PreviousReferenceName, CType(FieldDefinition.Field_ObjectType, TheObjectType))
            End If

            'Variables
            Dim TransactionID As String = Guid.NewGuid.ToString

            'Data Access Layer Initialization
            Dim DAL As DataAccessLayer = DAL_Open("Updating field [" & PreviousReferenceName & "]", TransactionID)

            ' Set by the edit result. A rename collision has already returned False before any
            ' connection is opened.
            Dim ReturnValue As Boolean

            'Process Data
            Try

                'Updates Properties
                If UtilizePreviousProperties Then
                    'Copies the previous properties utilizing LB status.  They are to be updated by the calling client.
                    FieldDefinition.Field_Properties = CType(PreviousField.Field_Properties.Clone, Collections.ArrayList)
                End If

                ' The row is selected by the old reference name. Because the generated fields
                ' include Field_Reference_Name, a rename rewrites that column together with the
                ' serialized data. ArrayList.Clone copies only the list, so the property objects
                ' are shared with PreviousField.
                If DAL.Data_Record_Edit(Field_GetTableNameByObjectType(FieldDefinition.Field_ObjectType), Field_GenerateFieldsFromDefinition(FieldDefinition), "Field_Reference_Name=""" & PreviousReferenceName & """") > 0 Then
                    'Success
                    ReturnValue = True
                Else
                    'Failure
                    ReturnValue = False
                End If

            Catch ex As Exception

                'Process Failed
                ReturnValue = False

            Finally
                ' Closed before the cache refresh, which opens its own access through
                ' Field_RetrieveFields.
                DAL_Close(DAL, TransactionID)
            End Try

            'Updates Cache
            UpdateCacheField(FieldDefinition.Field_ObjectType)

            ' True only when at least one row matched the old reference name.
            Return ReturnValue

        End Function

        'Retrieves And Caches List Values
        Public Shared Function Field_GetListValues(ByRef FieldDefinitionCollection As FieldDefinitionCollection)
            ' One Try wraps the whole loop, so an exception on one definition silently stops
            ' filling the ones after it.
            Try
                ' A null collection is a no-op; each definition is changed in place.
                If FieldDefinitionCollection IsNot Nothing Then
                    Dim FieldDefinition As FieldDefinition
                    For Each FieldDefinition In FieldDefinitionCollection
                        ' Fills Field_Values only for list-typed definitions whose reference name
                        ' is recognised.
                        Field_GetListValuesSingle(FieldDefinition)
                    Next
                End If
            Catch ex As Exception
            End Try
        End Function

        'Retrieves list values
        Public Shared Function Field_GetListValuesSingle(ByVal FieldDefinition As FieldDefinition)

            'Evaluate field reference name
            If FieldDefinition IsNot Nothing AndAlso FieldDefinition.Field_DataType = ReferenceDataType.ListType Then
                ' Matches the exact reference name. A name with no case here leaves Field_Values
                ' as it was deserialized.
                Select Case FieldDefinition.Field_ReferenceName

                    'Defined Field Types
                    Case "Work_Order_Department"
                        ' Department and location values come from ListManagement, keyed by object
                        ' type, and are shared by both work-order and user fields.
                        FieldDefinition.Field_Values = ListManagement.List_GetCollectionList(TheObjectType.Department)
                    Case "Work_Order_Location"
                        FieldDefinition.Field_Values = ListManagement.List_GetCollectionList(TheObjectType.Location)
                    Case "Work_Order_Category"
                        FieldDefinition.Field_Values = ListManagement.List_GetCollectionList(TheObjectType.WorkOrderCategory)
                    Case "Work_Order_Priority"
                        ' Priority is a fixed three-item list, not read from stored lists.
                        FieldDefinition.Field_Values = New ListCollection(New String() {"High", "Medium", "Low"})
                    Case "Work_Order_Status"
                        FieldDefinition.Field_Values = ListManagement.List_GetCollectionList(TheObjectType.WorkOrderStatus)
                    Case "Work_Order_Approved"
                        ' The approval flag offers its two Boolean values as text, "False" first.
                        FieldDefinition.Field_Values = New ListCollection(New String() {"False", "True"})
                    Case "User_Department"
                        FieldDefinition.Field_Values = ListManagement.List_GetCollectionList(TheObjectType.Department)
                    Case "User_Location"
                        FieldDefinition.Field_Values = ListManagement.List_GetCollectionList(TheObjectType.Location)
                    Case ""
                    Case ""
                    Case ""
                    Case ""
                    Case ""
                    Case ""
                End Select
            End If
            ' Always returns Nothing; every caller ignores the result.
            Return Nothing
        End Function

    End Class
    ''' <summary>
    ''' Sends the same operations to the remote service, passing definitions as serialized strings.
    ''' The local enum is converted to the service enum by a numeric cast.
    ''' </summary>
    Public Class WebServiceAccess
        Inherits FendeTix.DranoTro.Components.Data.DataManagement

        'Retrieves field
        Public Shared Function Field_Retrieve(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As FieldDefinition
            Try

                'Calls web-service
                Return CType(GetDeserializedClass(WebServicesLayer.Services.Service.Field_Retrieve(FieldReferenceName, CType(ObjectType, Services.Server.TheObjectType)), GetType(FieldDefinition)), FieldDefinition)

            Catch ex As Exception
                ' Any failure, including a reply that will not deserialize, reads as "not found",
                ' which Field_Import treats as a new field.
                Return Nothing
            End Try
        End Function

        'Retrieves fields
        Public Shared Function Field_RetrieveFields(ByVal ObjectType As TheObjectType) As FieldDefinitionCollection
            Try

                ' The service returns an array of serialized definitions, one string per field.
                Dim DataCollection As [Object]() = CType(WebServicesLayer.Services.Service.Field_RetrieveFields(CType(ObjectType, Services.Server.TheObjectType)), [Object]())
                ' Unlike the database path, a null reply returns Nothing instead of an empty
                ' collection, and list values are not filled in.
                If DataCollection IsNot Nothing Then

                    'Initializes new collection
                    Dim RetrievedFields As New FieldDefinitionCollection

                    'Retrieves collection as a serialized collection
                    For Each SerializedClass As String In DataCollection
                        Try
                            ' The collection is cast to ArrayList to use its Add; entries that
                            ' fail to deserialize are dropped.
                            CType(RetrievedFields, ArrayList).Add(GetDeserializedClass(SerializedClass, GetType(FieldDefinition)))
                        Catch ex As Exception
                        End Try
                    Next

                    'Caches object list
                    FieldManagement.CachedObjects(ObjectType) = RetrievedFields

                    Return RetrievedFields
                Else
                    ' The cache is left untouched when the service returns nothing.
                    Return Nothing
                End If

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        'Removes field
        Public Shared Function Field_Remove(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As Boolean
            ' The cache refresh runs inside the same Try, so a refresh failure returns False even
            ' after the service call has completed.
            Try

                'Calls web-service
                Dim ReturnValue As Boolean = WebServicesLayer.Services.Service.Field_Remove(FieldReferenceName, CType(ObjectType, Services.Server.TheObjectType))

                'Updates Cache
                UpdateCacheField(ObjectType)

                Return ReturnValue

            Catch ex As Exception
                Return False
            End Try
        End Function

        'Adds field
        Public Shared Function Field_Add(ByVal FieldDefinition As FieldDefinition) As Boolean
            ' The service performs its own duplicate handling; no local Field_Retrieve check is
            ' made here.
            Try

                'Calls web-service
                Dim ReturnValue As Boolean = WebServicesLayer.Services.Service.Field_Add(GetSerializedClass(FieldDefinition, FieldDefinition.GetType))

                'Updates Cache
                UpdateCacheField(FieldDefinition.Field_ObjectType)

                Return ReturnValue

            Catch ex As Exception
                Return False
            End Try
        End Function

        'Updates field
        Public Shared Function Field_Update(ByVal PreviousReferenceName As String, ByVal FieldDefinition As FieldDefinition) As Boolean
            ' Has no UtilizePreviousProperties argument, so the dispatcher drops that flag in
            ' web-service mode.
            Try

                'Calls web-service
                Dim ReturnValue As Boolean = WebServicesLayer.Services.Service.Field_Update(PreviousReferenceName, GetSerializedClass(FieldDefinition, FieldDefinition.GetType))

                'Updates Cache
                UpdateCacheField(FieldDefinition.Field_ObjectType)

                Return ReturnValue

            Catch ex As Exception
                Return False
            End Try
        End Function

    End Class

    'Retrieves cached fields
    Public Shared Property CachedObjects(ByVal ObjectType As TheObjectType) As FieldDefinitionCollection
        Get

            'Retrieves object from cache
            Dim CachedObject As [Object] = DataManagement.CachedObjects.Item(GetCachedFieldReferenceName(ObjectType)).Field_Value

            'Returns cached object
            Return CType(ObjectBase.FormatPropertyValue(CachedObject, GetType(FieldDefinitionCollection), New Field_RetrieveFields_Delegate(AddressOf Field_RetrieveFields), New Object() {ObjectType}), FieldDefinitionCollection)

        End Get
        Set(ByVal Value As FieldDefinitionCollection)

            'Sets object inside of cache
            DataManagement.CachedObjects.Item(GetCachedFieldReferenceName(ObjectType)).Field_Value = Value

        End Set
    End Property

    'Data Operations - Simplified
    Public Shared Function Field_ImportAll(ByVal FolderPath As String) As Boolean

        'Validates folder exists
        Try
            ' A missing folder returns False before any file is read.
            If Directory.Exists(FolderPath) Then

                'Creates directory info class
                Dim DirectoryInfo As New DirectoryInfo(FolderPath)

                'Imports all xml documents
                For Each FileInfo As FileInfo In DirectoryInfo.GetFiles("*.xml")

                    ' A file that fails is skipped so that the remaining files are still imported.
                    Try
                        FieldManagement.Field_Import(FileInfo.FullName)
                    Catch ex As Exception
                    End Try

                Next

                ' True means only that the folder existed; the result of each Field_Import is
                ' ignored.
                Return True
            Else

                Return False

            End If
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Writes one XML file per field definition for the listed object types into FolderPath,
    ''' creating the folder first if needed.
    ''' </summary>
    Public Shared Function Field_ExportAll(ByVal FolderPath As String) As Boolean

        'Creates directory
        Try
            If Not Directory.Exists(FolderPath) Then
                Directory.CreateDirectory(FolderPath)
            End If

            ' Holds one FieldDefinitionCollection per object type; each retrieval below also
            ' refreshes that type's cache.
            Dim Fields As New ArrayList

            'Retrieves all fields
            Fields.Add(Field_RetrieveFields(TheObjectType.WorkOrder))
            Fields.Add(Field_RetrieveFields(TheObjectType.Asset))
            Fields.Add(Field_RetrieveFields(TheObjectType.KnowledgeBase))
            Fields.Add(Field_RetrieveFields(TheObjectType.Company))
            ' Bulletin has a table mapping but is not among the exported types.
            Fields.Add(Field_RetrieveFields(TheObjectType.User))

            'Exports all fields
            Dim FieldDef As FieldDefinition
            ' In database mode each collection is non-null; in web-service mode a type can come
            ' back as Nothing and is skipped.
            For Each FieldDefinitionCollection As FieldDefinitionCollection In Fields
                If FieldDefinitionCollection IsNot Nothing Then
                    For Each FieldDef In FieldDefinitionCollection
                        If FieldDef IsNot Nothing Then
                            ' The result of each export is ignored, so one unwritable file does
                            ' not stop the rest.
                            Field_Export(FieldDef, FolderPath)
                        End If
                    Next
                End If
            Next

            ' True unless creating the folder or retrieving a collection throws.
            Return True

        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Writes a single definition as XML named ObjectType.ReferenceName.xml; for example, WorkOrder
    ''' with Work_Order_Priority gives WorkOrder.Work_Order_Priority.xml.
    ''' </summary>
    Public Shared Function Field_Export(ByVal FieldDefinition As FieldDefinition, ByVal FolderPath As String) As Boolean

        'Exports item as xml document according to ReferenceName pattern.

        Try

            Dim Serializer As New XmlSerializer(FieldDefinition.GetType)
            ' Append is False, so an existing file of the same name is overwritten. The path is
            ' joined with a literal backslash.
            Dim XMLWriter As New StreamWriter(FolderPath & "\" & CType(FieldDefinition.Field_ObjectType, TheObjectType).ToString & "." & FieldDefinition.Field_ReferenceName & ".xml", False, System.Text.Encoding.UTF8)
            Try
                Serializer.Serialize(XMLWriter, FieldDefinition)
            Finally
                ' Closing in Finally releases the file even when serialization throws.
                XMLWriter.Close()
            End Try

            Return True

        Catch ex As Exception
            ' Any I/O or serialization error gives False rather than an exception.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Reads one exported XML file and either adds it as a new field or updates the existing field
    ''' of the same reference name and object type.
    ''' </summary>
    Public Shared Function Field_Import(ByVal Path As String) As Boolean

        'Import Item
        Try

            'Loads xml document
            Dim Serializer As New XmlSerializer(GetType(FieldDefinition))
            ' Opened with the default encoding detection of StreamReader and closed in the Finally
            ' below.
            Dim XMLReader As New StreamReader(Path)

            'Deserializes current class
            Dim LoadedFieldDef As FieldDefinition
            Try
                ' A malformed file throws here, which the outer Catch turns into False.
                LoadedFieldDef = CType(Serializer.Deserialize(XMLReader), FieldDefinition)
            Finally
                ' The reader is closed before any database or service call is made.
                XMLReader.Close()
            End Try

            'Ensures proper data is loaded
            If LoadedFieldDef IsNot Nothing Then

                'Adds new field, updates it if it already exists
                If Field_Retrieve(LoadedFieldDef.Field_ReferenceName, LoadedFieldDef.Field_ObjectType) Is Nothing Then

                    'Returns result
                    Return Field_Add(LoadedFieldDef)

                Else

                    'Returns result
                    Return Field_Update(LoadedFieldDef.Field_ReferenceName, LoadedFieldDef, True)

                End If

            Else
                ' The deserializer produced no object, so nothing is written.
                Return False
            End If

        Catch ex As Exception
            ' Covers unreadable files and failures thrown by Field_Add or Field_Update.
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The remaining public members route each operation by DataManagement.CurrentDataMode.
    ''' </summary>
    Public Shared Function Field_Add(ByVal FieldDefinition As FieldDefinition) As Boolean
        Select Case DataManagement.CurrentDataMode

            'Database Layer
            Case TheDataMode.Database
                Return DatabaseAccess.Field_Add(FieldDefinition)

            'WebService Layer
            Case TheDataMode.WebService
                Return WebServiceAccess.Field_Add(FieldDefinition)

            ' An unknown data mode falls through without a Return, so the Boolean default False is
            ' returned.
            Case Else

        End Select
    End Function
    Public Shared Function Field_Update(ByVal PreviousFieldReferenceName As String, ByVal FieldDefinition As FieldDefinition, Optional ByVal UtilizePreviousProperties As Boolean = False) As Boolean
        Select Case DataManagement.CurrentDataMode

            'Database Layer
            Case TheDataMode.Database
                ' Only the database path honours UtilizePreviousProperties.
                Return DatabaseAccess.Field_Update(PreviousFieldReferenceName, FieldDefinition, UtilizePreviousProperties)

            'WebService Layer
            Case TheDataMode.WebService
                Return WebServiceAccess.Field_Update(PreviousFieldReferenceName, FieldDefinition)

            Case Else
                ' Nothing converts to False for this Boolean function.
                Return Nothing
        End Select
    End Function
    Public Shared Function Field_Retrieve(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As FieldDefinition
        Select Case DataManagement.CurrentDataMode

            'Database Layer
            Case TheDataMode.Database
                Return DatabaseAccess.Field_Retrieve(FieldReferenceName, ObjectType)

            'WebService Layer
            Case TheDataMode.WebService
                Return WebServiceAccess.Field_Retrieve(FieldReferenceName, ObjectType)

            Case Else
                ' An unknown mode looks the same as "field not found".
                Return Nothing
        End Select
    End Function
    Public Shared Function Field_RetrieveFields(ByVal ObjectType As TheObjectType) As FieldDefinitionCollection
        Select Case DataManagement.CurrentDataMode

            'Database Layer
            Case TheDataMode.Database
                Return DatabaseAccess.Field_RetrieveFields(ObjectType)

            'WebService Layer
            Case TheDataMode.WebService
                Return WebServiceAccess.Field_RetrieveFields(ObjectType)

            Case Else
                ' Unlike the database path, this can hand callers Nothing.
                Return Nothing
        End Select
    End Function
    Public Shared Function Field_Remove(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As Boolean
        Select Case DataManagement.CurrentDataMode

            'Database Layer
            Case TheDataMode.Database
                Return DatabaseAccess.Field_Remove(FieldReferenceName, ObjectType)

            'WebService Layer
            Case TheDataMode.WebService
                Return WebServiceAccess.Field_Remove(FieldReferenceName, ObjectType)

            Case Else
                ' Nothing converts to False here.
                Return Nothing
        End Select
    End Function

    'Caching Mechanisms
    Private Shared Sub UpdateCacheField(ByVal ObjectType As TheObjectType)
        'Updates field cache value
        CachedObjects(ObjectType) = Field_RetrieveFields(ObjectType)
    End Sub

    'Field Management
    Private Shared Function GetCachedFieldReferenceName(ByVal ObjectType As TheObjectType) As String
        ' Builds the cache key from the table name, for example
        ' "FieldDefinitionsReferenceName_users_fields_definitions". All unmapped types share the
        ' bare prefix, because Nothing concatenates as "".
        Return "FieldDefinitionsReferenceName_" & Field_GetTableNameByObjectType(ObjectType)
    End Function
    ''' <summary>
    ''' Maps each object type to its definitions table. Any other type falls through and returns
    ''' Nothing.
    ''' </summary>
    Public Shared Function Field_GetTableNameByObjectType(ByVal ObjectType As TheObjectType) As String
        Select Case ObjectType
            Case TheObjectType.WorkOrder
                Return "work_orders_fields_definitions"
            Case TheObjectType.User
                Return "users_fields_definitions"
            Case TheObjectType.Asset
                Return "assets_fields_definitions"
            Case TheObjectType.KnowledgeBase
                Return "knowledge_base_fields_definitions"
            Case TheObjectType.Company
                Return "companies_fields_definitions"
            Case TheObjectType.Bulletin
                Return "bulletins_fields_definitions"
            Case Else
        End Select
    End Function
    ''' <summary>
    ''' Builds the two columns each stored row needs: the lookup key and the full serialized
    ''' definition.
    ''' </summary>
    Public Shared Function Field_GenerateFieldsFromDefinition(ByVal FieldDefinition As FieldDefinition) As Fields.Field()

        'Variables
        Dim ReturnValue As New ArrayList
        Dim Field As Fields.Field

        'Builds parameters to be inserted into database
        Field = New Fields.Field("Field_Reference_Name", FieldDefinition.Field_ReferenceName)
        ' Field_Reference_Name is the column that retrieval, removal and update filter on.
        ReturnValue.Add(Field)

        'Serializes all properties contained within field definition
        Field = New Fields.Field("Field_Data", GetSerializedClass(FieldDefinition, FieldDefinition.GetType))
        ' Field_Data holds the whole definition, and retrieval rebuilds the object from this
        ' column alone.
        ReturnValue.Add(Field)

        ' Converts the ArrayList into the typed array that Data_Record_Create and Data_Record_Edit
        ' expect.
        Return CType(ReturnValue.ToArray(GetType(Fields.Field)), Fields.Field())

    End Function
    ''' <summary>
    ''' Finds a definition by its display name in the cached list, returning the first match or
    ''' Nothing.
    ''' </summary>
    Public Shared Function Field_GetFieldDefinitionByFieldName(ByVal FieldName As String, ByVal ObjectType As TheObjectType) As FieldDefinition

        'Caching Mechanism
        Dim CachedFields As FieldDefinitionCollection = CachedObjects(ObjectType)

        'Searches for matching field
        For Each FieldDef As FieldDefinition In CachedFields
            ' The object type is checked again on each entry, so only entries of the requested
            ' type match.
            If FieldDef IsNot Nothing AndAlso (FieldDef.Field_ObjectType = ObjectType And FieldDef.Field_Name = FieldName) Then
                Return FieldDef
            End If
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Same scan as above but returns the reference name, or "" when no display name matches.
    ''' </summary>
    Public Shared Function Field_GetReferenceNameByFieldName(ByVal FieldName As String, ByVal ObjectType As TheObjectType) As String

        'Caching Mechanism
        Dim CachedFields As FieldDefinitionCollection = CachedObjects(ObjectType)

        'Searches for matching field
        For Each FieldDef As FieldDefinition In CachedFields
            If FieldDef IsNot Nothing AndAlso (FieldDef.Field_ObjectType = ObjectType And FieldDef.Field_Name = FieldName) Then
                Return FieldDef.Field_ReferenceName
            End If
        Next

        Return ""
    End Function
    ''' <summary>
    ''' The reverse lookup: reference name in, display name out, or "" when absent.
    ''' </summary>
    Public Shared Function Field_GetNameByReferenceName(ByVal ReferenceName As String, ByVal ObjectType As TheObjectType) As String

        'Caching Mechanism
        Dim CachedFields As FieldDefinitionCollection = CachedObjects(ObjectType)

        'Searches for matching field
        For Each FieldDef As FieldDefinition In CachedFields
            If FieldDef IsNot Nothing AndAlso (FieldDef.Field_ObjectType = ObjectType And FieldDef.Field_ReferenceName = ReferenceName) Then
                Return FieldDef.Field_Name
            End If
        Next

        Return ""
    End Function
    ''' <summary>
    ''' Lists display names from the cache, keeping those whose query policy includes the requested
    ''' one, or every name when All is requested.
    ''' </summary>
    Public Shared Function Field_GetFieldNameList(ByVal FieldQueryPolicy As FieldQueryPolicy, ByVal ObjectType As TheObjectType) As String()

        'Local Variables
        Dim ReturnValue As New ArrayList

        'Caching Mechanism
        Dim CachedFields As FieldDefinitionCollection = CachedObjects(ObjectType)

        'Builds field reference name list
        For Each FieldDef As FieldDefinition In CachedFields

            ' Or does not short-circuit, so IsPolicy is evaluated even when All is requested.
            If FieldDef.Field_DefinitionQueryPolicy.IsPolicy(FieldQueryPolicy) Or FieldQueryPolicy = Fields.FieldQueryPolicy.All Then
                ReturnValue.Add(FieldDef.Field_Name)
            End If

        Next

        ' Keeps cache order; returns an empty array when nothing qualifies.
        Return CType(ReturnValue.ToArray(GetType(String)), String())

    End Function

    ''' <summary>
    ''' Matches the signature of Field_RetrieveFields and is passed to
    ''' ObjectBase.FormatPropertyValue in the CachedObjects getter, together with the object type as
    ''' its argument.
    ''' </summary>
    Private Delegate Function Field_RetrieveFields_Delegate(ByVal ObjectType As TheObjectType) As FieldDefinitionCollection

End Class

End Namespace
