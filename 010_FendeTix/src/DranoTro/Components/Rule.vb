' Defines saved searches and rules that decide whether an object meets a set of conditions.
' Rule.IsMatch walks the rule's RuleCondition list and combines the results as all-must-match or
' any-may-match. Each condition reads its field from the ObjectParent and converts both sides to
' the field's data type with FormatValue. It then compares them in the value overload of IsMatch,
' or in IsMatch_Date for date fields. Technician and asset fields match when any member's name
' matches. RuleCondition converts between operators and display labels, and RuleCollection finds
' rules by case-insensitive name.
Imports FendeTix.DranoTro.Components.Fields



Namespace DranoTro.Components

    ''' <summary>
    ''' Criteria for a saved search, together with an optional Rule to match. By default it searches
    ''' the "\Work Orders" folder and its subfolders, without exact matching, requiring all
    ''' criteria.
    ''' </summary>
    <Serializable(), Xml.Serialization.XmlInclude(GetType(Fields.FieldCollection)), Xml.Serialization.XmlInclude(GetType(Rule))> Public Class Search
        Public Search_Criteria As String
        Public Search_AdditionalCriteria As New Fields.FieldCollection
        Public Search_Folder As String = "\Work Orders"
        Public Search_SubFolders As Boolean = True
        Public Search_ExactMatch As Boolean = False
        Public Search_AdditionalInfo As String
        Public Search_Type As TheSearchType = TheSearchType.All
        Public Search_MatchRule As Rule
        ''' <summary>
        ''' Maps the folder path to the object type it holds, and only exact paths are recognised;
        ''' "\Assets" gives Asset, while the default "\Work Orders" or an unknown path such as
        ''' "\Assets\Old" falls through to WorkOrder.
        ''' </summary>
        Public Function GetObjectTypeFromSearchFolder() As TheObjectType
            Select Case Search_Folder
                Case "\Assets"
                    Return TheObjectType.Asset
                Case "\Companies"
                    Return TheObjectType.Company
                Case "\Knowledge Base"
                    Return TheObjectType.KnowledgeBase
                Case "\Users"
                    Return TheObjectType.User
                Case Else
                    Return TheObjectType.WorkOrder
            End Select
        End Function
    End Class

    ''' <summary>
    ''' A named rule whose RuleConditions list holds RuleCondition items and whose RuleAction list
    ''' holds RuleAction items. RuleType chooses whether every condition or any single condition
    ''' must match.
    ''' </summary>
    <Serializable(), Xml.Serialization.XmlInclude(GetType(Fields.FieldCollection)), Xml.Serialization.XmlInclude(GetType(RuleCondition)), Xml.Serialization.XmlInclude(GetType(RuleAction))> Public Class Rule
        Public RuleName As String
        Public RuleConditions As New Collections.ArrayList
        Public RuleAction As New Collections.ArrayList
        Public RuleStopProcess As Boolean = False
        Public RuleType As TheSearchType = TheSearchType.All
        Public RuleGrantOrDeny As TheGrantOrDeny = TheGrantOrDeny.Grant
        Public RuleAppliesTo As TheObjectType = TheObjectType.WorkOrder
        Public RuleCustomNotificationSubject As String
        Public RuleCustomNotificationBody As String

        ''' <summary>
        ''' Evaluates the whole rule against one object, checking each condition through the
        ''' condition overload below, and stops as soon as the outcome is known.
        ''' </summary>
        Public Function IsMatch(ByVal ObjectParent As ObjectParent, ByVal User As User) As Boolean
            Try
                For Each oRuleCondition As RuleCondition In Me.RuleConditions
                    ' With All, the first failing condition ends the loop with False; with Any,
                    ' the first passing condition ends it with True.
                    Select Case RuleType
                        Case TheSearchType.All
                            If IsMatch(ObjectParent, oRuleCondition, User) = False Then Return False
                        Case TheSearchType.Any
                            If IsMatch(ObjectParent, oRuleCondition, User) = True Then Return True
                    End Select
                Next
                ' Reached only when no condition decided early, so an empty condition list gives
                ' True for All and False for Any.
                Select Case RuleType
                    Case TheSearchType.All
                        Return True
                    Case TheSearchType.Any
                        Return False
                End Select
            Catch ex As Exception
                ' Any error while evaluating counts as no match, so a faulty condition never fires
                ' the rule.
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Tests one condition: it gets the object's value for the condition's field and normalises
        ''' both that value and the condition value to the field's data type, then compares them.
        ''' </summary>
        Public Function IsMatch(ByVal ObjectParent As ObjectParent, ByVal Condition As RuleCondition, ByVal User As User) As Boolean
            Try
                ' A missing condition or object skips all tests and ends in the False below.
                If Condition Is Nothing = False And ObjectParent Is Nothing = False Then
                    Dim ObjectParentFieldValue As Object = Me.FormatValue(ObjectParent.GetValue(Condition.ConditionFieldDefinition), Condition.ConditionFieldDefinition.Field_DataType)
                    Dim ConditionValue As Object = Me.FormatValue(Condition.ConditionValue, Condition.ConditionFieldDefinition.Field_DataType)
                    ' The technicians field holds a collection, so the condition matches when at
                    ' least one technician's name matches; the current user is passed on so that
                    ' placeholders can be filled in.
                    If Condition.ConditionFieldDefinition.Field_ReferenceName = "work_orders_technicians" Then
                        'Test for techs
                        Dim techs As WorkOrderTechnicianCollection = CType(ObjectParent.ObjectFieldCollection("work_orders_technicians").Field_Value, WorkOrderTechnicianCollection)
                        If techs Is Nothing = False AndAlso techs.Count > 0 Then
                            'Test the techs list
                            For Each tech As WorkOrderTechnician In techs
                                'Does the tech match?
                                If IsMatch(tech.Name, ConditionValue, Condition, User) = True Then Return True
                            Next
                        End If
                    ElseIf Condition.ConditionFieldDefinition.Field_ReferenceName = "work_orders_assets" Then
                        'Test for assets
                        Dim assets As WorkOrderAssetCollection = CType(ObjectParent.ObjectFieldCollection("work_orders_assets").Field_Value, WorkOrderAssetCollection)
                        If assets Is Nothing = False AndAlso assets.Count > 0 Then
                            'Test the asset list
                            For Each asset As WorkOrderAsset In assets
                                'Does the asset match?
                                If IsMatch(asset.Asset_Name, ConditionValue, Condition, Nothing) = True Then Return True
                            Next
                        End If
                    Else
                        'Test a standard value
                        Return IsMatch(ObjectParentFieldValue, ConditionValue, Condition, User)
                    End If
                End If
                ' Reached for null input or when no technician or asset matched, including empty
                ' or missing collections.
                Return False
            Catch ex As Exception
                Return False
            End Try
        End Function
        ''' <summary>
        ''' Compares two already-normalised values with the condition's operator, using late-bound
        ''' comparison, so numbers compare numerically once FormatValue has made them Doubles. It
        ''' returns True on a match; otherwise no operator returns, and the result has no explicit
        ''' value.
        ''' </summary>
        Public Function IsMatch(ByVal ObjectParentFieldValue As Object, ByVal ConditionValue As Object, ByVal Condition As RuleCondition, Optional ByVal User As User = Nothing) As Object
            ' Date fields are handled before placeholder handling, so placeholders are not filled
            ' in for dates.
            If Condition.ConditionFieldDefinition.Field_DataType = FieldDataType.DateTime Then
                Return Me.IsMatch_Date(Condition.ConditionOperator, ObjectParentFieldValue, ConditionValue)
            End If
            If User Is Nothing = False Then
                ' If the condition value contains "[name]", where name is the reference name of
                ' any user field (compared in lower case), the whole condition value is replaced
                ' by that user's field value as text. When several user fields appear, the last
                ' one checked wins.
                For Each ofield As FieldDefinition In FieldManagement.CachedObjects(TheObjectType.User)
                    If ConditionValue.ToString.ToLower.IndexOf("[" & ofield.Field_ReferenceName.ToLower & "]") > -1 Then
                        ConditionValue = Me.FormatValue(User.GetValue(ofield), FieldDataType.Text)
                    End If
                Next
            End If
            Select Case Condition.ConditionOperator
                ' For example, with a Number field, an object value of 5.0 and a condition value
                ' of 10.0, LessThan and NotMoreThan match and MoreThan does not.
                Case RuleCondition.ConditionOperatorType.EqualTo
                    If ObjectParentFieldValue = ConditionValue Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.NotEqualTo
                    If ObjectParentFieldValue <> ConditionValue Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.Contains
                    ' Contains and NotContains pass the condition value as the criteria and the
                    ' object value as the text to search, with False as the third argument; the
                    ' two cases are exact opposites.
                    If dtFunctions.IsCriteriaInString(CType(ConditionValue, String), ObjectParentFieldValue, False) = True Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.NotContains
                    If dtFunctions.IsCriteriaInString(CType(ConditionValue, String), ObjectParentFieldValue, False) = False Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.MoreThan
                    If ObjectParentFieldValue > ConditionValue Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.NotMoreThan
                    If ObjectParentFieldValue <= ConditionValue Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.LessThan
                    If ObjectParentFieldValue < ConditionValue Then
                        Return True
                    End If
                Case RuleCondition.ConditionOperatorType.NotLessThan
                    If ObjectParentFieldValue >= ConditionValue Then
                        Return True
                    End If
            End Select
        End Function
        ''' <summary>
        ''' Resolves a date condition value to a point in time, then compares the object's date with
        ''' it. Relative phrases are measured back from the current time on every call, so the same
        ''' rule can give different results later.
        ''' </summary>
        Public Function IsMatch_Date(ByVal ConditionOperator As RuleCondition.ConditionOperatorType, ByVal ObjectParentFieldValue As Object, ByVal ConditionValue As Object) As Boolean
            'Check for time criteria
            ' This depends on time.  Therefore we need to check the time
            Try
                Dim ConditionDate As Date
                ' An empty condition value skips every test, so the result is False.
                If Not ConditionValue = Nothing Then
                    'Check whether we are checking for within the last days, or within a specific time period
                    If ConditionValue.IndexOf("day(s)") > -1 Then
                        'we are looking within the last x days
                        Dim interval As Object = dtFunctions.GetNumbersWithDecimal(ConditionValue)
                        If IsNumeric(interval) Then
                            'Convert to a double
                            Dim interval_double As Double = CDbl(interval)
                            ' Intervals of one day or more are used as whole days; smaller ones
                            ' become hours, so "0.5 day(s)" gives 0.5 × 24 = 12 hours before Now.
                            If interval_double >= 1 Then
                                Dim date_span As New TimeSpan(interval_double, 0, 0, 0)
                                ConditionDate = Now.Subtract(date_span)
                            Else
                                Dim date_span As New TimeSpan(0, interval_double * 24, 0, 0)
                                ConditionDate = Now.Subtract(date_span)
                            End If
                        End If
                    ElseIf ConditionValue.ToString.ToLower = "within the past week" Then
                        Dim date_span As New TimeSpan(7, 0, 0, 0, 0)
                        ConditionDate = Now.Subtract(date_span)
                    ElseIf ConditionValue.ToString.ToLower = "within the past month" Then
                        Dim date_span As New TimeSpan(31, 0, 0, 0, 0)
                        ConditionDate = Now.Subtract(date_span)
                    ElseIf ConditionValue.ToString.ToLower = "within the past year" Then
                        Dim date_span As New TimeSpan(365, 0, 0, 0, 0)
                        ConditionDate = Now.Subtract(date_span)
                    ElseIf ConditionValue.ToString.ToLower = "today" Then
                        ConditionDate = Now
                    ElseIf ConditionValue.ToString.ToLower = "now" Then
                        ConditionDate = Now
                    ElseIf ConditionValue.ToString.ToLower = "yesterday" Then
                        Dim date_span As New TimeSpan(1, 0, 0, 0)
                        ConditionDate = Now.Subtract(date_span)
                    Else
                        'Get it as a date
                        ConditionDate = Date.Parse(CType(ConditionValue, String))
                    End If
                    'The condition value should now be a specific date, or now/today/or x days of today
                    If ObjectParentFieldValue Is Nothing = False _
                        AndAlso ObjectParentFieldValue.ToString <> "" Then
                        ' An empty or missing object date matches no operator.
                        Select Case ConditionOperator
                            ' Equality compares the raw condition string rather than
                            ' ConditionDate, against the object date cut to its short-date form,
                            ' so the time of day is ignored.
                            Case RuleCondition.ConditionOperatorType.EqualTo
                                Return ConditionManagement.DateIsCriteria(CType(ConditionValue, String), CDate(FormatDateTime(CDate(ObjectParentFieldValue), DateFormat.ShortDate)))
                            Case RuleCondition.ConditionOperatorType.NotEqualTo
                                Return ConditionManagement.DateIsCriteria(CType(ConditionValue, String), CDate(FormatDateTime(CDate(ObjectParentFieldValue), DateFormat.ShortDate))) = False
                            ' NewerThan and NotOlderThan both return the negation of DateIsOlder,
                            ' while NotNewerThan and OlderThan both return DateIsOlder itself,
                            ' each against the resolved ConditionDate.
                            Case RuleCondition.ConditionOperatorType.NewerThan
                                Return ConditionManagement.DateIsOlder(ObjectParentFieldValue, ConditionDate) = False
                            Case RuleCondition.ConditionOperatorType.NotNewerThan
                                Return ConditionManagement.DateIsOlder(ObjectParentFieldValue, ConditionDate)
                            Case RuleCondition.ConditionOperatorType.OlderThan
                                Return ConditionManagement.DateIsOlder(ObjectParentFieldValue, ConditionDate)
                            Case RuleCondition.ConditionOperatorType.NotOlderThan
                                Return ConditionManagement.DateIsOlder(ObjectParentFieldValue, ConditionDate) = False
                        End Select
                    End If
                End If
            Catch ex As Exception

            End Try
            ' Parse failures, the empty input and the operators with no case here all end as
            ' False.
            Return False
        End Function

        ''' <summary>
        ''' Converts a raw string to the form used for comparison. Number and Currency become
        ''' Doubles, and non-numeric text becomes 0.0; dates and all other types stay as the
        ''' original string.
        ''' </summary>
        Public Function FormatValue(ByVal Value As String, ByVal DataType As FieldDataType)
            Try
                Select Case DataType
                    Case FieldDataType.DateTime
                        Return Value
                    Case FieldDataType.Number
                        ' For example, "12.5" becomes 12.5 and "abc" becomes 0.0, so a blank
                        ' number field compares as zero.
                        If IsNumeric(Value) = True Then
                            Return CDbl(Value)
                        Else
                            Return 0.0
                        End If
                    Case FieldDataType.Currency
                        ' The raw text must pass IsNumeric before the currency formatting is
                        ' removed, otherwise the value is 0.0.
                        If IsNumeric(Value) = True Then
                            Return CDbl(dtFunctions.UnformatCurrency(Value))
                        Else
                            Return 0.0
                        End If
                    Case Else
                        Return Value
                End Select
            Catch ex As Exception
                ' A conversion error gives Nothing.
                Return Nothing
            End Try
        End Function
    End Class

    ''' <summary>
    ''' One test in a rule: a field definition, an operator and a condition value kept as a string.
    ''' </summary>
    <Serializable(), Xml.Serialization.XmlInclude(GetType(Fields.FieldDefinition))> Public Class RuleCondition
        ''' <summary>
        ''' EqualTo is the first member and therefore the default value of the type, which is also
        ''' what FormatOperandFromString gives back for unknown labels.
        ''' </summary>
        Public Enum ConditionOperatorType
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
        Private varConditionOperator As ConditionOperatorType = ConditionOperatorType.EqualTo
        Private varConditionFieldDefinition As Fields.FieldDefinition

        Public Property ConditionFieldDefinition() As Fields.FieldDefinition
            Get
                Return varConditionFieldDefinition
            End Get
            Set(ByVal value As Fields.FieldDefinition)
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
        Private varConditionValue As String
        Public Property ConditionValue() As String
            Get
                Return varConditionValue
            End Get
            Set(ByVal value As String)
                varConditionValue = value
            End Set
        End Property

        ''' <summary>
        ''' Instance shortcut that gives the display label of this condition's own operator.
        ''' </summary>
        Public Function FormatOperator()
            Return FormatOperator(ConditionOperator)
        End Function
        ''' <summary>
        ''' Inverse of the shared FormatOperator: it takes an exact label such as "Is less than..."
        ''' back to its operator. Unrecognised text returns the default member, EqualTo.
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
        ''' Gives the label shown for each operator; it returns Nothing for a value outside the
        ''' enum.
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
        ''' Builds the operator labels that suit a data type, always starting with the two equality
        ''' labels. DateTime adds newer/older, Number and Currency add the same four comparisons,
        ''' and every other type adds Contains and NotContains; for example, DateTime yields six
        ''' labels.
        ''' </summary>
        Public Shared Function GetSupportedOperators(ByVal DataType As FieldDataType) As String()
            Dim mycol As New Collections.ArrayList
            mycol.Add(FormatOperator(ConditionOperatorType.EqualTo))
            mycol.Add(FormatOperator(ConditionOperatorType.NotEqualTo))
            Select Case DataType
                Case FieldDataType.DateTime
                    mycol.Add(FormatOperator(ConditionOperatorType.NewerThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotNewerThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.OlderThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotOlderThan))
                Case FieldDataType.Number
                    mycol.Add(FormatOperator(ConditionOperatorType.MoreThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotMoreThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.LessThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotLessThan))
                Case FieldDataType.Currency
                    mycol.Add(FormatOperator(ConditionOperatorType.MoreThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotMoreThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.LessThan))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotLessThan))
                Case Else
                    mycol.Add(FormatOperator(ConditionOperatorType.Contains))
                    mycol.Add(FormatOperator(ConditionOperatorType.NotContains))
            End Select
            ' The ArrayList is converted to a typed String array for callers.
            Return CType(mycol.ToArray(GetType(System.String)), String())
        End Function
    End Class


    ''' <summary>
    ''' What a matched rule does: ActionType selects the action, ActionValueInformation carries its
    ''' untyped argument, and an optional notification subject and body go with it.
    ''' </summary>
    <Serializable()> Public Class RuleAction

        Public ActionType As TheAutomationAction
        Public ActionValueInformation As Object
        Public ActionNotificationSubject As String = Nothing
        Public ActionNotificationBody As String = Nothing

    End Class

    ''' <summary>
    ''' List of rules found by name, with the underlying ArrayList exposed through Items.
    ''' </summary>
    <Serializable(), Xml.Serialization.XmlInclude(GetType(Rule))> Public Class RuleCollection

        Private mySet As New Collections.ArrayList

        ''' <summary>
        ''' Compares names in lower case and returns the first rule that matches, or Nothing if none
        ''' does.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal RuleName As String) As Rule
            Get
                For Each oRule As Rule In mySet
                    If oRule.RuleName.ToLower = RuleName.ToLower Then
                        Return oRule
                    End If
                Next
                Return Nothing
            End Get
        End Property
        ''' <summary>
        ''' Appends without checking names, so for a duplicate name only the earlier rule is found
        ''' by Item.
        ''' </summary>
        Public Overloads Function Add(ByVal Rule As Rule) As Integer
            mySet.Add(Rule)
        End Function
        ''' <summary>
        ''' Removes the first rule with that name; if there is none, the list is left as it is.
        ''' </summary>
        Public Overloads Function Remove(ByVal RuleName As String) As Integer
            mySet.Remove(Item(RuleName))
        End Function

        ''' <summary>
        ''' Gives direct access to the stored list, and the setter replaces it entirely, so later
        ''' lookups use the new list.
        ''' </summary>
        Public Property Items() As Collections.ArrayList
            Get
                Return mySet
            End Get
            Set(ByVal Value As System.Collections.ArrayList)
                mySet = Value
            End Set
        End Property
    End Class

End Namespace
