Partial Class frmAssetAudit
    Inherits System.Windows.Forms.Form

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
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel6 As FendeTix.MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents pnlBack As System.Windows.Forms.Panel
    Friend WithEvents MagnoPanel10 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel11 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator3 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblMoreInfo As FendeTix.MagnoWebLabel
    Friend WithEvents pnlMoreInfo As System.Windows.Forms.Panel
    Friend WithEvents CtrlTextSeparator4 As FendeTix.ctrlTextSeparator
    Friend WithEvents lblAudit9x As FendeTix.MagnoWebLabel
    Friend WithEvents lblAuditNT As FendeTix.MagnoWebLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel14 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel15 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator5 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtIps As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAuditIpConfirm As System.Windows.Forms.Label
    Friend WithEvents pnlStep1 As FendeTix.MagnoPanel
    Friend WithEvents pnlStep2 As FendeTix.MagnoPanel
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel7 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Authentication As FendeTix.ctrlTextSeparator
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtNetworkPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNetworkUsername As System.Windows.Forms.TextBox
    Friend WithEvents pnlStep3 As FendeTix.MagnoPanel
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel8 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel9 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents MagnoProgress1 As FendeTix.DraderelProgress
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents pnlStep4 As FendeTix.MagnoPanel
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel13 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel16 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents chkCreateNew As System.Windows.Forms.RadioButton
    Friend WithEvents chkUpdate As System.Windows.Forms.RadioButton
    Friend WithEvents pnlStep5 As FendeTix.MagnoPanel
    Friend WithEvents lblStatStat As System.Windows.Forms.Label
    Friend WithEvents lblStatComputer As System.Windows.Forms.Label
    Friend WithEvents pnlStep6 As FendeTix.MagnoPanel
    Friend WithEvents lblFinished As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel12 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel17 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator6 As FendeTix.ctrlTextSeparator
    Friend WithEvents lblList As FendeTix.MagnoListBox
    Friend WithEvents imgContainer As FendeTix.Components.ImageContainer
    Friend WithEvents imgGood As FendeTix.Components.ImageItem
    Friend WithEvents imgBad As FendeTix.Components.ImageItem
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel18 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel19 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents CtrlTextSeparator7 As FendeTix.ctrlTextSeparator
    Friend WithEvents lblMore As FendeTix.MagnoWebLabel
    Friend WithEvents pnlPluginRequired As FendeTix.MagnoPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmAssetAudit))
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.MagnoPanel6 = New FendeTix.MagnoPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.pnlBack = New System.Windows.Forms.Panel
        Me.pnlPluginRequired = New FendeTix.MagnoPanel
        Me.lblMore = New FendeTix.MagnoWebLabel
        Me.Label27 = New System.Windows.Forms.Label
        Me.MagnoPanel18 = New FendeTix.MagnoPanel
        Me.MagnoPanel19 = New FendeTix.MagnoPanel
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator7 = New FendeTix.ctrlTextSeparator
        Me.pnlStep2 = New FendeTix.MagnoPanel
        Me.txtAuditIpConfirm = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtIps = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.MagnoPanel14 = New FendeTix.MagnoPanel
        Me.MagnoPanel15 = New FendeTix.MagnoPanel
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator5 = New FendeTix.ctrlTextSeparator
        Me.pnlStep1 = New FendeTix.MagnoPanel
        Me.lblMoreInfo = New FendeTix.MagnoWebLabel
        Me.Label8 = New System.Windows.Forms.Label
        Me.MagnoPanel10 = New FendeTix.MagnoPanel
        Me.MagnoPanel11 = New FendeTix.MagnoPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator3 = New FendeTix.ctrlTextSeparator
        Me.pnlMoreInfo = New System.Windows.Forms.Panel
        Me.CtrlTextSeparator4 = New FendeTix.ctrlTextSeparator
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblAudit9x = New FendeTix.MagnoWebLabel
        Me.lblAuditNT = New FendeTix.MagnoWebLabel
        Me.Label5 = New System.Windows.Forms.Label
        Me.pnlStep6 = New FendeTix.MagnoPanel
        Me.lblList = New FendeTix.MagnoListBox
        Me.lblFinished = New System.Windows.Forms.Label
        Me.MagnoPanel12 = New FendeTix.MagnoPanel
        Me.MagnoPanel17 = New FendeTix.MagnoPanel
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator6 = New FendeTix.ctrlTextSeparator
        Me.pnlStep4 = New FendeTix.MagnoPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.chkCreateNew = New System.Windows.Forms.RadioButton
        Me.Label20 = New System.Windows.Forms.Label
        Me.chkUpdate = New System.Windows.Forms.RadioButton
        Me.Label24 = New System.Windows.Forms.Label
        Me.MagnoPanel13 = New FendeTix.MagnoPanel
        Me.MagnoPanel16 = New FendeTix.MagnoPanel
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator
        Me.pnlStep5 = New FendeTix.MagnoPanel
        Me.lblStatStat = New System.Windows.Forms.Label
        Me.lblStatComputer = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.MagnoProgress1 = New FendeTix.DraderelProgress
        Me.Label18 = New System.Windows.Forms.Label
        Me.MagnoPanel8 = New FendeTix.MagnoPanel
        Me.MagnoPanel9 = New FendeTix.MagnoPanel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.pnlStep3 = New FendeTix.MagnoPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtNetworkPassword = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtNetworkUsername = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.MagnoPanel7 = New FendeTix.MagnoPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Authentication = New FendeTix.ctrlTextSeparator
        Me.imgContainer = New FendeTix.Components.ImageContainer
        Me.imgGood = New FendeTix.Components.ImageItem
        Me.imgBad = New FendeTix.Components.ImageItem
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.pnlBack.SuspendLayout()
        Me.pnlPluginRequired.SuspendLayout()
        Me.MagnoPanel18.SuspendLayout()
        Me.MagnoPanel19.SuspendLayout()
        Me.pnlStep2.SuspendLayout()
        Me.MagnoPanel14.SuspendLayout()
        Me.MagnoPanel15.SuspendLayout()
        Me.pnlStep1.SuspendLayout()
        Me.MagnoPanel10.SuspendLayout()
        Me.MagnoPanel11.SuspendLayout()
        Me.pnlMoreInfo.SuspendLayout()
        Me.pnlStep6.SuspendLayout()
        Me.MagnoPanel12.SuspendLayout()
        Me.MagnoPanel17.SuspendLayout()
        Me.pnlStep4.SuspendLayout()
        Me.MagnoPanel13.SuspendLayout()
        Me.MagnoPanel16.SuspendLayout()
        Me.pnlStep5.SuspendLayout()
        Me.MagnoPanel8.SuspendLayout()
        Me.MagnoPanel9.SuspendLayout()
        Me.pnlStep3.SuspendLayout()
        Me.MagnoPanel5.SuspendLayout()
        Me.MagnoPanel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(120, Byte), CType(134, Byte), CType(89, Byte))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Dark
        Me.MagnoPanel1.Size = New System.Drawing.Size(592, 52)
        Me.MagnoPanel1.TabIndex = 5
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(81, Byte), CType(89, Byte), CType(60, Byte))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor.Darkest
        Me.MagnoPanel6.Size = New System.Drawing.Size(592, 1)
        Me.MagnoPanel6.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(52, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(452, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Remote Audit Wizard"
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
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Controls.Add(Me.btnCancel)
        Me.MagnoPanel2.Controls.Add(Me.btnBack)
        Me.MagnoPanel2.Controls.Add(Me.btnNext)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 396)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.Background
        Me.MagnoPanel2.Size = New System.Drawing.Size(592, 50)
        Me.MagnoPanel2.TabIndex = 6
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel3.Size = New System.Drawing.Size(592, 1)
        Me.MagnoPanel3.TabIndex = 3
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(505, 13)
        Me.btnCancel.Name = "btnCancel"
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
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "&Next"
        '
        'pnlBack
        '
        Me.pnlBack.Controls.Add(Me.pnlPluginRequired)
        Me.pnlBack.Controls.Add(Me.pnlStep2)
        Me.pnlBack.Controls.Add(Me.pnlStep1)
        Me.pnlBack.Controls.Add(Me.pnlStep6)
        Me.pnlBack.Controls.Add(Me.pnlStep4)
        Me.pnlBack.Controls.Add(Me.pnlStep5)
        Me.pnlBack.Controls.Add(Me.pnlStep3)
        Me.pnlBack.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBack.Location = New System.Drawing.Point(0, 52)
        Me.pnlBack.Name = "pnlBack"
        Me.pnlBack.Size = New System.Drawing.Size(592, 344)
        Me.pnlBack.TabIndex = 12
        '
        'pnlPluginRequired
        '
        Me.pnlPluginRequired.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlPluginRequired.Controls.Add(Me.lblMore)
        Me.pnlPluginRequired.Controls.Add(Me.Label27)
        Me.pnlPluginRequired.Controls.Add(Me.MagnoPanel18)
        Me.pnlPluginRequired.Controls.Add(Me.CtrlTextSeparator7)
        Me.pnlPluginRequired.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlPluginRequired.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlPluginRequired.Location = New System.Drawing.Point(0, 0)
        Me.pnlPluginRequired.Name = "pnlPluginRequired"
        Me.pnlPluginRequired.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlPluginRequired.Size = New System.Drawing.Size(592, 344)
        Me.pnlPluginRequired.TabIndex = 19
        '
        'lblMore
        '
        Me.lblMore.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMore.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.lblMore.LinkColor = System.Drawing.Color.FromArgb(CType(114, Byte), CType(146, Byte), CType(29, Byte))
        Me.lblMore.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMore.LinkText = "Click here to find out more..."
        Me.lblMore.Location = New System.Drawing.Point(408, 94)
        Me.lblMore.Name = "lblMore"
        Me.lblMore.Size = New System.Drawing.Size(157, 25)
        Me.lblMore.TabIndex = 56
        '
        'Label27
        '
        Me.Label27.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label27.Location = New System.Drawing.Point(111, 36)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(474, 42)
        Me.Label27.TabIndex = 55
        Me.Label27.Text = "This wizard requires the Network && Workstation Audit plugin to be installed and enabled on the DranoTro Server before you can remotely audit network computers."
        '
        'MagnoPanel18
        '
        Me.MagnoPanel18.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel18.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel18.Controls.Add(Me.MagnoPanel19)
        Me.MagnoPanel18.DockPadding.All = 1
        Me.MagnoPanel18.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel18.Name = "MagnoPanel18"
        Me.MagnoPanel18.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel18.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel18.TabIndex = 4
        '
        'MagnoPanel19
        '
        Me.MagnoPanel19.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel19.Controls.Add(Me.PictureBox8)
        Me.MagnoPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel19.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel19.Name = "MagnoPanel19"
        Me.MagnoPanel19.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel19.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel19.TabIndex = 0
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
        'CtrlTextSeparator7
        '
        Me.CtrlTextSeparator7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator7.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator7.Name = "CtrlTextSeparator7"
        Me.CtrlTextSeparator7.SeparatorText = "Plugin Required!"
        Me.CtrlTextSeparator7.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator7.TabIndex = 9
        '
        'pnlStep2
        '
        Me.pnlStep2.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlStep2.Controls.Add(Me.txtAuditIpConfirm)
        Me.pnlStep2.Controls.Add(Me.Label13)
        Me.pnlStep2.Controls.Add(Me.Label12)
        Me.pnlStep2.Controls.Add(Me.Label11)
        Me.pnlStep2.Controls.Add(Me.Label10)
        Me.pnlStep2.Controls.Add(Me.txtIps)
        Me.pnlStep2.Controls.Add(Me.Label9)
        Me.pnlStep2.Controls.Add(Me.Label7)
        Me.pnlStep2.Controls.Add(Me.MagnoPanel14)
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator5)
        Me.pnlStep2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStep2.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep2.Size = New System.Drawing.Size(592, 344)
        Me.pnlStep2.TabIndex = 14
        '
        'txtAuditIpConfirm
        '
        Me.txtAuditIpConfirm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.txtAuditIpConfirm.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditIpConfirm.Location = New System.Drawing.Point(161, 232)
        Me.txtAuditIpConfirm.Name = "txtAuditIpConfirm"
        Me.txtAuditIpConfirm.Size = New System.Drawing.Size(403, 30)
        Me.txtAuditIpConfirm.TabIndex = 62
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(111, 206)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(410, 15)
        Me.Label13.TabIndex = 61
        Me.Label13.Text = "The system will audit the following address(es):"
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(159, 109)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(421, 19)
        Me.Label12.TabIndex = 60
        Me.Label12.Text = "e.g. 192.168.0.18"
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(159, 147)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(421, 19)
        Me.Label11.TabIndex = 59
        Me.Label11.Text = "e.g. 192.168.0.5, 192.168.0.7, 192.168.0.9"
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(159, 128)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(421, 19)
        Me.Label10.TabIndex = 58
        Me.Label10.Text = "e.g. 192.168.0.7 - 192.168.0.20"
        '
        'txtIps
        '
        Me.txtIps.Location = New System.Drawing.Point(159, 83)
        Me.txtIps.Name = "txtIps"
        Me.txtIps.Size = New System.Drawing.Size(421, 20)
        Me.txtIps.TabIndex = 57
        Me.txtIps.Text = ""
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(111, 86)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(93, 15)
        Me.Label9.TabIndex = 56
        Me.Label9.Text = "IP(s):"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(111, 36)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(474, 42)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Specify the IP address of the remote computer.  You may also specify a range of addresses or any number of addresses separated by a coma."
        '
        'MagnoPanel14
        '
        Me.MagnoPanel14.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel14.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel14.Controls.Add(Me.MagnoPanel15)
        Me.MagnoPanel14.DockPadding.All = 1
        Me.MagnoPanel14.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel14.Name = "MagnoPanel14"
        Me.MagnoPanel14.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel14.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel14.TabIndex = 4
        '
        'MagnoPanel15
        '
        Me.MagnoPanel15.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel15.Controls.Add(Me.PictureBox6)
        Me.MagnoPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel15.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel15.Name = "MagnoPanel15"
        Me.MagnoPanel15.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel15.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel15.TabIndex = 0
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
        'CtrlTextSeparator5
        '
        Me.CtrlTextSeparator5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator5.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator5.Name = "CtrlTextSeparator5"
        Me.CtrlTextSeparator5.SeparatorText = "Remote Computer"
        Me.CtrlTextSeparator5.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator5.TabIndex = 9
        '
        'pnlStep1
        '
        Me.pnlStep1.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlStep1.Controls.Add(Me.lblMoreInfo)
        Me.pnlStep1.Controls.Add(Me.Label8)
        Me.pnlStep1.Controls.Add(Me.MagnoPanel10)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator3)
        Me.pnlStep1.Controls.Add(Me.pnlMoreInfo)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep1.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep1.Size = New System.Drawing.Size(592, 344)
        Me.pnlStep1.TabIndex = 12
        '
        'lblMoreInfo
        '
        Me.lblMoreInfo.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.lblMoreInfo.LinkColor = System.Drawing.Color.FromArgb(CType(114, Byte), CType(146, Byte), CType(29, Byte))
        Me.lblMoreInfo.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMoreInfo.LinkText = "Auditing Windows 95, 98, or NT?"
        Me.lblMoreInfo.Location = New System.Drawing.Point(407, 94)
        Me.lblMoreInfo.Name = "lblMoreInfo"
        Me.lblMoreInfo.Size = New System.Drawing.Size(173, 25)
        Me.lblMoreInfo.TabIndex = 57
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(111, 36)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(474, 60)
        Me.Label8.TabIndex = 55
        Me.Label8.Text = "Network && Workstation Audit (NWA) utilizes Windows Management Instrumentation (WMI) to collect workstation hardware and software information.  WMI is a Microsoft technology that is inherent in Windows® Me, 2000, XP, and 2003, and is available as a separate download for Windows® NT and 98."
        '
        'MagnoPanel10
        '
        Me.MagnoPanel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel10.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel10.Controls.Add(Me.MagnoPanel11)
        Me.MagnoPanel10.DockPadding.All = 1
        Me.MagnoPanel10.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel10.Name = "MagnoPanel10"
        Me.MagnoPanel10.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel10.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel10.TabIndex = 4
        '
        'MagnoPanel11
        '
        Me.MagnoPanel11.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel11.Controls.Add(Me.PictureBox3)
        Me.MagnoPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel11.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel11.Name = "MagnoPanel11"
        Me.MagnoPanel11.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel11.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel11.TabIndex = 0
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
        'CtrlTextSeparator3
        '
        Me.CtrlTextSeparator3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator3.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator3.Name = "CtrlTextSeparator3"
        Me.CtrlTextSeparator3.SeparatorText = "Background Information"
        Me.CtrlTextSeparator3.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator3.TabIndex = 9
        '
        'pnlMoreInfo
        '
        Me.pnlMoreInfo.Controls.Add(Me.CtrlTextSeparator4)
        Me.pnlMoreInfo.Controls.Add(Me.Label6)
        Me.pnlMoreInfo.Controls.Add(Me.lblAudit9x)
        Me.pnlMoreInfo.Controls.Add(Me.lblAuditNT)
        Me.pnlMoreInfo.Controls.Add(Me.Label5)
        Me.pnlMoreInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlMoreInfo.Location = New System.Drawing.Point(0, 138)
        Me.pnlMoreInfo.Name = "pnlMoreInfo"
        Me.pnlMoreInfo.Size = New System.Drawing.Size(592, 206)
        Me.pnlMoreInfo.TabIndex = 56
        Me.pnlMoreInfo.Visible = False
        '
        'CtrlTextSeparator4
        '
        Me.CtrlTextSeparator4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator4.Location = New System.Drawing.Point(111, 9)
        Me.CtrlTextSeparator4.Name = "CtrlTextSeparator4"
        Me.CtrlTextSeparator4.SeparatorText = "Auditing Windows 95/98/NT 4.0 Computers"
        Me.CtrlTextSeparator4.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator4.TabIndex = 68
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(111, 137)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(468, 43)
        Me.Label6.TabIndex = 67
        Me.Label6.Text = "After installing the above add-on on the remote computer, its hardware and software information can be retrieved."
        '
        'lblAudit9x
        '
        Me.lblAudit9x.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.lblAudit9x.LinkColor = System.Drawing.Color.FromArgb(CType(114, Byte), CType(146, Byte), CType(29, Byte))
        Me.lblAudit9x.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAudit9x.LinkText = "Windows Management Instrumentation (WMI) CORE 1.5 for Windows 95/98"
        Me.lblAudit9x.Location = New System.Drawing.Point(130, 92)
        Me.lblAudit9x.Name = "lblAudit9x"
        Me.lblAudit9x.Size = New System.Drawing.Size(449, 25)
        Me.lblAudit9x.TabIndex = 66
        '
        'lblAuditNT
        '
        Me.lblAuditNT.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.lblAuditNT.LinkColor = System.Drawing.Color.FromArgb(CType(114, Byte), CType(146, Byte), CType(29, Byte))
        Me.lblAuditNT.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuditNT.LinkText = "Windows Management Instrumentation (WMI) CORE 1.5 for Windows NT 4.0"
        Me.lblAuditNT.Location = New System.Drawing.Point(130, 69)
        Me.lblAuditNT.Name = "lblAuditNT"
        Me.lblAuditNT.Size = New System.Drawing.Size(449, 25)
        Me.lblAuditNT.TabIndex = 65
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(111, 34)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(468, 43)
        Me.Label5.TabIndex = 64
        Me.Label5.Text = "Windows® 95, 98, or NT based computers require a separate add-on before their hardware and software information can be collected."
        '
        'pnlStep6
        '
        Me.pnlStep6.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlStep6.Controls.Add(Me.lblList)
        Me.pnlStep6.Controls.Add(Me.lblFinished)
        Me.pnlStep6.Controls.Add(Me.MagnoPanel12)
        Me.pnlStep6.Controls.Add(Me.CtrlTextSeparator6)
        Me.pnlStep6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStep6.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep6.Name = "pnlStep6"
        Me.pnlStep6.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep6.Size = New System.Drawing.Size(592, 344)
        Me.pnlStep6.TabIndex = 18
        '
        'lblList
        '
        Me.lblList.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lblList.Image = CType(resources.GetObject("lblList.Image"), System.Drawing.Image)
        Me.lblList.ListBoxType = MagnoListBoxType.Normal
        Me.lblList.Location = New System.Drawing.Point(111, 58)
        Me.lblList.Name = "lblList"
        Me.lblList.Size = New System.Drawing.Size(469, 275)
        Me.lblList.TabIndex = 56
        '
        'lblFinished
        '
        Me.lblFinished.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblFinished.Location = New System.Drawing.Point(111, 36)
        Me.lblFinished.Name = "lblFinished"
        Me.lblFinished.Size = New System.Drawing.Size(474, 27)
        Me.lblFinished.TabIndex = 55
        Me.lblFinished.Text = "The Remote Audit Wizard has completed."
        '
        'MagnoPanel12
        '
        Me.MagnoPanel12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel12.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel12.Controls.Add(Me.MagnoPanel17)
        Me.MagnoPanel12.DockPadding.All = 1
        Me.MagnoPanel12.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel12.Name = "MagnoPanel12"
        Me.MagnoPanel12.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel12.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel12.TabIndex = 4
        '
        'MagnoPanel17
        '
        Me.MagnoPanel17.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel17.Controls.Add(Me.PictureBox7)
        Me.MagnoPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel17.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel17.Name = "MagnoPanel17"
        Me.MagnoPanel17.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel17.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel17.TabIndex = 0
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
        'CtrlTextSeparator6
        '
        Me.CtrlTextSeparator6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator6.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator6.Name = "CtrlTextSeparator6"
        Me.CtrlTextSeparator6.SeparatorText = "Audit Complete"
        Me.CtrlTextSeparator6.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator6.TabIndex = 9
        '
        'pnlStep4
        '
        Me.pnlStep4.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlStep4.Controls.Add(Me.Label4)
        Me.pnlStep4.Controls.Add(Me.Label21)
        Me.pnlStep4.Controls.Add(Me.chkCreateNew)
        Me.pnlStep4.Controls.Add(Me.Label20)
        Me.pnlStep4.Controls.Add(Me.chkUpdate)
        Me.pnlStep4.Controls.Add(Me.Label24)
        Me.pnlStep4.Controls.Add(Me.MagnoPanel13)
        Me.pnlStep4.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlStep4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStep4.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep4.Name = "pnlStep4"
        Me.pnlStep4.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep4.Size = New System.Drawing.Size(592, 344)
        Me.pnlStep4.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(342, 311)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(240, 17)
        Me.Label4.TabIndex = 63
        Me.Label4.Text = "To begin the auditing process, click Next."
        '
        'Label21
        '
        Me.Label21.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label21.Location = New System.Drawing.Point(127, 185)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(455, 25)
        Me.Label21.TabIndex = 59
        Me.Label21.Text = "The Remote Audit Wizard will create new asset(s) from the audited computer(s)."
        '
        'chkCreateNew
        '
        Me.chkCreateNew.Checked = True
        Me.chkCreateNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkCreateNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkCreateNew.Location = New System.Drawing.Point(111, 161)
        Me.chkCreateNew.Name = "chkCreateNew"
        Me.chkCreateNew.Size = New System.Drawing.Size(464, 24)
        Me.chkCreateNew.TabIndex = 58
        Me.chkCreateNew.TabStop = True
        Me.chkCreateNew.Text = "Create new asset(s) from the audited computers."
        '
        'Label20
        '
        Me.Label20.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label20.Location = New System.Drawing.Point(127, 106)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(455, 41)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "If the remote computer(s) being audited correspond with an existing asset, the asset’s hardware and software information will be updated.  If a corresponding asset does not exist, a new one will be created."
        '
        'chkUpdate
        '
        Me.chkUpdate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkUpdate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkUpdate.Location = New System.Drawing.Point(111, 83)
        Me.chkUpdate.Name = "chkUpdate"
        Me.chkUpdate.Size = New System.Drawing.Size(464, 24)
        Me.chkUpdate.TabIndex = 56
        Me.chkUpdate.Text = "Update existing asset(s) with new hardware and software information."
        '
        'Label24
        '
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label24.Location = New System.Drawing.Point(111, 36)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(474, 27)
        Me.Label24.TabIndex = 55
        Me.Label24.Text = "The Remote Audit Wizard is auditing the remote computer system(s)."
        '
        'MagnoPanel13
        '
        Me.MagnoPanel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel13.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel13.Controls.Add(Me.MagnoPanel16)
        Me.MagnoPanel13.DockPadding.All = 1
        Me.MagnoPanel13.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel13.Name = "MagnoPanel13"
        Me.MagnoPanel13.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel13.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel13.TabIndex = 4
        '
        'MagnoPanel16
        '
        Me.MagnoPanel16.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel16.Controls.Add(Me.PictureBox5)
        Me.MagnoPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel16.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel16.Name = "MagnoPanel16"
        Me.MagnoPanel16.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel16.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel16.TabIndex = 0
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
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Additional Options"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator2.TabIndex = 9
        '
        'pnlStep5
        '
        Me.pnlStep5.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlStep5.Controls.Add(Me.lblStatStat)
        Me.pnlStep5.Controls.Add(Me.lblStatComputer)
        Me.pnlStep5.Controls.Add(Me.Label15)
        Me.pnlStep5.Controls.Add(Me.Label14)
        Me.pnlStep5.Controls.Add(Me.MagnoProgress1)
        Me.pnlStep5.Controls.Add(Me.Label18)
        Me.pnlStep5.Controls.Add(Me.MagnoPanel8)
        Me.pnlStep5.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlStep5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStep5.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep5.Name = "pnlStep5"
        Me.pnlStep5.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep5.Size = New System.Drawing.Size(592, 344)
        Me.pnlStep5.TabIndex = 16
        '
        'lblStatStat
        '
        Me.lblStatStat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatStat.Location = New System.Drawing.Point(241, 144)
        Me.lblStatStat.Name = "lblStatStat"
        Me.lblStatStat.Size = New System.Drawing.Size(257, 14)
        Me.lblStatStat.TabIndex = 60
        Me.lblStatStat.Text = "Checking address..."
        '
        'lblStatComputer
        '
        Me.lblStatComputer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatComputer.Location = New System.Drawing.Point(241, 122)
        Me.lblStatComputer.Name = "lblStatComputer"
        Me.lblStatComputer.Size = New System.Drawing.Size(257, 14)
        Me.lblStatComputer.TabIndex = 59
        Me.lblStatComputer.Text = "One moment please..."
        '
        'Label15
        '
        Me.Label15.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(168, 144)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 14)
        Me.Label15.TabIndex = 58
        Me.Label15.Text = "Status:"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(168, 122)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 14)
        Me.Label14.TabIndex = 57
        Me.Label14.Text = "Computer:"
        '
        'MagnoProgress1
        '
        Me.MagnoProgress1.Animated = False
        Me.MagnoProgress1.Location = New System.Drawing.Point(168, 171)
        Me.MagnoProgress1.Name = "MagnoProgress1"
        Me.MagnoProgress1.Size = New System.Drawing.Size(333, 15)
        Me.MagnoProgress1.TabIndex = 56
        '
        'Label18
        '
        Me.Label18.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label18.Location = New System.Drawing.Point(111, 36)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(474, 42)
        Me.Label18.TabIndex = 55
        Me.Label18.Text = "The Remote Audit Wizard is auditing the remote computer system(s)."
        '
        'MagnoPanel8
        '
        Me.MagnoPanel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel8.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel8.Controls.Add(Me.MagnoPanel9)
        Me.MagnoPanel8.DockPadding.All = 1
        Me.MagnoPanel8.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel8.Name = "MagnoPanel8"
        Me.MagnoPanel8.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel8.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel8.TabIndex = 4
        '
        'MagnoPanel9
        '
        Me.MagnoPanel9.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel9.Controls.Add(Me.PictureBox4)
        Me.MagnoPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel9.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel9.Name = "MagnoPanel9"
        Me.MagnoPanel9.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel9.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel9.TabIndex = 0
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
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(111, 12)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Auditing"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(474, 16)
        Me.CtrlTextSeparator1.TabIndex = 9
        '
        'pnlStep3
        '
        Me.pnlStep3.BackColor = System.Drawing.Color.FromArgb(CType(251, Byte), CType(251, Byte), CType(244, Byte))
        Me.pnlStep3.Controls.Add(Me.Label2)
        Me.pnlStep3.Controls.Add(Me.txtNetworkPassword)
        Me.pnlStep3.Controls.Add(Me.Label3)
        Me.pnlStep3.Controls.Add(Me.txtNetworkUsername)
        Me.pnlStep3.Controls.Add(Me.Label17)
        Me.pnlStep3.Controls.Add(Me.MagnoPanel5)
        Me.pnlStep3.Controls.Add(Me.Authentication)
        Me.pnlStep3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlStep3.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep3.Name = "pnlStep3"
        Me.pnlStep3.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep3.Size = New System.Drawing.Size(592, 344)
        Me.pnlStep3.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(111, 165)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 17)
        Me.Label2.TabIndex = 61
        Me.Label2.Text = "Password:"
        '
        'txtNetworkPassword
        '
        Me.txtNetworkPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetworkPassword.Location = New System.Drawing.Point(111, 185)
        Me.txtNetworkPassword.Name = "txtNetworkPassword"
        Me.txtNetworkPassword.PasswordChar = "*"c
        Me.txtNetworkPassword.Size = New System.Drawing.Size(226, 20)
        Me.txtNetworkPassword.TabIndex = 59
        Me.txtNetworkPassword.Text = ""
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(111, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(226, 17)
        Me.Label3.TabIndex = 60
        Me.Label3.Text = "Username:"
        '
        'txtNetworkUsername
        '
        Me.txtNetworkUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetworkUsername.Location = New System.Drawing.Point(111, 136)
        Me.txtNetworkUsername.Name = "txtNetworkUsername"
        Me.txtNetworkUsername.Size = New System.Drawing.Size(226, 20)
        Me.txtNetworkUsername.TabIndex = 58
        Me.txtNetworkUsername.Text = ""
        '
        'Label17
        '
        Me.Label17.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label17.Location = New System.Drawing.Point(111, 36)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(474, 42)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "The Remote Audit Plugin plugin utilizes WMI to audit workstations remotely.  As a result, you will need to specify the credentials of a user account which has access to the WMI service on the remote machines."
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(151, Byte), CType(164, Byte), CType(119, Byte))
        Me.MagnoPanel5.Controls.Add(Me.MagnoPanel7)
        Me.MagnoPanel5.DockPadding.All = 1
        Me.MagnoPanel5.Location = New System.Drawing.Point(12, 12)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.Medium
        Me.MagnoPanel5.Size = New System.Drawing.Size(88, 322)
        Me.MagnoPanel5.TabIndex = 4
        '
        'MagnoPanel7
        '
        Me.MagnoPanel7.BackColor = System.Drawing.Color.FromArgb(CType(202, Byte), CType(216, Byte), CType(171, Byte))
        Me.MagnoPanel7.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel7.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel7.Name = "MagnoPanel7"
        Me.MagnoPanel7.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel7.Size = New System.Drawing.Size(86, 320)
        Me.MagnoPanel7.TabIndex = 0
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
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'Authentication
        '
        Me.Authentication.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Authentication.Location = New System.Drawing.Point(111, 12)
        Me.Authentication.Name = "Authentication"
        Me.Authentication.SeparatorText = "Authentication && Credentials"
        Me.Authentication.Size = New System.Drawing.Size(474, 16)
        Me.Authentication.TabIndex = 9
        '
        'imgContainer
        '
        Me.imgContainer.ImageItems.Add(Me.imgGood)
        Me.imgContainer.ImageItems.Add(Me.imgBad)
        '
        'imgGood
        '
        Me.imgGood.ItemAlternativeImage = Nothing
        Me.imgGood.ItemImage = CType(resources.GetObject("imgGood.ItemImage"), System.Drawing.Image)
        Me.imgGood.ItemUseAlternative = False
        '
        'imgBad
        '
        Me.imgBad.ItemAlternativeImage = Nothing
        Me.imgBad.ItemImage = CType(resources.GetObject("imgBad.ItemImage"), System.Drawing.Image)
        Me.imgBad.ItemUseAlternative = False
        '
        'frmAssetAudit
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(592, 446)
        Me.Controls.Add(Me.pnlBack)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAssetAudit"
        Me.Text = "Remote Audit Wizard"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.pnlBack.ResumeLayout(False)
        Me.pnlPluginRequired.ResumeLayout(False)
        Me.MagnoPanel18.ResumeLayout(False)
        Me.MagnoPanel19.ResumeLayout(False)
        Me.pnlStep2.ResumeLayout(False)
        Me.MagnoPanel14.ResumeLayout(False)
        Me.MagnoPanel15.ResumeLayout(False)
        Me.pnlStep1.ResumeLayout(False)
        Me.MagnoPanel10.ResumeLayout(False)
        Me.MagnoPanel11.ResumeLayout(False)
        Me.pnlMoreInfo.ResumeLayout(False)
        Me.pnlStep6.ResumeLayout(False)
        Me.MagnoPanel12.ResumeLayout(False)
        Me.MagnoPanel17.ResumeLayout(False)
        Me.pnlStep4.ResumeLayout(False)
        Me.MagnoPanel13.ResumeLayout(False)
        Me.MagnoPanel16.ResumeLayout(False)
        Me.pnlStep5.ResumeLayout(False)
        Me.MagnoPanel8.ResumeLayout(False)
        Me.MagnoPanel9.ResumeLayout(False)
        Me.pnlStep3.ResumeLayout(False)
        Me.MagnoPanel5.ResumeLayout(False)
        Me.MagnoPanel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
