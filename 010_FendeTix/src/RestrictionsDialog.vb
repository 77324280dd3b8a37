Imports FendeTix.DranoTro.Components

''' <summary>
''' Edits a security policy: which operations the user (or the users of a group policy) may
''' perform, the data access rule for each object type, and, for a user, the group policy it
''' inherits from. CurrentSecurityPolicy holds the result once the dialog returns OK.
''' </summary>
Public Class RestrictionsDialog
    Inherits System.Windows.Forms.Form

    Public Enum TheCurrentPolicyMode
        UserPolicy
        ViewUserPolicy
        GroupPolicyEditor
    End Enum

    ''' <summary>The operations the policy can restrict, in the order they are listed.</summary>
    Private Shared ReadOnly Operations() As String = {"System_AccessDesktopClient", "System_AccessSettings", "System_AccessWebClient", "System_AuthenticateActiveDirectory", _
        "WorkOrders_Add", "WorkOrders_Open", "WorkOrders_Edit", "WorkOrders_Delete", "WorkOrders_Move", _
        "Users_List", "Users_Add", "Users_Open", "Users_Edit", "Users_EditOwn", "Users_EditRestrictions", "Users_EditOwnRestrictions", "Users_Delete", _
        "Companies_Add", "Companies_Open", "Companies_Edit", "Companies_Delete", "KB_Add", "KB_Open", "KB_Edit", "KB_Delete", _
        "Asset_Add", "Asset_Open", "Asset_Edit", "Asset_Delete", "Products_Add", "Products_Open", "Products_Edit", "Products_Delete", _
        "Bulletins_Manage", "Categories_Manage", "Departments_Manage", "Locations_Manage", "FollowUps_Manage"}

    ''' <summary>The object types that carry a data access rule, one tab each.</summary>
    Private Shared ReadOnly RuleObjectTypes() As TheObjectType = {TheObjectType.WorkOrder, TheObjectType.User, TheObjectType.Company, TheObjectType.KnowledgeBase, TheObjectType.Asset}

    Private varCurrentMode As TheCurrentPolicyMode = TheCurrentPolicyMode.UserPolicy
    Private varCurrentUserName As String = "User"
    Private varCurrentSecurityPolicy As New UserSecurityPolicy

    Private lblTitle As New Label
    Private pnlPolicy As New Panel
    Private txtPolicyName As New TextBox
    Private chkDefaultAdministrators As New CheckBox
    Private chkDefaultTechnicians As New CheckBox
    Private chkDefaultStaff As New CheckBox
    Private chkDefaultCustomers As New CheckBox
    Private WithEvents chkInherits As New CheckBox
    Private txtInheritedFrom As New TextBox
    Private WithEvents btnBrowsePolicy As New Button
    Private tbRestrictions As New TabControl
    Private lstOperations As New CheckedListBox
    Private RuleControls As New List(Of RestrictionsDataAccessPolicyControl)
    Private WithEvents btnOK As New Button
    Private WithEvents btnCancel As New Button

    Public Sub New()
        Me.Text = "Restrictions"
        Me.ClientSize = New Size(620, 520)
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False

        lblTitle.SetBounds(12, 10, 596, 20)
        lblTitle.Font = New Font(Me.Font, FontStyle.Bold)

        pnlPolicy.SetBounds(12, 34, 596, 56)
        Dim lblPolicyName As New Label With {.Text = "Policy name:", .AutoSize = True, .Location = New Point(0, 6)}
        txtPolicyName.SetBounds(90, 3, 300, 20)
        chkDefaultAdministrators.Text = "Administrators"
        chkDefaultTechnicians.Text = "Technicians"
        chkDefaultStaff.Text = "Staff"
        chkDefaultCustomers.Text = "Customers"
        Dim lblDefault As New Label With {.Text = "Default for:", .AutoSize = True, .Location = New Point(0, 33)}
        Dim x As Integer = 90
        For Each chk As CheckBox In New CheckBox() {chkDefaultAdministrators, chkDefaultTechnicians, chkDefaultStaff, chkDefaultCustomers}
            chk.SetBounds(x, 30, 110, 20)
            x += 115
        Next
        chkInherits.Text = "Inherit from the group policy:"
        chkInherits.SetBounds(0, 3, 190, 20)
        txtInheritedFrom.SetBounds(195, 3, 250, 20)
        txtInheritedFrom.ReadOnly = True
        btnBrowsePolicy.Text = "..."
        btnBrowsePolicy.SetBounds(450, 2, 30, 22)
        pnlPolicy.Controls.AddRange(New Control() {lblPolicyName, txtPolicyName, lblDefault, chkDefaultAdministrators, chkDefaultTechnicians, chkDefaultStaff, chkDefaultCustomers, chkInherits, txtInheritedFrom, btnBrowsePolicy})

        tbRestrictions.SetBounds(12, 96, 596, 376)
        tbRestrictions.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Dim tabOperations As New TabPage("Operations")
        lstOperations.Name = "lstOperations"
        lstOperations.Dock = DockStyle.Fill
        lstOperations.CheckOnClick = True
        tabOperations.Controls.Add(lstOperations)
        tbRestrictions.TabPages.Add(tabOperations)
        For Each ObjectType As TheObjectType In RuleObjectTypes
            Dim tab As New TabPage(ObjectType.ToString)
            Dim RuleControl As New RestrictionsDataAccessPolicyControl
            RuleControl.Dock = DockStyle.Fill
            tab.Controls.Add(RuleControl)
            tbRestrictions.TabPages.Add(tab)
            RuleControls.Add(RuleControl)
        Next

        btnOK.Text = "&OK"
        btnOK.SetBounds(452, 484, 75, 25)
        btnCancel.Text = "&Cancel"
        btnCancel.SetBounds(533, 484, 75, 25)
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.AcceptButton = btnOK
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblTitle, pnlPolicy, tbRestrictions, btnOK, btnCancel})
    End Sub

    Public Property CurrentMode() As TheCurrentPolicyMode
        Get
            Return varCurrentMode
        End Get
        Set(ByVal value As TheCurrentPolicyMode)
            varCurrentMode = value
        End Set
    End Property

    ''' <summary>The name the operation captions show in place of {USER}.</summary>
    Public Property CurrentUserName() As String
        Get
            Return varCurrentUserName
        End Get
        Set(ByVal value As String)
            varCurrentUserName = value
        End Set
    End Property

    ''' <summary>The policy shown when the dialog opens, and the edited policy after OK.</summary>
    Public Property CurrentSecurityPolicy() As UserSecurityPolicy
        Get
            Return varCurrentSecurityPolicy
        End Get
        Set(ByVal value As UserSecurityPolicy)
            varCurrentSecurityPolicy = If(value, New UserSecurityPolicy)
        End Set
    End Property

    Private Sub RestrictionsDialog_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Dim Policy As UserSecurityPolicy = varCurrentSecurityPolicy
        Dim IsGroup As Boolean = (varCurrentMode = TheCurrentPolicyMode.GroupPolicyEditor)
        lblTitle.Text = If(IsGroup, "Group policy", "Restrictions for " & varCurrentUserName)
        txtPolicyName.Text = Policy.PolicyName
        chkDefaultAdministrators.Checked = Policy.IsDefaultPolicy_Administrators
        chkDefaultTechnicians.Checked = Policy.IsDefaultPolicy_Technicians
        chkDefaultStaff.Checked = Policy.IsDefaultPolicy_Staff
        chkDefaultCustomers.Checked = Policy.IsDefaultPolicy_Customers
        For Each ctl As Control In pnlPolicy.Controls
            ctl.Visible = IsGroup Xor (ctl Is chkInherits OrElse ctl Is txtInheritedFrom OrElse ctl Is btnBrowsePolicy)
        Next
        chkInherits.Checked = Policy.PolicyInherits
        txtInheritedFrom.Text = Policy.PolicyInheritedFrom

        lstOperations.Items.Clear()
        For Each Operation As String In Operations
            Dim Caption As String = UserSecurityPolicy.GetRestrictionCaption(Operation).Replace("{USER}", varCurrentUserName)
            lstOperations.Items.Add(Caption, Not Policy.IsRestricted(Operation))
        Next
        For i As Integer = 0 To RuleObjectTypes.Length - 1
            Dim PolicyRule As Rule = Policy.GetPolicyRule(RuleObjectTypes(i))
            If PolicyRule Is Nothing Then
                PolicyRule = New Rule
                PolicyRule.RuleName = RuleObjectTypes(i).ToString
                PolicyRule.RuleAppliesTo = RuleObjectTypes(i)
            End If
            RuleControls(i).CurrentRule = PolicyRule
        Next
        RenderInherits()
    End Sub

    ''' <summary>An inherited policy takes the group's restrictions, so they cannot be edited here.</summary>
    Private Sub RenderInherits()
        tbRestrictions.Enabled = Not (chkInherits.Visible AndAlso chkInherits.Checked)
        btnBrowsePolicy.Enabled = chkInherits.Checked
    End Sub

    Private Sub chkInherits_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkInherits.CheckedChanged
        RenderInherits()
    End Sub

    Private Sub btnBrowsePolicy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBrowsePolicy.Click
        Dim Editor As New GroupPolicyEditor
        Editor.CurrentSelectionMode = TheCurrentSelectionMode.Select
        If Editor.ShowDialog = DialogResult.OK AndAlso Editor.CurrentSelectedPolicy IsNot Nothing Then
            txtInheritedFrom.Text = Editor.CurrentSelectedPolicy.PolicyName
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Dim Policy As New UserSecurityPolicy
        If varCurrentMode = TheCurrentPolicyMode.GroupPolicyEditor Then
            If txtPolicyName.Text.Trim = "" Then
                MessageBox.Show("Please specify a name for this policy.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            Policy.PolicyName = txtPolicyName.Text.Trim
            Policy.IsDefaultPolicy_Administrators = chkDefaultAdministrators.Checked
            Policy.IsDefaultPolicy_Technicians = chkDefaultTechnicians.Checked
            Policy.IsDefaultPolicy_Staff = chkDefaultStaff.Checked
            Policy.IsDefaultPolicy_Customers = chkDefaultCustomers.Checked
        ElseIf chkInherits.Checked Then
            Dim GroupPolicy As UserSecurityPolicy = PolicyManagement.Policy_Retrieve(txtInheritedFrom.Text)
            If GroupPolicy Is Nothing Then
                MessageBox.Show("Please select the group policy to inherit from.", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Return
            End If
            varCurrentSecurityPolicy = Policy.InheritFrom(GroupPolicy)
            Me.DialogResult = DialogResult.OK
            Return
        End If
        For i As Integer = 0 To Operations.Length - 1
            If Not lstOperations.GetItemChecked(i) Then Policy.RestrictedOperations.Add(Operations(i))
        Next
        For i As Integer = RuleControls.Count - 1 To 0 Step -1
            Dim PolicyRule As Rule = RuleControls(i).CurrentRule
            PolicyRule.RuleName = RuleObjectTypes(i).ToString
            PolicyRule.RuleAppliesTo = RuleObjectTypes(i)
            Policy.SetPolicyRule(PolicyRule)
        Next
        varCurrentSecurityPolicy = Policy
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

End Class
