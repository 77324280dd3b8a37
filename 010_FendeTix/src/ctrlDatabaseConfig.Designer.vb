Imports FendeTix.DranoTro.Components.Data
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class ctrlDatabaseConfig
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents CtrlTextSeparator9 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator10 As ctrlTextSeparator
    Friend WithEvents pnlBackup As System.Windows.Forms.Panel
    Friend WithEvents DatabaseManager As FendeTix.DranoTro.Components.Data.DatabaseManagement
    Friend WithEvents lstDatabase As MagnoListBox
    Friend WithEvents imgData As PictureBox
    Friend WithEvents imgDataNotExists As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents pnlConfig As Panel
    Friend WithEvents btnDatabaseSetupWizard As DraderelButton
    Friend WithEvents btnConfigure As Button
    Friend WithEvents lnkDatabaseSetupWizard As FendeTix.MagnoWebLabel
    Friend WithEvents lnkDatabaseUpgradeMigrate As FendeTix.MagnoWebLabel
    Friend WithEvents lnkDatabaseCreate As FendeTix.MagnoWebLabel
    Friend WithEvents imgDatabaseUpgradeMigrate As Windows.Forms.PictureBox
    Friend WithEvents imgDatabaseSetupWizard As Windows.Forms.PictureBox
    Friend WithEvents imgDatabaseCreate As Windows.Forms.PictureBox
    Friend WithEvents btnRepair As System.Windows.Forms.Button
    Friend WithEvents chkDataReader As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnBackupRestore As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ctrlDatabaseConfig))
        Me.pnlBackup = New System.Windows.Forms.Panel
        Me.btnDatabaseSetupWizard = New FendeTix.DraderelButton
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator10 = New FendeTix.ctrlTextSeparator
        Me.pnlConfig = New System.Windows.Forms.Panel
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnConfigure = New System.Windows.Forms.Button
        Me.btnBackupRestore = New System.Windows.Forms.Button
        Me.btnRepair = New System.Windows.Forms.Button
        Me.chkDataReader = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.imgDatabaseUpgradeMigrate = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.imgDataNotExists = New System.Windows.Forms.PictureBox
        Me.imgData = New System.Windows.Forms.PictureBox
        Me.imgDatabaseSetupWizard = New System.Windows.Forms.PictureBox
        Me.lstDatabase = New FendeTix.MagnoListBox
        Me.imgDatabaseCreate = New System.Windows.Forms.PictureBox
        Me.lnkDatabaseSetupWizard = New FendeTix.MagnoWebLabel
        Me.lnkDatabaseUpgradeMigrate = New FendeTix.MagnoWebLabel
        Me.lnkDatabaseCreate = New FendeTix.MagnoWebLabel
        Me.CtrlTextSeparator9 = New FendeTix.ctrlTextSeparator
        Me.Label2 = New System.Windows.Forms.Label
        Me.DatabaseManager = New FendeTix.DranoTro.Components.Data.DatabaseManagement
        Me.pnlBackup.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlConfig.SuspendLayout()
        CType(Me.imgDatabaseUpgradeMigrate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDataNotExists, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDatabaseSetupWizard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgDatabaseCreate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBackup
        '
        Me.pnlBackup.Controls.Add(Me.btnDatabaseSetupWizard)
        Me.pnlBackup.Controls.Add(Me.PictureBox5)
        Me.pnlBackup.Controls.Add(Me.Label7)
        Me.pnlBackup.Controls.Add(Me.PictureBox1)
        Me.pnlBackup.Controls.Add(Me.CtrlTextSeparator10)
        Me.pnlBackup.Controls.Add(Me.pnlConfig)
        Me.pnlBackup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackup.Location = New System.Drawing.Point(0, 0)
        Me.pnlBackup.Name = "pnlBackup"
        Me.pnlBackup.Size = New System.Drawing.Size(526, 443)
        Me.pnlBackup.TabIndex = 404
        '
        'btnDatabaseSetupWizard
        '
        Me.btnDatabaseSetupWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDatabaseSetupWizard.ButtonImage = CType(resources.GetObject("btnDatabaseSetupWizard.ButtonImage"), System.Drawing.Image)
        Me.btnDatabaseSetupWizard.DropDown = False
        Me.btnDatabaseSetupWizard.DropDownContextMenu = Nothing
        Me.btnDatabaseSetupWizard.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDatabaseSetupWizard.Location = New System.Drawing.Point(358, 68)
        Me.btnDatabaseSetupWizard.Name = "btnDatabaseSetupWizard"
        Me.btnDatabaseSetupWizard.Size = New System.Drawing.Size(152, 23)
        Me.btnDatabaseSetupWizard.TabIndex = 910
        Me.btnDatabaseSetupWizard.Text = "&Database Setup Wizard"
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(11, 37)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox5.TabIndex = 434
        Me.PictureBox5.TabStop = False
        '
        'Label7
        '
        Me.Label7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(55, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(453, 40)
        Me.Label7.TabIndex = 433
        Me.Label7.Tag = ""
        Me.Label7.Text = "To create a new database, upgrade or migrate to an existing database, or connect " & _
            "to an existing database, click Database Setup Wizard."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(16, 38)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(28, 34)
        Me.PictureBox1.TabIndex = 432
        Me.PictureBox1.TabStop = False
        '
        'CtrlTextSeparator10
        '
        Me.CtrlTextSeparator10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator10.Location = New System.Drawing.Point(11, 9)
        Me.CtrlTextSeparator10.Name = "CtrlTextSeparator10"
        Me.CtrlTextSeparator10.SeparatorText = "Database Setup Wizard"
        Me.CtrlTextSeparator10.Size = New System.Drawing.Size(510, 16)
        Me.CtrlTextSeparator10.TabIndex = 401
        '
        'pnlConfig
        '
        Me.pnlConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConfig.Controls.Add(Me.btnDelete)
        Me.pnlConfig.Controls.Add(Me.btnConfigure)
        Me.pnlConfig.Controls.Add(Me.btnBackupRestore)
        Me.pnlConfig.Controls.Add(Me.btnRepair)
        Me.pnlConfig.Controls.Add(Me.chkDataReader)
        Me.pnlConfig.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlConfig.Controls.Add(Me.imgDatabaseUpgradeMigrate)
        Me.pnlConfig.Controls.Add(Me.Label1)
        Me.pnlConfig.Controls.Add(Me.imgDataNotExists)
        Me.pnlConfig.Controls.Add(Me.imgData)
        Me.pnlConfig.Controls.Add(Me.imgDatabaseSetupWizard)
        Me.pnlConfig.Controls.Add(Me.lstDatabase)
        Me.pnlConfig.Controls.Add(Me.imgDatabaseCreate)
        Me.pnlConfig.Controls.Add(Me.lnkDatabaseSetupWizard)
        Me.pnlConfig.Controls.Add(Me.lnkDatabaseUpgradeMigrate)
        Me.pnlConfig.Controls.Add(Me.lnkDatabaseCreate)
        Me.pnlConfig.Controls.Add(Me.CtrlTextSeparator9)
        Me.pnlConfig.Controls.Add(Me.Label2)
        Me.pnlConfig.Location = New System.Drawing.Point(0, 82)
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Size = New System.Drawing.Size(526, 361)
        Me.pnlConfig.TabIndex = 436
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(410, 128)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(100, 23)
        Me.btnDelete.TabIndex = 440
        Me.btnDelete.Text = "D&elete"
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnConfigure
        '
        Me.btnConfigure.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfigure.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnConfigure.Enabled = False
        Me.btnConfigure.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConfigure.Location = New System.Drawing.Point(410, 37)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(100, 23)
        Me.btnConfigure.TabIndex = 436
        Me.btnConfigure.Text = "&Configure"
        Me.btnConfigure.UseVisualStyleBackColor = False
        '
        'btnBackupRestore
        '
        Me.btnBackupRestore.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBackupRestore.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnBackupRestore.Enabled = False
        Me.btnBackupRestore.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBackupRestore.Location = New System.Drawing.Point(410, 67)
        Me.btnBackupRestore.Name = "btnBackupRestore"
        Me.btnBackupRestore.Size = New System.Drawing.Size(100, 23)
        Me.btnBackupRestore.TabIndex = 430
        Me.btnBackupRestore.Text = "&Backup/Restore"
        Me.btnBackupRestore.UseVisualStyleBackColor = False
        '
        'btnRepair
        '
        Me.btnRepair.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRepair.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.btnRepair.Enabled = False
        Me.btnRepair.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRepair.Location = New System.Drawing.Point(410, 97)
        Me.btnRepair.Name = "btnRepair"
        Me.btnRepair.Size = New System.Drawing.Size(100, 23)
        Me.btnRepair.TabIndex = 431
        Me.btnRepair.Text = "&Repair"
        Me.btnRepair.UseVisualStyleBackColor = False
        '
        'chkDataReader
        '
        Me.chkDataReader.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDataReader.AutoSize = True
        Me.chkDataReader.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDataReader.Location = New System.Drawing.Point(13, 189)
        Me.chkDataReader.Name = "chkDataReader"
        Me.chkDataReader.Size = New System.Drawing.Size(303, 18)
        Me.chkDataReader.TabIndex = 438
        Me.chkDataReader.Text = "Use data reader processing algorithm for large databases."
        Me.chkDataReader.UseVisualStyleBackColor = True
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(13, 164)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Options"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(510, 16)
        Me.CtrlTextSeparator1.TabIndex = 437
        '
        'imgDatabaseUpgradeMigrate
        '
        Me.imgDatabaseUpgradeMigrate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.imgDatabaseUpgradeMigrate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgDatabaseUpgradeMigrate.Image = CType(resources.GetObject("imgDatabaseUpgradeMigrate.Image"), System.Drawing.Image)
        Me.imgDatabaseUpgradeMigrate.Location = New System.Drawing.Point(13, 303)
        Me.imgDatabaseUpgradeMigrate.Name = "imgDatabaseUpgradeMigrate"
        Me.imgDatabaseUpgradeMigrate.Size = New System.Drawing.Size(16, 16)
        Me.imgDatabaseUpgradeMigrate.TabIndex = 425
        Me.imgDatabaseUpgradeMigrate.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(13, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(453, 19)
        Me.Label1.TabIndex = 435
        Me.Label1.Tag = ""
        Me.Label1.Text = "To configure an existing database, click Configure."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'imgDataNotExists
        '
        Me.imgDataNotExists.Image = CType(resources.GetObject("imgDataNotExists.Image"), System.Drawing.Image)
        Me.imgDataNotExists.Location = New System.Drawing.Point(475, 137)
        Me.imgDataNotExists.Name = "imgDataNotExists"
        Me.imgDataNotExists.Size = New System.Drawing.Size(16, 16)
        Me.imgDataNotExists.TabIndex = 429
        Me.imgDataNotExists.TabStop = False
        Me.imgDataNotExists.Visible = False
        '
        'imgData
        '
        Me.imgData.Image = CType(resources.GetObject("imgData.Image"), System.Drawing.Image)
        Me.imgData.Location = New System.Drawing.Point(492, 137)
        Me.imgData.Name = "imgData"
        Me.imgData.Size = New System.Drawing.Size(16, 16)
        Me.imgData.TabIndex = 428
        Me.imgData.TabStop = False
        Me.imgData.Visible = False
        '
        'imgDatabaseSetupWizard
        '
        Me.imgDatabaseSetupWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.imgDatabaseSetupWizard.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgDatabaseSetupWizard.Image = CType(resources.GetObject("imgDatabaseSetupWizard.Image"), System.Drawing.Image)
        Me.imgDatabaseSetupWizard.Location = New System.Drawing.Point(13, 328)
        Me.imgDatabaseSetupWizard.Name = "imgDatabaseSetupWizard"
        Me.imgDatabaseSetupWizard.Size = New System.Drawing.Size(16, 16)
        Me.imgDatabaseSetupWizard.TabIndex = 426
        Me.imgDatabaseSetupWizard.TabStop = False
        '
        'lstDatabase
        '
        Me.lstDatabase.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDatabase.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.lstDatabase.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstDatabase.Image = CType(resources.GetObject("lstDatabase.Image"), System.Drawing.Image)
        Me.lstDatabase.ListBoxType = FendeTix.MagnoListBoxType.None
        Me.lstDatabase.Location = New System.Drawing.Point(13, 37)
        Me.lstDatabase.Name = "lstDatabase"
        Me.lstDatabase.Size = New System.Drawing.Size(385, 115)
        Me.lstDatabase.TabIndex = 422
        Me.lstDatabase.UseRendering = True
        '
        'imgDatabaseCreate
        '
        Me.imgDatabaseCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.imgDatabaseCreate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.imgDatabaseCreate.Image = CType(resources.GetObject("imgDatabaseCreate.Image"), System.Drawing.Image)
        Me.imgDatabaseCreate.Location = New System.Drawing.Point(13, 280)
        Me.imgDatabaseCreate.Name = "imgDatabaseCreate"
        Me.imgDatabaseCreate.Size = New System.Drawing.Size(16, 16)
        Me.imgDatabaseCreate.TabIndex = 424
        Me.imgDatabaseCreate.TabStop = False
        '
        'lnkDatabaseSetupWizard
        '
        Me.lnkDatabaseSetupWizard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDatabaseSetupWizard.BackColor = System.Drawing.SystemColors.Control
        Me.lnkDatabaseSetupWizard.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lnkDatabaseSetupWizard.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDatabaseSetupWizard.LinkText = "Launch the Database Setup Wizard..."
        Me.lnkDatabaseSetupWizard.Location = New System.Drawing.Point(28, 323)
        Me.lnkDatabaseSetupWizard.Name = "lnkDatabaseSetupWizard"
        Me.lnkDatabaseSetupWizard.Size = New System.Drawing.Size(335, 25)
        Me.lnkDatabaseSetupWizard.TabIndex = 414
        '
        'lnkDatabaseUpgradeMigrate
        '
        Me.lnkDatabaseUpgradeMigrate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDatabaseUpgradeMigrate.BackColor = System.Drawing.SystemColors.Control
        Me.lnkDatabaseUpgradeMigrate.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lnkDatabaseUpgradeMigrate.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDatabaseUpgradeMigrate.LinkText = "Upgrade and migrate to a new database..."
        Me.lnkDatabaseUpgradeMigrate.Location = New System.Drawing.Point(28, 299)
        Me.lnkDatabaseUpgradeMigrate.Name = "lnkDatabaseUpgradeMigrate"
        Me.lnkDatabaseUpgradeMigrate.Size = New System.Drawing.Size(335, 25)
        Me.lnkDatabaseUpgradeMigrate.TabIndex = 413
        '
        'lnkDatabaseCreate
        '
        Me.lnkDatabaseCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lnkDatabaseCreate.BackColor = System.Drawing.SystemColors.Control
        Me.lnkDatabaseCreate.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lnkDatabaseCreate.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkDatabaseCreate.LinkText = "Create a new database..."
        Me.lnkDatabaseCreate.Location = New System.Drawing.Point(28, 274)
        Me.lnkDatabaseCreate.Name = "lnkDatabaseCreate"
        Me.lnkDatabaseCreate.Size = New System.Drawing.Size(335, 25)
        Me.lnkDatabaseCreate.TabIndex = 412
        '
        'CtrlTextSeparator9
        '
        Me.CtrlTextSeparator9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator9.Location = New System.Drawing.Point(13, 251)
        Me.CtrlTextSeparator9.Name = "CtrlTextSeparator9"
        Me.CtrlTextSeparator9.SeparatorText = "Database Utilities"
        Me.CtrlTextSeparator9.Size = New System.Drawing.Size(510, 16)
        Me.CtrlTextSeparator9.TabIndex = 405
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(29, 209)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(398, 40)
        Me.Label2.TabIndex = 439
        Me.Label2.Tag = ""
        Me.Label2.Text = "Enabling or disabling this option requires that you exit and relaunch the DataTrac" & _
            "k Server software."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DatabaseManager
        '
        Me.DatabaseManager.CurrentThread = Nothing
        Me.DatabaseManager.DatabaseAuthenticationType = FendeTix.DranoTro.Components.Data.DatabaseManagement.AuthenticationType.WindowsAuthentication
        Me.DatabaseManager.DatabaseDataReaderAlgorithm = False
        Me.DatabaseManager.DatabaseManagementMode = FendeTix.DranoTro.Components.Data.DatabaseManagement.ManagementMode.Create
        Me.DatabaseManager.DatabaseName = "dranotro"
        Me.DatabaseManager.DatabasePassword = ""
        Me.DatabaseManager.DatabaseProvider = FendeTix.DranoTro.Components.Data.DbProvider.OLEDB
        Me.DatabaseManager.DatabaseServer = Nothing
        Me.DatabaseManager.DatabaseType = FendeTix.DranoTro.Components.Data.DbType.Access
        Me.DatabaseManager.DatabaseUsername = "Admin"
        '
        'ctrlDatabaseConfig
        '
        Me.Controls.Add(Me.pnlBackup)
        Me.Name = "ctrlDatabaseConfig"
        Me.Size = New System.Drawing.Size(526, 443)
        Me.pnlBackup.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlConfig.ResumeLayout(False)
        Me.pnlConfig.PerformLayout()
        CType(Me.imgDatabaseUpgradeMigrate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDataNotExists, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDatabaseSetupWizard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgDatabaseCreate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
