<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatabaseUseExistingDatabase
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatabaseUseExistingDatabase))
        Me.txtDatabasePassword = New System.Windows.Forms.TextBox
        Me.txtDatabaseUsername = New System.Windows.Forms.TextBox
        Me.txtDatabaseName = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.lstDatabaseType = New System.Windows.Forms.ComboBox
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.chkUseWindowsAuthentication = New System.Windows.Forms.RadioButton
        Me.chkUseDatabaseAuthentication = New System.Windows.Forms.RadioButton
        Me.btnTestConnection = New System.Windows.Forms.Button
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.CtrlDatabaseIncompatibleX641 = New FendeTix.ctrlDatabaseIncompatibleX64
        Me.btnBrowseObject = New FendeTix.DraderelButton
        Me.pnlAuthenticationCredentials = New System.Windows.Forms.GroupBox
        Me.pnlSubAuthentication = New System.Windows.Forms.Panel
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel6 = New FendeTix.MagnoPanel
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.DatabaseManager = New FendeTix.DranoTro.Components.Data.DatabaseManagement
        Me.MagnoPanel1.SuspendLayout()
        Me.pnlAuthenticationCredentials.SuspendLayout()
        Me.pnlSubAuthentication.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtDatabasePassword
        '
        Me.txtDatabasePassword.Location = New System.Drawing.Point(15, 83)
        Me.txtDatabasePassword.Name = "txtDatabasePassword"
        Me.txtDatabasePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtDatabasePassword.Size = New System.Drawing.Size(214, 20)
        Me.txtDatabasePassword.TabIndex = 22
        '
        'txtDatabaseUsername
        '
        Me.txtDatabaseUsername.Location = New System.Drawing.Point(15, 31)
        Me.txtDatabaseUsername.Name = "txtDatabaseUsername"
        Me.txtDatabaseUsername.Size = New System.Drawing.Size(214, 20)
        Me.txtDatabaseUsername.TabIndex = 21
        '
        'txtDatabaseName
        '
        Me.txtDatabaseName.Location = New System.Drawing.Point(166, 83)
        Me.txtDatabaseName.Name = "txtDatabaseName"
        Me.txtDatabaseName.Size = New System.Drawing.Size(268, 20)
        Me.txtDatabaseName.TabIndex = 20
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(15, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(214, 15)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "Password:"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(15, 5)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(214, 15)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "Usename:"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(15, 86)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(151, 15)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "Database location or server:"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(15, 47)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Use database:"
        '
        'lstDatabaseType
        '
        Me.lstDatabaseType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDatabaseType.Items.AddRange(New Object() {"Microsoft Access database", "Microsoft SQL Server 2000/2005/2008 or MSDE database", "MySQL database"})
        Me.lstDatabaseType.Location = New System.Drawing.Point(166, 44)
        Me.lstDatabaseType.Name = "lstDatabaseType"
        Me.lstDatabaseType.Size = New System.Drawing.Size(296, 21)
        Me.lstDatabaseType.TabIndex = 13
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(15, 12)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator1.SeparatorText = "Database Configuration"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(445, 16)
        Me.CtrlTextSeparator1.TabIndex = 23
        '
        'chkUseWindowsAuthentication
        '
        Me.chkUseWindowsAuthentication.Checked = True
        Me.chkUseWindowsAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseWindowsAuthentication.Location = New System.Drawing.Point(15, 23)
        Me.chkUseWindowsAuthentication.Name = "chkUseWindowsAuthentication"
        Me.chkUseWindowsAuthentication.Size = New System.Drawing.Size(214, 24)
        Me.chkUseWindowsAuthentication.TabIndex = 24
        Me.chkUseWindowsAuthentication.TabStop = True
        Me.chkUseWindowsAuthentication.Text = "Use Windows Authentication"
        '
        'chkUseDatabaseAuthentication
        '
        Me.chkUseDatabaseAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUseDatabaseAuthentication.Location = New System.Drawing.Point(15, 51)
        Me.chkUseDatabaseAuthentication.Name = "chkUseDatabaseAuthentication"
        Me.chkUseDatabaseAuthentication.Size = New System.Drawing.Size(214, 24)
        Me.chkUseDatabaseAuthentication.TabIndex = 25
        Me.chkUseDatabaseAuthentication.Text = "Use Database Authentication"
        '
        'btnTestConnection
        '
        Me.btnTestConnection.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTestConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTestConnection.Location = New System.Drawing.Point(342, 128)
        Me.btnTestConnection.Name = "btnTestConnection"
        Me.btnTestConnection.Size = New System.Drawing.Size(120, 23)
        Me.btnTestConnection.TabIndex = 26
        Me.btnTestConnection.Text = "&Test Connection"
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.CtrlDatabaseIncompatibleX641)
        Me.MagnoPanel1.Controls.Add(Me.btnBrowseObject)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.lstDatabaseType)
        Me.MagnoPanel1.Controls.Add(Me.CtrlTextSeparator1)
        Me.MagnoPanel1.Controls.Add(Me.txtDatabaseName)
        Me.MagnoPanel1.Controls.Add(Me.btnTestConnection)
        Me.MagnoPanel1.Controls.Add(Me.Label3)
        Me.MagnoPanel1.Controls.Add(Me.pnlAuthenticationCredentials)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 52)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.BackColor
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(476, 386)
        Me.MagnoPanel1.TabIndex = 27
        '
        'CtrlDatabaseIncompatibleX641
        '
        Me.CtrlDatabaseIncompatibleX641.Location = New System.Drawing.Point(12, 323)
        Me.CtrlDatabaseIncompatibleX641.Name = "CtrlDatabaseIncompatibleX641"
        Me.CtrlDatabaseIncompatibleX641.Size = New System.Drawing.Size(448, 52)
        Me.CtrlDatabaseIncompatibleX641.TabIndex = 910
        '
        'btnBrowseObject
        '
        Me.btnBrowseObject.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseObject.ButtonImage = CType(resources.GetObject("btnBrowseObject.ButtonImage"), System.Drawing.Image)
        Me.btnBrowseObject.DropDown = False
        Me.btnBrowseObject.DropDownContextMenu = Nothing
        Me.btnBrowseObject.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseObject.Location = New System.Drawing.Point(439, 83)
        Me.btnBrowseObject.Name = "btnBrowseObject"
        Me.btnBrowseObject.Size = New System.Drawing.Size(23, 20)
        Me.btnBrowseObject.TabIndex = 909
        Me.btnBrowseObject.Text = "..."
        '
        'pnlAuthenticationCredentials
        '
        Me.pnlAuthenticationCredentials.Controls.Add(Me.chkUseDatabaseAuthentication)
        Me.pnlAuthenticationCredentials.Controls.Add(Me.chkUseWindowsAuthentication)
        Me.pnlAuthenticationCredentials.Controls.Add(Me.pnlSubAuthentication)
        Me.pnlAuthenticationCredentials.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pnlAuthenticationCredentials.Location = New System.Drawing.Point(15, 124)
        Me.pnlAuthenticationCredentials.Name = "pnlAuthenticationCredentials"
        Me.pnlAuthenticationCredentials.Size = New System.Drawing.Size(256, 194)
        Me.pnlAuthenticationCredentials.TabIndex = 27
        Me.pnlAuthenticationCredentials.TabStop = False
        Me.pnlAuthenticationCredentials.Text = "Authentication Credentials"
        '
        'pnlSubAuthentication
        '
        Me.pnlSubAuthentication.Controls.Add(Me.txtDatabaseUsername)
        Me.pnlSubAuthentication.Controls.Add(Me.Label5)
        Me.pnlSubAuthentication.Controls.Add(Me.Label4)
        Me.pnlSubAuthentication.Controls.Add(Me.txtDatabasePassword)
        Me.pnlSubAuthentication.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlSubAuthentication.Location = New System.Drawing.Point(3, 80)
        Me.pnlSubAuthentication.Name = "pnlSubAuthentication"
        Me.pnlSubAuthentication.Size = New System.Drawing.Size(250, 111)
        Me.pnlSubAuthentication.TabIndex = 26
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.lblStatus)
        Me.MagnoPanel2.Controls.Add(Me.lblTitle)
        Me.MagnoPanel2.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.MainColor
        Me.MagnoPanel2.PanelEnableGlass = True
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = True
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(476, 52)
        Me.MagnoPanel2.TabIndex = 28
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 31)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Use and existing DranoTro System database"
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
        Me.lblTitle.Text = "Connect to Existing Database"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(15, 11)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(105, Byte), Integer), CType(CType(55, Byte), Integer), CType(CType(45, Byte), Integer))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelBottom = False
        Me.MagnoPanel6.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkBorder
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelEnableGlassFull = False
        Me.MagnoPanel6.PanelEnableShadow = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelTop = Nothing
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(476, 1)
        Me.MagnoPanel6.TabIndex = 0
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.btnOK)
        Me.MagnoPanel4.Controls.Add(Me.btnCancel)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 438)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelBottom = False
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.BackColor
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelEnableGlassFull = False
        Me.MagnoPanel4.PanelEnableShadow = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelTop = Nothing
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(476, 47)
        Me.MagnoPanel4.TabIndex = 29
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(308, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(387, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(118, Byte), Integer), CType(CType(62, Byte), Integer), CType(CType(50, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.MainColor
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(476, 1)
        Me.MagnoPanel5.TabIndex = 1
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
        'frmDatabaseUseExistingDatabase
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(476, 485)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatabaseUseExistingDatabase"
        Me.ShowInTaskbar = False
        Me.Text = "Connect to Existing Database"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel1.PerformLayout()
        Me.pnlAuthenticationCredentials.ResumeLayout(False)
        Me.pnlSubAuthentication.ResumeLayout(False)
        Me.pnlSubAuthentication.PerformLayout()
        Me.MagnoPanel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstDatabaseType As System.Windows.Forms.ComboBox
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents btnTestConnection As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel6 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel4 As FendeTix.MagnoPanel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents pnlAuthenticationCredentials As System.Windows.Forms.GroupBox
    Friend WithEvents pnlSubAuthentication As System.Windows.Forms.Panel
    Friend WithEvents btnBrowseObject As FendeTix.DraderelButton
    Friend WithEvents chkUseWindowsAuthentication As System.Windows.Forms.RadioButton
    Friend WithEvents chkUseDatabaseAuthentication As System.Windows.Forms.RadioButton
    Friend WithEvents DatabaseManager As FendeTix.DranoTro.Components.Data.DatabaseManagement
    Friend WithEvents txtDatabaseName As System.Windows.Forms.TextBox
    Friend WithEvents txtDatabasePassword As System.Windows.Forms.TextBox
    Friend WithEvents CtrlDatabaseIncompatibleX641 As FendeTix.ctrlDatabaseIncompatibleX64
    Friend WithEvents txtDatabaseUsername As System.Windows.Forms.TextBox
End Class
