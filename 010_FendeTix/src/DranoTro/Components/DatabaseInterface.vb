Imports System.Data.OleDb

Namespace DranoTro.Components
Public Class DatabaseInterface

    Dim varDatabaseConnection As OleDbConnection
    Dim varDatabaseOperationStatus As DatabaseOperation = DatabaseOperation.Successful
    Dim varDatabaseConnectionString As String
    Dim varDatabaseReader As OleDbDataReader

#Region " Database Connection Properties "


    Public Property DatabaseConnection() As System.Data.OleDb.OleDbConnection
        Get
            If varDatabaseConnection Is Nothing Then
                DatabaseOpen()
            End If
            Return varDatabaseConnection
        End Get
        Set(ByVal value As System.Data.OleDb.OleDbConnection)
            varDatabaseConnection = value
        End Set
    End Property


#End Region

#Region " Usable Methods "

    Public Sub OpenConnection(ByVal Path As String, ByVal Username As String, ByVal Password As String)
        Me.varDatabaseConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & Path & ";Jet OLEDB:Database Password=" & Password & ";User ID=" & Username
        Me.DatabaseOpen()
    End Sub

    Public Function OpenTable(ByVal SQL As String, ByVal TableName As String) As DatabaseTable

        Try

            'open database connection
            Me.DatabaseOpen()

            'declare new command
            Dim Command As New OleDbCommand(SQL, Me.varDatabaseConnection)

            'run command and get reader
            Dim varDataTable As New DatabaseTable(Me)
            varDataTable.TableName = TableName
            Me.varDatabaseReader = Command.ExecuteReader

            'while there are records being read
            While varDatabaseReader.Read

                'create a new record
                Dim varDataRecord As New DatabaseRecord

                'loop through the fields
                Dim CurrentField As Integer

                For CurrentField = 0 To Me.varDatabaseReader.FieldCount - 1

                    'add the field on
                    varDataRecord.Fields(varDatabaseReader.GetName(CurrentField)).Value = varDatabaseReader.Item(CurrentField)

                Next

                'add data record to datatable
                varDataTable.Records.Add(varDataRecord)

            End While

            'close the database
            Me.DatabaseClose()

            'return the table
            Return varDataTable

        Catch ex As Exception

            'close database 
            Me.DatabaseClose()

            'return a null table
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Opens a table just by its tablename without using specific SQL Statements
    ''' </summary>
    ''' <param name="TableName">The name of the table to be opened</param>
    ''' <returns>Returns a Datatable Structure containing the TableName and its Collection of Records</returns>
    ''' <remarks></remarks>
    Public Function OpenTable(ByVal TableName As String) As DatabaseTable

        Return OpenTable("SELECT * FROM [" & TableName & "]", TableName)

    End Function

    ''' <summary>
    ''' Returns a list of tablenames in the database
    ''' </summary>
    ''' <returns>A list of all of the table names in the databased opened</returns>
    ''' <remarks>The Database must be opened to run this method</remarks>
    Public Function GetTableNames() As Object()

        Try
            'open database
            Me.DatabaseOpen()

            'get schema information
            Dim varTableInformation As DataTable = varDatabaseConnection.GetOleDbSchemaTable(OleDb.OleDbSchemaGuid.Tables, Nothing)

            'create arraylist to hold table names
            Dim varTableNames As New ArrayList

            'loop through the rows
            For Each cTableRow As DataRow In varTableInformation.Rows

                'check to see if the name is not null and is a table
                If Not cTableRow.IsNull(2) And Not cTableRow.IsNull(3) Then
                    If cTableRow(3).ToString.ToLower = "table" Then
                        varTableNames.Add(cTableRow(2))
                    End If
                End If

            Next

            'return the table names as an array
            Me.DatabaseClose()
            Return varTableNames.ToArray

        Catch ex As Exception

            'if an error occured, return nothing (null)
            Me.DatabaseClose()
            Return Nothing

        End Try


    End Function

#End Region

#Region " Hidden Methods "

    Friend Sub DatabaseOpen()

        If Me.varDatabaseConnection IsNot Nothing Then
            Me.varDatabaseConnection.Close()
            Me.varDatabaseConnection = Nothing
        End If

        Me.varDatabaseConnection = New OleDbConnection(Me.varDatabaseConnectionString)
        Me.varDatabaseConnection.Open()

    End Sub

    Friend Sub DatabaseClose()

        Try

            Try
                If Me.varDatabaseReader IsNot Nothing Then
                    Me.varDatabaseReader.Close()
                End If
            Catch ex As Exception

            End Try

            Try
                If Me.varDatabaseConnection IsNot Nothing Then
                    Me.varDatabaseConnection.Close()
                End If
            Catch ex As Exception

            End Try

        Catch ex As Exception

        End Try

    End Sub

#End Region

End Class

Public Class DatabaseTable

    Dim varTableName As String
    Dim varDatabaseInterface As DatabaseInterface
    Dim varDatabaseRecords As New DatabaseRecordCollection

#Region " Usable Properties "

    Public Property TableName() As String
        Get
            Return Me.varTableName
        End Get
        Set(ByVal value As String)
            varTableName = value
        End Set
    End Property

    Public Property Records() As DatabaseRecordCollection
        Get
            Return varDatabaseRecords
        End Get
        Set(ByVal value As DatabaseRecordCollection)
            varDatabaseRecords = value
        End Set
    End Property

#End Region

#Region " Hidden Methods "

    Public Sub New(ByVal DatabaseInterface As DatabaseInterface)
        Me.varDatabaseInterface = DatabaseInterface
    End Sub

#End Region

#Region " Usable Methods "

    ''' <summary>
    ''' Adds a new record into a database table
    ''' </summary>
    ''' <param name="Record">The datarecord to be commited to the database</param>
    ''' <returns>Returns a success or failure of the operation</returns>
    Public Function AddRecord(ByVal Record As DatabaseRecord) As DatabaseOperation

        Try

            Dim DatabaseFieldNames As String
            Dim DatabaseFieldValues As String

            'open up the database connection
            varDatabaseInterface.DatabaseOpen()

            'go through each field in the record
            For Each DatabaseField As DatabaseField In Record

                'add field on
                DatabaseFieldNames &= "[" & DatabaseField.Name & "]"
                DatabaseFieldValues &= "?"

                'if field is not at end of record, then append a comma
                If Record.IndexOf(DatabaseField) <> Record.Count - 1 Then
                    DatabaseFieldNames &= ", "
                    DatabaseFieldValues &= ", "

                End If

            Next

            'create insert command
            Dim InsertStatement As String = "INSERT INTO [" & TableName & "] (" & DatabaseFieldNames & ") Values(" & DatabaseFieldValues & ")"
            Dim Command As New OleDbCommand(InsertStatement, varDatabaseInterface.DatabaseConnection)

            'go through each field in the record
            For Each DatabaseField As DatabaseField In Record

                'add field on as a parameter
                Command.Parameters.Add(New OleDbParameter("@" & DatabaseField.Name.Trim, IIf(DatabaseField.Value Is Nothing, DBNull.Value, DatabaseField.Value)))

            Next

            'execute command
            Dim RecordsAffected As Integer = Command.ExecuteNonQuery

            'if if actually added
            If RecordsAffected = 1 Then

                'close database
                varDatabaseInterface.DatabaseClose()

                'add to the collection
                Me.Records.Add(Record)

                'return success
                Return DatabaseOperation.Successful

            Else

                'close database
                varDatabaseInterface.DatabaseClose()

                'return failure
                Return DatabaseOperation.Failed

            End If

        Catch ex As Exception

            varDatabaseInterface.DatabaseClose()
            Return DatabaseOperation.Failed

        End Try

    End Function

    ''' <summary>
    ''' Edits a record in a database table
    ''' </summary>
    ''' <param name="Criteria">The search phrase to be used as the SQL "Where" statement</param>
    ''' <param name="Record">The datarecord to place in the database in place of the record at the criteria</param>
    ''' <returns>Returns a success or failure of the operation</returns>
    Public Function EditRecord(ByVal Criteria As String, ByVal Record As DatabaseRecord) As DatabaseOperation

        Try

            'open database
            varDatabaseInterface.DatabaseOpen()

            Dim UpdateStatement As String = "UPDATE [" & Me.varTableName & "] SET "

            'iterate through the record
            For Each Field As DatabaseField In Record

                UpdateStatement &= "[" & Field.Name & "]" & "=?"

                'if the field is at the end then don't put a commit at the end
                If Record.IndexOf(Field) <> Record.Count - 1 Then
                    UpdateStatement &= ", "
                Else
                    UpdateStatement &= " "
                End If

            Next

            'finish off the update statement
            UpdateStatement &= "WHERE " & Criteria

            'create insert command
            Dim Command As New OleDbCommand(UpdateStatement, varDatabaseInterface.DatabaseConnection)

            'pass each field value as a parameter
            For Each Field As DatabaseField In Record

                If Field.Value Is Nothing Then
                    Command.Parameters.Add(New OleDbParameter("@" & Field.Name.Trim, DBNull.Value))
                Else
                    Command.Parameters.Add(New OleDbParameter("@" & Field.Name.Trim, Field.Value))
                End If

            Next

            'execute command
            Dim RecordsAffected As Integer = Command.ExecuteNonQuery

            'if if actually added
            If RecordsAffected = 1 Then

                'close database
                varDatabaseInterface.DatabaseClose()

                'return success
                Return DatabaseOperation.Successful

            Else

                'close database
                varDatabaseInterface.DatabaseClose()

                'return failure
                Return DatabaseOperation.Failed

            End If

        Catch ex As Exception

            'close database
            varDatabaseInterface.DatabaseClose()

            'return failure
            Return DatabaseOperation.Failed

        End Try

    End Function

    ''' <summary>
    ''' Deletes a record from a database
    ''' </summary>
    ''' <param name="Criteria">The criteria to be used for the SQL Statement</param>
    ''' <returns>Returns a success or failure to the operation</returns>
    ''' <remarks></remarks>
    Public Function DeleteRecord(ByVal Criteria As String) As DatabaseOperation

        Try

            'open database
            varDatabaseInterface.DatabaseOpen()

            'Construct SQL Statement
            Dim Command As New OleDbCommand("DELETE FROM [" & Me.varTableName & "] WHERE " & Criteria, varDatabaseInterface.DatabaseConnection)
            Dim RecordsAffected As Integer = Command.ExecuteNonQuery

            If RecordsAffected = 1 Then

                'close database
                varDatabaseInterface.DatabaseClose()

                'return success
                Return DatabaseOperation.Successful

            Else

                'close database
                varDatabaseInterface.DatabaseClose()

                'return failure
                Return DatabaseOperation.Failed

            End If

        Catch ex As Exception

            'close database
            varDatabaseInterface.DatabaseClose()

            'return failure
            Return DatabaseOperation.Failed

        End Try
    End Function

#End Region

End Class

Public Class DatabaseRecordCollection
    Inherits CollectionBase

    Public Function Add(ByVal Record As DatabaseRecord) As Object
        Return Me.List.Add(Record)
    End Function

    Public Function Record(ByVal Index As Integer) As DatabaseRecord
        Return CType(Me.List(Index), DatabaseRecord)
    End Function

End Class

    
Public Class DatabaseRecord
    Inherits CollectionBase

    Dim varTableName As String

    Public Property TableName() As String
        Get
            Return varTableName
        End Get
        Set(ByVal value As String)
            varTableName = value
        End Set
    End Property

    Public Function IndexOf(ByVal Field As DatabaseField) As Integer
        Return Me.List.IndexOf(Field)
    End Function

    Public Sub Add(ByVal Name As String, ByVal Value As Object)

        Dim Field As New DatabaseField(Name)
        Field.Name = Name
        Field.Value = Value

        Me.List.Add(Field)
    End Sub

    Default Public Overloads ReadOnly Property Fields(ByVal Name As String) As DatabaseField
        Get

            Try
                For Each Field As DatabaseField In Me
                    If Field.Name = Name Then Return Field
                Next

                'if we can't find it for some reason, return a new field otherwise
                Dim NewField As DatabaseField = New DatabaseField(Name)
                Me.List.Add(NewField)

                Return NewField
            Catch ex As Exception

                'add a new field to the list
                Dim NewField As DatabaseField = New DatabaseField(Name)
                Me.List.Add(NewField)

                Return NewField

            End Try

        End Get

    End Property

    Default Public Overloads ReadOnly Property Fields(ByVal Index As Integer) As DatabaseField

        Get
            Return Me.List(Index)
        End Get
    End Property

    Default Public Overloads ReadOnly Property Fields(ByVal Field As DatabaseField) As DatabaseField
        Get
            Return Me.List(Me.List.IndexOf(Field))
        End Get
    End Property


End Class

Public Class DatabaseField

    Dim varName As String
    Dim varValue As Object

    Public Sub New(ByVal Name As String, ByVal Value As String)
        Me.Name = Name
        Me.Value = Value
    End Sub

    Public Sub New(ByVal Name As String)
        Me.Name = Name
    End Sub

    Public Sub New()

    End Sub

    Public Property Name() As String
        Get
            Return varName
        End Get
        Set(ByVal value As String)
            varName = value
        End Set
    End Property

    Public Property Value() As Object
        Get
            Return Me.varValue
        End Get
        Set(ByVal value As Object)
            Me.varValue = value
        End Set
    End Property

End Class
End Namespace
