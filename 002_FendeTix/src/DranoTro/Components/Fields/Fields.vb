Imports FendeTix.DranoTro.StructureLibrary


Namespace DranoTro.Components.Fields

'''Contains all information required to properly address a database field. 
<Serializable(), Xml.Serialization.XmlInclude(GetType(FieldDefinitionQueryPolicy))> Public Class FieldDefinition

    Public Field_Name As String
    '''The unique identifier for this field.  This is the identifier which will be used
    '''to define all aspects of how this field should be addressed.
    Public Field_ReferenceName As String
    '''The data type that is returned by the field.
    Public Field_DataType As Integer

    '''Default indicator of what kind of object this type is.  May not be used, but is available for future use
    Public Field_ObjectType As Integer = 0
    '''the table where this field is located
    Public Field_Table As String
    '''The character width intended for this field.
    Public Field_CharacterWidth As Integer = 60
    '''Indicates whether this field is used as the primary key for it's specified table.
    Public Field_IsPrimaryKey As Boolean = False
    '''Indicates whether this field was added by the user.
    Public Field_IsUserDefined As Boolean = False
    '''Stores values into a collection as discovered by the Organization class.
    Public Field_Values As ArrayList
    '''Default policy for all fields.
    Public Field_DefinitionQueryPolicy As FieldDefinitionQueryPolicy = New FieldDefinitionQueryPolicy
    Public Field_DefinitionCurrentPolicy As FieldDefinitionQueryPolicy = New FieldDefinitionQueryPolicy

    '''Internal field that indicates through class methdos whether the user selected this as an option to have an editable list.
    Public Field_IsEditableList As Boolean = False

    '''Indicates whether this field would be located in a database (as opposed to a doc file).
    Public Field_IsDatabaseColumn As Boolean = True
    Public Field_ColumnWidth As Integer = 100

    Public Field_Properties As New ArrayList


    Public Sub New(ByVal FieldReferenceName As String, ByVal FieldDataType As FieldDataType, ByVal FieldCharacterWidth As Integer)
        Field_ReferenceName = FieldReferenceName
        Field_DataType = FieldDataType
        Field_CharacterWidth = FieldCharacterWidth
    End Sub

    Public Sub New(ByVal Name As String, ByVal ReferenceName As String, ByVal DataType As FieldDataType, ByVal ObjectType As TheObjectType, ByVal Table As String, ByVal CharacterWidth As Integer, ByVal IsPrimaryKey As Boolean, ByVal FieldDefinitionQueryPolicy As FieldDefinitionQueryPolicy)
        Field_Name = Name
        Field_ReferenceName = ReferenceName
        Field_DataType = DataType
        Field_ObjectType = ObjectType
        Field_Table = Table
        Field_CharacterWidth = CharacterWidth
        Field_IsPrimaryKey = IsPrimaryKey

        If FieldDefinitionQueryPolicy IsNot Nothing Then Field_DefinitionQueryPolicy = FieldDefinitionQueryPolicy
    End Sub

    Public Sub New()

    End Sub
End Class


'''Contains information about an individual field.  Includes properties for determining whether this field should be used as criteria or a result.
<Serializable(), Xml.Serialization.XmlInclude(GetType(FieldDefinition))> Public Class Field
    Public varField_Value As Object

    '''Get or set the value contained within this field.
    Public Property Field_Value() As Object
        Get
            Return FormatProperty(varField_Value)
        End Get
        Set(ByVal Value As Object)
            varField_Value = FormatValue(Value)
        End Set
    End Property
    Private varField_ReferenceName As String

    '''Get or set the identifier associated with this field.
    Public Property Field_ReferenceName() As String
        Get
            Return FormatProperty(varField_ReferenceName)
        End Get
        Set(ByVal Value As String)
            varField_ReferenceName = Value
        End Set
    End Property
    Private varField_Definition As FieldDefinition

    '''Get or set the associated default field .
    Public Property Field_Definition() As FieldDefinition
        Get
            Return varField_Definition
        End Get
        Set(ByVal Value As FieldDefinition)
            varField_Definition = Value
        End Set
    End Property

    Public Shared Function GetFieldName(ByVal FieldReferenceName As String) As String
        Dim EndResult As String

        Return EndResult
    End Function

    Public Sub New(ByVal FieldReferenceName As String, ByVal FieldValue As Object, ByVal FieldDefinition As FieldDefinition)
        Field_ReferenceName = FieldReferenceName
        Field_Value = FieldValue
        Field_Definition = FieldDefinition
    End Sub

    Public Sub New(ByVal FieldReferenceName As String, ByVal FieldValue As Object)
        Field_ReferenceName = FieldReferenceName
        Field_Value = FieldValue
    End Sub

    Public Sub New()

    End Sub

    Public Shared Function FormatProperty(ByVal Value)
        Try
            If IsDBNull(Value) = False Then
                If TypeOf (Value) Is String Then
                    If Not Value = Nothing Then
                        Return Value.ToString.TrimEnd
                    Else
                        Return Value
                    End If
                ElseIf TypeOf (Value) Is Integer Then
                    Return Value
                ElseIf TypeOf (Value) Is DateTime Then
                    Return Value
                Else
                    Return Value
                End If
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Return Value
        End Try
    End Function

    Public Shared Function FormatValue(ByVal Value As Object)
        Try
            If TypeOf (Value) Is Boolean Then

                Return Value.ToString
            ElseIf TypeOf (Value) Is Integer Then
                Return Value.ToString
            Else
                Return Value
            End If
        Catch ex As Exception
            Return Value
        End Try
    End Function

    Public Function GetFormattedSqlCriteria() As String
        If Field_ReferenceName = "Identifier" Then
            Return "Identifier=" & CLng(Field_Value)
        Else
            Return Field_ReferenceName & "=" & Chr(34) & Replace(CStr(Field_Value), Chr(34), Chr(34) & Chr(34)) & Chr(34)
        End If
    End Function

    Public Function ToArray() As Object()
        Dim ReturnArray(1) As Object
        ReturnArray(0) = Field_ReferenceName
        ReturnArray(1) = Field_Value

        Return ReturnArray
    End Function

    Public Function FromArray(ByVal Array() As Object) As Field
        If Array Is Nothing = False Then
            Field_ReferenceName = Array(0)
            Field_Value = Array(1)

            Return Me
        Else
            Return Nothing
        End If
    End Function

End Class

<Serializable()> Public Class FieldDefinitionQueryPolicy


    Public Policy_CanModify As Boolean = False
    Public Policy_Entries As New ArrayList()


    Public Sub New()

    End Sub


    Default Public Property IsPolicy(ByVal FieldQueryPolicy As FieldQueryPolicy) As Boolean
        Get
            If Policy_Entries.IndexOf(FieldQueryPolicy.ToString) > -1 Then
                Return True
            Else
                Return False
            End If
        End Get
        Set(ByVal Value As Boolean)

            Dim PolicyString As String = FieldQueryPolicy.ToString

            If IsPolicy(FieldQueryPolicy) = False And Value = False Then
                'do nothing

            ElseIf IsPolicy(FieldQueryPolicy) = True And Value = False Then
                Policy_Entries.Remove(PolicyString)

            ElseIf IsPolicy(FieldQueryPolicy) = False And Value = True Then
                Policy_Entries.Add(PolicyString)
            ElseIf IsPolicy(FieldQueryPolicy) = True And Value = True Then
                'do nothing
            End If


        End Set
    End Property

    Public Sub SetAll(ByVal SetAllTo As Boolean)
        Dim FieldInformation As System.Reflection.FieldInfo() = GetType(FieldQueryPolicy).GetFields()
        For Each FieldQueryPolicy As System.Reflection.FieldInfo In FieldInformation
            If FieldQueryPolicy.IsLiteral Then

                IsPolicy(CType(FieldQueryPolicy.GetValue(Nothing), Integer)) = SetAllTo
            End If
        Next

    End Sub

End Class
End Namespace
