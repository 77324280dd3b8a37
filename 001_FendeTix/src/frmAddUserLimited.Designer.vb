<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddUserLimited
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents pnlSide As MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pnlMain As MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnUserPermissions As System.Windows.Forms.Button
    Friend WithEvents lstUserType As System.Windows.Forms.ComboBox
    Friend WithEvents txtPhone As System.Windows.Forms.TextBox
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents lstDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents btnGetDepartments As DraderelButton
    Friend WithEvents btnGetCompanies As DraderelButton
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtCompanies As System.Windows.Forms.TextBox
    Friend WithEvents btnSetPassword As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAddUserLimited))
        Me.pnlSide = New MagnoPanel
        Me.MagnoPanel1 = New MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.pnlMain = New MagnoPanel
        Me.txtCompanies = New System.Windows.Forms.TextBox
        Me.btnGetCompanies = New DraderelButton
        Me.btnGetDepartments = New DraderelButton
        Me.lstDepartment = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnSetPassword = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnUserPermissions = New System.Windows.Forms.Button
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstUserType = New System.Windows.Forms.ComboBox
        Me.CtrlTextSeparator3 = New ctrlTextSeparator
        Me.CtrlTextSeparator2 = New ctrlTextSeparator
        Me.txtPassword = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtEmail = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtUsername = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblStatus = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.pnlSide.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlSide.Controls.Add(Me.MagnoPanel1)
        Me.pnlSide.Controls.Add(Me.btnCancel)
        Me.pnlSide.Controls.Add(Me.btnOK)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Right
        Me.pnlSide.Location = New System.Drawing.Point(382, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.PanelColorMode = TheMagnoPanelColor.ClassicToolBar_ALT1
        Me.pnlSide.Size = New System.Drawing.Size(97, 488)
        Me.pnlSide.TabIndex = 3
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Black
        Me.MagnoPanel1.Size = New System.Drawing.Size(1, 488)
        Me.MagnoPanel1.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(11, 45)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(11, 15)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 5
        Me.btnOK.Text = "&OK"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.txtCompanies)
        Me.pnlMain.Controls.Add(Me.btnGetCompanies)
        Me.pnlMain.Controls.Add(Me.btnGetDepartments)
        Me.pnlMain.Controls.Add(Me.lstDepartment)
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.btnSetPassword)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.btnUserPermissions)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlMain.Controls.Add(Me.Label1)
        Me.pnlMain.Controls.Add(Me.lstUserType)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlMain.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlMain.Controls.Add(Me.txtPassword)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Controls.Add(Me.txtPhone)
        Me.pnlMain.Controls.Add(Me.Label8)
        Me.pnlMain.Controls.Add(Me.txtEmail)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.txtLastName)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.txtFirstName)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.txtUsername)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.lblStatus)
        Me.pnlMain.Controls.Add(Me.PictureBox1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.PanelColorMode = TheMagnoPanelColor.White
        Me.pnlMain.Size = New System.Drawing.Size(382, 488)
        Me.pnlMain.TabIndex = 4
        '
        'txtCompanies
        '
        Me.txtCompanies.Location = New System.Drawing.Point(98, 338)
        Me.txtCompanies.Name = "txtCompanies"
        Me.txtCompanies.ReadOnly = True
        Me.txtCompanies.Size = New System.Drawing.Size(231, 20)
        Me.txtCompanies.TabIndex = 49
        Me.txtCompanies.Text = ""
        '
        'btnGetCompanies
        '
        Me.btnGetCompanies.ButtonImage = CType(resources.GetObject("btnGetCompanies.ButtonImage"), System.Drawing.Image)
        Me.btnGetCompanies.DropDown = False
        Me.btnGetCompanies.DropDownContextMenu = Nothing
        Me.btnGetCompanies.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetCompanies.Location = New System.Drawing.Point(336, 338)
        Me.btnGetCompanies.Name = "btnGetCompanies"
        Me.btnGetCompanies.Size = New System.Drawing.Size(23, 21)
        Me.btnGetCompanies.TabIndex = 48
        Me.btnGetCompanies.Text = "..."
        '
        'btnGetDepartments
        '
        Me.btnGetDepartments.ButtonImage = CType(resources.GetObject("btnGetDepartments.ButtonImage"), System.Drawing.Image)
        Me.btnGetDepartments.DropDown = False
        Me.btnGetDepartments.DropDownContextMenu = Nothing
        Me.btnGetDepartments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetDepartments.Location = New System.Drawing.Point(336, 308)
        Me.btnGetDepartments.Name = "btnGetDepartments"
        Me.btnGetDepartments.Size = New System.Drawing.Size(23, 21)
        Me.btnGetDepartments.TabIndex = 47
        Me.btnGetDepartments.Text = "..."
        '
        'lstDepartment
        '
        Me.lstDepartment.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDepartment.Location = New System.Drawing.Point(98, 308)
        Me.lstDepartment.Name = "lstDepartment"
        Me.lstDepartment.Size = New System.Drawing.Size(231, 21)
        Me.lstDepartment.TabIndex = 46
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(17, 341)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 15)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Company:"
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(17, 311)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 15)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Department:"
        '
        'btnSetPassword
        '
        Me.btnSetPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSetPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetPassword.Location = New System.Drawing.Point(239, 398)
        Me.btnSetPassword.Name = "btnSetPassword"
        Me.btnSetPassword.Size = New System.Drawing.Size(120, 23)
        Me.btnSetPassword.TabIndex = 40
        Me.btnSetPassword.Text = "Set Password"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(17, 439)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(193, 36)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Click User Permissions to specify this user's security policy."
        '
        'btnUserPermissions
        '
        Me.btnUserPermissions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnUserPermissions.Enabled = False
        Me.btnUserPermissions.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserPermissions.Location = New System.Drawing.Point(239, 445)
        Me.btnUserPermissions.Name = "btnUserPermissions"
        Me.btnUserPermissions.Size = New System.Drawing.Size(120, 23)
        Me.btnUserPermissions.TabIndex = 38
        Me.btnUserPermissions.Text = "User Permissions"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(11, 372)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Security"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(363, 16)
        Me.CtrlTextSeparator1.TabIndex = 37
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(17, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 15)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "User Type:"
        '
        'lstUserType
        '
        Me.lstUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstUserType.Items.AddRange(New Object() {"Staff Member", "Administrator", "Technician", "Customer"})
        Me.lstUserType.Location = New System.Drawing.Point(98, 132)
        Me.lstUserType.Name = "lstUserType"
        Me.lstUserType.Size = New System.Drawing.Size(261, 21)
        Me.lstUserType.TabIndex = 35
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(11, 79)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "General"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(363, 16)
        Me.CtrlTextSeparator3.TabIndex = 30
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(11, 161)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Contact Information"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(363, 16)
        Me.CtrlTextSeparator2.TabIndex = 29
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Location = New System.Drawing.Point(98, 399)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.ReadOnly = True
        Me.txtPassword.Size = New System.Drawing.Size(130, 20)
        Me.txtPassword.TabIndex = 19
        Me.txtPassword.Text = ""
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(17, 402)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(62, 15)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "Password:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(98, 278)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(261, 20)
        Me.txtPhone.TabIndex = 17
        Me.txtPhone.Text = ""
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(17, 281)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 15)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Phone:"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(98, 248)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(261, 20)
        Me.txtEmail.TabIndex = 15
        Me.txtEmail.Text = ""
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(17, 251)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(62, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Email:"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(98, 218)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(261, 20)
        Me.txtLastName.TabIndex = 10
        Me.txtLastName.Text = ""
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(17, 221)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(62, 15)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Last Name:"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(98, 188)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(261, 20)
        Me.txtFirstName.TabIndex = 8
        Me.txtFirstName.Text = ""
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(17, 191)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 15)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "First Name:"
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(98, 104)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(261, 20)
        Me.txtUsername.TabIndex = 4
        Me.txtUsername.Text = ""
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(17, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Username:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(48, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(319, 29)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "You can also add users by navigating to the Users folder.  This form is for limite" & _
            "d data entry."
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(48, 15)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(319, 15)
        Me.lblStatus.TabIndex = 1
        Me.lblStatus.Text = "User Quick Add"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'frmAddUserLimited
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(479, 488)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlSide)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddUserLimited"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Add User"
        Me.pnlSide.ResumeLayout(False)
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
