Partial Class frmDatabaseWizard
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabaseWizard))
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DraderelPanel6 = New FendeTix.DraderelPanel
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.WizardOutline = New FendeTix.WizardOutline
        Me.DraderelPanel7 = New FendeTix.DraderelPanel
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.DraderelPanel5 = New FendeTix.DraderelPanel
        Me.pnlBackground = New System.Windows.Forms.Panel
        Me.pnlCreateDatabaseSelection = New FendeTix.DraderelPanel
        Me.CtrlDatabaseIncompatibleX641 = New FendeTix.ctrlDatabaseIncompatibleX64
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkCreateMySQL = New System.Windows.Forms.RadioButton
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkCreateSQL = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.chkCreateAccess = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.pnlCreationComplete = New FendeTix.DraderelPanel
        Me.Label26 = New System.Windows.Forms.Label
        Me.imgUpgradeDatabase2 = New System.Windows.Forms.PictureBox
        Me.lblUpgradeDatabase2 = New FendeTix.MagnoWebLabel
        Me.Label27 = New System.Windows.Forms.Label
        Me.omgBeginUsingDatabase = New System.Windows.Forms.PictureBox
        Me.lblBeginUsingDatabase = New FendeTix.MagnoWebLabel
        Me.lblDatabaseCreationComplete = New System.Windows.Forms.TextBox
        Me.CtrlTextSeparator10 = New FendeTix.ctrlTextSeparator
        Me.pnlWelcome = New FendeTix.DraderelPanel
        Me.Label24 = New System.Windows.Forms.Label
        Me.imgConnectToExistingDatabase = New System.Windows.Forms.PictureBox
        Me.lblConnectToExistingDatabase = New FendeTix.MagnoWebLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgUpgradeDatabase = New System.Windows.Forms.PictureBox
        Me.lblUpgradeDatabase = New FendeTix.MagnoWebLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.imgCreateDatabase = New System.Windows.Forms.PictureBox
        Me.lblCreateDatabase = New FendeTix.MagnoWebLabel
        Me.lblWelcome = New System.Windows.Forms.TextBox
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.pnlDatabaseCreation = New FendeTix.DraderelPanel
        Me.pnlCreationError = New System.Windows.Forms.Panel
        Me.lblCreationError = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblCreationStatus = New System.Windows.Forms.Label
        Me.progCreation = New System.Windows.Forms.ProgressBar
        Me.Label16 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator7 = New FendeTix.ctrlTextSeparator
        Me.pnlAuthentication = New FendeTix.DraderelPanel
        Me.btnTestConnection = New System.Windows.Forms.Button
        Me.Label14 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator
        Me.pnlDatabaseAuthentication = New System.Windows.Forms.Panel
        Me.txtDatabasePassword = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtDatabaseUsername = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.chkUseWindowsAuthentication = New System.Windows.Forms.RadioButton
        Me.chkUseDatabaseAuthentication = New System.Windows.Forms.RadioButton
        Me.Label7 = New System.Windows.Forms.Label
        Me.pnlMySqlSpecifyDatabase = New FendeTix.DraderelPanel
        Me.Label18 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator8 = New FendeTix.ctrlTextSeparator
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.txtMySqlServerName = New System.Windows.Forms.TextBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.pnlSqlDatabaseCreateServer = New FendeTix.DraderelPanel
        Me.btnSqlServerRefreshList = New System.Windows.Forms.Button
        Me.Label13 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.pnlSearchingSqlServers = New System.Windows.Forms.Panel
        Me.pnlSearchingSqlServersStatus = New System.Windows.Forms.Panel
        Me.lblSearchSqlServersStatus = New System.Windows.Forms.Label
        Me.progSearchingSqlServers = New FendeTix.DraderelProgressCool
        Me.Label11 = New System.Windows.Forms.Label
        Me.lstSQLServers = New FendeTix.MagnoListBox
        Me.pnlSqlServerSpecifyExistingServerName = New System.Windows.Forms.Panel
        Me.txtSqlServerName = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkSqlServerUseList = New System.Windows.Forms.RadioButton
        Me.chkSqlServerSpecifyServerName = New System.Windows.Forms.RadioButton
        Me.pnlUpgradeMigratePath = New FendeTix.DraderelPanel
        Me.DraderelProgressUpgrade = New FendeTix.DraderelProgressCool
        Me.btnBrowseUpgradePath = New FendeTix.DraderelButton
        Me.txtUpgradePath = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.lblUpgradeStatus = New System.Windows.Forms.Label
        Me.CtrlTextSeparator11 = New FendeTix.ctrlTextSeparator
        Me.pnlCreateAccessDatabasePath = New FendeTix.DraderelPanel
        Me.btnAccessBrowse = New FendeTix.DraderelButton
        Me.txtAccessPath = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.pnlEdcDisabled = New FendeTix.DraderelPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lblMore = New FendeTix.MagnoWebLabel
        Me.Label32 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator12 = New FendeTix.ctrlTextSeparator
        Me.DatabaseManager = New FendeTix.DranoTro.Components.Data.DatabaseManagement
        Me.DraderelPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel2.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.pnlBackground.SuspendLayout()
        Me.pnlCreateDatabaseSelection.SuspendLayout()
        Me.pnlCreationComplete.SuspendLayout()
        CType(Me.imgUpgradeDatabase2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.omgBeginUsingDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlWelcome.SuspendLayout()
        CType(Me.imgConnectToExistingDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgUpgradeDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgCreateDatabase, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDatabaseCreation.SuspendLayout()
        Me.pnlCreationError.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAuthentication.SuspendLayout()
        Me.pnlDatabaseAuthentication.SuspendLayout()
        Me.pnlMySqlSpecifyDatabase.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlSqlDatabaseCreateServer.SuspendLayout()
        Me.pnlSearchingSqlServers.SuspendLayout()
        Me.pnlSearchingSqlServersStatus.SuspendLayout()
        Me.pnlSqlServerSpecifyExistingServerName.SuspendLayout()
        Me.pnlUpgradeMigratePath.SuspendLayout()
        Me.pnlCreateAccessDatabasePath.SuspendLayout()
        Me.pnlEdcDisabled.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.lblStatus)
        Me.DraderelPanel1.Controls.Add(Me.lblTitle)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.TopPanel
        Me.DraderelPanel1.PanelEnableGlass = True
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = True
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(729, 52)
        Me.DraderelPanel1.TabIndex = 5
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 29)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Create, Upgrade and Migrate to the database of your choice"
        '
        'lblTitle
        '
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(53, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(389, 15)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "DranoTro Database Setup Wizard"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(15, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 51)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelBottom = False
        Me.DraderelPanel6.PanelColorMode = FendeTix.TheDraderelPanelColor.DarkBorder2
        Me.DraderelPanel6.PanelEnableGlass = False
        Me.DraderelPanel6.PanelEnableGlassFull = False
        Me.DraderelPanel6.PanelEnableShadow = False
        Me.DraderelPanel6.PanelRedrawLabels = False
        Me.DraderelPanel6.PanelTop = Nothing
        Me.DraderelPanel6.PanelUseGradient = False
        Me.DraderelPanel6.Size = New System.Drawing.Size(729, 1)
        Me.DraderelPanel6.TabIndex = 0
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DraderelPanel2.Controls.Add(Me.WizardOutline)
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel7)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 52)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelBottom = False
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelEnableGlassFull = False
        Me.DraderelPanel2.PanelEnableShadow = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelTop = Nothing
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(166, 407)
        Me.DraderelPanel2.TabIndex = 6
        '
        'WizardOutline
        '
        Me.WizardOutline.CurrentStep = FendeTix.TheCurrentStep.First
        Me.WizardOutline.Location = New System.Drawing.Point(16, 12)
        Me.WizardOutline.Name = "WizardOutline"
        Me.WizardOutline.Size = New System.Drawing.Size(145, 204)
        Me.WizardOutline.Step1 = "Welcome"
        Me.WizardOutline.Step2 = "Database Setup"
        Me.WizardOutline.Step3 = "[Outline]"
        Me.WizardOutline.Step4 = "[Outline]"
        Me.WizardOutline.Step5 = "[Outline]"
        Me.WizardOutline.Step6 = "[Outline]"
        Me.WizardOutline.Step7 = "[Outline]"
        Me.WizardOutline.Step8 = "[Outline]"
        Me.WizardOutline.TabIndex = 3
        '
        'DraderelPanel7
        '
        Me.DraderelPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel7.Location = New System.Drawing.Point(165, 0)
        Me.DraderelPanel7.Name = "DraderelPanel7"
        Me.DraderelPanel7.PanelBottom = False
        Me.DraderelPanel7.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel7.PanelEnableGlass = False
        Me.DraderelPanel7.PanelEnableGlassFull = False
        Me.DraderelPanel7.PanelEnableShadow = False
        Me.DraderelPanel7.PanelRedrawLabels = False
        Me.DraderelPanel7.PanelTop = Nothing
        Me.DraderelPanel7.PanelUseGradient = False
        Me.DraderelPanel7.Size = New System.Drawing.Size(1, 407)
        Me.DraderelPanel7.TabIndex = 2
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.btnCancel)
        Me.DraderelPanel4.Controls.Add(Me.btnBack)
        Me.DraderelPanel4.Controls.Add(Me.btnNext)
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel5)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 459)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelBottom = False
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelEnableGlassFull = False
        Me.DraderelPanel4.PanelEnableShadow = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelTop = Nothing
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(729, 48)
        Me.DraderelPanel4.TabIndex = 7
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(635, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(453, 12)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "&Back"
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(536, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "&Next"
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel5.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelBottom = False
        Me.DraderelPanel5.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel5.PanelEnableGlass = False
        Me.DraderelPanel5.PanelEnableGlassFull = False
        Me.DraderelPanel5.PanelEnableShadow = False
        Me.DraderelPanel5.PanelRedrawLabels = False
        Me.DraderelPanel5.PanelTop = Nothing
        Me.DraderelPanel5.PanelUseGradient = False
        Me.DraderelPanel5.Size = New System.Drawing.Size(729, 1)
        Me.DraderelPanel5.TabIndex = 1
        '
        'pnlBackground
        '
        Me.pnlBackground.Controls.Add(Me.pnlCreationComplete)
        Me.pnlBackground.Controls.Add(Me.pnlWelcome)
        Me.pnlBackground.Controls.Add(Me.pnlDatabaseCreation)
        Me.pnlBackground.Controls.Add(Me.pnlAuthentication)
        Me.pnlBackground.Controls.Add(Me.pnlMySqlSpecifyDatabase)
        Me.pnlBackground.Controls.Add(Me.pnlSqlDatabaseCreateServer)
        Me.pnlBackground.Controls.Add(Me.pnlUpgradeMigratePath)
        Me.pnlBackground.Controls.Add(Me.pnlCreateAccessDatabasePath)
        Me.pnlBackground.Controls.Add(Me.pnlEdcDisabled)
        Me.pnlBackground.Controls.Add(Me.pnlCreateDatabaseSelection)
        Me.pnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackground.Location = New System.Drawing.Point(166, 52)
        Me.pnlBackground.Name = "pnlBackground"
        Me.pnlBackground.Size = New System.Drawing.Size(563, 407)
        Me.pnlBackground.TabIndex = 8
        '
        'pnlCreateDatabaseSelection
        '
        Me.pnlCreateDatabaseSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.CtrlDatabaseIncompatibleX641)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.Label6)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.chkCreateMySQL)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.Label4)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.chkCreateSQL)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.Label3)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.chkCreateAccess)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.Label5)
        Me.pnlCreateDatabaseSelection.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlCreateDatabaseSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCreateDatabaseSelection.Location = New System.Drawing.Point(0, 0)
        Me.pnlCreateDatabaseSelection.Name = "pnlCreateDatabaseSelection"
        Me.pnlCreateDatabaseSelection.PanelBottom = False
        Me.pnlCreateDatabaseSelection.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlCreateDatabaseSelection.PanelEnableGlass = False
        Me.pnlCreateDatabaseSelection.PanelEnableGlassFull = False
        Me.pnlCreateDatabaseSelection.PanelEnableShadow = False
        Me.pnlCreateDatabaseSelection.PanelRedrawLabels = False
        Me.pnlCreateDatabaseSelection.PanelTop = Nothing
        Me.pnlCreateDatabaseSelection.PanelUseGradient = False
        Me.pnlCreateDatabaseSelection.Size = New System.Drawing.Size(563, 407)
        Me.pnlCreateDatabaseSelection.TabIndex = 6
        '
        'CtrlDatabaseIncompatibleX641
        '
        Me.CtrlDatabaseIncompatibleX641.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlDatabaseIncompatibleX641.Location = New System.Drawing.Point(25, 324)
        Me.CtrlDatabaseIncompatibleX641.Name = "CtrlDatabaseIncompatibleX641"
        Me.CtrlDatabaseIncompatibleX641.Size = New System.Drawing.Size(518, 67)
        Me.CtrlDatabaseIncompatibleX641.TabIndex = 26
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(35, 221)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(508, 37)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Select this option to create a MySQL database on an existing MySQL instance.  You" & _
            " can utilize an existing instance on both the local machine or a remote server."
        '
        'chkCreateMySQL
        '
        Me.chkCreateMySQL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreateMySQL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreateMySQL.Location = New System.Drawing.Point(17, 202)
        Me.chkCreateMySQL.Name = "chkCreateMySQL"
        Me.chkCreateMySQL.Size = New System.Drawing.Size(497, 20)
        Me.chkCreateMySQL.TabIndex = 24
        Me.chkCreateMySQL.Text = "Create MySQL database"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(35, 151)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(508, 34)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "Check this option to create an SQL Server 2000, 2005 or 2008 database on an existi" & _
            "ng server instance.  You can utilize an existing instance on both the local mach" & _
            "ine or a remote server."
        '
        'chkCreateSQL
        '
        Me.chkCreateSQL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreateSQL.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreateSQL.Location = New System.Drawing.Point(17, 132)
        Me.chkCreateSQL.Name = "chkCreateSQL"
        Me.chkCreateSQL.Size = New System.Drawing.Size(497, 20)
        Me.chkCreateSQL.TabIndex = 22
        Me.chkCreateSQL.Text = "Create Microsoft SQL Server 2000/2005/2008 or MSDE database"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(35, 96)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(508, 28)
        Me.Label3.TabIndex = 21
        Me.Label3.Text = "Check this option to create and use a Microsoft Access database."
        '
        'chkCreateAccess
        '
        Me.chkCreateAccess.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreateAccess.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreateAccess.Location = New System.Drawing.Point(17, 77)
        Me.chkCreateAccess.Name = "chkCreateAccess"
        Me.chkCreateAccess.Size = New System.Drawing.Size(497, 20)
        Me.chkCreateAccess.TabIndex = 20
        Me.chkCreateAccess.Text = "Create Microsoft Access database"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(17, 36)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(526, 23)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Select the database type you would like to create, and then click Next."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator3.SeparatorText = "Specify database type"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator3.TabIndex = 11
        '
        'pnlCreationComplete
        '
        Me.pnlCreationComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlCreationComplete.Controls.Add(Me.Label26)
        Me.pnlCreationComplete.Controls.Add(Me.imgUpgradeDatabase2)
        Me.pnlCreationComplete.Controls.Add(Me.lblUpgradeDatabase2)
        Me.pnlCreationComplete.Controls.Add(Me.Label27)
        Me.pnlCreationComplete.Controls.Add(Me.omgBeginUsingDatabase)
        Me.pnlCreationComplete.Controls.Add(Me.lblBeginUsingDatabase)
        Me.pnlCreationComplete.Controls.Add(Me.lblDatabaseCreationComplete)
        Me.pnlCreationComplete.Controls.Add(Me.CtrlTextSeparator10)
        Me.pnlCreationComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCreationComplete.Location = New System.Drawing.Point(0, 0)
        Me.pnlCreationComplete.Name = "pnlCreationComplete"
        Me.pnlCreationComplete.PanelBottom = False
        Me.pnlCreationComplete.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlCreationComplete.PanelEnableGlass = False
        Me.pnlCreationComplete.PanelEnableGlassFull = False
        Me.pnlCreationComplete.PanelEnableShadow = False
        Me.pnlCreationComplete.PanelRedrawLabels = False
        Me.pnlCreationComplete.PanelTop = Nothing
        Me.pnlCreationComplete.PanelUseGradient = False
        Me.pnlCreationComplete.Size = New System.Drawing.Size(563, 407)
        Me.pnlCreationComplete.TabIndex = 13
        '
        'Label26
        '
        Me.Label26.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Location = New System.Drawing.Point(56, 213)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(490, 41)
        Me.Label26.TabIndex = 18
        Me.Label26.Text = "Select this option to upgrade and migrate existing data to an existing database i" & _
            "f you have already created one."
        '
        'imgUpgradeDatabase2
        '
        Me.imgUpgradeDatabase2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgUpgradeDatabase2.Image = CType(resources.GetObject("imgUpgradeDatabase2.Image"), System.Drawing.Image)
        Me.imgUpgradeDatabase2.Location = New System.Drawing.Point(17, 195)
        Me.imgUpgradeDatabase2.Name = "imgUpgradeDatabase2"
        Me.imgUpgradeDatabase2.Size = New System.Drawing.Size(32, 32)
        Me.imgUpgradeDatabase2.TabIndex = 17
        Me.imgUpgradeDatabase2.TabStop = False
        '
        'lblUpgradeDatabase2
        '
        Me.lblUpgradeDatabase2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblUpgradeDatabase2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgradeDatabase2.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblUpgradeDatabase2.LinkFont = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgradeDatabase2.LinkText = "Upgrade and migrate your existing data to your new database"
        Me.lblUpgradeDatabase2.Location = New System.Drawing.Point(52, 190)
        Me.lblUpgradeDatabase2.Name = "lblUpgradeDatabase2"
        Me.lblUpgradeDatabase2.Size = New System.Drawing.Size(476, 25)
        Me.lblUpgradeDatabase2.TabIndex = 16
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(56, 145)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(490, 35)
        Me.Label27.TabIndex = 15
        Me.Label27.Text = "Select this option to begin using your DranoTro System database."
        '
        'omgBeginUsingDatabase
        '
        Me.omgBeginUsingDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.omgBeginUsingDatabase.Image = CType(resources.GetObject("omgBeginUsingDatabase.Image"), System.Drawing.Image)
        Me.omgBeginUsingDatabase.Location = New System.Drawing.Point(17, 127)
        Me.omgBeginUsingDatabase.Name = "omgBeginUsingDatabase"
        Me.omgBeginUsingDatabase.Size = New System.Drawing.Size(32, 32)
        Me.omgBeginUsingDatabase.TabIndex = 14
        Me.omgBeginUsingDatabase.TabStop = False
        '
        'lblBeginUsingDatabase
        '
        Me.lblBeginUsingDatabase.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblBeginUsingDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeginUsingDatabase.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblBeginUsingDatabase.LinkFont = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeginUsingDatabase.LinkText = "Begin using database"
        Me.lblBeginUsingDatabase.Location = New System.Drawing.Point(52, 122)
        Me.lblBeginUsingDatabase.Name = "lblBeginUsingDatabase"
        Me.lblBeginUsingDatabase.Size = New System.Drawing.Size(476, 25)
        Me.lblBeginUsingDatabase.TabIndex = 13
        '
        'lblDatabaseCreationComplete
        '
        Me.lblDatabaseCreationComplete.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblDatabaseCreationComplete.Location = New System.Drawing.Point(17, 36)
        Me.lblDatabaseCreationComplete.Multiline = True
        Me.lblDatabaseCreationComplete.Name = "lblDatabaseCreationComplete"
        Me.lblDatabaseCreationComplete.ReadOnly = True
        Me.lblDatabaseCreationComplete.Size = New System.Drawing.Size(526, 74)
        Me.lblDatabaseCreationComplete.TabIndex = 12
        Me.lblDatabaseCreationComplete.Text = resources.GetString("lblDatabaseCreationComplete.Text")
        '
        'CtrlTextSeparator10
        '
        Me.CtrlTextSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator10.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator10.Name = "CtrlTextSeparator10"
        Me.CtrlTextSeparator10.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator10.SeparatorText = "Database Creation Complete"
        Me.CtrlTextSeparator10.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator10.TabIndex = 11
        '
        'pnlWelcome
        '
        Me.pnlWelcome.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlWelcome.Controls.Add(Me.Label24)
        Me.pnlWelcome.Controls.Add(Me.imgConnectToExistingDatabase)
        Me.pnlWelcome.Controls.Add(Me.lblConnectToExistingDatabase)
        Me.pnlWelcome.Controls.Add(Me.Label1)
        Me.pnlWelcome.Controls.Add(Me.imgUpgradeDatabase)
        Me.pnlWelcome.Controls.Add(Me.lblUpgradeDatabase)
        Me.pnlWelcome.Controls.Add(Me.Label2)
        Me.pnlWelcome.Controls.Add(Me.imgCreateDatabase)
        Me.pnlWelcome.Controls.Add(Me.lblCreateDatabase)
        Me.pnlWelcome.Controls.Add(Me.lblWelcome)
        Me.pnlWelcome.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlWelcome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWelcome.Location = New System.Drawing.Point(0, 0)
        Me.pnlWelcome.Name = "pnlWelcome"
        Me.pnlWelcome.PanelBottom = False
        Me.pnlWelcome.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlWelcome.PanelEnableGlass = False
        Me.pnlWelcome.PanelEnableGlassFull = False
        Me.pnlWelcome.PanelEnableShadow = False
        Me.pnlWelcome.PanelRedrawLabels = False
        Me.pnlWelcome.PanelTop = Nothing
        Me.pnlWelcome.PanelUseGradient = False
        Me.pnlWelcome.Size = New System.Drawing.Size(563, 407)
        Me.pnlWelcome.TabIndex = 5
        '
        'Label24
        '
        Me.Label24.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Location = New System.Drawing.Point(57, 291)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(490, 41)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Select this option if you would like to use an existing DranoTro System database" & _
            "."
        '
        'imgConnectToExistingDatabase
        '
        Me.imgConnectToExistingDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgConnectToExistingDatabase.Image = CType(resources.GetObject("imgConnectToExistingDatabase.Image"), System.Drawing.Image)
        Me.imgConnectToExistingDatabase.Location = New System.Drawing.Point(18, 273)
        Me.imgConnectToExistingDatabase.Name = "imgConnectToExistingDatabase"
        Me.imgConnectToExistingDatabase.Size = New System.Drawing.Size(32, 32)
        Me.imgConnectToExistingDatabase.TabIndex = 21
        Me.imgConnectToExistingDatabase.TabStop = False
        '
        'lblConnectToExistingDatabase
        '
        Me.lblConnectToExistingDatabase.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblConnectToExistingDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectToExistingDatabase.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblConnectToExistingDatabase.LinkFont = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConnectToExistingDatabase.LinkText = "Connect to an existing database"
        Me.lblConnectToExistingDatabase.Location = New System.Drawing.Point(53, 268)
        Me.lblConnectToExistingDatabase.Name = "lblConnectToExistingDatabase"
        Me.lblConnectToExistingDatabase.Size = New System.Drawing.Size(476, 25)
        Me.lblConnectToExistingDatabase.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(56, 213)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(490, 41)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Select this option to upgrade and migrate existing data to an existing database i" & _
            "f you have already created one."
        '
        'imgUpgradeDatabase
        '
        Me.imgUpgradeDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgUpgradeDatabase.Image = CType(resources.GetObject("imgUpgradeDatabase.Image"), System.Drawing.Image)
        Me.imgUpgradeDatabase.Location = New System.Drawing.Point(17, 195)
        Me.imgUpgradeDatabase.Name = "imgUpgradeDatabase"
        Me.imgUpgradeDatabase.Size = New System.Drawing.Size(32, 32)
        Me.imgUpgradeDatabase.TabIndex = 17
        Me.imgUpgradeDatabase.TabStop = False
        '
        'lblUpgradeDatabase
        '
        Me.lblUpgradeDatabase.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblUpgradeDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgradeDatabase.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblUpgradeDatabase.LinkFont = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpgradeDatabase.LinkText = "Upgrade and migrate your existing data to your new database"
        Me.lblUpgradeDatabase.Location = New System.Drawing.Point(52, 190)
        Me.lblUpgradeDatabase.Name = "lblUpgradeDatabase"
        Me.lblUpgradeDatabase.Size = New System.Drawing.Size(476, 25)
        Me.lblUpgradeDatabase.TabIndex = 16
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(56, 145)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(490, 35)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Select this option to create your Microsoft Access, MSDE, SQL Server 2000, SQL Se" & _
            "rver 2005, SQL Server 2008 or MySQL database."
        '
        'imgCreateDatabase
        '
        Me.imgCreateDatabase.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgCreateDatabase.Image = CType(resources.GetObject("imgCreateDatabase.Image"), System.Drawing.Image)
        Me.imgCreateDatabase.Location = New System.Drawing.Point(17, 127)
        Me.imgCreateDatabase.Name = "imgCreateDatabase"
        Me.imgCreateDatabase.Size = New System.Drawing.Size(32, 32)
        Me.imgCreateDatabase.TabIndex = 14
        Me.imgCreateDatabase.TabStop = False
        '
        'lblCreateDatabase
        '
        Me.lblCreateDatabase.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblCreateDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateDatabase.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblCreateDatabase.LinkFont = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCreateDatabase.LinkText = "Create a new database"
        Me.lblCreateDatabase.Location = New System.Drawing.Point(52, 122)
        Me.lblCreateDatabase.Name = "lblCreateDatabase"
        Me.lblCreateDatabase.Size = New System.Drawing.Size(476, 25)
        Me.lblCreateDatabase.TabIndex = 13
        '
        'lblWelcome
        '
        Me.lblWelcome.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lblWelcome.Location = New System.Drawing.Point(17, 36)
        Me.lblWelcome.Multiline = True
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.ReadOnly = True
        Me.lblWelcome.Size = New System.Drawing.Size(526, 74)
        Me.lblWelcome.TabIndex = 12
        Me.lblWelcome.Text = resources.GetString("lblWelcome.Text")
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator2.SeparatorText = "Welcome"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator2.TabIndex = 11
        '
        'pnlDatabaseCreation
        '
        Me.pnlDatabaseCreation.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlDatabaseCreation.Controls.Add(Me.pnlCreationError)
        Me.pnlDatabaseCreation.Controls.Add(Me.lblCreationStatus)
        Me.pnlDatabaseCreation.Controls.Add(Me.progCreation)
        Me.pnlDatabaseCreation.Controls.Add(Me.Label16)
        Me.pnlDatabaseCreation.Controls.Add(Me.CtrlTextSeparator7)
        Me.pnlDatabaseCreation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDatabaseCreation.Location = New System.Drawing.Point(0, 0)
        Me.pnlDatabaseCreation.Name = "pnlDatabaseCreation"
        Me.pnlDatabaseCreation.PanelBottom = False
        Me.pnlDatabaseCreation.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlDatabaseCreation.PanelEnableGlass = False
        Me.pnlDatabaseCreation.PanelEnableGlassFull = False
        Me.pnlDatabaseCreation.PanelEnableShadow = False
        Me.pnlDatabaseCreation.PanelRedrawLabels = False
        Me.pnlDatabaseCreation.PanelTop = Nothing
        Me.pnlDatabaseCreation.PanelUseGradient = False
        Me.pnlDatabaseCreation.Size = New System.Drawing.Size(563, 407)
        Me.pnlDatabaseCreation.TabIndex = 10
        '
        'pnlCreationError
        '
        Me.pnlCreationError.Controls.Add(Me.lblCreationError)
        Me.pnlCreationError.Controls.Add(Me.PictureBox2)
        Me.pnlCreationError.Location = New System.Drawing.Point(0, 35)
        Me.pnlCreationError.Name = "pnlCreationError"
        Me.pnlCreationError.Size = New System.Drawing.Size(562, 292)
        Me.pnlCreationError.TabIndex = 317
        Me.pnlCreationError.Visible = False
        '
        'lblCreationError
        '
        Me.lblCreationError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreationError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreationError.Location = New System.Drawing.Point(56, 12)
        Me.lblCreationError.Name = "lblCreationError"
        Me.lblCreationError.Size = New System.Drawing.Size(497, 179)
        Me.lblCreationError.TabIndex = 20
        Me.lblCreationError.Text = "Creating database structure..."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(17, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'lblCreationStatus
        '
        Me.lblCreationStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCreationStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblCreationStatus.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreationStatus.Location = New System.Drawing.Point(19, 145)
        Me.lblCreationStatus.Name = "lblCreationStatus"
        Me.lblCreationStatus.Size = New System.Drawing.Size(535, 17)
        Me.lblCreationStatus.TabIndex = 316
        Me.lblCreationStatus.Text = "Beginning creation process..."
        '
        'progCreation
        '
        Me.progCreation.Location = New System.Drawing.Point(19, 165)
        Me.progCreation.Name = "progCreation"
        Me.progCreation.Size = New System.Drawing.Size(522, 15)
        Me.progCreation.TabIndex = 315
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(17, 36)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(526, 34)
        Me.Label16.TabIndex = 19
        Me.Label16.Text = "Creating database structure..."
        '
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator7.SeparatorText = "Database creation"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator7.TabIndex = 11
        '
        'pnlAuthentication
        '
        Me.pnlAuthentication.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlAuthentication.Controls.Add(Me.btnTestConnection)
        Me.pnlAuthentication.Controls.Add(Me.Label14)
        Me.pnlAuthentication.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlAuthentication.Controls.Add(Me.pnlDatabaseAuthentication)
        Me.pnlAuthentication.Controls.Add(Me.chkUseWindowsAuthentication)
        Me.pnlAuthentication.Controls.Add(Me.chkUseDatabaseAuthentication)
        Me.pnlAuthentication.Controls.Add(Me.Label7)
        Me.pnlAuthentication.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAuthentication.Location = New System.Drawing.Point(0, 0)
        Me.pnlAuthentication.Name = "pnlAuthentication"
        Me.pnlAuthentication.PanelBottom = False
        Me.pnlAuthentication.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlAuthentication.PanelEnableGlass = False
        Me.pnlAuthentication.PanelEnableGlassFull = False
        Me.pnlAuthentication.PanelEnableShadow = False
        Me.pnlAuthentication.PanelRedrawLabels = False
        Me.pnlAuthentication.PanelTop = Nothing
        Me.pnlAuthentication.PanelUseGradient = False
        Me.pnlAuthentication.Size = New System.Drawing.Size(563, 407)
        Me.pnlAuthentication.TabIndex = 9
        '
        'btnTestConnection
        '
        Me.btnTestConnection.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTestConnection.Location = New System.Drawing.Point(422, 225)
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.btnTestConnection.Size = New System.Drawing.Size(120, 23)
        Me.btnTestConnection.TabIndex = 313
        Me.btnTestConnection.Text = "Te&st Connection"
        '
        'Label14
        '
        Me.Label14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(17, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(526, 23)
        Me.Label14.TabIndex = 19
        Me.Label14.Text = "Specify your authentication credentials to logon to the server instance."
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator6.SeparatorText = "Database Authentication"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator6.TabIndex = 11
        '
        'pnlDatabaseAuthentication
        '
        Me.pnlDatabaseAuthentication.Controls.Add(Me.txtDatabasePassword)
        Me.pnlDatabaseAuthentication.Controls.Add(Me.Label15)
        Me.pnlDatabaseAuthentication.Controls.Add(Me.txtDatabaseUsername)
        Me.pnlDatabaseAuthentication.Controls.Add(Me.Label17)
        Me.pnlDatabaseAuthentication.Location = New System.Drawing.Point(0, 125)
        Me.pnlDatabaseAuthentication.Name = "pnlDatabaseAuthentication"
        Me.pnlDatabaseAuthentication.Size = New System.Drawing.Size(562, 86)
        Me.pnlDatabaseAuthentication.TabIndex = 310
        '
        'txtDatabasePassword
        '
        Me.txtDatabasePassword.Location = New System.Drawing.Point(150, 49)
        Me.txtDatabasePassword.Name = "txtDatabasePassword"
        Me.txtDatabasePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDatabasePassword.Size = New System.Drawing.Size(392, 20)
        Me.txtDatabasePassword.TabIndex = 312
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(41, 52)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(89, 15)
        Me.Label15.TabIndex = 311
        Me.Label15.Text = "Password:"
        '
        'txtDatabaseUsername
        '
        Me.txtDatabaseUsername.Location = New System.Drawing.Point(150, 18)
        Me.txtDatabaseUsername.Name = "txtDatabaseUsername"
        Me.txtDatabaseUsername.Size = New System.Drawing.Size(392, 20)
        Me.txtDatabaseUsername.TabIndex = 310
        '
        'Label17
        '
        Me.Label17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(41, 21)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 15)
        Me.Label17.TabIndex = 309
        Me.Label17.Text = "Username:"
        '
        'chkUseWindowsAuthentication
        '
        Me.chkUseWindowsAuthentication.Checked = True
        Me.chkUseWindowsAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseWindowsAuthentication.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseWindowsAuthentication.Location = New System.Drawing.Point(17, 67)
        Me.chkUseWindowsAuthentication.Name = "chkUseWindowsAuthentication"
        Me.chkUseWindowsAuthentication.Size = New System.Drawing.Size(509, 24)
        Me.chkUseWindowsAuthentication.TabIndex = 311
        Me.chkUseWindowsAuthentication.TabStop = True
        Me.chkUseWindowsAuthentication.Text = "Use Windows Authentication"
        '
        'chkUseDatabaseAuthentication
        '
        Me.chkUseDatabaseAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseDatabaseAuthentication.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUseDatabaseAuthentication.Location = New System.Drawing.Point(17, 105)
        Me.chkUseDatabaseAuthentication.Name = "chkUseDatabaseAuthentication"
        Me.chkUseDatabaseAuthentication.Size = New System.Drawing.Size(509, 24)
        Me.chkUseDatabaseAuthentication.TabIndex = 312
        Me.chkUseDatabaseAuthentication.Text = "Use Database Authentication"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(19, 374)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(535, 20)
        Me.Label7.TabIndex = 314
        Me.Label7.Text = "Click Next to begin the database creation process."
        '
        'pnlMySqlSpecifyDatabase
        '
        Me.pnlMySqlSpecifyDatabase.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMySqlSpecifyDatabase.Controls.Add(Me.Label18)
        Me.pnlMySqlSpecifyDatabase.Controls.Add(Me.CtrlTextSeparator8)
        Me.pnlMySqlSpecifyDatabase.Controls.Add(Me.Panel3)
        Me.pnlMySqlSpecifyDatabase.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMySqlSpecifyDatabase.Location = New System.Drawing.Point(0, 0)
        Me.pnlMySqlSpecifyDatabase.Name = "pnlMySqlSpecifyDatabase"
        Me.pnlMySqlSpecifyDatabase.PanelBottom = False
        Me.pnlMySqlSpecifyDatabase.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlMySqlSpecifyDatabase.PanelEnableGlass = False
        Me.pnlMySqlSpecifyDatabase.PanelEnableGlassFull = False
        Me.pnlMySqlSpecifyDatabase.PanelEnableShadow = False
        Me.pnlMySqlSpecifyDatabase.PanelRedrawLabels = False
        Me.pnlMySqlSpecifyDatabase.PanelTop = Nothing
        Me.pnlMySqlSpecifyDatabase.PanelUseGradient = False
        Me.pnlMySqlSpecifyDatabase.Size = New System.Drawing.Size(563, 407)
        Me.pnlMySqlSpecifyDatabase.TabIndex = 11
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(17, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(526, 23)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Specify the host name or IP address of the MySQL server, and then click Next"
        '
        'CtrlTextSeparator8
        '
        Me.CtrlTextSeparator8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator8.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator8.Name = "CtrlTextSeparator8"
        Me.CtrlTextSeparator8.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator8.SeparatorText = "Specify MySQL database server"
        Me.CtrlTextSeparator8.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator8.TabIndex = 11
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtMySqlServerName)
        Me.Panel3.Controls.Add(Me.Label22)
        Me.Panel3.Location = New System.Drawing.Point(0, 60)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(562, 63)
        Me.Panel3.TabIndex = 310
        '
        'txtMySqlServerName
        '
        Me.txtMySqlServerName.Location = New System.Drawing.Point(150, 18)
        Me.txtMySqlServerName.Name = "txtMySqlServerName"
        Me.txtMySqlServerName.Size = New System.Drawing.Size(392, 20)
        Me.txtMySqlServerName.TabIndex = 310
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Location = New System.Drawing.Point(41, 21)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(89, 15)
        Me.Label22.TabIndex = 309
        Me.Label22.Text = "Server name:"
        '
        'pnlSqlDatabaseCreateServer
        '
        Me.pnlSqlDatabaseCreateServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.btnSqlServerRefreshList)
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.Label13)
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.CtrlTextSeparator5)
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.pnlSearchingSqlServers)
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.pnlSqlServerSpecifyExistingServerName)
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.chkSqlServerUseList)
        Me.pnlSqlDatabaseCreateServer.Controls.Add(Me.chkSqlServerSpecifyServerName)
        Me.pnlSqlDatabaseCreateServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSqlDatabaseCreateServer.Location = New System.Drawing.Point(0, 0)
        Me.pnlSqlDatabaseCreateServer.Name = "pnlSqlDatabaseCreateServer"
        Me.pnlSqlDatabaseCreateServer.PanelBottom = False
        Me.pnlSqlDatabaseCreateServer.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlSqlDatabaseCreateServer.PanelEnableGlass = False
        Me.pnlSqlDatabaseCreateServer.PanelEnableGlassFull = False
        Me.pnlSqlDatabaseCreateServer.PanelEnableShadow = False
        Me.pnlSqlDatabaseCreateServer.PanelRedrawLabels = False
        Me.pnlSqlDatabaseCreateServer.PanelTop = Nothing
        Me.pnlSqlDatabaseCreateServer.PanelUseGradient = False
        Me.pnlSqlDatabaseCreateServer.Size = New System.Drawing.Size(563, 407)
        Me.pnlSqlDatabaseCreateServer.TabIndex = 8
        '
        'btnSqlServerRefreshList
        '
        Me.btnSqlServerRefreshList.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnSqlServerRefreshList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSqlServerRefreshList.Location = New System.Drawing.Point(467, 272)
        Me.btnSqlServerRefreshList.Name = "btnSqlServerRefreshList"
        Me.btnSqlServerRefreshList.Size = New System.Drawing.Size(75, 24)
        Me.btnSqlServerRefreshList.TabIndex = 310
        Me.btnSqlServerRefreshList.Text = "&Refresh"
        '
        'Label13
        '
        Me.Label13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(17, 36)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(526, 23)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Select or specify an existing Microsoft SQL Server or MSDE database instance, and" & _
            " then click Next."
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator5.SeparatorText = "Select an SQL Server or MSDE instance"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator5.TabIndex = 11
        '
        'pnlSearchingSqlServers
        '
        Me.pnlSearchingSqlServers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearchingSqlServers.Controls.Add(Me.pnlSearchingSqlServersStatus)
        Me.pnlSearchingSqlServers.Controls.Add(Me.Label11)
        Me.pnlSearchingSqlServers.Controls.Add(Me.lstSQLServers)
        Me.pnlSearchingSqlServers.Enabled = False
        Me.pnlSearchingSqlServers.Location = New System.Drawing.Point(0, 88)
        Me.pnlSearchingSqlServers.Name = "pnlSearchingSqlServers"
        Me.pnlSearchingSqlServers.Size = New System.Drawing.Size(562, 209)
        Me.pnlSearchingSqlServers.TabIndex = 309
        '
        'pnlSearchingSqlServersStatus
        '
        Me.pnlSearchingSqlServersStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlSearchingSqlServersStatus.BackColor = System.Drawing.SystemColors.Window
        Me.pnlSearchingSqlServersStatus.Controls.Add(Me.lblSearchSqlServersStatus)
        Me.pnlSearchingSqlServersStatus.Controls.Add(Me.progSearchingSqlServers)
        Me.pnlSearchingSqlServersStatus.Location = New System.Drawing.Point(43, 30)
        Me.pnlSearchingSqlServersStatus.Name = "pnlSearchingSqlServersStatus"
        Me.pnlSearchingSqlServersStatus.Size = New System.Drawing.Size(498, 142)
        Me.pnlSearchingSqlServersStatus.TabIndex = 309
        '
        'lblSearchSqlServersStatus
        '
        Me.lblSearchSqlServersStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSearchSqlServersStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearchSqlServersStatus.Location = New System.Drawing.Point(151, 42)
        Me.lblSearchSqlServersStatus.Name = "lblSearchSqlServersStatus"
        Me.lblSearchSqlServersStatus.Size = New System.Drawing.Size(195, 15)
        Me.lblSearchSqlServersStatus.TabIndex = 24
        Me.lblSearchSqlServersStatus.Text = "Searching for existing instances..."
        Me.lblSearchSqlServersStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'progSearchingSqlServers
        '
        Me.progSearchingSqlServers.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.progSearchingSqlServers.CurrentlyEnabled = True
        Me.progSearchingSqlServers.CurrentStep = 2
        Me.progSearchingSqlServers.Location = New System.Drawing.Point(171, 70)
        Me.progSearchingSqlServers.Name = "progSearchingSqlServers"
        Me.progSearchingSqlServers.Size = New System.Drawing.Size(149, 25)
        Me.progSearchingSqlServers.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(41, 6)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(517, 20)
        Me.Label11.TabIndex = 308
        Me.Label11.Text = "Select an SQL Server or MSDE instance from the list below."
        '
        'lstSQLServers
        '
        Me.lstSQLServers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstSQLServers.Image = CType(resources.GetObject("lstSQLServers.Image"), System.Drawing.Image)
        Me.lstSQLServers.ListBoxType = FendeTix.DraderelListBoxType.Standard
        Me.lstSQLServers.Location = New System.Drawing.Point(41, 28)
        Me.lstSQLServers.Name = "lstSQLServers"
        Me.lstSQLServers.Size = New System.Drawing.Size(502, 147)
        Me.lstSQLServers.TabIndex = 29
        Me.lstSQLServers.UseRendering = False
        '
        'pnlSqlServerSpecifyExistingServerName
        '
        Me.pnlSqlServerSpecifyExistingServerName.Controls.Add(Me.txtSqlServerName)
        Me.pnlSqlServerSpecifyExistingServerName.Controls.Add(Me.Label10)
        Me.pnlSqlServerSpecifyExistingServerName.Location = New System.Drawing.Point(0, 324)
        Me.pnlSqlServerSpecifyExistingServerName.Name = "pnlSqlServerSpecifyExistingServerName"
        Me.pnlSqlServerSpecifyExistingServerName.Size = New System.Drawing.Size(562, 63)
        Me.pnlSqlServerSpecifyExistingServerName.TabIndex = 310
        '
        'txtSqlServerName
        '
        Me.txtSqlServerName.Location = New System.Drawing.Point(150, 18)
        Me.txtSqlServerName.Name = "txtSqlServerName"
        Me.txtSqlServerName.Size = New System.Drawing.Size(392, 20)
        Me.txtSqlServerName.TabIndex = 310
        '
        'Label10
        '
        Me.Label10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(41, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(89, 15)
        Me.Label10.TabIndex = 309
        Me.Label10.Text = "Server name:"
        '
        'chkSqlServerUseList
        '
        Me.chkSqlServerUseList.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSqlServerUseList.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSqlServerUseList.Location = New System.Drawing.Point(17, 67)
        Me.chkSqlServerUseList.Name = "chkSqlServerUseList"
        Me.chkSqlServerUseList.Size = New System.Drawing.Size(509, 24)
        Me.chkSqlServerUseList.TabIndex = 311
        Me.chkSqlServerUseList.Text = "Select from the following Microsoft SQL Server or MSDE instances:"
        '
        'chkSqlServerSpecifyServerName
        '
        Me.chkSqlServerSpecifyServerName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSqlServerSpecifyServerName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkSqlServerSpecifyServerName.Location = New System.Drawing.Point(17, 304)
        Me.chkSqlServerSpecifyServerName.Name = "chkSqlServerSpecifyServerName"
        Me.chkSqlServerSpecifyServerName.Size = New System.Drawing.Size(509, 24)
        Me.chkSqlServerSpecifyServerName.TabIndex = 312
        Me.chkSqlServerSpecifyServerName.Text = "Use an alternative SQL Server or MSDE instance:"
        '
        'pnlUpgradeMigratePath
        '
        Me.pnlUpgradeMigratePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlUpgradeMigratePath.Controls.Add(Me.DraderelProgressUpgrade)
        Me.pnlUpgradeMigratePath.Controls.Add(Me.btnBrowseUpgradePath)
        Me.pnlUpgradeMigratePath.Controls.Add(Me.txtUpgradePath)
        Me.pnlUpgradeMigratePath.Controls.Add(Me.Label25)
        Me.pnlUpgradeMigratePath.Controls.Add(Me.Label28)
        Me.pnlUpgradeMigratePath.Controls.Add(Me.lblUpgradeStatus)
        Me.pnlUpgradeMigratePath.Controls.Add(Me.CtrlTextSeparator11)
        Me.pnlUpgradeMigratePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUpgradeMigratePath.Location = New System.Drawing.Point(0, 0)
        Me.pnlUpgradeMigratePath.Name = "pnlUpgradeMigratePath"
        Me.pnlUpgradeMigratePath.PanelBottom = False
        Me.pnlUpgradeMigratePath.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlUpgradeMigratePath.PanelEnableGlass = False
        Me.pnlUpgradeMigratePath.PanelEnableGlassFull = False
        Me.pnlUpgradeMigratePath.PanelEnableShadow = False
        Me.pnlUpgradeMigratePath.PanelRedrawLabels = False
        Me.pnlUpgradeMigratePath.PanelTop = Nothing
        Me.pnlUpgradeMigratePath.PanelUseGradient = False
        Me.pnlUpgradeMigratePath.Size = New System.Drawing.Size(563, 407)
        Me.pnlUpgradeMigratePath.TabIndex = 14
        '
        'DraderelProgressUpgrade
        '
        Me.DraderelProgressUpgrade.CurrentlyEnabled = True
        Me.DraderelProgressUpgrade.CurrentStep = 10
        Me.DraderelProgressUpgrade.Location = New System.Drawing.Point(9, 79)
        Me.DraderelProgressUpgrade.Name = "DraderelProgressUpgrade"
        Me.DraderelProgressUpgrade.Size = New System.Drawing.Size(540, 305)
        Me.DraderelProgressUpgrade.TabIndex = 30
        '
        'btnBrowseUpgradePath
        '
        Me.btnBrowseUpgradePath.ButtonImage = CType(resources.GetObject("btnBrowseUpgradePath.ButtonImage"), System.Drawing.Image)
        Me.btnBrowseUpgradePath.DropDown = False
        Me.btnBrowseUpgradePath.DropDownContextMenu = Nothing
        Me.btnBrowseUpgradePath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseUpgradePath.Location = New System.Drawing.Point(469, 94)
        Me.btnBrowseUpgradePath.Name = "btnBrowseUpgradePath"
        Me.btnBrowseUpgradePath.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseUpgradePath.TabIndex = 29
        Me.btnBrowseUpgradePath.Text = "&Browse..."
        '
        'txtUpgradePath
        '
        Me.txtUpgradePath.Location = New System.Drawing.Point(117, 96)
        Me.txtUpgradePath.Name = "txtUpgradePath"
        Me.txtUpgradePath.ReadOnly = True
        Me.txtUpgradePath.Size = New System.Drawing.Size(340, 20)
        Me.txtUpgradePath.TabIndex = 28
        Me.txtUpgradePath.Text = "Click Browse to specify an existing data file to upgrade..."
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Location = New System.Drawing.Point(17, 99)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 15)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "Previous data file:"
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label28.Location = New System.Drawing.Point(17, 370)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(535, 17)
        Me.Label28.TabIndex = 26
        Me.Label28.Text = "Click Next to begin the upgrade and migration process."
        '
        'lblUpgradeStatus
        '
        Me.lblUpgradeStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpgradeStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUpgradeStatus.Location = New System.Drawing.Point(17, 36)
        Me.lblUpgradeStatus.Name = "lblUpgradeStatus"
        Me.lblUpgradeStatus.Size = New System.Drawing.Size(526, 23)
        Me.lblUpgradeStatus.TabIndex = 19
        Me.lblUpgradeStatus.Text = "Searching for available data files to upgrade..."
        '
        'CtrlTextSeparator11
        '
        Me.CtrlTextSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator11.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator11.Name = "CtrlTextSeparator11"
        Me.CtrlTextSeparator11.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator11.SeparatorText = "Upgrade data"
        Me.CtrlTextSeparator11.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator11.TabIndex = 11
        '
        'pnlCreateAccessDatabasePath
        '
        Me.pnlCreateAccessDatabasePath.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlCreateAccessDatabasePath.Controls.Add(Me.btnAccessBrowse)
        Me.pnlCreateAccessDatabasePath.Controls.Add(Me.txtAccessPath)
        Me.pnlCreateAccessDatabasePath.Controls.Add(Me.Label9)
        Me.pnlCreateAccessDatabasePath.Controls.Add(Me.Label8)
        Me.pnlCreateAccessDatabasePath.Controls.Add(Me.Label12)
        Me.pnlCreateAccessDatabasePath.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlCreateAccessDatabasePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCreateAccessDatabasePath.Location = New System.Drawing.Point(0, 0)
        Me.pnlCreateAccessDatabasePath.Name = "pnlCreateAccessDatabasePath"
        Me.pnlCreateAccessDatabasePath.PanelBottom = False
        Me.pnlCreateAccessDatabasePath.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlCreateAccessDatabasePath.PanelEnableGlass = False
        Me.pnlCreateAccessDatabasePath.PanelEnableGlassFull = False
        Me.pnlCreateAccessDatabasePath.PanelEnableShadow = False
        Me.pnlCreateAccessDatabasePath.PanelRedrawLabels = False
        Me.pnlCreateAccessDatabasePath.PanelTop = Nothing
        Me.pnlCreateAccessDatabasePath.PanelUseGradient = False
        Me.pnlCreateAccessDatabasePath.Size = New System.Drawing.Size(563, 407)
        Me.pnlCreateAccessDatabasePath.TabIndex = 7
        '
        'btnAccessBrowse
        '
        Me.btnAccessBrowse.ButtonImage = CType(resources.GetObject("btnAccessBrowse.ButtonImage"), System.Drawing.Image)
        Me.btnAccessBrowse.DropDown = False
        Me.btnAccessBrowse.DropDownContextMenu = Nothing
        Me.btnAccessBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAccessBrowse.Location = New System.Drawing.Point(469, 94)
        Me.btnAccessBrowse.Name = "btnAccessBrowse"
        Me.btnAccessBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnAccessBrowse.TabIndex = 29
        Me.btnAccessBrowse.Text = "&Browse..."
        '
        'txtAccessPath
        '
        Me.txtAccessPath.Location = New System.Drawing.Point(96, 96)
        Me.txtAccessPath.Name = "txtAccessPath"
        Me.txtAccessPath.ReadOnly = True
        Me.txtAccessPath.Size = New System.Drawing.Size(361, 20)
        Me.txtAccessPath.TabIndex = 28
        Me.txtAccessPath.Text = "Click Browse to specify where to create the database..."
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(17, 99)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 15)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Create in:"
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(17, 355)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(535, 32)
        Me.Label8.TabIndex = 26
        Me.Label8.Text = "Click Next to begin the database creation process.  This wizard will create all d" & _
            "atabase structures, including all tables and relations."
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(17, 36)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(526, 34)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Click Browse to specify the location where your Microsoft Access database will be" & _
            " created."
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator4.SeparatorText = "Select Microsoft Access database path"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator4.TabIndex = 11
        '
        'pnlEdcDisabled
        '
        Me.pnlEdcDisabled.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlEdcDisabled.Controls.Add(Me.PictureBox3)
        Me.pnlEdcDisabled.Controls.Add(Me.lblMore)
        Me.pnlEdcDisabled.Controls.Add(Me.Label32)
        Me.pnlEdcDisabled.Controls.Add(Me.CtrlTextSeparator12)
        Me.pnlEdcDisabled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlEdcDisabled.Location = New System.Drawing.Point(0, 0)
        Me.pnlEdcDisabled.Name = "pnlEdcDisabled"
        Me.pnlEdcDisabled.PanelBottom = False
        Me.pnlEdcDisabled.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlEdcDisabled.PanelEnableGlass = False
        Me.pnlEdcDisabled.PanelEnableGlassFull = False
        Me.pnlEdcDisabled.PanelEnableShadow = False
        Me.pnlEdcDisabled.PanelRedrawLabels = False
        Me.pnlEdcDisabled.PanelTop = Nothing
        Me.pnlEdcDisabled.PanelUseGradient = False
        Me.pnlEdcDisabled.Size = New System.Drawing.Size(563, 407)
        Me.pnlEdcDisabled.TabIndex = 15
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(20, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(25, 27)
        Me.PictureBox3.TabIndex = 58
        Me.PictureBox3.TabStop = False
        '
        'lblMore
        '
        Me.lblMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMore.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblMore.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblMore.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMore.LinkText = "Click here to find out more..."
        Me.lblMore.Location = New System.Drawing.Point(386, 81)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Size = New System.Drawing.Size(157, 25)
        Me.lblMore.TabIndex = 57
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label32.Location = New System.Drawing.Point(53, 36)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(467, 38)
        Me.Label32.TabIndex = 19
        Me.Label32.Text = "Enterprise Database Connector (EDC) must be installed before you can create or adm" & _
            "inister this type of database."
        '
        'CtrlTextSeparator12
        '
        Me.CtrlTextSeparator12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator12.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator12.Name = "CtrlTextSeparator12"
        Me.CtrlTextSeparator12.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator12.SeparatorText = "Enterprise Database Connector Required"
        Me.CtrlTextSeparator12.Size = New System.Drawing.Size(531, 16)
        Me.CtrlTextSeparator12.TabIndex = 11
        '
        'DatabaseManager
        '
        Me.DatabaseManager.CurrentThread = Nothing
        Me.DatabaseManager.DatabaseAuthenticationType = FendeTix.DranoTro.Components.Data.DatabaseManagement.AuthenticationType.WindowsAuthentication
        Me.DatabaseManager.DatabaseDataReaderAlgorithm = True
        Me.DatabaseManager.DatabaseManagementMode = FendeTix.DranoTro.Components.Data.DatabaseManagement.ManagementMode.Create
        Me.DatabaseManager.DatabaseName = "dranotro"
        Me.DatabaseManager.DatabasePassword = ""
        Me.DatabaseManager.DatabaseProvider = FendeTix.DranoTro.Components.Data.DbProvider.OLEDB
        Me.DatabaseManager.DatabaseServer = Nothing
        Me.DatabaseManager.DatabaseType = FendeTix.DranoTro.Components.Data.DbType.Access
        Me.DatabaseManager.DatabaseUsername = "Admin"
        Me.DatabaseManager.ServiceAutoRestart = True
        Me.DatabaseManager.ServiceAutoRestartCount = 0
        Me.DatabaseManager.ServiceAutoRestartMax = 3
        '
        'frmDatabaseWizard
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(729, 507)
        Me.Controls.Add(Me.pnlBackground)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.DraderelPanel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatabaseWizard"
        Me.Text = "Database Setup Wizard"
        Me.DraderelPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel2.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.pnlBackground.ResumeLayout(False)
        Me.pnlCreateDatabaseSelection.ResumeLayout(False)
        Me.pnlCreationComplete.ResumeLayout(False)
        Me.pnlCreationComplete.PerformLayout()
        CType(Me.imgUpgradeDatabase2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.omgBeginUsingDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlWelcome.ResumeLayout(False)
        Me.pnlWelcome.PerformLayout()
        CType(Me.imgConnectToExistingDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgUpgradeDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgCreateDatabase, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDatabaseCreation.ResumeLayout(False)
        Me.pnlCreationError.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAuthentication.ResumeLayout(False)
        Me.pnlDatabaseAuthentication.ResumeLayout(False)
        Me.pnlDatabaseAuthentication.PerformLayout()
        Me.pnlMySqlSpecifyDatabase.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.pnlSqlDatabaseCreateServer.ResumeLayout(False)
        Me.pnlSearchingSqlServers.ResumeLayout(False)
        Me.pnlSearchingSqlServersStatus.ResumeLayout(False)
        Me.pnlSqlServerSpecifyExistingServerName.ResumeLayout(False)
        Me.pnlSqlServerSpecifyExistingServerName.PerformLayout()
        Me.pnlUpgradeMigratePath.ResumeLayout(False)
        Me.pnlUpgradeMigratePath.PerformLayout()
        Me.pnlCreateAccessDatabasePath.ResumeLayout(False)
        Me.pnlCreateAccessDatabasePath.PerformLayout()
        Me.pnlEdcDisabled.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
