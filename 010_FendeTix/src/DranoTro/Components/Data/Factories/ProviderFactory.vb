' Creates ADO.NET connections, commands, parameters, data adapters and command builders for one of
' four providers chosen by a DbProvider value, handing them back as System.Data interfaces or
' Object so callers can stay provider-neutral. Objects from the same provider value are meant to
' be used together: GenerateCommandBuilder casts the adapter to that provider's concrete type, and
' the two-argument GenerateParameter rebuilds a parameter as the provider's own type. The full
' GenerateCommand overload relies on that rebuild, so it accepts parameters made for any provider.
' GenerateTransaction works on any connection these methods produce once it is open.
Imports System.Data.Odbc
Imports System.Data.OleDb
Imports System.Data.SqlClient

Namespace DranoTro.Components.Data.Factories
'Note - Won't fall apart for OleDb, but is missing consideration for invalid declaration of the collection objects that differ with ODBC and OledB (e.g. Odbc has a unique set)
Public Class ProviderFactory
    ''' <summary>
    ''' The adapter is cast to the provider's concrete adapter type, so it must come from
    ''' GenerateAdapter with the same provider value; a mismatch throws InvalidCastException. The
    ''' builder attaches to the adapter and derives insert, update and delete commands from its
    ''' SelectCommand.
    ''' </summary>
    Public Shared Function GenerateCommandBuilder(ByVal Provider As DbProvider, ByVal DataAdapter As System.Data.IDbDataAdapter) As Object
        Select Case Provider

            Case DbProvider.MySql
                Return New MySql.Data.MySqlClient.MySqlCommandBuilder( _
                CType(DataAdapter, MySql.Data.MySqlClient.MySqlDataAdapter))
            Case DbProvider.ODBC
                Return New OdbcCommandBuilder(CType(DataAdapter, OdbcDataAdapter))

            Case DbProvider.OLEDB
                Return New OleDbCommandBuilder(CType(DataAdapter, OleDbDataAdapter))

            Case DbProvider.SqlServer
                Return New SqlCommandBuilder(CType(DataAdapter, SqlDataAdapter))


        End Select
        ' A provider value not listed above gives Nothing, here and in every other Select Case in
        ' this class, so callers must check the result.
        Return Nothing
    End Function
    ''' <summary>
    ''' Provider must be one of the four listed; for any other value the command is Nothing and
    ''' setting CommandText throws. Each parameter is rebuilt as the provider's own type before it
    ''' is added, and a Nothing array adds none.
    ''' </summary>
    Public Shared Function GenerateCommand(ByVal CommandSQL As String, ByVal CommandType As CommandType, ByVal Parameters As System.Data.IDbDataParameter(), ByVal Provider As DbProvider) As Object
        Dim Command As System.Data.IDbCommand = CType(GenerateCommand(Provider), System.Data.IDbCommand)
        If Parameters IsNot Nothing Then
            Dim NewParameter As System.Data.IDbDataParameter
            For Each OldParameter As System.Data.IDbDataParameter In Parameters
                NewParameter = GenerateParameter(Provider, OldParameter)
                Command.Parameters.Add(NewParameter)
            Next
        End If
        Command.CommandText = CommandSQL
        Command.CommandType = CommandType
        Return Command
    End Function
    Public Shared Function GenerateCommand(ByVal Provider As DbProvider) As Object
        Select Case Provider

            Case DbProvider.ODBC
                Return New OdbcCommand()
            Case DbProvider.OLEDB
                Return New OleDbCommand()
            Case DbProvider.SqlServer
                Return New SqlCommand()
            Case DbProvider.MySql
                Return New MySql.Data.MySqlClient.MySqlCommand

        End Select
        Return Nothing
    End Function

    ''' <summary>
    ''' Only ParameterName, DbType, Value and SourceColumn are carried over; Direction, Size and the
    ''' rest keep the new parameter's defaults. A Value of Nothing is skipped while DBNull.Value is
    ''' copied, and an empty SourceColumn is skipped.
    ''' </summary>
    Public Shared Function GenerateParameter(ByVal Provider As DbProvider, ByVal DbParameter As System.Data.IDbDataParameter) As System.Data.IDbDataParameter
        Dim Result As System.Data.IDbDataParameter = GenerateParameter(Provider)
        With Result
            .ParameterName = DbParameter.ParameterName
            .DbType = DbParameter.DbType
            If DbParameter.Value IsNot Nothing Then .Value = DbParameter.Value
            If DbParameter.SourceColumn <> "" Then .SourceColumn = DbParameter.SourceColumn
        End With
        Return Result

    End Function
    Public Shared Function GenerateParameter(ByVal Provider As DbProvider) As System.Data.IDbDataParameter
        Dim Result As System.Data.IDbDataParameter = Nothing
        Select Case Provider

            Case DbProvider.ODBC
                Result = New OdbcParameter
            Case DbProvider.OLEDB
                Result = New OleDbParameter
            Case DbProvider.SqlServer
                Result = New SqlParameter
            Case DbProvider.MySql
                Result = New MySql.Data.MySqlClient.MySqlParameter
        End Select

        Return Result

    End Function
    ''' <summary>
    ''' Returns a one-element array of the provider's concrete parameter type, which converts to
    ''' IDbDataParameter() through array covariance; the string is boxed, so the provider infers a
    ''' string type from it.
    ''' </summary>
    Public Shared Function GenerateParameter(ByVal Name As String, ByVal Value As String, ByVal Provider As DbProvider) As System.Data.IDbDataParameter()

        Select Case Provider

            Case DbProvider.ODBC
                Dim ParameterList(0) As OdbcParameter
                ParameterList(0) = New OdbcParameter(Name, CObj(Value))

                Return ParameterList
            Case DbProvider.OLEDB
                Dim ParameterList(0) As OleDbParameter
                ParameterList(0) = New OleDbParameter(Name, CObj(Value))

                Return ParameterList
            Case DbProvider.SqlServer
                Dim ParameterList(0) As SqlParameter
                ParameterList(0) = New SqlParameter(Name, CObj(Value))


                Return ParameterList
            Case DbProvider.MySql
                Dim ParameterList(0) As MySql.Data.MySqlClient.MySqlParameter
                ParameterList(0) = New MySql.Data.MySqlClient.MySqlParameter(Name, CObj(Value))

                Return ParameterList
        End Select
        Return Nothing

    End Function
    ''' <summary>
    ''' DbType is not set, so the provider infers it from the runtime type of Value.
    ''' </summary>
    Public Shared Function GenerateParameter(ByVal Provider As DbProvider, ByVal Name As String, ByVal Value As Object) As System.Data.IDbDataParameter

        Select Case Provider

            Case DbProvider.ODBC
                Return New OdbcParameter(Name, Value)


            Case DbProvider.OLEDB
                Dim Output As OleDbParameter
                Output = New OleDbParameter(Name, Value)

                Return Output
            Case DbProvider.SqlServer
                Dim Result As SqlParameter
                Result = New SqlParameter(Name, Value)


                Return Result
            Case DbProvider.MySql
                Dim Result As MySql.Data.MySqlClient.MySqlParameter
                Result = New MySql.Data.MySqlClient.MySqlParameter(Name, Value)

                Return Result
        End Select
        Return Nothing

    End Function
    ''' <summary>
    ''' Pass the result to GenerateCommandBuilder with the same provider value, since that method
    ''' casts to the matching adapter type.
    ''' </summary>
    Public Shared Function GenerateAdapter(ByVal Provider As DbProvider) As System.Data.IDbDataAdapter

        Select Case Provider

            Case DbProvider.ODBC
                Return New OdbcDataAdapter
            Case DbProvider.OLEDB
                Return New OleDbDataAdapter

            Case DbProvider.SqlServer
                Return New SqlDataAdapter
            Case DbProvider.MySql
                Return New MySql.Data.MySqlClient.MySqlDataAdapter

        End Select
        Return Nothing

    End Function
    'Note: This can very well impact on the implementation of moving between ODBC and OLEDB
    Public Shared Function GenerateConnection(ByVal Provider As DbProvider, ByVal ConnectionString As String) As Object
        ' The connection is returned unopened; the caller opens it before running commands or
        ' calling GenerateTransaction.
        Select Case Provider

            Case DbProvider.ODBC
                Return New OdbcConnection(ConnectionString)
            Case DbProvider.OLEDB
                ' Mono has no OLE DB: its OleDbConnection throws from the constructor and again from
                ' the finalizer, which ends the process.
                If Type.GetType("Mono.Runtime") IsNot Nothing Then Throw New PlatformNotSupportedException("OLE DB")
                Return New OleDbConnection(ConnectionString)
            Case DbProvider.SqlServer
                Return New SqlConnection(ConnectionString)
            Case DbProvider.MySql
                Return New MySql.Data.MySqlClient.MySqlConnection(ConnectionString)
        End Select
        Return Nothing
    End Function
    ''' <summary>
    ''' BeginTransaction needs an open connection; a Nothing connection throws
    ''' NullReferenceException.
    ''' </summary>
    Public Shared Function GenerateTransaction(ByVal Connection As System.Data.IDbConnection, ByVal TransmissionIsolationLevel As System.Data.IsolationLevel) As System.Data.IDbTransaction
        Return Connection.BeginTransaction(TransmissionIsolationLevel)
    End Function
End Class
End Namespace
