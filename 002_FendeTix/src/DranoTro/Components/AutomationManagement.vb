' Adds, looks up, edits and removes automation rules in the current session's rule collection,
' matching rules by exact RuleName. Every operation works directly on
' DranoTro.Session.Server.CurrentSession.AutomationRules, and Automation_Edit uses
' Automation_Retrieve for its lookups. Any exception is caught and becomes
' TheRequestResponse.Unknown, or Nothing for retrieval.
Imports FendeTix.DranoTro.Components.DataBase
Imports FendeTix.DranoTro.Components.ExternalAccess
Namespace DranoTro.Components
    Public Class AutomationManagement

        Public Shared Function Automation_Add(ByVal Rule As Rule) As TheRequestResponse

            Try
                Dim rules As RuleCollection
                rules = DranoTro.Session.Server.CurrentSession.AutomationRules

                ' A linear scan rejects a name already present, so names stay unique when
                ' additions go through this method.
                For Each i As Rule In rules.Items
                    If i.RuleName = Rule.RuleName Then
                        Return TheRequestResponse.RuleAlreadyExists
                    End If
                Next
                DranoTro.Session.Server.CurrentSession.AutomationRules.Add(Rule)
                Return TheRequestResponse.[True]


            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try

        End Function

        Public Shared Function Automation_Retrieve(ByVal Name As String) As Rule
            Try
                For Each i As Rule In DranoTro.Session.Server.CurrentSession.AutomationRules.Items
                    If i.RuleName = Name Then
                        Return i
                    End If
                Next
                Return Nothing
            Catch ex As Exception
                Return Nothing
            End Try
        End Function

        Public Shared Function Automation_Edit(ByVal PreviousName As String, ByVal Rule As Rule) As TheRequestResponse
            Try
                ' Editing is allowed when the new name is unused or unchanged. For example,
                ' renaming "A" to "B" while "B" exists returns RuleAlreadyExists, but saving "A"
                ' as "A" passes.
                If Automation_Retrieve(Rule.RuleName) Is Nothing = True Or PreviousName = Rule.RuleName Then
                    Dim d As Rule
                    d = Automation_Retrieve(PreviousName)
                    If d Is Nothing = False Then
                        ' Fields are copied onto the stored object, so the existing collection
                        ' entry is updated in place rather than replaced.
                        d.RuleName = Rule.RuleName
                        d.RuleConditions = Rule.RuleConditions
                        d.RuleAction = Rule.RuleAction
                        d.RuleStopProcess = Rule.RuleStopProcess
                        d.RuleType = Rule.RuleType
                        Return TheRequestResponse.[True]
                    Else
                        ' Reached when no rule carries PreviousName.
                        Return TheRequestResponse.RuleUnknown
                    End If
                Else
                    Return TheRequestResponse.RuleAlreadyExists
                End If
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try

        End Function

        Public Shared Function Automation_Delete(ByVal Name As String) As TheRequestResponse

            Try
                For Each i As Rule In DranoTro.Session.Server.CurrentSession.AutomationRules.Items
                    If i.RuleName = Name Then
                        ' Removal is by name, and the method returns at once, so the loop never
                        ' continues over the changed collection.
                        DranoTro.Session.Server.CurrentSession.AutomationRules.Remove(Name)
                        Return TheRequestResponse.[True]

                    End If
                Next
                Return TheRequestResponse.RuleUnknown
            Catch ex As Exception
                Return TheRequestResponse.Unknown
            End Try
        End Function



    End Class
End Namespace
