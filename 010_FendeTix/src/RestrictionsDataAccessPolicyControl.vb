' A Windows Forms control edits one access Rule: its conditions live in a condition-collection
' control, while its grant/deny choice and rule type are the selected indexes of two lists.
' Setting CurrentRule stores the rule and pushes its values into the controls through SetRule.
' Reading CurrentRule copies the controls' state back into that same rule object and returns it,
' or returns Nothing in design mode.
Imports FendeTix.DranoTro.Components

Public Class RestrictionsDataAccessPolicyControl
    ''' <summary>
    ''' Starts as a new Rule, so CurrentRule can be read before any rule is assigned.
    ''' </summary>
    Dim varCurrentRule As New Rule
    Public Property CurrentRule() As Rule
        Get
            If Not Me.DesignMode Then
                ' The held instance itself is updated, so a caller keeps seeing later edits
                ' through the object it received.
                varCurrentRule.RuleConditions = Me.ConditionControlCollection.Conditions()
                varCurrentRule.RuleGrantOrDeny = lstAccessType.SelectedIndex
                varCurrentRule.RuleType = lstRuleType.SelectedIndex
                Return varCurrentRule
            Else
                Dim varNothing As Rule
                Return varNothing
            End If
        End Get
        Set(ByVal value As Rule)
            If Not Me.DesignMode Then
                ' Assigning Nothing is ignored, and the previous rule stays.
                If Not value Is Nothing Then
                    varCurrentRule = value
                    Me.SetRule(value)
                End If
            End If
        End Set
    End Property
    Public Sub SetRule(ByVal Rule As Rule)
        Me.ConditionControlCollection.ConditionObjectType = Rule.RuleAppliesTo
        Me.ConditionControlCollection.Conditions() = Rule.RuleConditions
        lstRuleType.SelectedIndex = Rule.RuleType
        lstAccessType.SelectedIndex = Rule.RuleGrantOrDeny
        ' Other RuleAppliesTo values leave the heading text unchanged.
        Select Case Rule.RuleAppliesTo
            Case TheObjectType.WorkOrder
                lblType.Text = "Work Orders Data Access Policy"
            Case TheObjectType.User
                lblType.Text = "Users Data Access Policy"
            Case TheObjectType.Company
                lblType.Text = "Companies Data Access Policy"
            Case TheObjectType.KnowledgeBase
                lblType.Text = "Knowledge Base Data Access Policy"
            Case TheObjectType.Asset
                lblType.Text = "Assets Data Access Policy"
        End Select
    End Sub
    ''' <summary>
    ''' Reading CurrentRule first copies the controls into the rule, so this re-applies the current
    ''' selections and leaves the heading alone.
    ''' </summary>
    Public Sub SetRule()
        Me.ConditionControlCollection.ConditionObjectType = Me.CurrentRule.RuleAppliesTo
        Me.ConditionControlCollection.Conditions() = Me.CurrentRule.RuleConditions
        lstRuleType.SelectedIndex = Me.CurrentRule.RuleType
        lstAccessType.SelectedIndex = Me.CurrentRule.RuleGrantOrDeny
    End Sub
    Public Sub New()
        InitializeComponent()
        ' Index 0 is selected so the getter reads a real choice before the user picks one.
        lstRuleType.SelectedIndex = 0
        lstAccessType.SelectedIndex = 0
    End Sub
    Private Sub RestrictionsDataAccessPolicyControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub btnAddCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCondition.Click
        Me.ConditionControlCollection.ConditionControl_OnConditionAdd()
    End Sub
    Private Sub lblAddCondition_LinkClicked(ByVal Sender As Object) Handles lblAddCondition.LinkClicked
        Me.ConditionControlCollection.ConditionControl_OnConditionAdd()
    End Sub
End Class
