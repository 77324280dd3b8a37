Option Compare Binary
Option Explicit On

Namespace DranoTro.Components.Fields

    ''' <summary>
    ''' Field_DataType keeps only the Integer: the values 0 to 16 must not change.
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
        Correspondence = 17
        TextAreaDontTrack = 18
        Picklist = 19
        Link = 20
        Item = 21
    End Enum

    ''' <summary>
    ''' FieldDefinitionQueryPolicy stores entries by member name, so renaming a member loses saved entries.
    ''' </summary>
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
        ReadOnlyFields = 14
        EditableFields = 15
        VisibleInWebClient = 16
        VisibleInSearch = 17
        VisibleToEnduser = 18
        User = 19
        Persistent = 20
        NotificationTagSubstitution = 21
        NewWorkOrder = 22
        Batchable = 23
        None = 24
    End Enum

    Partial Public Class Field

        ''' <summary>
        ''' The column kinds of GetDataTypeString, named by the FieldDataType they stand for.
        ''' </summary>
        Public Enum DataTypeEnum As Integer
            Text = FieldDataType.Text
            Number = FieldDataType.Number
            Currency = FieldDataType.Currency
            Date_Time = FieldDataType.DateTime
            Image = FieldDataType.Attachment
            Description = FieldDataType.Memo
        End Enum

    End Class

End Namespace
