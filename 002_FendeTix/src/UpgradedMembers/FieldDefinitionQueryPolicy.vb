' Declares the policy and condition-operator enums for UpgradedMembers, plus a
' DranoTro.Components.Fields copy of FieldDataType and FieldQueryPolicy with explicit values.
' Because the numbers run in the same order as the implicitly numbered UpgradedMembers versions,
' an Integer cast between the parallel enums lands on the same member.
Namespace UpgradedMembers
<Serializable()> Public Enum FieldQueryPolicy
    [All]
    ContentListing
    SearchQuery
    Restrictions
    [Import]
    [Export]
    Lookup
    Report
    WebClientSubmit
    WebClientSubmitSimple
    WebClientListing
    Groupable
    Statistic
    BatchChange
End Enum

''' <summary>
''' Operators come in positive and negated pairs; RuleCondition maps each one to display text and
''' back.
''' </summary>
<Serializable()> Public Enum ConditionOperatorType
    EqualTo
    NotEqualTo
    Contains
    NotContains
    NewerThan
    NotNewerThan
    OlderThan
    NotOlderThan
    MoreThan
    NotMoreThan
    LessThan
    NotLessThan
End Enum
End Namespace

Namespace DranoTro.Components.Fields

''' <summary>
''' Values 0 to 16 match the implicit numbering of UpgradedMembers.FieldDataType, which is what the
''' Integer in FieldDefinition.Field_DataType holds.
''' </summary>
<Serializable()> Public Enum FieldDataType As Integer
    Text = 0
    List = 1
    Number = 2
    Currency = 3
    DateTime = 4
    KnowledgeBaseLookup = 5
    UserLookup = 6
    AssetLookup = 7
    DepartmentLookup = 8
    LocationLookup = 9
    ProductLookup = 10
    CompanyLookup = 11
    FolderLookup = 12
    Attachment = 13
    [Password] = 14
    [Memo] = 15
    [Boolean] = 16
End Enum

<Serializable()> Public Enum FieldQueryPolicy As Integer
    [All] = 0
    ContentListing = 1
    SearchQuery = 2
    Restrictions = 3
    [Import] = 4
    [Export] = 5
    Lookup = 6
    Report = 7
    WebClientSubmit = 8
    WebClientSubmitSimple = 9
    WebClientListing = 10
    Groupable = 11
    Statistic = 12
    BatchChange = 13
End Enum
End Namespace
