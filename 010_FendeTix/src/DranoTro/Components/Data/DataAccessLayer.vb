' Wraps one provider-neutral database connection and transaction, and builds the SQL commands,
' parameter lists and schema statements that the data layer runs against it. Commands come from
' ProviderFactory for the chosen provider and are bound to the shared Connection and
' ConnectionTransaction properties. Database_ConnectionOpen and Transaction_START therefore have
' to run before queries execute, and Transaction_COMMIT and Database_ConnectionClose end the work.
' Record methods turn Field arrays into INSERT and UPDATE text, with placeholders from
' GenerateParameterSymbol and matching parameters from GetParametersFromFields, while criteria
' strings are parsed into parameters by GenerateParametersFromSQL. Read methods fill DataSets or
' turn reader rows into ObjectBase collections, and the schema methods create and alter tables
' from FieldDefinition grids.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Windows.Forms
Imports FendeTix.DranoTro.Components.Data.Factories
Imports FendeTix.DranoTro.Components.Fields
Imports FendeTix.DranoTro.Components.Session
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.Helpers

Namespace DranoTro.Components.Data
''' <summary>
''' Each instance owns its own connection and transaction. Most failures are logged or swallowed, so
''' callers see Nothing, -1, 0 or False rather than an exception.
''' </summary>
Public Class DataAccessLayer
#Region " Variables "

    ''' <summary>
    ''' The provider defaults to ODBC. Nothing is opened here: the connection is created later by
    ''' Database_ConnectionOpen from ConnectionString.
    ''' </summary>
    Public Sub New(ByVal ConnectionString As String, Optional ByVal Provider As DbProvider = DbProvider.ODBC)
        Me.ConnectionString = ConnectionString
        Me.ConnectionProvider = Provider
    End Sub

    Private varConnectionGUID As String
    ''' <summary>
    ''' Gets and sets the Connection GUID.
    ''' </summary>
    ''' <value>The connection GUID.</value>
    ''' <returns>The connection GUID.</returns>
    ''' <remarks></remarks>
    Public Property ConnectionGUID() As String
        Get
            Return varConnectionGUID
        End Get
        Set(ByVal value As String)
            varConnectionGUID = value
        End Set
    End Property

    Private varConnectionProvider As DbProvider
    Public Property ConnectionProvider() As DbProvider
        Get
            Return varConnectionProvider
        End Get
        Set(ByVal value As DbProvider)
            varConnectionProvider = value
        End Set
    End Property

    Private varConnectionString As String
    Public Property ConnectionString() As String
        Get
            Return varConnectionString
        End Get
        Set(ByVal value As String)
            varConnectionString = value
        End Set
    End Property

    ''' <summary>
    ''' Typed as Object so the same field can hold any provider's connection; State, Open and Close
    ''' are resolved by late binding at run time.
    ''' </summary>
    Private varConnection As Object
    Public Property Connection() As Object
        Get
            Return varConnection
        End Get
        Set(ByVal value As Object)
            varConnection = value
        End Set
    End Property

    ''' <summary>
    ''' Attached to every command built in this class, so all work between Transaction_START and
    ''' Transaction_COMMIT runs inside this one transaction.
    ''' </summary>
    Private varConnectionTransaction As IDbTransaction
    Public Property ConnectionTransaction() As IDbTransaction
        Get
            Return varConnectionTransaction
        End Get
        Set(ByVal value As IDbTransaction)
            varConnectionTransaction = value
        End Set
    End Property

    Private varConnectionDatabaseType As DbType = DbType.Access
    Public Property ConnectionDatabaseType() As DbType
        Get
            Return varConnectionDatabaseType
        End Get
        Set(ByVal value As DbType)
            varConnectionDatabaseType = value
        End Set
    End Property

    Private varCommandTimeOut As Integer = 1
    Public Property CommandTimeOut() As Integer
        Get
            Return varCommandTimeOut
        End Get
        Set(ByVal value As Integer)
            varCommandTimeOut = value
        End Set
    End Property

#End Region

#Region " Database Connection & Transaction Handling "

    ''' <summary>
    ''' Closes the connection but keeps the object, unlike Database_ConnectionClose, so a later
    ''' Database_ConnectionOpen reopens the same instance.
    ''' </summary>
    Public Sub Close()
        If Connection IsNot Nothing Then
            Connection.Close()
        End If
    End Sub

#End Region

#Region " Execute SQL "

    ''' <summary>
    ''' Executes the SelectCommand for each TableName in TableNames and adds the 
    ''' resulting DataTables to the DataSet  which is returned.
    ''' </summary>
    ''' <param name="TableNames">The table names.</param>
    ''' <param name="Criteria">The criteria.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteDataSet(ByVal TableNames() As String, ByVal CommandType As CommandType, Optional ByVal Criteria As String = "WHERE ID='51'") As DataSet
        ' Each table name becomes SELECT * FROM name followed by Criteria, so Criteria must carry
        ' its own WHERE keyword, and an empty Criteria selects every row. On any exception the
        ' error is logged and the function ends without a Return, so the caller receives Nothing.
        Try

            Dim da As IDbDataAdapter = ProviderFactory.GenerateAdapter(ConnectionProvider)
            Dim ds As New DataSet("DataSet")
            Dim cmd As IDbCommand
            Dim sTableName As String

            For Each sTableName In TableNames

                cmd = ProviderFactory.GenerateCommand(ConnectionProvider)
                cmd.Connection = Connection
                cmd.CommandText = "SELECT * FROM " & sTableName & " " & Criteria
                cmd.CommandType = CommandType
                cmd.Transaction = ConnectionTransaction

                da.SelectCommand = cmd
                ' Fill places each result in a table called Table. Renaming it at once lets the
                ' next Fill create a fresh Table instead of adding rows to the previous one. For
                ' example, the names assets and work_orders yield two tables with those names in
                ' one DataSet.
                da.Fill(ds)

                ds.Tables("Table").TableName = sTableName

            Next

            Return ds

        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
        End Try

    End Function

    ''' <summary>
    ''' Gets the resultset usin the SelectCommand created using the SQL and Parameters specified.
    ''' </summary>
    ''' <param name="SQL">The SQL command.</param>
    ''' <param name="CommandType">Type of the command.</param>
    ''' <param name="Parameters">The parameters.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteDataSet(ByVal SQL As String, _
        ByVal CommandType As CommandType, _
        Optional ByVal Parameters() As IDbDataParameter = Nothing) As DataSet
        Try

            Dim da As IDbDataAdapter = ProviderFactory.GenerateAdapter(ConnectionProvider)
            Dim cmd As IDbCommand
            Dim ds As New DataSet("DataSet")

            ' The factory builds the command as Text with the parameters attached. CommandType is
            ' then replaced by the caller's value, so a stored procedure name can be passed as
            ' SQL. The single result lands in a table named Table.
            cmd = ProviderFactory.GenerateCommand(SQL, System.Data.CommandType.Text, Parameters, ConnectionProvider)
            cmd.Connection = Connection
            cmd.CommandText = SQL
            cmd.CommandType = CommandType
            cmd.Transaction = ConnectionTransaction

            da.SelectCommand = cmd
            da.Fill(ds)

            Return ds

        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
        End Try
    End Function

    ''' <summary>
    ''' Retrieves an ArrayList containing DatabaseTable objects populated with the DatabaseRecord objects that match the criteria defined in DataQuery [].
    ''' </summary>
    ''' <param name="DataQueries">The data queries.</param>
    ''' <param name="DataRelations">The data relations.</param>
    ''' <remarks>This function is used by the DataMapper to retrieve data from the database.</remarks>
    Public Function ExecuteDataReaderObjectBaseCollection(ByVal DefaultTableName As String, ByVal DataQueries() As DataQuery, ByVal DataRelations() As DataQuery.DataRelation) As ObjectBaseCollection
        ' Rows from queries whose TableName equals DefaultTableName become the primary records.
        ' Rows from every other query are grouped by table name into side tables that only feed
        ' the relations. Any failure, including a query whose reader comes back as Nothing, is
        ' logged and the function returns Nothing.
        Dim dtTable As DatabaseTable
        Try

            dtTable = New DatabaseTable(Nothing)
            dtTable.TableName = DefaultTableName

            '# Create a list of tables (alternative to a dataset)
            Dim objTabels As New ArrayList

            For Each dq As DataQuery In DataQueries
                Dim rdrData As IDataReader = ExecuteDataReader(dq.FormattedQueryStatement, dq.Parameters)

                ' Each row is copied into a DatabaseRecord keyed by column name before the reader
                ' advances, because the reader only exposes the current row.
                While rdrData.Read
                    Dim dtRecord As New DatabaseRecord
                    dtRecord.TableName = dq.TableName
                    Dim arrRecord(rdrData.FieldCount) As Object

                    For i As Integer = 0 To rdrData.FieldCount - 1
                        dtRecord.Add(rdrData.GetName(i), rdrData(i))
                    Next

                    If dq.TableName = DefaultTableName Then
                        dtTable.Records.Add(dtRecord)
                    Else
                        '# Check to see if the table already exists in the table list
                        Dim boolTableExists As Boolean = False
                        Dim objTmpTable As DatabaseTable
                        ' Linear search of the side tables. The first row of a new table name
                        ' creates that table and later rows append to it, so rows keep the
                        ' reader's order within each table.
                        For Each objTmpTable In objTabels
                            If objTmpTable.TableName = dq.TableName Then
                                '# Add Record to Table
                                objTmpTable.Records.Add(dtRecord)
                                boolTableExists = True
                                Exit For
                            End If
                        Next

                        '# Else, create a new table and populate with one record.
                        If boolTableExists = False Then
                            Dim newTable As New DatabaseTable(Nothing)
                            newTable.TableName = dq.TableName
                            newTable.Records.Add(dtRecord)
                            objTabels.Add(newTable)
                        End If
                    End If

                End While

                ' The reader is closed before the next query, because the next ExecuteDataReader
                ' call uses the same connection and transaction.
                rdrData.Close()
            Next

            '# Create the collection that is going to hold the now populated ObjectBase objects.
            Dim objCollection As New ObjectBaseCollection

            '# Iterate through the DatabaseTable objects to construct the ObjectBase objects
            '# along with the relationship data.
            For Each dbRecord As DatabaseRecord In dtTable.Records

                '# Create a new instance of ObjectBase and add to collection
                Dim objObjectBase As ObjectBase = ObjectBase.Load(dbRecord)

                '# Attach relational data
                If Not DataRelations Is Nothing Then
                    ' Relations are resolved per primary record. For each relation, the side table
                    ' whose name equals RelationName is scanned; ParentTable is not used here.
                    If DataRelations.Count > 0 Then

                        '# Iterate the primary records and build the collection of
                        '# relations as specified in the Connection.
                        For Each dr As DataQuery.DataRelation In DataRelations
                            '# Since the data is in tables we need to find the table
                            '# that the relation comes from.
                            For Each t As DatabaseTable In objTabels
                                If t.TableName = dr.RelationName Then
                                    '# This is the table we want, now compare the parent/child columns and link up.
                                    Dim objRelation As Object
                                    objRelation = DataManagement.GenerateRelationDataType(dr.RelationName)
                                    For Each dbRecord2 As DatabaseRecord In t.Records
                                        ' Values are compared as strings through FormatDbNull, so
                                        ' a parent Identifier of 7 matches a child value of "7".
                                        ' Two DBNull values both become "" and also match. Each
                                        ' match is loaded into the collection returned by
                                        ' DataManagement.GenerateRelationDataType.
                                        If FormatDbNull(dbRecord(dr.ParentColumnName).Value) = FormatDbNull(dbRecord2(dr.ChildColumnName).Value) Then
                                            objRelation.Add(ObjectBase.Load(dbRecord2))
                                        End If
                                    Next
                                    ' The collection, possibly empty, is stored in the primary
                                    ' object's field whose reference name equals RelationName.
                                    objObjectBase.GetFieldByReference(dr.RelationName).Field_Value = objRelation
                                End If
                            Next
                        Next

                    End If
                End If

                objCollection.Add(objObjectBase)

            Next

            Return objCollection

        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
        End Try
    End Function

    ''' <summary>
    ''' Normalises a value for string comparison. DBNull becomes an empty string, anything else is
    ''' converted with CType, and a value that cannot be converted also becomes an empty string.
    ''' Example: Integer 42 gives "42".
    ''' </summary>
    Public Function FormatDbNull(ByVal Value As Object) As String
        Try
            If Value Is DBNull.Value Then
                Return ""
            Else
                Return CType(Value, String)
            End If
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Retrieves a DataSet containing DataTables populated with the records that match the criteria defined in DataQuery [].
    ''' </summary>
    ''' <param name="DataQueries">The data queries.</param>
    ''' <param name="DataRelations">The data relations.</param>
    ''' <remarks>This function is used by the DataMapper to retrieve data from the database.</remarks>
    Public Function ExecuteDataSet(ByVal DataQueries() As DataQuery, ByVal DataRelations() As DataQuery.DataRelation) As DataSet
        ' Uses DataManagement.DataProvider, not this instance's ConnectionProvider, for both the
        ' adapter and the commands, so it must agree with the type of Connection. The adapter is
        ' disposed in the Finally block on every path.
        Dim da As IDbDataAdapter = ProviderFactory.GenerateAdapter(DataManagement.DataProvider)
        Try

            Dim ds As DataSet
            Dim cmd As IDbCommand
            Dim oRelation As DataQuery.DataRelation

            Try

                ds = New DataSet("DataSet")

                For Each dq As DataQuery In DataQueries

                    cmd = ProviderFactory.GenerateCommand(dq.FormattedQueryStatement, _
                        System.Data.CommandType.Text, _
                        dq.Parameters, _
                    DataManagement.DataProvider)

                    cmd.Connection = Connection
                    cmd.CommandText = dq.FormattedQueryStatement
                    cmd.CommandType = System.Data.CommandType.Text
                    cmd.Transaction = ConnectionTransaction

                    da.SelectCommand = cmd
                    da.Fill(ds)

                    ' Renamed straight after Fill, as in the table-name overload, so each query's
                    ' rows end up in a table named after dq.TableName.
                    ds.Tables("Table").TableName = dq.TableName

                Next

                '# Open the relations defined in the MySQL_Query
                Try

                    ' The parent column comes from ParentTable and the child column from the table
                    ' named RelationName. Constraints are not created (the last argument is
                    ' False), so child rows without a parent are allowed. A relation that names an
                    ' absent table or column throws; that error is logged here and the DataSet is
                    ' still returned with its tables.
                    If DataRelations IsNot Nothing Then
                        For Each oRelation In DataRelations
                            If Not oRelation Is Nothing Then
                                ds.Relations.Add(New DataRelation( _
                                    oRelation.RelationName, _
                                    ds.Tables(oRelation.ParentTable).Columns(oRelation.ParentColumnName), _
                                    ds.Tables(oRelation.RelationName).Columns(oRelation.ChildColumnName), _
                                False))
                            End If
                        Next
                    End If

                Catch ex As Exception
                    dtFunctions.GenerateSystemLogEntry(ex)
                End Try

                Return ds

            Catch ex As Exception
                dtFunctions.GenerateSystemLogEntry(ex)
                Return Nothing
            End Try

        Finally
            DisposeDataAdapter(da)
            da = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Relations are cleared before the tables they join, then the DataSet itself is disposed;
    ''' Nothing is ignored.
    ''' </summary>
    Public Shared Sub DisposeDataSet(ByVal DataSet As DataSet)
        If Not DataSet Is Nothing Then
            DataSet.Relations.Clear()
            DataSet.Tables.Clear()
            DataSet.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Only the Odbc, OleDb and SqlClient adapters are recognised. Any other adapter type, and
    ''' Nothing, pass through without being disposed.
    ''' </summary>
    Public Shared Sub DisposeDataAdapter(ByVal DataAdapter As IDataAdapter)
        If Not DataAdapter Is Nothing Then
            If TypeOf DataAdapter Is OdbcDataAdapter Then
                CType(DataAdapter, OdbcDataAdapter).Dispose()
            ElseIf TypeOf DataAdapter Is OleDbDataAdapter Then
                CType(DataAdapter, OleDbDataAdapter).Dispose()
            ElseIf TypeOf DataAdapter Is SqlClient.SqlDataAdapter Then
                CType(DataAdapter, SqlClient.SqlDataAdapter).Dispose()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the row count from ExecuteNonQuery, or -1 after logging the error message together
    ''' with the SQL text. The result is typed Object, so callers compare it numerically through
    ''' late binding.
    ''' </summary>
    Public Function ExecuteCommand(ByVal SQL As String, _
                                   Optional ByVal CommandType As CommandType = CommandType.Text, _
                                   Optional ByVal Parameters() As IDbDataParameter = Nothing) As Object
        Try
            Dim cmd As IDbCommand
            cmd = ProviderFactory.GenerateCommand(SQL, CommandType, Parameters, ConnectionProvider)
            cmd.Connection = Connection
            cmd.Transaction = ConnectionTransaction

            Return cmd.ExecuteNonQuery
        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex.Message, "", SQL & " " & vbCrLf, False)
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Same as ExecuteCommand, but failures return -1 with no log entry. The schema methods use it
    ''' for CREATE and ALTER statements, where an existing table or column makes the statement fail
    ''' quietly.
    ''' </summary>
    Public Function ExecuteCommand_NoErrorLogEntry(ByVal SQL As String, _
                                    Optional ByVal CommandType As CommandType = CommandType.Text, _
                                    Optional ByVal Parameters() As IDbDataParameter = Nothing) As Object
        Try
            Dim cmd As IDbCommand
            cmd = ProviderFactory.GenerateCommand(SQL, CommandType, Parameters, ConnectionProvider)
            cmd.Connection = Connection
            cmd.Transaction = ConnectionTransaction

            Return cmd.ExecuteNonQuery
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it. On failure the error is logged and
    ''' Nothing is returned, so callers need to check before calling Read.
    ''' </summary>
    Public Function ExecuteDataReader(ByVal SQL As String, Optional ByVal Parameters() As IDbDataParameter = Nothing) As IDataReader
        Try
            Dim cmd As IDbCommand
            cmd = ProviderFactory.GenerateCommand(SQL, CommandType.Text, Parameters, ConnectionProvider)

            cmd.Transaction = ConnectionTransaction
            cmd.Connection = Connection
            Return cmd.ExecuteReader
        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Builds the command from the query's formatted statement and parameters. The Catch has no
    ''' Return, so a failure also yields Nothing after logging.
    ''' </summary>
    Public Function ExecuteDataReader(ByVal DataQuery As DataQuery) As IDataReader
        Try
            Dim cmd As IDbCommand
            cmd = ProviderFactory.GenerateCommand(DataQuery.FormattedQueryStatement, CommandType.Text, DataQuery.Parameters, ConnectionProvider)
            cmd.Transaction = ConnectionTransaction
            cmd.Connection = Connection
            Return cmd.ExecuteReader
        Catch ex As Exception
            dtFunctions.GenerateSystemLogEntry(ex)
        End Try
    End Function

#End Region

#Region "   Database "

    ''' <summary>
    ''' Tests the connection.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Database_TestConnection(ByVal ShowError As Boolean) As TheRequestResponse
        ' An open connection is closed and discarded first, so the test performs a real open. A
        ' successful Transaction_START is then taken as proof that the connection works; the
        ' result of Database_ConnectionOpen itself is not used. The Finally block commits and
        ' closes on every path, including Exit Try.
        Dim Response As TheRequestResponse = TheRequestResponse.Connection_Failed
        Try

            '# Close Connection if Open
            If Not Connection Is Nothing Then
                If Connection.State = ConnectionState.Open Then
                    Database_ConnectionClose()
                End If
            End If

            '# Open the Database Connection
            Database_ConnectionOpen(ShowError)

            '# Run Valid Test
            '# Test to see if tables exist before proceeding
            If Me.Transaction_START = TheRequestResponse.True Then
                Response = TheRequestResponse.True
            Else
                Response = TheRequestResponse.Connection_Failed
                Exit Try
            End If

        Catch ex As Exception
            Dim HelpText As String = ""
            ' A message mentioning dranotro adds a hint to run the Database Setup Wizard. This
            ' message box is shown whatever ShowError is.
            If ex.Message.Contains("dranotro") Then
                HelpText = "If you have not already created the database, you will need to run the Database Setup Wizard."
            End If
            MessageBox.Show(ex.Message & ControlChars.NewLine & ControlChars.NewLine & HelpText, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Response = TheRequestResponse.Connection_Failed
        Finally
            '# Close the database connection
            Transaction_COMMIT()
            Database_ConnectionClose()
        End Try
        Return Response
    End Function


    ''' <summary>
    ''' Opens the database connection.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Database_ConnectionOpen(ByVal ShowError As Boolean) As Object
        ' Reuses the stored connection when one exists, opening it only if it is not already open.
        ' Otherwise it creates one from ConnectionProvider and ConnectionString and keeps it for
        ' later calls. It returns a Boolean boxed in Object, True only when State ends as Open. On
        ' failure the error is always logged, and it is shown in a message box only when ShowError
        ' is True.
        Try

            '# If already connected, just open the connection.
            '# If not, then generate a connection and store to variable for re-use
            If Not Connection Is Nothing Then
                If Connection.State <> ConnectionState.Open Then
                    '# Open the connection if it is not already open.
                    Connection.Open()
                End If
            Else
                '# Generate a new connection using the connection settings.
                Connection = ProviderFactory.GenerateConnection(ConnectionProvider, ConnectionString)
                Connection.Open()

            End If

            '# Return True if the connection was successful
            If Connection.State <> ConnectionState.Open Then
                Return False
            End If

            Return True
        Catch ex As Exception
            If ShowError Then
                MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            dtFunctions.GenerateSystemLogEntry(ex.Message, ex.Source, ex.StackTrace, True)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The connection is set to Nothing only when it was not already closed, so the next
    ''' Database_ConnectionOpen creates a fresh one from the factory. A connection that is already
    ''' closed is kept and reopened instead.
    ''' </summary>
    Public Sub Database_ConnectionClose()
        If Not Connection Is Nothing Then
            If Connection.State <> ConnectionState.Closed Then
                Connection.Close()
                Connection = Nothing
            End If
        End If
    End Sub

#End Region

#Region "   Transaction "

    ''' <summary>
    ''' Starts a new transaction.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Transaction_START() As TheRequestResponse
        ' Begins a ReadCommitted transaction on the current connection and stores it for every
        ' later command. Any exception from the factory is reported as Connection_Failed rather
        ' than thrown.
        Try
            ConnectionTransaction = ProviderFactory.GenerateTransaction(Connection, IsolationLevel.ReadCommitted)
            Return TheRequestResponse.True
        Catch ex As Exception
            Return TheRequestResponse.Connection_Failed
        End Try
    End Function

    ''' <summary>
    ''' Commits the transaction.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Transaction_COMMIT()
        ' Errors are swallowed, so a call with no transaction started, or after the connection has
        ' closed, has no visible effect.
        Try
            ConnectionTransaction.Commit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Used to Prepair the data access layer for use.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub PrepairDataAccessLayerX()
        ' Readies the instance in three steps: start a transaction when no connection exists, open
        ' the connection if it is not open, then create a transaction if none is stored. The
        ' second step reads Connection directly, so Connection must not be Nothing by then.
        If Connection Is Nothing Then
            Transaction_START()
        End If
        If Connection.State <> ConnectionState.Open Then
            Connection.Open()
        End If
        If ConnectionTransaction Is Nothing Then
            ConnectionTransaction = ProviderFactory.GenerateTransaction(Connection, IsolationLevel.ReadCommitted)
        End If
    End Sub

#End Region

#Region "   Table and Column Management "

    ''' <summary>
    ''' Splits the grid by table name, then creates each table in its own transaction; in
    ''' UpgradeDatabaseStructure mode it also adds every database column. Errors for one table are
    ''' swallowed, so one failing table does not stop the others. Afterwards each string in
    ''' FieldParameters is executed as a SQL statement in one more transaction. A Nothing grid
    ''' returns -1.
    ''' </summary>
    Public Function Database_CreateTable(ByVal FieldDefinitionGrid As FieldDefinitionGrid, ByVal Mode As DatabaseManagement.ManagementMode)
        '# Group together FieldDefinitions.
        Dim GroupedFieldDefinitionGrids As Hashtable = Data_GenerateFieldDefinitionGridHash(FieldDefinitionGrid)

        If FieldDefinitionGrid Is Nothing = False Then

            ' Tables are processed in Hashtable key order, which need not match the order in which
            ' the definitions appeared in the grid.
            For Each FieldDefinitionGridKey As String In GroupedFieldDefinitionGrids.Keys

                '# Create a FieldDefinition Array From Grid using the Sequence / Position property.
                Dim aFieldDefinitions() As FieldDefinition
                Me.Transaction_START()

                Try
                    '# Generate Database Tables
                    Dim FieldDefinitionGridToImport As FieldDefinitionGrid
                    FieldDefinitionGridToImport = CType(GroupedFieldDefinitionGrids(FieldDefinitionGridKey), FieldDefinitionGrid)

                    ' ReDim Preserve to each definition's IndexOf puts it at its position in the
                    ' table's list, so the array follows grid order. For example, definitions at
                    ' indexes 0, 1 and 2 give an array of length 3 in that order.
                    For Each FieldDefinition As FieldDefinition In FieldDefinitionGridToImport.FieldDefinitions
                        '# Resize the array to accomodate this field.
                        ReDim Preserve aFieldDefinitions( _
                            FieldDefinitionGridToImport. _
                             FieldDefinitions.IndexOf(FieldDefinition) _
                             )
                        '# Add the FieldDefinition to the array.
                        aFieldDefinitions( _
                            FieldDefinitionGridToImport.FieldDefinitions _
                            .IndexOf(FieldDefinition)) = FieldDefinition
                    Next

                    '# Call the routine.
                    Database_CreateTable(FieldDefinitionGridKey, aFieldDefinitions)

                    ' When the table already exists, CREATE TABLE fails without a log entry. ALTER
                    ' TABLE then adds each column, and columns already present fail in the same
                    ' quiet way.
                    If Mode = DatabaseManagement.ManagementMode.UpgradeDatabaseStructure Then
                        '# Add new fields.
                        Database_UpgradeTable(FieldDefinitionGridKey, aFieldDefinitions)
                    End If

                Catch ex As Exception

                End Try

                Me.Transaction_COMMIT()
            Next

            '# Create table configuration entries.
            Me.Transaction_START()
            If FieldDefinitionGrid.FieldParameters Is Nothing = False Then
                Try
                    ' Each configuration entry runs as its own command with no log on failure. An
                    ' exception raised by the loop itself ends the remaining entries.
                    For Each ConfigurationEntry As String In FieldDefinitionGrid.FieldParameters
                        Me.ExecuteCommand_NoErrorLogEntry(ConfigurationEntry)
                    Next
                Catch ex As Exception

                End Try
            End If
            Me.Transaction_COMMIT()

        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Database_s the create table.
    ''' </summary>
    ''' <param name="TableName">Name of the table.</param>
    ''' <param name="FieldDefinitions">The field definitions.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Database_CreateTable(ByVal TableName As String, _
        ByVal FieldDefinitions() As FieldDefinition)
        ' Builds the column list only from definitions marked as database columns, with a comma
        ' before every column but the first. Example for SqlServer: Name (Text, width 40, primary
        ' key) and Notes (Description) give CREATE TABLE t (Name VARCHAR(40) PRIMARY KEY, Notes
        ' TEXT). Returns the command's row count, or -1.
        Dim strColumns As String
        For Each fd As FieldDefinition In FieldDefinitions
            If fd.Field_IsDatabaseColumn = True Then
                '# Make sure that the first column doesn't have a preceding comma.
                If strColumns <> "" Then
                    strColumns &= ", "
                End If
                '# Add Column to table
                strColumns &= fd.Field_ReferenceName & " " & GetDataTypeString(fd)

                If fd.Field_IsPrimaryKey = True Then
                    strColumns &= " PRIMARY KEY"
                End If
            End If
        Next

        '# Create the Table
        Return ExecuteCommand_NoErrorLogEntry("CREATE TABLE " & TableName & " (" & strColumns & ")")
    End Function

    ''' <summary>
    ''' Database_s the update table.
    ''' </summary>
    ''' <param name="TableName">Name of the table.</param>
    ''' <param name="FieldDefinitions">The field definitions.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Database_UpgradeTable(ByVal TableName As String, _
        ByVal FieldDefinitions() As FieldDefinition) As Boolean
        ' Tries every database column in the list as a new column. Each ALTER TABLE runs
        ' separately, so columns that already exist fail one by one without stopping the rest.
        Try
            '# Check for new fields
            For Each FieldDefinition As FieldDefinition In FieldDefinitions
                If FieldDefinition.Field_IsDatabaseColumn = True Then
                    Database_CreateColumn(TableName, FieldDefinition)
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
    End Function


    ''' <summary>
    ''' Create a new column in database_s the table.
    ''' </summary>
    ''' <param name="TableName">Name of the table.</param>
    ''' <param name="FieldDefinition">The field definition.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Database_CreateColumn(ByVal TableName As String, _
        ByVal FieldDefinition As FieldDefinition) As Boolean
        ' Success means the ALTER TABLE reported exactly 0 rows affected; a failed command returns
        ' -1 and gives False. Example: Notes of type Description on OLEDB runs ALTER TABLE t ADD
        ' Notes MEMO.
        Try
            '# Create the Column
            Dim DataType As String
            DataType = FieldDefinition.Field_ReferenceName & " " & GetDataTypeString(FieldDefinition)
            If ExecuteCommand_NoErrorLogEntry("ALTER TABLE " & TableName & " ADD " & DataType) = 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Database_RemoveColumn(ByVal TableName As String, _
        ByVal FieldDefinition As FieldDefinition) As Boolean
        ' Same success rule as Database_CreateColumn: True only when the DROP reports 0 rows,
        ' False for -1 or an exception.
        Try
            '# Drop the Column
            If ExecuteCommand_NoErrorLogEntry("ALTER TABLE " & TableName & " DROP " & FieldDefinition.Field_ReferenceName) = 0 Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function Database_RenameColumn(ByVal TableName As String, ByVal PreviousReferenceName As String, _
        ByVal FieldDefinition As FieldDefinition) As Boolean
        ' Uses the logging ExecuteCommand, so a failed rename is written to the system log, unlike
        ' add and drop.
        Try
            If ExecuteCommand("ALTER TABLE " & TableName & " RENAME COLUMN " & PreviousReferenceName & " TO " & FieldDefinition.Field_ReferenceName) = 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Retrieves a String that can be used in the CREATE TABLE command.
    ''' </summary>
    ''' <param name="FieldDefinition">The field definition.</param>
    ''' <returns></returns>
    ''' <remarks>Conversions must be made between database providers.</remarks>
    Public Function GetDataTypeString(ByVal FieldDefinition As FieldDefinition) As String
        ' Maps the field's data type to column SQL for the current provider. Description becomes a
        ' long text type, Number a FLOAT, Image a binary type, and dates are stored as text.
        ' Currency is FLOAT under ODBC but VARCHAR(20) for the others. Other types use the field's
        ' character width: width 30 gives CHAR(30) under ODBC and VARCHAR(30) elsewhere. A
        ' provider outside the four cases returns Nothing.
        Select Case ConnectionProvider
            Case DbProvider.ODBC
                If FieldDefinition.Field_DataType = Field.DataTypeEnum.Description Then
                    Return "TEXT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Number Then
                    Return "FLOAT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Currency Then
                    Return "FLOAT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Image Then
                    Return "IMAGE"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Date_Time Then
                    Return "CHAR(50)"
                Else
                    Return "CHAR(" & FieldDefinition.Field_CharacterWidth & ")"
                End If
            Case DbProvider.OLEDB
                If FieldDefinition.Field_DataType = Field.DataTypeEnum.Description Then
                    Return "MEMO"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Number Then
                    Return "FLOAT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Currency Then
                    Return "VARCHAR(20)"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Image Then
                    Return "IMAGE"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Date_Time Then
                    Return "VARCHAR(50)"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Text Then
                    Return "VARCHAR(" & FieldDefinition.Field_CharacterWidth & ")"
                Else
                    Return "VARCHAR(" & FieldDefinition.Field_CharacterWidth & ")"
                End If
            Case DbProvider.SqlServer
                If FieldDefinition.Field_DataType = Field.DataTypeEnum.Description Then
                    Return "TEXT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Number Then
                    Return "FLOAT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Currency Then
                    Return "VARCHAR(20)"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Image Then
                    Return "IMAGE"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Date_Time Then
                    Return "VARCHAR(50)"
                Else
                    Return "VARCHAR(" & FieldDefinition.Field_CharacterWidth & ")"
                End If
            Case DbProvider.MySql
                If FieldDefinition.Field_DataType = Field.DataTypeEnum.Description Then
                    Return "LONGTEXT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Number Then
                    Return "FLOAT"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Currency Then
                    Return "VARCHAR(20)"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Image Then
                    Return "LONGBLOB"
                ElseIf FieldDefinition.Field_DataType = Field.DataTypeEnum.Date_Time Then
                    Return "VARCHAR(50)"
                Else
                    Return "VARCHAR(" & FieldDefinition.Field_CharacterWidth & ")"
                End If
        End Select
    End Function

#End Region

#Region "   DataBase Parameter Formatting "
    ''' <summary>
    ''' Gets the formatted parameter string.
    ''' </summary>
    ''' <param name="Fields">The fields.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFormattedParameterString(ByVal Fields() As Field) As String
        ' Builds the column half and the value half of an INSERT in the same order, so the
        ' placeholders line up with the parameters from GetParametersFromFields. Example with
        ' SqlServer fields Name and Age: (Name, Age) VALUES(@Name, @Age). Under ODBC the value
        ' half is VALUES(?, ?).
        Dim ColumnsField As String
        Dim ColumnsValue As String
        Dim y As Integer = 0
        For i As Integer = y To Fields.Length - 1
            If i <> 0 Then
                ColumnsField &= ", "
                ColumnsValue &= ", "
            End If
            ColumnsField &= Fields(i).Field_ReferenceName
            ColumnsValue &= GenerateParameterSymbol(Fields(i))
        Next
        Return "(" & ColumnsField & ") VALUES(" & ColumnsValue & ")"
    End Function

    ''' <summary>
    ''' Same layout as the Field overload, using each DataColumn's name both as the column and for
    ''' its placeholder.
    ''' </summary>
    Public Function GetFormattedParameterString(ByVal Columns As DataColumnCollection) As String
        Dim ColumnsField As String
        Dim ColumnsValue As String
        Dim y As Integer = 0
        For i As Integer = y To Columns.Count - 1
            If i <> 0 Then
                ColumnsField &= ", "
                ColumnsValue &= ", "
            End If
            ColumnsField &= Columns(i).ColumnName
            ColumnsValue &= GenerateParameterSymbol(Columns(i).ColumnName)
        Next
        Return "(" & ColumnsField & ") VALUES(" & ColumnsValue & ")"
    End Function

    ''' <summary>
    ''' Gets the parameters from fields.
    ''' </summary>
    ''' <param name="Fields">The fields.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetParametersFromFields(ByVal Fields() As Field, Optional ByVal AdditionalSQLCriteria As String = "") As IDbDataParameter()
        ' Creates one parameter per field, in field order, named by GenerateParameterSymbol. A
        ' value that is Nothing, or whose text is empty, is sent as DBNull, so empty strings are
        ' stored as NULL.
        Dim dbParameters(Fields.Length - 1) As IDbDataParameter
        Dim x As Integer = 0
        For i As Integer = x To Fields.Length - 1
            If IsNothing(Fields(i).Field_Value) = True Then
                dbParameters(i) = ProviderFactory.GenerateParameter(ConnectionProvider, GenerateParameterSymbol(Fields(i).Field_ReferenceName), DBNull.Value)
            Else
                If Fields(i).Field_Value.ToString = "" Then
                    dbParameters(i) = ProviderFactory.GenerateParameter(ConnectionProvider, GenerateParameterSymbol(Fields(i).Field_ReferenceName), DBNull.Value)
                Else
                    dbParameters(i) = ProviderFactory.GenerateParameter(ConnectionProvider, GenerateParameterSymbol(Fields(i).Field_ReferenceName), Fields(i).Field_Value)
                End If
            End If
        Next

        '# Append the Parameters from the SQL Statement.
        If AdditionalSQLCriteria <> "" Then
            ' Parameters parsed from the criteria are appended after the field parameters, growing
            ' the array one slot at a time. This keeps them in the order of the SET and WHERE
            ' placeholders, which matters for ODBC's positional ? markers.
            Dim aParametersFromSQL As IDbDataParameter() = GenerateParametersFromSQL(AdditionalSQLCriteria)

            For Each rdrParameter As IDbDataParameter In aParametersFromSQL
                ReDim Preserve dbParameters(dbParameters.Length)
                dbParameters(dbParameters.Length - 1) = rdrParameter
            Next
        End If

        Return dbParameters
    End Function

    ''' <summary>
    ''' Generates the parameter symbol.
    ''' </summary>
    ''' <param name="Field">The field.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GenerateParameterSymbol(ByVal Field As Field) As String
        ' Returns an empty string when Field is Nothing, because reading its reference name throws
        ' and the Catch handles it.
        Try
            Return GenerateParameterSymbol(Field.Field_ReferenceName)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Function GenerateParameterSymbol(ByVal FieldReferenceName As String) As String
        Try
            Select Case ConnectionProvider
                Case DbProvider.ODBC
                    Return "?"
                Case DbProvider.MySql
                    Return "?" & FieldReferenceName
                Case Else
                    Return "@" & FieldReferenceName
            End Select

        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Turns a SQL string into an array of parameters.
    ''' </summary>
    ''' <param name="Criteria">The criteria.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GenerateParametersFromSQL(ByVal Criteria As String, Optional ByVal FormatFieldWithSymbol As Boolean = True) As IDbDataParameter()
        ' Splits the criteria on each = sign. The first piece supplies only a field name and the
        ' last only a value; each middle piece supplies the value of the previous pair and the
        ' name of the next. Example: WHERE Identifier=5 AND Name="Bob" splits into three pieces
        ' and yields the fields Identifier and Name with the values 5 and Bob.
        Dim oCriteria As String = Criteria
        Dim arrSplit() As String = oCriteria.Split(("=")(0))
        Dim alFields As New ArrayList
        Dim alValues As New ArrayList
        Dim Passed As Boolean = True

        Dim strBuildSql As String


        Dim x As Integer = 0
        For i As Integer = x To arrSplit.Length - 1
            If i = 0 Then
                alFields.Add(GetFieldName(arrSplit(i)))
            ElseIf i = arrSplit.Length - 1 Then
                alValues.Add(GetFieldValue(arrSplit(i)))
            Else
                alFields.Add(GetFieldName(arrSplit(i)))
                alValues.Add(GetFieldValue(arrSplit(i)))
            End If
        Next

        ' Each field is paired with the value at the same position, and values stay strings as
        ' parsed. With FormatFieldWithSymbol the name is X plus the field name, passed through
        ' DataManagement.GenerateParameterSymbol; otherwise the bare field name is used.
        Dim dpReturnParameters(-1) As IDbDataParameter
        For Each Field As String In alFields
            ReDim Preserve dpReturnParameters(dpReturnParameters.Length)
            Dim strField As String
            If FormatFieldWithSymbol = True Then
                strField = DataManagement.GenerateParameterSymbol("X" & Field)
            Else
                strField = Field
            End If
            dpReturnParameters(dpReturnParameters.Length - 1) = ProviderFactory.GenerateParameter(DataManagement.DataProvider, strField, alValues(dpReturnParameters.Length - 1))
        Next

        Return dpReturnParameters

    End Function

    Public Function GenerateParameterizedSQL(ByVal SqlCriteria As String) As String
        Try
            Dim SQL As String
            For Each Field As IDbDataParameter In GenerateParametersFromSQL(SqlCriteria, False)
                If SQL <> "" Then SQL &= " AND"
                SQL &= " " & Field.ParameterName & "=" & GenerateParameterSymbol("X" & Field.ParameterName)
            Next
            Return SQL
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Walks back from the end of the piece, collecting characters until the first whitespace, so
    ''' it returns the last word. "WHERE Identifier" gives Identifier, which is how a leading WHERE
    ''' keyword is dropped. A piece that ends in whitespace, as in Name =5, yields Nothing.
    ''' </summary>
    Private Shared Function GetFieldName(ByVal Split As String) As String
        Dim FieldName As String = Nothing
        For i As Integer = Split.Length - 1 To 0 Step -1
            If Char.IsWhiteSpace(Split.Chars(i)) = False Then
                FieldName = Split.Chars(i) & FieldName
            Else
                Return FieldName
            End If
        Next
        Return FieldName
    End Function

    ''' <summary>
    ''' Reads the value at the start of a piece. When the piece begins with a double quote, the
    ''' value runs to the next quote; otherwise leading spaces are skipped and the value ends at the
    ''' next space. Examples: "Bob" AND x gives Bob, and " 5 AND Name" gives 5. An empty piece
    ''' returns Nothing.
    ''' </summary>
    Private Shared Function GetFieldValue(ByVal Split As String) As String
        Try
            Dim FieldValue As String = Nothing
            Dim strSearchChar As Char
            For i As Integer = 0 To Split.Length - 1
                If Split.Chars(0) = """"c Then
                    strSearchChar = """"c
                Else
                    strSearchChar = " "c
                End If
                If Split.Chars(i) <> strSearchChar Then
                    FieldValue &= Split.Chars(i)
                ElseIf i > 0 AndAlso (strSearchChar = """"c OrElse FieldValue <> "") Then
                    Exit For
                End If
            Next
            Return FieldValue
        Catch ex As Exception
            Return ""
        End Try
    End Function

#End Region

#Region "   DataReader and ObjectBase Conversion "

    ''' <summary>
    ''' Loads one ObjectBase per remaining row through ObjectBase.Load; the reader is left open for
    ''' the caller to close.
    ''' </summary>
    Public Function ConvertDataReaderToObjectBaseCollection(ByVal DataReader As IDataReader, ByVal TableName As String) As ObjectBaseCollection
        '# Ensure that data and ids are in place
        Dim objCollection As New ObjectBaseCollection
        While DataReader.Read
            objCollection.Add(ObjectBase.Load(DataReader, TableName))
        End While
        Return objCollection
    End Function

#End Region

#Region "   ObjectConversion / Populate Record "
    ''' <summary>
    ''' Reserves the next Identifier for a table by inserting a row that holds only the new
    ''' Identifier and a fresh GUID, and returns both as a two-element array. It returns Nothing if
    ''' the insert did not affect exactly one row or if anything throws. The reader and the insert
    ''' share the connection and the current transaction.
    ''' </summary>
    Public Function Data_GenerateUniqueID(ByVal TableName As String) As Object()
        Try

            Dim strNewIdentifier As String
            Dim strNewIdentifier_GUID As String
            Dim cmdRecord As IDbCommand = ProviderFactory.GenerateCommand("SELECT Identifier FROM " & TableName & " ORDER BY Identifier DESC", CommandType.Text, Nothing, ConnectionProvider)
            cmdRecord.Transaction = ConnectionTransaction
            cmdRecord.Connection = Connection
            Dim rdrRecord As IDataReader = cmdRecord.ExecuteReader

            strNewIdentifier = 50

            '# Code to address custom identifier to accomodate company requirements
            Try
                ' The starting number is 50 unless the session supplies a default for work_orders,
                ' assets or knowledge_base. A failure reading those settings keeps the current
                ' value.
                Select Case TableName
                    Case "work_orders"
                        strNewIdentifier = DataManagement.Session.Settings_DefaultWorkOrderID
                    Case "assets"
                        strNewIdentifier = DataManagement.Session.Settings_DefaultAssetID
                    Case "knowledge_base"
                        strNewIdentifier = DataManagement.Session.settings_DefaultKnowledgeBaseID
                End Select
            Catch ex As Exception

            End Try

            strNewIdentifier_GUID = System.Guid.NewGuid.ToString

            '# Fetch the highest identifier available for the current table
            '# to preserve an incremented identifier.
            While rdrRecord.Read
                ' Only the first row is examined, which is the highest Identifier because of ORDER
                ' BY DESC. Example with a default of 50: a top value of 120 gives 121, while a top
                ' value of 30, or an empty table, gives 51. The String holder is converted to a
                ' number for the comparison and the increment.
                Dim rdrIdentifier As Integer = rdrRecord(0)
                If rdrIdentifier <= strNewIdentifier Then
                    '# Values less than or equal to the default, assume that numbers
                    '# have clean slate and start incremental counter from default identifier.
                    Exit While
                Else
                    '# The identifier goes higher than the default start number, if
                    '# the row is the first row, then increment it by one, otherwise
                    '# we have the last identifier and this is the one we want.
                    strNewIdentifier = rdrIdentifier
                    Exit While
                End If
            End While

            '# Increment the identifier by one so that we have a new unique ID
            strNewIdentifier += 1
            ' The reader is closed before Data_Record_Create runs its INSERT on the same
            ' connection and transaction.
            rdrRecord.Close()

            '# Create the row and add this identifier to the database
            Dim intRecordExecution As Integer = Data_Record_Create(TableName, _
                            New Field() { _
                                    New Field("Identifier", strNewIdentifier), _
                                    New Field("Identifier_GUID", strNewIdentifier_GUID)})

            '# If the execution state was successful then assign the new Identifier
            '# to the object. Else set the ID to Null and return that result.
            If intRecordExecution = 1 Then
                Return New Object() {strNewIdentifier, strNewIdentifier_GUID}
            Else
                Return Nothing
            End If


        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Creates in two steps: reserve a row with Data_GenerateUniqueID, then fill it with the
    ''' object's fields through the overload below.
    ''' </summary>
    Public Function Data_Record_CreateFromRecordBase(ByVal TableName As String, _
                                            ByVal ObjectBase As ObjectBase) As Object()
        '# Generate a unique ID in the database table
        '# If the table has no content generate the initial record.
        Dim arrUniqueIDs As Object() = Data_GenerateUniqueID(TableName)
        Return Data_Record_CreateFromRecordBase(arrUniqueIDs, TableName, ObjectBase)
    End Function

    ''' <summary>
    ''' Expects UniqueIDs to start with the numeric Identifier of an existing row; -1 returns
    ''' Nothing without touching the table. The criteria WHERE Identifier=n is parsed by
    ''' GenerateParameterizedSQL, which drops the WHERE word. The UPDATE must change at least one
    ''' row for UniqueIDs to be returned.
    ''' </summary>
    Public Function Data_Record_CreateFromRecordBase(ByVal UniqueIDs As Object(), _
                                                     ByVal TableName As String, _
                                                     ByVal ObjectBase As ObjectBase) As Object()
        '# Update the TableS
        Dim strUpdateID As Integer = UniqueIDs(0)

        If strUpdateID <> -1 Then
            '# Call to run update query
            Dim intNumRowsAffected As Integer = Data_Record_Edit(TableName, ObjectBase.ObjectFieldCollection.ConvertToArray(False), "WHERE Identifier=" & strUpdateID)
            If intNumRowsAffected > 0 Then
                Return UniqueIDs
            Else
                '# ALERT THAT THERE WAS A PROBLEM.
                Return Nothing
            End If
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Looks the column up in the field definitions from
    ''' DatabaseManagement.GenerateFieldDefinitionGridList, not in the live database. Within each
    ''' grid the scan stops at the first definition for another table, so only grids whose leading
    ''' definitions belong to Table are searched. Any error is reported as False.
    ''' </summary>
    Public Function DatabaseColumnExists(ByVal Table As String, ByVal ColumnName As String) As Boolean

        Try

            Dim objDatabaseManagement As New DatabaseManagement
            Dim alFieldDefintionGridList As ArrayList = objDatabaseManagement.GenerateFieldDefinitionGridList
            For Each fg As FieldDefinitionGrid In alFieldDefintionGridList
                For Each fd As FieldDefinition In fg.FieldDefinitions
                    If fd.Field_Table = Table Then
                        If fd.Field_ReferenceName = ColumnName Then
                            Return True
                        End If
                    Else
                        Exit For
                    End If
                Next
            Next

            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Inserts only the object's fields that DatabaseColumnExists finds among the definitions for
    ''' the table, so fields unknown to the schema are left out of the INSERT. Returns the row
    ''' count, or -1 on failure.
    ''' </summary>
    Public Function Data_Record_ImportFromObjectBase(ByVal TableName As String, _
                                                     ByVal ObjectBase As ObjectBase) As Integer
        Try
            Dim fcFields() As Field = ObjectBase.ObjectFieldCollection.ConvertToArray(True)

            '# Fix to allow for column not found.
            Dim FieldsToImport As New ArrayList
            For Each fc As Field In fcFields

                If DatabaseColumnExists(TableName, fc.Field_ReferenceName) = True Then
                    FieldsToImport.Add(fc)
                End If
            Next

            fcFields = FieldsToImport.ToArray(GetType(Field))

            If fcFields Is Nothing = False Then
                Return ExecuteCommand("INSERT INTO " & TableName & " " & GetFormattedParameterString(fcFields), CommandType.Text, GetParametersFromFields(fcFields))
            Else
                Return -1
            End If
        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Creates a record in the specified table.
    ''' </summary>
    ''' <param name="TableName">Name of the table.</param>
    ''' <param name="Fields">The fields.</param>
    ''' <returns>Returns the number of rows affected by the command.</returns>
    ''' <remarks></remarks>
    Public Function Data_Record_Create(ByVal TableName As String, ByVal Fields() As Field) As Integer
        ' Returns the INSERT's row count, or -1 for a Nothing field array or when ExecuteCommand
        ' fails.
        Try

            If Not Fields Is Nothing Then
                Return ExecuteCommand("INSERT INTO " & TableName & " " & GetFormattedParameterString(Fields), CommandType.Text, GetParametersFromFields(Fields))
            Else
                Return -1
            End If

        Catch ex As Exception
            Return -1
        End Try
    End Function

    ''' <summary>
    ''' Edits the record.
    ''' </summary>
    ''' <param name="TableName">Name of the table.</param>
    ''' <param name="Fields">The fields.</param>
    ''' <param name="Criteria">The criteria.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Data_Record_Edit(ByVal TableName As String, _
                                     ByVal Fields() As Field, _
                                     Optional ByVal Criteria As String = "Identifier=51") As Integer
        ' Builds UPDATE table SET a=@a, b=@b WHERE ... from the fields whose value is not Nothing.
        ' The criteria parameters are added after the SET parameters, so both lists follow
        ' placeholder order. Example under SqlServer, with fields Name and Notes and criteria
        ' Identifier=7: UPDATE t SET Name=@Name, Notes=@Notes WHERE Identifier=@XIdentifier.
        ' Fields whose value is Nothing keep their stored value, while fields with empty text are
        ' set to NULL.
        Try
            Dim strSQL As String = "UPDATE " & TableName & " SET "
            Dim strParameters As String
            Dim ParameterCount As Integer = 0
            Dim cmdParameters() As Field
            If Not Fields Is Nothing Then
                For Each item As Field In Fields
                    Try
                        If IsNothing(item.Field_Value) = False Then
                            If strParameters <> "" Then
                                strParameters &= ", "
                            End If
                            strParameters &= item.Field_ReferenceName & "=" & GenerateParameterSymbol(item)

                            ReDim Preserve cmdParameters(ParameterCount)
                            cmdParameters(ParameterCount) = item
                            ParameterCount += 1
                        End If
                    Catch ex As Exception

                    End Try
                Next
            End If
            ' GenerateParameterizedSQL returns its text with a leading space, which separates it
            ' from WHERE.
            strParameters &= " WHERE" & GenerateParameterizedSQL(Criteria)

            Return ExecuteCommand(strSQL & strParameters, CommandType.Text, GetParametersFromFields(cmdParameters, Criteria))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    Public Function Data_Record_EditFromObjectBase(ByVal TableName As String, _
                                                   ByVal ObjectBase As ObjectBase, _
                                                   ByVal Criteria As String, _
                                                   ByVal UseUpdateSqlCommand As Boolean)

        ' With UseUpdateSqlCommand the record is updated in place. Otherwise the matching rows are
        ' deleted and the object is inserted afresh from ConvertToArray(True). Criteria may
        ' already contain WHERE, checked case-insensitively. The insert runs only when the delete
        ' removed at least one row, so a missing row is not created and 0 is returned.
        If UseUpdateSqlCommand = True Then
            Return Data_Record_Edit(TableName, ObjectBase.ObjectFieldCollection.ConvertToArray(False), Criteria)
        Else
            Dim DeleteSQL As String = ""
            If Criteria <> "" Then
                If Criteria.ToLower.Contains("where") Then
                    DeleteSQL = "DELETE FROM " & TableName & " " & Criteria
                Else
                    DeleteSQL = "DELETE FROM " & TableName & " WHERE " & Criteria
                End If
            End If

            If ExecuteCommand(DeleteSQL) > 0 Then
                Return Data_Record_Create(TableName, ObjectBase.ObjectFieldCollection.ConvertToArray(True))
            Else
                Return 0
            End If
        End If
    End Function

    ''' <summary>
    ''' Opens a record.
    ''' </summary>
    ''' <param name="TableName">Name of the table.</param>
    ''' <param name="Criteria">The criteria.</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Data_Record_Open(ByVal TableName As String, _
                                    Optional ByVal Criteria As String = "", _
                                    Optional ByVal Parameters() As IDbDataParameter = Nothing) As ObjectBase
        '# This function will be used with the assumption that the incoming information into the ObjectBase.ObjectFieldCollection
        '#  is formatted in advance and any validation is performed outside of the objects control.

        Dim dtCommand As IDbCommand
        ' Criteria is placed after WHERE exactly as given, so unlike
        ' Data_Record_EditFromObjectBase it must not include the WHERE keyword. Any placeholders
        ' in it must match Parameters.
        If Criteria = "" Then
            dtCommand = ProviderFactory.GenerateCommand("SELECT * FROM " & TableName, CommandType.Text, Parameters, ConnectionProvider)
        Else
            dtCommand = ProviderFactory.GenerateCommand("SELECT * FROM " & TableName & " WHERE " & Criteria, CommandType.Text, Parameters, ConnectionProvider)
        End If

        dtCommand.Connection = Connection
        dtCommand.Transaction = ConnectionTransaction

        Dim dtTeChnician As IDataReader
        dtTeChnician = dtCommand.ExecuteReader()

        Dim objObjectBase As ObjectBase
        ' Only the first row is loaded, and with no rows the result is Nothing. The reader is
        ' closed before returning.
        While dtTeChnician.Read

            objObjectBase = New ObjectBase(dtTeChnician, TableName)

            objObjectBase.ObjectTable = TableName

            Exit While
        End While

        dtTeChnician.Close()

        Return objObjectBase

    End Function

    Public Function Data_Record_Delete(ByVal TableName As String, ByVal Identifier As String)
        ' The Identifier is always passed as a parameter. Under ODBC both the placeholder and the
        ' parameter name are ?, which binds by position.
        Return ExecuteCommand("DELETE FROM " & TableName & " WHERE Identifier=" & GenerateParameterSymbol("Identifier"), CommandType.Text, _
            New IDbDataParameter() {ProviderFactory.GenerateParameter(ConnectionProvider, GenerateParameterSymbol("Identifier"), Identifier)})
    End Function

    ''' <summary>
    ''' Retrieves a string array of table names returned by the database connection.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function Data_GetTableNames() As String()
        Return Nothing
    End Function


    ''' <summary>
    ''' Groups the definitions into one new grid per Field_Table value, keeping the original order
    ''' inside each grid. A Nothing grid gives an empty Hashtable.
    ''' </summary>
    Public Function Data_GenerateFieldDefinitionGridHash(ByVal FieldDefinitionGrid As FieldDefinitionGrid) As Hashtable
        Dim htFieldDefinitionGridList As New Hashtable
        If FieldDefinitionGrid Is Nothing = False Then

            '# Iterate all fields and generate appropriate
            '# grids for multi-database installations.
            '# Groups together Field Definitions based on Table Name.
            For Each FieldDefinition As FieldDefinition In FieldDefinitionGrid.FieldDefinitions

                If htFieldDefinitionGridList(FieldDefinition.Field_Table) Is Nothing Then
                    Dim TmpFieldDefinitionGrid As New FieldDefinitionGrid
                    TmpFieldDefinitionGrid.AddNewDefinition(FieldDefinition)
                    htFieldDefinitionGridList.Add(FieldDefinition.Field_Table, TmpFieldDefinitionGrid)

                Else
                    CType(htFieldDefinitionGridList(FieldDefinition.Field_Table), FieldDefinitionGrid).AddNewDefinition(FieldDefinition)
                End If
            Next
        End If

        Return htFieldDefinitionGridList
    End Function

#End Region


End Class
End Namespace
