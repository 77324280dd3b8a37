Partial Class SettingsWebClientControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents tbGeneral As TD.SandDock.DockControl
    Friend WithEvents DraderelRenderer1 As FendeTix.MagnoRenderer
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnChange2 As System.Windows.Forms.Button
    Friend WithEvents txtDefaultIncomingFolder As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents lblConfigPasswordRecoveryNotification As FendeTix.MagnoWebLabel
    Friend WithEvents chkForgottenPasswordNotificationEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents imgDefaultLogo As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCustomLogoBrowse As System.Windows.Forms.Button
    Friend WithEvents btnCustomLogoRevert As System.Windows.Forms.Button
    Friend WithEvents imgCustomLogo As System.Windows.Forms.PictureBox
    Friend WithEvents chkUsersAllowModifyContactInfo As System.Windows.Forms.CheckBox
    Friend WithEvents chkUsersAllowRegister As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowUsersTraverseWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents lstScope As System.Windows.Forms.ComboBox
    Friend WithEvents chkHistory As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowUsersEditWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkTechsModifyWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents chkAllowUsersViewWorkOrders As System.Windows.Forms.CheckBox
    Friend WithEvents btnLookupPolicy As System.Windows.Forms.Button
    Friend WithEvents txtUsersDefaultRegistrationPolicy As System.Windows.Forms.TextBox
    Friend WithEvents chkUsersDefaultPolicyInherit As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator5 As FendeTix.ctrlTextSeparator
    Friend WithEvents WebClientFieldEditor As FendeTix.WebClientFieldEditor
    Friend WithEvents lstDefaultRegistrationUserType As System.Windows.Forms.ComboBox
    Friend WithEvents lblAccountType As System.Windows.Forms.Label
    Friend WithEvents chkUsePassthroughAuthentication As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents tbPermissions As TD.SandDock.DockControl
    Friend WithEvents tbAppearanceLogo As TD.SandDock.DockControl
    Friend WithEvents tbFormsFields As TD.SandDock.DockControl
    Friend WithEvents CtrlTextSeparator6 As FendeTix.ctrlTextSeparator
    Friend WithEvents chkShowAccountSettingsLink As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowBulletinsLink As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowKnowledgeBaseLink As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowHistoryLink As System.Windows.Forms.CheckBox
    Friend WithEvents chkShowAboutLink As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator7 As FendeTix.ctrlTextSeparator
    Friend WithEvents chkWebServerEnable As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator8 As FendeTix.ctrlTextSeparator
    Friend WithEvents btnWebClientOpenFolder As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lstThemes As System.Windows.Forms.ComboBox
    Friend WithEvents chkShowCompanyAsLookup As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SettingsWebClientControl))
        Me.rightSandDock = New TD.SandDock.DockContainer()
        Me.tbGeneral = New TD.SandDock.DockControl()
        Me.chkWebServerEnable = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator7 = New FendeTix.ctrlTextSeparator()
        Me.chkShowAboutLink = New System.Windows.Forms.CheckBox()
        Me.chkShowAccountSettingsLink = New System.Windows.Forms.CheckBox()
        Me.chkShowBulletinsLink = New System.Windows.Forms.CheckBox()
        Me.chkShowKnowledgeBaseLink = New System.Windows.Forms.CheckBox()
        Me.chkShowHistoryLink = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator()
        Me.txtDefaultIncomingFolder = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblConfigPasswordRecoveryNotification = New FendeTix.MagnoWebLabel()
        Me.chkForgottenPasswordNotificationEnabled = New System.Windows.Forms.CheckBox()
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnChange2 = New System.Windows.Forms.Button()
        Me.tbPermissions = New TD.SandDock.DockControl()
        Me.chkShowCompanyAsLookup = New System.Windows.Forms.CheckBox()
        Me.chkUsePassthroughAuthentication = New System.Windows.Forms.CheckBox()
        Me.lblAccountType = New System.Windows.Forms.Label()
        Me.chkUsersAllowRegister = New System.Windows.Forms.CheckBox()
        Me.btnLookupPolicy = New System.Windows.Forms.Button()
        Me.chkAllowUsersEditWorkOrders = New System.Windows.Forms.CheckBox()
        Me.chkHistory = New System.Windows.Forms.CheckBox()
        Me.lstDefaultRegistrationUserType = New System.Windows.Forms.ComboBox()
        Me.chkAllowUsersViewWorkOrders = New System.Windows.Forms.CheckBox()
        Me.chkTechsModifyWorkOrders = New System.Windows.Forms.CheckBox()
        Me.txtUsersDefaultRegistrationPolicy = New System.Windows.Forms.TextBox()
        Me.chkAllowUsersTraverseWorkOrders = New System.Windows.Forms.CheckBox()
        Me.chkUsersAllowModifyContactInfo = New System.Windows.Forms.CheckBox()
        Me.lstScope = New System.Windows.Forms.ComboBox()
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator()
        Me.chkUsersDefaultPolicyInherit = New System.Windows.Forms.CheckBox()
        Me.tbAppearanceLogo = New TD.SandDock.DockControl()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lstThemes = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator8 = New FendeTix.ctrlTextSeparator()
        Me.btnWebClientOpenFolder = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator()
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator()
        Me.imgDefaultLogo = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCustomLogoBrowse = New System.Windows.Forms.Button()
        Me.btnCustomLogoRevert = New System.Windows.Forms.Button()
        Me.imgCustomLogo = New System.Windows.Forms.PictureBox()
        Me.tbFormsFields = New TD.SandDock.DockControl()
        Me.WebClientFieldEditor = New FendeTix.WebClientFieldEditor()
        Me.DraderelRenderer1 = New FendeTix.MagnoRenderer(Me.components)
        Me.rightSandDock.SuspendLayout()
        Me.tbGeneral.SuspendLayout()
        DirectCast(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbPermissions.SuspendLayout()
        Me.tbAppearanceLogo.SuspendLayout()
        DirectCast(Me.imgDefaultLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        DirectCast(Me.imgCustomLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbFormsFields.SuspendLayout()
        Me.SuspendLayout()
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.tbGeneral)
        Me.rightSandDock.Controls.Add(Me.tbPermissions)
        Me.rightSandDock.Controls.Add(Me.tbAppearanceLogo)
        Me.rightSandDock.Controls.Add(Me.tbFormsFields)
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(622, 470, New TD.SandDock.DockControl() {Me.tbGeneral, Me.tbPermissions, Me.tbAppearanceLogo, Me.tbFormsFields}, Me.tbGeneral)})
        Me.rightSandDock.Location = New System.Drawing.Point(0, 0)
        Me.rightSandDock.Manager = Nothing
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New FendeTix.MagnoRenderer.CustomRenderer()
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(622, 470)
        Me.rightSandDock.TabIndex = 918
        '
        'tbGeneral
        '
        Me.tbGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.tbGeneral.BorderStyle = TD.SandDock.Rendering.BorderStyle.System3D
        Me.tbGeneral.Closable = False
        Me.tbGeneral.Collapsible = False
        Me.tbGeneral.Controls.Add(Me.chkWebServerEnable)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator7)
        Me.tbGeneral.Controls.Add(Me.chkShowAboutLink)
        Me.tbGeneral.Controls.Add(Me.chkShowAccountSettingsLink)
        Me.tbGeneral.Controls.Add(Me.chkShowBulletinsLink)
        Me.tbGeneral.Controls.Add(Me.chkShowKnowledgeBaseLink)
        Me.tbGeneral.Controls.Add(Me.chkShowHistoryLink)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator2)
        Me.tbGeneral.Controls.Add(Me.txtDefaultIncomingFolder)
        Me.tbGeneral.Controls.Add(Me.Label4)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator3)
        Me.tbGeneral.Controls.Add(Me.Label1)
        Me.tbGeneral.Controls.Add(Me.lblConfigPasswordRecoveryNotification)
        Me.tbGeneral.Controls.Add(Me.chkForgottenPasswordNotificationEnabled)
        Me.tbGeneral.Controls.Add(Me.CtrlTextSeparator1)
        Me.tbGeneral.Controls.Add(Me.PictureBox1)
        Me.tbGeneral.Controls.Add(Me.btnChange2)
        Me.tbGeneral.Guid = New System.Guid("999cdcf4-5190-4dd0-9ae7-f02a5bb9901d")
        Me.tbGeneral.Location = New System.Drawing.Point(0, 25)
        Me.tbGeneral.Name = "tbGeneral"
        Me.tbGeneral.Size = New System.Drawing.Size(622, 422)
        Me.tbGeneral.TabImage = CType(resources.GetObject("tbGeneral.TabImage"), System.Drawing.Image)
        Me.tbGeneral.TabIndex = 1
        Me.tbGeneral.Text = "General"
        '
        'chkWebServerEnable
        '
        Me.chkWebServerEnable.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWebServerEnable.Location = New System.Drawing.Point(13, 33)
        Me.chkWebServerEnable.Name = "chkWebServerEnable"
        Me.chkWebServerEnable.Size = New System.Drawing.Size(406, 24)
        Me.chkWebServerEnable.TabIndex = 376
        Me.chkWebServerEnable.Text = "Enable integrated web server for the DranoTro Web Client."
        '
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator7.SeparatorText = "Web Client"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(580, 16)
        Me.CtrlTextSeparator7.TabIndex = 375
        '
        'chkShowAboutLink
        '
        Me.chkShowAboutLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowAboutLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowAboutLink.Location = New System.Drawing.Point(13, 377)
        Me.chkShowAboutLink.Name = "chkShowAboutLink"
        Me.chkShowAboutLink.Size = New System.Drawing.Size(434, 24)
        Me.chkShowAboutLink.TabIndex = 374
        Me.chkShowAboutLink.Text = "Show About link"
        '
        'chkShowAccountSettingsLink
        '
        Me.chkShowAccountSettingsLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowAccountSettingsLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowAccountSettingsLink.Location = New System.Drawing.Point(13, 353)
        Me.chkShowAccountSettingsLink.Name = "chkShowAccountSettingsLink"
        Me.chkShowAccountSettingsLink.Size = New System.Drawing.Size(434, 24)
        Me.chkShowAccountSettingsLink.TabIndex = 373
        Me.chkShowAccountSettingsLink.Text = "Show Account Settings link"
        '
        'chkShowBulletinsLink
        '
        Me.chkShowBulletinsLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowBulletinsLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowBulletinsLink.Location = New System.Drawing.Point(13, 329)
        Me.chkShowBulletinsLink.Name = "chkShowBulletinsLink"
        Me.chkShowBulletinsLink.Size = New System.Drawing.Size(434, 24)
        Me.chkShowBulletinsLink.TabIndex = 372
        Me.chkShowBulletinsLink.Text = "Show Bulletins link"
        '
        'chkShowKnowledgeBaseLink
        '
        Me.chkShowKnowledgeBaseLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowKnowledgeBaseLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowKnowledgeBaseLink.Location = New System.Drawing.Point(13, 305)
        Me.chkShowKnowledgeBaseLink.Name = "chkShowKnowledgeBaseLink"
        Me.chkShowKnowledgeBaseLink.Size = New System.Drawing.Size(434, 24)
        Me.chkShowKnowledgeBaseLink.TabIndex = 371
        Me.chkShowKnowledgeBaseLink.Text = "Show Knowledge Base link"
        '
        'chkShowHistoryLink
        '
        Me.chkShowHistoryLink.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowHistoryLink.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowHistoryLink.Location = New System.Drawing.Point(13, 281)
        Me.chkShowHistoryLink.Name = "chkShowHistoryLink"
        Me.chkShowHistoryLink.Size = New System.Drawing.Size(434, 24)
        Me.chkShowHistoryLink.TabIndex = 370
        Me.chkShowHistoryLink.Text = "Show History link"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(12, 260)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator2.SeparatorText = "Customize Main Page"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(580, 16)
        Me.CtrlTextSeparator2.TabIndex = 42
        '
        'txtDefaultIncomingFolder
        '
        Me.txtDefaultIncomingFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDefaultIncomingFolder.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDefaultIncomingFolder.Location = New System.Drawing.Point(123, 139)
        Me.txtDefaultIncomingFolder.Name = "txtDefaultIncomingFolder"
        Me.txtDefaultIncomingFolder.ReadOnly = True
        Me.txtDefaultIncomingFolder.Size = New System.Drawing.Size(402, 21)
        Me.txtDefaultIncomingFolder.TabIndex = 33
        Me.txtDefaultIncomingFolder.Text = "\Work Orders"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(58, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(547, 34)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "You can specify a folder into which incoming Work Orders will go when they are su" & _
            "bmitted by requesters using the Web Client."
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(12, 70)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator3.SeparatorText = "Incoming Work Orders Folder"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(580, 16)
        Me.CtrlTextSeparator3.TabIndex = 31
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(58, 138)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 15)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Folder:"
        '
        'lblConfigPasswordRecoveryNotification
        '
        Me.lblConfigPasswordRecoveryNotification.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.lblConfigPasswordRecoveryNotification.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblConfigPasswordRecoveryNotification.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConfigPasswordRecoveryNotification.LinkText = "Click here to configure the password recovery notification."
        Me.lblConfigPasswordRecoveryNotification.Location = New System.Drawing.Point(27, 224)
        Me.lblConfigPasswordRecoveryNotification.Name = "lblConfigPasswordRecoveryNotification"
        Me.lblConfigPasswordRecoveryNotification.Size = New System.Drawing.Size(394, 25)
        Me.lblConfigPasswordRecoveryNotification.TabIndex = 41
        '
        'chkForgottenPasswordNotificationEnabled
        '
        Me.chkForgottenPasswordNotificationEnabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkForgottenPasswordNotificationEnabled.Location = New System.Drawing.Point(13, 199)
        Me.chkForgottenPasswordNotificationEnabled.Name = "chkForgottenPasswordNotificationEnabled"
        Me.chkForgottenPasswordNotificationEnabled.Size = New System.Drawing.Size(406, 24)
        Me.chkForgottenPasswordNotificationEnabled.TabIndex = 40
        Me.chkForgottenPasswordNotificationEnabled.Text = "Enable password recovery notification (forgotten password)."
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(12, 179)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator1.SeparatorText = "Password Recovery Notification"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(580, 16)
        Me.CtrlTextSeparator1.TabIndex = 37
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 96)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'btnChange2
        '
        Me.btnChange2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChange2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnChange2.Location = New System.Drawing.Point(531, 138)
        Me.btnChange2.Name = "btnChange2"
        Me.btnChange2.Size = New System.Drawing.Size(75, 23)
        Me.btnChange2.TabIndex = 34
        Me.btnChange2.Text = "C&hange"
        '
        'tbPermissions
        '
        Me.tbPermissions.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.tbPermissions.BorderStyle = TD.SandDock.Rendering.BorderStyle.System3D
        Me.tbPermissions.Closable = False
        Me.tbPermissions.Collapsible = False
        Me.tbPermissions.Controls.Add(Me.chkShowCompanyAsLookup)
        Me.tbPermissions.Controls.Add(Me.chkUsePassthroughAuthentication)
        Me.tbPermissions.Controls.Add(Me.lblAccountType)
        Me.tbPermissions.Controls.Add(Me.chkUsersAllowRegister)
        Me.tbPermissions.Controls.Add(Me.btnLookupPolicy)
        Me.tbPermissions.Controls.Add(Me.chkAllowUsersEditWorkOrders)
        Me.tbPermissions.Controls.Add(Me.chkHistory)
        Me.tbPermissions.Controls.Add(Me.lstDefaultRegistrationUserType)
        Me.tbPermissions.Controls.Add(Me.chkAllowUsersViewWorkOrders)
        Me.tbPermissions.Controls.Add(Me.chkTechsModifyWorkOrders)
        Me.tbPermissions.Controls.Add(Me.txtUsersDefaultRegistrationPolicy)
        Me.tbPermissions.Controls.Add(Me.chkAllowUsersTraverseWorkOrders)
        Me.tbPermissions.Controls.Add(Me.chkUsersAllowModifyContactInfo)
        Me.tbPermissions.Controls.Add(Me.lstScope)
        Me.tbPermissions.Controls.Add(Me.CtrlTextSeparator4)
        Me.tbPermissions.Controls.Add(Me.chkUsersDefaultPolicyInherit)
        Me.tbPermissions.Guid = New System.Guid("c99a89c7-f973-4ab3-bec2-e9f8540535b3")
        Me.tbPermissions.Location = New System.Drawing.Point(0, 25)
        Me.tbPermissions.Name = "tbPermissions"
        Me.tbPermissions.Size = New System.Drawing.Size(622, 422)
        Me.tbPermissions.TabImage = CType(resources.GetObject("tbPermissions.TabImage"), System.Drawing.Image)
        Me.tbPermissions.TabIndex = 4
        Me.tbPermissions.Text = "Permissions"
        '
        'chkShowCompanyAsLookup
        '
        Me.chkShowCompanyAsLookup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkShowCompanyAsLookup.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowCompanyAsLookup.Location = New System.Drawing.Point(13, 388)
        Me.chkShowCompanyAsLookup.Name = "chkShowCompanyAsLookup"
        Me.chkShowCompanyAsLookup.Size = New System.Drawing.Size(591, 24)
        Me.chkShowCompanyAsLookup.TabIndex = 67
        Me.chkShowCompanyAsLookup.Text = "Show company fields as lookup fields"
        '
        'chkUsePassthroughAuthentication
        '
        Me.chkUsePassthroughAuthentication.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsePassthroughAuthentication.Location = New System.Drawing.Point(13, 30)
        Me.chkUsePassthroughAuthentication.Name = "chkUsePassthroughAuthentication"
        Me.chkUsePassthroughAuthentication.Size = New System.Drawing.Size(418, 24)
        Me.chkUsePassthroughAuthentication.TabIndex = 66
        Me.chkUsePassthroughAuthentication.Text = "Use domain pass-through authentication."
        '
        'lblAccountType
        '
        Me.lblAccountType.Enabled = False
        Me.lblAccountType.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblAccountType.Location = New System.Drawing.Point(31, 80)
        Me.lblAccountType.Name = "lblAccountType"
        Me.lblAccountType.Size = New System.Drawing.Size(333, 20)
        Me.lblAccountType.TabIndex = 65
        Me.lblAccountType.Text = "Newly-registered accounts are classified as:"
        '
        'chkUsersAllowRegister
        '
        Me.chkUsersAllowRegister.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsersAllowRegister.Location = New System.Drawing.Point(13, 54)
        Me.chkUsersAllowRegister.Name = "chkUsersAllowRegister"
        Me.chkUsersAllowRegister.Size = New System.Drawing.Size(418, 24)
        Me.chkUsersAllowRegister.TabIndex = 51
        Me.chkUsersAllowRegister.Text = "Allow users to register new accounts via the Web Client."
        '
        'btnLookupPolicy
        '
        Me.btnLookupPolicy.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLookupPolicy.Enabled = False
        Me.btnLookupPolicy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLookupPolicy.Location = New System.Drawing.Point(534, 153)
        Me.btnLookupPolicy.Name = "btnLookupPolicy"
        Me.btnLookupPolicy.Size = New System.Drawing.Size(75, 23)
        Me.btnLookupPolicy.TabIndex = 61
        Me.btnLookupPolicy.Text = "&Lookup"
        '
        'chkAllowUsersEditWorkOrders
        '
        Me.chkAllowUsersEditWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAllowUsersEditWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowUsersEditWorkOrders.Location = New System.Drawing.Point(13, 239)
        Me.chkAllowUsersEditWorkOrders.Name = "chkAllowUsersEditWorkOrders"
        Me.chkAllowUsersEditWorkOrders.Size = New System.Drawing.Size(434, 24)
        Me.chkAllowUsersEditWorkOrders.TabIndex = 55
        Me.chkAllowUsersEditWorkOrders.Text = "Allow requesters to edit their work orders."
        '
        'chkHistory
        '
        Me.chkHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkHistory.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkHistory.Location = New System.Drawing.Point(13, 320)
        Me.chkHistory.Name = "chkHistory"
        Me.chkHistory.Size = New System.Drawing.Size(587, 29)
        Me.chkHistory.TabIndex = 56
        Me.chkHistory.Text = "In addition to their own work orders and assets, allow users to view the work ord" & _
            "ers and assets of the their respective:"
        '
        'lstDefaultRegistrationUserType
        '
        Me.lstDefaultRegistrationUserType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDefaultRegistrationUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstDefaultRegistrationUserType.Enabled = False
        Me.lstDefaultRegistrationUserType.Items.AddRange(New Object() {"Staff", "Administrator", "Technician", "Customer"})
        Me.lstDefaultRegistrationUserType.Location = New System.Drawing.Point(49, 102)
        Me.lstDefaultRegistrationUserType.Name = "lstDefaultRegistrationUserType"
        Me.lstDefaultRegistrationUserType.Size = New System.Drawing.Size(560, 21)
        Me.lstDefaultRegistrationUserType.TabIndex = 63
        '
        'chkAllowUsersViewWorkOrders
        '
        Me.chkAllowUsersViewWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAllowUsersViewWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowUsersViewWorkOrders.Location = New System.Drawing.Point(13, 214)
        Me.chkAllowUsersViewWorkOrders.Name = "chkAllowUsersViewWorkOrders"
        Me.chkAllowUsersViewWorkOrders.Size = New System.Drawing.Size(434, 24)
        Me.chkAllowUsersViewWorkOrders.TabIndex = 53
        Me.chkAllowUsersViewWorkOrders.Text = "Allow requesters to view their work order details."
        '
        'chkTechsModifyWorkOrders
        '
        Me.chkTechsModifyWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkTechsModifyWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTechsModifyWorkOrders.Location = New System.Drawing.Point(13, 289)
        Me.chkTechsModifyWorkOrders.Name = "chkTechsModifyWorkOrders"
        Me.chkTechsModifyWorkOrders.Size = New System.Drawing.Size(534, 24)
        Me.chkTechsModifyWorkOrders.TabIndex = 54
        Me.chkTechsModifyWorkOrders.Text = "Allow technicians to modify their work orders."
        '
        'txtUsersDefaultRegistrationPolicy
        '
        Me.txtUsersDefaultRegistrationPolicy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUsersDefaultRegistrationPolicy.Enabled = False
        Me.txtUsersDefaultRegistrationPolicy.Location = New System.Drawing.Point(51, 155)
        Me.txtUsersDefaultRegistrationPolicy.Name = "txtUsersDefaultRegistrationPolicy"
        Me.txtUsersDefaultRegistrationPolicy.ReadOnly = True
        Me.txtUsersDefaultRegistrationPolicy.Size = New System.Drawing.Size(475, 21)
        Me.txtUsersDefaultRegistrationPolicy.TabIndex = 60
        '
        'chkAllowUsersTraverseWorkOrders
        '
        Me.chkAllowUsersTraverseWorkOrders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkAllowUsersTraverseWorkOrders.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAllowUsersTraverseWorkOrders.Location = New System.Drawing.Point(13, 264)
        Me.chkAllowUsersTraverseWorkOrders.Name = "chkAllowUsersTraverseWorkOrders"
        Me.chkAllowUsersTraverseWorkOrders.Size = New System.Drawing.Size(526, 24)
        Me.chkAllowUsersTraverseWorkOrders.TabIndex = 58
        Me.chkAllowUsersTraverseWorkOrders.Text = "Allow requesters to view and traverse the folder hierarchy."
        '
        'chkUsersAllowModifyContactInfo
        '
        Me.chkUsersAllowModifyContactInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUsersAllowModifyContactInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsersAllowModifyContactInfo.Location = New System.Drawing.Point(13, 189)
        Me.chkUsersAllowModifyContactInfo.Name = "chkUsersAllowModifyContactInfo"
        Me.chkUsersAllowModifyContactInfo.Size = New System.Drawing.Size(434, 24)
        Me.chkUsersAllowModifyContactInfo.TabIndex = 52
        Me.chkUsersAllowModifyContactInfo.Text = "Allow users to modify their contact information."
        '
        'lstScope
        '
        Me.lstScope.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstScope.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstScope.Enabled = False
        Me.lstScope.Items.AddRange(New Object() {"Companies", "Departments", "Locations"})
        Me.lstScope.Location = New System.Drawing.Point(31, 356)
        Me.lstScope.Name = "lstScope"
        Me.lstScope.Size = New System.Drawing.Size(578, 21)
        Me.lstScope.TabIndex = 57
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator4.SeparatorText = "General Permissions"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(596, 16)
        Me.CtrlTextSeparator4.TabIndex = 64
        '
        'chkUsersDefaultPolicyInherit
        '
        Me.chkUsersDefaultPolicyInherit.Enabled = False
        Me.chkUsersDefaultPolicyInherit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUsersDefaultPolicyInherit.Location = New System.Drawing.Point(31, 127)
        Me.chkUsersDefaultPolicyInherit.Name = "chkUsersDefaultPolicyInherit"
        Me.chkUsersDefaultPolicyInherit.Size = New System.Drawing.Size(454, 24)
        Me.chkUsersDefaultPolicyInherit.TabIndex = 59
        Me.chkUsersDefaultPolicyInherit.Text = "Newly-registered accounts inherit from the following group policy:"
        '
        'tbAppearanceLogo
        '
        Me.tbAppearanceLogo.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.tbAppearanceLogo.BorderStyle = TD.SandDock.Rendering.BorderStyle.System3D
        Me.tbAppearanceLogo.Closable = False
        Me.tbAppearanceLogo.Collapsible = False
        Me.tbAppearanceLogo.Controls.Add(Me.Label6)
        Me.tbAppearanceLogo.Controls.Add(Me.lstThemes)
        Me.tbAppearanceLogo.Controls.Add(Me.Label5)
        Me.tbAppearanceLogo.Controls.Add(Me.CtrlTextSeparator8)
        Me.tbAppearanceLogo.Controls.Add(Me.btnWebClientOpenFolder)
        Me.tbAppearanceLogo.Controls.Add(Me.Label3)
        Me.tbAppearanceLogo.Controls.Add(Me.CtrlTextSeparator6)
        Me.tbAppearanceLogo.Controls.Add(Me.CtrlTextSeparator5)
        Me.tbAppearanceLogo.Controls.Add(Me.imgDefaultLogo)
        Me.tbAppearanceLogo.Controls.Add(Me.Label2)
        Me.tbAppearanceLogo.Controls.Add(Me.btnCustomLogoBrowse)
        Me.tbAppearanceLogo.Controls.Add(Me.btnCustomLogoRevert)
        Me.tbAppearanceLogo.Controls.Add(Me.imgCustomLogo)
        Me.tbAppearanceLogo.Guid = New System.Guid("90227e6c-8320-4ddd-8ee8-9e8eabce9e69")
        Me.tbAppearanceLogo.Location = New System.Drawing.Point(0, 25)
        Me.tbAppearanceLogo.Name = "tbAppearanceLogo"
        Me.tbAppearanceLogo.Size = New System.Drawing.Size(622, 422)
        Me.tbAppearanceLogo.TabImage = CType(resources.GetObject("tbAppearanceLogo.TabImage"), System.Drawing.Image)
        Me.tbAppearanceLogo.TabIndex = 3
        Me.tbAppearanceLogo.Text = "Appearance and Logo"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(11, 349)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 21)
        Me.Label6.TabIndex = 371
        Me.Label6.Text = "Theme:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstThemes
        '
        Me.lstThemes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstThemes.FormattingEnabled = True
        Me.lstThemes.Location = New System.Drawing.Point(66, 346)
        Me.lstThemes.Name = "lstThemes"
        Me.lstThemes.Size = New System.Drawing.Size(540, 21)
        Me.lstThemes.TabIndex = 370
        '
        'Label5
        '
        Me.Label5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(11, 313)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(600, 19)
        Me.Label5.TabIndex = 369
        Me.Label5.Text = "You can choose between one of two themes available for the DranoTro Web Client."
        '
        'CtrlTextSeparator8
        '
        Me.CtrlTextSeparator8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator8.Location = New System.Drawing.Point(11, 289)
        Me.CtrlTextSeparator8.Name = "CtrlTextSeparator8"
        Me.CtrlTextSeparator8.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator8.SeparatorText = "Theme"
        Me.CtrlTextSeparator8.Size = New System.Drawing.Size(596, 16)
        Me.CtrlTextSeparator8.TabIndex = 368
        '
        'btnWebClientOpenFolder
        '
        Me.btnWebClientOpenFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWebClientOpenFolder.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnWebClientOpenFolder.Location = New System.Drawing.Point(488, 254)
        Me.btnWebClientOpenFolder.Name = "btnWebClientOpenFolder"
        Me.btnWebClientOpenFolder.Size = New System.Drawing.Size(120, 23)
        Me.btnWebClientOpenFolder.TabIndex = 367
        Me.btnWebClientOpenFolder.Text = "&Open Folder"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(11, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(600, 50)
        Me.Label3.TabIndex = 366
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(11, 186)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator6.SeparatorText = "Custom Appearance (Colors/Fonts/More)"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(596, 16)
        Me.CtrlTextSeparator6.TabIndex = 365
        '
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator5.SeparatorText = "Logo"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(596, 16)
        Me.CtrlTextSeparator5.TabIndex = 364
        '
        'imgDefaultLogo
        '
        Me.imgDefaultLogo.Image = CType(resources.GetObject("imgDefaultLogo.Image"), System.Drawing.Image)
        Me.imgDefaultLogo.Location = New System.Drawing.Point(24, 100)
        Me.imgDefaultLogo.Name = "imgDefaultLogo"
        Me.imgDefaultLogo.Size = New System.Drawing.Size(304, 51)
        Me.imgDefaultLogo.TabIndex = 363
        Me.imgDefaultLogo.TabStop = False
        Me.imgDefaultLogo.Visible = False
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 160)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(416, 15)
        Me.Label2.TabIndex = 362
        Me.Label2.Text = "It's recommended that the image background be transparent or of a light blue colo" & _
            "r."
        '
        'btnCustomLogoBrowse
        '
        Me.btnCustomLogoBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustomLogoBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCustomLogoBrowse.Location = New System.Drawing.Point(489, 36)
        Me.btnCustomLogoBrowse.Name = "btnCustomLogoBrowse"
        Me.btnCustomLogoBrowse.Size = New System.Drawing.Size(120, 23)
        Me.btnCustomLogoBrowse.TabIndex = 361
        Me.btnCustomLogoBrowse.Text = "&Change Image"
        '
        'btnCustomLogoRevert
        '
        Me.btnCustomLogoRevert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustomLogoRevert.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCustomLogoRevert.Location = New System.Drawing.Point(489, 67)
        Me.btnCustomLogoRevert.Name = "btnCustomLogoRevert"
        Me.btnCustomLogoRevert.Size = New System.Drawing.Size(120, 23)
        Me.btnCustomLogoRevert.TabIndex = 360
        Me.btnCustomLogoRevert.Text = "Revert to Default"
        '
        'imgCustomLogo
        '
        Me.imgCustomLogo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.imgCustomLogo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.imgCustomLogo.Location = New System.Drawing.Point(11, 36)
        Me.imgCustomLogo.Name = "imgCustomLogo"
        Me.imgCustomLogo.Size = New System.Drawing.Size(464, 117)
        Me.imgCustomLogo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgCustomLogo.TabIndex = 359
        Me.imgCustomLogo.TabStop = False
        '
        'tbFormsFields
        '
        Me.tbFormsFields.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.tbFormsFields.BorderStyle = TD.SandDock.Rendering.BorderStyle.System3D
        Me.tbFormsFields.Closable = False
        Me.tbFormsFields.Collapsible = False
        Me.tbFormsFields.Controls.Add(Me.WebClientFieldEditor)
        Me.tbFormsFields.Guid = New System.Guid("e6bc8e55-8de5-404d-9dfb-8c08e3d90048")
        Me.tbFormsFields.Location = New System.Drawing.Point(0, 25)
        Me.tbFormsFields.Name = "tbFormsFields"
        Me.tbFormsFields.Size = New System.Drawing.Size(622, 422)
        Me.tbFormsFields.TabImage = CType(resources.GetObject("tbFormsFields.TabImage"), System.Drawing.Image)
        Me.tbFormsFields.TabIndex = 2
        Me.tbFormsFields.Text = "Forms and Fields"
        Me.tbFormsFields.Visible = False
        '
        'WebClientFieldEditor
        '
        Me.WebClientFieldEditor.CurrentParentControl = Nothing
        Me.WebClientFieldEditor.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebClientFieldEditor.Location = New System.Drawing.Point(1, 1)
        Me.WebClientFieldEditor.Name = "WebClientFieldEditor"
        Me.WebClientFieldEditor.Size = New System.Drawing.Size(620, 420)
        Me.WebClientFieldEditor.TabIndex = 0
        '
        'DraderelRenderer1
        '
        Me.DraderelRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.DraderelRenderer1.CurrentRenderer = New FendeTix.MagnoRenderer.CustomRenderer()
        '
        'SettingsWebClientControl
        '
        Me.Controls.Add(Me.rightSandDock)
        Me.Name = "SettingsWebClientControl"
        Me.Size = New System.Drawing.Size(622, 470)
        Me.rightSandDock.ResumeLayout(False)
        Me.tbGeneral.ResumeLayout(False)
        Me.tbGeneral.PerformLayout()
        DirectCast(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbPermissions.ResumeLayout(False)
        Me.tbPermissions.PerformLayout()
        Me.tbAppearanceLogo.ResumeLayout(False)
        DirectCast(Me.imgDefaultLogo, System.ComponentModel.ISupportInitialize).EndInit()
        DirectCast(Me.imgCustomLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbFormsFields.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
