' Provides ArrayList-based collections for folders, folder permissions and named settings,
' together with the rule model used for automation. SettingsCollection finds a Setting by
' case-insensitive name and creates it on a miss, whether the access is a read or a write. A Rule
' pairs RuleCondition and RuleAction lists, and RuleCollection finds rules by case-insensitive
' name. RuleCondition converts operators to and from their display text and picks which operators
' suit a field data type. The XmlInclude lists name the concrete types XmlSerializer may meet in
' Object-typed members.
Imports FendeTix.DranoTro
Imports System.Xml.Serialization

Namespace UpgradedMembers
<Serializable()> Public Class FolderHierarchyCollection
    Inherits ArrayList

    Public Function Add(ByVal Folder As DranoTro.Components.Folder) As Integer
        Return MyBase.Add(Folder)
    End Function

    ''' <summary>
    ''' Declared without a type, so it returns Object and callers must cast to Folder.
    ''' </summary>
    Public Default Overloads ReadOnly Property Item(ByVal Index As Integer)
        Get
            Return MyBase.Item(Index)
        End Get
    End Property
End Class

<Serializable(), XmlInclude(GetType(FolderPermissionEntry))> Public Class FolderPermissionEntryCollection
    Inherits ArrayList


    ''' <summary>
    ''' The entry is appended first, and then this collection is assigned back to the parent, so the
    ''' parent refers to this instance afterwards even if it held another list before.
    ''' </summary>
    Public Overloads Function Add(ByVal FolderPermissionEntry As FolderPermissionEntry, ByVal Parent As DranoTro.Components.Folder) As Integer
        Dim RetVal As Integer = MyBase.Add(FolderPermissionEntry)
        Parent.FolderPermissionEntries = Me
        Return RetVal
    End Function

    ''' <summary>
    ''' Empties the list and then reattaches it to the parent, the same as Add does.
    ''' </summary>
    Public Function Clear(ByVal Parent As DranoTro.Components.Folder)
        MyBase.Clear()
        Parent.FolderPermissionEntries = Me
    End Function

    ''' <summary>
    ''' Builds a new list of only the entries whose Type equals ObjectType, e.g. two User entries
    ''' and one Group entry give a two-item list for User. If an element is not a
    ''' FolderPermissionEntry, the cast throws and the whole unfiltered collection is returned
    ''' instead.
    ''' </summary>
    Public Function GenerateFolderPermissionEntries(ByVal ObjectType As TheObjectType) As ArrayList
        Try
            With Me
                Dim TmpArrayList As New ArrayList
                For Each FolderPermissionEntry As FolderPermissionEntry In Me
                    If FolderPermissionEntry.Type = ObjectType Then TmpArrayList.Add(FolderPermissionEntry)
                Next
                Return TmpArrayList
            End With

        Catch ex As Exception
            Return Me
        End Try
    End Function
End Class


<Serializable(), XmlInclude(GetType(Setting))> Public Class SettingsCollection
    Inherits ArrayList

    ''' <summary>
    ''' Matching lowercases both sides, so "MailServer" and "mailserver" find the same Setting. A
    ''' read miss appends a new Setting with a Nothing value and returns Nothing, so even reading
    ''' can grow the collection.
    ''' </summary>
    Public Default Property Item(ByVal SettingName As String) As Object
        Get
            Dim TheSetting As Setting
            For Each TheSetting In Me
                If TheSetting.SettingName.ToLower = SettingName.ToLower Then Return TheSetting.SettingValue
            Next
            ' If the setting value could not be found '
            ' create a new one, with the named by the requested value '
            TheSetting = New Setting
            TheSetting.SettingName = SettingName
            Add(TheSetting)
            Return TheSetting.SettingValue
        End Get
        Set(ByVal Value As Object)
            Dim TheSetting As Setting
            For Each TheSetting In Me
                ' Updates the first matching Setting in place and leaves the property; only a miss
                ' falls through and appends.
                If TheSetting.SettingName.ToLower = SettingName.ToLower Then
                    TheSetting.SettingValue = Value
                    Exit Property
                End If
            Next
            ' If the setting name could not be located, '
            ' then create a new setting by that name'
            TheSetting = New Setting
            TheSetting.SettingName = SettingName
            TheSetting.SettingValue = Value
            Add(TheSetting)
        End Set
    End Property

    ''' <summary>
    ''' On a miss, DefaultValue is stored and returned, so later one-argument reads see it. An
    ''' existing Setting wins even when its value is Nothing.
    ''' </summary>
    Public Default Property Item(ByVal SettingName As String, ByVal DefaultValue As Object) As Object
        Get
            Dim TheSetting As Setting
            For Each TheSetting In Me
                If TheSetting.SettingName.ToLower = SettingName.ToLower Then Return TheSetting.SettingValue
            Next
            ' If the setting value could not be found '
            ' create a new one, with the named by the requested value '
            TheSetting = New Setting
            TheSetting.SettingName = SettingName
            TheSetting.SettingValue = DefaultValue
            Add(TheSetting)
            Return TheSetting.SettingValue
        End Get
        Set(ByVal Value As Object)
            ' DefaultValue plays no part in a write; this simply forwards to the one-argument
            ' setter.
            Item(SettingName) = Value
        End Set
    End Property

End Class


''' <summary>
''' SettingValue is typed Object, and each XmlInclude here names a type it may hold so that
''' XmlSerializer can write and read it back.
''' </summary>
<Serializable(), XmlInclude(GetType(NotificationCollection)), XmlInclude(GetType(DranoTro.Components.User)), XmlInclude(GetType(DranoTro.Components.WorkOrder)), XmlInclude(GetType(DranoTro.Components.Folder)), XmlInclude(GetType(DranoTro.Components.Fields.FieldCollection)), XmlInclude(GetType(DranoTro.Components.KnowledgeBaseArticle)), XmlInclude(GetType(DranoTro.Components.Asset)), XmlInclude(GetType(DranoTro.Components.Company)), XmlInclude(GetType(RuleCollection)), XmlInclude(GetType(DranoTro.Components.ReportQuery))> Public Class Setting
    Private varSettingName As String
    Private varSettingValue As Object
    Public Property SettingName() As String
        Get
            Return varSettingName
        End Get
        Set(ByVal Value As String)
            varSettingName = Value
        End Set
    End Property
    Public Property SettingValue() As Object
        Get
            Return varSettingValue
        End Get
        Set(ByVal Value As Object)
            varSettingValue = Value
        End Set
    End Property
End Class

<Serializable(), XmlInclude(GetType(RuleAction)), XmlInclude(GetType(RuleCondition))> Public Class Rule
    Public RuleName As String
    ''' <summary>
    ''' Holds RuleCondition items, and RuleAction holds RuleAction items, matching the types named
    ''' in XmlInclude.
    ''' </summary>
    Public RuleConditions As New ArrayList
    Public RuleAction As New ArrayList
    Public RuleStopProcess As Boolean = False
End Class

<Serializable(), XmlInclude(GetType(Rule))> Public Class RuleCollection
    Private varRules As New ArrayList

    ''' <summary>
    ''' Case-insensitive match on RuleName that returns the first hit, or Nothing when no rule has
    ''' that name.
    ''' </summary>
    Public Default ReadOnly Property Item(ByVal RuleName As String) As Rule
        Get
            Dim Result As Rule
            For Each Result In varRules
                If Result.RuleName.ToLower = RuleName.ToLower Then Return Result
            Next
            Return Nothing
        End Get
    End Property
    Public Property Items() As ArrayList
        Get
            Return varRules
        End Get
        Set(ByVal Value As ArrayList)
            varRules = Value
        End Set
    End Property
    Public Function Add(ByVal Rule As Rule) As Integer
        Return varRules.Add(Rule)
    End Function
    Public Function Remove(ByVal RuleName As String) As Integer
        ' Looks the rule up by name and removes it; an unknown name yields Nothing, which
        ' ArrayList.Remove leaves alone.
        varRules.Remove(Me(RuleName))
    End Function
End Class

<Serializable(), XmlInclude(GetType(DranoTro.Components.Fields.FieldDefinition))> Public Class RuleCondition
    Private varConditionOperator As ConditionOperatorType = ConditionOperatorType.EqualTo
    Private varConditionFieldDefinition As DranoTro.Components.Fields.FieldDefinition
    Private varConditionValue As String

    Public Property ConditionFieldDefinition() As DranoTro.Components.Fields.FieldDefinition
        Get
            Return varConditionFieldDefinition
        End Get
        Set(ByVal value As DranoTro.Components.Fields.FieldDefinition)
            varConditionFieldDefinition = value
        End Set
    End Property
    Public Property ConditionOperator() As ConditionOperatorType
        Get
            Return varConditionOperator
        End Get
        Set(ByVal value As ConditionOperatorType)
            varConditionOperator = value
        End Set
    End Property
    Public Property ConditionValue() As String
        Get
            Return varConditionValue
        End Get
        Set(ByVal value As String)
            varConditionValue = value
        End Set
    End Property
    ''' <summary>
    ''' Gives this condition's operator as display text through the Shared overload.
    ''' </summary>
    Public Function FormatOperator()
        Return FormatOperator(Me.ConditionOperator)
    End Function
    ''' <summary>
    ''' Inverse of the Shared FormatOperator, so the text must match exactly, trailing "..." and
    ''' case included. Any other string reaches the end and yields the enum's default, EqualTo.
    ''' </summary>
    Public Function FormatOperandFromString(ByVal [Operator] As String) As ConditionOperatorType
        Select Case [Operator]
            Case "Is equal to..."
                Return ConditionOperatorType.EqualTo
            Case "Is not equal to..."
                Return ConditionOperatorType.NotEqualTo
            Case "Contains..."
                Return ConditionOperatorType.Contains
            Case "Does not contain..."
                Return ConditionOperatorType.NotContains
            Case "Is newer than..."
                Return ConditionOperatorType.NewerThan
            Case "Is not newer than..."
                Return ConditionOperatorType.NotNewerThan
            Case "Is older than..."
                Return ConditionOperatorType.OlderThan
            Case "Is not older than..."
                Return ConditionOperatorType.NotOlderThan
            Case "Is more than..."
                Return ConditionOperatorType.MoreThan
            Case "Is not more than..."
                Return ConditionOperatorType.NotMoreThan
            Case "Is less than..."
                Return ConditionOperatorType.LessThan
            Case "Is not less than..."
                Return ConditionOperatorType.NotLessThan
        End Select
    End Function
    ''' <summary>
    ''' Each text here must stay identical to the matching case in FormatOperandFromString, or the
    ''' round trip from enum to text and back breaks. An unlisted value returns Nothing.
    ''' </summary>
    Public Shared Function FormatOperator(ByVal [Operator] As ConditionOperatorType) As String
        Select Case [Operator]
            Case ConditionOperatorType.EqualTo
                Return "Is equal to..."
            Case ConditionOperatorType.NotEqualTo
                Return "Is not equal to..."
            Case ConditionOperatorType.Contains
                Return "Contains..."
            Case ConditionOperatorType.NotContains
                Return "Does not contain..."
            Case ConditionOperatorType.NewerThan
                Return "Is newer than..."
            Case ConditionOperatorType.NotNewerThan
                Return "Is not newer than..."
            Case ConditionOperatorType.OlderThan
                Return "Is older than..."
            Case ConditionOperatorType.NotOlderThan
                Return "Is not older than..."
            Case ConditionOperatorType.MoreThan
                Return "Is more than..."
            Case ConditionOperatorType.NotMoreThan
                Return "Is not more than..."
            Case ConditionOperatorType.LessThan
                Return "Is less than..."
            Case ConditionOperatorType.NotLessThan
                Return "Is not less than..."
        End Select
    End Function

    ''' <summary>
    ''' Equal and not-equal always come first, and the data type adds the rest. DateTime adds the
    ''' four newer/older tests, Number and Currency add the four more/less tests, and every other
    ''' type adds Contains and NotContains. Currency, for example, yields six strings in that order.
    ''' </summary>
    Public Shared Function GetSupportedOperators(ByVal DataType As DranoTro.Components.Fields.FieldDataType) As String()
        Dim Supported As New ArrayList
        Supported.Add(FormatOperator(ConditionOperatorType.EqualTo))
        Supported.Add(FormatOperator(ConditionOperatorType.NotEqualTo))
        Select Case DataType
            Case DranoTro.Components.Fields.FieldDataType.DateTime
                Supported.Add(FormatOperator(ConditionOperatorType.NewerThan))
                Supported.Add(FormatOperator(ConditionOperatorType.NotNewerThan))
                Supported.Add(FormatOperator(ConditionOperatorType.OlderThan))
                Supported.Add(FormatOperator(ConditionOperatorType.NotOlderThan))
            Case DranoTro.Components.Fields.FieldDataType.Number
                Supported.Add(FormatOperator(ConditionOperatorType.MoreThan))
                Supported.Add(FormatOperator(ConditionOperatorType.NotMoreThan))
                Supported.Add(FormatOperator(ConditionOperatorType.LessThan))
                Supported.Add(FormatOperator(ConditionOperatorType.NotLessThan))
            Case DranoTro.Components.Fields.FieldDataType.Currency
                Supported.Add(FormatOperator(ConditionOperatorType.MoreThan))
                Supported.Add(FormatOperator(ConditionOperatorType.NotMoreThan))
                Supported.Add(FormatOperator(ConditionOperatorType.LessThan))
                Supported.Add(FormatOperator(ConditionOperatorType.NotLessThan))
            Case Else
                Supported.Add(FormatOperator(ConditionOperatorType.Contains))
                Supported.Add(FormatOperator(ConditionOperatorType.NotContains))
        End Select
        ' Passing GetType(String) makes ToArray build a String array, so the result can be
        ' returned as String().
        Return Supported.ToArray(GetType(String))
    End Function
End Class

<Serializable()> Public Class RuleAction
    Public ActionType As TheAutomationAction
    Public ActionValueInformation As Object
End Class
End Namespace
