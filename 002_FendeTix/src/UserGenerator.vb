''' <summary>
''' The user form of the new-user and edit-user dialog (frmUserAddEdit): it shows CurrentUser in
''' its fields and GenerateUser reads them back into a User. Picking a company, managing the
''' departments and configuring directory logon are left to the dialog through the events.
''' </summary>
Public Class UserGenerator
    Inherits System.Windows.Forms.UserControl

    Public Event OnCompanySelected(ByVal CompanyField As DraderelBoxCollection)
    Public Event OnDepartmentManage(ByVal DepartmentList As System.Windows.Forms.ComboBox)
    Public Event OnActiveDirectoryConfig()

    Friend lblTitle As New System.Windows.Forms.Label
    Friend lblDescription As New System.Windows.Forms.Label
    Friend txtUsername As New System.Windows.Forms.TextBox
    Friend txtPassword As New System.Windows.Forms.TextBox
    ''' <summary>
    ''' Items in TheUserType order: the index is the user type.
    ''' </summary>
    Friend lstUserType As New System.Windows.Forms.ComboBox
    Friend txtFirstName As New System.Windows.Forms.TextBox
    Friend txtLastName As New System.Windows.Forms.TextBox
    Friend txtEmail As New System.Windows.Forms.TextBox
    Friend txtPhone As New System.Windows.Forms.TextBox
    Friend lstDepartment As New System.Windows.Forms.ComboBox
    Friend WithEvents lnkDepartment As New System.Windows.Forms.LinkLabel
    Friend txtLocation As New System.Windows.Forms.TextBox
    Friend boxCompany As New DraderelBoxCollection
    Friend WithEvents lnkCompany As New System.Windows.Forms.LinkLabel
    Friend txtHourlyRate As New System.Windows.Forms.TextBox
    Friend txtComments As New System.Windows.Forms.TextBox
    Friend chkActiveDirectory As New System.Windows.Forms.CheckBox
    Friend WithEvents lnkActiveDirectory As New System.Windows.Forms.LinkLabel

    Private varCurrentUser As DranoTro.Components.User

    Public Sub New()
        lblTitle.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        lblTitle.SetBounds(8, 6, 350, 20)
        lblDescription.SetBounds(8, 28, 350, 40)
        Controls.Add(lblTitle)
        Controls.Add(lblDescription)
        lstUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        lstUserType.Items.AddRange(New Object() {"Staff Member", "Administrator", "Technician", "Customer"})
        lstDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        txtPassword.UseSystemPasswordChar = True
        txtComments.Multiline = True
        lnkDepartment.Text = "Manage..."
        lnkCompany.Text = "Change..."
        chkActiveDirectory.Text = "Log on through Active Directory"
        chkActiveDirectory.AutoSize = True
        lnkActiveDirectory.Text = "Configure..."
        Dim Top As Integer = 74
        For Each Row As Object() In New Object()() {New Object() {"Username:", txtUsername, Nothing}, New Object() {"Password:", txtPassword, Nothing}, _
                New Object() {"User type:", lstUserType, Nothing}, New Object() {"First name:", txtFirstName, Nothing}, New Object() {"Last name:", txtLastName, Nothing}, _
                New Object() {"Email:", txtEmail, Nothing}, New Object() {"Phone:", txtPhone, Nothing}, New Object() {"Department:", lstDepartment, lnkDepartment}, _
                New Object() {"Location:", txtLocation, Nothing}, New Object() {"Company:", boxCompany, lnkCompany}, New Object() {"Hourly rate:", txtHourlyRate, Nothing}}
            Dim Caption As New System.Windows.Forms.Label
            Caption.Text = Row(0)
            Caption.SetBounds(8, Top + 3, 90, 18)
            Controls.Add(Caption)
            CType(Row(1), System.Windows.Forms.Control).SetBounds(100, Top, 190, 21)
            Controls.Add(Row(1))
            If Row(2) IsNot Nothing Then
                CType(Row(2), System.Windows.Forms.Control).SetBounds(296, Top + 3, 66, 18)
                Controls.Add(Row(2))
            End If
            Top += 28
        Next
        txtComments.SetBounds(8, Top, 354, 60)
        Controls.Add(txtComments)
        chkActiveDirectory.Location = New System.Drawing.Point(8, Top + 68)
        lnkActiveDirectory.SetBounds(296, Top + 70, 66, 18)
        Controls.Add(chkActiveDirectory)
        Controls.Add(lnkActiveDirectory)
        CurrentActiveDirectoryPluginInstalled = False
    End Sub

    Public Property CurrentTitle() As String
        Get
            Return lblTitle.Text
        End Get
        Set(ByVal Value As String)
            lblTitle.Text = Value
        End Set
    End Property

    Public Property CurrentDescription() As String
        Get
            Return lblDescription.Text
        End Get
        Set(ByVal Value As String)
            lblDescription.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Directory logon can be chosen only while the directory-integration plug-in is enabled.
    ''' </summary>
    Public Property CurrentActiveDirectoryPluginInstalled() As Boolean
        Get
            Return chkActiveDirectory.Visible
        End Get
        Set(ByVal Value As Boolean)
            chkActiveDirectory.Visible = Value
            lnkActiveDirectory.Visible = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting a user fills the fields from it; Nothing leaves them as they are.
    ''' </summary>
    Public Property CurrentUser() As DranoTro.Components.User
        Get
            Return varCurrentUser
        End Get
        Set(ByVal Value As DranoTro.Components.User)
            varCurrentUser = Value
            If Value Is Nothing Then Exit Property
            txtUsername.Text = Value.User_Name
            txtPassword.Text = Value.User_Password
            If Value.User_Type >= 0 And Value.User_Type < lstUserType.Items.Count Then lstUserType.SelectedIndex = Value.User_Type
            txtFirstName.Text = Value.User_FirstName
            txtLastName.Text = Value.User_LastName
            txtEmail.Text = Value.User_Email
            txtPhone.Text = Value.User_Phone
            ' A user without a department has Nothing there; the list's blank entry stands for it.
            Dim Department As String = "" & Value.User_Department
            If Not lstDepartment.Items.Contains(Department) Then lstDepartment.Items.Add(Department)
            lstDepartment.SelectedItem = Department
            txtLocation.Text = Value.User_Location
            boxCompany.Items.Clear()
            If Value.User_Company <> "" Then boxCompany.Items.Add(New DraderelBoxSubItem(Value.User_Company))
            txtHourlyRate.Text = Value.User_HourlyRate
            txtComments.Text = Value.User_Comments
            chkActiveDirectory.Checked = Value.User_AuthenticateActiveDirectory
        End Set
    End Property

    ''' <summary>
    ''' The user as the fields describe it: CurrentUser with the fields written into it, or a new
    ''' user when there is none.
    ''' </summary>
    Public Function GenerateUser() As DranoTro.Components.User
        Dim User As DranoTro.Components.User = varCurrentUser
        If User Is Nothing Then User = New DranoTro.Components.User
        User.User_Name = txtUsername.Text.Trim
        User.User_Password = txtPassword.Text
        User.User_Type = lstUserType.SelectedIndex
        User.User_FirstName = txtFirstName.Text
        User.User_LastName = txtLastName.Text
        User.User_Email = txtEmail.Text
        User.User_Phone = txtPhone.Text
        User.User_Department = CStr(lstDepartment.SelectedItem)
        User.User_Location = txtLocation.Text
        If boxCompany.Items.Count > 0 Then
            User.User_Company = CType(boxCompany.Items(0), DraderelBoxSubItem).ItemText
        Else
            User.User_Company = ""
        End If
        User.User_HourlyRate = txtHourlyRate.Text
        User.User_Comments = txtComments.Text
        User.User_AuthenticateActiveDirectory = chkActiveDirectory.Checked
        Return User
    End Function

    Private Sub lnkDepartment_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkDepartment.LinkClicked
        RaiseEvent OnDepartmentManage(lstDepartment)
    End Sub

    Private Sub lnkCompany_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkCompany.LinkClicked
        RaiseEvent OnCompanySelected(boxCompany)
    End Sub

    Private Sub lnkActiveDirectory_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkActiveDirectory.LinkClicked
        RaiseEvent OnActiveDirectoryConfig()
    End Sub

End Class
