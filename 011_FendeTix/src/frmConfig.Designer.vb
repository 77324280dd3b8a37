<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("General")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Accounts Auto-Import", 1, 1)
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.pnlAdGeneral = New DraderelPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkAdEnable = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator7 = New ctrlTextSeparator()
        Me.CtrlTextSeparator6 = New ctrlTextSeparator()
        Me.pnlAdConnectionSettings = New System.Windows.Forms.Panel()
        Me.txtTable = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAdPassword = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAdServer = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.btnAdTestConnection = New System.Windows.Forms.Button()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAdUserName = New System.Windows.Forms.TextBox()
        Me.pnlAdSync = New DraderelPanel()
        Me.btnImportSettings = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator3 = New ctrlTextSeparator()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkEnableUserAccountsSync = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator1 = New ctrlTextSeparator()
        Me.CtrlTextSeparator2 = New ctrlTextSeparator()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnExcludedUsers = New System.Windows.Forms.Button()
        Me.pnlButtons = New DraderelPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.DraderelPanel4 = New DraderelPanel()
        Me.lstSettings = New TreeViewThemed()
        Me.DraderelPanel5 = New DraderelPanel()
        Me.DraderelPanel3 = New DraderelPanel()
        Me.DraderelPanel6 = New DraderelPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.imgContainer = New FendeTix.Components.ImageContainer()
        Me.ImageItem1 = New FendeTix.Components.ImageItem()
        Me.ImageItem2 = New FendeTix.Components.ImageItem()
        Me.Panel2.SuspendLayout()
        Me.pnlAdGeneral.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAdConnectionSettings.SuspendLayout()
        Me.pnlAdSync.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.DraderelPanel3.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnlAdGeneral)
        Me.Panel2.Controls.Add(Me.pnlAdSync)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(221, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(543, 368)
        Me.Panel2.TabIndex = 10
        '
        'pnlAdGeneral
        '
        Me.pnlAdGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlAdGeneral.Controls.Add(Me.Label4)
        Me.pnlAdGeneral.Controls.Add(Me.PictureBox1)
        Me.pnlAdGeneral.Controls.Add(Me.Label1)
        Me.pnlAdGeneral.Controls.Add(Me.chkAdEnable)
        Me.pnlAdGeneral.Controls.Add(Me.CtrlTextSeparator7)
        Me.pnlAdGeneral.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlAdGeneral.Controls.Add(Me.pnlAdConnectionSettings)
        Me.pnlAdGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAdGeneral.Location = New System.Drawing.Point(0, 0)
        Me.pnlAdGeneral.Name = "pnlAdGeneral"
        Me.pnlAdGeneral.PanelBottom = False
        Me.pnlAdGeneral.PanelColorMode = TheDraderelPanelColor.White
        Me.pnlAdGeneral.PanelEnableGlass = False
        Me.pnlAdGeneral.PanelEnableGlassFull = False
        Me.pnlAdGeneral.PanelEnableShadow = False
        Me.pnlAdGeneral.PanelRedrawLabels = False
        Me.pnlAdGeneral.PanelTop = Nothing
        Me.pnlAdGeneral.PanelUseGradient = False
        Me.pnlAdGeneral.Size = New System.Drawing.Size(543, 368)
        Me.pnlAdGeneral.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(13, 78)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(519, 30)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "In addition to ensuring the user accounts are up-to-date, Active Directory Integration also allows individual user accounts to authenticate against a domain controller."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 38)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(56, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(475, 30)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "The Active Directory Integration enables easy user account integration with Active Directory and related technologies."
        '
        'chkAdEnable
        '
        Me.chkAdEnable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAdEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdEnable.Location = New System.Drawing.Point(13, 113)
        Me.chkAdEnable.Name = "chkAdEnable"
        Me.chkAdEnable.Size = New System.Drawing.Size(520, 24)
        Me.chkAdEnable.TabIndex = 48
        Me.chkAdEnable.Text = "Enable Active Directory Integration"
        '
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(12, 151)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator7.SeparatorText = "Connection and Authentication Settings"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator7.TabIndex = 45
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator6.SeparatorText = "Active Directory Integration"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator6.TabIndex = 44
        '
        'pnlAdConnectionSettings
        '
        Me.pnlAdConnectionSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAdConnectionSettings.Controls.Add(Me.txtTable)
        Me.pnlAdConnectionSettings.Controls.Add(Me.Label9)
        Me.pnlAdConnectionSettings.Controls.Add(Me.txtAdPassword)
        Me.pnlAdConnectionSettings.Controls.Add(Me.Label17)
        Me.pnlAdConnectionSettings.Controls.Add(Me.Label13)
        Me.pnlAdConnectionSettings.Controls.Add(Me.txtAdServer)
        Me.pnlAdConnectionSettings.Controls.Add(Me.Label19)
        Me.pnlAdConnectionSettings.Controls.Add(Me.btnAdTestConnection)
        Me.pnlAdConnectionSettings.Controls.Add(Me.Label14)
        Me.pnlAdConnectionSettings.Controls.Add(Me.txtAdUserName)
        Me.pnlAdConnectionSettings.Enabled = False
        Me.pnlAdConnectionSettings.Location = New System.Drawing.Point(0, 173)
        Me.pnlAdConnectionSettings.Name = "pnlAdConnectionSettings"
        Me.pnlAdConnectionSettings.Size = New System.Drawing.Size(543, 161)
        Me.pnlAdConnectionSettings.TabIndex = 49
        '
        'txtTable
        '
        Me.txtTable.Location = New System.Drawing.Point(88, 128)
        Me.txtTable.Name = "txtTable"
        Me.txtTable.Size = New System.Drawing.Size(147, 20)
        Me.txtTable.TabIndex = 41
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(13, 131)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 15)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "AD Table:"
        '
        'txtAdPassword
        '
        Me.txtAdPassword.Location = New System.Drawing.Point(88, 94)
        Me.txtAdPassword.Name = "txtAdPassword"
        Me.txtAdPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAdPassword.Size = New System.Drawing.Size(147, 20)
        Me.txtAdPassword.TabIndex = 36
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(13, 66)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(64, 15)
        Me.Label17.TabIndex = 33
        Me.Label17.Text = "Username:"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(13, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(298, 15)
        Me.Label13.TabIndex = 31
        Me.Label13.Text = "Specify the host name or IP address of the domain controller."
        '
        'txtAdServer
        '
        Me.txtAdServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAdServer.Location = New System.Drawing.Point(88, 32)
        Me.txtAdServer.Name = "txtAdServer"
        Me.txtAdServer.Size = New System.Drawing.Size(439, 20)
        Me.txtAdServer.TabIndex = 32
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(13, 35)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 15)
        Me.Label19.TabIndex = 39
        Me.Label19.Text = "Server:"
        '
        'btnAdTestConnection
        '
        Me.btnAdTestConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdTestConnection.Location = New System.Drawing.Point(407, 62)
        Me.btnAdTestConnection.Name = "btnAdTestConnection"
        Me.btnAdTestConnection.Size = New System.Drawing.Size(120, 23)
        Me.btnAdTestConnection.TabIndex = 38
        Me.btnAdTestConnection.Text = "&Test Connection"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(13, 97)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(64, 15)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Password:"
        '
        'txtAdUserName
        '
        Me.txtAdUserName.Location = New System.Drawing.Point(88, 63)
        Me.txtAdUserName.Name = "txtAdUserName"
        Me.txtAdUserName.Size = New System.Drawing.Size(147, 20)
        Me.txtAdUserName.TabIndex = 34
        '
        'pnlAdSync
        '
        Me.pnlAdSync.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlAdSync.Controls.Add(Me.btnImportSettings)
        Me.pnlAdSync.Controls.Add(Me.Label5)
        Me.pnlAdSync.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlAdSync.Controls.Add(Me.PictureBox3)
        Me.pnlAdSync.Controls.Add(Me.Label6)
        Me.pnlAdSync.Controls.Add(Me.chkEnableUserAccountsSync)
        Me.pnlAdSync.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlAdSync.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlAdSync.Controls.Add(Me.Panel1)
        Me.pnlAdSync.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAdSync.Enabled = False
        Me.pnlAdSync.Location = New System.Drawing.Point(0, 0)
        Me.pnlAdSync.Name = "pnlAdSync"
        Me.pnlAdSync.PanelBottom = False
        Me.pnlAdSync.PanelColorMode = TheDraderelPanelColor.White
        Me.pnlAdSync.PanelEnableGlass = False
        Me.pnlAdSync.PanelEnableGlassFull = False
        Me.pnlAdSync.PanelEnableShadow = False
        Me.pnlAdSync.PanelRedrawLabels = False
        Me.pnlAdSync.PanelTop = Nothing
        Me.pnlAdSync.PanelUseGradient = False
        Me.pnlAdSync.Size = New System.Drawing.Size(543, 368)
        Me.pnlAdSync.TabIndex = 10
        '
        'btnImportSettings
        '
        Me.btnImportSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImportSettings.Location = New System.Drawing.Point(407, 329)
        Me.btnImportSettings.Name = "btnImportSettings"
        Me.btnImportSettings.Size = New System.Drawing.Size(120, 23)
        Me.btnImportSettings.TabIndex = 54
        Me.btnImportSettings.Text = "Settings"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(12, 301)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(475, 15)
        Me.Label5.TabIndex = 53
        Me.Label5.Text = "To configure import settings, click Settings."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(12, 274)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator3.SeparatorText = "Auto-Import Settings"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator3.TabIndex = 52
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(13, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(56, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(475, 30)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "Active Directory Integration can keep your DranoTro user accounts up-to-date with your Active Directory."
        '
        'chkEnableUserAccountsSync
        '
        Me.chkEnableUserAccountsSync.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkEnableUserAccountsSync.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableUserAccountsSync.Location = New System.Drawing.Point(13, 82)
        Me.chkEnableUserAccountsSync.Name = "chkEnableUserAccountsSync"
        Me.chkEnableUserAccountsSync.Size = New System.Drawing.Size(520, 24)
        Me.chkEnableUserAccountsSync.TabIndex = 48
        Me.chkEnableUserAccountsSync.Text = "Enable User Accounts Auto-Import"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(12, 115)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator1.SeparatorText = "More information"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator1.TabIndex = 45
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator2.SeparatorText = "User Accounts Auto-Import"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator2.TabIndex = 44
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.btnExcludedUsers)
        Me.Panel1.Location = New System.Drawing.Point(0, 137)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(543, 129)
        Me.Panel1.TabIndex = 49
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(13, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(513, 39)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "You can add and delete items from this list by clicking the Excluded Users button."
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(13, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(513, 48)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = resources.GetString("Label8.Text")
        '
        'btnExcludedUsers
        '
        Me.btnExcludedUsers.Enabled = False
        Me.btnExcludedUsers.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExcludedUsers.Location = New System.Drawing.Point(407, 98)
        Me.btnExcludedUsers.Name = "btnExcludedUsers"
        Me.btnExcludedUsers.Size = New System.Drawing.Size(120, 23)
        Me.btnExcludedUsers.TabIndex = 52
        Me.btnExcludedUsers.Text = "Excluded Users"
        '
        'pnlButtons
        '
        Me.pnlButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnApply)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(221, 420)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.PanelBottom = False
        Me.pnlButtons.PanelColorMode = TheDraderelPanelColor.White
        Me.pnlButtons.PanelEnableGlass = False
        Me.pnlButtons.PanelEnableGlassFull = False
        Me.pnlButtons.PanelEnableShadow = False
        Me.pnlButtons.PanelRedrawLabels = False
        Me.pnlButtons.PanelTop = Nothing
        Me.pnlButtons.PanelUseGradient = False
        Me.pnlButtons.Size = New System.Drawing.Size(543, 45)
        Me.pnlButtons.TabIndex = 8
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnCancel.Location = New System.Drawing.Point(376, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnApply.Location = New System.Drawing.Point(455, 10)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(75, 23)
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "&Apply"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(297, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.lstSettings)
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel5)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 52)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelBottom = False
        Me.DraderelPanel4.PanelColorMode = TheDraderelPanelColor.Silver
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelEnableGlassFull = False
        Me.DraderelPanel4.PanelEnableShadow = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelTop = Nothing
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(221, 413)
        Me.DraderelPanel4.TabIndex = 6
        '
        'lstSettings
        '
        Me.lstSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSettings.FullRowSelect = True
        Me.lstSettings.HideSelection = False
        Me.lstSettings.ImageIndex = 0
        Me.lstSettings.ImageList = Me.imgList
        Me.lstSettings.ItemHeight = 30
        Me.lstSettings.Location = New System.Drawing.Point(10, 12)
        Me.lstSettings.Name = "lstSettings"
        TreeNode1.Name = ""
        TreeNode1.Text = "General"
        TreeNode2.ImageIndex = 1
        TreeNode2.Name = ""
        TreeNode2.SelectedImageIndex = 1
        TreeNode2.Text = "User Accounts Auto-Import"
        Me.lstSettings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2})
        Me.lstSettings.Scrollable = False
        Me.lstSettings.SelectedImageIndex = 0
        Me.lstSettings.ShowLines = False
        Me.lstSettings.ShowPlusMinus = False
        Me.lstSettings.ShowRootLines = False
        Me.lstSettings.Size = New System.Drawing.Size(205, 390)
        Me.lstSettings.TabIndex = 3
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel5.Location = New System.Drawing.Point(220, 0)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelBottom = False
        Me.DraderelPanel5.PanelColorMode = TheDraderelPanelColor.Gray
        Me.DraderelPanel5.PanelEnableGlass = False
        Me.DraderelPanel5.PanelEnableGlassFull = False
        Me.DraderelPanel5.PanelEnableShadow = False
        Me.DraderelPanel5.PanelRedrawLabels = False
        Me.DraderelPanel5.PanelTop = Nothing
        Me.DraderelPanel5.PanelUseGradient = False
        Me.DraderelPanel5.Size = New System.Drawing.Size(1, 413)
        Me.DraderelPanel5.TabIndex = 2
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel3.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel3.Controls.Add(Me.Label2)
        Me.DraderelPanel3.Controls.Add(Me.Label3)
        Me.DraderelPanel3.Controls.Add(Me.PictureBox2)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelBottom = False
        Me.DraderelPanel3.PanelColorMode = TheDraderelPanelColor.Gray
        Me.DraderelPanel3.PanelEnableGlass = True
        Me.DraderelPanel3.PanelEnableGlassFull = False
        Me.DraderelPanel3.PanelEnableShadow = False
        Me.DraderelPanel3.PanelRedrawLabels = False
        Me.DraderelPanel3.PanelTop = Nothing
        Me.DraderelPanel3.PanelUseGradient = False
        Me.DraderelPanel3.Size = New System.Drawing.Size(764, 52)
        Me.DraderelPanel3.TabIndex = 4
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 51)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelBottom = False
        Me.DraderelPanel6.PanelColorMode = TheDraderelPanelColor.Dark
        Me.DraderelPanel6.PanelEnableGlass = False
        Me.DraderelPanel6.PanelEnableGlassFull = False
        Me.DraderelPanel6.PanelEnableShadow = False
        Me.DraderelPanel6.PanelRedrawLabels = False
        Me.DraderelPanel6.PanelTop = Nothing
        Me.DraderelPanel6.PanelUseGradient = False
        Me.DraderelPanel6.Size = New System.Drawing.Size(764, 1)
        Me.DraderelPanel6.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(52, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(452, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Active Directory Integration"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(52, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(550, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Enables easy integration with Active Directory and related technologies."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.ImageItem1)
        Me.imgContainer.ImageItems.Add(Me.ImageItem2)
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = CType(resources.GetObject("ImageItem1.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem1.ItemImage = CType(resources.GetObject("ImageItem1.ItemImage"), System.Drawing.Image)
        Me.ImageItem1.ItemUseAlternative = True
        '
        'ImageItem2
        '
        Me.ImageItem2.ItemAlternativeImage = CType(resources.GetObject("ImageItem2.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem2.ItemImage = CType(resources.GetObject("ImageItem2.ItemImage"), System.Drawing.Image)
        Me.ImageItem2.ItemUseAlternative = True
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(764, 465)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.DraderelPanel4)
        Me.Controls.Add(Me.DraderelPanel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.Text = "DranoTro Active Directory Integration"
        Me.Panel2.ResumeLayout(False)
        Me.pnlAdGeneral.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAdConnectionSettings.ResumeLayout(False)
        Me.pnlAdConnectionSettings.PerformLayout()
        Me.pnlAdSync.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.DraderelPanel3.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DraderelPanel3 As DraderelPanel
    Friend WithEvents DraderelPanel6 As DraderelPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents lstSettings As TreeViewThemed
    Friend WithEvents DraderelPanel5 As DraderelPanel
    Friend WithEvents CtrlTextSeparator7 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator6 As ctrlTextSeparator
    Friend WithEvents pnlAdConnectionSettings As System.Windows.Forms.Panel
    Friend WithEvents txtAdPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAdServer As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents btnAdTestConnection As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAdUserName As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents imgContainer As FendeTix.Components.ImageContainer
    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem2 As FendeTix.Components.ImageItem
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents chkAdEnable As System.Windows.Forms.CheckBox
    Friend WithEvents pnlAdGeneral As DraderelPanel
    Friend WithEvents pnlButtons As DraderelPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents pnlAdSync As DraderelPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnExcludedUsers As System.Windows.Forms.Button
    Friend WithEvents chkEnableUserAccountsSync As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnImportSettings As System.Windows.Forms.Button
    Friend WithEvents txtTable As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
