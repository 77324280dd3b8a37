<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductRegistrationDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductRegistrationDialog))
        Me.pnlRegister = New MagnoPanel
        Me.pnlRegisterFile = New System.Windows.Forms.Panel
        Me.btnBrowse = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtLicenseFilePath = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkRegisterFile = New System.Windows.Forms.RadioButton
        Me.pnlRegisterKey = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtLicenseKey = New System.Windows.Forms.TextBox
        Me.chkRegisterKey = New System.Windows.Forms.RadioButton
        Me.lblExtension = New MagnoWebLabel
        Me.MagnoPanel4 = New MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnRegister = New System.Windows.Forms.Button
        Me.MagnoPanel5 = New MagnoPanel
        Me.MagnoPanel3 = New MagnoPanel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel6 = New MagnoPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.pnlRegistrationComplete = New MagnoPanel
        Me.lblRegistrationInformation = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.pnlValidating = New MagnoPanel
        Me.lblStat = New System.Windows.Forms.Label
        Me.MagnoProgressCool2 = New DraderelProgressCool
        Me.lblPurchase = New MagnoWebLabel
        Me.pnlRegister.SuspendLayout()
        Me.pnlRegisterFile.SuspendLayout()
        Me.pnlRegisterKey.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.MagnoPanel3.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRegistrationComplete.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlValidating.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlRegister
        '
        Me.pnlRegister.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlRegister.Controls.Add(Me.pnlRegisterFile)
        Me.pnlRegister.Controls.Add(Me.chkRegisterFile)
        Me.pnlRegister.Controls.Add(Me.pnlRegisterKey)
        Me.pnlRegister.Controls.Add(Me.chkRegisterKey)
        Me.pnlRegister.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRegister.Location = New System.Drawing.Point(0, 52)
        Me.pnlRegister.Name = "pnlRegister"
        Me.pnlRegister.PanelBottom = False
        Me.pnlRegister.PanelColorMode = TheMagnoPanelColor.BackColor
        Me.pnlRegister.PanelEnableGlass = False
        Me.pnlRegister.PanelEnableGlassFull = False
        Me.pnlRegister.PanelEnableShadow = False
        Me.pnlRegister.PanelRedrawLabels = False
        Me.pnlRegister.PanelTop = Nothing
        Me.pnlRegister.PanelUseGradient = False
        Me.pnlRegister.Size = New System.Drawing.Size(581, 331)
        Me.pnlRegister.TabIndex = 1
        '
        'pnlRegisterFile
        '
        Me.pnlRegisterFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRegisterFile.Controls.Add(Me.btnBrowse)
        Me.pnlRegisterFile.Controls.Add(Me.Label5)
        Me.pnlRegisterFile.Controls.Add(Me.txtLicenseFilePath)
        Me.pnlRegisterFile.Controls.Add(Me.Label2)
        Me.pnlRegisterFile.Enabled = False
        Me.pnlRegisterFile.Location = New System.Drawing.Point(0, 193)
        Me.pnlRegisterFile.Name = "pnlRegisterFile"
        Me.pnlRegisterFile.Size = New System.Drawing.Size(582, 90)
        Me.pnlRegisterFile.TabIndex = 11
        '
        'btnBrowse
        '
        Me.btnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowse.Location = New System.Drawing.Point(484, 54)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(75, 23)
        Me.btnBrowse.TabIndex = 9
        Me.btnBrowse.Text = "&Browse..."
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(39, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(104, 15)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Path to license file:"
        '
        'txtLicenseFilePath
        '
        Me.txtLicenseFilePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicenseFilePath.Location = New System.Drawing.Point(145, 55)
        Me.txtLicenseFilePath.Name = "txtLicenseFilePath"
        Me.txtLicenseFilePath.ReadOnly = True
        Me.txtLicenseFilePath.Size = New System.Drawing.Size(333, 21)
        Me.txtLicenseFilePath.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(39, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(527, 36)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Choose this option to register your license with a license file.  You must request a license file from Fendetix to register using this option.  Does not require an internet connection."
        '
        'chkRegisterFile
        '
        Me.chkRegisterFile.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRegisterFile.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegisterFile.Location = New System.Drawing.Point(20, 173)
        Me.chkRegisterFile.Name = "chkRegisterFile"
        Me.chkRegisterFile.Size = New System.Drawing.Size(387, 24)
        Me.chkRegisterFile.TabIndex = 1
        Me.chkRegisterFile.Text = "Register license manually with a license file"
        '
        'pnlRegisterKey
        '
        Me.pnlRegisterKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRegisterKey.Controls.Add(Me.Label1)
        Me.pnlRegisterKey.Controls.Add(Me.Label6)
        Me.pnlRegisterKey.Controls.Add(Me.Label4)
        Me.pnlRegisterKey.Controls.Add(Me.Label3)
        Me.pnlRegisterKey.Controls.Add(Me.txtLicenseKey)
        Me.pnlRegisterKey.Location = New System.Drawing.Point(0, 31)
        Me.pnlRegisterKey.Name = "pnlRegisterKey"
        Me.pnlRegisterKey.Size = New System.Drawing.Size(582, 136)
        Me.pnlRegisterKey.TabIndex = 10
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(39, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(527, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Automatically connects to the internet to validate your license key."
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(39, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(527, 33)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "To register your license, enter the 12-digit license key you received when you purchased the product, and then click Register License."
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(145, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(426, 15)
        Me.Label4.TabIndex = 6
        Me.Label4.Tag = "C3E37C14-E583"
        Me.Label4.Text = "License key is in the format XXXXXXXX-XXXX"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(39, 78)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 15)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "License key:"
        '
        'txtLicenseKey
        '
        Me.txtLicenseKey.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLicenseKey.Location = New System.Drawing.Point(145, 77)
        Me.txtLicenseKey.Name = "txtLicenseKey"
        Me.txtLicenseKey.Size = New System.Drawing.Size(414, 21)
        Me.txtLicenseKey.TabIndex = 4
        '
        'chkRegisterKey
        '
        Me.chkRegisterKey.Checked = True
        Me.chkRegisterKey.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRegisterKey.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkRegisterKey.Location = New System.Drawing.Point(20, 11)
        Me.chkRegisterKey.Name = "chkRegisterKey"
        Me.chkRegisterKey.Size = New System.Drawing.Size(387, 24)
        Me.chkRegisterKey.TabIndex = 0
        Me.chkRegisterKey.TabStop = True
        Me.chkRegisterKey.Text = "Register license automatically over the internet"
        '
        'lblExtension
        '
        Me.lblExtension.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblExtension.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblExtension.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExtension.LinkText = "Need a trial extension?"
        Me.lblExtension.Location = New System.Drawing.Point(8, 10)
        Me.lblExtension.Name = "lblExtension"
        Me.lblExtension.Size = New System.Drawing.Size(135, 25)
        Me.lblExtension.TabIndex = 14
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.lblPurchase)
        Me.MagnoPanel4.Controls.Add(Me.btnCancel)
        Me.MagnoPanel4.Controls.Add(Me.btnRegister)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Controls.Add(Me.lblExtension)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 383)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelBottom = False
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.BackColor
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelEnableGlassFull = False
        Me.MagnoPanel4.PanelEnableShadow = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelTop = Nothing
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(581, 47)
        Me.MagnoPanel4.TabIndex = 30
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(492, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnRegister
        '
        Me.btnRegister.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRegister.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.Location = New System.Drawing.Point(362, 12)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(125, 23)
        Me.btnRegister.TabIndex = 2
        Me.btnRegister.Text = "&Register License"
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(162, Byte), Integer), CType(CType(207, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.MainColor
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(581, 1)
        Me.MagnoPanel5.TabIndex = 1
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.lblTitle)
        Me.MagnoPanel3.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel3.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel3.Controls.Add(Me.lblStatus)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelBottom = False
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor.TopPanel
        Me.MagnoPanel3.PanelEnableGlass = True
        Me.MagnoPanel3.PanelEnableGlassFull = False
        Me.MagnoPanel3.PanelEnableShadow = False
        Me.MagnoPanel3.PanelRedrawLabels = True
        Me.MagnoPanel3.PanelTop = Nothing
        Me.MagnoPanel3.PanelUseGradient = False
        Me.MagnoPanel3.Size = New System.Drawing.Size(581, 52)
        Me.MagnoPanel3.TabIndex = 32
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
        Me.lblTitle.Text = "Register Your License"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 11)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelBottom = False
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor.DarkBorder2
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelEnableGlassFull = False
        Me.MagnoPanel6.PanelEnableShadow = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelTop = Nothing
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(581, 1)
        Me.MagnoPanel6.TabIndex = 0
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(55, 28)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Register your license automatically over the internet or from a license file"
        '
        'pnlRegistrationComplete
        '
        Me.pnlRegistrationComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlRegistrationComplete.Controls.Add(Me.lblRegistrationInformation)
        Me.pnlRegistrationComplete.Controls.Add(Me.PictureBox2)
        Me.pnlRegistrationComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlRegistrationComplete.Location = New System.Drawing.Point(0, 0)
        Me.pnlRegistrationComplete.Name = "pnlRegistrationComplete"
        Me.pnlRegistrationComplete.PanelBottom = False
        Me.pnlRegistrationComplete.PanelColorMode = TheMagnoPanelColor.BackColor
        Me.pnlRegistrationComplete.PanelEnableGlass = False
        Me.pnlRegistrationComplete.PanelEnableGlassFull = False
        Me.pnlRegistrationComplete.PanelEnableShadow = False
        Me.pnlRegistrationComplete.PanelRedrawLabels = False
        Me.pnlRegistrationComplete.PanelTop = Nothing
        Me.pnlRegistrationComplete.PanelUseGradient = False
        Me.pnlRegistrationComplete.Size = New System.Drawing.Size(581, 430)
        Me.pnlRegistrationComplete.TabIndex = 33
        '
        'lblRegistrationInformation
        '
        Me.lblRegistrationInformation.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblRegistrationInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRegistrationInformation.Location = New System.Drawing.Point(204, 206)
        Me.lblRegistrationInformation.Name = "lblRegistrationInformation"
        Me.lblRegistrationInformation.Size = New System.Drawing.Size(216, 25)
        Me.lblRegistrationInformation.TabIndex = 12
        Me.lblRegistrationInformation.Text = "Your license for this software is registered."
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(161, 199)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox2.TabIndex = 13
        Me.PictureBox2.TabStop = False
        '
        'pnlValidating
        '
        Me.pnlValidating.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlValidating.Controls.Add(Me.lblStat)
        Me.pnlValidating.Controls.Add(Me.MagnoProgressCool2)
        Me.pnlValidating.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlValidating.Location = New System.Drawing.Point(0, 0)
        Me.pnlValidating.Name = "pnlValidating"
        Me.pnlValidating.PanelBottom = False
        Me.pnlValidating.PanelColorMode = TheMagnoPanelColor.BackColor
        Me.pnlValidating.PanelEnableGlass = False
        Me.pnlValidating.PanelEnableGlassFull = False
        Me.pnlValidating.PanelEnableShadow = False
        Me.pnlValidating.PanelRedrawLabels = False
        Me.pnlValidating.PanelTop = Nothing
        Me.pnlValidating.PanelUseGradient = False
        Me.pnlValidating.Size = New System.Drawing.Size(581, 430)
        Me.pnlValidating.TabIndex = 34
        '
        'lblStat
        '
        Me.lblStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(161, 183)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(258, 26)
        Me.lblStat.TabIndex = 18
        Me.lblStat.Text = "Please wait while your license key is validated..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MagnoProgressCool2
        '
        Me.MagnoProgressCool2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MagnoProgressCool2.CurrentlyEnabled = True
        Me.MagnoProgressCool2.CurrentStep = 3
        Me.MagnoProgressCool2.Location = New System.Drawing.Point(216, 207)
        Me.MagnoProgressCool2.Name = "MagnoProgressCool2"
        Me.MagnoProgressCool2.Size = New System.Drawing.Size(149, 40)
        Me.MagnoProgressCool2.TabIndex = 19
        '
        'lblPurchase
        '
        Me.lblPurchase.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblPurchase.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblPurchase.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPurchase.LinkText = "Purchase online now."
        Me.lblPurchase.Location = New System.Drawing.Point(134, 10)
        Me.lblPurchase.Name = "lblPurchase"
        Me.lblPurchase.Size = New System.Drawing.Size(135, 25)
        Me.lblPurchase.TabIndex = 15
        '
        'ProductRegistrationDialog
        '
        Me.AcceptButton = Me.btnRegister
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(581, 430)
        Me.Controls.Add(Me.pnlRegister)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Controls.Add(Me.MagnoPanel3)
        Me.Controls.Add(Me.pnlValidating)
        Me.Controls.Add(Me.pnlRegistrationComplete)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ProductRegistrationDialog"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Product Registration"
        Me.pnlRegister.ResumeLayout(False)
        Me.pnlRegisterFile.ResumeLayout(False)
        Me.pnlRegisterFile.PerformLayout()
        Me.pnlRegisterKey.ResumeLayout(False)
        Me.pnlRegisterKey.PerformLayout()
        Me.MagnoPanel4.ResumeLayout(False)
        Me.MagnoPanel3.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRegistrationComplete.ResumeLayout(False)
        Me.pnlRegistrationComplete.PerformLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlValidating.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents MagnoPanel5 As MagnoPanel
    Friend WithEvents MagnoPanel3 As MagnoPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel6 As MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblExtension As MagnoWebLabel
    Friend WithEvents pnlRegistrationComplete As MagnoPanel
    Friend WithEvents pnlValidating As MagnoPanel
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents MagnoProgressCool2 As DraderelProgressCool
    Friend WithEvents lblRegistrationInformation As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlRegisterFile As System.Windows.Forms.Panel
    Friend WithEvents chkRegisterFile As System.Windows.Forms.RadioButton
    Friend WithEvents pnlRegisterKey As System.Windows.Forms.Panel
    Friend WithEvents chkRegisterKey As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents pnlRegister As MagnoPanel
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents lblPurchase As MagnoWebLabel
    Friend WithEvents txtLicenseFilePath As System.Windows.Forms.TextBox
End Class
