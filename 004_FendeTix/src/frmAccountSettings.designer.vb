Partial Class frmAccountSettings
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

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtRootFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents txtServerPort As System.Windows.Forms.TextBox
    Friend WithEvents btnTestConnection As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents pnlConditions As System.Windows.Forms.Panel
    Friend WithEvents btnAddCondition As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtUsername As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMailServer As System.Windows.Forms.Label
    Friend WithEvents txtServer As System.Windows.Forms.TextBox
    Friend WithEvents txtAccountType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAccountName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents lstDateConversion As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDeleteOffServer As System.Windows.Forms.CheckBox
    Friend WithEvents chkSSL As System.Windows.Forms.CheckBox
    Friend WithEvents lblMailServerPort As System.Windows.Forms.Label
    Friend WithEvents txtEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkSMTPSSL As System.Windows.Forms.CheckBox
    Friend WithEvents btnSMTPDefault As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents txtSMTPPort As System.Windows.Forms.TextBox
    Friend WithEvents pnlSMTP As System.Windows.Forms.Panel
    Friend WithEvents chkSMTP As System.Windows.Forms.CheckBox
    Friend WithEvents txtSMTPServerHost As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkSMTPAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents pnlSecurityConfig As System.Windows.Forms.Panel
    Friend WithEvents lstSecurity As System.Windows.Forms.ComboBox
    Friend WithEvents btnSecuritySettings As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lstCipher As System.Windows.Forms.ComboBox
    Friend WithEvents chkSSL3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkTLS1 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUnreadMail As System.Windows.Forms.CheckBox
    Friend WithEvents chkConvertWithinLast As System.Windows.Forms.RadioButton
    Friend WithEvents chkConvertDate As System.Windows.Forms.RadioButton
    Friend WithEvents txtLast As System.Windows.Forms.NumericUpDown
    Friend WithEvents lstLast As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txtDefaultIncomingFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnChange2 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents chkConvertToday As System.Windows.Forms.RadioButton
    Friend WithEvents tbAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents btnClearCache As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel3 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel4 As FendeTix.DraderelPanel
    Friend WithEvents lstConditionMatch As System.Windows.Forms.ComboBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountSettings))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.DraderelPanel1 = New FendeTix.DraderelPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtEmailAddress = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblMailServer = New System.Windows.Forms.Label()
        Me.txtServer = New System.Windows.Forms.TextBox()
        Me.txtAccountType = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAccountName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnTestConnection = New System.Windows.Forms.Button()
        Me.DraderelPanel2 = New FendeTix.DraderelPanel()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.pnlSMTP = New System.Windows.Forms.Panel()
        Me.btnSMTPDefault = New System.Windows.Forms.Button()
        Me.chkSMTPAuthentication = New System.Windows.Forms.CheckBox()
        Me.txtSMTPServerHost = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkSMTPSSL = New System.Windows.Forms.CheckBox()
        Me.txtSMTPPort = New System.Windows.Forms.TextBox()
        Me.chkSMTP = New System.Windows.Forms.CheckBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pnlSecurityConfig = New System.Windows.Forms.Panel()
        Me.chkSSL3 = New System.Windows.Forms.CheckBox()
        Me.chkTLS1 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lstCipher = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.lstSecurity = New System.Windows.Forms.ComboBox()
        Me.btnSecuritySettings = New System.Windows.Forms.Button()
        Me.lblMailServerPort = New System.Windows.Forms.Label()
        Me.chkSSL = New System.Windows.Forms.CheckBox()
        Me.txtRootFolderPath = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.txtServerPort = New System.Windows.Forms.TextBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.DraderelPanel3 = New FendeTix.DraderelPanel()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnChange2 = New System.Windows.Forms.Button()
        Me.txtDefaultIncomingFolder = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.chkConvertToday = New System.Windows.Forms.RadioButton()
        Me.txtLast = New System.Windows.Forms.NumericUpDown()
        Me.lstLast = New System.Windows.Forms.ComboBox()
        Me.chkConvertWithinLast = New System.Windows.Forms.RadioButton()
        Me.chkConvertDate = New System.Windows.Forms.RadioButton()
        Me.chkUnreadMail = New System.Windows.Forms.CheckBox()
        Me.chkDeleteOffServer = New System.Windows.Forms.CheckBox()
        Me.lstDateConversion = New System.Windows.Forms.DateTimePicker()
        Me.tbAdvanced = New System.Windows.Forms.TabPage()
        Me.DraderelPanel4 = New FendeTix.DraderelPanel()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnClearCache = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lstConditionMatch = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnAddCondition = New System.Windows.Forms.Button()
        Me.pnlConditions = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.DraderelPanel2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.pnlSMTP.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.pnlSecurityConfig.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.DraderelPanel3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.txtLast, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbAdvanced.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.tbAdvanced)
        Me.TabControl1.Location = New System.Drawing.Point(8, 10)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(418, 407)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.DraderelPanel1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(410, 381)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Account"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel1.Controls.Add(Me.GroupBox2)
        Me.DraderelPanel1.Controls.Add(Me.GroupBox1)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel1.PanelEnableGlass = False
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = False
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(410, 381)
        Me.DraderelPanel1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtEmailAddress)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtPassword)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtUsername)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox2.Location = New System.Drawing.Point(10, 190)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(386, 177)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Logon Information"
        '
        'txtEmailAddress
        '
        Me.txtEmailAddress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEmailAddress.Location = New System.Drawing.Point(122, 138)
        Me.txtEmailAddress.Name = "txtEmailAddress"
        Me.txtEmailAddress.Size = New System.Drawing.Size(246, 20)
        Me.txtEmailAddress.TabIndex = 7
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(15, 141)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(100, 15)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "Email address:"
        '
        'txtPassword
        '
        Me.txtPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPassword.Location = New System.Drawing.Point(122, 93)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(246, 20)
        Me.txtPassword.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(15, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Password:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(61, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(301, 27)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Enter your account username and password."
        '
        'txtUsername
        '
        Me.txtUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUsername.Location = New System.Drawing.Point(122, 66)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(246, 20)
        Me.txtUsername.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(15, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Username:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblMailServer)
        Me.GroupBox1.Controls.Add(Me.txtServer)
        Me.GroupBox1.Controls.Add(Me.txtAccountType)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtAccountName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(386, 169)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Account Settings"
        '
        'lblMailServer
        '
        Me.lblMailServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMailServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMailServer.Location = New System.Drawing.Point(15, 111)
        Me.lblMailServer.Name = "lblMailServer"
        Me.lblMailServer.Size = New System.Drawing.Size(363, 16)
        Me.lblMailServer.TabIndex = 7
        Me.lblMailServer.Text = "Email server IP address or hostname:"
        '
        'txtServer
        '
        Me.txtServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServer.Location = New System.Drawing.Point(15, 132)
        Me.txtServer.Name = "txtServer"
        Me.txtServer.Size = New System.Drawing.Size(353, 20)
        Me.txtServer.TabIndex = 5
        '
        'txtAccountType
        '
        Me.txtAccountType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccountType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.txtAccountType.Items.AddRange(New Object() {"IMAP", "POP3"})
        Me.txtAccountType.Location = New System.Drawing.Point(122, 76)
        Me.txtAccountType.Name = "txtAccountType"
        Me.txtAccountType.Size = New System.Drawing.Size(246, 21)
        Me.txtAccountType.TabIndex = 4
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(15, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(100, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Account Type:"
        '
        'txtAccountName
        '
        Me.txtAccountName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAccountName.Location = New System.Drawing.Point(122, 47)
        Me.txtAccountName.Name = "txtAccountName"
        Me.txtAccountName.Size = New System.Drawing.Size(246, 20)
        Me.txtAccountName.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(15, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Account Description:"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(15, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(363, 27)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Specify a unique description for this account:"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage2.Controls.Add(Me.btnTestConnection)
        Me.TabPage2.Controls.Add(Me.DraderelPanel2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(410, 381)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Send/Receive Settings"
        '
        'btnTestConnection
        '
        Me.btnTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTestConnection.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestConnection.Location = New System.Drawing.Point(279, 348)
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.btnTestConnection.Size = New System.Drawing.Size(120, 23)
        Me.btnTestConnection.TabIndex = 3
        Me.btnTestConnection.Text = "Test Connection"
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel2.Controls.Add(Me.GroupBox6)
        Me.DraderelPanel2.Controls.Add(Me.GroupBox3)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelBottom = False
        Me.DraderelPanel2.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelEnableGlassFull = False
        Me.DraderelPanel2.PanelEnableShadow = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelTop = Nothing
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(410, 381)
        Me.DraderelPanel2.TabIndex = 5
        '
        'GroupBox6
        '
        Me.GroupBox6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox6.Controls.Add(Me.pnlSMTP)
        Me.GroupBox6.Controls.Add(Me.chkSMTP)
        Me.GroupBox6.Controls.Add(Me.PictureBox3)
        Me.GroupBox6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox6.Location = New System.Drawing.Point(10, 160)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(389, 182)
        Me.GroupBox6.TabIndex = 4
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Send Settings"
        '
        'pnlSMTP
        '
        Me.pnlSMTP.Controls.Add(Me.btnSMTPDefault)
        Me.pnlSMTP.Controls.Add(Me.chkSMTPAuthentication)
        Me.pnlSMTP.Controls.Add(Me.txtSMTPServerHost)
        Me.pnlSMTP.Controls.Add(Me.Label14)
        Me.pnlSMTP.Controls.Add(Me.Label13)
        Me.pnlSMTP.Controls.Add(Me.chkSMTPSSL)
        Me.pnlSMTP.Controls.Add(Me.txtSMTPPort)
        Me.pnlSMTP.Enabled = False
        Me.pnlSMTP.Location = New System.Drawing.Point(6, 57)
        Me.pnlSMTP.Name = "pnlSMTP"
        Me.pnlSMTP.Size = New System.Drawing.Size(382, 119)
        Me.pnlSMTP.TabIndex = 16
        '
        'btnSMTPDefault
        '
        Me.btnSMTPDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSMTPDefault.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSMTPDefault.Location = New System.Drawing.Point(290, 65)
        Me.btnSMTPDefault.Name = "btnSMTPDefault"
        Me.btnSMTPDefault.Size = New System.Drawing.Size(75, 23)
        Me.btnSMTPDefault.TabIndex = 12
        Me.btnSMTPDefault.Text = "Default"
        '
        'chkSMTPAuthentication
        '
        Me.chkSMTPAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSMTPAuthentication.Location = New System.Drawing.Point(26, 84)
        Me.chkSMTPAuthentication.Name = "chkSMTPAuthentication"
        Me.chkSMTPAuthentication.Size = New System.Drawing.Size(311, 32)
        Me.chkSMTPAuthentication.TabIndex = 19
        Me.chkSMTPAuthentication.Text = "Use authentication (account username and password)"
        Me.chkSMTPAuthentication.UseVisualStyleBackColor = True
        '
        'txtSMTPServerHost
        '
        Me.txtSMTPServerHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSMTPServerHost.Location = New System.Drawing.Point(260, 5)
        Me.txtSMTPServerHost.Name = "txtSMTPServerHost"
        Me.txtSMTPServerHost.Size = New System.Drawing.Size(105, 20)
        Me.txtSMTPServerHost.TabIndex = 16
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(28, 8)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(172, 15)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "SMTP Server IP/Hostname:"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(28, 38)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(172, 15)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Mail server port (SMTP):"
        '
        'chkSMTPSSL
        '
        Me.chkSMTPSSL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSMTPSSL.Location = New System.Drawing.Point(26, 65)
        Me.chkSMTPSSL.Name = "chkSMTPSSL"
        Me.chkSMTPSSL.Size = New System.Drawing.Size(245, 20)
        Me.chkSMTPSSL.TabIndex = 18
        Me.chkSMTPSSL.Text = "Server requires a secure connection (SSL)"
        Me.chkSMTPSSL.UseVisualStyleBackColor = True
        '
        'txtSMTPPort
        '
        Me.txtSMTPPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSMTPPort.Location = New System.Drawing.Point(260, 35)
        Me.txtSMTPPort.Name = "txtSMTPPort"
        Me.txtSMTPPort.Size = New System.Drawing.Size(105, 20)
        Me.txtSMTPPort.TabIndex = 17
        Me.txtSMTPPort.Text = "25"
        '
        'chkSMTP
        '
        Me.chkSMTP.AutoSize = True
        Me.chkSMTP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSMTP.Location = New System.Drawing.Point(15, 33)
        Me.chkSMTP.Name = "chkSMTP"
        Me.chkSMTP.Size = New System.Drawing.Size(234, 18)
        Me.chkSMTP.TabIndex = 15
        Me.chkSMTP.Text = "Use this account for email correspondence"
        Me.chkSMTP.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(339, 19)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 9
        Me.PictureBox3.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.pnlSecurityConfig)
        Me.GroupBox3.Controls.Add(Me.btnSecuritySettings)
        Me.GroupBox3.Controls.Add(Me.lblMailServerPort)
        Me.GroupBox3.Controls.Add(Me.chkSSL)
        Me.GroupBox3.Controls.Add(Me.txtRootFolderPath)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.PictureBox2)
        Me.GroupBox3.Controls.Add(Me.txtServerPort)
        Me.GroupBox3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(389, 145)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Receive Settings"
        '
        'pnlSecurityConfig
        '
        Me.pnlSecurityConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSecurityConfig.Controls.Add(Me.chkSSL3)
        Me.pnlSecurityConfig.Controls.Add(Me.chkTLS1)
        Me.pnlSecurityConfig.Controls.Add(Me.Label16)
        Me.pnlSecurityConfig.Controls.Add(Me.lstCipher)
        Me.pnlSecurityConfig.Controls.Add(Me.Label15)
        Me.pnlSecurityConfig.Controls.Add(Me.lstSecurity)
        Me.pnlSecurityConfig.Location = New System.Drawing.Point(6, 16)
        Me.pnlSecurityConfig.Name = "pnlSecurityConfig"
        Me.pnlSecurityConfig.Size = New System.Drawing.Size(377, 90)
        Me.pnlSecurityConfig.TabIndex = 16
        Me.pnlSecurityConfig.Visible = False
        '
        'chkSSL3
        '
        Me.chkSSL3.AutoSize = True
        Me.chkSSL3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSSL3.Location = New System.Drawing.Point(250, 37)
        Me.chkSSL3.Name = "chkSSL3"
        Me.chkSSL3.Size = New System.Drawing.Size(70, 18)
        Me.chkSSL3.TabIndex = 21
        Me.chkSSL3.Text = "SSL 3.0"
        Me.chkSSL3.UseVisualStyleBackColor = True
        '
        'chkTLS1
        '
        Me.chkTLS1.AutoSize = True
        Me.chkTLS1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTLS1.Location = New System.Drawing.Point(250, 16)
        Me.chkTLS1.Name = "chkTLS1"
        Me.chkTLS1.Size = New System.Drawing.Size(70, 18)
        Me.chkTLS1.TabIndex = 20
        Me.chkTLS1.Text = "TLS 1.0"
        Me.chkTLS1.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(9, 45)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(91, 15)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Allowed suites:"
        '
        'lstCipher
        '
        Me.lstCipher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstCipher.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lstCipher.FormattingEnabled = True
        Me.lstCipher.Items.AddRange(New Object() {"All ciphers", "Secure only"})
        Me.lstCipher.Location = New System.Drawing.Point(107, 43)
        Me.lstCipher.Name = "lstCipher"
        Me.lstCipher.Size = New System.Drawing.Size(121, 21)
        Me.lstCipher.TabIndex = 18
        '
        'Label15
        '
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(9, 17)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(91, 15)
        Me.Label15.TabIndex = 17
        Me.Label15.Text = "Security:"
        '
        'lstSecurity
        '
        Me.lstSecurity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lstSecurity.FormattingEnabled = True
        Me.lstSecurity.Items.AddRange(New Object() {"No security", "Implicit TLS/SSL (Common)", "Explicit TLS/SSL"})
        Me.lstSecurity.Location = New System.Drawing.Point(107, 14)
        Me.lstSecurity.Name = "lstSecurity"
        Me.lstSecurity.Size = New System.Drawing.Size(121, 21)
        Me.lstSecurity.TabIndex = 16
        '
        'btnSecuritySettings
        '
        Me.btnSecuritySettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSecuritySettings.Location = New System.Drawing.Point(256, 110)
        Me.btnSecuritySettings.Name = "btnSecuritySettings"
        Me.btnSecuritySettings.Size = New System.Drawing.Size(115, 23)
        Me.btnSecuritySettings.TabIndex = 15
        Me.btnSecuritySettings.Text = "Security Settings"
        Me.btnSecuritySettings.UseVisualStyleBackColor = True
        '
        'lblMailServerPort
        '
        Me.lblMailServerPort.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblMailServerPort.Location = New System.Drawing.Point(60, 30)
        Me.lblMailServerPort.Name = "lblMailServerPort"
        Me.lblMailServerPort.Size = New System.Drawing.Size(154, 15)
        Me.lblMailServerPort.TabIndex = 14
        Me.lblMailServerPort.Text = "Mail server port (IMAP):"
        '
        'chkSSL
        '
        Me.chkSSL.AutoSize = True
        Me.chkSSL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSSL.Location = New System.Drawing.Point(15, 88)
        Me.chkSSL.Name = "chkSSL"
        Me.chkSSL.Size = New System.Drawing.Size(232, 18)
        Me.chkSSL.TabIndex = 13
        Me.chkSSL.Text = "Server requires a secure connection (SSL)"
        Me.chkSSL.UseVisualStyleBackColor = True
        '
        'txtRootFolderPath
        '
        Me.txtRootFolderPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRootFolderPath.Location = New System.Drawing.Point(113, 63)
        Me.txtRootFolderPath.Name = "txtRootFolderPath"
        Me.txtRootFolderPath.Size = New System.Drawing.Size(258, 20)
        Me.txtRootFolderPath.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(15, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(91, 15)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Root folder path:"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(15, 21)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'txtServerPort
        '
        Me.txtServerPort.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServerPort.Location = New System.Drawing.Point(266, 27)
        Me.txtServerPort.Name = "txtServerPort"
        Me.txtServerPort.Size = New System.Drawing.Size(105, 20)
        Me.txtServerPort.TabIndex = 7
        Me.txtServerPort.Text = "143"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(410, 381)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Exclusions"
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.DraderelPanel3)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(410, 381)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Conversion Options"
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel3.Controls.Add(Me.GroupBox7)
        Me.DraderelPanel3.Controls.Add(Me.GroupBox5)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelBottom = False
        Me.DraderelPanel3.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel3.PanelEnableGlass = False
        Me.DraderelPanel3.PanelEnableGlassFull = False
        Me.DraderelPanel3.PanelEnableShadow = False
        Me.DraderelPanel3.PanelRedrawLabels = False
        Me.DraderelPanel3.PanelTop = Nothing
        Me.DraderelPanel3.PanelUseGradient = False
        Me.DraderelPanel3.Size = New System.Drawing.Size(410, 381)
        Me.DraderelPanel3.TabIndex = 6
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.PictureBox4)
        Me.GroupBox7.Controls.Add(Me.Label18)
        Me.GroupBox7.Controls.Add(Me.btnChange2)
        Me.GroupBox7.Controls.Add(Me.txtDefaultIncomingFolder)
        Me.GroupBox7.Controls.Add(Me.Label17)
        Me.GroupBox7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox7.Location = New System.Drawing.Point(10, 258)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(389, 110)
        Me.GroupBox7.TabIndex = 5
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Folder"
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(11, 18)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 41
        Me.PictureBox4.TabStop = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(49, 17)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(331, 34)
        Me.Label18.TabIndex = 40
        Me.Label18.Text = "You can specify a folder into which emails will go when they are converted."
        '
        'btnChange2
        '
        Me.btnChange2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChange2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange2.Location = New System.Drawing.Point(296, 57)
        Me.btnChange2.Name = "btnChange2"
        Me.btnChange2.Size = New System.Drawing.Size(75, 23)
        Me.btnChange2.TabIndex = 39
        Me.btnChange2.Text = "C&hange"
        '
        'txtDefaultIncomingFolder
        '
        Me.txtDefaultIncomingFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultIncomingFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultIncomingFolder.Location = New System.Drawing.Point(66, 59)
        Me.txtDefaultIncomingFolder.Name = "txtDefaultIncomingFolder"
        Me.txtDefaultIncomingFolder.ReadOnly = True
        Me.txtDefaultIncomingFolder.Size = New System.Drawing.Size(224, 21)
        Me.txtDefaultIncomingFolder.TabIndex = 37
        Me.txtDefaultIncomingFolder.Text = "\Work Orders"
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(13, 62)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 15)
        Me.Label17.TabIndex = 38
        Me.Label17.Text = "Path:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox5.Controls.Add(Me.chkConvertToday)
        Me.GroupBox5.Controls.Add(Me.txtLast)
        Me.GroupBox5.Controls.Add(Me.lstLast)
        Me.GroupBox5.Controls.Add(Me.chkConvertWithinLast)
        Me.GroupBox5.Controls.Add(Me.chkConvertDate)
        Me.GroupBox5.Controls.Add(Me.chkUnreadMail)
        Me.GroupBox5.Controls.Add(Me.chkDeleteOffServer)
        Me.GroupBox5.Controls.Add(Me.lstDateConversion)
        Me.GroupBox5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox5.Location = New System.Drawing.Point(10, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(390, 240)
        Me.GroupBox5.TabIndex = 4
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Conversion Options"
        '
        'chkConvertToday
        '
        Me.chkConvertToday.AutoSize = True
        Me.chkConvertToday.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkConvertToday.Location = New System.Drawing.Point(16, 203)
        Me.chkConvertToday.Name = "chkConvertToday"
        Me.chkConvertToday.Size = New System.Drawing.Size(197, 18)
        Me.chkConvertToday.TabIndex = 8
        Me.chkConvertToday.TabStop = True
        Me.chkConvertToday.Text = "Only convert today's email requests"
        Me.chkConvertToday.UseVisualStyleBackColor = True
        '
        'txtLast
        '
        Me.txtLast.Enabled = False
        Me.txtLast.Location = New System.Drawing.Point(171, 171)
        Me.txtLast.Name = "txtLast"
        Me.txtLast.Size = New System.Drawing.Size(39, 20)
        Me.txtLast.TabIndex = 7
        '
        'lstLast
        '
        Me.lstLast.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstLast.Enabled = False
        Me.lstLast.FormattingEnabled = True
        Me.lstLast.Items.AddRange(New Object() {"Day(s)", "Week(s)", "Month(s)", "Year(s)"})
        Me.lstLast.Location = New System.Drawing.Point(216, 170)
        Me.lstLast.Name = "lstLast"
        Me.lstLast.Size = New System.Drawing.Size(155, 21)
        Me.lstLast.TabIndex = 6
        '
        'chkConvertWithinLast
        '
        Me.chkConvertWithinLast.AutoSize = True
        Me.chkConvertWithinLast.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkConvertWithinLast.Location = New System.Drawing.Point(16, 148)
        Me.chkConvertWithinLast.Name = "chkConvertWithinLast"
        Me.chkConvertWithinLast.Size = New System.Drawing.Size(231, 18)
        Me.chkConvertWithinLast.TabIndex = 5
        Me.chkConvertWithinLast.TabStop = True
        Me.chkConvertWithinLast.Text = "Only convert email requests within the last:"
        Me.chkConvertWithinLast.UseVisualStyleBackColor = True
        '
        'chkConvertDate
        '
        Me.chkConvertDate.AutoSize = True
        Me.chkConvertDate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkConvertDate.Location = New System.Drawing.Point(16, 91)
        Me.chkConvertDate.Name = "chkConvertDate"
        Me.chkConvertDate.Size = New System.Drawing.Size(306, 18)
        Me.chkConvertDate.TabIndex = 4
        Me.chkConvertDate.TabStop = True
        Me.chkConvertDate.Text = "Only convert email requests newer than the following date:"
        Me.chkConvertDate.UseVisualStyleBackColor = True
        '
        'chkUnreadMail
        '
        Me.chkUnreadMail.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUnreadMail.Location = New System.Drawing.Point(16, 19)
        Me.chkUnreadMail.Name = "chkUnreadMail"
        Me.chkUnreadMail.Size = New System.Drawing.Size(291, 35)
        Me.chkUnreadMail.TabIndex = 3
        Me.chkUnreadMail.Text = "Only convert unread mail"
        Me.chkUnreadMail.UseVisualStyleBackColor = True
        '
        'chkDeleteOffServer
        '
        Me.chkDeleteOffServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDeleteOffServer.Location = New System.Drawing.Point(16, 48)
        Me.chkDeleteOffServer.Name = "chkDeleteOffServer"
        Me.chkDeleteOffServer.Size = New System.Drawing.Size(291, 35)
        Me.chkDeleteOffServer.TabIndex = 2
        Me.chkDeleteOffServer.Text = "Delete message off server after conversion is complete"
        Me.chkDeleteOffServer.UseVisualStyleBackColor = True
        '
        'lstDateConversion
        '
        Me.lstDateConversion.Enabled = False
        Me.lstDateConversion.Location = New System.Drawing.Point(171, 115)
        Me.lstDateConversion.Name = "lstDateConversion"
        Me.lstDateConversion.Size = New System.Drawing.Size(200, 20)
        Me.lstDateConversion.TabIndex = 1
        '
        'tbAdvanced
        '
        Me.tbAdvanced.BackColor = System.Drawing.SystemColors.Control
        Me.tbAdvanced.Controls.Add(Me.DraderelPanel4)
        Me.tbAdvanced.Location = New System.Drawing.Point(4, 22)
        Me.tbAdvanced.Name = "tbAdvanced"
        Me.tbAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.tbAdvanced.Size = New System.Drawing.Size(410, 381)
        Me.tbAdvanced.TabIndex = 4
        Me.tbAdvanced.Text = "Advanced"
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.SystemColors.Control
        Me.DraderelPanel4.Controls.Add(Me.GroupBox8)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel4.Location = New System.Drawing.Point(3, 3)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelBottom = False
        Me.DraderelPanel4.PanelColorMode = TheDraderelPanelColor.Control
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelEnableGlassFull = False
        Me.DraderelPanel4.PanelEnableShadow = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelTop = Nothing
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(404, 375)
        Me.DraderelPanel4.TabIndex = 6
        '
        'GroupBox8
        '
        Me.GroupBox8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox8.Controls.Add(Me.Label19)
        Me.GroupBox8.Controls.Add(Me.btnClearCache)
        Me.GroupBox8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox8.Location = New System.Drawing.Point(7, 9)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(390, 156)
        Me.GroupBox8.TabIndex = 5
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Message ID Cache"
        '
        'Label19
        '
        Me.Label19.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(11, 21)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(363, 79)
        Me.Label19.TabIndex = 3
        Me.Label19.Text = resources.GetString("Label19.Text")
        '
        'btnClearCache
        '
        Me.btnClearCache.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearCache.Image = My.Resources.client_16
        Me.btnClearCache.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearCache.Location = New System.Drawing.Point(189, 114)
        Me.btnClearCache.Name = "btnClearCache"
        Me.btnClearCache.Size = New System.Drawing.Size(185, 23)
        Me.btnClearCache.TabIndex = 0
        Me.btnClearCache.Text = "Clear Message ID Cache"
        Me.btnClearCache.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.lstConditionMatch)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.btnAddCondition)
        Me.GroupBox4.Controls.Add(Me.pnlConditions)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox4.Location = New System.Drawing.Point(9, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(346, 310)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Exclusion Conditions"
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(104, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(205, 15)
        Me.Label11.TabIndex = 14
        Me.Label11.Text = "of the conditions below:"
        '
        'lstConditionMatch
        '
        Me.lstConditionMatch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstConditionMatch.Items.AddRange(New Object() {"All", "Any"})
        Me.lstConditionMatch.Location = New System.Drawing.Point(49, 85)
        Me.lstConditionMatch.Name = "lstConditionMatch"
        Me.lstConditionMatch.Size = New System.Drawing.Size(49, 21)
        Me.lstConditionMatch.TabIndex = 13
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(12, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(37, 15)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "Match"
        '
        'btnAddCondition
        '
        Me.btnAddCondition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCondition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAddCondition.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnAddCondition.Location = New System.Drawing.Point(250, 281)
        Me.btnAddCondition.Name = "btnAddCondition"
        Me.btnAddCondition.Size = New System.Drawing.Size(90, 23)
        Me.btnAddCondition.TabIndex = 11
        Me.btnAddCondition.Text = "A&dd Condition"
        '
        'pnlConditions
        '
        Me.pnlConditions.AutoScroll = True
        Me.pnlConditions.Location = New System.Drawing.Point(7, 113)
        Me.pnlConditions.Name = "pnlConditions"
        Me.pnlConditions.Size = New System.Drawing.Size(335, 162)
        Me.pnlConditions.TabIndex = 10
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(12, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(323, 28)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "If an email message meets the conditions below, it will be excluded."
        '
        'Label9
        '
        Me.Label9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(12, 20)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(323, 28)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "You can exclude email messages from being converted by specifying any conditions below."
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnCancel.Location = New System.Drawing.Point(349, 428)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(269, 428)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        '
        'frmAccountSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(433, 463)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccountSettings"
        Me.ShowInTaskbar = False
        Me.Text = "Account Settings"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.DraderelPanel2.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.pnlSMTP.ResumeLayout(False)
        Me.pnlSMTP.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.pnlSecurityConfig.ResumeLayout(False)
        Me.pnlSecurityConfig.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.txtLast, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbAdvanced.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
