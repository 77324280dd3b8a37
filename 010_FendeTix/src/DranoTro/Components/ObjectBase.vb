' Maps one database record, data row, reader row or XML document onto a generic object whose
' values live in a FieldCollection keyed by column name, along with the name of the table they
' came from. The shared Load overloads build the instance, choosing a table-based, backup or plain
' type. The constructors run Load and copy its field collection and table name into the new
' object. Save, Create and Delete pass the table name and this object to the data layer, with Save
' scoped by the numeric Identifier field. The Format helpers normalise loosely typed field values
' and fall back to defaults.
Imports FendeTix.DranoTro.Components.Fields

Namespace DranoTro.Components
<Serializable()>
Public Class ObjectBase
    Implements IDisposable

#Region " Methods "

#Region " Constructors "

    ''' <summary>
    ''' Runs Load with BaseObject and copies only the field collection and table name, so
    ''' ObjectBaseType keeps its default. Load returns Nothing for a null row or any failure, and
    ''' the member access on the next line then throws NullReferenceException out of this
    ''' constructor.
    ''' </summary>
    Public Sub New(ByVal DataRow As DataRow)
        Dim objObjectBase As ObjectBase = ObjectBase.Load(DataRow, TheObjectBaseType.BaseObject)

        Me.ObjectFieldCollection = objObjectBase.ObjectFieldCollection
        Me.ObjectTable = objObjectBase.ObjectTable
    End Sub

    ''' <summary>
    ''' Same copy step as the DataRow constructor, from an object deserialized from XML; a failed
    ''' deserialization ends in NullReferenceException here.
    ''' </summary>
    Public Sub New(ByVal XML As String)
        Dim objObjectBase As ObjectBase = ObjectBase.Load(XML)

        Me.ObjectFieldCollection = objObjectBase.ObjectFieldCollection
        Me.ObjectTable = objObjectBase.ObjectTable
    End Sub

    ''' <summary>
    ''' Load reads the reader's current row, so the caller must already have advanced the reader
    ''' onto a row.
    ''' </summary>
    Public Sub New(ByVal DataReader As IDataReader, ByVal TableName As String)
        Dim objObjectBase As ObjectBase = ObjectBase.Load(DataReader, TableName)

        Me.ObjectFieldCollection = objObjectBase.ObjectFieldCollection
        Me.ObjectTable = objObjectBase.ObjectTable
    End Sub

    Public Sub New()

    End Sub

#End Region

#Region " ObjectBase Methods "

    ''' <summary>
    ''' Identifier is parsed as a Long with invariant culture, so only the parsed number is written
    ''' into the WHERE clause. For example "42" gives "WHERE Identifier=42", while "4a" returns a
    ''' Response of Unknown without calling the data layer.
    ''' </summary>
    Public Overridable Function Save() As Response
        Dim lIdentifier As Long
        If Not Long.TryParse(Identifier, System.Globalization.NumberStyles.Integer, System.Globalization.CultureInfo.InvariantCulture, lIdentifier) Then
            Return New Response(TheRequestResponse.Unknown)
        End If
        Return Data.DataManagement.Objects_Save(ObjectTable, Me, "WHERE Identifier=" & lIdentifier.ToString(System.Globalization.CultureInfo.InvariantCulture))
    End Function

    Public Overridable Function Create() As Response
        Return Data.DataManagement.Objects_Create(ObjectTable, Me)
    End Function

    ''' <summary>
    ''' The data layer's result is narrowed with CInt and returned as a TheRequestResponse value.
    ''' </summary>
    Public Overridable Function Delete() As TheRequestResponse
        Return CInt(Data.DataManagement.Objects_Delete(ObjectTable, Me.Identifier))
    End Function


#End Region

#Region " Functions "

    ''' <summary>
    ''' dtFunctions.GetDeserializedClass deserializes into a plain ObjectBase, and a Nothing result
    ''' is passed straight through.
    ''' </summary>
    Public Shared Function Load(ByVal XML As String) As ObjectBase
        Dim mObjectBase As ObjectBase = CType(dtFunctions.GetDeserializedClass(XML, GetType(ObjectBase)), ObjectBase)
        If mObjectBase Is Nothing Then Return Nothing

        Return mObjectBase

    End Function


    ''' <summary>
    ''' ObjectType picks the instance: BaseObject asks GetInstanceFromTable using the record's table
    ''' name, BackupObject makes an ObjectBackup, and any other value makes a plain ObjectBase. Any
    ''' exception is swallowed and returns Nothing, including a failed cast and a Nothing instance
    ''' hitting the next member access.
    ''' </summary>
    Public Shared Function Load(ByVal DataRecord As DatabaseRecord, Optional ByVal ObjectType As TheObjectBaseType = TheObjectBaseType.BaseObject) As ObjectBase
        Try
            If DataRecord Is Nothing = False Then

                Dim mObjectBase As ObjectBase

                Select Case ObjectType
                    Case TheObjectBaseType.BaseObject
                        mObjectBase = CType(Data.DataManagement.GetInstanceFromTable(DataRecord.TableName), ObjectBase)
                    Case TheObjectBaseType.BackupObject
                        Dim mObjectBackup As New ObjectBackup
                        mObjectBase = CType(mObjectBackup, ObjectBase)
                    Case Else
                        mObjectBase = New ObjectBase
                End Select

                ' Clears whatever fields the new instance started with, so only the record's
                ' columns remain.
                mObjectBase.ObjectFieldCollection.Clear()
                mObjectBase.ObjectTable = DataRecord.TableName
                For i As Integer = 0 To DataRecord.Count - 1

                    Dim sFieldName As String = DataRecord(i).Name
                    ' Database nulls are stored as an empty string, so every column still gets a
                    ' field; the IDataReader overload skips null columns instead.
                    Dim mValue As Object = ""
                    If (IsDBNull(DataRecord(i).Value) = False) Then
                        mValue = DataRecord(i).Value
                    End If
                    mObjectBase.ObjectFieldCollection.Add(sFieldName, mValue)

                Next

                Return mObjectBase

            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Mirrors the DatabaseRecord overload. The table name and field names come from the row's
    ''' DataTable, and values are read by column ordinal.
    ''' </summary>
    Public Shared Function Load(ByVal DataRow As DataRow, Optional ByVal ObjectType As TheObjectBaseType = TheObjectBaseType.BaseObject) As ObjectBase
        Try
            If DataRow Is Nothing = False Then

                Dim mObjectBase As ObjectBase

                Select Case ObjectType
                    Case TheObjectBaseType.BaseObject
                        mObjectBase = CType(Data.DataManagement.GetInstanceFromTable(DataRow.Table.TableName), ObjectBase)
                    Case TheObjectBaseType.BackupObject
                        Dim mObjectBackup As New ObjectBackup
                        mObjectBase = CType(mObjectBackup, ObjectBase)
                    Case Else
                        mObjectBase = New ObjectBase
                End Select

                mObjectBase.ObjectFieldCollection.Clear()
                mObjectBase.ObjectTable = DataRow.Table.TableName
                For i As Integer = 0 To DataRow.Table.Columns.Count - 1

                    Dim sFieldName As String = DataRow.Table.Columns(i).ColumnName
                    Dim mValue As Object = ""
                    If (IsDBNull(DataRow(i)) = False) Then
                        mValue = DataRow(i)
                    End If
                    mObjectBase.ObjectFieldCollection.Add(sFieldName, mValue)

                Next

                Return mObjectBase

            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Unlike the other Load overloads, the instance lookup is not inside a Try. A lookup that
    ''' fails or yields Nothing therefore throws to the caller.
    ''' </summary>
    Public Shared Function Load(ByVal DataReader As IDataReader, ByVal TableName As String) As ObjectBase
        If (DataReader IsNot Nothing) Then

            Dim mObjectBase As ObjectBase = CType(Data.DataManagement.GetInstanceFromTable(TableName), ObjectBase)
            mObjectBase.ObjectFieldCollection.Clear()
            mObjectBase.ObjectTable = TableName

            For i As Integer = 0 To DataReader.FieldCount - 1
                Try
                    ' Null columns get no field at all. If reading a value throws, the column is
                    ' retried with GetDateTime when its type name is exactly DATETIME; any other
                    ' failing column is skipped silently.
                    If (Not IsDBNull(DataReader(i))) Then
                        mObjectBase.ObjectFieldCollection.Add(DataReader.GetName(i), CType(CType(DataReader, Object), IDataRecord)(CInt(i)))
                    End If
                Catch ex As Exception
                    Try
                        If (DataReader.GetDataTypeName(i).ToString = "DATETIME") Then
                            If (Not IsDBNull(DataReader(i))) Then
                                mObjectBase.ObjectFieldCollection.Add(DataReader.GetName(i), DataReader.GetDateTime(i))
                            End If
                        End If
                    Catch
                    End Try
                End Try
            Next

            Return mObjectBase

        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Type needs a public parameterless constructor and must derive from ObjectBase; otherwise the
    ''' exception is caught and the function returns Nothing. The new instance is given only the
    ''' field collection and table name.
    ''' </summary>
    Public Function ConvertTo(ByVal Type As Type) As Object
        Try

            Dim NewObjectBase As Object = Activator.CreateInstance(Type)
            CType(NewObjectBase, ObjectBase).ObjectFieldCollection = Me.ObjectFieldCollection
            CType(NewObjectBase, ObjectBase).ObjectTable = Me.ObjectTable

            Return NewObjectBase

        Catch ex As Exception
        End Try

    End Function

    ''' <summary>
    ''' Worked cases: Value "true" with DefaultValue False formats to Boolean True, matches the type
    ''' and returns the original string "true". Value "ABC" with DefaultValue 0 stays a String,
    ''' differs from Integer and is returned unchanged. Nothing or DBNull returns DefaultValue. A
    ''' Nothing DefaultValue makes GetType throw, and the Catch then returns that Nothing.
    ''' </summary>
    Public Shared Function FormatPropertyValue(ByVal Value As Object, ByVal DefaultValue As Object) As Object
        Try
            ' First, to ensure that value is not of an odd datatype, we will
            ' attempt to format the value
            Dim mFormattedValue As Object = FormatValueToDataType(Value)

            If (mFormattedValue IsNot Nothing) Then
                If (Not IsDBNull(mFormattedValue)) Then
                    ' The type test uses the formatted value, but it is the unformatted Value that
                    ' is returned.
                    If (mFormattedValue.GetType Is DefaultValue.GetType) Then
                        'Same Type. Great! Return the Value...
                        Return Value
                    Else

                        'Value is not of DefaultValue's type
                        If (mFormattedValue Is Nothing) Then
                            'Value is Nothing. Return DefaultValue
                            Return DefaultValue
                        Else

                            If (Value IsNot Nothing) Then
                                If Value = "" Then
                                    'Value = Nothing. Return DefaultValue
                                    Return DefaultValue
                                Else
                                    'Return Value
                                    Return Value
                                End If
                            Else
                                'Return Value
                                Return Value
                            End If

                        End If
                    End If
                Else
                    Return DefaultValue
                End If
            Else
                Return DefaultValue
            End If

        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function

    ''' <summary>
    ''' Uses the same type test as the other overload. The fallback comes from invoking
    ''' DefaultValuePointer with Args, and a mismatched non-empty value is converted with
    ''' Convert.ChangeType. Nothing is caught here, so Value "ABC" with DefaultType Integer throws
    ''' FormatException from ChangeType to the caller.
    ''' </summary>
    Public Shared Function FormatPropertyValue(ByVal Value As Object, ByVal DefaultType As Type, ByVal DefaultValuePointer As [Delegate], Optional ByVal Args() As Object = Nothing) As Object
        ' First, to ensure that value is not of an odd datatype, we will
        ' attempt to format the value
        Dim mFormattedValue As Object = FormatValueToDataType(Value)

        If (mFormattedValue IsNot Nothing) Then

            If (mFormattedValue.GetType Is DefaultType) Then
                'Same Type. Great! Return the Value...
                Return Value
            Else

                'Value is not of DefaultValue's type
                If (mFormattedValue = "") Then
                    Return DefaultValuePointer.DynamicInvoke(Args)
                Else
                    Return Convert.ChangeType(Value, DefaultType)
                End If

            End If
        Else
            Return DefaultValuePointer.DynamicInvoke(Args)
        End If

    End Function

    ''' <summary>
    ''' Numeric strings become Integer through CInt, which rounds to even: with a period decimal
    ''' separator, "12.7" gives 13 and "2.5" gives 2. "true" and "false" in any letter case become
    ''' Boolean. A numeric string past the Integer range, such as "99999999999", overflows and the
    ''' Catch returns the original string. Non-strings pass through, and Nothing yields Nothing.
    ''' </summary>
    Public Shared Function FormatValueToDataType(ByVal Value As Object) As Object
        Try
            If (Value IsNot Nothing) Then
                If (TypeOf Value Is String) Then
                    'Make sure that the value is not a string
                    If (IsNumeric(Value)) Then
                        'Numeric Value (Ex: "123")
                        Return CInt(Value)
                    Else
                        'Not Numeric Value (Ex: "ABC")
                        Select Case Value.ToString.ToLower
                            Case "true"
                                Return True
                            Case "false"
                                Return False
                            Case Else
                                Return Value
                        End Select
                    End If
                Else
                    Return Value
                End If
            End If
        Catch
            Return Value
        End Try
    End Function

    ''' <summary>
    ''' Returns CStr of Value unless it is Nothing or compares equal to an empty string or to
    ''' Nothing. Any failure in the comparison or conversion also returns DefaultValue.
    ''' </summary>
    Public Shared Function FormatPropertyValueToString(ByVal Value As Object, ByVal DefaultValue As String) As String
        Try
            If (Value IsNot Nothing) Then
                If (Value = "" Or Value = Nothing) Then
                    'Value = Nothing. Return DefaultValue
                    Return DefaultValue
                Else
                    'Return Value
                    Return CStr(Value)
                End If
            Else
                'Return DefaultValue
                Return DefaultValue
            End If

        Catch ex As Exception
            Return DefaultValue
        End Try
    End Function


#End Region

#End Region

#Region " Properties "

    Private varObjectFieldCollection As New FieldCollection
    ''' <summary>
    ''' XmlIgnore keeps the field collection out of XmlSerializer output for this class.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public Property ObjectFieldCollection() As FieldCollection
        Get
            Return Me.varObjectFieldCollection
        End Get
        Set(ByVal value As FieldCollection)
            Me.varObjectFieldCollection = value
        End Set
    End Property

    Private varObjectTable As String
    Public Property ObjectTable() As String
        Get
            Return Me.varObjectTable
        End Get
        Set(ByVal value As String)
            Me.varObjectTable = value
        End Set
    End Property

    ''' <summary>
    ''' Neither Load nor ConvertTo sets or copies this, so it stays BaseObject unless a caller
    ''' assigns it.
    ''' </summary>
    Private varObjectBaseType As TheObjectBaseType = TheObjectBaseType.BaseObject
    Public Property ObjectBaseType() As TheObjectBaseType
        Get
            Return Me.varObjectBaseType
        End Get
        Set(ByVal value As TheObjectBaseType)
            Me.varObjectBaseType = value
        End Set
    End Property

    ''' <summary>
    ''' Read and written through the field whose reference name is Identifier; Save parses this text
    ''' as a Long.
    ''' </summary>
    Public Property Identifier() As String
        Get
            Return CStr(Me.GetFieldByReference("Identifier").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("Identifier").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Backed by the field whose reference name is Identifier_GUID.
    ''' </summary>
    Public Property GUID() As String
        Get
            Return CStr(Me.GetFieldByReference("Identifier_GUID").Field_Value)
        End Get
        Set(ByVal value As String)
            Me.GetFieldByReference("Identifier_GUID").Field_Value = value
        End Set
    End Property

    ''' <summary>
    ''' Delegates the lookup to FieldCollection.Field_GetByReference. Identifier, GUID and
    ''' ObjectBaseCollection's DataSet loader all reach fields through this method.
    ''' </summary>
    Public Function GetFieldByReference(ByVal FieldReferenceName As String) As Field
        Dim objFieldCollection As FieldCollection = Me.ObjectFieldCollection
        Return Me.ObjectFieldCollection.Field_GetByReference(FieldReferenceName)
    End Function

#Region " IDisposable Support "

    Private disposedValue As Boolean ' To detect redundant calls

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        If Not Me.disposedValue Then 'prevents redundant actions from being taken on this object instance

        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' This code added by Visual Basic to correctly implement the disposable pattern.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

#End Region

#End Region

End Class


End Namespace
