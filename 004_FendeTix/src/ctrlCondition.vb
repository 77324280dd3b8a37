' Edits one rule condition: RenderRule loads a Rule into the field list, operand list and criteria
' box, and GenerateRule builds a new Rule from them.
Imports FendeTix.DranoTro.Plugins.Receiver.Accounts
Imports FendeTix.DranoTro.Components.MailServer

Partial Public Class ctrlCondition

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        lstFields.SelectedIndex = 0
        lstOperand.SelectedIndex = 0
    End Sub

    Public Event OnConditionRemoved(ByVal Control As ctrlCondition)

    Public Function GenerateRule() As Rule
        Dim newRule As New Rule

        newRule.RuleCriteria = txtCriteria.Text
        newRule.RuleField = lstFields.SelectedItem
        ' The operand is kept as a list position, so RenderRule restores it by index.
        newRule.RuleOperand = lstOperand.SelectedIndex

        Return newRule
    End Function

    Public Function RenderRule(ByVal Rule As Rule)
        ' A Nothing rule leaves the current selections unchanged.
        If Not Rule Is Nothing Then
            lstFields.SelectedItem = Rule.RuleField
            lstOperand.SelectedIndex = Rule.RuleOperand
            txtCriteria.Text = Rule.RuleCriteria
        End If
    End Function

    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click
        ' Passes itself so the owner knows which condition to drop.
        RaiseEvent OnConditionRemoved(Me)
    End Sub
End Class
