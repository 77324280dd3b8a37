Imports System.Web

Namespace DranoTro.Components.Data
Public Class DataManagement

#Region "Declarations"

    Private Shared varDataConnectionString As String                'Connection string to data store
    Private Shared varCurrentSession As Session                     'Current (logged in) session
    Private Shared varCurrentCommand As String                      'Command description for debugging 
    Private Shared varDataAccessLayerX As DataAccessLayer = Nothing 'Current data access layer used for transactions with database
    Private Shared varDataProvider As DbProvider = DbProvider.OLEDB 'Factory of interchangeable transaction DAL (eg: OLE,SQL,MySQL ect...)

    Private Shared varCachedObjects As New Fields.FieldCollection   'Cached objects in memory
    Private Shared varCurrentDataMode As TheDataMode = TheDataMode.WebService  'Specifies if objects are handled locally or remotely
    Private Shared varEdcEnabled As Boolean = False  'Specifies whether or not to use a File Encryption Algorithm instead of default

    Private Shared varWriteToEventLog As Boolean = True 'Specifies if to write to event log

#End Region

#Region "Constructors"

    Public Sub New()

    End Sub

#End Region

#Region "Data Access Layer"

    Public Shared Event OnDatabaseError(ByVal ExceptionMessage As String)

    Public Shared Function DAL_Open(ByVal CommandDescription As String, ByVal ConnectionGUID As String) As DataAccessLayer
        Try

            'Initialize a new DataAccessLayer with the current Data Connection String (db connection info)
            Dim databaseX As New DataAccessLayer(DataConnectionString, DataProvider)

            If CBool(databaseX.Database_ConnectionOpen(False)) Then 'Connection was opened succesfully

                databaseX.Transaction_START()  'Start transaction
                databaseX.ConnectionGUID = ConnectionGUID  'Set connectoin id (if application hangs can be traced using this)

                'set DAL state variables
                varCurrentCommand = CommandDescription

                'write to event log
                If varWriteToEventLog = True Then WriteToEventLog(CommandDescription)

                Return databaseX

            Else  'Was not possible to open the connection, something went wrong

                If varDataProvider = DbProvider.OLEDB Then
                    RaiseEvent OnDatabaseError("An exception has occurred that has disabled connectivity to the database.  Microsoft Access-based databases are not recommended for multiple client connections.  Utilizing a Microsoft SQL Server or MySQL database is highly recommended.")
                Else
                    RaiseEvent OnDatabaseError("An exception has occurred that has disabled connectivity to the database.")
                End If

                Return Nothing

            End If

        Catch ex As Exception
            RaiseEvent OnDatabaseError(ex.Message)
            Return Nothing
        End Try

    End Function

    Public Shared Function DAL_Close(ByRef DataAccessLayer As DataAccessLayer, ByVal ConnectionGUID As String) As Boolean

        If DataAccessLayer Is Nothing = False Then

            DataAccessLayer.Transaction_COMMIT()  'Commit all execute commands to database
            DataAccessLayer.Database_ConnectionClose()  'Close link with database and free up connection pool
            DataAccessLayer = Nothing  'Set DAL to nothing

            If varWriteToEventLog = True Then WriteToEventLog("Closing connection for: " & varCurrentCommand)

        End If

    End Function

#Region "WriteToEventLog"

    Public Shared Function WriteToEventLog(ByVal Entry As String, _
        Optional ByVal AppName As String = "DranoTro Server", _
        Optional ByVal EventType As EventLogEntryType = EventLogEntryType.Information, _
        Optional ByVal LogName As String = "Application") As Boolean

        '-----------------------------------------------------
        'PURPOSE: Allows the logging of events to the Event 
        '   Log (As installed on Windows Operating System)
        '   for future debugging.
        '
        'PARAMTERS: Entry (String) - Log entry
        '-----------------------------------------------------
        Dim varLog As New EventLog

        Try

            If EventLog.SourceExists(AppName) = False Then
                EventLog.CreateEventSource(AppName, LogName)
            End If

            varLog.Source = AppName
            varLog.WriteEntry(Entry, EventType)
            Return True

        Catch ex As Exception
            'error writing to the event log...abort
            Return False

        Finally
            varLog.Dispose()
            varLog = Nothing
        End Try

    End Function

#End Region

#End Region

#Region "Data Events"
    Public Shared Event OnEventInvoked(ByVal DataEvent As TheDataEvent, ByVal ObjectBase1 As ObjectBase, ByVal ObjectBase2 As ObjectBase, ByVal Username As String)

    Public Delegate Sub InvokeEvent_Delegate(ByVal DataEvent As TheDataEvent, ByVal ObjectBase1 As ObjectBase, ByVal ObjectBase2 As ObjectBase, ByVal Username As String)

    Public Shared Sub InvokeEvent(ByVal DataEvent As TheDataEvent, ByVal ObjectBase1 As ObjectBase, ByVal ObjectBase2 As ObjectBase, ByVal Username As String)
        RaiseEvent OnEventInvoked(DataEvent, ObjectBase1, ObjectBase2, Username)
    End Sub

    Public Shared Sub InvokeEvent_PointerX(ByVal DataEvent As TheDataEvent, ByVal ObjectBase1 As ObjectBase, ByVal ObjectBase2 As ObjectBase, ByVal Username As String)
        RaiseEvent OnEventInvoked(DataEvent, ObjectBase1, ObjectBase2, Username)
    End Sub

#End Region

#Region "Properties"

    Public Shared Property CurrentDataMode() As TheDataMode
        '*********************************************************************
        ' Precondition:   TheObjectBase
        ' Postcondition:  None
        ' 
        ' Purpose: The DataMode specifies whether or not to communicate with
        '   a local or remote object repository through handlers.
        '*********************************************************************
        Get
            Return varCurrentDataMode
        End Get
        Set(ByVal Value As TheDataMode)
            varCurrentDataMode = Value
        End Set
    End Property

    Public Shared Property EdcEnabled() As Boolean
        '*********************************************************************
        ' Precondition:   None
        ' Postcondition:  None
        ' 
        ' Purpose: Specifies whether or not EDC is functioning properly and 
        '   is available for use within DranoTro for encrypting or decrypting
        '   files.
        '*********************************************************************
        Get
            Return varEdcEnabled
        End Get
        Set(ByVal Value As Boolean)
            varEdcEnabled = Value
        End Set
    End Property

    Public Shared Property DataConnectionString() As String
        '*********************************************************************
        ' Precondition:   TheObjectBase
        ' Postcondition:  None
        '
        ' Purpose: The connection string to be used when establishing a database
        '   connection...will change depending on whether or not an OLEDB or 
        '   SQLClient is used - though this does not matter as it is handled
        '   on the ProviderFactory.vb
        '*********************************************************************
        Get
            Return varDataConnectionString
        End Get
        Set(ByVal Value As String)
            varDataConnectionString = Value
        End Set
    End Property

    Public Shared ReadOnly Property CachedObjects() As FendeTix.DranoTro.Components.Fields.FieldCollection
        '*********************************************************************
        ' Precondition:   FendeTix.DranoTro.Components.Fields.FieldCollection
        ' Postcondition:  None
        ' 
        ' Purpose: This property provides access to cached objects within a 
        '   collection. FYI: Application will never purposely expose Cachedobjects
        '*********************************************************************
        Get
            Return varCachedObjects
        End Get
    End Property

    Public Shared Property Session() As Session
        '*********************************************************************
        ' Precondition:   Session
        ' Postcondition:  None
        ' 
        ' Purpose: This property provides access to the current session by
        '   accessing the SessionManagement variable that contains it. When
        '   someone first accesses the session variable (eg: upon logging in)
        '   typically the session is passed in.
        '*********************************************************************
        Get
            If varCurrentSession Is Nothing = True Then varCurrentSession = SessionManagement.Session_Retrieve
            If varCurrentSession Is Nothing Then varCurrentSession = New Session
            Return varCurrentSession
        End Get
        Set(ByVal Value As Session)
            varCurrentSession = Value
        End Set
    End Property

    Public Shared Function GetObjectTypeDescription(ByVal ObjectType As TheObjectType) As String
        Select Case ObjectType
            Case TheObjectType.WorkOrder : Return "Work Order"
            Case TheObjectType.User : Return "User"
            Case TheObjectType.Asset : Return "Asset"
            Case TheObjectType.Company : Return "Company"
            Case TheObjectType.KnowledgeBase : Return "Knowledge Base Article"
            Case TheObjectType.FollowUp : Return "Follow-up"
            Case TheObjectType.Bulletin : Return "Bulletin"
        End Select
    End Function

#End Region

#Region "Data Provider"

    Public Shared Property DataProvider() As DbProvider
        '*********************************************************************
        ' Precondition:   DbProvider ENUM
        ' Postcondition:  None
        ' 
        ' Purpose: The DbProvider ENUM specifies the type of message 
        '   being sent through the object repository and determines which
        '   underlying technology, handler, object and request will be used.
        '*********************************************************************
        Get
            Return varDataProvider
        End Get
        Set(ByVal Value As DbProvider)
            varDataProvider = Value
        End Set
    End Property

    Public Shared Function GenerateParameterSymbol(ByVal FieldReferenceName As String) As String
        '---------------------------------------------------------------
        'PURPOSE: Returns the parameter symbol to be used with a 
        '   particular database system.  Depends on the type of 
        '   database being used (such as: OLEDB, ODBC, MySQL, ect...)
        'PARAMETERS: FieldReferenceName (String) - Name of the field 
        '           to build the parameter for
        '---------------------------------------------------------------
        Try

            Select Case DataProvider
                Case DbProvider.ODBC
                    Return "?"
                Case DbProvider.MySql
                    Return "?" & FieldReferenceName
                Case DbProvider.OLEDB
                    Return "@" & FieldReferenceName
                Case Else
                    Return "@" & FieldReferenceName
            End Select

        Catch ex As Exception

            Return ""

        End Try

    End Function

    Public Shared Function GenerateParametersFromSQL(ByVal Criteria As String, Optional ByVal FormatFieldWithSymbol As Boolean = True) As IDbDataParameter()
        '---------------------------------------------------------------
        'PURPOSE: From a SQL statement (Such as: Username='someone' AND Password='test')
        '   this function will generate an array of Parameters for the DAL execute
        '   methods.
        'PARAMETERS: Criteria (String) - Criteria to parse through
        '
        'NOTES: If the parameters do not match the number of fields will cause a 
        '   error.
        '---------------------------------------------------------------

        Dim Remaining As String = Criteria
        Dim SearchList As String() = Remaining.Split("=")
        Dim FieldList As New ArrayList
        Dim ValueList As New ArrayList

        Dim IsField As Boolean = True

        For i = 0 To SearchList.Length - 1

            If i = 0 Then
                'first entry: add field, set next to value
                FieldList.Add(GetFieldName(SearchList(i)))
            ElseIf i = SearchList.Length - 1 Then
                'last entry: add value
                ValueList.Add(GetFieldValue(SearchList(i)))
            Else
                FieldList.Add(GetFieldName(SearchList(i)))
                ValueList.Add(GetFieldValue(SearchList(i)))
            End If

        Next

        Dim ParameterList() As IDbDataParameter = New IDbDataParameter() {}

        For Each FieldName As String In FieldList

            'Add field to parameter list
            ReDim Preserve ParameterList(ParameterList.Length)

            'Determine whether or not to generate parameter with provider
            Dim FormattedFieldName As String
            If FormatFieldWithSymbol = True Then
                'Format the parameter with provider (eg: in DbProvider.OLEDB we would generate a field called:
                '   @X[fieldreferencename] which means the X is being used to represent a parameter - can represent
                '   whatever we want really.
                FormattedFieldName = GenerateParameterSymbol("X" & FieldName)
            Else
                FormattedFieldName = FieldName
            End If

            'Generate a parameter
            ParameterList(ParameterList.Length - 1) = Factories.ProviderFactory.GenerateParameter(DataProvider, _
                FormattedFieldName, ValueList(ParameterList.Length - 1))

        Next

        Return ParameterList

    End Function

    Public Shared Function GenerateParameterizedSQL(ByVal SqlCriteria As String) As String
        Dim DataX As IDbDataParameter
        Dim SQL As String

        Try

            For Each DataX In GenerateParametersFromSQL(SqlCriteria, False)
                If SQL <> "" Then SQL &= " AND"
                SQL &= " " & DataX.ParameterName & "=" & GenerateParameterSymbol("X" & DataX.ParameterName)
            Next

            Return SQL

        Catch ex As Exception

            Return ""

        End Try

    End Function

    Private Shared Function GetFieldName(ByVal [Split] As String) As String
        Dim FieldName As String = Nothing

        'do backwards
        For k = [Split].Length - 1 To 0 Step -1

            'check for whitespace
            If Char.IsWhiteSpace([Split].Chars(k)) = False Then
                FieldName = [Split].Chars(k) & FieldName
            Else
                Return FieldName
            End If

        Next

        Return FieldName

    End Function

    Private Shared Function GetFieldValue(ByVal [Split] As String) As String

        Try

            Dim stringValue As String = Nothing

            Dim searchChar As Char = Nothing

            'do forwards
            For k = 0 To [Split].Length - 1

                'check the first character, if " enclosed use it as 
                'editing char, use space if no enclosed char
                If [Split].Chars(0) = """" Then searchChar = Chr(34) Else searchChar = Chr(32)

                If [Split].Chars(k) <> searchChar Then
                    stringValue &= [Split].Chars(k)
                ElseIf k > 0 AndAlso (searchChar = Chr(34) OrElse stringValue <> "") Then
                    Exit For
                End If

            Next

            Return stringValue

        Catch ex As Exception

            Return ""

        End Try

    End Function

#End Region

#Region "Objects"
    Public Shared Function TestConnection(Optional ByRef Exception As System.Exception = Nothing) As TheRequestResponse
        '---------------------------------------------------------------
        'PURPOSE: Tests whether or not a connection can be made to the
        '   data store.
        'NOTES: May be handled by a local or remote handler.
        '---------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString

        dalX = DAL_Open("Test connection", connGUID)

        Try

            If dalX Is Nothing = False Then
                Return dalX.Database_TestConnection(False)
            Else : Return TheRequestResponse.Connection_Failed
            End If

        Catch ex As Exception
            Return TheRequestResponse.Connection_Failed
        Finally
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_Retrieve(ByVal Table As String, Optional ByVal Criteria As String = "") As ObjectBaseCollection
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Retrieving objects from [" & Table & "] with criteria " & Criteria, connGUID)
        Dim dsX As DataSet

        Try

            If Criteria <> "" Then
                'retrieve records based upon criteria
                dsX = dalX.ExecuteDataSet("SELECT * FROM " & Table & " WHERE " & _
                    GenerateParameterizedSQL(Criteria), _
                    CommandType.Text, GenerateParametersFromSQL(Criteria, True))
            Else
                'retrieve all records
                dsX = dalX.ExecuteDataSet("SELECT * FROM " & Table, CommandType.Text, Nothing)
            End If

            dsX.Tables("Table").TableName = Table  'Rename the table by default table name
            Return ObjectBaseCollection.Load(dsX, Table) 'Return a database's table records as a ObjectBaseCollection

        Catch ex As Exception
            Return Nothing
        Finally
            DataAccessLayer.DisposeDataSet(dsX)
            dsX = Nothing
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_RetrieveIdentifiersOnly(ByVal Table As String) As String()
        '-----------------------------------------------------------------
        'PURPOSE: Creates a String array of all the identifiers from a 
        '   given table.  Does not rely upon any ObjectBases.
        '
        'PARAMETERS: Table (String) - Desired database table.
        '-----------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Retrieving identifiers from [" & Table & "]", connGUID)

        Dim dsX As DataSet
        Dim dtX As DataTable
        Dim arrX As New ArrayList

        Try

            dsX = dalX.ExecuteDataSet("SELECT Identifier FROM " & Table, CommandType.Text, Nothing)

            dsX.Tables("Table").TableName = Table
            dtX = dsX.Tables(Table)

            For j = 0 To dtX.Rows.Count - 1
                arrX.Add(dtX.Rows(j)(0).ToString)
            Next

        Catch ex As Exception
            arrX = Nothing
        Finally
            If dtX Is Nothing = False Then
                dtX.Clear()
                dtX.Dispose()
                dtX = Nothing
            End If
            DataAccessLayer.DisposeDataSet(dsX)
            dsX = Nothing
            DAL_Close(dalX, connGUID)
        End Try

        If arrX Is Nothing Then Return Nothing

        Return arrX.ToArray(GetType(String))

    End Function

    Public Shared Function Objects_RetrieveDataSet(ByVal DefaultTableName As String, ByVal DataQueries() As DataQuery, ByVal DataRelations() As DataQuery.DataRelation) As DataSet
        '-----------------------------------------------------------------
        'PURPOSE: Returns a DataSet with the given tables and relations
        '
        'PARAMTERS: 
        '   DefaultTableName (String) - The default table name to be used 
        '       (eg: work_orders for instance)
        '   DataQueries() As DataQuery - Collection of DataQueries to be used
        '       eg: 
        '           dsX,CType(New DataQuery() {New DataQuery("SELECT * FROM work_orders")})
        '           Above would return all the work order records into the dataset called 'work_orders'
        '   DataRelations() As DataQuery - Collection of DataRelations to be used
        '-----------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Retrieving object(s) from [" & DefaultTableName & "]", connGUID)
        Dim dsX As DataSet = Nothing

        Try

            dsX = dalX.ExecuteDataSet(DataQueries, DataRelations)
            Return dsX

        Catch ex As Exception
            'Error (Execution error, possibly failed criteria, invalid sql ect)
            'Sample Errors: 
            '   {System.IndexOutOfRangeException: Cannot find table 1.}: This means we are trying to retrieve a table from the
            '       dataset that did not exist.  It is possible that the data queries were out of sync.
            If dsX Is Nothing = False Then dsX.Dispose()
            dsX = Nothing
            dtFunctions.GenerateSystemLogEntry(ex)
            Return dsX
        Finally
            'Close connection
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_Retrieve(ByVal DefaultTableName As String, _
        ByVal DataQueries() As DataQuery, _
        ByVal DataRelations() As DataQuery.DataRelation) As ObjectBaseCollection
        '---------------------------------------------------------------
        'PURPOSE: Retrieves a collection of objects based off of a cross
        '   tabled and related lookup.
        'PARAMETERS:
        '   DefaultTableName (String) - Name of the main table to retrieve 
        '           (eg: work_orders)
        '
        'NOTES:
        '   DataQueries() - Should be a DataQuery(x)
        '   DataRelations() - Should be a DataQuery.DataRelation(x)
        '   
        'RETURNS: Since 1.5 returns an ObjectBaseCollection
        '---------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Retrieving object(s) from [" & DefaultTableName & "]", connGUID)
        Dim dsX As DataSet
        Dim objectBaseCollection As ObjectBaseCollection = Nothing

        Try

            If dalX Is Nothing = False Then

                Dim UseDataReader As Boolean = CBool(Session.GetSettings("DatabaseDataReaderAlgorithm", False))

                If UseDataReader = True Then

                    objectBaseCollection = dalX.ExecuteDataReaderObjectBaseCollection(DefaultTableName, DataQueries, DataRelations)

                Else

                    dsX = dalX.ExecuteDataSet(DataQueries, DataRelations)

                    If Not dsX Is Nothing Then
                        objectBaseCollection = ObjectBaseCollection.Load(dsX, DefaultTableName)
                    End If

                End If

            End If

        Catch ex As Exception
            objectBaseCollection = Nothing
            dtFunctions.GenerateSystemLogEntry(ex)
        Finally
            DataAccessLayer.DisposeDataSet(dsX)
            dsX = Nothing
            DAL_Close(dalX, connGUID)
        End Try

        Return objectBaseCollection

    End Function

    Public Shared Function Objects_Delete(ByVal Table As String, ByVal Identifier As Integer) As Boolean

        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Deleting object " & Identifier.ToString & " from table [" & Table & "]", connGUID)

        Objects_Delete = False

        Try

            Return dalX.Data_Record_Delete(Table, Identifier) > 0

        Catch ex As Exception

        Finally
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_ExecuteCommand(ByVal SQL As String) As Integer

        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Executing command [" & SQL & "]", connGUID)

        Try
            Return dalX.ExecuteCommand(SQL, CommandType.Text, Nothing)
        Catch ex As Exception
        Finally
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_ExecuteDataSet(ByVal SQL As String) As DataSet

        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Executing data set [" & SQL & "]", connGUID)

        Try
            Return dalX.ExecuteDataSet(SQL, CommandType.Text, Nothing)
        Catch ex As Exception
        Finally
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_Delete(ByVal FieldToDeleteBy As FendeTix.DranoTro.Components.Fields.Field, _
        ByVal ObjectType As TheObjectType) As Response
        '---------------------------------------------------------------
        'PURPOSE: Deletes an ObjectBase based upon any field we provide.
        'PARAMETERS: FieldToDeleteBy (Field) - Field
        '---------------------------------------------------------------
        Return Objects_Delete(FieldToDeleteBy, Objects_GetTableName(ObjectType))
    End Function

    Public Shared Function Objects_Delete(ByVal FieldToDeleteBy As FendeTix.DranoTro.Components.Fields.Field, ByVal TableName As String) As Response
        '---------------------------------------------------------------
        'PURPOSE: Deletes an ObjectBase based upon any field we provide.
        'PARAMETERS: FieldToDeleteBy (Field) - Field
        '---------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Deleting object from [" & TableName & "]", connGUID)
        Dim responseX As New Response

        Try

            Dim SearchString As String = FieldToDeleteBy.Field_ReferenceName

            Select Case SearchString

                Case "Identifier"
                    SearchString = "Identifier=" & FieldToDeleteBy.Field_Value

                Case Else
                    SearchString = FieldToDeleteBy.Field_ReferenceName & "=" & Chr(34) & FieldToDeleteBy.Field_Value & Chr(34)

            End Select

            Dim dataQ As DataQuery = New DataQuery(SearchString)

            SearchString = "DELETE FROM " & TableName & " WHERE " & dataQ.FormattedQueryStatement("y"c)

            If dalX.ExecuteCommand(SearchString, CommandType.Text, dataQ.Parameters("y"c)) > 0 Then
                responseX.Response = TheRequestResponse.True
            Else : responseX.Response = TheRequestResponse.False
            End If

        Catch ex As Exception
            responseX.Response = TheRequestResponse.False
        Finally
            DAL_Close(dalX, connGUID)
        End Try

        Return responseX

    End Function

    Public Shared Function Objects_RetrieveObject(ByVal Table As String, ByVal SqlCriteria As String, Optional ByVal Parameters() As IDbDataParameter = Nothing) As ObjectBase
        '---------------------------------------------------------------
        'PURPOSE: Retrieves a single object from a local or remote data
        '   store.
        '---------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Retrieving object(s) from table [" & Table & "] with criteria [" & SqlCriteria & "]", connGUID)

        Try
            Return dalX.Data_Record_Open(Table, SqlCriteria, Parameters)
        Catch ex As Exception
            Return Nothing
        Finally
            DAL_Close(dalX, connGUID)
        End Try

    End Function

    Public Shared Function Objects_Save(ByVal Table As String, ByVal ObjectBase As ObjectBase, _
        ByVal Criteria As String) As Response
        '---------------------------------------------------------------
        'PURPOSE: Edits a object contained within a Local Object Repository
        '   or a remote repository.  If functioning on a remote repository,
        '   the objectBase will be serialized and passed in to the data 
        '   store request.
        'PARAMETERS: 
        '   Table (String) - Table to edit
        '   objectBase (ObjectBase) - object to save or edit changes to
        '   Criteria (String) - Search criteria
        'NOTES: Attachments will not be saved through here.
        '---------------------------------------------------------------
        Dim dalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        dalX = DAL_Open("Saving object to table [" & Table & "] with criteria [" & Criteria & "]", connGUID)
        Dim responseX As New Response(TheRequestResponse.False)

        Try

            'Check and see if we are creating a folder
            Dim IsFolder As Boolean = False
            If Table = "folders" Then IsFolder = True

            'Add to the database (create a new record based on the object base
            If dalX.Data_Record_EditFromObjectBase(Table, ObjectBase, Criteria, IsFolder) > 0 Then

                'if object successfully created, set values determined by sql execution
                responseX.Response = TheRequestResponse.True

                'close first database connection
                DAL_Close(dalX, connGUID)

                'Handle ObjectBaseCollections...save sub-object and delete sub-objects
                For Each field As FendeTix.DranoTro.Components.Fields.Field In ObjectBase.ObjectFieldCollection
                    Try
                        If field.Field_Value Is Nothing = False AndAlso (TypeOf field.Field_Value Is ObjectBaseCollection Or field.Field_Value.GetType.BaseType Is GetType(ObjectBaseCollection)) Then
                            'delete all previous entries for this sub-table
                            Objects_Delete(New FendeTix.DranoTro.Components.Fields.Field("Identifier_GUID", ObjectBase.GUID), field.Field_ReferenceName)
                            'save new changes
                            Dim objectBaseX As ObjectBase
                            For Each objectBaseX In field.Field_Value
                                'set values for child items
                                objectBaseX.GUID = ObjectBase.GUID
                                objectBaseX.ObjectBaseType = TheObjectBaseType.SubObject
                                objectBaseX.ObjectTable = field.Field_ReferenceName
                                If objectBaseX.Create().Response <> TheRequestResponse.True Then responseX.Response = TheRequestResponse.Unknown
                            Next
                        End If
                    Catch exx As Exception
                        responseX.Response = TheRequestResponse.Unknown

                    End Try
                Next

            End If

        Catch ex As Exception
            responseX.Response = TheRequestResponse.Unknown
        Finally
            DAL_Close(dalX, connGUID)
        End Try

        Return responseX

    End Function

    Public Shared Function Objects_Create(ByVal Table As String, ByVal ObjectBase As ObjectBase) As Response
        '---------------------------------------------------------------
        'PURPOSE: To create an object...depending on the data mode will
        '   act accordingly - client or server
        '---------------------------------------------------------------
        Dim DalX As DataAccessLayer
        Dim connGUID As String = System.Guid.NewGuid.ToString
        DalX = DAL_Open("Creating object to table [" & Table & "]", connGUID)
        Dim returnAction As TheRequestResponse = TheRequestResponse.False
        Dim identifier As Integer
        Dim identifier_GUID As String

        Try

            'Determine if to use objectBase or our written algorithm for handling 
            'files.
            Select Case ObjectBase.ObjectBaseType
                Case TheObjectBaseType.BaseObject

                    'Add to the database (create a new record based on the object base
                    Dim varReturn() As Object = DalX.Data_Record_CreateFromRecordBase(Table, ObjectBase)

                    If varReturn Is Nothing = False Then

                        identifier = varReturn(0)
                        identifier_GUID = varReturn(1)

                        If identifier > 0 Then

                            'if object successfully created, set values determined by sql execution
                            ObjectBase.Identifier = identifier
                            ObjectBase.GUID = identifier_GUID

                            returnAction = TheRequestResponse.True

                            'True - Close database connection
                            DAL_Close(DalX, connGUID)

                            'Handle ObjectBaseCollections...save sub-object and delete sub-objects
                            For Each field As FendeTix.DranoTro.Components.Fields.Field In ObjectBase.ObjectFieldCollection
                                Try
                                    If field Is Nothing = False AndAlso Not IsNothing(field.Field_Value) AndAlso (TypeOf field.Field_Value Is ObjectBaseCollection Or field.Field_Value.GetType.BaseType Is GetType(ObjectBaseCollection)) Then
                                        Dim objectBaseX As ObjectBase
                                        'save new changes
                                        For Each objectBaseX In field.Field_Value
                                            'set values for child items
                                            objectBaseX.GUID = ObjectBase.GUID
                                            objectBaseX.ObjectBaseType = TheObjectBaseType.SubObject
                                            objectBaseX.ObjectTable = field.Field_ReferenceName
                                            If Objects_Create(objectBaseX.ObjectTable, objectBaseX).Response <> TheRequestResponse.True Then returnAction = TheRequestResponse.Unknown
                                        Next
                                    End If
                                Catch exx As Exception
                                    returnAction = TheRequestResponse.Unknown

                                End Try
                            Next

                        Else
                            returnAction = TheRequestResponse.False
                        End If

                    Else
                        returnAction = TheRequestResponse.False
                    End If


                Case Else

                    If DalX.Data_Record_Create(ObjectBase.ObjectTable, ObjectBase.ObjectFieldCollection.ConvertToArray(False)) > 0 Then
                        returnAction = TheRequestResponse.True
                    Else : returnAction = TheRequestResponse.False
                    End If

            End Select

        Catch ex As Exception

            returnAction = TheRequestResponse.Unknown

        Finally

            DAL_Close(DalX, connGUID)

        End Try

        'Create the response
        Return New Response(returnAction, identifier, identifier_GUID)

    End Function

    Public Shared Function Objects_GetTableName(ByVal ObjectType As TheObjectType) As String
        '--------------------------------------------------------------
        'PURPOSE: Returns a the name of the table that contains the object
        '   type requested.
        '
        'PARAMETERS: TheObjectType ENUM
        '--------------------------------------------------------------
        Select Case ObjectType
            Case TheObjectType.WorkOrder : Return "work_orders"
            Case TheObjectType.WorkOrderCategory : Return "work_orders_categories"
            Case TheObjectType.WorkOrderTechnician : Return "work_orders_technicians"
            Case TheObjectType.WorkOrderNote : Return "work_orders_notes"
            Case TheObjectType.WorkOrderAsset : Return "work_orders_assets"
            Case TheObjectType.Department : Return "departments"
            Case TheObjectType.Location : Return "locations"
            Case TheObjectType.ProductType : Return "products_types"
            Case TheObjectType.WorkOrderStatus : Return "work_orders_statuses"
            Case TheObjectType.Vendor, TheObjectType.Company : Return "companies"
            Case TheObjectType.User, TheObjectType.Administrator, _
                TheObjectType.Customer, TheObjectType.Staff, TheObjectType.Technician : Return "users"
            Case TheObjectType.Asset : Return "assets"
            Case TheObjectType.UserDefinedField : Return "objects_fields_data"
            Case TheObjectType.Product : Return "products"
            Case TheObjectType.Statistic : Return ""
            Case TheObjectType.Bulletin : Return "bulletins"
            Case TheObjectType.FollowUp : Return "followups"
            Case TheObjectType.KnowledgeBase : Return "knowledge_base"
            Case TheObjectType.KnowledgeBaseCategory : Return "knowledge_base_categories"
            Case TheObjectType.Attachment : Return "objects_attachments"
            Case TheObjectType.Log : Return "logs"
            Case TheObjectType.Folder : Return "folders"
        End Select
    End Function

    Public Shared Function Objects_GroupBy(ByVal GroupByField As FendeTix.DranoTro.Components.Fields.Field, _
       ByVal ObjectBaseCollection As ObjectBaseCollection) As Hashtable
        '------------------------------------------------------------------
        'PURPOSE: To group a collection by a specific field name (eg: Statuses)
        '   into ArrayLists of those objectbases and return a hashtable with the 
        '   appropriate keys and ArrayLists of matches.
        'PARAMTER NOTES:
        '   GroupByField (Field) - The field to group objecbases by, also specifies
        '       type of object to return.
        '   ObjectBaseCollection - an ObjectBaseCollection to group
        '------------------------------------------------------------------

    End Function

#End Region

    Public Shared Function GetInstanceFromTable(ByVal TableName As String) As Object
        '--------------------------------------------------------------
        'PURPOSE: Returns an instance of an ObjectBase for a given 
        '   table. 
        '--------------------------------------------------------------
        Select Case TableName.ToLower
            Case "related_items" : Return New RelatedItem
            Case "users" : Return New User
            Case "users_notes" : Return New UserNote
            Case "users_fields_data" : Return New UserDefinedField
            Case "users_attachments" : Return New Attachment
            Case "work_orders" : Return New WorkOrder
            Case "work_orders_assets" : Return New WorkOrderAsset
            Case "work_orders_notes" : Return New WorkOrderNote
            Case "work_orders_technicians" : Return New WorkOrderTechnician
            Case "work_orders_fields_data" : Return New UserDefinedField
            Case "work_orders_attachments" : Return New Attachment
            Case "work_orders_correspondence" : Return New Correspondence
            Case "assets" : Return New Asset
            Case "assets_adapters" : Return New AssetNetworkAdapter
            Case "assets_logical_drives" : Return New AssetLogicalDrive
            Case "assets_printers" : Return New AssetPrinter
            Case "assets_processors" : Return New AssetProcessor
            Case "assets_software" : Return New AssetSoftware
            Case "assets_fields_data" : Return New UserDefinedField
            Case "assets_attachments" : Return New Attachment
            Case "companies" : Return New Company
            Case "companies_fields_data" : Return New UserDefinedField
            Case "companies_attachments" : Return New Attachment
            Case "objects_fields_data" : Return New UserDefinedField
            Case "bulletins" : Return New Bulletin
            Case "bulletins_users" : Return New BulletinUser
            Case "products" : Return New Product
            Case "products_vendors" : Return New ProductVendor
            Case "followups" : Return New FollowUp
            Case "knowledge_base" : Return New KnowledgeBaseArticle
            Case "knowledge_base_faqs" : Return New KnowledgeBaseFaq
            Case "knowledge_base_fields_data" : Return New UserDefinedField
            Case "knowledge_base_attachments" : Return New Attachment
            Case Else : Return New ObjectBase
        End Select

    End Function

    Public Shared Function GetTableNameFromObjectType(ByVal ObjectType As TheObjectType, ByVal TableType As TheTableType) As String
        Select Case ObjectType
            Case TheObjectType.WorkOrder

                Select Case TableType
                    Case TheTableType.PrimaryTable : Return "work_orders"
                    Case TheTableType.AttachmentsTable : Return "work_orders_attachments"
                    Case TheTableType.AttachmentsTableData : Return "work_orders_attachments_data"
                    Case TheTableType.UserDefinedFieldsTable : Return "work_orders_fields_data"
                    Case TheTableType.FieldDefinitionsTable : Return "work_orders_fields_definitions"
                    Case TheTableType.RelatedItemsTable : Return "related_items"
                    Case TheTableType.CorrespondenceTable : Return "work_orders_correspondence"
                End Select

            Case TheObjectType.User

                Select Case TableType
                    Case TheTableType.PrimaryTable : Return "users"
                    Case TheTableType.AttachmentsTable : Return "users_attachments"
                    Case TheTableType.AttachmentsTableData : Return "users_attachments_data"
                    Case TheTableType.UserDefinedFieldsTable : Return "users_fields_data"
                    Case TheTableType.FieldDefinitionsTable : Return "users_fields_definitions"
                    Case TheTableType.RelatedItemsTable : Return "related_items"
                    Case TheTableType.CorrespondenceTable : Return "users_correspondence"
                End Select

            Case TheObjectType.Company

                Select Case TableType
                    Case TheTableType.PrimaryTable : Return "companies"
                    Case TheTableType.AttachmentsTable : Return "companies_attachments"
                    Case TheTableType.AttachmentsTableData : Return "companies_attachments_data"
                    Case TheTableType.UserDefinedFieldsTable : Return "companies_fields_data"
                    Case TheTableType.FieldDefinitionsTable : Return "companies_fields_definitions"
                    Case TheTableType.RelatedItemsTable : Return "related_items"
                    Case TheTableType.CorrespondenceTable : Return "companies_correspondence"
                End Select

            Case TheObjectType.KnowledgeBase

                Select Case TableType
                    Case TheTableType.PrimaryTable : Return "knowledge_base"
                    Case TheTableType.AttachmentsTable : Return "knowledge_base_attachments"
                    Case TheTableType.AttachmentsTableData : Return "knowledge_base_attachments_data"
                    Case TheTableType.UserDefinedFieldsTable : Return "knowledge_base_fields_data"
                    Case TheTableType.FieldDefinitionsTable : Return "knowledge_base_fields_definitions"
                    Case TheTableType.RelatedItemsTable : Return "related_items"
                    Case TheTableType.CorrespondenceTable : Return "knowledge_base_correspondence"
                End Select

            Case TheObjectType.Asset

                Select Case TableType
                    Case TheTableType.PrimaryTable : Return "assets"
                    Case TheTableType.AttachmentsTable : Return "assets_attachments"
                    Case TheTableType.AttachmentsTableData : Return "assets_attachments_data"
                    Case TheTableType.UserDefinedFieldsTable : Return "assets_fields_data"
                    Case TheTableType.FieldDefinitionsTable : Return "assets_fields_definitions"
                    Case TheTableType.RelatedItemsTable : Return "related_items"
                    Case TheTableType.CorrespondenceTable : Return "assets_correspondence"
                End Select

        End Select
    End Function

    Public Shared Function GetTypeFromObjectType(ByVal ObjectType As TheObjectType) As System.Type
        Select Case ObjectType
            Case TheObjectType.Asset : Return GetType(Asset)
            Case TheObjectType.Company : Return GetType(Company)
            Case TheObjectType.KnowledgeBase : Return GetType(KnowledgeBaseArticle)
            Case TheObjectType.Product : Return GetType(Product)
            Case TheObjectType.User : Return GetType(User)
            Case TheObjectType.WorkOrder : Return GetType(WorkOrder)
            Case TheObjectType.UserDefinedField : Return GetType(UserDefinedField)
            Case TheObjectType.Correspondence : Return GetType(Correspondence)
            Case TheObjectType.Bulletin : Return GetType(Bulletin)
            Case TheObjectType.FollowUp : Return GetType(FollowUp)
        End Select
    End Function

#Region "Data Query Support"

    Public Shared Function GenerateDataQueryIdentifiers(ByVal ObjectType As TheObjectType) As DataQuery()
        Dim dataQueryX As New ArrayList

        dataQueryX.Add(New DataQuery("SELECT Identifier FROM " & DataManagement.GetTableNameFromObjectType(ObjectType, TheTableType.PrimaryTable), Nothing, DataManagement.GetTableNameFromObjectType(ObjectType, TheTableType.PrimaryTable)))

        Return dataQueryX.ToArray(GetType(DataQuery))

    End Function

    Public Shared Function GenerateDataQueriesByObjectType(ByVal ObjectType As TheObjectType, Optional ByVal FieldToFilterBy As Fields.Field = Nothing) As DataQuery()
        '----------------------------------------------------------------
        'PURPOSE: To produce an correct collection of data queries for an
        '   object type when accessing the objects.  Defaults as NULL
        '   which will allow us to generate our own data queries from the client
        '   when passing in a specific criteria to return.
        'PARAMETERS:
        '   ObjectType (TheObjectType ENUM)
        '   FieldToFilterBy (Optional, Field) - A field to set the criteria by
        '       (eg: I would set the field [company_name] and a company name as
        '       the value indicating that I only wish to return companies that have 
        '       that company_name...this could also be used on a different
        '           object type.  For now, field is assumed to be the primary
        '           object table.  We can use a datarelation to change filtering
        '           tables.
        '
        '   This function will automatically generate a data query and fields
        '       on assumed table names, we can always change these later.
        '----------------------------------------------------------------
        Dim dataQueriesX As New ArrayList
        Dim dQueryCriteria As String

        'Build the primary field based on the FieldToFilterBy (if provided and the object type)
        If FieldToFilterBy Is Nothing = False Then dQueryCriteria = FieldToFilterBy.GetFormattedSqlCriteria

        Select Case ObjectType

            Case TheObjectType.User

                dataQueriesX.Add(New DataQuery("SELECT * FROM users", dQueryCriteria, "users"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM users_notes", Nothing, "users_notes"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM users_fields_data", Nothing, "users_fields_data"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM users_attachments", Nothing, "users_attachments"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM related_items", Nothing, "related_items"))

            Case TheObjectType.WorkOrder

                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders", dQueryCriteria, "work_orders"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders_assets", Nothing, "work_orders_assets"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders_notes", Nothing, "work_orders_notes"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders_technicians", Nothing, "work_orders_technicians"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders_fields_data", Nothing, "work_orders_fields_data"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders_attachments", Nothing, "work_orders_attachments"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM work_orders_correspondence", Nothing, "work_orders_correspondence"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM related_items", Nothing, "related_items"))

            Case TheObjectType.Asset

                dataQueriesX.Add(New DataQuery("SELECT * FROM assets", dQueryCriteria, "assets"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_logical_drives", Nothing, "assets_logical_drives"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_processors", Nothing, "assets_processors"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_printers", Nothing, "assets_printers"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_adapters", Nothing, "assets_adapters"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_software", Nothing, "assets_software"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_fields_data", Nothing, "assets_fields_data"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM assets_attachments", Nothing, "assets_attachments"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM related_items", Nothing, "related_items"))

            Case TheObjectType.Company

                dataQueriesX.Add(New DataQuery("SELECT * FROM companies", dQueryCriteria, "companies"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM companies_fields_data", Nothing, "companies_fields_data"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM companies_attachments", Nothing, "companies_attachments"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM related_items", Nothing, "related_items"))

            Case TheObjectType.KnowledgeBase

                dataQueriesX.Add(New DataQuery("SELECT * FROM knowledge_base", dQueryCriteria, "knowledge_base"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM knowledge_base_faqs", Nothing, "knowledge_base_faqs"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM knowledge_base_fields_data", Nothing, "knowledge_base_fields_data"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM knowledge_base_attachments", Nothing, "knowledge_base_attachments"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM related_items", Nothing, "related_items"))

            Case TheObjectType.Bulletin

                dataQueriesX.Add(New DataQuery("SELECT * FROM bulletins", dQueryCriteria, "bulletins"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM bulletins_users", Nothing, "bulletins_users"))

            Case TheObjectType.Product

                dataQueriesX.Add(New DataQuery("SELECT * FROM products", dQueryCriteria, "products"))
                dataQueriesX.Add(New DataQuery("SELECT * FROM products_vendors", Nothing, "products_vendors"))

            Case TheObjectType.FollowUp

                dataQueriesX.Add(New DataQuery("SELECT * FROM followups", dQueryCriteria, "followups"))

        End Select

        Return dataQueriesX.ToArray(GetType(DataQuery))

    End Function

    Public Shared Function GenerateDataRelationsByObjectType(ByVal ObjectType As TheObjectType) As DataQuery.DataRelation()
        Dim dataRelationsX As New ArrayList
        Select Case ObjectType

            Case TheObjectType.User

                'users_notes
                dataRelationsX.Add(New DataQuery.DataRelation("users_notes", "Identifier_GUID", "Identifier_GUID", "users"))
                dataRelationsX.Add(New DataQuery.DataRelation("users_fields_data", "Identifier_GUID", "Identifier_GUID", "users"))
                dataRelationsX.Add(New DataQuery.DataRelation("users_attachments", "Identifier_GUID", "Identifier_GUID", "users"))
                dataRelationsX.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "users"))

            Case TheObjectType.WorkOrder

                dataRelationsX.Add(New DataQuery.DataRelation("work_orders_assets", "Identifier_GUID", "Identifier_GUID", "work_orders"))
                dataRelationsX.Add(New DataQuery.DataRelation("work_orders_notes", "Identifier_GUID", "Identifier_GUID", "work_orders"))
                dataRelationsX.Add(New DataQuery.DataRelation("work_orders_technicians", "Identifier_GUID", "Identifier_GUID", "work_orders"))
                dataRelationsX.Add(New DataQuery.DataRelation("work_orders_fields_data", "Identifier_GUID", "Identifier_GUID", "work_orders"))
                dataRelationsX.Add(New DataQuery.DataRelation("work_orders_attachments", "Identifier_GUID", "Identifier_GUID", "work_orders"))
                dataRelationsX.Add(New DataQuery.DataRelation("work_orders_correspondence", "Identifier_GUID", "Identifier_GUID", "work_orders"))
                dataRelationsX.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "work_orders"))

            Case TheObjectType.Asset

                dataRelationsX.Add(New DataQuery.DataRelation("assets_logical_drives", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("assets_processors", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("assets_printers", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("assets_adapters", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("assets_software", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("assets_fields_data", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("assets_attachments", "Identifier_GUID", "Identifier_GUID", "assets"))
                dataRelationsX.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "assets"))

            Case TheObjectType.KnowledgeBase

                dataRelationsX.Add(New DataQuery.DataRelation("knowledge_base_faqs", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
                dataRelationsX.Add(New DataQuery.DataRelation("knowledge_base_fields_data", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
                dataRelationsX.Add(New DataQuery.DataRelation("knowledge_base_attachments", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))
                dataRelationsX.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "knowledge_base"))

            Case TheObjectType.Company

                dataRelationsX.Add(New DataQuery.DataRelation("companies_fields_data", "Identifier_GUID", "Identifier_GUID", "companies"))
                dataRelationsX.Add(New DataQuery.DataRelation("companies_attachments", "Identifier_GUID", "Identifier_GUID", "companies"))
                dataRelationsX.Add(New DataQuery.DataRelation("related_items", "Identifier_GUID", "Identifier_GUID", "companies"))

            Case TheObjectType.Bulletin

                dataRelationsX.Add(New DataQuery.DataRelation("bulletins_users", "Identifier_GUID", "Identifier_GUID", "bulletins"))

            Case TheObjectType.Product

                dataRelationsX.Add(New DataQuery.DataRelation("products_vendors", "Identifier_GUID", "Identifier_GUID", "products"))

        End Select

        Return dataRelationsX.ToArray(GetType(DataQuery.DataRelation))

    End Function

    Public Shared Function GenerateRelationDataType(ByVal RelationName As String) As Object
        '---------------------------------------------------------------
        'PURPOSE: To return an instance of a relation data type based
        '   on the relation name. For instance, when we pass in 
        '   "work_orders_notes" as the relation name the emthod will
        '   return a WorkOrderNoteCollection.
        '
        'PARAMTERS: RelationName (String) - Name of the data relation
        '---------------------------------------------------------------
        Select Case RelationName
            Case "related_items" : Return New RelatedItemCollection
            Case "work_orders_assets" : Return New WorkOrderAssetCollection
            Case "work_orders_notes" : Return New WorkOrderNoteCollection
            Case "work_orders_technicians" : Return New WorkOrderTechnicianCollection
            Case "work_orders_fields_data" : Return New UserDefinedFieldCollection
            Case "work_orders_attachments" : Return New AttachmentCollection
            Case "work_orders_correspondence" : Return New CorrespondenceCollection
            Case "users_notes" : Return New UserNotesCollection
            Case "users_fields_data" : Return New UserDefinedFieldCollection
            Case "users_attachments" : Return New AttachmentCollection
            Case "knowledge_base_faqs" : Return New KnowledgeBaseFaqCollection
            Case "knowledge_base_fields_data" : Return New UserDefinedFieldCollection
            Case "knowledge_base_attachments" : Return New AttachmentCollection
            Case "assets_logical_drives" : Return New AssetLogicalDriveCollection
            Case "assets_processors" : Return New AssetProcessorCollection
            Case "assets_printers" : Return New AssetPrinterCollection
            Case "assets_adapters" : Return New AssetNetworkAdapterCollection
            Case "assets_software" : Return New AssetSoftwareCollection
            Case "assets_fields_data" : Return New UserDefinedFieldCollection
            Case "assets_attachments" : Return New AttachmentCollection
            Case "companies_fields_data" : Return New UserDefinedFieldCollection
            Case "companies_attachments" : Return New AttachmentCollection
            Case "bulletins_users" : Return New BulletinUserCollection
            Case "products_vendors" : Return New ProductVendorCollection
            Case "objects_fields_data" : Return New UserDefinedFieldCollection
            Case "objects_attachments" : Return New AttachmentCollection
            Case Else : Return New ObjectBaseCollection
        End Select
    End Function

#End Region

End Class
End Namespace
