<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class pnlMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents CtrlSeparator2 As ctrlSeparator
    Friend WithEvents pnlServer As DranoTroPanel
    Friend WithEvents pnlMidServer As DraderelPanel
    Friend WithEvents pnlConfig As DranoTroPanel
    Friend WithEvents pnlMidConfig As DraderelPanel
    Friend WithEvents ctrlHeaderConfig As ctrlPanelHeader
    Friend WithEvents pnlMidConnections As DraderelPanel
    Friend WithEvents lblStartServer As ctrlLinkLabel
    Friend WithEvents lblConfigSettings As ctrlLinkLabel
    Friend WithEvents lblConfigUsers As ctrlLinkLabel
    Friend WithEvents lblConfigFolders As ctrlLinkLabel
    Friend WithEvents lblViewServerLog As ctrlLinkLabel
    Friend WithEvents lblViewConnectedClients As ctrlLinkLabel
    Friend WithEvents ctrlHeaderServer As ctrlPanelHeader
    Friend WithEvents ctrlHeaderTasks As ctrlPanelHeader
    Friend WithEvents pnlTasks As DranoTroPanel
    Friend WithEvents lblWebClient As ctrlLinkLabel
    Friend WithEvents lblProductRegistration As ctrlLinkLabel
    Friend WithEvents lblViewBulletins As ctrlLinkLabel
    Friend WithEvents CtrlSeparator1 As ctrlSeparator
    Friend WithEvents CtrlSeparator3 As ctrlSeparator
    Friend WithEvents lblEmailSettings As ctrlLinkLabel
    Friend WithEvents lblAutomationSettings As ctrlLinkLabel
    Friend WithEvents lblWebClientSettings As ctrlLinkLabel
    Friend WithEvents DraderelPanel1 As DraderelPanel


    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(pnlMain))
        Me.pnlTasks = New FendeTix.DranoTroPanel
        Me.pnlMidConnections = New FendeTix.DraderelPanel
        Me.CtrlSeparator1 = New FendeTix.ctrlSeparator
        Me.lblWebClient = New FendeTix.ctrlLinkLabel
        Me.lblViewBulletins = New FendeTix.ctrlLinkLabel
        Me.lblViewServerLog = New FendeTix.ctrlLinkLabel
        Me.lblViewConnectedClients = New FendeTix.ctrlLinkLabel
        Me.lblProductRegistration = New FendeTix.ctrlLinkLabel
        Me.ctrlHeaderTasks = New FendeTix.ctrlPanelHeader
        Me.pnlConfig = New FendeTix.DranoTroPanel
        Me.pnlMidConfig = New FendeTix.DraderelPanel
        Me.lblEmailSettings = New FendeTix.ctrlLinkLabel
        Me.lblAutomationSettings = New FendeTix.ctrlLinkLabel
        Me.lblWebClientSettings = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator3 = New FendeTix.ctrlSeparator
        Me.lblConfigSettings = New FendeTix.ctrlLinkLabel
        Me.CtrlSeparator2 = New FendeTix.ctrlSeparator
        Me.lblConfigUsers = New FendeTix.ctrlLinkLabel
        Me.lblConfigFolders = New FendeTix.ctrlLinkLabel
        Me.ctrlHeaderConfig = New FendeTix.ctrlPanelHeader
        Me.pnlServer = New FendeTix.DranoTroPanel
        Me.pnlMidServer = New FendeTix.DraderelPanel
        Me.lblStartServer = New FendeTix.ctrlLinkLabel
        Me.ctrlHeaderServer = New FendeTix.ctrlPanelHeader
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.pnlTasks.SuspendLayout()
        Me.pnlMidConnections.SuspendLayout()
        Me.pnlConfig.SuspendLayout()
        Me.pnlMidConfig.SuspendLayout()
        Me.pnlServer.SuspendLayout()
        Me.pnlMidServer.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTasks
        '
        Me.pnlTasks.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlTasks.AutoPaintBorder = True
        Me.pnlTasks.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnlTasks.Controls.Add(Me.pnlMidConnections)
        Me.pnlTasks.Controls.Add(Me.ctrlHeaderTasks)
        Me.pnlTasks.Location = New System.Drawing.Point(7, 357)
        Me.pnlTasks.MinimizationMode = FendeTix.TheMinimizationMode.ControlCurrentHeight
        Me.pnlTasks.Name = "pnlTasks"
        Me.pnlTasks.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlTasks.PanelUseGradient = True
        Me.pnlTasks.Size = New System.Drawing.Size(199, 195)
        Me.pnlTasks.TabIndex = 343
        '
        'pnlMidConnections
        '
        Me.pnlMidConnections.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidConnections.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidConnections.Controls.Add(Me.CtrlSeparator1)
        Me.pnlMidConnections.Controls.Add(Me.lblWebClient)
        Me.pnlMidConnections.Controls.Add(Me.lblViewBulletins)
        Me.pnlMidConnections.Controls.Add(Me.lblViewServerLog)
        Me.pnlMidConnections.Controls.Add(Me.lblViewConnectedClients)
        Me.pnlMidConnections.Controls.Add(Me.lblProductRegistration)
        Me.pnlMidConnections.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidConnections.Name = "pnlMidConnections"
        Me.pnlMidConnections.PanelBottom = False
        Me.pnlMidConnections.PanelColorMode = FendeTix.TheDraderelPanelColor.[Default]
        Me.pnlMidConnections.PanelEnableGlass = False
        Me.pnlMidConnections.PanelEnableGlassFull = False
        Me.pnlMidConnections.PanelEnableShadow = False
        Me.pnlMidConnections.PanelRedrawLabels = False
        Me.pnlMidConnections.PanelTop = Nothing
        Me.pnlMidConnections.PanelUseGradient = False
        Me.pnlMidConnections.Size = New System.Drawing.Size(197, 162)
        Me.pnlMidConnections.TabIndex = 0
        '
        'CtrlSeparator1
        '
        Me.CtrlSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CtrlSeparator1.Location = New System.Drawing.Point(7, 94)
        Me.CtrlSeparator1.Name = "CtrlSeparator1"
        Me.CtrlSeparator1.Size = New System.Drawing.Size(185, 16)
        Me.CtrlSeparator1.TabIndex = 242
        '
        'lblWebClient
        '
        Me.lblWebClient.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWebClient.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblWebClient.BackgroundImage = CType(resources.GetObject("lblWebClient.BackgroundImage"), System.Drawing.Image)
        Me.lblWebClient.LinkImage = CType(resources.GetObject("lblWebClient.LinkImage"), System.Drawing.Image)
        Me.lblWebClient.LinkText = "Launch Web Client"
        Me.lblWebClient.Location = New System.Drawing.Point(4, 136)
        Me.lblWebClient.Name = "lblWebClient"
        Me.lblWebClient.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblWebClient.Size = New System.Drawing.Size(196, 15)
        Me.lblWebClient.TabIndex = 240
        '
        'lblViewBulletins
        '
        Me.lblViewBulletins.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewBulletins.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblViewBulletins.BackgroundImage = CType(resources.GetObject("lblViewBulletins.BackgroundImage"), System.Drawing.Image)
        Me.lblViewBulletins.LinkImage = CType(resources.GetObject("lblViewBulletins.LinkImage"), System.Drawing.Image)
        Me.lblViewBulletins.LinkText = "View Bulletins"
        Me.lblViewBulletins.Location = New System.Drawing.Point(4, 68)
        Me.lblViewBulletins.Name = "lblViewBulletins"
        Me.lblViewBulletins.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblViewBulletins.Size = New System.Drawing.Size(196, 28)
        Me.lblViewBulletins.TabIndex = 239
        '
        'lblViewServerLog
        '
        Me.lblViewServerLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewServerLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblViewServerLog.BackgroundImage = CType(resources.GetObject("lblViewServerLog.BackgroundImage"), System.Drawing.Image)
        Me.lblViewServerLog.LinkImage = CType(resources.GetObject("lblViewServerLog.LinkImage"), System.Drawing.Image)
        Me.lblViewServerLog.LinkText = "View Server Log"
        Me.lblViewServerLog.Location = New System.Drawing.Point(4, 38)
        Me.lblViewServerLog.Name = "lblViewServerLog"
        Me.lblViewServerLog.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblViewServerLog.Size = New System.Drawing.Size(196, 28)
        Me.lblViewServerLog.TabIndex = 238
        '
        'lblViewConnectedClients
        '
        Me.lblViewConnectedClients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblViewConnectedClients.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblViewConnectedClients.BackgroundImage = CType(resources.GetObject("lblViewConnectedClients.BackgroundImage"), System.Drawing.Image)
        Me.lblViewConnectedClients.LinkImage = CType(resources.GetObject("lblViewConnectedClients.LinkImage"), System.Drawing.Image)
        Me.lblViewConnectedClients.LinkText = "View Connected Clients"
        Me.lblViewConnectedClients.Location = New System.Drawing.Point(4, 8)
        Me.lblViewConnectedClients.Name = "lblViewConnectedClients"
        Me.lblViewConnectedClients.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblViewConnectedClients.Size = New System.Drawing.Size(196, 28)
        Me.lblViewConnectedClients.TabIndex = 237
        '
        'lblProductRegistration
        '
        Me.lblProductRegistration.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProductRegistration.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblProductRegistration.BackgroundImage = CType(resources.GetObject("lblProductRegistration.BackgroundImage"), System.Drawing.Image)
        Me.lblProductRegistration.LinkImage = CType(resources.GetObject("lblProductRegistration.LinkImage"), System.Drawing.Image)
        Me.lblProductRegistration.LinkText = "Register Product"
        Me.lblProductRegistration.Location = New System.Drawing.Point(4, 111)
        Me.lblProductRegistration.Name = "lblProductRegistration"
        Me.lblProductRegistration.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblProductRegistration.Size = New System.Drawing.Size(196, 15)
        Me.lblProductRegistration.TabIndex = 241
        '
        'ctrlHeaderTasks
        '
        Me.ctrlHeaderTasks.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderTasks.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderTasks.Inverted = False
        Me.ctrlHeaderTasks.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderTasks.Name = "ctrlHeaderTasks"
        Me.ctrlHeaderTasks.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlHeaderTasks.ShowCloseBox = False
        Me.ctrlHeaderTasks.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderTasks.TabIndex = 1
        Me.ctrlHeaderTasks.Title = "Tasks"
        '
        'pnlConfig
        '
        Me.pnlConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConfig.AutoPaintBorder = True
        Me.pnlConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnlConfig.Controls.Add(Me.pnlMidConfig)
        Me.pnlConfig.Controls.Add(Me.ctrlHeaderConfig)
        Me.pnlConfig.Location = New System.Drawing.Point(7, 100)
        Me.pnlConfig.MinimizationMode = FendeTix.TheMinimizationMode.ControlCurrentHeight
        Me.pnlConfig.Name = "pnlConfig"
        Me.pnlConfig.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlConfig.PanelUseGradient = True
        Me.pnlConfig.Size = New System.Drawing.Size(199, 246)
        Me.pnlConfig.TabIndex = 342
        '
        'pnlMidConfig
        '
        Me.pnlMidConfig.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidConfig.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidConfig.Controls.Add(Me.lblEmailSettings)
        Me.pnlMidConfig.Controls.Add(Me.lblAutomationSettings)
        Me.pnlMidConfig.Controls.Add(Me.lblWebClientSettings)
        Me.pnlMidConfig.Controls.Add(Me.CtrlSeparator3)
        Me.pnlMidConfig.Controls.Add(Me.lblConfigSettings)
        Me.pnlMidConfig.Controls.Add(Me.CtrlSeparator2)
        Me.pnlMidConfig.Controls.Add(Me.lblConfigUsers)
        Me.pnlMidConfig.Controls.Add(Me.lblConfigFolders)
        Me.pnlMidConfig.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidConfig.Name = "pnlMidConfig"
        Me.pnlMidConfig.PanelBottom = False
        Me.pnlMidConfig.PanelColorMode = FendeTix.TheDraderelPanelColor.[Default]
        Me.pnlMidConfig.PanelEnableGlass = False
        Me.pnlMidConfig.PanelEnableGlassFull = False
        Me.pnlMidConfig.PanelEnableShadow = False
        Me.pnlMidConfig.PanelRedrawLabels = False
        Me.pnlMidConfig.PanelTop = Nothing
        Me.pnlMidConfig.PanelUseGradient = False
        Me.pnlMidConfig.Size = New System.Drawing.Size(197, 213)
        Me.pnlMidConfig.TabIndex = 0
        '
        'lblEmailSettings
        '
        Me.lblEmailSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEmailSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblEmailSettings.BackgroundImage = CType(resources.GetObject("lblEmailSettings.BackgroundImage"), System.Drawing.Image)
        Me.lblEmailSettings.LinkImage = CType(resources.GetObject("lblEmailSettings.LinkImage"), System.Drawing.Image)
        Me.lblEmailSettings.LinkText = "Email Notifications"
        Me.lblEmailSettings.Location = New System.Drawing.Point(4, 137)
        Me.lblEmailSettings.Name = "lblEmailSettings"
        Me.lblEmailSettings.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblEmailSettings.Size = New System.Drawing.Size(190, 28)
        Me.lblEmailSettings.TabIndex = 246
        '
        'lblAutomationSettings
        '
        Me.lblAutomationSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAutomationSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblAutomationSettings.BackgroundImage = CType(resources.GetObject("lblAutomationSettings.BackgroundImage"), System.Drawing.Image)
        Me.lblAutomationSettings.LinkImage = CType(resources.GetObject("lblAutomationSettings.LinkImage"), System.Drawing.Image)
        Me.lblAutomationSettings.LinkText = "Automation"
        Me.lblAutomationSettings.Location = New System.Drawing.Point(4, 108)
        Me.lblAutomationSettings.Name = "lblAutomationSettings"
        Me.lblAutomationSettings.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblAutomationSettings.Size = New System.Drawing.Size(190, 28)
        Me.lblAutomationSettings.TabIndex = 245
        '
        'lblWebClientSettings
        '
        Me.lblWebClientSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWebClientSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblWebClientSettings.BackgroundImage = CType(resources.GetObject("lblWebClientSettings.BackgroundImage"), System.Drawing.Image)
        Me.lblWebClientSettings.LinkImage = CType(resources.GetObject("lblWebClientSettings.LinkImage"), System.Drawing.Image)
        Me.lblWebClientSettings.LinkText = "Web Client Settings"
        Me.lblWebClientSettings.Location = New System.Drawing.Point(4, 79)
        Me.lblWebClientSettings.Name = "lblWebClientSettings"
        Me.lblWebClientSettings.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblWebClientSettings.Size = New System.Drawing.Size(190, 28)
        Me.lblWebClientSettings.TabIndex = 244
        '
        'CtrlSeparator3
        '
        Me.CtrlSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CtrlSeparator3.Location = New System.Drawing.Point(6, 66)
        Me.CtrlSeparator3.Name = "CtrlSeparator3"
        Me.CtrlSeparator3.Size = New System.Drawing.Size(185, 16)
        Me.CtrlSeparator3.TabIndex = 243
        '
        'lblConfigSettings
        '
        Me.lblConfigSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblConfigSettings.BackgroundImage = CType(resources.GetObject("lblConfigSettings.BackgroundImage"), System.Drawing.Image)
        Me.lblConfigSettings.LinkImage = CType(resources.GetObject("lblConfigSettings.LinkImage"), System.Drawing.Image)
        Me.lblConfigSettings.LinkText = "Configure Server Options"
        Me.lblConfigSettings.Location = New System.Drawing.Point(5, 176)
        Me.lblConfigSettings.Name = "lblConfigSettings"
        Me.lblConfigSettings.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblConfigSettings.Size = New System.Drawing.Size(190, 28)
        Me.lblConfigSettings.TabIndex = 242
        '
        'CtrlSeparator2
        '
        Me.CtrlSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlSeparator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.CtrlSeparator2.Location = New System.Drawing.Point(6, 162)
        Me.CtrlSeparator2.Name = "CtrlSeparator2"
        Me.CtrlSeparator2.Size = New System.Drawing.Size(185, 16)
        Me.CtrlSeparator2.TabIndex = 241
        '
        'lblConfigUsers
        '
        Me.lblConfigUsers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigUsers.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblConfigUsers.BackgroundImage = CType(resources.GetObject("lblConfigUsers.BackgroundImage"), System.Drawing.Image)
        Me.lblConfigUsers.LinkImage = CType(resources.GetObject("lblConfigUsers.LinkImage"), System.Drawing.Image)
        Me.lblConfigUsers.LinkText = "Configure Users"
        Me.lblConfigUsers.Location = New System.Drawing.Point(4, 37)
        Me.lblConfigUsers.Name = "lblConfigUsers"
        Me.lblConfigUsers.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblConfigUsers.Size = New System.Drawing.Size(190, 28)
        Me.lblConfigUsers.TabIndex = 238
        '
        'lblConfigFolders
        '
        Me.lblConfigFolders.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblConfigFolders.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblConfigFolders.BackgroundImage = CType(resources.GetObject("lblConfigFolders.BackgroundImage"), System.Drawing.Image)
        Me.lblConfigFolders.LinkImage = CType(resources.GetObject("lblConfigFolders.LinkImage"), System.Drawing.Image)
        Me.lblConfigFolders.LinkText = "Configure Folders"
        Me.lblConfigFolders.Location = New System.Drawing.Point(4, 8)
        Me.lblConfigFolders.Name = "lblConfigFolders"
        Me.lblConfigFolders.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblConfigFolders.Size = New System.Drawing.Size(190, 28)
        Me.lblConfigFolders.TabIndex = 237
        '
        'ctrlHeaderConfig
        '
        Me.ctrlHeaderConfig.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderConfig.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderConfig.Inverted = False
        Me.ctrlHeaderConfig.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderConfig.Name = "ctrlHeaderConfig"
        Me.ctrlHeaderConfig.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlHeaderConfig.ShowCloseBox = False
        Me.ctrlHeaderConfig.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderConfig.TabIndex = 1
        Me.ctrlHeaderConfig.Title = "Configuration"
        '
        'pnlServer
        '
        Me.pnlServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlServer.AutoPaintBorder = True
        Me.pnlServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(74, Byte), Integer), CType(CType(189, Byte), Integer))
        Me.pnlServer.Controls.Add(Me.pnlMidServer)
        Me.pnlServer.Controls.Add(Me.ctrlHeaderServer)
        Me.pnlServer.Location = New System.Drawing.Point(7, 10)
        Me.pnlServer.MinimizationMode = FendeTix.TheMinimizationMode.ControlCurrentHeight
        Me.pnlServer.Name = "pnlServer"
        Me.pnlServer.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlServer.PanelUseGradient = True
        Me.pnlServer.Size = New System.Drawing.Size(199, 80)
        Me.pnlServer.TabIndex = 335
        '
        'pnlMidServer
        '
        Me.pnlMidServer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMidServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMidServer.Controls.Add(Me.lblStartServer)
        Me.pnlMidServer.Location = New System.Drawing.Point(1, 32)
        Me.pnlMidServer.Name = "pnlMidServer"
        Me.pnlMidServer.PanelBottom = False
        Me.pnlMidServer.PanelColorMode = FendeTix.TheDraderelPanelColor.[Default]
        Me.pnlMidServer.PanelEnableGlass = False
        Me.pnlMidServer.PanelEnableGlassFull = False
        Me.pnlMidServer.PanelEnableShadow = False
        Me.pnlMidServer.PanelRedrawLabels = False
        Me.pnlMidServer.PanelTop = Nothing
        Me.pnlMidServer.PanelUseGradient = False
        Me.pnlMidServer.Size = New System.Drawing.Size(197, 47)
        Me.pnlMidServer.TabIndex = 0
        '
        'lblStartServer
        '
        Me.lblStartServer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStartServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.lblStartServer.BackgroundImage = CType(resources.GetObject("lblStartServer.BackgroundImage"), System.Drawing.Image)
        Me.lblStartServer.LinkImage = CType(resources.GetObject("lblStartServer.LinkImage"), System.Drawing.Image)
        Me.lblStartServer.LinkText = "Start Server"
        Me.lblStartServer.Location = New System.Drawing.Point(4, 10)
        Me.lblStartServer.Name = "lblStartServer"
        Me.lblStartServer.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblStartServer.Size = New System.Drawing.Size(190, 28)
        Me.lblStartServer.TabIndex = 237
        '
        'ctrlHeaderServer
        '
        Me.ctrlHeaderServer.BackColor = System.Drawing.Color.White
        Me.ctrlHeaderServer.Dock = System.Windows.Forms.DockStyle.Top
        Me.ctrlHeaderServer.Inverted = False
        Me.ctrlHeaderServer.Location = New System.Drawing.Point(1, 1)
        Me.ctrlHeaderServer.Name = "ctrlHeaderServer"
        Me.ctrlHeaderServer.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.ctrlHeaderServer.ShowCloseBox = False
        Me.ctrlHeaderServer.Size = New System.Drawing.Size(197, 30)
        Me.ctrlHeaderServer.TabIndex = 1
        Me.ctrlHeaderServer.Title = "Server"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.GlassBlack
        Me.DraderelPanel1.PanelEnableGlass = False
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = False
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = True
        Me.DraderelPanel1.Size = New System.Drawing.Size(214, 591)
        Me.DraderelPanel1.TabIndex = 345
        '
        'pnlMain
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.pnlTasks)
        Me.Controls.Add(Me.pnlConfig)
        Me.Controls.Add(Me.pnlServer)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Name = "pnlMain"
        Me.Size = New System.Drawing.Size(214, 591)
        Me.pnlTasks.ResumeLayout(False)
        Me.pnlMidConnections.ResumeLayout(False)
        Me.pnlConfig.ResumeLayout(False)
        Me.pnlMidConfig.ResumeLayout(False)
        Me.pnlServer.ResumeLayout(False)
        Me.pnlMidServer.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
