Imports FendeTix.DranoTro.Components

''' <summary>
''' Adds or edits an automation rule: its name, whether all or any of its conditions must match a
''' work order, the conditions, the actions (made with frmAutomationActionCreate) and whether later
''' rules are skipped. OK stores the rule in the session through AutomationManagement; the
''' settings page then saves the settings.
''' </summary>
Public Class frmAutomationAddEdit
    Inherits System.Windows.Forms.Form

    Friend lblName As New Label
    Friend txtName As New TextBox
    Friend lblMatch As New Label
    Friend lstMatch As New ComboBox
    Friend ctrlConditions As New ConditionControlCollection
    Friend WithEvents btnAddCondition As New PictureBox
    Friend WithEvents lblAddCondition As New FendeTix.MagnoWebLabel
    Friend lblActions As New Label
    Friend lstActions As New ListBox
    Friend WithEvents btnAddAction As New Button
    Friend WithEvents btnRemoveAction As New Button
    Friend chkStopProcess As New CheckBox
    Friend WithEvents btnOK As New Button
    Friend btnCancel As New Button

    Private varPreviousName As String = ""
    Private varCurrentAutomation As New Rule

    Public Sub New()
        MyBase.New()
        lblName.Text = "Rule name:"
        lblName.SetBounds(12, 15, 110, 18)
        txtName.SetBounds(130, 12, 516, 21)
        lblMatch.Text = "Apply when:"
        lblMatch.SetBounds(12, 44, 110, 18)
        lstMatch.DropDownStyle = ComboBoxStyle.DropDownList
        ' In TheSearchType order: Any, then All.
        lstMatch.Items.AddRange(New Object() {"Any condition matches", "All conditions match"})
        lstMatch.SetBounds(130, 41, 200, 21)
        ctrlConditions.ConditionObjectType = TheObjectType.WorkOrder
        ' As wide as a condition row, whose last field and buttons are anchored to its right.
        ctrlConditions.SetBounds(12, 70, 634, 170)
        ' The conditions' "Add Condition..." link and icon, below them on the right.
        btnAddCondition.Cursor = Cursors.Hand
        btnAddCondition.SetBounds(537, 248, 16, 16)
        lblAddCondition.LinkText = "Add Condition..."
        lblAddCondition.SetBounds(556, 242, 90, 25)
        lblActions.Text = "Actions:"
        lblActions.SetBounds(12, 272, 110, 18)
        lstActions.SetBounds(12, 292, 546, 90)
        btnAddAction.Text = "&Add..."
        btnAddAction.SetBounds(566, 292, 80, 23)
        btnRemoveAction.Text = "&Remove"
        btnRemoveAction.SetBounds(566, 321, 80, 23)
        chkStopProcess.Text = "Stop processing further rules when this rule applies"
        chkStopProcess.SetBounds(12, 390, 400, 20)
        btnOK.Text = "&OK"
        btnOK.Location = New System.Drawing.Point(490, 420)
        btnCancel.Text = "&Cancel"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Location = New System.Drawing.Point(571, 420)
        Me.CancelButton = btnCancel
        Me.ClientSize = New System.Drawing.Size(658, 455)
        Me.Controls.AddRange(New Control() {lblName, txtName, lblMatch, lstMatch, ctrlConditions, btnAddCondition, lblAddCondition, lblActions, lstActions, btnAddAction, btnRemoveAction, chkStopProcess, btnOK, btnCancel})
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Add Automation Rule"
        lstMatch.SelectedIndex = TheSearchType.All
        ctrlConditions.Conditions = New ArrayList
    End Sub

    ''' <summary>
    ''' The rule as last stored by OK.
    ''' </summary>
    Public ReadOnly Property CurrentAutomation() As Rule
        Get
            Return varCurrentAutomation
        End Get
    End Property

    ''' <summary>
    ''' Setting the name of a stored rule loads it for editing; OK then replaces it.
    ''' </summary>
    Public Property CurrentAutomationName() As String
        Get
            Return varPreviousName
        End Get
        Set(ByVal Value As String)
            Dim Rule As Rule = AutomationManagement.Automation_Retrieve(Value)
            If Rule Is Nothing Then Exit Property
            varPreviousName = Value
            Me.Text = "Edit Automation Rule"
            txtName.Text = Rule.RuleName
            If Rule.RuleType = TheSearchType.Any Then lstMatch.SelectedIndex = TheSearchType.Any Else lstMatch.SelectedIndex = TheSearchType.All
            ctrlConditions.Conditions = Rule.RuleConditions
            lstActions.Items.Clear()
            For Each Action As RuleAction In Rule.RuleAction
                AddActionItem(Action)
            Next
            chkStopProcess.Checked = Rule.RuleStopProcess
        End Set
    End Property

    Private Sub AddActionItem(ByVal Action As RuleAction)
        lstActions.Items.Add(New ActionItem(Action))
    End Sub

    Private Sub btnAddAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddAction.Click
        Dim ActionDialog As New frmAutomationActionCreate
        If ActionDialog.ShowDialog() = DialogResult.OK Then AddActionItem(ActionDialog.CurrentAction)
    End Sub

    Private Sub btnAddCondition_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAddCondition.Click
        ctrlConditions.ConditionControl_OnConditionAdd()
    End Sub

    Private Sub lblAddCondition_LinkClicked(ByVal Sender As Object) Handles lblAddCondition.LinkClicked
        ctrlConditions.ConditionControl_OnConditionAdd()
    End Sub

    Private Sub btnRemoveAction_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRemoveAction.Click
        If lstActions.SelectedIndex > -1 Then lstActions.Items.RemoveAt(lstActions.SelectedIndex)
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtName.Text.Trim = "" Then
            MessageBox.Show("Please specify a name for this rule.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Rule As New Rule
        Rule.RuleName = txtName.Text.Trim
        Rule.RuleType = CType(lstMatch.SelectedIndex, TheSearchType)
        Rule.RuleConditions = ctrlConditions.GetConditions()
        For Each Item As ActionItem In lstActions.Items
            Rule.RuleAction.Add(Item.Action)
        Next
        Rule.RuleStopProcess = chkStopProcess.Checked

        Dim Result As TheRequestResponse
        If varPreviousName = "" Then
            Result = AutomationManagement.Automation_Add(Rule)
        Else
            Result = AutomationManagement.Automation_Edit(varPreviousName, Rule)
        End If
        If Result = TheRequestResponse.[True] Then
            varCurrentAutomation = Rule
            Me.DialogResult = DialogResult.OK
        ElseIf Result = TheRequestResponse.RuleAlreadyExists Then
            MessageBox.Show("A rule named """ & Rule.RuleName & """ already exists.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else
            MessageBox.Show("The rule could not be saved.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' A row of the action list: the action, shown as its type and value.
    ''' </summary>
    Private Class ActionItem
        Public Action As RuleAction
        Public Sub New(ByVal Action As RuleAction)
            Me.Action = Action
        End Sub
        Public Overrides Function ToString() As String
            Return Action.ActionType.ToString & ": " & CStr(Action.ActionValueInformation)
        End Function
    End Class

End Class
