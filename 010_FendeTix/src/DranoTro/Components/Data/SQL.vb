' Turns a criteria text of name=value pairs into a parameterized WHERE clause with matching
' provider parameters, and holds a query's parts in a serializable DataQuery.
' FormattedQueryStatement and Parameters each parse UnformattedSqlStatement on their own through
' GenerateParametersFromSQL. Their placeholder names therefore match only when both use the same
' PrefixSymbol and the shared DataManagement.DataProvider has not changed between the calls. In
' parsing, the last word before each "=" is a name (GetFieldName) and the first word or quoted run
' after it is its value (GetFieldValue). DataDefinition carries each parsed parameter together
' with its bare name.
Imports System.Data.OleDb
Imports System.Xml.Serialization
Imports System.Data.SqlClient
Imports System.Data.Odbc
Imports FendeTix.DranoTro.Components.Data.Factories
Imports MySql.Data.MySqlClient
Namespace DranoTro.Components.Data
''' <summary>
''' XmlInclude lets XmlSerializer handle the nested DataRelation type held in Relation.
''' </summary>
<Serializable(), XmlInclude(GetType(DataQuery.DataRelation))> Public Class DataQuery

    ''' <summary>
    ''' Criteria text such as "A= 1 AND B= 2", parsed again on every read of FormattedQueryStatement
    ''' and Parameters.
    ''' </summary>
    Private varUnformattedSqlQueryStatement As String
    Private varSelectStatement As String
    Private varTableName As String
    Private varRelation As DataRelation
    Sub New(ByVal UnformattedSqlQueryStatement As String)

        varUnformattedSqlQueryStatement = UnformattedSqlQueryStatement

    End Sub

    Sub New(ByVal SelectStatement As String, ByVal UnformattedSqlQueryStatement As String)

        varUnformattedSqlQueryStatement = UnformattedSqlQueryStatement
        varSelectStatement = SelectStatement

    End Sub


    Sub New(ByVal SelectStatement As String, ByVal UnformattedSqlQueryStatement As String, ByVal TableName As String, ByVal Relation As DataRelation)

        varUnformattedSqlQueryStatement = UnformattedSqlQueryStatement
        varSelectStatement = SelectStatement
        Me.TableName = TableName
        Me.Relation = Relation

    End Sub

    Sub New(ByVal SelectStatement As String, ByVal UnformattedSqlQueryStatement As String, ByVal TableName As String)
        varUnformattedSqlQueryStatement = UnformattedSqlQueryStatement
        varSelectStatement = SelectStatement
        Me.TableName = TableName
    End Sub

    ''' <summary>
    ''' XmlSerializer needs this parameterless constructor to rebuild the object.
    ''' </summary>
    Sub New()
    End Sub
    Public Property SelectStatement() As String
        Get
            Return varSelectStatement
        End Get
        Set(ByVal value As String)
            varSelectStatement = value
        End Set
    End Property

    Public Property TableName() As String
        Get
            Return varTableName
        End Get
        Set(ByVal value As String)
            varTableName = value
        End Set
    End Property

    Public Property UnformattedSqlStatement() As String
        Get
            Return varUnformattedSqlQueryStatement
        End Get
        Set(ByVal value As String)
            varUnformattedSqlQueryStatement = value
        End Set
    End Property


    Public Property Relation() As DataRelation
        Get
            Return varRelation
        End Get
        Set(ByVal value As DataRelation)
            varRelation = value
        End Set
    End Property
    Public ReadOnly Property FormattedQueryStatement(Optional ByVal PrefixSymbol As Char = "y"c) As String
        Get

            If SelectStatement = "" And UnformattedSqlStatement = "" Then
                Return ""
            ElseIf SelectStatement = "" Then
                Return GenerateParameterizedSQL(UnformattedSqlStatement, PrefixSymbol)
            ElseIf UnformattedSqlStatement = "" Then
                Return SelectStatement
            Else
                Return SelectStatement & " WHERE " & GenerateParameterizedSQL(UnformattedSqlStatement, PrefixSymbol)
            End If

        End Get
    End Property

    ''' <summary>
    ''' An empty string compares equal to Nothing, so empty criteria give Nothing rather than an
    ''' empty array. Unlike FormattedQueryStatement, no exception is caught here, so criteria the
    ''' parser cannot handle throw to the caller.
    ''' </summary>
    Public ReadOnly Property Parameters(Optional ByVal PrefixSymbol As Char = "y"c) As System.Data.IDbDataParameter()
        Get
            Dim Result As System.Data.IDbDataParameter()
            If UnformattedSqlStatement <> Nothing Then
                Dim DefinitionSet As DataDefinition() = GenerateParametersFromSQL(UnformattedSqlStatement, PrefixSymbol)
                ReDim Result(DefinitionSet.Length - 1)
                For I As Integer = 0 To DefinitionSet.Length - 1
                    Result(I) = DefinitionSet(I).Parameter
                Next
                Return Result
            Else
                Return Nothing
            End If
        End Get
    End Property
    ''' <summary>
    ''' Walks back from the end and returns the last run of non-space characters, so " 1 AND B"
    ''' gives B. Text ending in white space, such as "Name " before an "=", gives Nothing.
    ''' </summary>
    Private Shared Function GetFieldName(ByVal Split As String) As String
        Dim Temp As String = Nothing
        For I As Integer = Split.Length - 1 To 0 Step -1
            If Char.IsWhiteSpace(Split(I)) = False Then
                Temp = Split(I) & Temp
            Else
                Return Temp
            End If
        Next I
        Return Temp
    End Function
    ''' <summary>
    ''' If the text starts with a double quote, the value runs to the closing quote, spaces kept, so
    ''' a quoted New York gives New York. Otherwise it runs from the first character that is no
    ''' space to the next space, so " Smith AND B" gives Smith. Empty text gives Nothing.
    ''' </summary>
    Private Shared Function GetFieldValue(ByVal Split As String) As String
        Try
            Dim TempStr As String = Nothing
            Dim DelimChar As Char
            For i As Integer = 0 To Split.Length - 1
                If Split(0) = """" Then
                    DelimChar = """"c
                Else
                    DelimChar = " "c
                End If
                If Split(i) <> DelimChar Then
                    TempStr += Split(i)
                ElseIf i > 0 AndAlso (DelimChar = """"c OrElse TempStr <> "") Then
                    Exit For
                End If
            Next i
            Return TempStr
        Catch ex As Exception
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' If either set is Nothing the result is Nothing, not the other set. Otherwise set 1 is
    ''' followed by set 2, so lengths 2 and 3 give 5 entries with set 2 at indexes 2 to 4.
    ''' </summary>
    Public Shared Function CombineParameterSets(ByVal ParameterSet1 As System.Data.IDbDataParameter(), ByVal ParameterSet2 As System.Data.IDbDataParameter()) As System.Data.IDbDataParameter()
        Dim Result As System.Data.IDbDataParameter()
        If ParameterSet1 IsNot Nothing And ParameterSet2 IsNot Nothing Then
            ReDim Result(ParameterSet1.Length + ParameterSet2.Length - 1)
            For I As Integer = 0 To ParameterSet1.Length - 1
                Result(I) = ParameterSet1(I)
            Next
            For I As Integer = 0 To ParameterSet2.Length - 1
                Result(I + ParameterSet1.Length) = ParameterSet2(I)
            Next
            Return Result
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' The form is read from the shared DataManagement.DataProvider at call time. ODBC uses a bare
    ''' "?", so its parameters bind by position and their order must follow the text; MySql gives
    ''' "?" plus the name and every other provider "@" plus the name. If reading the provider
    ''' throws, the result is empty.
    ''' </summary>
    Private Shared Function GenerateParameterSymbol(ByVal FieldReferenceName As String) As String
        Try
            Select Case DataManagement.DataProvider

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
    Private Shared Function GenerateParametersFromSQL(ByVal Criteria As String, ByVal FormatterSymbol As Char) As DataDefinition()
        ' Segment i gives the name of pair i and segment i+1 gives its value, so "Name= Smith"
        ' yields the name Name and the value Smith; an "=" inside a double-quoted value stays in
        ' it. Text with no "=" gives a name with no value, and the lookup below then throws.
        Dim SplitString() As String = System.Text.RegularExpressions.Regex.Split(Criteria, "=(?=(?:[^""]*""[^""]*"")*[^""]*$)")
        Dim ParamList As New ArrayList
        Dim Values As New ArrayList
        ' Segment 0 holds only a name and the last segment only a value; each middle segment
        ' starts with the previous value and ends with the next name. "A= 1 AND B= 2" splits into
        ' "A", " 1 AND B" and " 2", giving names A, B and values 1, 2. The AND is dropped here and
        ' added back by GenerateParameterizedSQL.
        For I As Integer = 0 To SplitString.Length - 1
            If I = 0 Then
                ParamList.Add(GetFieldName(SplitString(I)))
            ElseIf I = SplitString.Length - 1 Then
                Values.Add(GetFieldValue(SplitString(I)))
            Else
                ParamList.Add(GetFieldName(SplitString(I)))
                Values.Add(GetFieldValue(SplitString(I)))
            End If
        Next
        Dim DataSet As DataDefinition() = New DataDefinition() {}
        For Each Param As String In ParamList
            ' Growing the array by one each pass makes DataSet.Length - 1 the index of the current
            ' name, which selects the value at the same index.
            ReDim Preserve DataSet(DataSet.Length)
            Dim NewParam As New DataDefinition
            NewParam.Parameter = ProviderFactory.GenerateParameter(DataManagement.DataProvider)
            NewParam.Parameter.ParameterName = GenerateParameterSymbol(FormatterSymbol & Param)
            NewParam.Parameter.Value = Values(DataSet.Length - 1)
            NewParam.UnformattedParameterName = Param
            DataSet(DataSet.Length - 1) = NewParam
        Next
        Return DataSet
    End Function
    Private Shared Function GenerateParameterizedSQL(ByVal SqlCriteria As String, ByVal FormatterSymbol As Char) As String
        Try
            ' Each pair is rebuilt as " name=placeholder" and joined by " AND", so pairs are ANDed
            ' whatever joined them in the input; any exception gives an empty string.
            Dim [ParamArray]() As DataDefinition = GenerateParametersFromSQL(SqlCriteria, FormatterSymbol)
            Dim Criteria As String = Nothing
            For I As Integer = 0 To [ParamArray].Length - 1
                With [ParamArray](I)
                    If I > 0 Then Criteria += " AND"
                    Criteria += " " & .UnformattedParameterName & "=" & GenerateParameterSymbol(FormatterSymbol & .UnformattedParameterName)
                End With
            Next
            Return Criteria
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Public fields and the parameterless constructor let XmlSerializer write and rebuild this
    ''' class.
    ''' </summary>
    <Serializable()> Public Class DataRelation

        'Must explicitly designate Serializable otherwise the childtables won't be persisted - Problem of course, is that the Data Relation object has this one terrible feature.

        Public RelationName As String

        Public ParentColumnName As String
        Public ChildColumnName As String
        Public ParentTable As String

        ''' <summary>
        ''' Only the column names are carried over: each side is a fresh DataColumn that belongs to
        ''' no table.
        ''' </summary>
        Public Function GenerateDataRelation() As System.Data.DataRelation
            Return New System.Data.DataRelation(RelationName, New DataColumn(ParentColumnName), New DataColumn(ChildColumnName))
        End Function
        Public Sub New(ByVal RelationName As String, ByVal ParentColumn As String, ByVal ChildColumn As String, ByVal ParentTable As String)
            Me.RelationName = RelationName
            ParentColumnName = ParentColumn
            ChildColumnName = ChildColumn
            Me.ParentTable = ParentTable
        End Sub

        Public Sub New()
        End Sub
    End Class
End Class

Public Class DataDefinition

    Private varParameter As System.Data.IDbDataParameter
    Private vartUnformattedParameterName As String
    Public Property UnformattedParameterName() As String
        Get
            Return vartUnformattedParameterName
        End Get
        Set(ByVal value As String)
            vartUnformattedParameterName = value
        End Set
    End Property
    Public Property Parameter() As System.Data.IDbDataParameter
        Get
            Return varParameter
        End Get
        Set(ByVal value As System.Data.IDbDataParameter)
            varParameter = value
        End Set
    End Property

End Class
End Namespace
