' Describes fields as serializable metadata. A FieldDefinition holds a field's names, its data
' type stored as a plain Integer, its owning object type and table, its display widths and two
' FieldDefinitionQueryPolicy objects. FieldDefinitionQueryPolicy records which FieldQueryPolicy
' uses apply to a field by keeping the member names as strings in an ArrayList, and its default
' indexer reads, adds or removes a single name. XmlInclude on FieldDefinition lets XmlSerializer
' write the policy objects it holds.
Imports System.Collections
Imports System.Xml.Serialization

Namespace UpgradedMembers
<Serializable()> _
Public Enum FieldDataType
    Text
    List
    Number
    Currency
    DateTime
    KnowledgeBaseLookup
    UserLookup
    AssetLookup
    DepartmentLookup
    LocationLookup
    ProductLookup
    CompanyLookup
    FolderLookup
    Attachment
    [Password]
    [Memo]
    [Boolean]
End Enum


<Serializable(), XmlInclude(GetType(FieldDefinitionQueryPolicy))> Public Class FieldDefinition
    Public Field_Name As String
    Public Field_ReferenceName As String
    ''' <summary>
    ''' Kept as Integer, so the constructors store the enum's ordinal, e.g. FieldDataType.Currency
    ''' is saved as 3.
    ''' </summary>
    Public Field_DataType As Integer
    Public Field_ObjectType As Integer = TheObjectType.WorkOrder
    Public Field_Table As String
    Public Field_CharacterWidth As Integer = 60
    Public Field_IsPrimaryKey As Boolean = False
    Public Field_IsUserDefined As Boolean = False
    Public Field_Values As ArrayList
    Public Field_DefinitionQueryPolicy As New FieldDefinitionQueryPolicy
    Public Field_DefinitionCurrentPolicy As New FieldDefinitionQueryPolicy
    ' List properties
    Public Field_IsEditableList As Boolean = False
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
        ' The default policy created with the field is replaced only when a non-null policy is
        ' passed, so this field is never left as Nothing by this constructor.
        If FieldDefinitionQueryPolicy Is Nothing = False Then Field_DefinitionQueryPolicy = FieldDefinitionQueryPolicy
    End Sub
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor, and every field then keeps its
    ''' declared default.
    ''' </summary>
    Public Sub New()

    End Sub


End Class

<Serializable()> Public Class FieldDefinitionQueryPolicy
    Public Policy_CanModify As Boolean = False
    ''' <summary>
    ''' Holds member names such as "SearchQuery", not numbers, so renaming a FieldQueryPolicy member
    ''' breaks stored entries.
    ''' </summary>
    Public Policy_Entries As New ArrayList
    Default Property IsPolicy(ByVal FieldQueryPolicy As FieldQueryPolicy) As Boolean
        Get
            If Policy_Entries.IndexOf(FieldQueryPolicy.ToString) > -1 Then Return True
            Return False
        End Get
        Set(ByVal Value As Boolean)

            ' The value being passed is false, but the entry already exists'
            ' meaning that we therefore must delete / remove it'
            Dim Entry As String = FieldQueryPolicy.ToString
            ' The list changes only when the requested state differs from the current one, so
            ' setting True twice adds no duplicate and clearing an absent name does nothing.
            If Me(FieldQueryPolicy) = True And Value = False Then
                Policy_Entries.Remove(Entry)
                ' The value being passed is true, but no entry exists for it
                ' meaning we have to add it
            ElseIf Me(FieldQueryPolicy) = False And Value = True Then
                Policy_Entries.Add(Entry)
            End If
        End Set
    End Property
    Public Sub SetAll(ByVal SetAllTo As Boolean)
        ' GetFields on an enum also returns its instance value field; the IsLiteral test keeps
        ' only the declared members, so SetAll(True) adds all 14 names including All.
        For Each FieldInfo As System.Reflection.FieldInfo In GetType(FieldQueryPolicy).GetFields
            If FieldInfo.IsLiteral Then
                Me.IsPolicy(FieldInfo.GetValue(Nothing)) = SetAllTo
            End If
        Next
    End Sub
End Class
End Namespace
