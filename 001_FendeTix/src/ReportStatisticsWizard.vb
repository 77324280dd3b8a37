''' <summary>
''' Wizard for generating work order statistics.
''' </summary>
Public Class ReportStatisticsWizard

    ''' **************************************************************************************************
    ''' <summary>
    ''' Generates the statistics for the current conditions.
    ''' </summary>
    ''' **************************************************************************************************
    Public Function GenerateStatistics()
        ' GenerateStatistics blocks here until the user closes the statistics dialog, because that
        ' dialog is shown modally with this wizard as its owner.
        Dim s As DranoTro.Components.Search = GenerateSearch()

        If Not s Is Nothing Then
            ' The Using block disposes the generator form once ShowDialog returns.
            Using frm As New frmStatisticsGenerator
                frm.CurrentSearch = s
                frm.ShowDialog(Me)
            End Using
        End If
    End Function

    ''' **************************************************************************************************
    ''' <summary>
    ''' Builds the search for the work orders, applying any additional criteria that has been given.
    ''' </summary>
    ''' **************************************************************************************************
    Public Function GenerateSearch() As DranoTro.Components.Search
        ' The base search always targets the Work Orders folder and its subfolders, with empty,
        ' non-exact criteria, so an unchecked box yields only that scope.
        Dim tmpSearch As DranoTro.Components.Search = New DranoTro.Components.Search
        tmpSearch.Search_Criteria = ""
        tmpSearch.Search_ExactMatch = False
        tmpSearch.Search_SubFolders = True
        tmpSearch.Search_Folder = "\Work Orders"

        ' This empty field collection is assigned as the additional criteria whether or not the
        ' box is checked.
        Dim fcAdditional As New FendeTix.DranoTro.Components.Fields.FieldCollection

        If chkAdditionalCriteria.Checked = True Then
            ' The list index is cast straight to TheSearchType and reused as RuleType, so the
            ' list's item order must match those values.
            tmpSearch.Search_Type = CType(lstRuleType.SelectedIndex, TheSearchType)

            ' Build a criteria from the given data
            Dim newRule As New FendeTix.DranoTro.Components.Rule
            newRule.RuleAppliesTo = 0
            ' Conditions are read from the condition controls at the moment the search is built.
            newRule.RuleConditions = Me.ConditionControlCollection.Conditions
            newRule.RuleType = lstRuleType.SelectedIndex
            tmpSearch.Search_MatchRule = newRule
        End If

        tmpSearch.Search_AdditionalCriteria = fcAdditional

        Return tmpSearch
    End Function

    Private Sub chkAdditionalCriteria_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAdditionalCriteria.CheckedChanged
        pnlConditionsParent.Enabled = chkAdditionalCriteria.Checked
        Me.lstRuleType.Enabled = chkAdditionalCriteria.Checked

        ' Checking the box first selects index 0 if nothing is selected, so the cast in
        ' GenerateSearch never receives -1 while the box is checked.
        If Me.lstRuleType.SelectedIndex = -1 Then Me.lstRuleType.SelectedIndex = 0
    End Sub

    Private Sub ReportStatisticsWizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtFunctions.SetFormLocation(Me, False, -1, -1, -1, -1, 0, 0)
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' The wait cursor stays until the modal dialog closes, since GenerateStatistics does not
        ' return before then.
        Me.Cursor = Cursors.WaitCursor
        GenerateStatistics()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnAddCondition_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCondition.Click
        ' The button and the link label both add a condition through the same call.
        Me.ConditionControlCollection.ConditionControl_OnConditionAdd()
    End Sub

    Private Sub lblAddCondition_LinkClicked(ByVal Sender As Object) Handles lblAddCondition.LinkClicked
        Me.ConditionControlCollection.ConditionControl_OnConditionAdd()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
