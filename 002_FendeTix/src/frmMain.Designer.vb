Imports FendeTix.DranoTro.Forms

Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    Friend WithEvents btnUserDelete As System.Windows.Forms.Button
    Friend WithEvents btnUserEdit As System.Windows.Forms.Button
    Friend WithEvents btnUserNew As System.Windows.Forms.Button
    Friend WithEvents imgFolder As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstType As System.Windows.Forms.ComboBox
    Friend WithEvents mnuContext As System.Windows.Forms.ContextMenu
    Friend WithEvents mnuShow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem4 As System.Windows.Forms.MenuItem
    Friend WithEvents mnuExit As System.Windows.Forms.MenuItem
    Friend WithEvents tbClients As System.Windows.Forms.TabPage
    Friend WithEvents lstClients As ListViewDoubleBuffered
    Friend WithEvents colClientGUID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnClientDisconnect As System.Windows.Forms.Button
    Friend WithEvents btnClientMessage As System.Windows.Forms.Button
    Friend WithEvents tbLog As System.Windows.Forms.TabPage
    Friend WithEvents lstLog As ListViewDoubleBuffered
    Friend WithEvents colLogOperations As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLogUser As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents tbFolders As System.Windows.Forms.TabPage
    Friend WithEvents tbUsers As System.Windows.Forms.TabPage
    Friend WithEvents pnlMain As pnlMain
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator3 As ctrlTextSeparator
    Friend WithEvents btnLogClear As System.Windows.Forms.Button
    Friend WithEvents pnlLock As ctrlLock
    Friend WithEvents pnlFolders As ctrlFolders
    Friend WithEvents MainTabControl As System.Windows.Forms.TabControl
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents notificationIcon As NotifyIcon
    Friend WithEvents mnuHideWhenMinimized As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents tbBulletins As System.Windows.Forms.TabPage
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator4 As ctrlTextSeparator
    Friend WithEvents lstBulletins As MagnoListBox
    Friend WithEvents btnBulletinDelete As System.Windows.Forms.Button
    Friend WithEvents btnBulletinEdit As System.Windows.Forms.Button
    Friend WithEvents btnBulletinNew As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents btnLogRefresh As System.Windows.Forms.Button
    Friend WithEvents DraderelRenderer1 As MagnoRenderer
    Friend WithEvents btnUserConfigurePolicies As DraderelButton
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents pnlStat2 As DraderelPanel
    Friend WithEvents pnlConnection As System.Windows.Forms.Label
    Friend WithEvents pnlStat As System.Windows.Forms.Label
    Friend WithEvents pnlVersion As System.Windows.Forms.Label
    Friend WithEvents tltip As System.Windows.Forms.ToolTip
    Friend WithEvents lnkUpdates As System.Windows.Forms.PictureBox
    Friend WithEvents lnkHelpCenter As System.Windows.Forms.PictureBox
    Friend WithEvents lnkAbout As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lstDraderelUsers As MagnoListBox

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Public Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.MainTabControl = New System.Windows.Forms.TabControl
        Me.tbFolders = New System.Windows.Forms.TabPage
        Me.imgFolder = New System.Windows.Forms.PictureBox
        Me.pnlFolders = New ctrlFolders
        Me.tbLog = New System.Windows.Forms.TabPage
        Me.btnLogRefresh = New System.Windows.Forms.Button
        Me.btnLogClear = New System.Windows.Forms.Button
        Me.CtrlTextSeparator3 = New ctrlTextSeparator
        Me.lstLog = New ListViewDoubleBuffered
        Me.colLogOperations = New System.Windows.Forms.ColumnHeader
        Me.colLogUser = New System.Windows.Forms.ColumnHeader
        Me.colDateTime = New System.Windows.Forms.ColumnHeader
        Me.tbClients = New System.Windows.Forms.TabPage
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.btnClientMessage = New System.Windows.Forms.Button
        Me.btnClientDisconnect = New System.Windows.Forms.Button
        Me.lstClients = New ListViewDoubleBuffered
        Me.colClientGUID = New System.Windows.Forms.ColumnHeader
        Me.colClientName = New System.Windows.Forms.ColumnHeader
        Me.colClientUserName = New System.Windows.Forms.ColumnHeader
        Me.tbUsers = New System.Windows.Forms.TabPage
        Me.lstDraderelUsers = New MagnoListBox
        Me.lstType = New System.Windows.Forms.ComboBox
        Me.btnUserDelete = New System.Windows.Forms.Button
        Me.btnUserEdit = New System.Windows.Forms.Button
        Me.btnUserNew = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnUserConfigurePolicies = New DraderelButton
        Me.CtrlTextSeparator2 = New ctrlTextSeparator
        Me.tbBulletins = New System.Windows.Forms.TabPage
        Me.btnBulletinDelete = New System.Windows.Forms.Button
        Me.btnBulletinEdit = New System.Windows.Forms.Button
        Me.btnBulletinNew = New System.Windows.Forms.Button
        Me.lstBulletins = New MagnoListBox
        Me.CtrlTextSeparator4 = New ctrlTextSeparator
        Me.mnuContext = New System.Windows.Forms.ContextMenu
        Me.mnuShow = New System.Windows.Forms.MenuItem
        Me.MenuItem4 = New System.Windows.Forms.MenuItem
        Me.mnuHideWhenMinimized = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuExit = New System.Windows.Forms.MenuItem
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog
        Me.Button1 = New System.Windows.Forms.Button
        Me.DraderelPanel1 = New DraderelPanel
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lnkHelpCenter = New System.Windows.Forms.PictureBox
        Me.lnkAbout = New System.Windows.Forms.PictureBox
        Me.lnkUpdates = New System.Windows.Forms.PictureBox
        Me.pnlStat2 = New DraderelPanel
        Me.pnlVersion = New System.Windows.Forms.Label
        Me.pnlConnection = New System.Windows.Forms.Label
        Me.pnlStat = New System.Windows.Forms.Label
        Me.notificationIcon = New NotifyIcon(Me.components)
        Me.DraderelRenderer1 = New MagnoRenderer(Me.components)
        Me.tltip = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMain = New pnlMain
        Me.pnlLock = New ctrlLock
        Me.MainTabControl.SuspendLayout()
        Me.tbFolders.SuspendLayout()
        CType(Me.imgFolder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbLog.SuspendLayout()
        Me.tbClients.SuspendLayout()
        Me.tbUsers.SuspendLayout()
        Me.tbBulletins.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkHelpCenter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkAbout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lnkUpdates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStat2.SuspendLayout()
        Me.SuspendLayout()
        '
        'MainTabControl
        '
        Me.MainTabControl.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.MainTabControl.Alignment = System.Windows.Forms.TabAlignment.Bottom
        Me.MainTabControl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MainTabControl.Controls.Add(Me.tbFolders)
        Me.MainTabControl.Controls.Add(Me.tbLog)
        Me.MainTabControl.Controls.Add(Me.tbClients)
        Me.MainTabControl.Controls.Add(Me.tbUsers)
        Me.MainTabControl.Controls.Add(Me.tbBulletins)
        Me.MainTabControl.Location = New System.Drawing.Point(202, 40)
        Me.MainTabControl.Name = "MainTabControl"
        Me.MainTabControl.SelectedIndex = 0
        Me.MainTabControl.Size = New System.Drawing.Size(501, 403)
        Me.MainTabControl.TabIndex = 0
        '
        'tbFolders
        '
        Me.tbFolders.Controls.Add(Me.imgFolder)
        Me.tbFolders.Controls.Add(Me.pnlFolders)
        Me.tbFolders.Location = New System.Drawing.Point(4, 4)
        Me.tbFolders.Name = "tbFolders"
        Me.tbFolders.Size = New System.Drawing.Size(493, 377)
        Me.tbFolders.TabIndex = 4
        Me.tbFolders.Text = "Folders"
        '
        'imgFolder
        '
        Me.imgFolder.Image = CType(resources.GetObject("imgFolder.Image"), System.Drawing.Image)
        Me.imgFolder.Location = New System.Drawing.Point(505, 288)
        Me.imgFolder.Name = "imgFolder"
        Me.imgFolder.Size = New System.Drawing.Size(16, 16)
        Me.imgFolder.TabIndex = 300
        Me.imgFolder.TabStop = False
        Me.imgFolder.Visible = False
        '
        'pnlFolders
        '
        Me.pnlFolders.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFolders.Location = New System.Drawing.Point(0, 0)
        Me.pnlFolders.Name = "pnlFolders"
        Me.pnlFolders.Size = New System.Drawing.Size(493, 377)
        Me.pnlFolders.TabIndex = 301
        '
        'tbLog
        '
        Me.tbLog.Controls.Add(Me.btnLogRefresh)
        Me.tbLog.Controls.Add(Me.btnLogClear)
        Me.tbLog.Controls.Add(Me.CtrlTextSeparator3)
        Me.tbLog.Controls.Add(Me.lstLog)
        Me.tbLog.Location = New System.Drawing.Point(4, 4)
        Me.tbLog.Name = "tbLog"
        Me.tbLog.Size = New System.Drawing.Size(493, 377)
        Me.tbLog.TabIndex = 11
        Me.tbLog.Text = "Log"
        '
        'btnLogRefresh
        '
        Me.btnLogRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogRefresh.Location = New System.Drawing.Point(392, 62)
        Me.btnLogRefresh.Name = "btnLogRefresh"
        Me.btnLogRefresh.Size = New System.Drawing.Size(90, 23)
        Me.btnLogRefresh.TabIndex = 309
        Me.btnLogRefresh.Text = "&Refresh"
        '
        'btnLogClear
        '
        Me.btnLogClear.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLogClear.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnLogClear.Location = New System.Drawing.Point(392, 33)
        Me.btnLogClear.Name = "btnLogClear"
        Me.btnLogClear.Size = New System.Drawing.Size(90, 23)
        Me.btnLogClear.TabIndex = 308
        Me.btnLogClear.Text = "C&lear Log"
        '
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "View Server Log"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(482, 16)
        Me.CtrlTextSeparator3.TabIndex = 306
        '
        'lstLog
        '
        Me.lstLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colLogOperations, Me.colLogUser, Me.colDateTime})
        Me.lstLog.FullRowSelect = True
        Me.lstLog.GridLines = True
        Me.lstLog.HideSelection = False
        Me.lstLog.Location = New System.Drawing.Point(7, 33)
        Me.lstLog.MultiSelect = False
        Me.lstLog.Name = "lstLog"
        Me.lstLog.Size = New System.Drawing.Size(375, 334)
        Me.lstLog.TabIndex = 299
        Me.lstLog.UseCompatibleStateImageBehavior = False
        Me.lstLog.View = System.Windows.Forms.View.Details
        '
        'colLogOperations
        '
        Me.colLogOperations.Text = "Operation"
        Me.colLogOperations.Width = 230
        '
        'colLogUser
        '
        Me.colLogUser.Text = "User"
        Me.colLogUser.Width = 150
        '
        'colDateTime
        '
        Me.colDateTime.Text = "Date and Time"
        Me.colDateTime.Width = 150
        '
        'tbClients
        '
        Me.tbClients.Controls.Add(Me.CtrlTextSeparator1)
        Me.tbClients.Controls.Add(Me.btnClientMessage)
        Me.tbClients.Controls.Add(Me.btnClientDisconnect)
        Me.tbClients.Controls.Add(Me.lstClients)
        Me.tbClients.Location = New System.Drawing.Point(4, 4)
        Me.tbClients.Name = "tbClients"
        Me.tbClients.Size = New System.Drawing.Size(493, 377)
        Me.tbClients.TabIndex = 10
        Me.tbClients.Text = "Clients"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "View Connected Clients"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(482, 16)
        Me.CtrlTextSeparator1.TabIndex = 302
        '
        'btnClientMessage
        '
        Me.btnClientMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClientMessage.Enabled = False
        Me.btnClientMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClientMessage.Location = New System.Drawing.Point(107, 345)
        Me.btnClientMessage.Name = "btnClientMessage"
        Me.btnClientMessage.Size = New System.Drawing.Size(90, 23)
        Me.btnClientMessage.TabIndex = 301
        Me.btnClientMessage.Text = "&Message"
        '
        'btnClientDisconnect
        '
        Me.btnClientDisconnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClientDisconnect.Enabled = False
        Me.btnClientDisconnect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClientDisconnect.Location = New System.Drawing.Point(8, 345)
        Me.btnClientDisconnect.Name = "btnClientDisconnect"
        Me.btnClientDisconnect.Size = New System.Drawing.Size(90, 23)
        Me.btnClientDisconnect.TabIndex = 300
        Me.btnClientDisconnect.Text = "&Disconnect"
        '
        'lstClients
        '
        Me.lstClients.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstClients.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colClientGUID, Me.colClientName, Me.colClientUserName})
        Me.lstClients.FullRowSelect = True
        Me.lstClients.GridLines = True
        Me.lstClients.HideSelection = False
        Me.lstClients.Location = New System.Drawing.Point(7, 33)
        Me.lstClients.Name = "lstClients"
        Me.lstClients.Size = New System.Drawing.Size(476, 305)
        Me.lstClients.TabIndex = 298
        Me.lstClients.UseCompatibleStateImageBehavior = False
        Me.lstClients.View = System.Windows.Forms.View.Details
        '
        'colClientGUID
        '
        Me.colClientGUID.Text = "GUID"
        Me.colClientGUID.Width = 200
        '
        'colClientName
        '
        Me.colClientName.Text = "Client Name"
        Me.colClientName.Width = 200
        '
        'colClientUserName
        '
        Me.colClientUserName.Text = "Username"
        Me.colClientUserName.Width = 200
        '
        'tbUsers
        '
        Me.tbUsers.Controls.Add(Me.lstDraderelUsers)
        Me.tbUsers.Controls.Add(Me.lstType)
        Me.tbUsers.Controls.Add(Me.btnUserDelete)
        Me.tbUsers.Controls.Add(Me.btnUserEdit)
        Me.tbUsers.Controls.Add(Me.btnUserNew)
        Me.tbUsers.Controls.Add(Me.Label1)
        Me.tbUsers.Controls.Add(Me.btnUserConfigurePolicies)
        Me.tbUsers.Controls.Add(Me.CtrlTextSeparator2)
        Me.tbUsers.Location = New System.Drawing.Point(4, 4)
        Me.tbUsers.Name = "tbUsers"
        Me.tbUsers.Padding = New System.Windows.Forms.Padding(10)
        Me.tbUsers.Size = New System.Drawing.Size(493, 377)
        Me.tbUsers.TabIndex = 6
        Me.tbUsers.Text = "Users"
        '
        'lstDraderelUsers
        '
        Me.lstDraderelUsers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDraderelUsers.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstDraderelUsers.Image = CType(resources.GetObject("lstDraderelUsers.Image"), System.Drawing.Image)
        Me.lstDraderelUsers.ListBoxType = DraderelListBoxType.HourGlass
        Me.lstDraderelUsers.Location = New System.Drawing.Point(7, 62)
        Me.lstDraderelUsers.Name = "lstDraderelUsers"
        Me.lstDraderelUsers.Size = New System.Drawing.Size(375, 305)
        Me.lstDraderelUsers.TabIndex = 311
        '
        'lstType
        '
        Me.lstType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstType.Items.AddRange(New Object() {"Staff Members", "Administrators", "Technicians", "Customers", "All Users"})
        Me.lstType.Location = New System.Drawing.Point(91, 33)
        Me.lstType.Name = "lstType"
        Me.lstType.Size = New System.Drawing.Size(291, 21)
        Me.lstType.TabIndex = 10
        '
        'btnUserDelete
        '
        Me.btnUserDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserDelete.Enabled = False
        Me.btnUserDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserDelete.Location = New System.Drawing.Point(392, 91)
        Me.btnUserDelete.Name = "btnUserDelete"
        Me.btnUserDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnUserDelete.TabIndex = 302
        Me.btnUserDelete.Text = "Dele&te User"
        '
        'btnUserEdit
        '
        Me.btnUserEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserEdit.Enabled = False
        Me.btnUserEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserEdit.Location = New System.Drawing.Point(392, 62)
        Me.btnUserEdit.Name = "btnUserEdit"
        Me.btnUserEdit.Size = New System.Drawing.Size(90, 23)
        Me.btnUserEdit.TabIndex = 301
        Me.btnUserEdit.Text = "Edit &User"
        '
        'btnUserNew
        '
        Me.btnUserNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUserNew.Location = New System.Drawing.Point(392, 33)
        Me.btnUserNew.Name = "btnUserNew"
        Me.btnUserNew.Size = New System.Drawing.Size(90, 23)
        Me.btnUserNew.TabIndex = 300
        Me.btnUserNew.Text = "&New User"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(7, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 15)
        Me.Label1.TabIndex = 9
        Me.Label1.Text = "Type of User:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnUserConfigurePolicies
        '
        Me.btnUserConfigurePolicies.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUserConfigurePolicies.DropDown = False
        Me.btnUserConfigurePolicies.DropDownContextMenu = Nothing
        Me.btnUserConfigurePolicies.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnUserConfigurePolicies.Location = New System.Drawing.Point(392, 130)
        Me.btnUserConfigurePolicies.Name = "btnUserConfigurePolicies"
        Me.btnUserConfigurePolicies.Size = New System.Drawing.Size(90, 23)
        Me.btnUserConfigurePolicies.TabIndex = 310
        Me.btnUserConfigurePolicies.Text = "Group Policies"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Configure Users"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(482, 16)
        Me.CtrlTextSeparator2.TabIndex = 307
        '
        'tbBulletins
        '
        Me.tbBulletins.Controls.Add(Me.btnBulletinDelete)
        Me.tbBulletins.Controls.Add(Me.btnBulletinEdit)
        Me.tbBulletins.Controls.Add(Me.btnBulletinNew)
        Me.tbBulletins.Controls.Add(Me.lstBulletins)
        Me.tbBulletins.Controls.Add(Me.CtrlTextSeparator4)
        Me.tbBulletins.Location = New System.Drawing.Point(4, 4)
        Me.tbBulletins.Name = "tbBulletins"
        Me.tbBulletins.Size = New System.Drawing.Size(493, 377)
        Me.tbBulletins.TabIndex = 12
        Me.tbBulletins.Text = "Bulletins"
        '
        'btnBulletinDelete
        '
        Me.btnBulletinDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBulletinDelete.Enabled = False
        Me.btnBulletinDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBulletinDelete.Location = New System.Drawing.Point(392, 91)
        Me.btnBulletinDelete.Name = "btnBulletinDelete"
        Me.btnBulletinDelete.Size = New System.Drawing.Size(90, 23)
        Me.btnBulletinDelete.TabIndex = 310
        Me.btnBulletinDelete.Text = "Delete Bu&lletin"
        '
        'btnBulletinEdit
        '
        Me.btnBulletinEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBulletinEdit.Enabled = False
        Me.btnBulletinEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBulletinEdit.Location = New System.Drawing.Point(392, 62)
        Me.btnBulletinEdit.Name = "btnBulletinEdit"
        Me.btnBulletinEdit.Size = New System.Drawing.Size(90, 23)
        Me.btnBulletinEdit.TabIndex = 309
        Me.btnBulletinEdit.Text = "Edit B&ulletin"
        '
        'btnBulletinNew
        '
        Me.btnBulletinNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBulletinNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBulletinNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBulletinNew.Location = New System.Drawing.Point(392, 33)
        Me.btnBulletinNew.Name = "btnBulletinNew"
        Me.btnBulletinNew.Size = New System.Drawing.Size(90, 23)
        Me.btnBulletinNew.TabIndex = 308
        Me.btnBulletinNew.Text = "New &Bulletin"
        '
        'lstBulletins
        '
        Me.lstBulletins.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstBulletins.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstBulletins.Image = CType(resources.GetObject("lstBulletins.Image"), System.Drawing.Image)
        Me.lstBulletins.ListBoxType = DraderelListBoxType.HourGlass
        Me.lstBulletins.Location = New System.Drawing.Point(7, 33)
        Me.lstBulletins.Name = "lstBulletins"
        Me.lstBulletins.Size = New System.Drawing.Size(375, 334)
        Me.lstBulletins.TabIndex = 307
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(7, 8)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "View Bulletins"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(482, 16)
        Me.CtrlTextSeparator4.TabIndex = 303
        '
        'mnuContext
        '
        Me.mnuContext.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuShow, Me.MenuItem4, Me.mnuHideWhenMinimized, Me.MenuItem2, Me.mnuExit})
        '
        'mnuShow
        '
        Me.mnuShow.DefaultItem = True
        Me.mnuShow.Index = 0
        Me.mnuShow.Text = "Show Server"
        '
        'MenuItem4
        '
        Me.MenuItem4.Index = 1
        Me.MenuItem4.Text = "-"
        '
        'mnuHideWhenMinimized
        '
        Me.mnuHideWhenMinimized.Index = 2
        Me.mnuHideWhenMinimized.Text = "Hide When Minimized"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 3
        Me.MenuItem2.Text = "-"
        '
        'mnuExit
        '
        Me.mnuExit.Index = 4
        Me.mnuExit.Text = "Exit"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Enabled = False
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Button1.Location = New System.Drawing.Point(107, 470)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 23)
        Me.Button1.TabIndex = 312
        Me.Button1.Text = "&Follow-up Settings"
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel1.Controls.Add(Me.lnkHelpCenter)
        Me.DraderelPanel1.Controls.Add(Me.lnkAbout)
        Me.DraderelPanel1.Controls.Add(Me.lnkUpdates)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelBottom = False
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.SoftBlue
        Me.DraderelPanel1.PanelEnableGlass = True
        Me.DraderelPanel1.PanelEnableGlassFull = False
        Me.DraderelPanel1.PanelEnableShadow = False
        Me.DraderelPanel1.PanelRedrawLabels = True
        Me.DraderelPanel1.PanelTop = Nothing
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(697, 40)
        Me.DraderelPanel1.TabIndex = 306
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(2, -6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(151, 34)
        Me.PictureBox1.TabIndex = 249
        Me.PictureBox1.TabStop = False
        '
        'lnkHelpCenter
        '
        Me.lnkHelpCenter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkHelpCenter.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkHelpCenter.Image = My.Resources.Resources.help2
        Me.lnkHelpCenter.Location = New System.Drawing.Point(576, 8)
        Me.lnkHelpCenter.Name = "lnkHelpCenter"
        Me.lnkHelpCenter.Size = New System.Drawing.Size(24, 24)
        Me.lnkHelpCenter.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.lnkHelpCenter.TabIndex = 248
        Me.lnkHelpCenter.TabStop = False
        Me.tltip.SetToolTip(Me.lnkHelpCenter, "Click here to launch the Help Center")
        '
        'lnkAbout
        '
        Me.lnkAbout.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkAbout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkAbout.Image = My.Resources.Resources.about
        Me.lnkAbout.Location = New System.Drawing.Point(655, 8)
        Me.lnkAbout.Name = "lnkAbout"
        Me.lnkAbout.Size = New System.Drawing.Size(24, 24)
        Me.lnkAbout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.lnkAbout.TabIndex = 247
        Me.lnkAbout.TabStop = False
        Me.tltip.SetToolTip(Me.lnkAbout, "About this Software")
        '
        'lnkUpdates
        '
        Me.lnkUpdates.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkUpdates.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lnkUpdates.Image = My.Resources.Resources.download
        Me.lnkUpdates.Location = New System.Drawing.Point(616, 8)
        Me.lnkUpdates.Name = "lnkUpdates"
        Me.lnkUpdates.Size = New System.Drawing.Size(24, 24)
        Me.lnkUpdates.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.lnkUpdates.TabIndex = 246
        Me.lnkUpdates.TabStop = False
        Me.tltip.SetToolTip(Me.lnkUpdates, "Check for Updates")
        '
        'pnlStat2
        '
        Me.pnlStat2.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStat2.Controls.Add(Me.pnlVersion)
        Me.pnlStat2.Controls.Add(Me.pnlConnection)
        Me.pnlStat2.Controls.Add(Me.pnlStat)
        Me.pnlStat2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlStat2.Location = New System.Drawing.Point(0, 420)
        Me.pnlStat2.Name = "pnlStat2"
        Me.pnlStat2.PanelBottom = True
        Me.pnlStat2.PanelColorMode = TheDraderelPanelColor.SoftBlue
        Me.pnlStat2.PanelEnableGlass = True
        Me.pnlStat2.PanelEnableGlassFull = False
        Me.pnlStat2.PanelEnableShadow = False
        Me.pnlStat2.PanelRedrawLabels = True
        Me.pnlStat2.PanelTop = Me.DraderelPanel1
        Me.pnlStat2.PanelUseGradient = False
        Me.pnlStat2.Size = New System.Drawing.Size(697, 23)
        Me.pnlStat2.TabIndex = 307
        '
        'pnlVersion
        '
        Me.pnlVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlVersion.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pnlVersion.ForeColor = System.Drawing.Color.White
        Me.pnlVersion.Location = New System.Drawing.Point(476, 4)
        Me.pnlVersion.Name = "pnlVersion"
        Me.pnlVersion.Size = New System.Drawing.Size(209, 13)
        Me.pnlVersion.TabIndex = 2
        Me.pnlVersion.Text = "Version"
        '
        'pnlConnection
        '
        Me.pnlConnection.AutoSize = True
        Me.pnlConnection.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pnlConnection.ForeColor = System.Drawing.Color.White
        Me.pnlConnection.Location = New System.Drawing.Point(12, 5)
        Me.pnlConnection.Name = "pnlConnection"
        Me.pnlConnection.Size = New System.Drawing.Size(61, 13)
        Me.pnlConnection.TabIndex = 1
        Me.pnlConnection.Text = "Connection"
        '
        'pnlStat
        '
        Me.pnlStat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlStat.AutoEllipsis = True
        Me.pnlStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.pnlStat.ForeColor = System.Drawing.Color.White
        Me.pnlStat.Location = New System.Drawing.Point(105, 5)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Size = New System.Drawing.Size(365, 13)
        Me.pnlStat.TabIndex = 0
        Me.pnlStat.Text = "Status"
        '
        'notificationIcon
        '
        Me.notificationIcon.ContextMenu = Nothing
        Me.notificationIcon.Icon = CType(resources.GetObject("notificationIcon.Icon"), System.Drawing.Icon)
        Me.notificationIcon.Text = "NotifyIcon1"
        '
        'DraderelRenderer1
        '
        Me.DraderelRenderer1.CurrentDockContainer = Nothing
        Me.DraderelRenderer1.CurrentRenderer = New MagnoRenderer.CustomRenderer()
        '
        'tltip
        '
        Me.tltip.IsBalloon = True
        Me.tltip.ShowAlways = True
        '
        'pnlMain
        '
        Me.pnlMain.AutoScroll = True
        Me.pnlMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(107, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMain.Location = New System.Drawing.Point(0, 40)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(204, 380)
        Me.pnlMain.TabIndex = 2
        '
        'pnlLock
        '
        Me.pnlLock.AutoScroll = True
        Me.pnlLock.AutoScrollMinSize = New System.Drawing.Size(420, 189)
        Me.pnlLock.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pnlLock.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLock.Location = New System.Drawing.Point(0, 0)
        Me.pnlLock.Name = "pnlLock"
        Me.pnlLock.Size = New System.Drawing.Size(697, 443)
        Me.pnlLock.TabIndex = 304
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(697, 443)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.pnlStat2)
        Me.Controls.Add(Me.MainTabControl)
        Me.Controls.Add(Me.pnlLock)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "[TITLE]"
        Me.MainTabControl.ResumeLayout(False)
        Me.tbFolders.ResumeLayout(False)
        CType(Me.imgFolder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbLog.ResumeLayout(False)
        Me.tbClients.ResumeLayout(False)
        Me.tbUsers.ResumeLayout(False)
        Me.tbBulletins.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        Me.DraderelPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkHelpCenter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkAbout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lnkUpdates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStat2.ResumeLayout(False)
        Me.pnlStat2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
