Partial Class frmLogin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents txtUserName As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnConnectionSettings As System.Windows.Forms.Button
    Friend WithEvents pnlLogin As System.Windows.Forms.Panel
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend MagnoBalloon As MagnoBalloon.MagnoBalloon
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblAppName As System.Windows.Forms.Label
    Friend WithEvents btnCheckForUpdates As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents pnlHeader As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoProgressCool2 As FendeTix.DraderelProgressCool
    Friend WithEvents lblStat As System.Windows.Forms.Label
    Friend WithEvents chkRememberUsernamePassword As System.Windows.Forms.CheckBox
    Friend WithEvents imgLogo As System.Windows.Forms.PictureBox
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents imgBanner As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoTip As System.Windows.Forms.ToolTip
    Friend WithEvents btnHelp As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnCheckForUpdates = New System.Windows.Forms.Button()
        Me.btnConnectionSettings = New System.Windows.Forms.Button()
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator()
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.pnlLogin = New System.Windows.Forms.Panel()
        Me.chkRememberUsernamePassword = New System.Windows.Forms.CheckBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblAppName = New System.Windows.Forms.Label()
        Me.pnlHide = New System.Windows.Forms.Panel()
        Me.imgBanner = New System.Windows.Forms.PictureBox()
        Me.lblStat = New System.Windows.Forms.Label()
        Me.MagnoProgressCool2 = New FendeTix.DraderelProgressCool()
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon()
        Me.MagnoPanel1 = New FendeTix.MagnoPanel()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.MagnoPanel3 = New FendeTix.MagnoPanel()
        Me.MagnoPanel2 = New FendeTix.MagnoPanel()
        Me.pnlHeader = New FendeTix.MagnoPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MagnoPanel5 = New FendeTix.MagnoPanel()
        Me.imgLogo = New System.Windows.Forms.PictureBox()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.MagnoTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlLogin.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        CType(Me.imgBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.pnlHeader.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.Transparent
        Me.btnLogin.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogin.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(13, 13)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(115, 23)
        Me.btnLogin.TabIndex = 10
        Me.btnLogin.Text = "&Log In"
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Transparent
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(13, 43)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(115, 23)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "&Close"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnCheckForUpdates
        '
        Me.btnCheckForUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCheckForUpdates.Location = New System.Drawing.Point(13, 167)
        Me.btnCheckForUpdates.Name = "btnCheckForUpdates"
        Me.btnCheckForUpdates.Size = New System.Drawing.Size(115, 23)
        Me.btnCheckForUpdates.TabIndex = 279
        Me.btnCheckForUpdates.Text = "Check for Updates"
        Me.btnCheckForUpdates.Visible = False
        '
        'btnConnectionSettings
        '
        Me.btnConnectionSettings.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnConnectionSettings.Location = New System.Drawing.Point(13, 105)
        Me.btnConnectionSettings.Name = "btnConnectionSettings"
        Me.btnConnectionSettings.Size = New System.Drawing.Size(115, 23)
        Me.btnConnectionSettings.TabIndex = 277
        Me.btnConnectionSettings.Text = "Connection &Settings"
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(14, 154)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Password"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(301, 16)
        Me.CtrlTextSeparator4.TabIndex = 242
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(14, 88)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Username"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(301, 16)
        Me.CtrlTextSeparator3.TabIndex = 241
        '
        'txtUserName
        '
        Me.txtUserName.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUserName.Location = New System.Drawing.Point(14, 114)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(301, 28)
        Me.txtUserName.TabIndex = 0
        '
        'txtPassword
        '
        Me.txtPassword.AcceptsReturn = True
        Me.txtPassword.Font = New System.Drawing.Font("Tahoma", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPassword.Location = New System.Drawing.Point(14, 180)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPassword.Size = New System.Drawing.Size(301, 28)
        Me.txtPassword.TabIndex = 1
        '
        'pnlLogin
        '
        Me.pnlLogin.Controls.Add(Me.chkRememberUsernamePassword)
        Me.pnlLogin.Controls.Add(Me.lblDescription)
        Me.pnlLogin.Controls.Add(Me.lblAppName)
        Me.pnlLogin.Controls.Add(Me.txtPassword)
        Me.pnlLogin.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlLogin.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlLogin.Controls.Add(Me.txtUserName)
        Me.pnlLogin.Location = New System.Drawing.Point(12, 15)
        Me.pnlLogin.Name = "pnlLogin"
        Me.pnlLogin.Size = New System.Drawing.Size(343, 256)
        Me.pnlLogin.TabIndex = 243
        '
        'chkRememberUsernamePassword
        '
        Me.chkRememberUsernamePassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkRememberUsernamePassword.Location = New System.Drawing.Point(14, 217)
        Me.chkRememberUsernamePassword.Name = "chkRememberUsernamePassword"
        Me.chkRememberUsernamePassword.Size = New System.Drawing.Size(233, 24)
        Me.chkRememberUsernamePassword.TabIndex = 247
        Me.chkRememberUsernamePassword.Text = "&Remember username and password"
        '
        'lblDescription
        '
        Me.lblDescription.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDescription.Location = New System.Drawing.Point(14, 25)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(281, 39)
        Me.lblDescription.TabIndex = 245
        Me.lblDescription.Text = "Please enter your username and password to connect."
        Me.lblDescription.UseMnemonic = False
        '
        'lblAppName
        '
        Me.lblAppName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAppName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAppName.Location = New System.Drawing.Point(14, 7)
        Me.lblAppName.Name = "lblAppName"
        Me.lblAppName.Size = New System.Drawing.Size(318, 16)
        Me.lblAppName.TabIndex = 244
        Me.lblAppName.Text = "DranoTro Desktop Client"
        '
        'pnlHide
        '
        Me.pnlHide.Controls.Add(Me.imgBanner)
        Me.pnlHide.Controls.Add(Me.lblStat)
        Me.pnlHide.Controls.Add(Me.MagnoProgressCool2)
        Me.pnlHide.Location = New System.Drawing.Point(19, 305)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(330, 193)
        Me.pnlHide.TabIndex = 321
        Me.pnlHide.Visible = False
        '
        'imgBanner
        '
        Me.imgBanner.Image = My.Resources.Resources.top_banner_client_5
        Me.imgBanner.Location = New System.Drawing.Point(91, 129)
        Me.imgBanner.Name = "imgBanner"
        Me.imgBanner.Size = New System.Drawing.Size(100, 50)
        Me.imgBanner.TabIndex = 15
        Me.imgBanner.TabStop = False
        Me.imgBanner.Visible = False
        '
        'lblStat
        '
        Me.lblStat.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStat.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStat.Location = New System.Drawing.Point(36, 58)
        Me.lblStat.Name = "lblStat"
        Me.lblStat.Size = New System.Drawing.Size(258, 26)
        Me.lblStat.TabIndex = 12
        Me.lblStat.Text = "Connecting to the server..."
        Me.lblStat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MagnoProgressCool2
        '
        Me.MagnoProgressCool2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MagnoProgressCool2.CurrentlyEnabled = True
        Me.MagnoProgressCool2.CurrentStep = 7
        Me.MagnoProgressCool2.Location = New System.Drawing.Point(91, 82)
        Me.MagnoProgressCool2.Name = "MagnoProgressCool2"
        Me.MagnoProgressCool2.Size = New System.Drawing.Size(149, 40)
        Me.MagnoProgressCool2.TabIndex = 14
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.btnHelp)
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel1.Controls.Add(Me.btnCheckForUpdates)
        Me.MagnoPanel1.Controls.Add(Me.btnConnectionSettings)
        Me.MagnoPanel1.Controls.Add(Me.btnLogin)
        Me.MagnoPanel1.Controls.Add(Me.btnCancel)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel1.Location = New System.Drawing.Point(354, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Gradient
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = True
        Me.MagnoPanel1.Size = New System.Drawing.Size(140, 287)
        Me.MagnoPanel1.TabIndex = 322
        '
        'btnHelp
        '
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnHelp.Location = New System.Drawing.Point(13, 136)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(115, 23)
        Me.btnHelp.TabIndex = 281
        Me.btnHelp.Text = "&Help"
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(5, Byte), Integer), CType(CType(5, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelBottom = False
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor.Plain
        Me.MagnoPanel3.PanelEnableGlass = False
        Me.MagnoPanel3.PanelEnableGlassFull = False
        Me.MagnoPanel3.PanelEnableShadow = False
        Me.MagnoPanel3.PanelRedrawLabels = False
        Me.MagnoPanel3.PanelTop = Nothing
        Me.MagnoPanel3.PanelUseGradient = True
        Me.MagnoPanel3.Size = New System.Drawing.Size(1, 287)
        Me.MagnoPanel3.TabIndex = 280
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.pnlHide)
        Me.MagnoPanel2.Controls.Add(Me.pnlLogin)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.Background
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(354, 287)
        Me.MagnoPanel2.TabIndex = 324
        '
        'pnlHeader
        '
        Me.pnlHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(5, Byte), Integer), CType(CType(5, Byte), Integer))
        Me.pnlHeader.Controls.Add(Me.PictureBox1)
        Me.pnlHeader.Controls.Add(Me.MagnoPanel5)
        Me.pnlHeader.Controls.Add(Me.imgLogo)
        Me.pnlHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlHeader.Location = New System.Drawing.Point(0, 0)
        Me.pnlHeader.Name = "pnlHeader"
        Me.pnlHeader.PanelBottom = False
        Me.pnlHeader.PanelColorMode = TheMagnoPanelColor.Custom
        Me.pnlHeader.PanelEnableGlass = True
        Me.pnlHeader.PanelEnableGlassFull = False
        Me.pnlHeader.PanelEnableShadow = False
        Me.pnlHeader.PanelRedrawLabels = False
        Me.pnlHeader.PanelTop = Nothing
        Me.pnlHeader.PanelUseGradient = False
        Me.pnlHeader.Size = New System.Drawing.Size(494, 69)
        Me.pnlHeader.TabIndex = 325
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(14, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(5, Byte), Integer), CType(CType(5, Byte), Integer), CType(CType(5, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 68)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.DarkGray
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(494, 1)
        Me.MagnoPanel5.TabIndex = 2
        '
        'imgLogo
        '
        Me.imgLogo.BackColor = System.Drawing.Color.Transparent
        Me.imgLogo.Image = CType(resources.GetObject("imgLogo.Image"), System.Drawing.Image)
        Me.imgLogo.Location = New System.Drawing.Point(58, -4)
        Me.imgLogo.Name = "imgLogo"
        Me.imgLogo.Size = New System.Drawing.Size(420, 71)
        Me.imgLogo.TabIndex = 8
        Me.imgLogo.TabStop = False
        '
        'pnlMain
        '
        Me.pnlMain.Controls.Add(Me.MagnoPanel2)
        Me.pnlMain.Controls.Add(Me.MagnoPanel1)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 69)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(494, 287)
        Me.pnlMain.TabIndex = 326
        '
        'MagnoTip
        '
        Me.MagnoTip.IsBalloon = True
        Me.MagnoTip.UseAnimation = False
        Me.MagnoTip.UseFading = False
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(494, 356)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.pnlHeader)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlLogin.ResumeLayout(False)
        Me.pnlLogin.PerformLayout()
        Me.pnlHide.ResumeLayout(False)
        CType(Me.imgBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.pnlHeader.ResumeLayout(False)
        Me.pnlHeader.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
