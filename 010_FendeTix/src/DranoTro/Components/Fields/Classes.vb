' Holds field name/value pairs, their column definitions and per-definition query policies, and
' the lists that hold and search them. A Field carries a reference name and a value, and its
' property converts the value on the way in and on the way out. FieldCollection finds, creates and
' filters Fields for building SQL text, while FieldDefinitionGrid and FieldDefinitionCollection
' keep definitions keyed by reference name and object type. FieldDefinitionCollection changes its
' own list only after FieldManagement reports success. Option Compare Binary makes every name
' comparison below case-sensitive, so "identifier" and "Identifier" are different keys.
Option Compare Binary
Option Explicit On

Imports FendeTix.DranoTro
Imports FendeTix.DranoTro.Components
Imports FendeTix.DranoTro.Components.SQL

Namespace DranoTro.Components.Fields

    <Serializable()> _
    <System.Xml.Serialization.XmlInclude(GetType(Field))> _
    Public Class FieldCollection
        Inherits System.Collections.ArrayList

        ''' <summary>
        ''' Searches by reference name in list order and returns the first match. A name not present
        ''' is added as a new Field with a Nothing value, so a lookup never returns Nothing and each
        ''' miss grows the collection by one. The match uses the Field_ReferenceName getter, which
        ''' trims trailing spaces from the stored name, so a Field stored as "Status " is found by
        ''' "Status".
        ''' </summary>
        Public Function [Field_GetByReference](ByVal FieldReferenceName As String) As Field
            ' The server's threads read the session's settings at the same time, and a read adds
            ' the field it does not find: one read at a time.
            SyncLock Me.SyncRoot
                For Each Field As Field In Me
                    If Field.Field_ReferenceName = FieldReferenceName Then
                        Return Field
                    End If
                Next

                'No field exists, so we'll just make one:
                Dim NewField As New Field(FieldReferenceName, Nothing)
                ' The add happens inside the lock, so two threads asking for the same missing name
                ' cannot both add it.
                Me.Add(NewField)

                Return NewField
            End SyncLock
        End Function

        ''' <summary>
        ''' This default property goes through Field_GetByReference, so reading collection("Name")
        ''' for an absent name adds that field rather than merely testing for it.
        ''' </summary>
        Default Public Shadows ReadOnly Property [Item](ByVal FieldReferenceName As String) As Field
            Get
                Return Me.[Field_GetByReference](FieldReferenceName)
            End Get
        End Property

        ''' <summary>
        ''' Shadows the ArrayList indexer to return a typed Field. An element that is not a Field
        ''' makes the CType throw InvalidCastException, and an index outside 0 to Count-1 throws
        ''' from the base.
        ''' </summary>
        Default Public Shadows ReadOnly Property [Item](ByVal Index As Integer) As Field
            Get
                Return CType(MyBase.Item(Index), Field)
            End Get
        End Property

        ''' <summary>
        ''' Both overloads build the Field and pass it to ArrayList.Add, which returns the new
        ''' element's zero-based index. Neither checks for an existing field with the same name, and
        ''' when names repeat, Field_GetByReference returns the earliest one.
        ''' </summary>
        Public Overloads Function [Add](ByVal FieldReferenceName As String, ByVal FieldValue As Object) As Integer
            Return Me.Add(New Field(FieldReferenceName, FieldValue))
        End Function

        Public Overloads Function [Add](ByVal FieldReferenceName As String, ByVal FieldValue As Object, ByVal FieldDefinition As FieldDefinition) As Integer
            Return Me.Add(New Field(FieldReferenceName, FieldValue, FieldDefinition))
        End Function

        ''' <summary>
        ''' Builds an array of the fields whose value is one of seven simple types, skipping the
        ''' "Identifier" field unless ConvertIdentifierField is True. The Field_Value setter stores
        ''' Boolean and Integer values as strings, so those arrive here as String. The array grows
        ''' by one element per kept field and stays Nothing when none qualify, so callers get
        ''' Nothing rather than an empty array; any exception also yields Nothing.
        ''' </summary>
        Public Function [ConvertToArray](Optional ByVal ConvertIdentifierField As Boolean = False) As Field()
            Try
                Dim FieldArray() As Field = Nothing
                Dim ArrayPosition = 0
                ' Example: with the default argument, fields Identifier="5", Name="Ann" and
                ' Notes=Nothing give a one-element array holding Name. Notes fails the type test
                ' because TypeOf on Nothing is False, and Identifier is skipped by the Select Case
                ' below.
                For i As Integer = 0 To (Me.Count - 1)
                    Dim var_Field As Field = Me.Item(i)

                    If var_Field IsNot Nothing Then
                        ' Any value of another type, such as Decimal, Long or a custom object,
                        ' leaves the field out of the array.
                        If (TypeOf var_Field.Field_Value Is String) Or _
                        (TypeOf var_Field.Field_Value Is Integer) Or _
                        (TypeOf var_Field.Field_Value Is Double) Or _
                        (TypeOf var_Field.Field_Value Is Boolean) Or _
                        (TypeOf var_Field.Field_Value Is Int16) Or _
                        (TypeOf var_Field.Field_Value Is Single) Or _
                        (TypeOf var_Field.Field_Value Is DateTime) Then
                            Try
                                If Not IsNothing(var_Field.Field_Value) Then

                                    If Not ConvertIdentifierField Then
                                        Dim CompareField_ReferenceName As String = var_Field.Field_ReferenceName
                                        ' Only the exact, case-sensitive reference name
                                        ' "Identifier" is excluded. Continue For skips the append
                                        ' below and moves to the next index.
                                        Select Case CompareField_ReferenceName
                                            Case "Identifier"
                                                'We can't add an Identifier value to regular arrays (such as the one we're
                                                'using for generating SQL queries) (it's a primary key).
                                                Continue For

                                            Case Else
                                                'The code to add this value to the array is contained
                                                'writen at the bottom of this control.  To maintain
                                                'the code's clarity, only the exceptional conditions
                                                'are listed above.
                                        End Select

                                        ' ReDim Preserve copies the array into one element more
                                        ' each time, keeping earlier entries, and ArrayPosition
                                        ' always equals the count of fields kept so far.
                                        ReDim Preserve FieldArray(ArrayPosition)
                                        ' Me(i) goes through the Integer default property and is
                                        ' the same object as var_Field.
                                        FieldArray(ArrayPosition) = Me(i)

                                        ArrayPosition += 1
                                    Else
                                        ' With ConvertIdentifierField True, every field that
                                        ' passed the type test is appended, Identifier included.
                                        ReDim Preserve FieldArray(ArrayPosition)
                                        FieldArray(ArrayPosition) = Me(i)

                                        ArrayPosition += 1
                                    End If

                                End If
                            Catch ex As Exception
                                'This field doesn't have a value, so we'll omit it from the array List
                            End Try
                        End If
                    End If
                Next

                Return FieldArray

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

    End Class

    ''' <summary>
    ''' Describes one column-like field: display and reference names, data type, owning object type
    ''' and table, widths, primary-key and database-column flags, and two query policies. Public
    ''' fields and a parameterless constructor let XmlSerializer rebuild it, and XmlInclude names
    ''' the nested policy type for the XML serializer.
    ''' </summary>
    <Serializable()> _
    <System.Xml.Serialization.XmlInclude(GetType(FieldDefinitionQueryPolicy))> _
    Public Class FieldDefinition
        Public Field_Name As String
        Public Field_ReferenceName As String
        Public Field_DataType As Integer
        Public Field_ObjectType As Integer = 28
        Public Field_Table As String
        Public Field_CharacterWidth As Integer = 60
        Public Field_IsPrimaryKey As Boolean = False
        Public Field_IsUserDefined As Boolean = False
        Public Field_Values As System.Collections.ArrayList
        ''' <summary>
        ''' Each new definition starts with its own empty policy objects, so two definitions share a
        ''' policy only when one is assigned. An empty policy reports False for every entry.
        ''' </summary>
        Public Field_DefinitionQueryPolicy As New FieldDefinitionQueryPolicy
        Public Field_DefinitionCurrentPolicy As New FieldDefinitionQueryPolicy
        Public Field_IsEditableList As Boolean = False
        Public Field_IsDatabaseColumn As Boolean = True
        Public Field_ColumnWidth As Integer = 100
        Public Field_Properties As New ArrayList

        ''' <summary>
        ''' Allows for table reference when publishing data
        ''' </summary>
        ''' <remarks></remarks>
        Public Field_ReferenceTable As String

        ''' <summary>
        ''' Sets only the reference name, data type and character width; the FieldDataType value is
        ''' kept as its Integer, and every other field keeps its declared default, such as
        ''' Field_ColumnWidth 100 and Field_IsDatabaseColumn True.
        ''' </summary>
        Public Sub New(ByVal FieldReferenceName As String, ByVal FieldDataType As FieldDataType, _
                       ByVal FieldCharacterWidth As Integer)
            Field_ReferenceName = FieldReferenceName
            Field_DataType = FieldDataType
            Field_CharacterWidth = FieldCharacterWidth
        End Sub

        Public Sub New(ByVal Name As String, ByVal ReferenceName As String, ByVal DataType As FieldDataType, _
                       ByVal ObjectType As TheObjectType, ByVal Table As String, ByVal CharacterWidth As Integer, _
                       ByVal IsPrimaryKey As Boolean, ByVal FieldDefinitionQueryPolicy As FieldDefinitionQueryPolicy)

            Field_Name = Name
            Field_ReferenceName = ReferenceName
            Field_DataType = DataType
            Field_ObjectType = ObjectType
            Field_Table = Table
            Field_CharacterWidth = CharacterWidth
            Field_IsPrimaryKey = IsPrimaryKey

            ' A Nothing policy argument keeps the empty policy created by the field initializer,
            ' so this constructor never leaves Field_DefinitionQueryPolicy as Nothing.
            If FieldDefinitionQueryPolicy IsNot Nothing Then
                Me.Field_DefinitionQueryPolicy = FieldDefinitionQueryPolicy
            End If

        End Sub

        Public Sub New()
        End Sub

    End Class

    ''' <summary>
    ''' Represents one named value with an optional definition. Values pass through FormatValue when
    ''' stored and FormatProperty when read, so what comes back can differ from what was set in type
    ''' or in trailing spaces.
    ''' </summary>
    <Serializable()> _
    <System.Xml.Serialization.XmlInclude(GetType(FieldDefinition))> _
    Public Class Field
        ''' <summary>
        ''' Creates a new instance of the Field class
        ''' </summary>
        ''' <param name="FieldReferenceName"> - The literal (or internal) name of a field
        ''' to be associated with the value provided in the next argument.</param>
        ''' <param name="FieldValue"> - The object to be associated with the field name as already
        ''' provided in the previous argument.</param>
        ''' <remarks></remarks>
        Public Sub New(ByVal FieldReferenceName As String, ByVal FieldValue As Object, ByVal FieldDefinition As FieldDefinition)
            Me.Field_ReferenceName = FieldReferenceName
            Me.Field_Value = FieldValue
            Me.Field_Definition = FieldDefinition
        End Sub

        Public Sub New(ByVal FieldReferenceName As String, _
                       ByVal FieldValue As Object)
            Me.Field_ReferenceName = FieldReferenceName
            Me.Field_Value = FieldValue
        End Sub

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Makes a deep copy by a binary serialize/deserialize round trip, which also copies the
        ''' attached FieldDefinition and its policies because each of those classes is marked
        ''' Serializable. Any failure, including a value object that cannot be serialized, returns
        ''' Nothing instead of throwing.
        ''' </summary>
        Public Shared Function [Clone]([OriginalField] As Field) As Field

            Try
                Dim Stream As New System.IO.MemoryStream()
                Dim bin As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
                bin.Serialize(Stream, OriginalField)
                ' The stream must be rewound after writing, otherwise Deserialize would start
                ' reading at the end and fail.
                Stream.Position = 0
                Return CType(bin.Deserialize(Stream), Field)
            Catch ex As Exception
                Return Nothing
            End Try

        End Function

        ''' <summary>
        ''' Holds the raw stored value. Reading or writing this public field directly skips both
        ''' FormatValue and FormatProperty, so it can hold a Boolean or Integer that the property
        ''' would have turned into a string.
        ''' </summary>
        Public varField_Value As Object
        ''' <summary>
        ''' Example: setting True stores "True" and setting 42 stores "42". Reading a stored "Open
        ''' " returns "Open", and a stored DBNull reads as Nothing.
        ''' </summary>
        Property [Field_Value]() As Object
            Get
                Return FormatProperty(varField_Value)
            End Get
            Set(ByVal value As Object)
                Me.varField_Value = FormatValue(value)
            End Set
        End Property

        Private varField_ReferenceName As String
        ''' <summary>
        ''' The setter keeps the name exactly as given, while the getter trims trailing spaces, so
        ''' "Priority  " is stored untouched but compares and returns as "Priority".
        ''' </summary>
        Public Property [Field_ReferenceName]() As String
            Get
                Return FormatProperty(varField_ReferenceName)
            End Get
            Set(ByVal value As String)
                Me.varField_ReferenceName = value
            End Set
        End Property

        Private varField_Definition As FieldDefinition
        Public Property [Field_Definition]() As FieldDefinition
            Get
                Return varField_Definition
            End Get
            Set(ByVal value As FieldDefinition)
                Me.varField_Definition = value
            End Set
        End Property

        Public Shared Function [GetFieldName]([FieldReferenceName] As String) As String

        End Function

        ''' <summary>
        ''' Performs the read-side conversion: DBNull becomes Nothing, a non-empty String loses
        ''' trailing whitespace, and every other value, Nothing included, is returned unchanged. An
        ''' empty String equals Nothing under VB comparison and is returned as it is.
        ''' </summary>
        Public Shared Function [FormatProperty]([Value] As Object) As Object
            Try
                If Not IsDBNull([Value]) Then
                    If TypeOf [Value] Is String Then
                        If Not CBool(Value = Nothing) Then
                            Return CType([Value], String).TrimEnd
                        Else
                            Return [Value]
                        End If
                    ElseIf TypeOf [Value] Is Integer Then
                        Return [Value]
                    ElseIf TypeOf [Value] Is DateTime Then
                        Return [Value]
                    Else
                        Return [Value]
                    End If
                Else
                    Return Nothing
                End If
            Catch ex As Exception
                ' If anything throws, the value comes back untouched.
                Return [Value]
            End Try
        End Function

        ''' <summary>
        ''' Performs the write-side conversion used by the Field_Value setter: a Boolean becomes
        ''' "True" or "False" and an Integer becomes its digits, e.g. 42 becomes "42". Every other
        ''' type, including Int16, Nothing and DBNull, passes through unchanged, because TypeOf Is
        ''' Integer matches only a 32-bit integer.
        ''' </summary>
        Public Shared Function [FormatValue]([Value] As Object) As Object

            Try

                If TypeOf [Value] Is Boolean Then
                    Return [Value].ToString
                ElseIf TypeOf [Value] Is Integer Then
                    Return [Value].ToString
                Else
                    Return [Value]
                End If

            Catch ex As Exception
                Return [Value]
            End Try
        End Function

        ''' <summary>
        ''' Builds one name=value SQL comparison. "Identifier" is emitted unquoted as a whole number
        ''' through CLng, e.g. value "17" gives Identifier=17, and a non-numeric value makes CLng
        ''' throw. Any other field's value is wrapped in double quotes with each embedded double
        ''' quote doubled, e.g. Status holding Say "hi" gives Status="Say ""hi""", and a Nothing
        ''' value gives Status="".
        ''' </summary>
        Public Function [GetFormattedSqlCriteria]() As String

            'No longer quotation enclose the _FieldReferenceName.

            Select Case Me.Field_ReferenceName
                Case "Identifier" 'It is a primary key and hence we will format the
                    'criteria accordingly.
                    Return "Identifier=" & CLng(Me.Field_Value)
                Case Else
                    Return Me.Field_ReferenceName & "=" & Chr(34) & Replace(CStr(Me.Field_Value), Chr(34), Chr(34) & Chr(34)) & Chr(34)
            End Select

        End Function

        'Array to Field to Array conversion functions

        ''' <summary>
        ''' Converts the field into an array, consisting of its elemental value
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks>
        ''' Index 0 is associated with the field's reference name<br />
        ''' Index 1 is associated with the field's value
        ''' </remarks>
        Public Function [ToArray]() As Object()
            ' The value is read through Field_Value, so it is already formatted: trimmed, and a
            ' stored Boolean or Integer comes out as a string.
            Dim FieldList(1) As Object
            FieldList(0) = Me.Field_ReferenceName
            FieldList(1) = Me.Field_Value

            Return FieldList

        End Function

        ''' <summary>
        ''' Builds a FieldManagement.Field from the provided array
        ''' </summary>
        ''' <param name="Array"></param>
        ''' <remarks>
        ''' Array(0) specifies the Field Reference Name<br />
        ''' Array(1) specifies the Field Value
        ''' </remarks>
        Public Function [FromArray]([Array]() As Object) As Field
            ' Overwrites this instance's name and value and returns Me rather than a new Field.
            ' The value passes through the setter, so an Integer 5 in Array(1) is stored as "5".
            ' An array shorter than two elements throws IndexOutOfRangeException, and Nothing
            ' returns Nothing and leaves the instance untouched.
            If Not ([Array] Is Nothing) Then
                Me.Field_ReferenceName = CType([Array](0), String)
                Me.Field_Value = [Array](1)


                Return Me
            Else
                Return Nothing
            End If
        End Function

    End Class

    ''' <summary>
    ''' Keeps a set of enabled query policies, each stored in Policy_Entries as the text of its
    ''' FieldQueryPolicy ToString. This class never reads Policy_CanModify.
    ''' </summary>
    <Serializable()> _
    Public Class FieldDefinitionQueryPolicy
        Public Policy_CanModify As Boolean = False
        Public Policy_Entries As New ArrayList

        ''' <summary>
        ''' The getter tests membership by the policy's ToString text. The setter adds the name only
        ''' when it is absent and removes it only when it is present, so it never adds a duplicate,
        ''' and setting the state a policy already has does nothing.
        ''' </summary>
        Default Public Property [IsPolicy](ByVal FieldQueryPolicy As FieldQueryPolicy) As Boolean
            Get
                Dim Index As Integer = Me.Policy_Entries.IndexOf _
                                       (FieldQueryPolicy.ToString)
                If Index > -1 Then
                    Return True
                Else
                    Return False
                End If
            End Get
            Set(ByVal Modify As Boolean)
                Dim PolicyName As String = FieldQueryPolicy.ToString
                If Me.[IsPolicy](FieldQueryPolicy) = True And Modify = False Then
                    Me.Policy_Entries.Remove(PolicyName)
                ElseIf Me.[IsPolicy](FieldQueryPolicy) = False And Modify = True Then
                    Me.Policy_Entries.Add(PolicyName)
                End If
            End Set
        End Property

        ''' <summary>
        ''' Reflects over the public fields of FieldQueryPolicy, keeps only the compile-time
        ''' constants (IsLiteral), and sets each one through IsPolicy. Passing Nothing to GetValue
        ''' works because constants need no instance. SetAll(True) therefore lists each constant's
        ''' name once, and SetAll(False) removes those names.
        ''' </summary>
        Public Sub SetAll(ByVal SetAllTo As Boolean)
            Dim QueryPolicyConstants() As System.Reflection.FieldInfo
            QueryPolicyConstants = GetType(FieldQueryPolicy).GetFields()

            For Each QueryPolicyConstantField As System.Reflection.FieldInfo In QueryPolicyConstants
                If QueryPolicyConstantField.IsLiteral Then 'Then we found a constant field!
                    Me.[IsPolicy](QueryPolicyConstantField.GetValue(Nothing)) = SetAllTo
                End If
            Next
        End Sub


        Public Sub New()
        End Sub

    End Class

    ''' <summary>
    ''' Holds a plain list of definitions that makes no FieldManagement calls and rejects duplicate
    ''' names on add. This class never touches FieldParameters.
    ''' </summary>
    <Serializable()> _
    <System.Xml.Serialization.XmlInclude(GetType(FieldDefinition))> _
    Public Class FieldDefinitionGrid

        Public FieldDefinitions As New ArrayList
        Public FieldParameters As New ArrayList

        ''' <summary>
        ''' Rejects a definition whose reference name matches an existing one, whatever its object
        ''' type, or whose non-empty Field_Name matches an existing Field_Name. Example: with
        ''' "Priority" held for WorkOrder, adding "Priority" for Asset returns
        ''' FieldDefinitionExists. The object itself is stored, not a copy, so later changes to it
        ''' show in the grid.
        ''' </summary>
        Public Function [AddNewDefinition]([FieldDefinition] As FieldDefinition) As TheRequestResponse

            If Not FieldDefinition Is Nothing Then
                For Each FieldDefinitionExisting As FieldDefinition In Me.FieldDefinitions
                    ' An empty or Nothing Field_Name on the new definition never counts as a name
                    ' match, so only the reference name decides in that case.
                    If FieldDefinitionExisting.Field_ReferenceName = FieldDefinition.Field_ReferenceName Or _
                       (Not String.IsNullOrEmpty(FieldDefinition.Field_Name) AndAlso _
                        FieldDefinitionExisting.Field_Name = FieldDefinition.Field_Name) Then
                        'A field definition already exists with the same reference name
                        Return TheRequestResponse.FieldDefinitionExists
                    End If
                Next

                'A field definition does not yet exist
                Me.FieldDefinitions.Add(FieldDefinition)
                Return TheRequestResponse.True
            Else
                Return TheRequestResponse.FieldDefinitionError
                'We were passed a nothing reference for the
                'FieldDefinition argument.
            End If

        End Function

        ''' <summary>
        ''' Copies the arguments into a new FieldDefinition and hands it to the object overload, so
        ''' the same duplicate rules apply. A Nothing policy keeps the new definition's default
        ''' empty policy.
        ''' </summary>
        Public Function [AddNewDefinition](ByVal Name As String, ByVal ReferenceName As String, _
                       ByVal DataType As FieldDataType, ByVal ObjectType As TheObjectType, _
                       ByVal Table As String, ByVal CharacterWidth As Integer, _
                       ByVal IsPrimaryKey As Boolean, _
                       ByVal FieldDefinitionQueryPolicy As FieldDefinitionQueryPolicy, _
                       Optional ByVal IsDatabaseColumn As Boolean = True) As TheRequestResponse

            Dim NewFieldDefinition As New FieldDefinition

            NewFieldDefinition.Field_Name = Name
            NewFieldDefinition.Field_ReferenceName = ReferenceName
            NewFieldDefinition.Field_DataType = DataType
            NewFieldDefinition.Field_ObjectType = ObjectType
            NewFieldDefinition.Field_Table = Table
            NewFieldDefinition.Field_CharacterWidth = CharacterWidth
            NewFieldDefinition.Field_IsPrimaryKey = IsPrimaryKey
            NewFieldDefinition.Field_IsDatabaseColumn = IsDatabaseColumn

            If Not FieldDefinitionQueryPolicy Is Nothing Then
                NewFieldDefinition.Field_DefinitionQueryPolicy = FieldDefinitionQueryPolicy
            End If

            Return AddNewDefinition(NewFieldDefinition)

        End Function

        ''' <summary>
        ''' This shorthand fixes object type WorkOrder, not a primary key, the default policy and a
        ''' database column.
        ''' </summary>
        Public Function [AddNewDefinition](ByVal Name As String, ByVal ReferenceName As String, ByVal DataType As FieldDataType, _
            ByVal Table As String, ByVal CharacterWidth As Integer) As TheRequestResponse
            Return AddNewDefinition(Name, ReferenceName, DataType, TheObjectType.WorkOrder, Table, CharacterWidth, False, Nothing, True)
        End Function

        ''' <summary>
        ''' Both object type and reference name must match, and only the first such definition is
        ''' removed. Returning right after Remove matters, because continuing a For Each over an
        ''' ArrayList after it changes throws InvalidOperationException. Returns False when nothing
        ''' matched.
        ''' </summary>
        Public Function [RemoveDefinition](ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As TheRequestResponse
            For Each FieldDefinition As FieldDefinition In Me.FieldDefinitions
                If FieldDefinition.Field_ObjectType = ObjectType And _
                   FieldDefinition.Field_ReferenceName = FieldReferenceName Then
                    Me.FieldDefinitions.Remove(FieldDefinition)
                    Return TheRequestResponse.True
                    'The field has been removed from the collection and no more need
                    'be done, so we'll just exit this sub.

                End If
            Next

            Return TheRequestResponse.False

        End Function

        ''' <summary>
        ''' Builds a new grid holding the same definition objects whose object type matches. Because
        ''' it uses AddNewDefinition, a later entry that shares a reference name or Field_Name with
        ''' an earlier one is dropped. The result's FieldParameters is empty.
        ''' </summary>
        Public Function [Definitions_FilterBy_ObjectType]([ObjectType] As TheObjectType) As FieldDefinitionGrid
            Dim tempFieldDefinitionGrid As New FieldDefinitionGrid

            For Each _FieldDefinition As FieldDefinition In Me.FieldDefinitions
                If _FieldDefinition.Field_ObjectType = [ObjectType] Then
                    tempFieldDefinitionGrid.AddNewDefinition(_FieldDefinition)
                End If
            Next

            Return tempFieldDefinitionGrid
        End Function

        ''' <summary>
        ''' Matches on Field_Name, not on the reference name, and returns the first hit. When
        ''' nothing matches, the loop ends and the function returns Nothing, the default for its
        ''' type.
        ''' </summary>
        Public Function [Definitions_GetByName]([Name] As String) As FieldDefinition
            Try
                For Each FieldDefinition As FieldDefinition In FieldDefinitions
                    If FieldDefinition.Field_Name = [Name] Then
                        'We found a field that matches the name
                        Return FieldDefinition
                    End If
                Next
            Catch ex As Exception
                'Error encountered: return nothing
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Looks up each name with the single-name overload and skips names not found. A repeated
        ''' name adds one entry, because AddNewDefinition rejects the second. A Nothing array
        ''' returns Nothing, while an empty array returns an empty grid.
        ''' </summary>
        Public Function [Definitions_GetByName]([Names]() As String) As FieldDefinitionGrid
            Dim tempFieldDefinitionGrid As New FieldDefinitionGrid

            If Not [Names] Is Nothing Then
                For Each RequestedName As String In [Names]
                    Dim FieldDefinition As FieldDefinition = Definitions_GetByName(RequestedName)
                    If Not FieldDefinition Is Nothing Then
                        tempFieldDefinitionGrid.AddNewDefinition(FieldDefinition)
                    End If
                Next
                Return tempFieldDefinitionGrid
            Else
                Return Nothing
            End If

        End Function

        ''' <summary>
        ''' Maps an object type to its lower-case key, with KnowledgeBase mapping to "article". Any
        ''' value not listed returns Nothing.
        ''' </summary>
        Public Function [ConvertDefinitionType_FromObjectType](ByVal ObjectType As TheObjectType) As String
            Select Case ObjectType
                Case TheObjectType.Asset
                    Return "asset"
                Case TheObjectType.Company
                    Return "company"
                Case TheObjectType.KnowledgeBase
                    Return "article"
                Case TheObjectType.Product
                    Return "product"
                Case TheObjectType.User
                    Return "user"
                Case TheObjectType.WorkOrder
                    Return "work_order"
            End Select
        End Function

        ''' <summary>
        ''' Gives the same keys by folder type. This method has no product case, so a product folder
        ''' type, like any other unlisted one, returns Nothing.
        ''' </summary>
        Public Function [ConvertDefinitionType_FromFolderType](ByVal FolderType As TheFolderType) As String
            Select Case FolderType
                Case TheFolderType.Asset
                    Return "asset"
                Case TheFolderType.Company
                    Return "company"
                Case TheFolderType.KnowledgeBase
                    Return "article"
                Case TheFolderType.Users
                    Return "user"
                Case TheFolderType.WorkOrders
                    Return "work_order"
            End Select
        End Function

        Public Sub New()
        End Sub

    End Class

    ''' <summary>
    ''' Holds several definition lists. The XmlInclude lets the XML serializer write FieldDefinition
    ''' items found in the untyped ArrayList.
    ''' </summary>
    <Serializable()> _
    <System.Xml.Serialization.XmlInclude(GetType(FieldDefinition))> _
    Public Class FieldDefinitionCollectionExportClass
        Public FieldDefinitionCollections As New ArrayList
        Public Sub New()
        End Sub
    End Class

    ''' <summary>
    ''' Add, Remove and the keyed setter first ask FieldManagement to apply the change and change
    ''' the local list only when that call returns True; BaseAdd skips that step. Add and Remove use
    ''' Shadows, so calls made through an ArrayList reference reach the base methods instead.
    ''' </summary>
    <Serializable()> _
    Public Class FieldDefinitionCollection
        Inherits ArrayList

        Default Public Overloads Property Item(ByVal FieldReferenceName As String, ByVal ObjectType As TheObjectType) As FieldDefinition
            Get
                ' Returns the first definition in list order that matches both object type and
                ' reference name, skipping Nothing entries.
                For Each FieldDefinition As FieldDefinition In Me
                    If Not FieldDefinition Is Nothing Then
                        If FieldDefinition.Field_ObjectType = ObjectType And _
                           FieldDefinition.Field_ReferenceName = FieldReferenceName Then
                            'We have found the requested FieldDefinition
                            Return FieldDefinition
                        End If
                    End If
                Next
                'The requested object could not be found
                Return Nothing
            End Get
            Set(ByVal Value As FieldDefinition)
                ' When Field_Update returns True the local list may change; when it returns False
                ' an exception is raised and the local list stays as it was. The old entry is
                ' removed and Value is appended at the end, so its index changes, and if no local
                ' entry matches, nothing is added. Exit Property stops the loop right after the
                ' list changed.
                If FieldManagement.Field_Update(FieldReferenceName, Value, False) Then
                    'The underlying mechanism has been propagated with the provided
                    'update details.
                    'We will now update the local reference.

                    For Each FieldDefinition As FieldDefinition In Me
                        If Not FieldDefinition Is Nothing Then
                            If FieldDefinition.Field_ObjectType = ObjectType And _
                               FieldDefinition.Field_ReferenceName = FieldReferenceName Then
                                'We have found the requested FieldDefinition
                                MyBase.Remove(FieldDefinition)
                                MyBase.Add(Value)
                                Exit Property
                            End If
                        End If
                    Next
                Else
                    Throw New Exception("Unable to update selected field.")
                End If
            End Set
        End Property

        ''' <summary>
        ''' Returns the _FieldDefinition referenced by the provided FieldReferenceName
        ''' </summary>
        ''' <param name="FieldReferenceName">The reference name of the FieldDefinition to be retrievied.</param>
        ''' <remarks>This is a read-only property</remarks>
        Default Public Overloads ReadOnly Property [Item](ByVal FieldReferenceName As String) As FieldDefinition
            Get
                ' Object type is ignored here, so when one reference name exists for several
                ' object types, the entry earliest in the list is returned.
                For Each FieldDefinition As FieldDefinition In Me
                    If Not FieldDefinition Is Nothing Then
                        If FieldDefinition.Field_ReferenceName = FieldReferenceName Then
                            'We have found the requested FieldDefinition
                            Return FieldDefinition
                        End If
                    End If
                Next
                'The requested object could not be found
                Return Nothing
            End Get
        End Property

        Public Shadows Function [Add](ByVal FieldDefinition As FieldDefinition) As Boolean
            ' The definition is appended only after FieldManagement.Field_Add returns True, and
            ' that result is returned. No local duplicate check is made.
            If FieldManagement.Field_Add(FieldDefinition) Then
                MyBase.Add(FieldDefinition)
                Return True
            End If

            Return False

        End Function

        Public Shadows Function [Remove](ByVal ReferenceName As String, ByVal ObjecType As TheObjectType) As Boolean
            ' Returns True whenever Field_Remove succeeded, even if no local entry matched. Only
            ' the first local match is removed, and returning right after MyBase.Remove avoids
            ' moving the enumerator over a changed list.
            If FieldManagement.Field_Remove(ReferenceName, ObjecType) Then
                For Each Field As FieldDefinition In Me
                    If Field.Field_ReferenceName = ReferenceName And _
                       Field.Field_ObjectType = ObjecType Then

                        MyBase.Remove(Field)
                        Return True

                    End If
                Next
                Return True
            Else
                Return False
            End If
        End Function

        Public Function [BaseAdd](ByVal FieldDefinition As FieldDefinition) As Boolean
            ' Appends directly, without calling FieldManagement, and always reports True.
            MyBase.Add(FieldDefinition)
            Return True
        End Function

    End Class

End Namespace
