Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.pnlSide = New System.Windows.Forms.Panel
        Me.pnlFenraNor = New FendeTix.pnlMain
        Me.colWoID = New System.Windows.Forms.ColumnHeader
        Me.colDate = New System.Windows.Forms.ColumnHeader
        Me.colSummary = New System.Windows.Forms.ColumnHeader
        Me.colRequester = New System.Windows.Forms.ColumnHeader
        Me.colTechnician = New System.Windows.Forms.ColumnHeader
        Me.colStatus = New System.Windows.Forms.ColumnHeader
        Me.colHours = New System.Windows.Forms.ColumnHeader
        Me.cntxtMain = New System.Windows.Forms.ContextMenu
        Me.mnuCtxtShowHideDT = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mnuCtxtExit = New System.Windows.Forms.MenuItem
        Me.pnlStatus = New FendeTix.pnlStatus
        Me.CenterListViewPanel = New FendeTix.ctrlMain
        Me.CtrlPanelHeader1 = New FendeTix.ctrlPanelHeader
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.ToolBarButton1 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton2 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton3 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton4 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton5 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton6 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton7 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton8 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton9 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton10 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton11 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton12 = New System.Windows.Forms.ToolBarButton
        Me.ToolBarButton13 = New System.Windows.Forms.ToolBarButton
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader
        Me.pnlStat = New System.Windows.Forms.StatusBar
        Me.pnlConnected = New System.Windows.Forms.StatusBarPanel
        Me.pnlPath = New System.Windows.Forms.StatusBarPanel
        Me.pnlSelection = New System.Windows.Forms.StatusBarPanel
        Me.pnlTotalCharge = New System.Windows.Forms.StatusBarPanel
        Me.pnlTotalHours = New System.Windows.Forms.StatusBarPanel
        Me.pnlUser = New System.Windows.Forms.StatusBarPanel
        Me.pnlSecurity = New System.Windows.Forms.StatusBarPanel
        Me.CtrlLinkLabel5 = New FendeTix.ctrlLinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.ImagingComponent = New FendeTix.ImagingComponent(Me.components)
        Me.lstImages24 = New System.Windows.Forms.ImageList(Me.components)
        Me.lstImages16 = New System.Windows.Forms.ImageList(Me.components)
        Me.tlbar = New System.Windows.Forms.ToolBar
        Me.btnBack = New System.Windows.Forms.ToolBarButton
        Me.btnForward = New System.Windows.Forms.ToolBarButton
        Me.btnUp = New System.Windows.Forms.ToolBarButton
        Me.btnSep2 = New System.Windows.Forms.ToolBarButton
        Me.btnSearch = New System.Windows.Forms.ToolBarButton
        Me.btnFolders = New System.Windows.Forms.ToolBarButton
        Me.btnSep3 = New System.Windows.Forms.ToolBarButton
        Me.btnCut = New System.Windows.Forms.ToolBarButton
        Me.btnCopy = New System.Windows.Forms.ToolBarButton
        Me.btnPaste = New System.Windows.Forms.ToolBarButton
        Me.btnRemove = New System.Windows.Forms.ToolBarButton
        Me.btnSep4 = New System.Windows.Forms.ToolBarButton
        Me.btnRefresh = New System.Windows.Forms.ToolBarButton
        Me.btnSep5 = New System.Windows.Forms.ToolBarButton
        Me.btnReports = New System.Windows.Forms.ToolBarButton
        Me.btnStatistics = New System.Windows.Forms.ToolBarButton
        Me.btnSep6 = New System.Windows.Forms.ToolBarButton
        Me.btnHelpCenter = New System.Windows.Forms.ToolBarButton
        Me.MagnoBalloon = New MagnoBalloon.MagnoBalloon
        Me.CenterDocumentContainer = New TD.SandDock.DocumentContainer
        Me.CenterDocument = New TD.SandDock.DockControl
        Me.pnlCenter = New FendeTix.MagnoPanel
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.ImageItem1 = New FendeTix.Components.ImageItem
        Me.pnlSide.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlConnected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTotalCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlTotalHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CenterDocumentContainer.SuspendLayout()
        Me.CenterDocument.SuspendLayout()
        Me.pnlCenter.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSide
        '
        Me.pnlSide.Controls.Add(Me.pnlFenraNor)
        Me.pnlSide.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlSide.Location = New System.Drawing.Point(0, 0)
        Me.pnlSide.Name = "pnlSide"
        Me.pnlSide.Size = New System.Drawing.Size(205, 569)
        Me.pnlSide.TabIndex = 43
        '
        'pnlFenraNor
        '
        Me.pnlFenraNor.AutoScroll = True
        Me.pnlFenraNor.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlFenraNor.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlFenraNor.Location = New System.Drawing.Point(0, 0)
        Me.pnlFenraNor.Name = "pnlFenraNor"
        Me.pnlFenraNor.Size = New System.Drawing.Size(203, 569)
        Me.pnlFenraNor.TabIndex = 322
        '
        'colWoID
        '
        Me.colWoID.Text = "WO #"
        Me.colWoID.Width = 50
        '
        'colDate
        '
        Me.colDate.Text = "Date Assigned"
        Me.colDate.Width = 90
        '
        'colSummary
        '
        Me.colSummary.Text = "Summary"
        Me.colSummary.Width = 180
        '
        'colRequester
        '
        Me.colRequester.Text = "Requester"
        Me.colRequester.Width = 130
        '
        'colTechnician
        '
        Me.colTechnician.Text = "Technician"
        Me.colTechnician.Width = 130
        '
        'colStatus
        '
        Me.colStatus.Text = "Status"
        Me.colStatus.Width = 70
        '
        'colHours
        '
        Me.colHours.Text = "Hours"
        '
        'cntxtMain
        '
        Me.cntxtMain.MenuItems.AddRange(New System.Windows.Forms.MenuItem() {Me.mnuCtxtShowHideDT, Me.MenuItem2, Me.mnuCtxtExit})
        '
        'mnuCtxtShowHideDT
        '
        Me.mnuCtxtShowHideDT.DefaultItem = True
        Me.mnuCtxtShowHideDT.Index = 0
        Me.mnuCtxtShowHideDT.Text = "Show DranoTro"
        '
        'MenuItem2
        '
        Me.MenuItem2.Index = 1
        Me.MenuItem2.Text = "-"
        '
        'mnuCtxtExit
        '
        Me.mnuCtxtExit.Index = 2
        Me.mnuCtxtExit.Text = "Exit"
        '
        'pnlStatus
        '
        Me.pnlStatus.Cursor = System.Windows.Forms.Cursors.AppStarting
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStatus.Location = New System.Drawing.Point(0, 0)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.PanelErrorMessage = "Retrieving information.  Please standby..."
        Me.pnlStatus.PanelMode = FendeTix.TheStatusRenderMode.Error
        Me.pnlStatus.Size = New System.Drawing.Size(511, 337)
        Me.pnlStatus.TabIndex = 322
        '
        'CenterListViewPanel
        '
        Me.CenterListViewPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CenterListViewPanel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.CenterListViewPanel.InfoBarEnabled = False
        Me.CenterListViewPanel.Location = New System.Drawing.Point(0, 0)
        Me.CenterListViewPanel.Name = "CenterListViewPanel"
        Me.CenterListViewPanel.Size = New System.Drawing.Size(511, 337)
        Me.CenterListViewPanel.TabIndex = 321
        '
        'CtrlPanelHeader1
        '
        Me.CtrlPanelHeader1.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CtrlPanelHeader1.Inverted = False
        Me.CtrlPanelHeader1.Location = New System.Drawing.Point(0, 0)
        Me.CtrlPanelHeader1.Name = "CtrlPanelHeader1"
        Me.CtrlPanelHeader1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader1.ShowCloseBox = False
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(197, 28)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = ""
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(1, 1)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(197, 28)
        Me.Panel4.TabIndex = 2
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.LinkLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Enabled = False
        Me.LinkLabel3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LinkLabel3.ForeColor = System.Drawing.Color.White
        Me.LinkLabel3.Image = CType(resources.GetObject("LinkLabel3.Image"), System.Drawing.Image)
        Me.LinkLabel3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel3.LinkBehavior = System.Windows.Forms.LinkBehavior.NeverUnderline
        Me.LinkLabel3.LinkColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.LinkLabel3.Location = New System.Drawing.Point(120, 93)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(72, 18)
        Me.LinkLabel3.TabIndex = 319
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(12, 83)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(170, 7)
        Me.PictureBox5.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox5.TabIndex = 266
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(10, 47)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(171, 7)
        Me.PictureBox4.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox4.TabIndex = 265
        Me.PictureBox4.TabStop = False
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(10, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(138, 14)
        Me.Label2.TabIndex = 264
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Location = New System.Drawing.Point(11, 58)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(175, 20)
        Me.TextBox1.TabIndex = 0
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.White
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(1, 1)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(197, 117)
        Me.Panel6.TabIndex = 0
        '
        'ToolBarButton1
        '
        Me.ToolBarButton1.ImageIndex = 0
        Me.ToolBarButton1.Name = "ToolBarButton1"
        Me.ToolBarButton1.Tag = "Log Off"
        Me.ToolBarButton1.Text = "Log Off"
        Me.ToolBarButton1.ToolTipText = "Log Off"
        '
        'ToolBarButton2
        '
        Me.ToolBarButton2.Name = "ToolBarButton2"
        Me.ToolBarButton2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton3
        '
        Me.ToolBarButton3.Enabled = False
        Me.ToolBarButton3.ImageIndex = 1
        Me.ToolBarButton3.Name = "ToolBarButton3"
        Me.ToolBarButton3.Tag = "Back"
        Me.ToolBarButton3.Text = "Back"
        Me.ToolBarButton3.ToolTipText = "Back"
        '
        'ToolBarButton4
        '
        Me.ToolBarButton4.Enabled = False
        Me.ToolBarButton4.ImageIndex = 2
        Me.ToolBarButton4.Name = "ToolBarButton4"
        Me.ToolBarButton4.Tag = "Forward"
        Me.ToolBarButton4.ToolTipText = "Forward"
        '
        'ToolBarButton5
        '
        Me.ToolBarButton5.Enabled = False
        Me.ToolBarButton5.ImageIndex = 3
        Me.ToolBarButton5.Name = "ToolBarButton5"
        Me.ToolBarButton5.Tag = "Up"
        Me.ToolBarButton5.ToolTipText = "Up"
        '
        'ToolBarButton6
        '
        Me.ToolBarButton6.Name = "ToolBarButton6"
        Me.ToolBarButton6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton7
        '
        Me.ToolBarButton7.ImageIndex = 4
        Me.ToolBarButton7.Name = "ToolBarButton7"
        Me.ToolBarButton7.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton7.Tag = "Search"
        Me.ToolBarButton7.Text = "Search"
        Me.ToolBarButton7.ToolTipText = "Search"
        '
        'ToolBarButton8
        '
        Me.ToolBarButton8.ImageIndex = 5
        Me.ToolBarButton8.Name = "ToolBarButton8"
        Me.ToolBarButton8.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.ToolBarButton8.Tag = "Folders"
        Me.ToolBarButton8.Text = "Folders"
        Me.ToolBarButton8.ToolTipText = "Folders"
        '
        'ToolBarButton9
        '
        Me.ToolBarButton9.Name = "ToolBarButton9"
        Me.ToolBarButton9.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'ToolBarButton10
        '
        Me.ToolBarButton10.Enabled = False
        Me.ToolBarButton10.ImageIndex = 6
        Me.ToolBarButton10.Name = "ToolBarButton10"
        Me.ToolBarButton10.Tag = "Cut"
        '
        'ToolBarButton11
        '
        Me.ToolBarButton11.Enabled = False
        Me.ToolBarButton11.ImageIndex = 7
        Me.ToolBarButton11.Name = "ToolBarButton11"
        Me.ToolBarButton11.Tag = "Copy"
        '
        'ToolBarButton12
        '
        Me.ToolBarButton12.Enabled = False
        Me.ToolBarButton12.ImageIndex = 8
        Me.ToolBarButton12.Name = "ToolBarButton12"
        Me.ToolBarButton12.Tag = "Paste"
        '
        'ToolBarButton13
        '
        Me.ToolBarButton13.Enabled = False
        Me.ToolBarButton13.ImageIndex = 9
        Me.ToolBarButton13.Name = "ToolBarButton13"
        Me.ToolBarButton13.Tag = "Remove"
        Me.ToolBarButton13.ToolTipText = "Remove"
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Summary"
        Me.ColumnHeader1.Width = 180
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "WO #"
        Me.ColumnHeader2.Width = 50
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Date Assigned"
        Me.ColumnHeader3.Width = 90
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Requester"
        Me.ColumnHeader4.Width = 130
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Technician(s)"
        Me.ColumnHeader5.Width = 130
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Status"
        Me.ColumnHeader6.Width = 70
        '
        'ColumnHeader7
        '
        Me.ColumnHeader7.Text = "Hours"
        '
        'pnlStat
        '
        Me.pnlStat.Location = New System.Drawing.Point(0, 569)
        Me.pnlStat.Name = "pnlStat"
        Me.pnlStat.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.pnlConnected, Me.pnlPath, Me.pnlSelection, Me.pnlTotalCharge, Me.pnlTotalHours, Me.pnlUser, Me.pnlSecurity})
        Me.pnlStat.ShowPanels = True
        Me.pnlStat.Size = New System.Drawing.Size(817, 22)
        Me.pnlStat.TabIndex = 77
        Me.pnlStat.Text = "Welcome"
        Me.pnlStat.Visible = False
        '
        'pnlConnected
        '
        Me.pnlConnected.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Contents
        Me.pnlConnected.Icon = CType(resources.GetObject("pnlConnected.Icon"), System.Drawing.Icon)
        Me.pnlConnected.Name = "pnlConnected"
        Me.pnlConnected.Text = "Connected"
        Me.pnlConnected.Width = 90
        '
        'pnlPath
        '
        Me.pnlPath.AutoSize = System.Windows.Forms.StatusBarPanelAutoSize.Spring
        Me.pnlPath.Name = "pnlPath"
        Me.pnlPath.Width = 191
        '
        'pnlSelection
        '
        Me.pnlSelection.Name = "pnlSelection"
        Me.pnlSelection.Text = "0 Objects Selected"
        Me.pnlSelection.Width = 150
        '
        'pnlTotalCharge
        '
        Me.pnlTotalCharge.Name = "pnlTotalCharge"
        '
        'pnlTotalHours
        '
        Me.pnlTotalHours.Name = "pnlTotalHours"
        '
        'pnlUser
        '
        Me.pnlUser.Icon = CType(resources.GetObject("pnlUser.Icon"), System.Drawing.Icon)
        Me.pnlUser.Name = "pnlUser"
        Me.pnlUser.Text = "Username"
        Me.pnlUser.Width = 150
        '
        'pnlSecurity
        '
        Me.pnlSecurity.BorderStyle = System.Windows.Forms.StatusBarPanelBorderStyle.None
        Me.pnlSecurity.Icon = CType(resources.GetObject("pnlSecurity.Icon"), System.Drawing.Icon)
        Me.pnlSecurity.Name = "pnlSecurity"
        Me.pnlSecurity.Width = 20
        '
        'CtrlLinkLabel5
        '
        Me.CtrlLinkLabel5.BackColor = System.Drawing.Color.White
        Me.CtrlLinkLabel5.LinkImage = CType(resources.GetObject("CtrlLinkLabel5.LinkImage"), System.Drawing.Image)
        Me.CtrlLinkLabel5.LinkText = ""
        Me.CtrlLinkLabel5.Location = New System.Drawing.Point(2, 6)
        Me.CtrlLinkLabel5.Name = "CtrlLinkLabel5"
        Me.CtrlLinkLabel5.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.CtrlLinkLabel5.Size = New System.Drawing.Size(166, 25)
        Me.CtrlLinkLabel5.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 20)
        Me.Label1.TabIndex = 15
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 31)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(148, 20)
        Me.Label4.TabIndex = 16
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 79)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(148, 20)
        Me.Label5.TabIndex = 17
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 103)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(148, 20)
        Me.Label6.TabIndex = 18
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(148, 20)
        Me.Label7.TabIndex = 19
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lstImages24
        '
        Me.lstImages24.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages24.ImageSize = New System.Drawing.Size(24, 24)
        Me.lstImages24.TransparentColor = System.Drawing.Color.Transparent
        '
        'lstImages16
        '
        Me.lstImages16.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.lstImages16.ImageSize = New System.Drawing.Size(16, 16)
        Me.lstImages16.TransparentColor = System.Drawing.Color.Transparent
        '
        'tlbar
        '
        Me.tlbar.Appearance = System.Windows.Forms.ToolBarAppearance.Flat
        Me.tlbar.AutoSize = False
        Me.tlbar.BackColor = System.Drawing.Color.White
        Me.tlbar.Buttons.AddRange(New System.Windows.Forms.ToolBarButton() {Me.btnBack, Me.btnForward, Me.btnUp, Me.btnSep2, Me.btnSearch, Me.btnFolders, Me.btnSep3, Me.btnCut, Me.btnCopy, Me.btnPaste, Me.btnRemove, Me.btnSep4, Me.btnRefresh, Me.btnSep5, Me.btnReports, Me.btnStatistics, Me.btnSep6, Me.btnHelpCenter})
        Me.tlbar.Divider = False
        Me.tlbar.Dock = System.Windows.Forms.DockStyle.None
        Me.tlbar.DropDownArrows = True
        Me.tlbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlbar.Location = New System.Drawing.Point(214, 10)
        Me.tlbar.Name = "tlbar"
        Me.tlbar.ShowToolTips = True
        Me.tlbar.Size = New System.Drawing.Size(664, 31)
        Me.tlbar.TabIndex = 79
        Me.tlbar.TextAlign = System.Windows.Forms.ToolBarTextAlign.Right
        '
        'btnBack
        '
        Me.btnBack.Enabled = False
        Me.btnBack.ImageIndex = 0
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Tag = "Back"
        Me.btnBack.Text = "Back"
        Me.btnBack.ToolTipText = "Back"
        '
        'btnForward
        '
        Me.btnForward.Enabled = False
        Me.btnForward.ImageIndex = 1
        Me.btnForward.Name = "btnForward"
        Me.btnForward.Tag = "Forward"
        Me.btnForward.ToolTipText = "Forward"
        '
        'btnUp
        '
        Me.btnUp.Enabled = False
        Me.btnUp.ImageIndex = 2
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Tag = "Up"
        Me.btnUp.ToolTipText = "Up"
        '
        'btnSep2
        '
        Me.btnSep2.Name = "btnSep2"
        Me.btnSep2.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnSearch
        '
        Me.btnSearch.ImageIndex = 3
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnSearch.Tag = "Search"
        Me.btnSearch.Text = "Search"
        Me.btnSearch.ToolTipText = "Search"
        '
        'btnFolders
        '
        Me.btnFolders.ImageIndex = 4
        Me.btnFolders.Name = "btnFolders"
        Me.btnFolders.Style = System.Windows.Forms.ToolBarButtonStyle.ToggleButton
        Me.btnFolders.Tag = "Folders"
        Me.btnFolders.Text = "Folders"
        Me.btnFolders.ToolTipText = "Folders"
        '
        'btnSep3
        '
        Me.btnSep3.Name = "btnSep3"
        Me.btnSep3.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnCut
        '
        Me.btnCut.Enabled = False
        Me.btnCut.ImageIndex = 5
        Me.btnCut.Name = "btnCut"
        Me.btnCut.Tag = "Cut"
        Me.btnCut.ToolTipText = "Cut"
        '
        'btnCopy
        '
        Me.btnCopy.Enabled = False
        Me.btnCopy.ImageIndex = 6
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Tag = "Copy"
        Me.btnCopy.ToolTipText = "Copy"
        '
        'btnPaste
        '
        Me.btnPaste.Enabled = False
        Me.btnPaste.ImageIndex = 7
        Me.btnPaste.Name = "btnPaste"
        Me.btnPaste.Tag = "Paste"
        Me.btnPaste.ToolTipText = "Paste"
        '
        'btnRemove
        '
        Me.btnRemove.Enabled = False
        Me.btnRemove.ImageIndex = 8
        Me.btnRemove.Name = "btnRemove"
        Me.btnRemove.Tag = "Remove"
        Me.btnRemove.ToolTipText = "Remove"
        '
        'btnSep4
        '
        Me.btnSep4.Name = "btnSep4"
        Me.btnSep4.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnRefresh
        '
        Me.btnRefresh.ImageIndex = 11
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Tag = "Refresh"
        Me.btnRefresh.ToolTipText = "Refresh"
        '
        'btnSep5
        '
        Me.btnSep5.Name = "btnSep5"
        Me.btnSep5.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnReports
        '
        Me.btnReports.ImageIndex = 19
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Tag = "Reports"
        Me.btnReports.Text = "Reports"
        Me.btnReports.ToolTipText = "Reports"
        '
        'btnStatistics
        '
        Me.btnStatistics.ImageIndex = 20
        Me.btnStatistics.Name = "btnStatistics"
        Me.btnStatistics.Tag = "Statistics"
        Me.btnStatistics.Text = "Statistics"
        Me.btnStatistics.ToolTipText = "Statistics"
        '
        'btnSep6
        '
        Me.btnSep6.Name = "btnSep6"
        Me.btnSep6.Style = System.Windows.Forms.ToolBarButtonStyle.Separator
        '
        'btnHelpCenter
        '
        Me.btnHelpCenter.ImageIndex = 21
        Me.btnHelpCenter.Name = "btnHelpCenter"
        Me.btnHelpCenter.Tag = "Help Center"
        Me.btnHelpCenter.Text = "Help Center"
        Me.btnHelpCenter.ToolTipText = "Help Center"
        '
        'CenterDocumentContainer
        '
        Me.CenterDocumentContainer.AllowDrop = False
        Me.CenterDocumentContainer.Controls.Add(Me.CenterDocument)
        Me.CenterDocumentContainer.Cursor = System.Windows.Forms.Cursors.Default
        Me.CenterDocumentContainer.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CenterDocumentContainer.Guid = New System.Guid("4830e2d5-ae58-4b48-8d20-b9edbe5e82e9")
        Me.CenterDocumentContainer.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.DocumentLayoutSystem(610, 567, New TD.SandDock.DockControl() {Me.CenterDocument}, Me.CenterDocument)})
        Me.CenterDocumentContainer.Location = New System.Drawing.Point(205, 0)
        Me.CenterDocumentContainer.Manager = Nothing
        Me.CenterDocumentContainer.Name = "CenterDocumentContainer"
        Me.CenterDocumentContainer.Renderer = New TD.SandDock.Rendering.Office2003Renderer
        Me.CenterDocumentContainer.Sizable = False
        Me.CenterDocumentContainer.Size = New System.Drawing.Size(612, 569)
        Me.CenterDocumentContainer.TabIndex = 323
        '
        'CenterDocument
        '
        Me.CenterDocument.Closable = False
        Me.CenterDocument.Controls.Add(Me.pnlCenter)
        Me.CenterDocument.Cursor = System.Windows.Forms.Cursors.Default
        Me.CenterDocument.Guid = New System.Guid("8f0129fa-965a-4318-81f1-16ddd128a773")
        Me.CenterDocument.Location = New System.Drawing.Point(5, 33)
        Me.CenterDocument.Name = "CenterDocument"
        Me.CenterDocument.Size = New System.Drawing.Size(602, 531)
        Me.CenterDocument.TabIndex = 0
        Me.CenterDocument.Text = "Items"
        '
        'pnlCenter
        '
        Me.pnlCenter.BackColor = System.Drawing.SystemColors.ControlDark
        Me.pnlCenter.Controls.Add(Me.MagnoPanel4)
        Me.pnlCenter.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlCenter.Location = New System.Drawing.Point(9, 51)
        Me.pnlCenter.Name = "pnlCenter"
        Me.pnlCenter.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlCenter.PanelColorMode = FendeTix.TheMagnoPanelColor.Gray
        Me.pnlCenter.PanelUseGradient = False
        Me.pnlCenter.Size = New System.Drawing.Size(513, 339)
        Me.pnlCenter.TabIndex = 323
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.pnlStatus)
        Me.MagnoPanel4.Controls.Add(Me.CenterListViewPanel)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MagnoPanel4.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.Blue
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(511, 337)
        Me.MagnoPanel4.TabIndex = 0
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = CType(resources.GetObject("ImageItem1.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem1.ItemImage = Nothing
        Me.ImageItem1.ItemUseAlternative = False
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(817, 591)
        Me.Controls.Add(Me.CenterDocumentContainer)
        Me.Controls.Add(Me.pnlSide)
        Me.Controls.Add(Me.pnlStat)
        Me.Controls.Add(Me.tlbar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.pnlSide.ResumeLayout(False)
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlConnected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSelection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTotalCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlTotalHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CenterDocumentContainer.ResumeLayout(False)
        Me.CenterDocument.ResumeLayout(False)
        Me.pnlCenter.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
