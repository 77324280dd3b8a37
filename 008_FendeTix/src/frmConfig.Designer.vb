<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents DraderelPanel3 As DraderelPanel
    Friend WithEvents DraderelPanel6 As DraderelPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents lstSettings As TreeViewThemed
    Friend WithEvents DraderelPanel5 As DraderelPanel
    Friend WithEvents CtrlTextSeparator6 As ctrlTextSeparator
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents imgContainer As FendeTix.Components.ImageContainer
    Friend WithEvents ImageItem1 As FendeTix.Components.ImageItem
    Friend WithEvents ImageItem2 As FendeTix.Components.ImageItem
    Friend WithEvents imgList As System.Windows.Forms.ImageList
    Friend WithEvents pnlButtons As DraderelPanel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator2 As ctrlTextSeparator
    Friend WithEvents pnlNWAudit As DraderelPanel
    Friend WithEvents pnlNWGeneral As DraderelPanel
    Friend WithEvents chkEnableNWA As System.Windows.Forms.CheckBox
    Friend WithEvents lstNetworks As MagnoListBox
    Friend WithEvents btnNetworkAdd As System.Windows.Forms.Button
    Friend WithEvents btnNetworkEdit As System.Windows.Forms.Button
    Friend WithEvents btnNetworkRemove As System.Windows.Forms.Button
    Friend WithEvents btnAuditNow As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmConfig))
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.DraderelPanel6 = New FendeTix.DraderelPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.lstSettings = New FendeTix.TreeViewThemed
        Me.imgList = New System.Windows.Forms.ImageList(Me.components)
        Me.DraderelPanel5 = New FendeTix.DraderelPanel
        Me.pnlNWAudit = New FendeTix.DraderelPanel
        Me.btnAuditNow = New System.Windows.Forms.Button
        Me.btnNetworkRemove = New System.Windows.Forms.Button
        Me.btnNetworkEdit = New System.Windows.Forms.Button
        Me.btnNetworkAdd = New System.Windows.Forms.Button
        Me.lstNetworks = New FendeTix.MagnoListBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator
        Me.pnlButtons = New FendeTix.DraderelPanel
        Me.imgContainer = New FendeTix.Components.ImageContainer
        Me.ImageItem1 = New FendeTix.Components.ImageItem
        Me.ImageItem2 = New FendeTix.Components.ImageItem
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.pnlNWGeneral = New FendeTix.DraderelPanel
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.chkEnableNWA = New System.Windows.Forms.CheckBox
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.DraderelPanel3.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.pnlNWAudit.SuspendLayout()
        Me.pnlButtons.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.pnlNWGeneral.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnCancel.Location = New System.Drawing.Point(376, 10)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnApply
        '
        Me.btnApply.Enabled = False
        Me.btnApply.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnApply.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnApply.Location = New System.Drawing.Point(455, 10)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "&Apply"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(297, 10)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.DraderelPanel3.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel3.Controls.Add(Me.Label2)
        Me.DraderelPanel3.Controls.Add(Me.Label3)
        Me.DraderelPanel3.Controls.Add(Me.PictureBox2)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.GradientMode
        Me.DraderelPanel3.Size = New System.Drawing.Size(764, 52)
        Me.DraderelPanel3.TabIndex = 4
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 51)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelColorMode = FendeTix.TheDraderelPanelColor.Black
        Me.DraderelPanel6.Size = New System.Drawing.Size(764, 1)
        Me.DraderelPanel6.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(52, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(452, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Network && Workstation Audit"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(52, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(550, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Automates the workstation auditing process."
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 10)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.DraderelPanel4.Controls.Add(Me.lstSettings)
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel5)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 52)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.BackgroundColor
        Me.DraderelPanel4.Size = New System.Drawing.Size(221, 413)
        Me.DraderelPanel4.TabIndex = 6
        '
        'lstSettings
        '
        Me.lstSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstSettings.FullRowSelect = True
        Me.lstSettings.HideSelection = False
        Me.lstSettings.ImageList = Me.imgList
        Me.lstSettings.ItemHeight = 30
        Me.lstSettings.Location = New System.Drawing.Point(10, 12)
        Me.lstSettings.Name = "lstSettings"
        Me.lstSettings.Nodes.AddRange(New System.Windows.Forms.TreeNode() {New System.Windows.Forms.TreeNode("General"), New System.Windows.Forms.TreeNode("Network Auditing", 1, 1)})
        Me.lstSettings.Scrollable = False
        Me.lstSettings.ShowLines = False
        Me.lstSettings.ShowPlusMinus = False
        Me.lstSettings.ShowRootLines = False
        Me.lstSettings.Size = New System.Drawing.Size(205, 390)
        Me.lstSettings.TabIndex = 3
        '
        'imgList
        '
        Me.imgList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.imgList.ImageSize = New System.Drawing.Size(24, 24)
        Me.imgList.TransparentColor = System.Drawing.Color.Transparent
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.DraderelPanel5.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel5.Location = New System.Drawing.Point(220, 0)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelColorMode = FendeTix.TheDraderelPanelColor.GradientMode
        Me.DraderelPanel5.Size = New System.Drawing.Size(1, 413)
        Me.DraderelPanel5.TabIndex = 2
        '
        'pnlNWAudit
        '
        Me.pnlNWAudit.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlNWAudit.Controls.Add(Me.btnAuditNow)
        Me.pnlNWAudit.Controls.Add(Me.btnNetworkRemove)
        Me.pnlNWAudit.Controls.Add(Me.btnNetworkEdit)
        Me.pnlNWAudit.Controls.Add(Me.btnNetworkAdd)
        Me.pnlNWAudit.Controls.Add(Me.lstNetworks)
        Me.pnlNWAudit.Controls.Add(Me.Label4)
        Me.pnlNWAudit.Controls.Add(Me.PictureBox1)
        Me.pnlNWAudit.Controls.Add(Me.Label1)
        Me.pnlNWAudit.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlNWAudit.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNWAudit.Enabled = False
        Me.pnlNWAudit.Location = New System.Drawing.Point(0, 0)
        Me.pnlNWAudit.Name = "pnlNWAudit"
        Me.pnlNWAudit.PanelColorMode = FendeTix.TheDraderelPanelColor.AntiqueWhite
        Me.pnlNWAudit.Size = New System.Drawing.Size(543, 368)
        Me.pnlNWAudit.TabIndex = 7
        '
        'btnAuditNow
        '
        Me.btnAuditNow.Enabled = False
        Me.btnAuditNow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAuditNow.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnAuditNow.Location = New System.Drawing.Point(455, 208)
        Me.btnAuditNow.Name = "btnAuditNow"
        Me.btnAuditNow.TabIndex = 57
        Me.btnAuditNow.Text = "A&udit Now"
        '
        'btnNetworkRemove
        '
        Me.btnNetworkRemove.Enabled = False
        Me.btnNetworkRemove.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNetworkRemove.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnNetworkRemove.Location = New System.Drawing.Point(455, 163)
        Me.btnNetworkRemove.Name = "btnNetworkRemove"
        Me.btnNetworkRemove.TabIndex = 56
        Me.btnNetworkRemove.Text = "&Remove"
        '
        'btnNetworkEdit
        '
        Me.btnNetworkEdit.Enabled = False
        Me.btnNetworkEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNetworkEdit.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnNetworkEdit.Location = New System.Drawing.Point(455, 134)
        Me.btnNetworkEdit.Name = "btnNetworkEdit"
        Me.btnNetworkEdit.TabIndex = 55
        Me.btnNetworkEdit.Text = "&Edit"
        '
        'btnNetworkAdd
        '
        Me.btnNetworkAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNetworkAdd.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.btnNetworkAdd.Location = New System.Drawing.Point(455, 105)
        Me.btnNetworkAdd.Name = "btnNetworkAdd"
        Me.btnNetworkAdd.TabIndex = 54
        Me.btnNetworkAdd.Text = "A&dd"
        '
        'lstNetworks
        '
        Me.lstNetworks.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstNetworks.Image = CType(resources.GetObject("lstNetworks.Image"), System.Drawing.Image)
        Me.lstNetworks.Location = New System.Drawing.Point(13, 105)
        Me.lstNetworks.Name = "lstNetworks"
        Me.lstNetworks.Size = New System.Drawing.Size(432, 251)
        Me.lstNetworks.TabIndex = 53
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(13, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(519, 18)
        Me.Label4.TabIndex = 52
        Me.Label4.Text = "To add a network to scan, click Add."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(13, 38)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 51
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(56, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(475, 30)
        Me.Label1.TabIndex = 50
        Me.Label1.Text = "Network && Workstation Audit can automatically scan any number of networks based " & _
            "upon an IP address range, such as 192.168.0.2 to 192.168.0.254."
        '
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.SeparatorText = "Network Auditing"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator6.TabIndex = 44
        '
        'pnlButtons
        '
        Me.pnlButtons.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlButtons.Controls.Add(Me.btnCancel)
        Me.pnlButtons.Controls.Add(Me.btnApply)
        Me.pnlButtons.Controls.Add(Me.btnOK)
        Me.pnlButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlButtons.Location = New System.Drawing.Point(221, 420)
        Me.pnlButtons.Name = "pnlButtons"
        Me.pnlButtons.PanelColorMode = FendeTix.TheDraderelPanelColor.AntiqueWhite
        Me.pnlButtons.Size = New System.Drawing.Size(543, 45)
        Me.pnlButtons.TabIndex = 8
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.ImageItem1)
        Me.imgContainer.ImageItems.Add(Me.ImageItem2)
        '
        'ImageItem1
        '
        Me.ImageItem1.ItemAlternativeImage = CType(resources.GetObject("ImageItem1.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem1.ItemImage = CType(resources.GetObject("ImageItem1.ItemImage"), System.Drawing.Image)
        Me.ImageItem1.ItemUseAlternative = True
        '
        'ImageItem2
        '
        Me.ImageItem2.ItemAlternativeImage = CType(resources.GetObject("ImageItem2.ItemAlternativeImage"), System.Drawing.Image)
        Me.ImageItem2.ItemImage = CType(resources.GetObject("ImageItem2.ItemImage"), System.Drawing.Image)
        Me.ImageItem2.ItemUseAlternative = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.pnlNWGeneral)
        Me.Panel2.Controls.Add(Me.pnlNWAudit)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(221, 52)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(543, 368)
        Me.Panel2.TabIndex = 10
        '
        'pnlNWGeneral
        '
        Me.pnlNWGeneral.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlNWGeneral.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlNWGeneral.Controls.Add(Me.Panel1)
        Me.pnlNWGeneral.Controls.Add(Me.PictureBox3)
        Me.pnlNWGeneral.Controls.Add(Me.Label6)
        Me.pnlNWGeneral.Controls.Add(Me.chkEnableNWA)
        Me.pnlNWGeneral.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlNWGeneral.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNWGeneral.Location = New System.Drawing.Point(0, 0)
        Me.pnlNWGeneral.Name = "pnlNWGeneral"
        Me.pnlNWGeneral.PanelColorMode = FendeTix.TheDraderelPanelColor.AntiqueWhite
        Me.pnlNWGeneral.Size = New System.Drawing.Size(543, 368)
        Me.pnlNWGeneral.TabIndex = 10
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(12, 120)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Windows Management Instrumentation (WMI)"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator1.TabIndex = 52
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Location = New System.Drawing.Point(0, 142)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(543, 138)
        Me.Panel1.TabIndex = 53
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(13, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(513, 39)
        Me.Label5.TabIndex = 54
        Me.Label5.Text = "Generally, network Administrators and members of the Administrators group have access to the WMI service on remote Windows® machines."
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(13, 58)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(513, 39)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Using this technology, NWA can remotely gather workstation hardware and software " & _
            "information, without the need to deploy any software on remote machines.  "
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(13, 7)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(513, 48)
        Me.Label8.TabIndex = 31
        Me.Label8.Text = "Network && Workstation Audit (NWA) utilizes Windows Management Instrumentation (WM" & _
            "I) to collect workstation hardware and software information.  WMI is a Microsoft " & _
            "technology that is inherent in Windows® Me, 2000, XP, and 2003, and is available " & _
            "as a separate download for Windows® NT and 98."
        '
        'PictureBox3
        '
        Me.PictureBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(13, 38)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 51
        Me.PictureBox3.TabStop = False
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(56, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(475, 43)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "The Network && Workstation Audit plugin automates the process of auditing compute" & _
            "r workstations on your network.  Regularly monitoring your network, NWA ensures " & _
            "your workstation assets are kept up-to-date."
        '
        'chkEnableNWA
        '
        Me.chkEnableNWA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkEnableNWA.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkEnableNWA.Location = New System.Drawing.Point(13, 85)
        Me.chkEnableNWA.Name = "chkEnableNWA"
        Me.chkEnableNWA.Size = New System.Drawing.Size(520, 24)
        Me.chkEnableNWA.TabIndex = 48
        Me.chkEnableNWA.Text = "Enable Network && Workstation Audit"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(12, 10)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Network && Workstation Audit"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(497, 16)
        Me.CtrlTextSeparator2.TabIndex = 44
        '
        'frmConfig
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(764, 465)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.pnlButtons)
        Me.Controls.Add(Me.DraderelPanel4)
        Me.Controls.Add(Me.DraderelPanel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.Text = "DranoTro Network & Workstation Audit"
        Me.DraderelPanel3.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.pnlNWAudit.ResumeLayout(False)
        Me.pnlButtons.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.pnlNWGeneral.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
