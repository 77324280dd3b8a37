Partial Public Class ctrlSettings
    Inherits UserControl

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlSettings))
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlBackup = New TD.SandDock.DockContainer
        Me.tbGeneral = New TD.SandDock.DockControl
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator9 = New FendeTix.ctrlTextSeparator
        Me.btnBackup = New System.Windows.Forms.Button
        Me.btnRestore = New System.Windows.Forms.Button
        Me.CtrlTextSeparator10 = New FendeTix.ctrlTextSeparator
        Me.chkAutoBackupEnable = New System.Windows.Forms.CheckBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator11 = New FendeTix.ctrlTextSeparator
        Me.pnlAutoBackup = New FendeTix.MagnoPanel
        Me.MagnoUp1 = New FendeTix.MagnoUp
        Me.txtAutoBackupMax = New System.Windows.Forms.TextBox
        Me.btnAutoBackupBrowse = New System.Windows.Forms.Button
        Me.txtAutoBackupPath = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.pnlDatabaseConfig = New TD.SandDock.DockContainer
        Me.DockControl1 = New TD.SandDock.DockControl
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlDbConfig = New System.Windows.Forms.Panel
        Me.pnlEmailNotifications = New TD.SandDock.DockContainer
        Me.DockControl2 = New TD.SandDock.DockControl
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ConfigureNotificationsManagementControl = New FendeTix.ConfigureNotificationsManagementControl
        Me.btnConfigEmailServerSettings = New System.Windows.Forms.Button
        Me.pnlUserDefinedFields = New TD.SandDock.DockContainer
        Me.DockControl3 = New TD.SandDock.DockControl
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnExport = New System.Windows.Forms.Button
        Me.btnImport = New System.Windows.Forms.Button
        Me.btnUserFieldRemove = New System.Windows.Forms.Button
        Me.CtrlTextSeparator15 = New FendeTix.ctrlTextSeparator
        Me.Label34 = New System.Windows.Forms.Label
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lstUserFields = New FendeTix.ListViewDoubleBuffered(Me.components)
        Me.colUserFieldName = New System.Windows.Forms.ColumnHeader
        Me.colUserFieldDataType = New System.Windows.Forms.ColumnHeader
        Me.colUserFieldAppliesTo = New System.Windows.Forms.ColumnHeader
        Me.btnUserFieldAdd = New System.Windows.Forms.Button
        Me.btnUserFieldEdit = New System.Windows.Forms.Button
        Me.pnlAutomation = New TD.SandDock.DockContainer
        Me.DockControl4 = New TD.SandDock.DockControl
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.lblAutomationRun = New System.Windows.Forms.Label
        Me.pnlAutomationTip = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnAutomationExport = New System.Windows.Forms.Button
        Me.btnAutomationImport = New System.Windows.Forms.Button
        Me.btnAutomationRunNow = New FendeTix.DraderelButton
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator14 = New FendeTix.ctrlTextSeparator
        Me.chkAutomationEnable = New System.Windows.Forms.CheckBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.btnAutomationDown = New FendeTix.DraderelButton
        Me.btnAutomationUp = New FendeTix.DraderelButton
        Me.lstAutomations = New FendeTix.MagnoListBox
        Me.btnAutomationAdd = New System.Windows.Forms.Button
        Me.btnAutomationDelete = New System.Windows.Forms.Button
        Me.btnAutomationEdit = New System.Windows.Forms.Button
        Me.pnlGeneral = New TD.SandDock.DockContainer
        Me.DockControl6 = New TD.SandDock.DockControl
        Me.chkEventLog = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.btnCheckForUpdates = New System.Windows.Forms.Button
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.chkForUpdates = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator16 = New FendeTix.ctrlTextSeparator
        Me.btnSetPassword = New System.Windows.Forms.Button
        Me.chkLockServer = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkStartupSecurity = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.chkTipOfTheDay = New System.Windows.Forms.CheckBox
        Me.chkStartServer = New System.Windows.Forms.CheckBox
        Me.chkMinimizeToTray = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.DockControl7 = New TD.SandDock.DockControl
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtState = New System.Windows.Forms.TextBox
        Me.txtStreet2 = New System.Windows.Forms.TextBox
        Me.txtPhone = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtCountry = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtZipCode = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txtStreet1 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtCompany = New System.Windows.Forms.TextBox
        Me.txtName = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtDescription = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator
        Me.DockControl5 = New TD.SandDock.DockControl
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.btnAdvanced = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnConfigureStatuses = New System.Windows.Forms.Button
        Me.Label35 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.btnConfigureDepartments = New System.Windows.Forms.Button
        Me.MagnoTextSeparator2 = New FendeTix.MagnoTextSeparator
        Me.MagnoTextSeparator4 = New FendeTix.MagnoTextSeparator
        Me.btnConfigureLocations = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.btnConfigureCategories = New System.Windows.Forms.Button
        Me.MagnoTextSeparator3 = New FendeTix.MagnoTextSeparator
        Me.btnConfigureProductTypes = New System.Windows.Forms.Button
        Me.MagnoTextSeparator1 = New FendeTix.MagnoTextSeparator
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.MagnoTextSeparator5 = New FendeTix.MagnoTextSeparator
        Me.DockControl10 = New TD.SandDock.DockControl
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtIDAssets = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtIDKnowledgebase = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txtIDWorkOrders = New System.Windows.Forms.TextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.DockControl12 = New TD.SandDock.DockControl
        Me.btnBrowseAttachments = New System.Windows.Forms.Button
        Me.txtAttachmentsPath = New System.Windows.Forms.TextBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator13 = New FendeTix.ctrlTextSeparator
        Me.pnlTCPIpSettings = New TD.SandDock.DockContainer
        Me.DockControl8 = New TD.SandDock.DockControl
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.btnTCPDefault = New System.Windows.Forms.Button
        Me.txtWebClient = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtDefaultPort = New System.Windows.Forms.TextBox
        Me.txtAuxPort = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.pnlPlugins = New TD.SandDock.DockContainer
        Me.DockControl9 = New TD.SandDock.DockControl
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.chkDontRemindPluginExpiry = New System.Windows.Forms.CheckBox
        Me.pnlPluginsEnable = New System.Windows.Forms.Panel
        Me.btnPluginRegister = New System.Windows.Forms.Button
        Me.btnPluginUpdates = New System.Windows.Forms.Button
        Me.lstPlugins = New FendeTix.ListViewDoubleBuffered(Me.components)
        Me.colName = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.colVersion = New System.Windows.Forms.ColumnHeader
        Me.btnPluginConfigure = New System.Windows.Forms.Button
        Me.btnPluginEnable = New System.Windows.Forms.Button
        Me.chkEnablePlugins = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator17 = New FendeTix.ctrlTextSeparator
        Me.Label45 = New System.Windows.Forms.Label
        Me.lblPluginsGetMore = New FendeTix.MagnoWebLabel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.pnlServiceManagement = New TD.SandDock.DockContainer
        Me.DockControl11 = New TD.SandDock.DockControl
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.txtApplicationPath = New System.Windows.Forms.TextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator7 = New FendeTix.ctrlTextSeparator
        Me.pnlStartStop = New System.Windows.Forms.Panel
        Me.btnStop = New System.Windows.Forms.Button
        Me.btnStart = New System.Windows.Forms.Button
        Me.lblStatus = New System.Windows.Forms.Label
        Me.btnUninstall = New System.Windows.Forms.Button
        Me.btnInstall = New System.Windows.Forms.Button
        Me.Label36 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator8 = New FendeTix.ctrlTextSeparator
        Me.CtrlTextSeparator12 = New FendeTix.ctrlTextSeparator
        Me.Label38 = New System.Windows.Forms.Label
        Me.timerStat = New System.Windows.Forms.Timer(Me.components)
        Me.imgContainer = New FendeTix.Components.ImageContainer
        Me.ImageItem1 = New FendeTix.Components.ImageItem
        Me.MagnoRenderer1 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer2 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer3 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer4 = New FendeTix.MagnoRenderer(Me.components)
        Me.pnlDatabaseViewer = New TD.SandDock.DockContainer
        Me.DockControl13 = New TD.SandDock.DockControl
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.DataExplorer = New FendeTix.ctrlDataExplorer
        Me.MagnoRenderer5 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer6 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer7 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer8 = New FendeTix.MagnoRenderer(Me.components)
        Me.SettingsWebClientControl = New SettingsWebClientControl
        Me.MagnoRenderer9 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer10 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer11 = New FendeTix.MagnoRenderer(Me.components)
        Me.MagnoRenderer12 = New FendeTix.MagnoRenderer(Me.components)
        Me.pnlBackup.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAutoBackup.SuspendLayout()
        Me.pnlDatabaseConfig.SuspendLayout()
        Me.DockControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.pnlEmailNotifications.SuspendLayout()
        Me.DockControl2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.pnlUserDefinedFields.SuspendLayout()
        Me.DockControl3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAutomation.SuspendLayout()
        Me.DockControl4.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.pnlAutomationTip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGeneral.SuspendLayout()
        Me.DockControl6.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockControl7.SuspendLayout()
        Me.DockControl5.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.DockControl10.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockControl12.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlTCPIpSettings.SuspendLayout()
        Me.DockControl8.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.pnlPlugins.SuspendLayout()
        Me.DockControl9.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.pnlPluginsEnable.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlServiceManagement.SuspendLayout()
        Me.DockControl11.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStartStop.SuspendLayout()
        Me.pnlDatabaseViewer.SuspendLayout()
        Me.DockControl13.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'pnlBackup
        '
        Me.pnlBackup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlBackup.Controls.Add(Me.tbGeneral)
        Me.pnlBackup.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlBackup.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlBackup.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.tbGeneral}, Me.tbGeneral)})
        Me.pnlBackup.Location = New System.Drawing.Point(5, 5)
        Me.pnlBackup.Manager = Nothing
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlBackup.Sizable = False
        Me.pnlBackup.Size = New System.Drawing.Size(581, 448)
        Me.pnlBackup.TabIndex = 919
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.Label7)
        Me.tbGeneral.Controls.Add(Me.PictureBox3)
        Me.tbGeneral.Controls.Add(Me.Label6)
        Me.tbGeneral.Controls.Add(Me.PictureBox4)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator9)
        Me.tbGeneral.Controls.Add(Me.btnBackup)
        Me.tbGeneral.Controls.Add(Me.btnRestore)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator10)
        Me.tbGeneral.Controls.Add(Me.chkAutoBackupEnable)
        Me.tbGeneral.Controls.Add(Me.Label25)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator11)
        Me.tbGeneral.Controls.Add(Me.pnlAutoBackup)
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(581, 400)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "Backup & Restore"
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(56, 40)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(498, 31)
        Me.Label7.TabIndex = 426
        Me.Label7.Tag = ""
        Me.Label7.Text = "To create a backup of the entire DranoTro File System, click Backup.  This will " & _
            "create a backup of all information and settings."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(12, 134)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 431
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(56, 136)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(498, 31)
        Me.Label6.TabIndex = 430
        Me.Label6.Tag = ""
        Me.Label6.Text = "To restore a backup from a backup file, click Restore.  You will have to specify " & _
            "the location of the backup, as well as other options."
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(12, 38)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 427
        Me.PictureBox4.TabStop = False
        '
        'CtrlTextSeparator9
        '
        Me.CtrlTextSeparator9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator9.Location = New System.Drawing.Point(12, 106)
        Me.CtrlTextSeparator9.Name = "CtrlTextSeparator9"
        Me.CtrlTextSeparator9.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator9.SeparatorText = "Restore"
        Me.CtrlTextSeparator9.Size = New System.Drawing.Size(565, 16)
        Me.CtrlTextSeparator9.TabIndex = 429
        '
        'btnBackup
        '
        Me.btnBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBackup.Location = New System.Drawing.Point(478, 71)
        Me.btnBackup.Name = "btnBackup"
        Me.btnBackup.Size = New System.Drawing.Size(75, 23)
        Me.btnBackup.TabIndex = 428
        Me.btnBackup.Text = "&Backup"
        '
        'btnRestore
        '
        Me.btnRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRestore.Location = New System.Drawing.Point(478, 167)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(75, 23)
        Me.btnRestore.TabIndex = 432
        Me.btnRestore.Text = "&Restore"
        '
        'CtrlTextSeparator10
        '
        Me.CtrlTextSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator10.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator10.Name = "CtrlTextSeparator10"
        Me.CtrlTextSeparator10.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator10.SeparatorText = "Backup"
        Me.CtrlTextSeparator10.Size = New System.Drawing.Size(565, 16)
        Me.CtrlTextSeparator10.TabIndex = 425
        '
        'chkAutoBackupEnable
        '
        Me.chkAutoBackupEnable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAutoBackupEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutoBackupEnable.Location = New System.Drawing.Point(12, 213)
        Me.chkAutoBackupEnable.Name = "chkAutoBackupEnable"
        Me.chkAutoBackupEnable.Size = New System.Drawing.Size(538, 24)
        Me.chkAutoBackupEnable.TabIndex = 434
        Me.chkAutoBackupEnable.Text = "Enable Automatic Backups (Highly Recommended)"
        '
        'Label25
        '
        Me.Label25.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Location = New System.Drawing.Point(31, 236)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(526, 28)
        Me.Label25.TabIndex = 435
        Me.Label25.Text = "While you may already be using a backup method, it is still recommended that you " & _
            "enable this feature."
        '
        'CtrlTextSeparator11
        '
        Me.CtrlTextSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator11.Location = New System.Drawing.Point(12, 193)
        Me.CtrlTextSeparator11.Name = "CtrlTextSeparator11"
        Me.CtrlTextSeparator11.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator11.SeparatorText = "Automatic Backups"
        Me.CtrlTextSeparator11.Size = New System.Drawing.Size(565, 16)
        Me.CtrlTextSeparator11.TabIndex = 433
        '
        'pnlAutoBackup
        '
        Me.pnlAutoBackup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAutoBackup.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.pnlAutoBackup.Controls.Add(Me.MagnoUp1)
        Me.pnlAutoBackup.Controls.Add(Me.txtAutoBackupMax)
        Me.pnlAutoBackup.Controls.Add(Me.btnAutoBackupBrowse)
        Me.pnlAutoBackup.Controls.Add(Me.txtAutoBackupPath)
        Me.pnlAutoBackup.Controls.Add(Me.Label24)
        Me.pnlAutoBackup.Controls.Add(Me.Label23)
        Me.pnlAutoBackup.Controls.Add(Me.Label22)
        Me.pnlAutoBackup.Enabled = False
        Me.pnlAutoBackup.Location = New System.Drawing.Point(2, 265)
        Me.pnlAutoBackup.Name = "pnlAutoBackup"
        Me.pnlAutoBackup.PanelBottom = False
        Me.pnlAutoBackup.PanelColorMode = TheMagnoPanelColor.Gray
        Me.pnlAutoBackup.PanelEnableGlass = False
        Me.pnlAutoBackup.PanelEnableGlassFull = False
        Me.pnlAutoBackup.PanelEnableShadow = False
        Me.pnlAutoBackup.PanelRedrawLabels = False
        Me.pnlAutoBackup.PanelTop = Nothing
        Me.pnlAutoBackup.PanelUseGradient = False
        Me.pnlAutoBackup.Size = New System.Drawing.Size(577, 78)
        Me.pnlAutoBackup.TabIndex = 424
        '
        'MagnoUp1
        '
        Me.MagnoUp1.Location = New System.Drawing.Point(155, 8)
        Me.MagnoUp1.Name = "MagnoUp1"
        Me.MagnoUp1.Size = New System.Drawing.Size(17, 16)
        Me.MagnoUp1.TabIndex = 416
        '
        'txtAutoBackupMax
        '
        Me.txtAutoBackupMax.Location = New System.Drawing.Point(122, 5)
        Me.txtAutoBackupMax.Multiline = True
        Me.txtAutoBackupMax.Name = "txtAutoBackupMax"
        Me.txtAutoBackupMax.ReadOnly = True
        Me.txtAutoBackupMax.Size = New System.Drawing.Size(52, 21)
        Me.txtAutoBackupMax.TabIndex = 417
        '
        'btnAutoBackupBrowse
        '
        Me.btnAutoBackupBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutoBackupBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutoBackupBrowse.Location = New System.Drawing.Point(476, 35)
        Me.btnAutoBackupBrowse.Name = "btnAutoBackupBrowse"
        Me.btnAutoBackupBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnAutoBackupBrowse.TabIndex = 19
        Me.btnAutoBackupBrowse.Text = "&Browse"
        '
        'txtAutoBackupPath
        '
        Me.txtAutoBackupPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutoBackupPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutoBackupPath.Location = New System.Drawing.Point(122, 36)
        Me.txtAutoBackupPath.Name = "txtAutoBackupPath"
        Me.txtAutoBackupPath.ReadOnly = True
        Me.txtAutoBackupPath.Size = New System.Drawing.Size(344, 21)
        Me.txtAutoBackupPath.TabIndex = 18
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Location = New System.Drawing.Point(31, 40)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(93, 15)
        Me.Label24.TabIndex = 17
        Me.Label24.Text = "Backup Folder:"
        '
        'Label23
        '
        Me.Label23.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label23.Location = New System.Drawing.Point(181, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(73, 15)
        Me.Label23.TabIndex = 16
        Me.Label23.Text = "backups."
        '
        'Label22
        '
        Me.Label22.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label22.Location = New System.Drawing.Point(31, 9)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(93, 15)
        Me.Label22.TabIndex = 14
        Me.Label22.Text = "Keep the last:"
        '
        'pnlDatabaseConfig
        '
        Me.pnlDatabaseConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDatabaseConfig.Controls.Add(Me.DockControl1)
        Me.pnlDatabaseConfig.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDatabaseConfig.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlDatabaseConfig.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl1}, Me.DockControl1)})
        Me.pnlDatabaseConfig.Location = New System.Drawing.Point(5, 5)
        Me.pnlDatabaseConfig.Manager = Nothing
        Me.pnlDatabaseConfig.Name = "pnlDatabaseConfig"
        Me.pnlDatabaseConfig.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlDatabaseConfig.Sizable = False
        Me.pnlDatabaseConfig.Size = New System.Drawing.Size(581, 448)
        Me.pnlDatabaseConfig.TabIndex = 920
        '
        'DockControl1
        '
        Me.DockControl1.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl1.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl1.Closable = False
        Me.DockControl1.Collapsible = False
        Me.DockControl1.Controls.Add(Me.Panel1)
        Me.DockControl1.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl1.Location = New System.Drawing.Point(0, 25)
        Me.DockControl1.Name = "DockControl1"
        Me.DockControl1.Size = New System.Drawing.Size(581, 400)
        Me.DockControl1.TabImage = CType(resources.GetObject("DockControl1.TabImage"), System.Drawing.Image)
        Me.DockControl1.TabIndex = 1
        Me.DockControl1.Text = "Database Configuration"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlDbConfig)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(1, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(579, 398)
        Me.Panel1.TabIndex = 2
        '
        'pnlDbConfig
        '
        Me.pnlDbConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDbConfig.Location = New System.Drawing.Point(0, 0)
        Me.pnlDbConfig.Name = "pnlDbConfig"
        Me.pnlDbConfig.Size = New System.Drawing.Size(579, 398)
        Me.pnlDbConfig.TabIndex = 1
        '
        'pnlEmailNotifications
        '
        Me.pnlEmailNotifications.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlEmailNotifications.Controls.Add(Me.DockControl2)
        Me.pnlEmailNotifications.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlEmailNotifications.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlEmailNotifications.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl2}, Me.DockControl2)})
        Me.pnlEmailNotifications.Location = New System.Drawing.Point(5, 5)
        Me.pnlEmailNotifications.Manager = Nothing
        Me.pnlEmailNotifications.Name = "pnlEmailNotifications"
        Me.pnlEmailNotifications.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlEmailNotifications.Sizable = False
        Me.pnlEmailNotifications.Size = New System.Drawing.Size(581, 448)
        Me.pnlEmailNotifications.TabIndex = 921
        '
        'DockControl2
        '
        Me.DockControl2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl2.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl2.Closable = False
        Me.DockControl2.Collapsible = False
        Me.DockControl2.Controls.Add(Me.Panel2)
        Me.DockControl2.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl2.Location = New System.Drawing.Point(0, 25)
        Me.DockControl2.Name = "DockControl2"
        Me.DockControl2.Size = New System.Drawing.Size(581, 400)
        Me.DockControl2.TabImage = CType(resources.GetObject("DockControl2.TabImage"), System.Drawing.Image)
        Me.DockControl2.TabIndex = 1
        Me.DockControl2.Text = "Email Notifications"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(1, 1)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(579, 398)
        Me.Panel2.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.ConfigureNotificationsManagementControl)
        Me.Panel3.Controls.Add(Me.btnConfigEmailServerSettings)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Padding = New System.Windows.Forms.Padding(0, 0, 0, 40)
        Me.Panel3.Size = New System.Drawing.Size(579, 398)
        Me.Panel3.TabIndex = 1
        '
        'ConfigureNotificationsManagementControl
        '
        Me.ConfigureNotificationsManagementControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ConfigureNotificationsManagementControl.Location = New System.Drawing.Point(0, 0)
        Me.ConfigureNotificationsManagementControl.Name = "ConfigureNotificationsManagementControl"
        Me.ConfigureNotificationsManagementControl.Size = New System.Drawing.Size(579, 358)
        Me.ConfigureNotificationsManagementControl.TabIndex = 402
        '
        'btnConfigEmailServerSettings
        '
        Me.btnConfigEmailServerSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnConfigEmailServerSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigEmailServerSettings.Location = New System.Drawing.Point(10, 361)
        Me.btnConfigEmailServerSettings.Name = "btnConfigEmailServerSettings"
        Me.btnConfigEmailServerSettings.Size = New System.Drawing.Size(150, 24)
        Me.btnConfigEmailServerSettings.TabIndex = 403
        Me.btnConfigEmailServerSettings.Text = "Email Server Settings"
        '
        'pnlUserDefinedFields
        '
        Me.pnlUserDefinedFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlUserDefinedFields.Controls.Add(Me.DockControl3)
        Me.pnlUserDefinedFields.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlUserDefinedFields.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlUserDefinedFields.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl3}, Me.DockControl3)})
        Me.pnlUserDefinedFields.Location = New System.Drawing.Point(5, 5)
        Me.pnlUserDefinedFields.Manager = Nothing
        Me.pnlUserDefinedFields.Name = "pnlUserDefinedFields"
        Me.pnlUserDefinedFields.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlUserDefinedFields.Sizable = False
        Me.pnlUserDefinedFields.Size = New System.Drawing.Size(581, 448)
        Me.pnlUserDefinedFields.TabIndex = 922
        '
        'DockControl3
        '
        Me.DockControl3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl3.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl3.Closable = False
        Me.DockControl3.Collapsible = False
        Me.DockControl3.Controls.Add(Me.Panel4)
        Me.DockControl3.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl3.Location = New System.Drawing.Point(0, 25)
        Me.DockControl3.Name = "DockControl3"
        Me.DockControl3.Size = New System.Drawing.Size(581, 400)
        Me.DockControl3.TabImage = CType(resources.GetObject("DockControl3.TabImage"), System.Drawing.Image)
        Me.DockControl3.TabIndex = 1
        Me.DockControl3.Text = "User-defined Fields"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(579, 398)
        Me.Panel4.TabIndex = 2
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnExport)
        Me.Panel5.Controls.Add(Me.btnImport)
        Me.Panel5.Controls.Add(Me.btnUserFieldRemove)
        Me.Panel5.Controls.Add(Me.CtrlTextSeparator15)
        Me.Panel5.Controls.Add(Me.Label34)
        Me.Panel5.Controls.Add(Me.PictureBox5)
        Me.Panel5.Controls.Add(Me.lstUserFields)
        Me.Panel5.Controls.Add(Me.btnUserFieldAdd)
        Me.Panel5.Controls.Add(Me.btnUserFieldEdit)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(579, 398)
        Me.Panel5.TabIndex = 1
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Enabled = False
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Location = New System.Drawing.Point(490, 244)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 409
        Me.btnExport.Text = "&Export"
        '
        'btnImport
        '
        Me.btnImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnImport.Location = New System.Drawing.Point(490, 214)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 408
        Me.btnImport.Text = "&Import"
        '
        'btnUserFieldRemove
        '
        Me.btnUserFieldRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserFieldRemove.Enabled = False
        Me.btnUserFieldRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserFieldRemove.Location = New System.Drawing.Point(490, 154)
        Me.btnUserFieldRemove.Name = "btnUserFieldRemove"
        Me.btnUserFieldRemove.Size = New System.Drawing.Size(75, 23)
        Me.btnUserFieldRemove.TabIndex = 407
        Me.btnUserFieldRemove.Text = "&Remove"
        '
        'CtrlTextSeparator15
        '
        Me.CtrlTextSeparator15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator15.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator15.Name = "CtrlTextSeparator15"
        Me.CtrlTextSeparator15.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator15.SeparatorText = "Configure User-Defined Fields"
        Me.CtrlTextSeparator15.Size = New System.Drawing.Size(566, 16)
        Me.CtrlTextSeparator15.TabIndex = 401
        '
        'Label34
        '
        Me.Label34.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label34.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label34.Location = New System.Drawing.Point(56, 36)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(499, 48)
        Me.Label34.TabIndex = 402
        Me.Label34.Tag = ""
        Me.Label34.Text = resources.GetString("Label34.Text")
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(12, 38)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.TabIndex = 403
        Me.PictureBox5.TabStop = False
        '
        'lstUserFields
        '
        Me.lstUserFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUserFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colUserFieldName, Me.colUserFieldDataType, Me.colUserFieldAppliesTo})
        Me.lstUserFields.FullRowSelect = True
        Me.lstUserFields.HideSelection = False
        Me.lstUserFields.Location = New System.Drawing.Point(12, 92)
        Me.lstUserFields.MultiSelect = False
        Me.lstUserFields.Name = "lstUserFields"
        Me.lstUserFields.Size = New System.Drawing.Size(463, 291)
        Me.lstUserFields.TabIndex = 404
        Me.lstUserFields.UseCompatibleStateImageBehavior = False
        Me.lstUserFields.View = System.Windows.Forms.View.Details
        '
        'colUserFieldName
        '
        Me.colUserFieldName.Text = "Field Name"
        Me.colUserFieldName.Width = 150
        '
        'colUserFieldDataType
        '
        Me.colUserFieldDataType.Text = "Field Data Type"
        Me.colUserFieldDataType.Width = 125
        '
        'colUserFieldAppliesTo
        '
        Me.colUserFieldAppliesTo.Text = "Applies To"
        Me.colUserFieldAppliesTo.Width = 100
        '
        'btnUserFieldAdd
        '
        Me.btnUserFieldAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserFieldAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserFieldAdd.Location = New System.Drawing.Point(490, 94)
        Me.btnUserFieldAdd.Name = "btnUserFieldAdd"
        Me.btnUserFieldAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnUserFieldAdd.TabIndex = 405
        Me.btnUserFieldAdd.Text = "&Add"
        '
        'btnUserFieldEdit
        '
        Me.btnUserFieldEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserFieldEdit.Enabled = False
        Me.btnUserFieldEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserFieldEdit.Location = New System.Drawing.Point(490, 124)
        Me.btnUserFieldEdit.Name = "btnUserFieldEdit"
        Me.btnUserFieldEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnUserFieldEdit.TabIndex = 406
        Me.btnUserFieldEdit.Text = "&Edit"
        '
        'pnlAutomation
        '
        Me.pnlAutomation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAutomation.Controls.Add(Me.DockControl4)
        Me.pnlAutomation.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlAutomation.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlAutomation.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl4}, Me.DockControl4)})
        Me.pnlAutomation.Location = New System.Drawing.Point(5, 5)
        Me.pnlAutomation.Manager = Nothing
        Me.pnlAutomation.Name = "pnlAutomation"
        Me.pnlAutomation.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlAutomation.Sizable = False
        Me.pnlAutomation.Size = New System.Drawing.Size(581, 448)
        Me.pnlAutomation.TabIndex = 923
        '
        'DockControl4
        '
        Me.DockControl4.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl4.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl4.Closable = False
        Me.DockControl4.Collapsible = False
        Me.DockControl4.Controls.Add(Me.Panel6)
        Me.DockControl4.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl4.Location = New System.Drawing.Point(0, 25)
        Me.DockControl4.Name = "DockControl4"
        Me.DockControl4.Size = New System.Drawing.Size(581, 400)
        Me.DockControl4.TabImage = CType(resources.GetObject("DockControl4.TabImage"), System.Drawing.Image)
        Me.DockControl4.TabIndex = 1
        Me.DockControl4.Text = "Rules-based Automation"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.Panel7)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(579, 398)
        Me.Panel6.TabIndex = 2
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.lblAutomationRun)
        Me.Panel7.Controls.Add(Me.pnlAutomationTip)
        Me.Panel7.Controls.Add(Me.btnAutomationExport)
        Me.Panel7.Controls.Add(Me.btnAutomationImport)
        Me.Panel7.Controls.Add(Me.btnAutomationRunNow)
        Me.Panel7.Controls.Add(Me.PictureBox7)
        Me.Panel7.Controls.Add(Me.Label29)
        Me.Panel7.Controls.Add(Me.CtrlTextSeparator14)
        Me.Panel7.Controls.Add(Me.chkAutomationEnable)
        Me.Panel7.Controls.Add(Me.Label37)
        Me.Panel7.Controls.Add(Me.btnAutomationDown)
        Me.Panel7.Controls.Add(Me.btnAutomationUp)
        Me.Panel7.Controls.Add(Me.lstAutomations)
        Me.Panel7.Controls.Add(Me.btnAutomationAdd)
        Me.Panel7.Controls.Add(Me.btnAutomationDelete)
        Me.Panel7.Controls.Add(Me.btnAutomationEdit)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(0, 0)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(579, 398)
        Me.Panel7.TabIndex = 1
        '
        'lblAutomationRun
        '
        Me.lblAutomationRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAutomationRun.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAutomationRun.Location = New System.Drawing.Point(249, 365)
        Me.lblAutomationRun.Name = "lblAutomationRun"
        Me.lblAutomationRun.Size = New System.Drawing.Size(313, 13)
        Me.lblAutomationRun.TabIndex = 417
        Me.lblAutomationRun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlAutomationTip
        '
        Me.pnlAutomationTip.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAutomationTip.BackColor = System.Drawing.SystemColors.Control
        Me.pnlAutomationTip.Controls.Add(Me.Label1)
        Me.pnlAutomationTip.Controls.Add(Me.PictureBox1)
        Me.pnlAutomationTip.Enabled = False
        Me.pnlAutomationTip.Location = New System.Drawing.Point(13, 112)
        Me.pnlAutomationTip.Name = "pnlAutomationTip"
        Me.pnlAutomationTip.Size = New System.Drawing.Size(461, 199)
        Me.pnlAutomationTip.TabIndex = 416
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(129, 90)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(231, 19)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "To create a new automation rule, click Add."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(100, 85)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 28)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'btnAutomationExport
        '
        Me.btnAutomationExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationExport.Enabled = False
        Me.btnAutomationExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationExport.Location = New System.Drawing.Point(490, 292)
        Me.btnAutomationExport.Name = "btnAutomationExport"
        Me.btnAutomationExport.Size = New System.Drawing.Size(75, 23)
        Me.btnAutomationExport.TabIndex = 415
        Me.btnAutomationExport.Text = "&Export"
        '
        'btnAutomationImport
        '
        Me.btnAutomationImport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationImport.Enabled = False
        Me.btnAutomationImport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationImport.Location = New System.Drawing.Point(490, 263)
        Me.btnAutomationImport.Name = "btnAutomationImport"
        Me.btnAutomationImport.Size = New System.Drawing.Size(75, 23)
        Me.btnAutomationImport.TabIndex = 414
        Me.btnAutomationImport.Text = "&Import"
        '
        'btnAutomationRunNow
        '
        Me.btnAutomationRunNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationRunNow.ButtonImage = CType(resources.GetObject("btnAutomationRunNow.ButtonImage"), System.Drawing.Image)
        Me.btnAutomationRunNow.DropDown = False
        Me.btnAutomationRunNow.DropDownContextMenu = Nothing
        Me.btnAutomationRunNow.Enabled = False
        Me.btnAutomationRunNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationRunNow.Location = New System.Drawing.Point(490, 213)
        Me.btnAutomationRunNow.Name = "btnAutomationRunNow"
        Me.btnAutomationRunNow.Size = New System.Drawing.Size(75, 23)
        Me.btnAutomationRunNow.TabIndex = 413
        Me.btnAutomationRunNow.Text = "Run Now"
        '
        'PictureBox7
        '
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(12, 33)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox7.TabIndex = 403
        Me.PictureBox7.TabStop = False
        '
        'Label29
        '
        Me.Label29.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label29.Location = New System.Drawing.Point(56, 35)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(487, 40)
        Me.Label29.TabIndex = 402
        Me.Label29.Tag = ""
        Me.Label29.Text = resources.GetString("Label29.Text")
        '
        'CtrlTextSeparator14
        '
        Me.CtrlTextSeparator14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator14.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator14.Name = "CtrlTextSeparator14"
        Me.CtrlTextSeparator14.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator14.SeparatorText = "Automation"
        Me.CtrlTextSeparator14.Size = New System.Drawing.Size(554, 16)
        Me.CtrlTextSeparator14.TabIndex = 401
        '
        'chkAutomationEnable
        '
        Me.chkAutomationEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAutomationEnable.Location = New System.Drawing.Point(12, 83)
        Me.chkAutomationEnable.Name = "chkAutomationEnable"
        Me.chkAutomationEnable.Size = New System.Drawing.Size(531, 20)
        Me.chkAutomationEnable.TabIndex = 412
        Me.chkAutomationEnable.Text = "Enable rules-based automation"
        '
        'Label37
        '
        Me.Label37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label37.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label37.Location = New System.Drawing.Point(12, 323)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(481, 28)
        Me.Label37.TabIndex = 411
        Me.Label37.Tag = ""
        Me.Label37.Text = "Rules are processed in the order they are listed (from top to bottom).  Use the M" & _
            "ove Up and Move Down buttons to control the order in which they are processed. "
        '
        'btnAutomationDown
        '
        Me.btnAutomationDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationDown.ButtonImage = CType(resources.GetObject("btnAutomationDown.ButtonImage"), System.Drawing.Image)
        Me.btnAutomationDown.DropDown = False
        Me.btnAutomationDown.DropDownContextMenu = Nothing
        Me.btnAutomationDown.Enabled = False
        Me.btnAutomationDown.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationDown.Location = New System.Drawing.Point(100, 360)
        Me.btnAutomationDown.Name = "btnAutomationDown"
        Me.btnAutomationDown.Size = New System.Drawing.Size(85, 23)
        Me.btnAutomationDown.TabIndex = 410
        Me.btnAutomationDown.Text = "Move Down"
        '
        'btnAutomationUp
        '
        Me.btnAutomationUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationUp.ButtonImage = CType(resources.GetObject("btnAutomationUp.ButtonImage"), System.Drawing.Image)
        Me.btnAutomationUp.DropDown = False
        Me.btnAutomationUp.DropDownContextMenu = Nothing
        Me.btnAutomationUp.Enabled = False
        Me.btnAutomationUp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationUp.Location = New System.Drawing.Point(12, 360)
        Me.btnAutomationUp.Name = "btnAutomationUp"
        Me.btnAutomationUp.Size = New System.Drawing.Size(85, 23)
        Me.btnAutomationUp.TabIndex = 409
        Me.btnAutomationUp.Text = "Move Up"
        '
        'lstAutomations
        '
        Me.lstAutomations.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAutomations.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstAutomations.Enabled = False
        Me.lstAutomations.Image = CType(resources.GetObject("lstAutomations.Image"), System.Drawing.Image)
        Me.lstAutomations.ListBoxType = MagnoListBoxType.CheckedListBox
        Me.lstAutomations.Location = New System.Drawing.Point(12, 111)
        Me.lstAutomations.Name = "lstAutomations"
        Me.lstAutomations.Size = New System.Drawing.Size(463, 201)
        Me.lstAutomations.TabIndex = 408
        Me.lstAutomations.UseRendering = False
        '
        'btnAutomationAdd
        '
        Me.btnAutomationAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationAdd.Enabled = False
        Me.btnAutomationAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationAdd.Location = New System.Drawing.Point(490, 111)
        Me.btnAutomationAdd.Name = "btnAutomationAdd"
        Me.btnAutomationAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAutomationAdd.TabIndex = 405
        Me.btnAutomationAdd.Text = "&Add"
        '
        'btnAutomationDelete
        '
        Me.btnAutomationDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationDelete.Enabled = False
        Me.btnAutomationDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationDelete.Location = New System.Drawing.Point(490, 167)
        Me.btnAutomationDelete.Name = "btnAutomationDelete"
        Me.btnAutomationDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnAutomationDelete.TabIndex = 407
        Me.btnAutomationDelete.Text = "&Delete"
        '
        'btnAutomationEdit
        '
        Me.btnAutomationEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAutomationEdit.Enabled = False
        Me.btnAutomationEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAutomationEdit.Location = New System.Drawing.Point(490, 139)
        Me.btnAutomationEdit.Name = "btnAutomationEdit"
        Me.btnAutomationEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnAutomationEdit.TabIndex = 406
        Me.btnAutomationEdit.Text = "&Edit"
        '
        'pnlGeneral
        '
        Me.pnlGeneral.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlGeneral.Controls.Add(Me.DockControl6)
        Me.pnlGeneral.Controls.Add(Me.DockControl7)
        Me.pnlGeneral.Controls.Add(Me.DockControl5)
        Me.pnlGeneral.Controls.Add(Me.DockControl10)
        Me.pnlGeneral.Controls.Add(Me.DockControl12)
        Me.pnlGeneral.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlGeneral.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlGeneral.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl6, Me.DockControl7, Me.DockControl5, Me.DockControl10, Me.DockControl12}, Me.DockControl6)})
        Me.pnlGeneral.Location = New System.Drawing.Point(5, 5)
        Me.pnlGeneral.Manager = Nothing
        Me.pnlGeneral.Name = "pnlGeneral"
        Me.pnlGeneral.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlGeneral.Sizable = False
        Me.pnlGeneral.Size = New System.Drawing.Size(581, 448)
        Me.pnlGeneral.TabIndex = 924
        '
        'DockControl6
        '
        Me.DockControl6.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl6.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl6.Closable = False
        Me.DockControl6.Collapsible = False
        Me.DockControl6.Controls.Add(Me.chkEventLog)
        Me.DockControl6.Controls.Add(Me.CtrlTextSeparator3)
        Me.DockControl6.Controls.Add(Me.btnCheckForUpdates)
        Me.DockControl6.Controls.Add(Me.PictureBox10)
        Me.DockControl6.Controls.Add(Me.chkForUpdates)
        Me.DockControl6.Controls.Add(Me.CtrlTextSeparator16)
        Me.DockControl6.Controls.Add(Me.btnSetPassword)
        Me.DockControl6.Controls.Add(Me.chkLockServer)
        Me.DockControl6.Controls.Add(Me.Label4)
        Me.DockControl6.Controls.Add(Me.chkStartupSecurity)
        Me.DockControl6.Controls.Add(Me.CtrlTextSeparator2)
        Me.DockControl6.Controls.Add(Me.chkTipOfTheDay)
        Me.DockControl6.Controls.Add(Me.chkStartServer)
        Me.DockControl6.Controls.Add(Me.chkMinimizeToTray)
        Me.DockControl6.Controls.Add(Me.CtrlTextSeparator1)
        Me.DockControl6.Guid = New System.Guid("87b955fd-2407-4962-95d7-bf02f750006d")
        Me.DockControl6.Location = New System.Drawing.Point(0, 25)
        Me.DockControl6.Name = "DockControl6"
        Me.DockControl6.Size = New System.Drawing.Size(581, 400)
        Me.DockControl6.TabImage = CType(resources.GetObject("DockControl6.TabImage"), System.Drawing.Image)
        Me.DockControl6.TabIndex = 2
        Me.DockControl6.Text = "General"
        '
        'chkEventLog
        '
        Me.chkEventLog.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEventLog.Location = New System.Drawing.Point(12, 252)
        Me.chkEventLog.Name = "chkEventLog"
        Me.chkEventLog.Size = New System.Drawing.Size(544, 24)
        Me.chkEventLog.TabIndex = 59
        Me.chkEventLog.Text = "Write all error event data to the Windows Event Log."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(14, 225)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator3.SeparatorText = "Windows Event Log"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(556, 16)
        Me.CtrlTextSeparator3.TabIndex = 58
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCheckForUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(410, 324)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(146, 23)
        Me.btnCheckForUpdates.TabIndex = 57
        Me.btnCheckForUpdates.Text = "Check for Updates"
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(10, 315)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox10.TabIndex = 56
        Me.PictureBox10.TabStop = False
        '
        'chkForUpdates
        '
        Me.chkForUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForUpdates.Location = New System.Drawing.Point(52, 319)
        Me.chkForUpdates.Name = "chkForUpdates"
        Me.chkForUpdates.Size = New System.Drawing.Size(271, 24)
        Me.chkForUpdates.TabIndex = 55
        Me.chkForUpdates.Text = "Check for updates automatically."
        '
        'CtrlTextSeparator16
        '
        Me.CtrlTextSeparator16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator16.Location = New System.Drawing.Point(14, 290)
        Me.CtrlTextSeparator16.Name = "CtrlTextSeparator16"
        Me.CtrlTextSeparator16.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator16.SeparatorText = "Update"
        Me.CtrlTextSeparator16.Size = New System.Drawing.Size(556, 16)
        Me.CtrlTextSeparator16.TabIndex = 54
        '
        'btnSetPassword
        '
        Me.btnSetPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetPassword.Enabled = False
        Me.btnSetPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSetPassword.Location = New System.Drawing.Point(410, 179)
        Me.btnSetPassword.Name = "btnSetPassword"
        Me.btnSetPassword.Size = New System.Drawing.Size(146, 23)
        Me.btnSetPassword.TabIndex = 53
        Me.btnSetPassword.Text = "Set Password"
        '
        'chkLockServer
        '
        Me.chkLockServer.Enabled = False
        Me.chkLockServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkLockServer.Location = New System.Drawing.Point(12, 156)
        Me.chkLockServer.Name = "chkLockServer"
        Me.chkLockServer.Size = New System.Drawing.Size(301, 28)
        Me.chkLockServer.TabIndex = 49
        Me.chkLockServer.Text = "Lock the server when minimized to tray"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(12, 187)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(247, 24)
        Me.Label4.TabIndex = 48
        Me.Label4.Text = "To set the startup password, click Set Password."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkStartupSecurity
        '
        Me.chkStartupSecurity.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartupSecurity.Location = New System.Drawing.Point(12, 133)
        Me.chkStartupSecurity.Name = "chkStartupSecurity"
        Me.chkStartupSecurity.Size = New System.Drawing.Size(271, 24)
        Me.chkStartupSecurity.TabIndex = 46
        Me.chkStartupSecurity.Text = "Enable Startup Security."
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(14, 109)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator2.SeparatorText = "Security"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(556, 16)
        Me.CtrlTextSeparator2.TabIndex = 45
        '
        'chkTipOfTheDay
        '
        Me.chkTipOfTheDay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTipOfTheDay.Location = New System.Drawing.Point(12, 77)
        Me.chkTipOfTheDay.Name = "chkTipOfTheDay"
        Me.chkTipOfTheDay.Size = New System.Drawing.Size(339, 22)
        Me.chkTipOfTheDay.TabIndex = 44
        Me.chkTipOfTheDay.Text = "Show Tip of the Day at startup."
        '
        'chkStartServer
        '
        Me.chkStartServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkStartServer.Location = New System.Drawing.Point(12, 55)
        Me.chkStartServer.Name = "chkStartServer"
        Me.chkStartServer.Size = New System.Drawing.Size(339, 22)
        Me.chkStartServer.TabIndex = 43
        Me.chkStartServer.Text = "Start the server when the application starts."
        '
        'chkMinimizeToTray
        '
        Me.chkMinimizeToTray.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkMinimizeToTray.Location = New System.Drawing.Point(12, 33)
        Me.chkMinimizeToTray.Name = "chkMinimizeToTray"
        Me.chkMinimizeToTray.Size = New System.Drawing.Size(339, 22)
        Me.chkMinimizeToTray.TabIndex = 42
        Me.chkMinimizeToTray.Text = "Minimize to system tray upon application start up."
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(14, 10)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator1.SeparatorText = "General"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(556, 16)
        Me.CtrlTextSeparator1.TabIndex = 41
        '
        'DockControl7
        '
        Me.DockControl7.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl7.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl7.Closable = False
        Me.DockControl7.Collapsible = False
        Me.DockControl7.Controls.Add(Me.Label15)
        Me.DockControl7.Controls.Add(Me.txtState)
        Me.DockControl7.Controls.Add(Me.txtStreet2)
        Me.DockControl7.Controls.Add(Me.txtPhone)
        Me.DockControl7.Controls.Add(Me.Label10)
        Me.DockControl7.Controls.Add(Me.txtCountry)
        Me.DockControl7.Controls.Add(Me.Label11)
        Me.DockControl7.Controls.Add(Me.txtZipCode)
        Me.DockControl7.Controls.Add(Me.Label17)
        Me.DockControl7.Controls.Add(Me.txtStreet1)
        Me.DockControl7.Controls.Add(Me.Label18)
        Me.DockControl7.Controls.Add(Me.txtCity)
        Me.DockControl7.Controls.Add(Me.Label3)
        Me.DockControl7.Controls.Add(Me.txtCompany)
        Me.DockControl7.Controls.Add(Me.txtName)
        Me.DockControl7.Controls.Add(Me.Label16)
        Me.DockControl7.Controls.Add(Me.txtDescription)
        Me.DockControl7.Controls.Add(Me.Label5)
        Me.DockControl7.Controls.Add(Me.Label8)
        Me.DockControl7.Controls.Add(Me.Label14)
        Me.DockControl7.Controls.Add(Me.CtrlTextSeparator5)
        Me.DockControl7.Controls.Add(Me.CtrlTextSeparator6)
        Me.DockControl7.Guid = New System.Guid("bc84f543-ad4e-48c7-913f-7f2c2be3e505")
        Me.DockControl7.Location = New System.Drawing.Point(0, 25)
        Me.DockControl7.Name = "DockControl7"
        Me.DockControl7.Size = New System.Drawing.Size(581, 400)
        Me.DockControl7.TabImage = CType(resources.GetObject("DockControl7.TabImage"), System.Drawing.Image)
        Me.DockControl7.TabIndex = 3
        Me.DockControl7.Text = "Server Contact Information"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(349, 183)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(42, 15)
        Me.Label15.TabIndex = 414
        Me.Label15.Text = "City:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtState
        '
        Me.txtState.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtState.Location = New System.Drawing.Point(405, 212)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(155, 21)
        Me.txtState.TabIndex = 420
        '
        'txtStreet2
        '
        Me.txtStreet2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStreet2.Location = New System.Drawing.Point(111, 212)
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(208, 21)
        Me.txtStreet2.TabIndex = 407
        '
        'txtPhone
        '
        Me.txtPhone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPhone.Location = New System.Drawing.Point(405, 272)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(155, 21)
        Me.txtPhone.TabIndex = 418
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(12, 243)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(73, 15)
        Me.Label10.TabIndex = 416
        Me.Label10.Text = "Zip Code:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCountry
        '
        Me.txtCountry.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCountry.Location = New System.Drawing.Point(111, 272)
        Me.txtCountry.Name = "txtCountry"
        Me.txtCountry.Size = New System.Drawing.Size(208, 21)
        Me.txtCountry.TabIndex = 411
        Me.txtCountry.Text = "United States of America"
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(12, 273)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 15)
        Me.Label11.TabIndex = 417
        Me.Label11.Text = "Country:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtZipCode
        '
        Me.txtZipCode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZipCode.Location = New System.Drawing.Point(111, 242)
        Me.txtZipCode.Name = "txtZipCode"
        Me.txtZipCode.Size = New System.Drawing.Size(208, 21)
        Me.txtZipCode.TabIndex = 410
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(12, 213)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(73, 15)
        Me.Label17.TabIndex = 413
        Me.Label17.Text = "Street 2:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtStreet1
        '
        Me.txtStreet1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStreet1.Location = New System.Drawing.Point(111, 182)
        Me.txtStreet1.Name = "txtStreet1"
        Me.txtStreet1.Size = New System.Drawing.Size(208, 21)
        Me.txtStreet1.TabIndex = 406
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(12, 183)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(73, 15)
        Me.Label18.TabIndex = 412
        Me.Label18.Text = "Street 1:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCity
        '
        Me.txtCity.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCity.Location = New System.Drawing.Point(405, 182)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(155, 21)
        Me.txtCity.TabIndex = 408
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(12, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(92, 15)
        Me.Label3.TabIndex = 405
        Me.Label3.Text = "Server Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompany
        '
        Me.txtCompany.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCompany.Location = New System.Drawing.Point(111, 39)
        Me.txtCompany.Name = "txtCompany"
        Me.txtCompany.Size = New System.Drawing.Size(450, 21)
        Me.txtCompany.TabIndex = 400
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(111, 69)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(450, 21)
        Me.txtName.TabIndex = 401
        '
        'Label16
        '
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(12, 40)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(92, 15)
        Me.Label16.TabIndex = 404
        Me.Label16.Text = "Company Name:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDescription.Location = New System.Drawing.Point(111, 98)
        Me.txtDescription.Multiline = True
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtDescription.Size = New System.Drawing.Size(450, 48)
        Me.txtDescription.TabIndex = 402
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(12, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 15)
        Me.Label5.TabIndex = 403
        Me.Label5.Text = "Description:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(349, 271)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(42, 15)
        Me.Label8.TabIndex = 419
        Me.Label8.Text = "Phone:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(349, 213)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(42, 15)
        Me.Label14.TabIndex = 415
        Me.Label14.Text = "State:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(12, 155)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator5.SeparatorText = "Server Contact Information"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(432, 16)
        Me.CtrlTextSeparator5.TabIndex = 399
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator6.SeparatorText = "Server Details"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(553, 16)
        Me.CtrlTextSeparator6.TabIndex = 398
        '
        'DockControl5
        '
        Me.DockControl5.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl5.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl5.Closable = False
        Me.DockControl5.Collapsible = False
        Me.DockControl5.Controls.Add(Me.Panel8)
        Me.DockControl5.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl5.Location = New System.Drawing.Point(0, 25)
        Me.DockControl5.Name = "DockControl5"
        Me.DockControl5.Size = New System.Drawing.Size(581, 400)
        Me.DockControl5.TabImage = CType(resources.GetObject("DockControl5.TabImage"), System.Drawing.Image)
        Me.DockControl5.TabIndex = 1
        Me.DockControl5.Text = "Advanced"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.Panel9)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(1, 1)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(579, 398)
        Me.Panel8.TabIndex = 2
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.btnAdvanced)
        Me.Panel9.Controls.Add(Me.Label2)
        Me.Panel9.Controls.Add(Me.btnConfigureStatuses)
        Me.Panel9.Controls.Add(Me.Label35)
        Me.Panel9.Controls.Add(Me.Label32)
        Me.Panel9.Controls.Add(Me.btnConfigureDepartments)
        Me.Panel9.Controls.Add(Me.MagnoTextSeparator2)
        Me.Panel9.Controls.Add(Me.MagnoTextSeparator4)
        Me.Panel9.Controls.Add(Me.btnConfigureLocations)
        Me.Panel9.Controls.Add(Me.Label30)
        Me.Panel9.Controls.Add(Me.btnConfigureCategories)
        Me.Panel9.Controls.Add(Me.MagnoTextSeparator3)
        Me.Panel9.Controls.Add(Me.btnConfigureProductTypes)
        Me.Panel9.Controls.Add(Me.MagnoTextSeparator1)
        Me.Panel9.Controls.Add(Me.Label31)
        Me.Panel9.Controls.Add(Me.Label33)
        Me.Panel9.Controls.Add(Me.MagnoTextSeparator5)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 0)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(579, 398)
        Me.Panel9.TabIndex = 1
        '
        'btnAdvanced
        '
        Me.btnAdvanced.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdvanced.Location = New System.Drawing.Point(12, 326)
        Me.btnAdvanced.Name = "btnAdvanced"
        Me.btnAdvanced.Size = New System.Drawing.Size(115, 23)
        Me.btnAdvanced.TabIndex = 428
        Me.btnAdvanced.Text = "&Follow-up Settings"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(12, 290)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(310, 31)
        Me.Label2.TabIndex = 429
        Me.Label2.Tag = ""
        Me.Label2.Text = "To configure follow-up notification settings, click Follow-up Settings."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConfigureStatuses
        '
        Me.btnConfigureStatuses.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigureStatuses.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigureStatuses.Location = New System.Drawing.Point(457, 33)
        Me.btnConfigureStatuses.Name = "btnConfigureStatuses"
        Me.btnConfigureStatuses.Size = New System.Drawing.Size(102, 23)
        Me.btnConfigureStatuses.TabIndex = 47
        Me.btnConfigureStatuses.Text = "Statuses"
        '
        'Label35
        '
        Me.Label35.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label35.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label35.Location = New System.Drawing.Point(12, 247)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(427, 21)
        Me.Label35.TabIndex = 426
        Me.Label35.Tag = ""
        Me.Label35.Text = "To configure product types, click Product Types."
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label32
        '
        Me.Label32.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label32.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label32.Location = New System.Drawing.Point(12, 140)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(427, 21)
        Me.Label32.TabIndex = 420
        Me.Label32.Tag = ""
        Me.Label32.Text = "To configure departments, click Departments."
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConfigureDepartments
        '
        Me.btnConfigureDepartments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigureDepartments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigureDepartments.Location = New System.Drawing.Point(457, 139)
        Me.btnConfigureDepartments.Name = "btnConfigureDepartments"
        Me.btnConfigureDepartments.Size = New System.Drawing.Size(102, 23)
        Me.btnConfigureDepartments.TabIndex = 419
        Me.btnConfigureDepartments.Text = "Departments"
        '
        'MagnoTextSeparator2
        '
        Me.MagnoTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoTextSeparator2.CaptionText = "Work Order Categories"
        Me.MagnoTextSeparator2.CaptionWidth = 145
        Me.MagnoTextSeparator2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoTextSeparator2.Location = New System.Drawing.Point(12, 63)
        Me.MagnoTextSeparator2.Name = "MagnoTextSeparator2"
        Me.MagnoTextSeparator2.Size = New System.Drawing.Size(550, 19)
        Me.MagnoTextSeparator2.TabIndex = 418
        '
        'MagnoTextSeparator4
        '
        Me.MagnoTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoTextSeparator4.CaptionText = "Locations"
        Me.MagnoTextSeparator4.CaptionWidth = 70
        Me.MagnoTextSeparator4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoTextSeparator4.Location = New System.Drawing.Point(12, 169)
        Me.MagnoTextSeparator4.Name = "MagnoTextSeparator4"
        Me.MagnoTextSeparator4.Size = New System.Drawing.Size(550, 19)
        Me.MagnoTextSeparator4.TabIndex = 424
        '
        'btnConfigureLocations
        '
        Me.btnConfigureLocations.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigureLocations.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigureLocations.Location = New System.Drawing.Point(457, 192)
        Me.btnConfigureLocations.Name = "btnConfigureLocations"
        Me.btnConfigureLocations.Size = New System.Drawing.Size(102, 23)
        Me.btnConfigureLocations.TabIndex = 422
        Me.btnConfigureLocations.Text = "Locations"
        '
        'Label30
        '
        Me.Label30.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label30.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label30.Location = New System.Drawing.Point(12, 87)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(427, 21)
        Me.Label30.TabIndex = 417
        Me.Label30.Tag = ""
        Me.Label30.Text = "To configure work order categories, click Categories."
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnConfigureCategories
        '
        Me.btnConfigureCategories.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigureCategories.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigureCategories.Location = New System.Drawing.Point(457, 86)
        Me.btnConfigureCategories.Name = "btnConfigureCategories"
        Me.btnConfigureCategories.Size = New System.Drawing.Size(102, 23)
        Me.btnConfigureCategories.TabIndex = 416
        Me.btnConfigureCategories.Text = "Categories"
        '
        'MagnoTextSeparator3
        '
        Me.MagnoTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoTextSeparator3.CaptionText = "Departments"
        Me.MagnoTextSeparator3.CaptionWidth = 90
        Me.MagnoTextSeparator3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoTextSeparator3.Location = New System.Drawing.Point(12, 116)
        Me.MagnoTextSeparator3.Name = "MagnoTextSeparator3"
        Me.MagnoTextSeparator3.Size = New System.Drawing.Size(550, 19)
        Me.MagnoTextSeparator3.TabIndex = 421
        '
        'btnConfigureProductTypes
        '
        Me.btnConfigureProductTypes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigureProductTypes.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigureProductTypes.Location = New System.Drawing.Point(457, 246)
        Me.btnConfigureProductTypes.Name = "btnConfigureProductTypes"
        Me.btnConfigureProductTypes.Size = New System.Drawing.Size(102, 23)
        Me.btnConfigureProductTypes.TabIndex = 425
        Me.btnConfigureProductTypes.Text = "Product Types"
        '
        'MagnoTextSeparator1
        '
        Me.MagnoTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoTextSeparator1.CaptionText = "Work Order Statuses"
        Me.MagnoTextSeparator1.CaptionWidth = 130
        Me.MagnoTextSeparator1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoTextSeparator1.Location = New System.Drawing.Point(12, 10)
        Me.MagnoTextSeparator1.Name = "MagnoTextSeparator1"
        Me.MagnoTextSeparator1.Size = New System.Drawing.Size(550, 19)
        Me.MagnoTextSeparator1.TabIndex = 415
        '
        'Label31
        '
        Me.Label31.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label31.Location = New System.Drawing.Point(12, 34)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(427, 21)
        Me.Label31.TabIndex = 405
        Me.Label31.Tag = ""
        Me.Label31.Text = "To configure work order statuses, click Statuses."
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label33
        '
        Me.Label33.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label33.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label33.Location = New System.Drawing.Point(12, 193)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(427, 21)
        Me.Label33.TabIndex = 423
        Me.Label33.Tag = ""
        Me.Label33.Text = "To configure locations, click Locations."
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MagnoTextSeparator5
        '
        Me.MagnoTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MagnoTextSeparator5.CaptionText = "Product Types"
        Me.MagnoTextSeparator5.CaptionWidth = 95
        Me.MagnoTextSeparator5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoTextSeparator5.Location = New System.Drawing.Point(12, 223)
        Me.MagnoTextSeparator5.Name = "MagnoTextSeparator5"
        Me.MagnoTextSeparator5.Size = New System.Drawing.Size(550, 19)
        Me.MagnoTextSeparator5.TabIndex = 427
        '
        'DockControl10
        '
        Me.DockControl10.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl10.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl10.Closable = False
        Me.DockControl10.Collapsible = False
        Me.DockControl10.Controls.Add(Me.PictureBox2)
        Me.DockControl10.Controls.Add(Me.Label27)
        Me.DockControl10.Controls.Add(Me.txtIDAssets)
        Me.DockControl10.Controls.Add(Me.Label9)
        Me.DockControl10.Controls.Add(Me.txtIDKnowledgebase)
        Me.DockControl10.Controls.Add(Me.Label21)
        Me.DockControl10.Controls.Add(Me.txtIDWorkOrders)
        Me.DockControl10.Controls.Add(Me.Label26)
        Me.DockControl10.Controls.Add(Me.CtrlTextSeparator4)
        Me.DockControl10.Guid = New System.Guid("ef40e558-a329-484e-9986-c4417d15d4cb")
        Me.DockControl10.Location = New System.Drawing.Point(0, 25)
        Me.DockControl10.Name = "DockControl10"
        Me.DockControl10.Size = New System.Drawing.Size(581, 400)
        Me.DockControl10.TabImage = CType(resources.GetObject("DockControl10.TabImage"), System.Drawing.Image)
        Me.DockControl10.TabIndex = 4
        Me.DockControl10.Text = "Initial ID Numbers"
        '
        'PictureBox2
        '
        Me.PictureBox2.ErrorImage = CType(resources.GetObject("PictureBox2.ErrorImage"), System.Drawing.Image)
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 29)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(39, 38)
        Me.PictureBox2.TabIndex = 428
        Me.PictureBox2.TabStop = False
        '
        'Label27
        '
        Me.Label27.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(52, 33)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(513, 30)
        Me.Label27.TabIndex = 427
        Me.Label27.Text = "You may specify the starting point of identifiers assigned to system objects, suc" & _
            "h as work requests and assets. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDAssets
        '
        Me.txtIDAssets.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIDAssets.Location = New System.Drawing.Point(138, 103)
        Me.txtIDAssets.Name = "txtIDAssets"
        Me.txtIDAssets.Size = New System.Drawing.Size(206, 21)
        Me.txtIDAssets.TabIndex = 420
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(13, 133)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(113, 15)
        Me.Label9.TabIndex = 425
        Me.Label9.Text = "Knowledge base:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDKnowledgebase
        '
        Me.txtIDKnowledgebase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIDKnowledgebase.Location = New System.Drawing.Point(138, 133)
        Me.txtIDKnowledgebase.Name = "txtIDKnowledgebase"
        Me.txtIDKnowledgebase.Size = New System.Drawing.Size(206, 21)
        Me.txtIDKnowledgebase.TabIndex = 421
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Location = New System.Drawing.Point(13, 103)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(73, 15)
        Me.Label21.TabIndex = 424
        Me.Label21.Text = "Assets:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtIDWorkOrders
        '
        Me.txtIDWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIDWorkOrders.Location = New System.Drawing.Point(138, 73)
        Me.txtIDWorkOrders.Name = "txtIDWorkOrders"
        Me.txtIDWorkOrders.Size = New System.Drawing.Size(206, 21)
        Me.txtIDWorkOrders.TabIndex = 419
        '
        'Label26
        '
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label26.Location = New System.Drawing.Point(13, 73)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(73, 15)
        Me.Label26.TabIndex = 423
        Me.Label26.Text = "Work orders:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(14, 11)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator4.SeparatorText = "Identifier Configuration"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(430, 16)
        Me.CtrlTextSeparator4.TabIndex = 418
        '
        'DockControl12
        '
        Me.DockControl12.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl12.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl12.Closable = False
        Me.DockControl12.Collapsible = False
        Me.DockControl12.Controls.Add(Me.btnBrowseAttachments)
        Me.DockControl12.Controls.Add(Me.txtAttachmentsPath)
        Me.DockControl12.Controls.Add(Me.PictureBox9)
        Me.DockControl12.Controls.Add(Me.Label39)
        Me.DockControl12.Controls.Add(Me.Label40)
        Me.DockControl12.Controls.Add(Me.CtrlTextSeparator13)
        Me.DockControl12.Guid = New System.Guid("222677a7-c3d4-4052-8cd2-bd069c18ff03")
        Me.DockControl12.Location = New System.Drawing.Point(0, 25)
        Me.DockControl12.Name = "DockControl12"
        Me.DockControl12.Size = New System.Drawing.Size(581, 400)
        Me.DockControl12.TabImage = CType(resources.GetObject("DockControl12.TabImage"), System.Drawing.Image)
        Me.DockControl12.TabIndex = 5
        Me.DockControl12.TabText = "Attachments"
        Me.DockControl12.Text = "Attachment Management"
        '
        'btnBrowseAttachments
        '
        Me.btnBrowseAttachments.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseAttachments.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseAttachments.Location = New System.Drawing.Point(478, 126)
        Me.btnBrowseAttachments.Name = "btnBrowseAttachments"
        Me.btnBrowseAttachments.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowseAttachments.TabIndex = 435
        Me.btnBrowseAttachments.Text = "&Browse"
        '
        'txtAttachmentsPath
        '
        Me.txtAttachmentsPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAttachmentsPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttachmentsPath.Location = New System.Drawing.Point(132, 127)
        Me.txtAttachmentsPath.Name = "txtAttachmentsPath"
        Me.txtAttachmentsPath.ReadOnly = True
        Me.txtAttachmentsPath.Size = New System.Drawing.Size(336, 21)
        Me.txtAttachmentsPath.TabIndex = 434
        '
        'PictureBox9
        '
        Me.PictureBox9.ErrorImage = CType(resources.GetObject("PictureBox9.ErrorImage"), System.Drawing.Image)
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(12, 29)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(39, 38)
        Me.PictureBox9.TabIndex = 433
        Me.PictureBox9.TabStop = False
        '
        'Label39
        '
        Me.Label39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label39.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label39.Location = New System.Drawing.Point(52, 33)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(513, 80)
        Me.Label39.TabIndex = 432
        Me.Label39.Text = resources.GetString("Label39.Text")
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label40
        '
        Me.Label40.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label40.Location = New System.Drawing.Point(13, 130)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(113, 15)
        Me.Label40.TabIndex = 431
        Me.Label40.Text = "Attachments folder:"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CtrlTextSeparator13
        '
        Me.CtrlTextSeparator13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator13.Location = New System.Drawing.Point(14, 11)
        Me.CtrlTextSeparator13.Name = "CtrlTextSeparator13"
        Me.CtrlTextSeparator13.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator13.SeparatorText = "Identifier Configuration"
        Me.CtrlTextSeparator13.Size = New System.Drawing.Size(430, 16)
        Me.CtrlTextSeparator13.TabIndex = 429
        '
        'pnlTCPIpSettings
        '
        Me.pnlTCPIpSettings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTCPIpSettings.Controls.Add(Me.DockControl8)
        Me.pnlTCPIpSettings.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlTCPIpSettings.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlTCPIpSettings.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl8}, Me.DockControl8)})
        Me.pnlTCPIpSettings.Location = New System.Drawing.Point(5, 5)
        Me.pnlTCPIpSettings.Manager = Nothing
        Me.pnlTCPIpSettings.Name = "pnlTCPIpSettings"
        Me.pnlTCPIpSettings.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlTCPIpSettings.Sizable = False
        Me.pnlTCPIpSettings.Size = New System.Drawing.Size(581, 448)
        Me.pnlTCPIpSettings.TabIndex = 925
        '
        'DockControl8
        '
        Me.DockControl8.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl8.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl8.Closable = False
        Me.DockControl8.Collapsible = False
        Me.DockControl8.Controls.Add(Me.Panel10)
        Me.DockControl8.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl8.Location = New System.Drawing.Point(0, 25)
        Me.DockControl8.Name = "DockControl8"
        Me.DockControl8.Size = New System.Drawing.Size(581, 400)
        Me.DockControl8.TabImage = CType(resources.GetObject("DockControl8.TabImage"), System.Drawing.Image)
        Me.DockControl8.TabIndex = 1
        Me.DockControl8.Text = "TCP/IP Settings"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.Panel11)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(1, 1)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(579, 398)
        Me.Panel10.TabIndex = 2
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.btnTCPDefault)
        Me.Panel11.Controls.Add(Me.txtWebClient)
        Me.Panel11.Controls.Add(Me.Label12)
        Me.Panel11.Controls.Add(Me.txtDefaultPort)
        Me.Panel11.Controls.Add(Me.txtAuxPort)
        Me.Panel11.Controls.Add(Me.Label13)
        Me.Panel11.Controls.Add(Me.Label19)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(0, 0)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(579, 398)
        Me.Panel11.TabIndex = 1
        '
        'btnTCPDefault
        '
        Me.btnTCPDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTCPDefault.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTCPDefault.Location = New System.Drawing.Point(490, 113)
        Me.btnTCPDefault.Name = "btnTCPDefault"
        Me.btnTCPDefault.Size = New System.Drawing.Size(75, 23)
        Me.btnTCPDefault.TabIndex = 408
        Me.btnTCPDefault.Text = "&Default"
        '
        'txtWebClient
        '
        Me.txtWebClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtWebClient.Location = New System.Drawing.Point(262, 72)
        Me.txtWebClient.Name = "txtWebClient"
        Me.txtWebClient.Size = New System.Drawing.Size(303, 21)
        Me.txtWebClient.TabIndex = 407
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(12, 75)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(226, 15)
        Me.Label12.TabIndex = 406
        Me.Label12.Text = "Specify a Web Client server port:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDefaultPort
        '
        Me.txtDefaultPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultPort.Location = New System.Drawing.Point(262, 13)
        Me.txtDefaultPort.Name = "txtDefaultPort"
        Me.txtDefaultPort.Size = New System.Drawing.Size(303, 21)
        Me.txtDefaultPort.TabIndex = 405
        '
        'txtAuxPort
        '
        Me.txtAuxPort.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAuxPort.Location = New System.Drawing.Point(262, 43)
        Me.txtAuxPort.Name = "txtAuxPort"
        Me.txtAuxPort.Size = New System.Drawing.Size(303, 21)
        Me.txtAuxPort.TabIndex = 404
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(12, 46)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(226, 15)
        Me.Label13.TabIndex = 403
        Me.Label13.Text = "Specify an auxiliary TCP/IP connection port:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(12, 16)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(226, 15)
        Me.Label19.TabIndex = 402
        Me.Label19.Text = "Specify a default TCP/IP connection port:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlPlugins
        '
        Me.pnlPlugins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPlugins.Controls.Add(Me.DockControl9)
        Me.pnlPlugins.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPlugins.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlPlugins.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl9}, Me.DockControl9)})
        Me.pnlPlugins.Location = New System.Drawing.Point(5, 5)
        Me.pnlPlugins.Manager = Nothing
        Me.pnlPlugins.Name = "pnlPlugins"
        Me.pnlPlugins.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlPlugins.Sizable = False
        Me.pnlPlugins.Size = New System.Drawing.Size(581, 448)
        Me.pnlPlugins.TabIndex = 926
        '
        'DockControl9
        '
        Me.DockControl9.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl9.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl9.Closable = False
        Me.DockControl9.Collapsible = False
        Me.DockControl9.Controls.Add(Me.Panel12)
        Me.DockControl9.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl9.Location = New System.Drawing.Point(0, 25)
        Me.DockControl9.Name = "DockControl9"
        Me.DockControl9.Size = New System.Drawing.Size(581, 400)
        Me.DockControl9.TabImage = CType(resources.GetObject("DockControl9.TabImage"), System.Drawing.Image)
        Me.DockControl9.TabIndex = 1
        Me.DockControl9.Text = "Plugins"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.chkDontRemindPluginExpiry)
        Me.Panel12.Controls.Add(Me.pnlPluginsEnable)
        Me.Panel12.Controls.Add(Me.chkEnablePlugins)
        Me.Panel12.Controls.Add(Me.CtrlTextSeparator17)
        Me.Panel12.Controls.Add(Me.Label45)
        Me.Panel12.Controls.Add(Me.lblPluginsGetMore)
        Me.Panel12.Controls.Add(Me.PictureBox8)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(1, 1)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(579, 398)
        Me.Panel12.TabIndex = 2
        '
        'chkDontRemindPluginExpiry
        '
        Me.chkDontRemindPluginExpiry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDontRemindPluginExpiry.AutoSize = True
        Me.chkDontRemindPluginExpiry.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDontRemindPluginExpiry.Location = New System.Drawing.Point(150, 333)
        Me.chkDontRemindPluginExpiry.Name = "chkDontRemindPluginExpiry"
        Me.chkDontRemindPluginExpiry.Size = New System.Drawing.Size(240, 18)
        Me.chkDontRemindPluginExpiry.TabIndex = 419
        Me.chkDontRemindPluginExpiry.Text = "Don't remind me if plugin evaluation expires"
        Me.chkDontRemindPluginExpiry.UseVisualStyleBackColor = True
        '
        'pnlPluginsEnable
        '
        Me.pnlPluginsEnable.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlPluginsEnable.Controls.Add(Me.btnPluginRegister)
        Me.pnlPluginsEnable.Controls.Add(Me.btnPluginUpdates)
        Me.pnlPluginsEnable.Controls.Add(Me.lstPlugins)
        Me.pnlPluginsEnable.Controls.Add(Me.btnPluginConfigure)
        Me.pnlPluginsEnable.Controls.Add(Me.btnPluginEnable)
        Me.pnlPluginsEnable.Enabled = False
        Me.pnlPluginsEnable.Location = New System.Drawing.Point(8, 75)
        Me.pnlPluginsEnable.Name = "pnlPluginsEnable"
        Me.pnlPluginsEnable.Size = New System.Drawing.Size(564, 258)
        Me.pnlPluginsEnable.TabIndex = 418
        '
        'btnPluginRegister
        '
        Me.btnPluginRegister.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPluginRegister.Enabled = False
        Me.btnPluginRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPluginRegister.Location = New System.Drawing.Point(486, 134)
        Me.btnPluginRegister.Name = "btnPluginRegister"
        Me.btnPluginRegister.Size = New System.Drawing.Size(75, 23)
        Me.btnPluginRegister.TabIndex = 417
        Me.btnPluginRegister.Text = "Register"
        '
        'btnPluginUpdates
        '
        Me.btnPluginUpdates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPluginUpdates.Enabled = False
        Me.btnPluginUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPluginUpdates.Location = New System.Drawing.Point(486, 74)
        Me.btnPluginUpdates.Name = "btnPluginUpdates"
        Me.btnPluginUpdates.Size = New System.Drawing.Size(75, 23)
        Me.btnPluginUpdates.TabIndex = 416
        Me.btnPluginUpdates.Text = "Updates"
        '
        'lstPlugins
        '
        Me.lstPlugins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstPlugins.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colName, Me.colStatus, Me.colVersion})
        Me.lstPlugins.FullRowSelect = True
        Me.lstPlugins.HideSelection = False
        Me.lstPlugins.Location = New System.Drawing.Point(6, 9)
        Me.lstPlugins.Name = "lstPlugins"
        Me.lstPlugins.Size = New System.Drawing.Size(465, 236)
        Me.lstPlugins.SmallImageList = Me.imgList
        Me.lstPlugins.TabIndex = 415
        Me.lstPlugins.UseCompatibleStateImageBehavior = False
        Me.lstPlugins.View = System.Windows.Forms.View.Details
        '
        'colName
        '
        Me.colName.Text = "Name"
        Me.colName.Width = 280
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        Me.colStatus.Width = 55
        '
        'colVersion
        '
        Me.colVersion.Text = "Version"
        Me.colVersion.Width = 100
        '
        'btnPluginConfigure
        '
        Me.btnPluginConfigure.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPluginConfigure.Enabled = False
        Me.btnPluginConfigure.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPluginConfigure.Location = New System.Drawing.Point(486, 40)
        Me.btnPluginConfigure.Name = "btnPluginConfigure"
        Me.btnPluginConfigure.Size = New System.Drawing.Size(75, 23)
        Me.btnPluginConfigure.TabIndex = 412
        Me.btnPluginConfigure.Text = "Configure..."
        '
        'btnPluginEnable
        '
        Me.btnPluginEnable.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPluginEnable.Enabled = False
        Me.btnPluginEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPluginEnable.Location = New System.Drawing.Point(486, 8)
        Me.btnPluginEnable.Name = "btnPluginEnable"
        Me.btnPluginEnable.Size = New System.Drawing.Size(75, 23)
        Me.btnPluginEnable.TabIndex = 410
        Me.btnPluginEnable.Text = "&Enable"
        '
        'chkEnablePlugins
        '
        Me.chkEnablePlugins.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkEnablePlugins.AutoSize = True
        Me.chkEnablePlugins.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnablePlugins.Location = New System.Drawing.Point(14, 333)
        Me.chkEnablePlugins.Name = "chkEnablePlugins"
        Me.chkEnablePlugins.Size = New System.Drawing.Size(132, 18)
        Me.chkEnablePlugins.TabIndex = 417
        Me.chkEnablePlugins.Text = "Enable plugin system"
        Me.chkEnablePlugins.UseVisualStyleBackColor = True
        '
        'CtrlTextSeparator17
        '
        Me.CtrlTextSeparator17.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator17.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator17.Name = "CtrlTextSeparator17"
        Me.CtrlTextSeparator17.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator17.SeparatorText = "Plugins"
        Me.CtrlTextSeparator17.Size = New System.Drawing.Size(561, 16)
        Me.CtrlTextSeparator17.TabIndex = 401
        '
        'Label45
        '
        Me.Label45.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label45.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label45.Location = New System.Drawing.Point(56, 36)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(494, 39)
        Me.Label45.TabIndex = 402
        Me.Label45.Tag = ""
        Me.Label45.Text = "A plugin is a program that extends the capabilities of the DranoTro System.  You" & _
            " can enable, disable and manage plugins using this interface."
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPluginsGetMore
        '
        Me.lblPluginsGetMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPluginsGetMore.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.lblPluginsGetMore.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblPluginsGetMore.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPluginsGetMore.LinkText = "Get more plugins..."
        Me.lblPluginsGetMore.Location = New System.Drawing.Point(11, 358)
        Me.lblPluginsGetMore.Name = "lblPluginsGetMore"
        Me.lblPluginsGetMore.Size = New System.Drawing.Size(273, 34)
        Me.lblPluginsGetMore.TabIndex = 416
        '
        'PictureBox8
        '
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(12, 38)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox8.TabIndex = 403
        Me.PictureBox8.TabStop = False
        '
        'pnlServiceManagement
        '
        Me.pnlServiceManagement.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlServiceManagement.Controls.Add(Me.DockControl11)
        Me.pnlServiceManagement.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlServiceManagement.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlServiceManagement.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl11}, Me.DockControl11)})
        Me.pnlServiceManagement.Location = New System.Drawing.Point(5, 5)
        Me.pnlServiceManagement.Manager = Nothing
        Me.pnlServiceManagement.Name = "pnlServiceManagement"
        Me.pnlServiceManagement.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlServiceManagement.Sizable = False
        Me.pnlServiceManagement.Size = New System.Drawing.Size(581, 448)
        Me.pnlServiceManagement.TabIndex = 927
        '
        'DockControl11
        '
        Me.DockControl11.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl11.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl11.Closable = False
        Me.DockControl11.Collapsible = False
        Me.DockControl11.Controls.Add(Me.Panel13)
        Me.DockControl11.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl11.Location = New System.Drawing.Point(0, 25)
        Me.DockControl11.Name = "DockControl11"
        Me.DockControl11.Size = New System.Drawing.Size(581, 400)
        Me.DockControl11.TabImage = CType(resources.GetObject("DockControl11.TabImage"), System.Drawing.Image)
        Me.DockControl11.TabIndex = 1
        Me.DockControl11.Text = "Service Management Console"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.Panel14)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(1, 1)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(579, 398)
        Me.Panel13.TabIndex = 2
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.PictureBox6)
        Me.Panel14.Controls.Add(Me.Label20)
        Me.Panel14.Controls.Add(Me.btnBrowse)
        Me.Panel14.Controls.Add(Me.txtApplicationPath)
        Me.Panel14.Controls.Add(Me.Label28)
        Me.Panel14.Controls.Add(Me.CtrlTextSeparator7)
        Me.Panel14.Controls.Add(Me.pnlStartStop)
        Me.Panel14.Controls.Add(Me.btnUninstall)
        Me.Panel14.Controls.Add(Me.btnInstall)
        Me.Panel14.Controls.Add(Me.Label36)
        Me.Panel14.Controls.Add(Me.CtrlTextSeparator8)
        Me.Panel14.Controls.Add(Me.CtrlTextSeparator12)
        Me.Panel14.Controls.Add(Me.Label38)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(0, 0)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(579, 398)
        Me.Panel14.TabIndex = 1
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.Image = My.Resources.Resources.warning1
        Me.PictureBox6.Location = New System.Drawing.Point(22, 347)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(24, 28)
        Me.PictureBox6.TabIndex = 51
        Me.PictureBox6.TabStop = False
        '
        'Label20
        '
        Me.Label20.Enabled = False
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Location = New System.Drawing.Point(9, 284)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 21)
        Me.Label20.TabIndex = 49
        Me.Label20.Text = "Path:"
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.Enabled = False
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(487, 279)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 48
        Me.btnBrowse.Text = "&Select"
        '
        'txtApplicationPath
        '
        Me.txtApplicationPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtApplicationPath.Enabled = False
        Me.txtApplicationPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtApplicationPath.Location = New System.Drawing.Point(95, 281)
        Me.txtApplicationPath.Name = "txtApplicationPath"
        Me.txtApplicationPath.ReadOnly = True
        Me.txtApplicationPath.Size = New System.Drawing.Size(386, 21)
        Me.txtApplicationPath.TabIndex = 47
        '
        'Label28
        '
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label28.Location = New System.Drawing.Point(9, 255)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(483, 47)
        Me.Label28.TabIndex = 46
        Me.Label28.Text = "DranoTro Server application file.  It is not recommended that this field be modi" & _
            "fied."
        '
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(8, 236)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator7.SeparatorText = "Advanced"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(554, 16)
        Me.CtrlTextSeparator7.TabIndex = 45
        '
        'pnlStartStop
        '
        Me.pnlStartStop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStartStop.Controls.Add(Me.btnStop)
        Me.pnlStartStop.Controls.Add(Me.btnStart)
        Me.pnlStartStop.Controls.Add(Me.lblStatus)
        Me.pnlStartStop.Enabled = False
        Me.pnlStartStop.Location = New System.Drawing.Point(0, 149)
        Me.pnlStartStop.Name = "pnlStartStop"
        Me.pnlStartStop.Size = New System.Drawing.Size(581, 68)
        Me.pnlStartStop.TabIndex = 44
        '
        'btnStop
        '
        Me.btnStop.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStop.Location = New System.Drawing.Point(442, 13)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(120, 23)
        Me.btnStop.TabIndex = 31
        Me.btnStop.Text = "&Stop"
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnStart.Location = New System.Drawing.Point(316, 13)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(120, 23)
        Me.btnStart.TabIndex = 30
        Me.btnStart.Text = "&Start"
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Location = New System.Drawing.Point(8, 5)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(483, 21)
        Me.lblStatus.TabIndex = 12
        '
        'btnUninstall
        '
        Me.btnUninstall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUninstall.Enabled = False
        Me.btnUninstall.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUninstall.Location = New System.Drawing.Point(442, 76)
        Me.btnUninstall.Name = "btnUninstall"
        Me.btnUninstall.Size = New System.Drawing.Size(120, 23)
        Me.btnUninstall.TabIndex = 43
        Me.btnUninstall.Text = "&Uninstall"
        '
        'btnInstall
        '
        Me.btnInstall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInstall.Enabled = False
        Me.btnInstall.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnInstall.Location = New System.Drawing.Point(316, 76)
        Me.btnInstall.Name = "btnInstall"
        Me.btnInstall.Size = New System.Drawing.Size(120, 23)
        Me.btnInstall.TabIndex = 42
        Me.btnInstall.Text = "&Install"
        '
        'Label36
        '
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label36.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label36.Location = New System.Drawing.Point(9, 31)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(553, 32)
        Me.Label36.TabIndex = 41
        Me.Label36.Text = "Running the DranoTro Server as a Windows service enables the server to operate a" & _
            "s a background process and does not require a Windows session to be logged in."
        '
        'CtrlTextSeparator8
        '
        Me.CtrlTextSeparator8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator8.Location = New System.Drawing.Point(8, 129)
        Me.CtrlTextSeparator8.Name = "CtrlTextSeparator8"
        Me.CtrlTextSeparator8.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator8.SeparatorText = "Start/Stop"
        Me.CtrlTextSeparator8.Size = New System.Drawing.Size(574, 16)
        Me.CtrlTextSeparator8.TabIndex = 40
        '
        'CtrlTextSeparator12
        '
        Me.CtrlTextSeparator12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator12.Location = New System.Drawing.Point(8, 12)
        Me.CtrlTextSeparator12.Name = "CtrlTextSeparator12"
        Me.CtrlTextSeparator12.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator12.SeparatorText = "Install/Uninstall"
        Me.CtrlTextSeparator12.Size = New System.Drawing.Size(574, 16)
        Me.CtrlTextSeparator12.TabIndex = 39
        '
        'Label38
        '
        Me.Label38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label38.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label38.Location = New System.Drawing.Point(56, 347)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(506, 39)
        Me.Label38.TabIndex = 50
        Me.Label38.Text = "Please open the Service Management Console to configure these settings.  This can" & _
            " be found in the Start menu under DranoTro Server Tools."
        '
        'timerStat
        '
        Me.timerStat.Enabled = True
        Me.timerStat.Interval = 10000
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.ImageItem1)
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = CType(resources.GetObject("ImageItem1.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem1.ItemImage = CType(resources.GetObject("ImageItem1.ItemImage"), System.Drawing.Image)
        Me.ImageItem1.ItemUseAlternative = True
        '
        'MagnoRenderer1
        '
        Me.MagnoRenderer1.CurrentDockContainer = Me.pnlAutomation
        Me.MagnoRenderer1.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer2
        '
        Me.MagnoRenderer2.CurrentDockContainer = Me.pnlBackup
        Me.MagnoRenderer2.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer3
        '
        Me.MagnoRenderer3.CurrentDockContainer = Me.pnlDatabaseConfig
        Me.MagnoRenderer3.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer4
        '
        Me.MagnoRenderer4.CurrentDockContainer = Me.pnlDatabaseViewer
        Me.MagnoRenderer4.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'pnlDatabaseViewer
        '
        Me.pnlDatabaseViewer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDatabaseViewer.Controls.Add(Me.DockControl13)
        Me.pnlDatabaseViewer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDatabaseViewer.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.pnlDatabaseViewer.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(581, 448, New TD.SandDock.DockControl() {Me.DockControl13}, Me.DockControl13)})
        Me.pnlDatabaseViewer.Location = New System.Drawing.Point(5, 5)
        Me.pnlDatabaseViewer.Manager = Nothing
        Me.pnlDatabaseViewer.Name = "pnlDatabaseViewer"
        Me.pnlDatabaseViewer.Renderer = New MagnoRenderer.CustomRenderer
        Me.pnlDatabaseViewer.Sizable = False
        Me.pnlDatabaseViewer.Size = New System.Drawing.Size(581, 448)
        Me.pnlDatabaseViewer.TabIndex = 930
        '
        'DockControl13
        '
        Me.DockControl13.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.DockControl13.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.DockControl13.Closable = False
        Me.DockControl13.Collapsible = False
        Me.DockControl13.Controls.Add(Me.Panel15)
        Me.DockControl13.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.DockControl13.Location = New System.Drawing.Point(0, 25)
        Me.DockControl13.Name = "DockControl13"
        Me.DockControl13.Size = New System.Drawing.Size(581, 400)
        Me.DockControl13.TabImage = CType(resources.GetObject("DockControl13.TabImage"), System.Drawing.Image)
        Me.DockControl13.TabIndex = 1
        Me.DockControl13.Text = "Database Viewer"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.Panel16)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(1, 1)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(579, 398)
        Me.Panel15.TabIndex = 2
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.DataExplorer)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(0, 0)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(579, 398)
        Me.Panel16.TabIndex = 1
        '
        'DataExplorer
        '
        Me.DataExplorer.BackColor = System.Drawing.Color.Transparent
        Me.DataExplorer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataExplorer.Location = New System.Drawing.Point(0, 0)
        Me.DataExplorer.Name = "DataExplorer"
        Me.DataExplorer.Size = New System.Drawing.Size(579, 398)
        Me.DataExplorer.TabIndex = 0
        '
        'MagnoRenderer5
        '
        Me.MagnoRenderer5.CurrentDockContainer = Me.pnlEmailNotifications
        Me.MagnoRenderer5.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer6
        '
        Me.MagnoRenderer6.CurrentDockContainer = Me.pnlGeneral
        Me.MagnoRenderer6.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer7
        '
        Me.MagnoRenderer7.CurrentDockContainer = Me.pnlPlugins
        Me.MagnoRenderer7.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer8
        '
        Me.MagnoRenderer8.CurrentDockContainer = Me.pnlPlugins
        Me.MagnoRenderer8.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'SettingsWebClientControl
        '
        Me.SettingsWebClientControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SettingsWebClientControl.CurrentParentControl = Nothing
        Me.SettingsWebClientControl.Location = New System.Drawing.Point(5, 5)
        Me.SettingsWebClientControl.Name = "SettingsWebClientControl"
        Me.SettingsWebClientControl.Size = New System.Drawing.Size(581, 448)
        Me.SettingsWebClientControl.TabIndex = 929
        '
        'MagnoRenderer9
        '
        Me.MagnoRenderer9.CurrentDockContainer = Me.pnlServiceManagement
        Me.MagnoRenderer9.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer10
        '
        Me.MagnoRenderer10.CurrentDockContainer = Me.pnlTCPIpSettings
        Me.MagnoRenderer10.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer11
        '
        Me.MagnoRenderer11.CurrentDockContainer = Me.pnlUserDefinedFields
        Me.MagnoRenderer11.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoRenderer12
        '
        Me.MagnoRenderer12.CurrentDockContainer = Me.pnlDatabaseViewer
        Me.MagnoRenderer12.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'ctrlSettings
        '
        Me.Controls.Add(Me.pnlDatabaseViewer)
        Me.Controls.Add(Me.pnlDatabaseConfig)
        Me.Controls.Add(Me.pnlBackup)
        Me.Controls.Add(Me.SettingsWebClientControl)
        Me.Controls.Add(Me.pnlEmailNotifications)
        Me.Controls.Add(Me.pnlUserDefinedFields)
        Me.Controls.Add(Me.pnlAutomation)
        Me.Controls.Add(Me.pnlPlugins)
        Me.Controls.Add(Me.pnlTCPIpSettings)
        Me.Controls.Add(Me.pnlGeneral)
        Me.Controls.Add(Me.pnlServiceManagement)
        Me.Name = "ctrlSettings"
        Me.Padding = New System.Windows.Forms.Padding(5)
        Me.Size = New System.Drawing.Size(591, 458)
        Me.pnlBackup.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAutoBackup.ResumeLayout(False)
        Me.pnlAutoBackup.PerformLayout()
        Me.pnlDatabaseConfig.ResumeLayout(False)
        Me.DockControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.pnlEmailNotifications.ResumeLayout(False)
        Me.DockControl2.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.pnlUserDefinedFields.ResumeLayout(False)
        Me.DockControl3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAutomation.ResumeLayout(False)
        Me.DockControl4.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.pnlAutomationTip.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGeneral.ResumeLayout(False)
        Me.DockControl6.ResumeLayout(False)
        Me.DockControl6.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockControl7.ResumeLayout(False)
        Me.DockControl7.PerformLayout()
        Me.DockControl5.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.DockControl10.ResumeLayout(False)
        Me.DockControl10.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockControl12.ResumeLayout(False)
        Me.DockControl12.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlTCPIpSettings.ResumeLayout(False)
        Me.DockControl8.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.pnlPlugins.ResumeLayout(False)
        Me.DockControl9.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.pnlPluginsEnable.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlServiceManagement.ResumeLayout(False)
        Me.DockControl11.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStartStop.ResumeLayout(False)
        Me.pnlDatabaseViewer.ResumeLayout(False)
        Me.DockControl13.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
