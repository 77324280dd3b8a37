Imports FendeTix.Components
Imports System.ComponentModel

Partial Class frmImport
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImport))
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.DraderelPanel6 = New FendeTix.DraderelPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.pnlImportType = New FendeTix.DraderelPanel
        Me.lblWorkOrderArchiveInfo = New System.Windows.Forms.Label
        Me.chkWorkOrderArchive = New System.Windows.Forms.RadioButton
        Me.lblDomainControllerDescription = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkImportDomainController = New System.Windows.Forms.RadioButton
        Me.chkImportDatabase = New System.Windows.Forms.RadioButton
        Me.chkImportCSV = New System.Windows.Forms.RadioButton
        Me.Label5 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel11 = New FendeTix.DraderelPanel
        Me.DraderelPanel12 = New FendeTix.DraderelPanel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.pnlImportPath = New FendeTix.DraderelPanel
        Me.btnBrowse = New FendeTix.DraderelButton
        Me.txtPath = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel13 = New FendeTix.DraderelPanel
        Me.DraderelPanel14 = New FendeTix.DraderelPanel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.pnlImportExport = New FendeTix.DraderelPanel
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.DraderelPanel5 = New FendeTix.DraderelPanel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.lstImportOptions = New FendeTix.MagnoListBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlImportFolder = New FendeTix.DraderelPanel
        Me.pnlHide = New System.Windows.Forms.Panel
        Me.DraderelProgressCool1 = New FendeTix.DraderelProgressCool
        Me.lstFolders = New FendeTix.TreeViewThemed
        Me.imgList16 = New System.Windows.Forms.ImageList(Me.components)
        Me.Label21 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator10 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel18 = New FendeTix.DraderelPanel
        Me.DraderelPanel19 = New FendeTix.DraderelPanel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.pnlImportCancelled = New FendeTix.DraderelPanel
        Me.PictureBox12 = New System.Windows.Forms.PictureBox
        Me.DraderelLabel3 = New FendeTix.DraderelLabel
        Me.DraderelPanel24 = New FendeTix.DraderelPanel
        Me.DraderelPanel25 = New FendeTix.DraderelPanel
        Me.PictureBox13 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator12 = New FendeTix.ctrlTextSeparator
        Me.pnlFinish = New FendeTix.DraderelPanel
        Me.lblImportSummary = New FendeTix.DraderelLabel
        Me.lstErrors = New FendeTix.MagnoListBox
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.DraderelLabel1 = New FendeTix.DraderelLabel
        Me.DraderelPanel20 = New FendeTix.DraderelPanel
        Me.DraderelPanel21 = New FendeTix.DraderelPanel
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator11 = New FendeTix.ctrlTextSeparator
        Me.pnlImport = New FendeTix.DraderelPanel
        Me.progImport = New System.Windows.Forms.ProgressBar
        Me.lblImportStat = New FendeTix.DraderelLabel
        Me.DraderelPanel22 = New FendeTix.DraderelPanel
        Me.DraderelPanel23 = New FendeTix.DraderelPanel
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator9 = New FendeTix.ctrlTextSeparator
        Me.pnlDomainControllerSettings = New FendeTix.DraderelPanel
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.btnAdAdvancedSettings = New System.Windows.Forms.Button
        Me.CtrlTextSeparator8 = New FendeTix.ctrlTextSeparator
        Me.btnAdTestConnection = New System.Windows.Forms.Button
        Me.CtrlTextSeparator7 = New FendeTix.ctrlTextSeparator
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.txtAdPassword = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.txtAdUserName = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel16 = New FendeTix.DraderelPanel
        Me.DraderelPanel17 = New FendeTix.DraderelPanel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.txtAdServer = New System.Windows.Forms.TextBox
        Me.pnlFieldMapping = New FendeTix.DraderelPanel
        Me.DraderelPanel8 = New FendeTix.DraderelPanel
        Me.DraderelPanel9 = New FendeTix.DraderelPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnCSVDBSettings = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnClearMap = New System.Windows.Forms.Button
        Me.lstDestination = New FendeTix.ListViewDoubleBuffered
        Me.colField = New System.Windows.Forms.ColumnHeader
        Me.colValue = New System.Windows.Forms.ColumnHeader
        Me.lstSourceFields = New FendeTix.ListViewDoubleBuffered
        Me.colSourceValue = New System.Windows.Forms.ColumnHeader
        Me.pnlImportTable = New FendeTix.DraderelPanel
        Me.Label15 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel10 = New FendeTix.DraderelPanel
        Me.DraderelPanel15 = New FendeTix.DraderelPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.lstTables = New FendeTix.ListViewDoubleBuffered
        Me.imgContainer = New FendeTix.Components.ImageContainer
        Me.imgTable = New FendeTix.Components.ImageItem
        Me.imgUser = New FendeTix.Components.ImageItem
        Me.imgWorkOrderHigh = New FendeTix.Components.ImageItem
        Me.imgWorkOrderMedium = New FendeTix.Components.ImageItem
        Me.imgWorkOrderLow = New FendeTix.Components.ImageItem
        Me.imgFolder = New FendeTix.Components.ImageItem
        Me.DraderelPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel2.SuspendLayout()
        Me.pnlImportType.SuspendLayout()
        Me.DraderelPanel11.SuspendLayout()
        Me.DraderelPanel12.SuspendLayout()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImportPath.SuspendLayout()
        Me.DraderelPanel13.SuspendLayout()
        Me.DraderelPanel14.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImportExport.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.DraderelPanel5.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.pnlImportFolder.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.DraderelPanel18.SuspendLayout()
        Me.DraderelPanel19.SuspendLayout()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImportCancelled.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel24.SuspendLayout()
        Me.DraderelPanel25.SuspendLayout()
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFinish.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel20.SuspendLayout()
        Me.DraderelPanel21.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImport.SuspendLayout()
        Me.DraderelPanel22.SuspendLayout()
        Me.DraderelPanel23.SuspendLayout()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDomainControllerSettings.SuspendLayout()
        Me.DraderelPanel16.SuspendLayout()
        Me.DraderelPanel17.SuspendLayout()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFieldMapping.SuspendLayout()
        Me.DraderelPanel8.SuspendLayout()
        Me.DraderelPanel9.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.pnlImportTable.SuspendLayout()
        Me.DraderelPanel10.SuspendLayout()
        Me.DraderelPanel15.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel1.Controls.Add(Me.Label1)
        Me.DraderelPanel1.Controls.Add(Me.Label2)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.TopPanel
        Me.DraderelPanel1.PanelEnableGlass = True
        Me.DraderelPanel1.PanelRedrawLabels = True
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(592, 52)
        Me.DraderelPanel1.TabIndex = 0
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 51)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelColorMode = FendeTix.TheDraderelPanelColor.DarkBorder2
        Me.DraderelPanel6.PanelEnableGlass = False
        Me.DraderelPanel6.PanelRedrawLabels = False
        Me.DraderelPanel6.PanelUseGradient = False
        Me.DraderelPanel6.Size = New System.Drawing.Size(592, 1)
        Me.DraderelPanel6.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(52, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(452, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Import Utility"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(52, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(452, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Import work orders, users, assets, companies, or knowledge base articles."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(10, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel3)
        Me.DraderelPanel2.Controls.Add(Me.btnCancel)
        Me.DraderelPanel2.Controls.Add(Me.btnBack)
        Me.DraderelPanel2.Controls.Add(Me.btnNext)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 398)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(592, 50)
        Me.DraderelPanel2.TabIndex = 1
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel3.PanelEnableGlass = False
        Me.DraderelPanel3.PanelRedrawLabels = False
        Me.DraderelPanel3.PanelUseGradient = False
        Me.DraderelPanel3.Size = New System.Drawing.Size(592, 1)
        Me.DraderelPanel3.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(505, 13)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Close"
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(328, 13)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 1
        Me.btnBack.Text = "&Back"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(408, 13)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "&Next"
        '
        'pnlImportType
        '
        Me.pnlImportType.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportType.Controls.Add(Me.lblWorkOrderArchiveInfo)
        Me.pnlImportType.Controls.Add(Me.chkWorkOrderArchive)
        Me.pnlImportType.Controls.Add(Me.lblDomainControllerDescription)
        Me.pnlImportType.Controls.Add(Me.Label7)
        Me.pnlImportType.Controls.Add(Me.Label6)
        Me.pnlImportType.Controls.Add(Me.chkImportDomainController)
        Me.pnlImportType.Controls.Add(Me.chkImportDatabase)
        Me.pnlImportType.Controls.Add(Me.chkImportCSV)
        Me.pnlImportType.Controls.Add(Me.Label5)
        Me.pnlImportType.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlImportType.Controls.Add(Me.DraderelPanel11)
        Me.pnlImportType.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportType.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportType.Name = "pnlImportType"
        Me.pnlImportType.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImportType.PanelEnableGlass = False
        Me.pnlImportType.PanelRedrawLabels = False
        Me.pnlImportType.PanelUseGradient = False
        Me.pnlImportType.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportType.TabIndex = 11
        '
        'lblWorkOrderArchiveInfo
        '
        Me.lblWorkOrderArchiveInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWorkOrderArchiveInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWorkOrderArchiveInfo.Location = New System.Drawing.Point(129, 235)
        Me.lblWorkOrderArchiveInfo.Name = "lblWorkOrderArchiveInfo"
        Me.lblWorkOrderArchiveInfo.Size = New System.Drawing.Size(451, 26)
        Me.lblWorkOrderArchiveInfo.TabIndex = 18
        Me.lblWorkOrderArchiveInfo.Text = "Select this option to import from a work order archive."
        '
        'chkWorkOrderArchive
        '
        Me.chkWorkOrderArchive.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkWorkOrderArchive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderArchive.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkWorkOrderArchive.Location = New System.Drawing.Point(111, 212)
        Me.chkWorkOrderArchive.Name = "chkWorkOrderArchive"
        Me.chkWorkOrderArchive.Size = New System.Drawing.Size(469, 24)
        Me.chkWorkOrderArchive.TabIndex = 17
        Me.chkWorkOrderArchive.Text = "Import from work order archive"
        '
        'lblDomainControllerDescription
        '
        Me.lblDomainControllerDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDomainControllerDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDomainControllerDescription.Location = New System.Drawing.Point(129, 186)
        Me.lblDomainControllerDescription.Name = "lblDomainControllerDescription"
        Me.lblDomainControllerDescription.Size = New System.Drawing.Size(451, 20)
        Me.lblDomainControllerDescription.TabIndex = 16
        Me.lblDomainControllerDescription.Text = "Select this option to import users from your domain controller."
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(129, 137)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(451, 20)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Select this option to import items from an Access database."
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(129, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(451, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Select this option to import items from a comma separated value file (CSV)."
        '
        'chkImportDomainController
        '
        Me.chkImportDomainController.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImportDomainController.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkImportDomainController.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportDomainController.Location = New System.Drawing.Point(111, 163)
        Me.chkImportDomainController.Name = "chkImportDomainController"
        Me.chkImportDomainController.Size = New System.Drawing.Size(469, 24)
        Me.chkImportDomainController.TabIndex = 13
        Me.chkImportDomainController.Text = "Import from domain controller (Active Directory)"
        '
        'chkImportDatabase
        '
        Me.chkImportDatabase.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImportDatabase.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkImportDatabase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportDatabase.Location = New System.Drawing.Point(111, 114)
        Me.chkImportDatabase.Name = "chkImportDatabase"
        Me.chkImportDatabase.Size = New System.Drawing.Size(469, 24)
        Me.chkImportDatabase.TabIndex = 12
        Me.chkImportDatabase.Text = "Import from database"
        '
        'chkImportCSV
        '
        Me.chkImportCSV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkImportCSV.Checked = True
        Me.chkImportCSV.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkImportCSV.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkImportCSV.Location = New System.Drawing.Point(111, 65)
        Me.chkImportCSV.Name = "chkImportCSV"
        Me.chkImportCSV.Size = New System.Drawing.Size(469, 24)
        Me.chkImportCSV.TabIndex = 11
        Me.chkImportCSV.TabStop = True
        Me.chkImportCSV.Text = "Import from CSV file"
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(111, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(469, 23)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Select the data source to import from, and then click Next."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Import Data Source"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator3.TabIndex = 9
        '
        'DraderelPanel11
        '
        Me.DraderelPanel11.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel11.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel11.Controls.Add(Me.DraderelPanel12)
        Me.DraderelPanel11.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel11.Name = "DraderelPanel11"
        Me.DraderelPanel11.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel11.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel11.PanelEnableGlass = False
        Me.DraderelPanel11.PanelRedrawLabels = False
        Me.DraderelPanel11.PanelUseGradient = False
        Me.DraderelPanel11.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel11.TabIndex = 4
        '
        'DraderelPanel12
        '
        Me.DraderelPanel12.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel12.Controls.Add(Me.PictureBox6)
        Me.DraderelPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel12.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel12.Name = "DraderelPanel12"
        Me.DraderelPanel12.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel12.PanelEnableGlass = False
        Me.DraderelPanel12.PanelRedrawLabels = False
        Me.DraderelPanel12.PanelUseGradient = False
        Me.DraderelPanel12.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel12.TabIndex = 0
        '
        'PictureBox6
        '
        Me.PictureBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox6.Enabled = False
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox6.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox6.TabIndex = 1
        Me.PictureBox6.TabStop = False
        '
        'pnlImportPath
        '
        Me.pnlImportPath.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportPath.Controls.Add(Me.btnBrowse)
        Me.pnlImportPath.Controls.Add(Me.txtPath)
        Me.pnlImportPath.Controls.Add(Me.Label11)
        Me.pnlImportPath.Controls.Add(Me.Label12)
        Me.pnlImportPath.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlImportPath.Controls.Add(Me.DraderelPanel13)
        Me.pnlImportPath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportPath.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportPath.Name = "pnlImportPath"
        Me.pnlImportPath.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImportPath.PanelEnableGlass = False
        Me.pnlImportPath.PanelRedrawLabels = False
        Me.pnlImportPath.PanelUseGradient = False
        Me.pnlImportPath.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportPath.TabIndex = 10
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.ButtonImage = CType(resources.GetObject("btnBrowse.ButtonImage"), System.Drawing.Image)
        Me.btnBrowse.DropDown = False
        Me.btnBrowse.DropDownContextMenu = Nothing
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(503, 66)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 17
        Me.btnBrowse.Text = "&Browse..."
        '
        'txtPath
        '
        Me.txtPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPath.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPath.Location = New System.Drawing.Point(178, 67)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.ReadOnly = True
        Me.txtPath.Size = New System.Drawing.Size(320, 21)
        Me.txtPath.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(111, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(64, 15)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "File Path:"
        '
        'Label12
        '
        Me.Label12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(111, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(469, 23)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "Specify the file path to the data source."
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Import File"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator4.TabIndex = 9
        '
        'DraderelPanel13
        '
        Me.DraderelPanel13.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel13.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel13.Controls.Add(Me.DraderelPanel14)
        Me.DraderelPanel13.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel13.Name = "DraderelPanel13"
        Me.DraderelPanel13.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel13.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel13.PanelEnableGlass = False
        Me.DraderelPanel13.PanelRedrawLabels = False
        Me.DraderelPanel13.PanelUseGradient = False
        Me.DraderelPanel13.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel13.TabIndex = 4
        '
        'DraderelPanel14
        '
        Me.DraderelPanel14.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel14.Controls.Add(Me.PictureBox4)
        Me.DraderelPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel14.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel14.Name = "DraderelPanel14"
        Me.DraderelPanel14.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel14.PanelEnableGlass = False
        Me.DraderelPanel14.PanelRedrawLabels = False
        Me.DraderelPanel14.PanelUseGradient = False
        Me.DraderelPanel14.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel14.TabIndex = 0
        '
        'PictureBox4
        '
        Me.PictureBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox4.TabIndex = 1
        Me.PictureBox4.TabStop = False
        '
        'pnlImportExport
        '
        Me.pnlImportExport.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportExport.Controls.Add(Me.DraderelPanel4)
        Me.pnlImportExport.Controls.Add(Me.lstImportOptions)
        Me.pnlImportExport.Controls.Add(Me.Label3)
        Me.pnlImportExport.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlImportExport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportExport.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportExport.Name = "pnlImportExport"
        Me.pnlImportExport.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImportExport.PanelEnableGlass = False
        Me.pnlImportExport.PanelRedrawLabels = False
        Me.pnlImportExport.PanelUseGradient = False
        Me.pnlImportExport.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportExport.TabIndex = 9
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel5)
        Me.DraderelPanel4.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel4.TabIndex = 4
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel5.Controls.Add(Me.PictureBox5)
        Me.DraderelPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel5.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel5.PanelEnableGlass = False
        Me.DraderelPanel5.PanelRedrawLabels = False
        Me.DraderelPanel5.PanelUseGradient = False
        Me.DraderelPanel5.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel5.TabIndex = 0
        '
        'PictureBox5
        '
        Me.PictureBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox5.Enabled = False
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox5.TabIndex = 1
        Me.PictureBox5.TabStop = False
        '
        'lstImportOptions
        '
        Me.lstImportOptions.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstImportOptions.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstImportOptions.Image = CType(resources.GetObject("lstImportOptions.Image"), System.Drawing.Image)
        Me.lstImportOptions.Items.AddRange(New Object() {"Import work orders|Select this option to import work orders from a CSV file or datab" & _
                    "ase.", "Import users|Select this option to import users from a domain controller, CSV file, or " & _
                    "database.", "Import companies|Select this option to import companies from a CSV file or database.", "Import assets|Select this option to import assets from a CSV file or database.", "Import knowledge base articles|Select this option to import knowledge base articles" & _
                    " from a CSV file or database."})
        Me.lstImportOptions.ListBoxType = FendeTix.DraderelListBoxType.Standard
        Me.lstImportOptions.Location = New System.Drawing.Point(111, 59)
        Me.lstImportOptions.Name = "lstImportOptions"
        Me.lstImportOptions.Size = New System.Drawing.Size(471, 278)
        Me.lstImportOptions.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(111, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(469, 23)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Select the object type which you would like to import, and then click Next."
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Import Object Type"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator1.TabIndex = 9
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.pnlImportFolder)
        Me.Panel1.Controls.Add(Me.pnlImportPath)
        Me.Panel1.Controls.Add(Me.pnlImportExport)
        Me.Panel1.Controls.Add(Me.pnlImportCancelled)
        Me.Panel1.Controls.Add(Me.pnlFinish)
        Me.Panel1.Controls.Add(Me.pnlImport)
        Me.Panel1.Controls.Add(Me.pnlDomainControllerSettings)
        Me.Panel1.Controls.Add(Me.pnlImportType)
        Me.Panel1.Controls.Add(Me.pnlFieldMapping)
        Me.Panel1.Controls.Add(Me.pnlImportTable)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(592, 346)
        Me.Panel1.TabIndex = 12
        '
        'pnlImportFolder
        '
        Me.pnlImportFolder.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportFolder.Controls.Add(Me.pnlHide)
        Me.pnlImportFolder.Controls.Add(Me.lstFolders)
        Me.pnlImportFolder.Controls.Add(Me.Label21)
        Me.pnlImportFolder.Controls.Add(Me.CtrlTextSeparator10)
        Me.pnlImportFolder.Controls.Add(Me.DraderelPanel18)
        Me.pnlImportFolder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportFolder.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportFolder.Name = "pnlImportFolder"
        Me.pnlImportFolder.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImportFolder.PanelEnableGlass = False
        Me.pnlImportFolder.PanelRedrawLabels = False
        Me.pnlImportFolder.PanelUseGradient = False
        Me.pnlImportFolder.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportFolder.TabIndex = 18
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHide.Controls.Add(Me.DraderelProgressCool1)
        Me.pnlHide.Location = New System.Drawing.Point(108, 55)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(475, 283)
        Me.pnlHide.TabIndex = 306
        '
        'DraderelProgressCool1
        '
        Me.DraderelProgressCool1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCool1.CurrentlyEnabled = True
        Me.DraderelProgressCool1.CurrentStep = 10
        Me.DraderelProgressCool1.Location = New System.Drawing.Point(163, 119)
        Me.DraderelProgressCool1.Name = "DraderelProgressCool1"
        Me.DraderelProgressCool1.Size = New System.Drawing.Size(149, 45)
        Me.DraderelProgressCool1.TabIndex = 2
        '
        'lstFolders
        '
        Me.lstFolders.AllowDrop = True
        Me.lstFolders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstFolders.Enabled = False
        Me.lstFolders.FullRowSelect = True
        Me.lstFolders.HideSelection = False
        Me.lstFolders.ImageIndex = 0
        Me.lstFolders.ImageList = Me.imgList16
        Me.lstFolders.ItemHeight = 22
        Me.lstFolders.Location = New System.Drawing.Point(113, 57)
        Me.lstFolders.Name = "lstFolders"
        Me.lstFolders.SelectedImageIndex = 0
        Me.lstFolders.ShowLines = False
        Me.lstFolders.ShowRootLines = False
        Me.lstFolders.Size = New System.Drawing.Size(464, 278)
        Me.lstFolders.TabIndex = 305
        '
        'imgList16
        '
        Me.imgList16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList16.ImageSize = New System.Drawing.Size(16, 16)
        Me.imgList16.TransparentColor = System.Drawing.Color.Transparent
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Location = New System.Drawing.Point(111, 35)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(469, 23)
        Me.Label21.TabIndex = 10
        Me.Label21.Text = "Specify the folder on the server to import to."
        '
        'CtrlTextSeparator10
        '
        Me.CtrlTextSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator10.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator10.Name = "CtrlTextSeparator10"
        Me.CtrlTextSeparator10.SeparatorText = "Import Path"
        Me.CtrlTextSeparator10.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator10.TabIndex = 9
        '
        'DraderelPanel18
        '
        Me.DraderelPanel18.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel18.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel18.Controls.Add(Me.DraderelPanel19)
        Me.DraderelPanel18.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel18.Name = "DraderelPanel18"
        Me.DraderelPanel18.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel18.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel18.PanelEnableGlass = False
        Me.DraderelPanel18.PanelRedrawLabels = False
        Me.DraderelPanel18.PanelUseGradient = False
        Me.DraderelPanel18.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel18.TabIndex = 4
        '
        'DraderelPanel19
        '
        Me.DraderelPanel19.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel19.Controls.Add(Me.PictureBox8)
        Me.DraderelPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel19.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel19.Name = "DraderelPanel19"
        Me.DraderelPanel19.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel19.PanelEnableGlass = False
        Me.DraderelPanel19.PanelRedrawLabels = False
        Me.DraderelPanel19.PanelUseGradient = False
        Me.DraderelPanel19.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel19.TabIndex = 0
        '
        'PictureBox8
        '
        Me.PictureBox8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox8.Enabled = False
        Me.PictureBox8.Image = CType(resources.GetObject("PictureBox8.Image"), System.Drawing.Image)
        Me.PictureBox8.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox8.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox8.TabIndex = 1
        Me.PictureBox8.TabStop = False
        '
        'pnlImportCancelled
        '
        Me.pnlImportCancelled.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportCancelled.Controls.Add(Me.PictureBox12)
        Me.pnlImportCancelled.Controls.Add(Me.DraderelLabel3)
        Me.pnlImportCancelled.Controls.Add(Me.DraderelPanel24)
        Me.pnlImportCancelled.Controls.Add(Me.CtrlTextSeparator12)
        Me.pnlImportCancelled.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportCancelled.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportCancelled.Name = "pnlImportCancelled"
        Me.pnlImportCancelled.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImportCancelled.PanelEnableGlass = False
        Me.pnlImportCancelled.PanelRedrawLabels = False
        Me.pnlImportCancelled.PanelUseGradient = False
        Me.pnlImportCancelled.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportCancelled.TabIndex = 27
        '
        'PictureBox12
        '
        Me.PictureBox12.Image = CType(resources.GetObject("PictureBox12.Image"), System.Drawing.Image)
        Me.PictureBox12.Location = New System.Drawing.Point(178, 148)
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox12.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox12.TabIndex = 23
        Me.PictureBox12.TabStop = False
        '
        'DraderelLabel3
        '
        Me.DraderelLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel3.Location = New System.Drawing.Point(217, 150)
        Me.DraderelLabel3.Name = "DraderelLabel3"
        Me.DraderelLabel3.PanelColorMode = FendeTix.TheDraderelPanelColor.None
        Me.DraderelLabel3.Size = New System.Drawing.Size(266, 47)
        Me.DraderelLabel3.TabIndex = 22
        Me.DraderelLabel3.Text = "The import process was cancelled at your request.  Please click Close to exit this" & _
            " utility."
        '
        'DraderelPanel24
        '
        Me.DraderelPanel24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel24.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel24.Controls.Add(Me.DraderelPanel25)
        Me.DraderelPanel24.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel24.Name = "DraderelPanel24"
        Me.DraderelPanel24.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel24.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel24.PanelEnableGlass = False
        Me.DraderelPanel24.PanelRedrawLabels = False
        Me.DraderelPanel24.PanelUseGradient = False
        Me.DraderelPanel24.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel24.TabIndex = 4
        '
        'DraderelPanel25
        '
        Me.DraderelPanel25.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel25.Controls.Add(Me.PictureBox13)
        Me.DraderelPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel25.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel25.Name = "DraderelPanel25"
        Me.DraderelPanel25.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel25.PanelEnableGlass = False
        Me.DraderelPanel25.PanelRedrawLabels = False
        Me.DraderelPanel25.PanelUseGradient = False
        Me.DraderelPanel25.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel25.TabIndex = 0
        '
        'PictureBox13
        '
        Me.PictureBox13.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox13.Enabled = False
        Me.PictureBox13.Image = CType(resources.GetObject("PictureBox13.Image"), System.Drawing.Image)
        Me.PictureBox13.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox13.Name = "PictureBox13"
        Me.PictureBox13.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox13.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox13.TabIndex = 1
        Me.PictureBox13.TabStop = False
        '
        'CtrlTextSeparator12
        '
        Me.CtrlTextSeparator12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator12.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator12.Name = "CtrlTextSeparator12"
        Me.CtrlTextSeparator12.SeparatorText = "Import Cancelled"
        Me.CtrlTextSeparator12.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator12.TabIndex = 20
        '
        'pnlFinish
        '
        Me.pnlFinish.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlFinish.Controls.Add(Me.lblImportSummary)
        Me.pnlFinish.Controls.Add(Me.lstErrors)
        Me.pnlFinish.Controls.Add(Me.PictureBox10)
        Me.pnlFinish.Controls.Add(Me.DraderelLabel1)
        Me.pnlFinish.Controls.Add(Me.DraderelPanel20)
        Me.pnlFinish.Controls.Add(Me.CtrlTextSeparator11)
        Me.pnlFinish.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFinish.Location = New System.Drawing.Point(0, 0)
        Me.pnlFinish.Name = "pnlFinish"
        Me.pnlFinish.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlFinish.PanelEnableGlass = False
        Me.pnlFinish.PanelRedrawLabels = False
        Me.pnlFinish.PanelUseGradient = False
        Me.pnlFinish.Size = New System.Drawing.Size(592, 346)
        Me.pnlFinish.TabIndex = 19
        '
        'lblImportSummary
        '
        Me.lblImportSummary.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblImportSummary.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblImportSummary.Location = New System.Drawing.Point(111, 35)
        Me.lblImportSummary.Name = "lblImportSummary"
        Me.lblImportSummary.PanelColorMode = FendeTix.TheDraderelPanelColor.None
        Me.lblImportSummary.Size = New System.Drawing.Size(467, 15)
        Me.lblImportSummary.TabIndex = 25
        Me.lblImportSummary.Text = "[Caption]"
        '
        'lstErrors
        '
        Me.lstErrors.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstErrors.Image = CType(resources.GetObject("lstErrors.Image"), System.Drawing.Image)
        Me.lstErrors.ListBoxType = FendeTix.DraderelListBoxType.Standard
        Me.lstErrors.Location = New System.Drawing.Point(111, 58)
        Me.lstErrors.Name = "lstErrors"
        Me.lstErrors.Size = New System.Drawing.Size(467, 278)
        Me.lstErrors.TabIndex = 24
        Me.lstErrors.Visible = False
        '
        'PictureBox10
        '
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(178, 148)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox10.TabIndex = 23
        Me.PictureBox10.TabStop = False
        '
        'DraderelLabel1
        '
        Me.DraderelLabel1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DraderelLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.DraderelLabel1.Location = New System.Drawing.Point(217, 150)
        Me.DraderelLabel1.Name = "DraderelLabel1"
        Me.DraderelLabel1.PanelColorMode = FendeTix.TheDraderelPanelColor.None
        Me.DraderelLabel1.Size = New System.Drawing.Size(266, 47)
        Me.DraderelLabel1.TabIndex = 22
        Me.DraderelLabel1.Text = "The import completed successfully.  There were no issues while importing."
        '
        'DraderelPanel20
        '
        Me.DraderelPanel20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel20.Controls.Add(Me.DraderelPanel21)
        Me.DraderelPanel20.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel20.Name = "DraderelPanel20"
        Me.DraderelPanel20.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel20.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel20.PanelEnableGlass = False
        Me.DraderelPanel20.PanelRedrawLabels = False
        Me.DraderelPanel20.PanelUseGradient = False
        Me.DraderelPanel20.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel20.TabIndex = 4
        '
        'DraderelPanel21
        '
        Me.DraderelPanel21.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel21.Controls.Add(Me.PictureBox9)
        Me.DraderelPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel21.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel21.Name = "DraderelPanel21"
        Me.DraderelPanel21.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel21.PanelEnableGlass = False
        Me.DraderelPanel21.PanelRedrawLabels = False
        Me.DraderelPanel21.PanelUseGradient = False
        Me.DraderelPanel21.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel21.TabIndex = 0
        '
        'PictureBox9
        '
        Me.PictureBox9.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox9.Enabled = False
        Me.PictureBox9.Image = CType(resources.GetObject("PictureBox9.Image"), System.Drawing.Image)
        Me.PictureBox9.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 1
        Me.PictureBox9.TabStop = False
        '
        'CtrlTextSeparator11
        '
        Me.CtrlTextSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator11.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator11.Name = "CtrlTextSeparator11"
        Me.CtrlTextSeparator11.SeparatorText = "Import Complete"
        Me.CtrlTextSeparator11.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator11.TabIndex = 20
        '
        'pnlImport
        '
        Me.pnlImport.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImport.Controls.Add(Me.progImport)
        Me.pnlImport.Controls.Add(Me.lblImportStat)
        Me.pnlImport.Controls.Add(Me.DraderelPanel22)
        Me.pnlImport.Controls.Add(Me.CtrlTextSeparator9)
        Me.pnlImport.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImport.Location = New System.Drawing.Point(0, 0)
        Me.pnlImport.Name = "pnlImport"
        Me.pnlImport.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImport.PanelEnableGlass = False
        Me.pnlImport.PanelRedrawLabels = False
        Me.pnlImport.PanelUseGradient = False
        Me.pnlImport.Size = New System.Drawing.Size(592, 346)
        Me.pnlImport.TabIndex = 17
        '
        'progImport
        '
        Me.progImport.Location = New System.Drawing.Point(148, 107)
        Me.progImport.Name = "progImport"
        Me.progImport.Size = New System.Drawing.Size(383, 15)
        Me.progImport.TabIndex = 24
        '
        'lblImportStat
        '
        Me.lblImportStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblImportStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblImportStat.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblImportStat.Location = New System.Drawing.Point(148, 85)
        Me.lblImportStat.Name = "lblImportStat"
        Me.lblImportStat.PanelColorMode = FendeTix.TheDraderelPanelColor.None
        Me.lblImportStat.Size = New System.Drawing.Size(383, 15)
        Me.lblImportStat.TabIndex = 21
        Me.lblImportStat.Text = "Importing items..."
        '
        'DraderelPanel22
        '
        Me.DraderelPanel22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel22.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel22.Controls.Add(Me.DraderelPanel23)
        Me.DraderelPanel22.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel22.Name = "DraderelPanel22"
        Me.DraderelPanel22.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel22.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel22.PanelEnableGlass = False
        Me.DraderelPanel22.PanelRedrawLabels = False
        Me.DraderelPanel22.PanelUseGradient = False
        Me.DraderelPanel22.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel22.TabIndex = 4
        '
        'DraderelPanel23
        '
        Me.DraderelPanel23.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel23.Controls.Add(Me.PictureBox11)
        Me.DraderelPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel23.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel23.Name = "DraderelPanel23"
        Me.DraderelPanel23.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel23.PanelEnableGlass = False
        Me.DraderelPanel23.PanelRedrawLabels = False
        Me.DraderelPanel23.PanelUseGradient = False
        Me.DraderelPanel23.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel23.TabIndex = 0
        '
        'PictureBox11
        '
        Me.PictureBox11.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox11.Enabled = False
        Me.PictureBox11.Image = CType(resources.GetObject("PictureBox11.Image"), System.Drawing.Image)
        Me.PictureBox11.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox11.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox11.TabIndex = 1
        Me.PictureBox11.TabStop = False
        '
        'CtrlTextSeparator9
        '
        Me.CtrlTextSeparator9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator9.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator9.Name = "CtrlTextSeparator9"
        Me.CtrlTextSeparator9.SeparatorText = "Import Status"
        Me.CtrlTextSeparator9.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator9.TabIndex = 20
        '
        'pnlDomainControllerSettings
        '
        Me.pnlDomainControllerSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label19)
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label18)
        Me.pnlDomainControllerSettings.Controls.Add(Me.btnAdAdvancedSettings)
        Me.pnlDomainControllerSettings.Controls.Add(Me.CtrlTextSeparator8)
        Me.pnlDomainControllerSettings.Controls.Add(Me.btnAdTestConnection)
        Me.pnlDomainControllerSettings.Controls.Add(Me.CtrlTextSeparator7)
        Me.pnlDomainControllerSettings.Controls.Add(Me.ComboBox1)
        Me.pnlDomainControllerSettings.Controls.Add(Me.txtAdPassword)
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label14)
        Me.pnlDomainControllerSettings.Controls.Add(Me.txtAdUserName)
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label17)
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label13)
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label4)
        Me.pnlDomainControllerSettings.Controls.Add(Me.Label16)
        Me.pnlDomainControllerSettings.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlDomainControllerSettings.Controls.Add(Me.DraderelPanel16)
        Me.pnlDomainControllerSettings.Controls.Add(Me.txtAdServer)
        Me.pnlDomainControllerSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDomainControllerSettings.Location = New System.Drawing.Point(0, 0)
        Me.pnlDomainControllerSettings.Name = "pnlDomainControllerSettings"
        Me.pnlDomainControllerSettings.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlDomainControllerSettings.PanelEnableGlass = False
        Me.pnlDomainControllerSettings.PanelRedrawLabels = False
        Me.pnlDomainControllerSettings.PanelUseGradient = False
        Me.pnlDomainControllerSettings.Size = New System.Drawing.Size(592, 346)
        Me.pnlDomainControllerSettings.TabIndex = 14
        '
        'Label19
        '
        Me.Label19.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label19.Location = New System.Drawing.Point(111, 148)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(67, 15)
        Me.Label19.TabIndex = 26
        Me.Label19.Text = "Server:"
        '
        'Label18
        '
        Me.Label18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(111, 293)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(251, 38)
        Me.Label18.TabIndex = 24
        Me.Label18.Text = "To configure advanced import settings, click Advanced Settings."
        '
        'btnAdAdvancedSettings
        '
        Me.btnAdAdvancedSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdAdvancedSettings.Location = New System.Drawing.Point(460, 293)
        Me.btnAdAdvancedSettings.Name = "btnAdAdvancedSettings"
        Me.btnAdAdvancedSettings.Size = New System.Drawing.Size(120, 23)
        Me.btnAdAdvancedSettings.TabIndex = 23
        Me.btnAdAdvancedSettings.Text = "A&dvanced Settings"
        '
        'CtrlTextSeparator8
        '
        Me.CtrlTextSeparator8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator8.Location = New System.Drawing.Point(111, 266)
        Me.CtrlTextSeparator8.Name = "CtrlTextSeparator8"
        Me.CtrlTextSeparator8.SeparatorText = "Advanced Settings"
        Me.CtrlTextSeparator8.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator8.TabIndex = 22
        '
        'btnAdTestConnection
        '
        Me.btnAdTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdTestConnection.Location = New System.Drawing.Point(460, 175)
        Me.btnAdTestConnection.Name = "btnAdTestConnection"
        Me.btnAdTestConnection.Size = New System.Drawing.Size(120, 23)
        Me.btnAdTestConnection.TabIndex = 21
        Me.btnAdTestConnection.Text = "&Test Connection"
        '
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(111, 95)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.SeparatorText = "Connection and Authentication Settings"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator7.TabIndex = 20
        '
        'ComboBox1
        '
        Me.ComboBox1.Enabled = False
        Me.ComboBox1.Location = New System.Drawing.Point(190, 60)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(390, 21)
        Me.ComboBox1.TabIndex = 11
        Me.ComboBox1.Text = "Lightweight Directory Access Protocol (Active Directory Default)"
        '
        'txtAdPassword
        '
        Me.txtAdPassword.Location = New System.Drawing.Point(190, 207)
        Me.txtAdPassword.Name = "txtAdPassword"
        Me.txtAdPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtAdPassword.Size = New System.Drawing.Size(147, 20)
        Me.txtAdPassword.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(111, 210)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 15)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Password:"
        '
        'txtAdUserName
        '
        Me.txtAdUserName.Location = New System.Drawing.Point(190, 176)
        Me.txtAdUserName.Name = "txtAdUserName"
        Me.txtAdUserName.Size = New System.Drawing.Size(147, 20)
        Me.txtAdUserName.TabIndex = 17
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(111, 179)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(67, 15)
        Me.Label17.TabIndex = 16
        Me.Label17.Text = "Username:"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(111, 120)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(301, 15)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Specify the host name or IP address of the domain controller."
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(111, 63)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 15)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Provider:"
        '
        'Label16
        '
        Me.Label16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label16.Location = New System.Drawing.Point(111, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(469, 23)
        Me.Label16.TabIndex = 10
        Me.Label16.Text = "Specify your organization's domain controller information in the fields below, and" & _
            " then click Next."
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.SeparatorText = "Active Directory Import"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator6.TabIndex = 9
        '
        'DraderelPanel16
        '
        Me.DraderelPanel16.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel16.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel16.Controls.Add(Me.DraderelPanel17)
        Me.DraderelPanel16.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel16.Name = "DraderelPanel16"
        Me.DraderelPanel16.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel16.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel16.PanelEnableGlass = False
        Me.DraderelPanel16.PanelRedrawLabels = False
        Me.DraderelPanel16.PanelUseGradient = False
        Me.DraderelPanel16.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel16.TabIndex = 4
        '
        'DraderelPanel17
        '
        Me.DraderelPanel17.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel17.Controls.Add(Me.PictureBox7)
        Me.DraderelPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel17.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel17.Name = "DraderelPanel17"
        Me.DraderelPanel17.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel17.PanelEnableGlass = False
        Me.DraderelPanel17.PanelRedrawLabels = False
        Me.DraderelPanel17.PanelUseGradient = False
        Me.DraderelPanel17.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel17.TabIndex = 0
        '
        'PictureBox7
        '
        Me.PictureBox7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox7.Enabled = False
        Me.PictureBox7.Image = CType(resources.GetObject("PictureBox7.Image"), System.Drawing.Image)
        Me.PictureBox7.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox7.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox7.TabIndex = 1
        Me.PictureBox7.TabStop = False
        '
        'txtAdServer
        '
        Me.txtAdServer.Location = New System.Drawing.Point(190, 145)
        Me.txtAdServer.Name = "txtAdServer"
        Me.txtAdServer.Size = New System.Drawing.Size(390, 20)
        Me.txtAdServer.TabIndex = 15
        '
        'pnlFieldMapping
        '
        Me.pnlFieldMapping.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlFieldMapping.Controls.Add(Me.DraderelPanel8)
        Me.pnlFieldMapping.Controls.Add(Me.Label8)
        Me.pnlFieldMapping.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlFieldMapping.Controls.Add(Me.Panel2)
        Me.pnlFieldMapping.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFieldMapping.Location = New System.Drawing.Point(0, 0)
        Me.pnlFieldMapping.Name = "pnlFieldMapping"
        Me.pnlFieldMapping.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlFieldMapping.PanelEnableGlass = False
        Me.pnlFieldMapping.PanelRedrawLabels = False
        Me.pnlFieldMapping.PanelUseGradient = False
        Me.pnlFieldMapping.Size = New System.Drawing.Size(592, 346)
        Me.pnlFieldMapping.TabIndex = 12
        '
        'DraderelPanel8
        '
        Me.DraderelPanel8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel8.Controls.Add(Me.DraderelPanel9)
        Me.DraderelPanel8.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel8.Name = "DraderelPanel8"
        Me.DraderelPanel8.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel8.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel8.PanelEnableGlass = False
        Me.DraderelPanel8.PanelRedrawLabels = False
        Me.DraderelPanel8.PanelUseGradient = False
        Me.DraderelPanel8.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel8.TabIndex = 4
        '
        'DraderelPanel9
        '
        Me.DraderelPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel9.Controls.Add(Me.PictureBox2)
        Me.DraderelPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel9.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel9.Name = "DraderelPanel9"
        Me.DraderelPanel9.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel9.PanelEnableGlass = False
        Me.DraderelPanel9.PanelRedrawLabels = False
        Me.DraderelPanel9.PanelUseGradient = False
        Me.DraderelPanel9.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel9.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox2.Enabled = False
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(111, 35)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(469, 31)
        Me.Label8.TabIndex = 10
        Me.Label8.Text = "Drag the values from the source file on the left, and drop them on the appropriate" & _
            " destination field on the right."
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Field Mapping"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator2.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.btnCSVDBSettings)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.btnClearMap)
        Me.Panel2.Controls.Add(Me.lstDestination)
        Me.Panel2.Controls.Add(Me.lstSourceFields)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 68)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(592, 278)
        Me.Panel2.TabIndex = 33
        '
        'btnCSVDBSettings
        '
        Me.btnCSVDBSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCSVDBSettings.Location = New System.Drawing.Point(111, 245)
        Me.btnCSVDBSettings.Name = "btnCSVDBSettings"
        Me.btnCSVDBSettings.Size = New System.Drawing.Size(120, 23)
        Me.btnCSVDBSettings.TabIndex = 14
        Me.btnCSVDBSettings.Text = "Advanced Settings"
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(330, 6)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 15)
        Me.Label10.TabIndex = 13
        Me.Label10.Text = "Destination:"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(111, 6)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(85, 15)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Source Fields:"
        '
        'btnClearMap
        '
        Me.btnClearMap.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearMap.Enabled = False
        Me.btnClearMap.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClearMap.Location = New System.Drawing.Point(490, 245)
        Me.btnClearMap.Name = "btnClearMap"
        Me.btnClearMap.Size = New System.Drawing.Size(90, 23)
        Me.btnClearMap.TabIndex = 2
        Me.btnClearMap.Text = "Clear Map"
        '
        'lstDestination
        '
        Me.lstDestination.AllowDrop = True
        Me.lstDestination.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDestination.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colField, Me.colValue})
        Me.lstDestination.FullRowSelect = True
        Me.lstDestination.HideSelection = False
        Me.lstDestination.Location = New System.Drawing.Point(330, 23)
        Me.lstDestination.MultiSelect = False
        Me.lstDestination.Name = "lstDestination"
        Me.lstDestination.Size = New System.Drawing.Size(250, 213)
        Me.lstDestination.TabIndex = 1
        Me.lstDestination.UseCompatibleStateImageBehavior = False
        Me.lstDestination.View = System.Windows.Forms.View.Details
        '
        'colField
        '
        Me.colField.Text = "Field"
        Me.colField.Width = 115
        '
        'colValue
        '
        Me.colValue.Text = "Value"
        Me.colValue.Width = 100
        '
        'lstSourceFields
        '
        Me.lstSourceFields.AllowDrop = True
        Me.lstSourceFields.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstSourceFields.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colSourceValue})
        Me.lstSourceFields.FullRowSelect = True
        Me.lstSourceFields.HideSelection = False
        Me.lstSourceFields.Location = New System.Drawing.Point(111, 23)
        Me.lstSourceFields.MultiSelect = False
        Me.lstSourceFields.Name = "lstSourceFields"
        Me.lstSourceFields.Size = New System.Drawing.Size(208, 213)
        Me.lstSourceFields.TabIndex = 0
        Me.lstSourceFields.UseCompatibleStateImageBehavior = False
        Me.lstSourceFields.View = System.Windows.Forms.View.Details
        '
        'colSourceValue
        '
        Me.colSourceValue.Text = "Value"
        Me.colSourceValue.Width = 180
        '
        'pnlImportTable
        '
        Me.pnlImportTable.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlImportTable.Controls.Add(Me.Label15)
        Me.pnlImportTable.Controls.Add(Me.CtrlTextSeparator5)
        Me.pnlImportTable.Controls.Add(Me.DraderelPanel10)
        Me.pnlImportTable.Controls.Add(Me.lstTables)
        Me.pnlImportTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImportTable.Location = New System.Drawing.Point(0, 0)
        Me.pnlImportTable.Name = "pnlImportTable"
        Me.pnlImportTable.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlImportTable.PanelEnableGlass = False
        Me.pnlImportTable.PanelRedrawLabels = False
        Me.pnlImportTable.PanelUseGradient = False
        Me.pnlImportTable.Size = New System.Drawing.Size(592, 346)
        Me.pnlImportTable.TabIndex = 13
        '
        'Label15
        '
        Me.Label15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Location = New System.Drawing.Point(111, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(469, 23)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Select the table from which to import the data"
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Select Table"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator5.TabIndex = 9
        '
        'DraderelPanel10
        '
        Me.DraderelPanel10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left)), System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel10.Controls.Add(Me.DraderelPanel15)
        Me.DraderelPanel10.Location = New System.Drawing.Point(12, 12)
        Me.DraderelPanel10.Name = "DraderelPanel10"
        Me.DraderelPanel10.Padding = New System.Windows.Forms.Padding(1)
        Me.DraderelPanel10.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel10.PanelEnableGlass = False
        Me.DraderelPanel10.PanelRedrawLabels = False
        Me.DraderelPanel10.PanelUseGradient = False
        Me.DraderelPanel10.Size = New System.Drawing.Size(88, 324)
        Me.DraderelPanel10.TabIndex = 4
        '
        'DraderelPanel15
        '
        Me.DraderelPanel15.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.DraderelPanel15.Controls.Add(Me.PictureBox3)
        Me.DraderelPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel15.Location = New System.Drawing.Point(1, 1)
        Me.DraderelPanel15.Name = "DraderelPanel15"
        Me.DraderelPanel15.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel15.PanelEnableGlass = False
        Me.DraderelPanel15.PanelRedrawLabels = False
        Me.DraderelPanel15.PanelUseGradient = False
        Me.DraderelPanel15.Size = New System.Drawing.Size(86, 322)
        Me.DraderelPanel15.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox3.Enabled = False
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(86, 79)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'lstTables
        '
        Me.lstTables.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTables.FullRowSelect = True
        Me.lstTables.HideSelection = False
        Me.lstTables.Location = New System.Drawing.Point(111, 58)
        Me.lstTables.MultiSelect = False
        Me.lstTables.Name = "lstTables"
        Me.lstTables.Size = New System.Drawing.Size(469, 278)
        Me.lstTables.SmallImageList = Me.imgList16
        Me.lstTables.TabIndex = 17
        Me.lstTables.UseCompatibleStateImageBehavior = False
        Me.lstTables.View = System.Windows.Forms.View.List
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.imgTable)
        Me.imgContainer.ImageItems.Add(Me.imgUser)
        Me.imgContainer.ImageItems.Add(Me.imgWorkOrderHigh)
        Me.imgContainer.ImageItems.Add(Me.imgWorkOrderMedium)
        Me.imgContainer.ImageItems.Add(Me.imgWorkOrderLow)
        Me.imgContainer.ImageItems.Add(Me.imgFolder)
        '
        'imgTable
        '
        Me.imgTable.ItemAlternativeImage = CType(resources.GetObject("imgTable.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgTable.ItemImage = CType(resources.GetObject("imgTable.ItemImage"), System.Drawing.Image)
        Me.imgTable.ItemUseAlternative = True
        '
        'imgUser
        '
        Me.imgUser.ItemAlternativeImage = CType(resources.GetObject("imgUser.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgUser.ItemImage = CType(resources.GetObject("imgUser.ItemImage"), System.Drawing.Image)
        Me.imgUser.ItemUseAlternative = True
        '
        'imgWorkOrderHigh
        '
        Me.imgWorkOrderHigh.ItemAlternativeImage = CType(resources.GetObject("imgWorkOrderHigh.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgWorkOrderHigh.ItemImage = CType(resources.GetObject("imgWorkOrderHigh.ItemImage"), System.Drawing.Image)
        Me.imgWorkOrderHigh.ItemUseAlternative = True
        '
        'imgWorkOrderMedium
        '
        Me.imgWorkOrderMedium.ItemAlternativeImage = CType(resources.GetObject("imgWorkOrderMedium.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgWorkOrderMedium.ItemImage = CType(resources.GetObject("imgWorkOrderMedium.ItemImage"), System.Drawing.Image)
        Me.imgWorkOrderMedium.ItemUseAlternative = True
        '
        'imgWorkOrderLow
        '
        Me.imgWorkOrderLow.ItemAlternativeImage = CType(resources.GetObject("imgWorkOrderLow.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgWorkOrderLow.ItemImage = CType(resources.GetObject("imgWorkOrderLow.ItemImage"), System.Drawing.Image)
        Me.imgWorkOrderLow.ItemUseAlternative = True
        '
        'imgFolder
        '
        Me.imgFolder.ItemAlternativeImage = CType(resources.GetObject("imgFolder.ItemAlternativeImage"), System.Drawing.Image)
        Me.imgFolder.ItemImage = CType(resources.GetObject("imgFolder.ItemImage"), System.Drawing.Image)
        Me.imgFolder.ItemUseAlternative = True
        '
        'frmImport
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 448)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmImport"
        Me.Text = "DranoTro Item Import Utility"
        Me.DraderelPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel2.ResumeLayout(False)
        Me.pnlImportType.ResumeLayout(False)
        Me.DraderelPanel11.ResumeLayout(False)
        Me.DraderelPanel12.ResumeLayout(False)
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImportPath.ResumeLayout(False)
        Me.pnlImportPath.PerformLayout()
        Me.DraderelPanel13.ResumeLayout(False)
        Me.DraderelPanel14.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImportExport.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.DraderelPanel5.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.pnlImportFolder.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.DraderelPanel18.ResumeLayout(False)
        Me.DraderelPanel19.ResumeLayout(False)
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImportCancelled.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel24.ResumeLayout(False)
        Me.DraderelPanel25.ResumeLayout(False)
        CType(Me.PictureBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFinish.ResumeLayout(False)
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel20.ResumeLayout(False)
        Me.DraderelPanel21.ResumeLayout(False)
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImport.ResumeLayout(False)
        Me.DraderelPanel22.ResumeLayout(False)
        Me.DraderelPanel23.ResumeLayout(False)
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDomainControllerSettings.ResumeLayout(False)
        Me.pnlDomainControllerSettings.PerformLayout()
        Me.DraderelPanel16.ResumeLayout(False)
        Me.DraderelPanel17.ResumeLayout(False)
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFieldMapping.ResumeLayout(False)
        Me.DraderelPanel8.ResumeLayout(False)
        Me.DraderelPanel9.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.pnlImportTable.ResumeLayout(False)
        Me.DraderelPanel10.ResumeLayout(False)
        Me.DraderelPanel15.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
