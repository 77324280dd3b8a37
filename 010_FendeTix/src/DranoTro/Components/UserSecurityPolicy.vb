' Holds one user's or group's security policy: a list of restricted operation names and a list of
' Rule objects, both kept as ArrayLists so the class serializes with XmlInclude naming
' RuleCollection. An operation is allowed unless its enum name, or an operation-and-field key,
' appears in the restricted list, and failed checks count as restricted. Rules are replaced by
' name and looked up by the object type they apply to. GetRestrictionCaption turns an operation
' key into display text with a "{USER}" placeholder. InheritFrom makes a policy point at a group
' policy's lists instead of its own.
Namespace DranoTro.Components

    <Serializable(), Xml.Serialization.XmlInclude(GetType(RuleCollection))>
    Public Class UserSecurityPolicy

        ''' <summary>
        ''' Holds plain strings: operation names from TheSecurityOperation.ToString, composite keys
        ''' "Operation_FieldReference", or bare field reference names, matched exactly and
        ''' case-sensitively by IsRestricted and IsRestrictedField.
        ''' </summary>
        Public RestrictedOperations As New ArrayList

        ''' <summary>
        ''' Expected to contain Rule objects; SetPolicyRule skips other items, but GetPolicyRule
        ''' returns Nothing on meeting any non-Rule item.
        ''' </summary>
        Public PolicyRules As New ArrayList
        Public PolicyInherits As Boolean
        Public PolicyInheritedFrom As String
        Public PolicyName As String = ""
        ''' <summary>
        ''' Special for default policies
        ''' </summary>
        Public IsDefaultPolicy_Administrators As Boolean = False
        Public IsDefaultPolicy_Technicians As Boolean = False
        Public IsDefaultPolicy_Staff As Boolean = False
        Public IsDefaultPolicy_Customers As Boolean = False

        Public Function IsRestricted(ByVal Operation As TheSecurityOperation) As Boolean
            ' Enum ToString gives the member name, e.g. "Asset_Delete", which is the string looked
            ' up in RestrictedOperations.
            Return IsRestricted(Operation.ToString)
        End Function

        Public Function IsRestricted(ByVal Operation As String) As Boolean
            Try
                ' ArrayList.IndexOf compares with Equals, so "asset_delete" does not match
                ' "Asset_Delete".
                If RestrictedOperations.IndexOf(Operation) > -1 Then
                    Return True
                End If
                Return False
            Catch ex As Exception
                ' Any exception during the check is treated as restricted, so a failure denies the
                ' operation rather than allowing it.
                Return True
            End Try
        End Function

        ''' <summary>
        ''' A field counts as restricted when either the operation-specific key or the bare field
        ''' name is listed, e.g. "Asset_Fields_Asset_Cost" or "Asset_Cost".
        ''' </summary>
        Public Function IsRestrictedField(ByVal Operation As TheSecurityOperation, ByVal FieldReferenceName As String) As Boolean
            Try
                If RestrictedOperations.IndexOf(Operation.ToString & "_" & FieldReferenceName) > -1 Then
                    Return True
                End If

                If RestrictedOperations.IndexOf(FieldReferenceName) > -1 Then
                    Return True
                End If

                Return False
            Catch ex As Exception
                ' As in IsRestricted, an exception makes the field restricted.
                Return True
            End Try
        End Function

        ''' <summary>
        ''' Inverse of IsRestricted, so a failed check also yields not allowed.
        ''' </summary>
        Public Function IsAllowed(ByVal Operation As TheSecurityOperation) As Boolean
            Return Not IsRestricted(Operation)
        End Function

        ''' <summary>
        ''' Known operation names get a fixed caption; anything else is treated as a field key, and
        ''' the field reference name after its marker is returned.
        ''' </summary>
        Public Shared Function GetRestrictionCaption(ByVal Operation As String) As String
            Select Case Operation
                Case "Asset_Add"
                    Return "{USER} may create assets."
                Case "Asset_Delete"
                    Return "{USER} may delete assets."
                Case "Asset_Edit"
                    Return "{USER} may edit assets."
                Case "Asset_Open"
                    Return "{USER} may open assets."
                Case "Bulletins_Manage"
                    Return "{USER} may manage bulletins."
                Case "Categories_Manage"
                    Return "{USER} may manage categories."
                Case "Companies_Add"
                    Return "{USER} may create companies."
                Case "Companies_Delete"
                    Return "{USER} may delete companies."
                Case "Companies_Edit"
                    Return "{USER} may edit companies."
                Case "Companies_Open"
                    Return "{USER} may open companies."
                Case "Departments_Manage"
                    Return "{USER} may manage departments."
                Case "FollowUps_Manage"
                    Return "{USER} may manage follow-ups."
                Case "KB_Add"
                    Return "{USER} may create articles."
                Case "KB_Delete"
                    Return "{USER} may delete articles."
                Case "KB_Edit"
                    Return "{USER} may edit articles."
                Case "KB_Open"
                    Return "{USER} may open articles."
                Case "Locations_Manage"
                    Return "{USER} may manage locations."
                Case "Products_Add"
                    Return "{USER} may add products."
                Case "Products_Delete"
                    Return "{USER} may delete products."
                Case "Products_Edit"
                    Return "{USER} may edit products."
                Case "Products_Open"
                    Return "{USER} may open products."
                Case "System_AccessDesktopClient"
                    Return "{USER} may access Desktop Client."
                Case "System_AccessSettings"
                    Return "{USER} may access Desktop Client settings."
                Case "System_AccessWebClient"
                    Return "{USER} may access Web Client."
                Case "System_AuthenticateActiveDirectory"
                    Return "{USER} authenticates against Active Directory."
                Case "Users_Add"
                    Return "{USER} may create users."
                Case "Users_Delete"
                    Return "{USER} may delete users."
                Case "Users_Edit"
                    Return "{USER} may modify other user accounts."
                Case "Users_EditOwn"
                    Return "{USER} may modify own account."
                Case "Users_EditOwnRestrictions"
                    Return "{USER} may modify own restrictions."
                Case "Users_EditRestrictions"
                    Return "{USER} may modify other user restrictions."
                Case "Users_List"
                    Return "{USER} may view users list."
                Case "Users_Open"
                    Return "{USER} may open other user accounts."
                Case "WorkOrders_Add"
                    Return "{USER} may create work orders."
                Case "WorkOrders_Delete"
                    Return "{USER} may delete work orders."
                Case "WorkOrders_Edit"
                    Return "{USER} may edit work orders."
                Case "WorkOrders_Move"
                    Return "{USER} may modify work order folder paths."
                Case "WorkOrders_Open"
                    Return "{USER} may open work orders."

            End Select

            Dim x As Integer
            ' The first marker found anywhere in the text wins, checked in this order; x is the
            ' index just past that marker.
            If Operation.IndexOf(TheSecurityOperation.Asset_Fields.ToString) > -1 Then
                x = Operation.IndexOf(TheSecurityOperation.Asset_Fields.ToString) + TheSecurityOperation.Asset_Fields.ToString.Length
            ElseIf Operation.IndexOf(TheSecurityOperation.Companies_Fields.ToString) > -1 Then
                x = Operation.IndexOf(TheSecurityOperation.Companies_Fields.ToString) + TheSecurityOperation.Companies_Fields.ToString.Length
            ElseIf Operation.IndexOf(TheSecurityOperation.KB_Fields.ToString) > -1 Then
                x = Operation.IndexOf(TheSecurityOperation.KB_Fields.ToString) + TheSecurityOperation.KB_Fields.ToString.Length
            ElseIf Operation.IndexOf(TheSecurityOperation.Products_Fields.ToString) > -1 Then
                x = Operation.IndexOf(TheSecurityOperation.Products_Fields.ToString) + TheSecurityOperation.Products_Fields.ToString.Length
            ElseIf Operation.IndexOf(TheSecurityOperation.Users_Fields.ToString) > -1 Then
                x = Operation.IndexOf(TheSecurityOperation.Users_Fields.ToString) + TheSecurityOperation.Users_Fields.ToString.Length
            ElseIf Operation.IndexOf(TheSecurityOperation.WorkOrders_Fields.ToString) > -1 Then
                x = Operation.IndexOf(TheSecurityOperation.WorkOrders_Fields.ToString) + TheSecurityOperation.WorkOrders_Fields.ToString.Length
            Else
                Return Operation
            End If

            ' Skips the "_" separator after the marker: "Asset_Fields_Asset_Cost" gives x = 12 and
            ' returns "Asset_Cost"; for "Asset_Fields" alone, x + 1 = 13 is clamped to length 12,
            ' so Substring returns "" instead of throwing.
            Return Operation.Substring(Math.Min(x + 1, Operation.Length))

        End Function

        ''' <summary>
        ''' Replaces any rules with the same RuleName and puts the new rule first, so GetPolicyRule
        ''' finds the most recently set rule before older ones for the same object type.
        ''' </summary>
        Public Sub SetPolicyRule(ByVal Rule As Rule)
            ' Matches are gathered first because removing from an ArrayList while enumerating it
            ' with For Each throws InvalidOperationException.
            Dim RulesToRemove As New ArrayList
            For Each o As Object In PolicyRules
                If TypeOf o Is Rule Then
                    If CType(o, Rule).RuleName = Rule.RuleName Then
                        RulesToRemove.Add(o)
                    End If
                End If
            Next

            For Each o As Object In RulesToRemove
                Me.PolicyRules.Remove(o)
            Next

            Me.PolicyRules.Insert(0, Rule)
        End Sub

        Public Function GetPolicyRule(ByVal ObjectType As TheObjectType) As Rule
            Try
                ' Declaring the loop variable As Rule casts each element, so a non-Rule item
                ' throws InvalidCastException and the Catch returns Nothing.
                For Each Rule As Rule In Me.PolicyRules
                    If Rule.RuleAppliesTo = ObjectType Then
                        Return Rule
                    End If
                Next

                Return Nothing

            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        ''' <summary>
        ''' Assigns the group's ArrayList objects themselves, so this policy and the group share one
        ''' list each: SetPolicyRule or changes to restrictions on either are seen by both. The
        ''' method returns Me so calls can be chained.
        ''' </summary>
        Public Function InheritFrom(ByVal GroupPolicy As UserSecurityPolicy) As UserSecurityPolicy
            Me.PolicyInherits = True
            Me.PolicyInheritedFrom = GroupPolicy.PolicyName

            Me.RestrictedOperations = GroupPolicy.RestrictedOperations
            Me.PolicyRules = GroupPolicy.PolicyRules

            Return Me
        End Function

    End Class

End Namespace
