<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUpdate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents pnlStep1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel1 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel2 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel3 As FendeTix.DraderelPanel
    Friend WithEvents DraderelPanel4 As FendeTix.DraderelPanel
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlNoUpdates As FendeTix.DraderelPanel
    Friend WithEvents pnlUpdatesAvailable As FendeTix.DraderelPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlCollection As FendeTix.DraderelCollectionPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblNoUpdates As System.Windows.Forms.Label
    Friend WithEvents pnlError As FendeTix.DraderelPanel
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlUpdateItems As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Download As FendeTix.DranoTro.Components.Download
    Friend WithEvents pnlDownload As FendeTix.DraderelPanel
    Friend WithEvents lblDownloadStatus As System.Windows.Forms.Label
    Friend WithEvents progDownload As System.Windows.Forms.ProgressBar
    Friend WithEvents pnlDownloadComplete As FendeTix.DraderelPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DraderelProgressCool1 As FendeTix.DraderelProgressCool

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUpdate))
        Me.Download = New FendeTix.DranoTro.Components.Download
        Me.pnlCollection = New FendeTix.DraderelCollectionPanel
        Me.pnlDownloadComplete = New FendeTix.DraderelPanel
        Me.Label4 = New System.Windows.Forms.Label
        Me.pnlStep1 = New FendeTix.DraderelPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.DraderelProgressCool1 = New FendeTix.DraderelProgressCool
        Me.pnlUpdatesAvailable = New FendeTix.DraderelPanel
        Me.pnlUpdateItems = New System.Windows.Forms.Panel
        Me.pnlNoUpdates = New FendeTix.DraderelPanel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblNoUpdates = New System.Windows.Forms.Label
        Me.pnlError = New FendeTix.DraderelPanel
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.pnlDownload = New FendeTix.DraderelPanel
        Me.lblDownloadStatus = New System.Windows.Forms.Label
        Me.progDownload = New System.Windows.Forms.ProgressBar
        Me.DraderelPanel1 = New FendeTix.DraderelPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.DraderelPanel3 = New FendeTix.DraderelPanel
        Me.DraderelPanel2 = New FendeTix.DraderelPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.btnNext = New System.Windows.Forms.Button
        Me.DraderelPanel4 = New FendeTix.DraderelPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.pnlCollection.SuspendLayout()
        Me.pnlDownloadComplete.SuspendLayout()
        Me.pnlStep1.SuspendLayout()
        Me.pnlUpdatesAvailable.SuspendLayout()
        Me.pnlNoUpdates.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlError.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDownload.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DraderelPanel2.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Download
        '
        Me.Download.DownloadBytesRead = CType(0, Long)
        Me.Download.DownloadDestination = Nothing
        Me.Download.DownloadPercentComplete = 0
        Me.Download.DownloadTotalBytes = CType(0, Long)
        Me.Download.DownloadURL = Nothing
        '
        'pnlCollection
        '
        Me.pnlCollection.BackColor = System.Drawing.Color.White
        Me.pnlCollection.Controls.Add(Me.pnlUpdatesAvailable)
        Me.pnlCollection.Controls.Add(Me.pnlNoUpdates)
        Me.pnlCollection.Controls.Add(Me.pnlError)
        Me.pnlCollection.Controls.Add(Me.pnlDownload)
        Me.pnlCollection.Controls.Add(Me.pnlDownloadComplete)
        Me.pnlCollection.Controls.Add(Me.pnlStep1)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlDownloadComplete)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlDownload)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlError)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlNoUpdates)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlUpdatesAvailable)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlStep1)
        Me.pnlCollection.CurrentSelectedPanel = Me.pnlDownloadComplete
        Me.pnlCollection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCollection.Location = New System.Drawing.Point(0, 0)
        Me.pnlCollection.Name = "pnlCollection"
        Me.pnlCollection.PanelColorMode = FendeTix.TheDraderelPanelColor.FormBackColor
        Me.pnlCollection.PanelEnableGlass = False
        Me.pnlCollection.PanelRedrawLabels = False
        Me.pnlCollection.PanelUseGradient = False
        Me.pnlCollection.Size = New System.Drawing.Size(596, 433)
        Me.pnlCollection.TabIndex = 0
        '
        'pnlDownloadComplete
        '
        Me.pnlDownloadComplete.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlDownloadComplete.Controls.Add(Me.Label4)
        Me.pnlDownloadComplete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDownloadComplete.Location = New System.Drawing.Point(0, 0)
        Me.pnlDownloadComplete.Name = "pnlDownloadComplete"
        Me.pnlDownloadComplete.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlDownloadComplete.PanelEnableGlass = False
        Me.pnlDownloadComplete.PanelRedrawLabels = False
        Me.pnlDownloadComplete.PanelUseGradient = False
        Me.pnlDownloadComplete.Size = New System.Drawing.Size(596, 433)
        Me.pnlDownloadComplete.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(143, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(311, 31)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Download complete.  Click Install to begin the update process."
        '
        'pnlStep1
        '
        Me.pnlStep1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStep1.Controls.Add(Me.Label1)
        Me.pnlStep1.Controls.Add(Me.DraderelProgressCool1)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep1.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlStep1.PanelEnableGlass = False
        Me.pnlStep1.PanelRedrawLabels = False
        Me.pnlStep1.PanelUseGradient = False
        Me.pnlStep1.Size = New System.Drawing.Size(596, 433)
        Me.pnlStep1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(152, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(292, 23)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Checking for available software updates..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'DraderelProgressCool1
        '
        Me.DraderelProgressCool1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DraderelProgressCool1.CurrentlyEnabled = True
        Me.DraderelProgressCool1.CurrentStep = FendeTix.DraderelProgressCool.TheSteps.Step2
        Me.DraderelProgressCool1.Location = New System.Drawing.Point(224, 203)
        Me.DraderelProgressCool1.Name = "DraderelProgressCool1"
        Me.DraderelProgressCool1.Size = New System.Drawing.Size(149, 45)
        Me.DraderelProgressCool1.TabIndex = 4
        '
        'pnlUpdatesAvailable
        '
        Me.pnlUpdatesAvailable.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlUpdatesAvailable.Controls.Add(Me.pnlUpdateItems)
        Me.pnlUpdatesAvailable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlUpdatesAvailable.Location = New System.Drawing.Point(0, 0)
        Me.pnlUpdatesAvailable.Name = "pnlUpdatesAvailable"
        Me.pnlUpdatesAvailable.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlUpdatesAvailable.PanelEnableGlass = False
        Me.pnlUpdatesAvailable.PanelRedrawLabels = False
        Me.pnlUpdatesAvailable.PanelUseGradient = False
        Me.pnlUpdatesAvailable.Size = New System.Drawing.Size(596, 433)
        Me.pnlUpdatesAvailable.TabIndex = 1
        '
        'pnlUpdateItems
        '
        Me.pnlUpdateItems.AutoScroll = True
        Me.pnlUpdateItems.Location = New System.Drawing.Point(13, 68)
        Me.pnlUpdateItems.Name = "pnlUpdateItems"
        Me.pnlUpdateItems.Size = New System.Drawing.Size(569, 303)
        Me.pnlUpdateItems.TabIndex = 0
        '
        'pnlNoUpdates
        '
        Me.pnlNoUpdates.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlNoUpdates.Controls.Add(Me.PictureBox2)
        Me.pnlNoUpdates.Controls.Add(Me.lblNoUpdates)
        Me.pnlNoUpdates.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNoUpdates.Location = New System.Drawing.Point(0, 0)
        Me.pnlNoUpdates.Name = "pnlNoUpdates"
        Me.pnlNoUpdates.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlNoUpdates.PanelEnableGlass = False
        Me.pnlNoUpdates.PanelRedrawLabels = False
        Me.pnlNoUpdates.PanelUseGradient = False
        Me.pnlNoUpdates.Size = New System.Drawing.Size(596, 433)
        Me.pnlNoUpdates.TabIndex = 0
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(117, 197)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 12
        Me.PictureBox2.TabStop = False
        '
        'lblNoUpdates
        '
        Me.lblNoUpdates.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNoUpdates.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblNoUpdates.Location = New System.Drawing.Point(159, 201)
        Me.lblNoUpdates.Name = "lblNoUpdates"
        Me.lblNoUpdates.Size = New System.Drawing.Size(319, 32)
        Me.lblNoUpdates.TabIndex = 11
        Me.lblNoUpdates.Text = "No updates are currently available.  You have the latest version of the [PRODUCT]" & _
            "."
        '
        'pnlError
        '
        Me.pnlError.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlError.Controls.Add(Me.PictureBox4)
        Me.pnlError.Controls.Add(Me.Label3)
        Me.pnlError.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlError.Location = New System.Drawing.Point(0, 0)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlError.PanelEnableGlass = False
        Me.pnlError.PanelRedrawLabels = False
        Me.pnlError.PanelUseGradient = False
        Me.pnlError.Size = New System.Drawing.Size(596, 433)
        Me.pnlError.TabIndex = 2
        '
        'PictureBox4
        '
        Me.PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(114, 197)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox4.TabIndex = 12
        Me.PictureBox4.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(159, 201)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(319, 30)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "An error occurred while attempting to check for updates.  Please check your conne" & _
            "ction and proxy settings."
        '
        'pnlDownload
        '
        Me.pnlDownload.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlDownload.Controls.Add(Me.lblDownloadStatus)
        Me.pnlDownload.Controls.Add(Me.progDownload)
        Me.pnlDownload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDownload.Location = New System.Drawing.Point(0, 0)
        Me.pnlDownload.Name = "pnlDownload"
        Me.pnlDownload.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.pnlDownload.PanelEnableGlass = False
        Me.pnlDownload.PanelRedrawLabels = False
        Me.pnlDownload.PanelUseGradient = False
        Me.pnlDownload.Size = New System.Drawing.Size(596, 433)
        Me.pnlDownload.TabIndex = 3
        '
        'lblDownloadStatus
        '
        Me.lblDownloadStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDownloadStatus.Location = New System.Drawing.Point(133, 192)
        Me.lblDownloadStatus.Name = "lblDownloadStatus"
        Me.lblDownloadStatus.Size = New System.Drawing.Size(345, 15)
        Me.lblDownloadStatus.TabIndex = 2
        Me.lblDownloadStatus.Text = "Initializing download..."
        '
        'progDownload
        '
        Me.progDownload.Location = New System.Drawing.Point(133, 214)
        Me.progDownload.Name = "progDownload"
        Me.progDownload.Size = New System.Drawing.Size(350, 15)
        Me.progDownload.TabIndex = 1
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(170, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.lblStatus)
        Me.DraderelPanel1.Controls.Add(Me.lblTitle)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox1)
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel3)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = FendeTix.TheDraderelPanelColor.MainColor
        Me.DraderelPanel1.PanelEnableGlass = True
        Me.DraderelPanel1.PanelRedrawLabels = True
        Me.DraderelPanel1.PanelUseGradient = False
        Me.DraderelPanel1.Size = New System.Drawing.Size(596, 52)
        Me.DraderelPanel1.TabIndex = 1
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 31)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Checking for available software updates..."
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
        Me.lblTitle.Text = "[PRODUCT] Update"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(9, 10)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(152, Byte), Integer), CType(CType(132, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel3.Location = New System.Drawing.Point(0, 51)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = FendeTix.TheDraderelPanelColor.DarkBorder
        Me.DraderelPanel3.PanelEnableGlass = False
        Me.DraderelPanel3.PanelRedrawLabels = False
        Me.DraderelPanel3.PanelUseGradient = False
        Me.DraderelPanel3.Size = New System.Drawing.Size(596, 1)
        Me.DraderelPanel3.TabIndex = 0
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.DraderelPanel2.Controls.Add(Me.btnCancel)
        Me.DraderelPanel2.Controls.Add(Me.btnBack)
        Me.DraderelPanel2.Controls.Add(Me.btnNext)
        Me.DraderelPanel2.Controls.Add(Me.DraderelPanel4)
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel2.Location = New System.Drawing.Point(0, 386)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = FendeTix.TheDraderelPanelColor.BackColor
        Me.DraderelPanel2.PanelEnableGlass = False
        Me.DraderelPanel2.PanelRedrawLabels = False
        Me.DraderelPanel2.PanelUseGradient = False
        Me.DraderelPanel2.Size = New System.Drawing.Size(596, 47)
        Me.DraderelPanel2.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(507, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(325, 12)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "&Back"
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(408, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "&Next"
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(226, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelColorMode = FendeTix.TheDraderelPanelColor.SubColor
        Me.DraderelPanel4.PanelEnableGlass = False
        Me.DraderelPanel4.PanelRedrawLabels = False
        Me.DraderelPanel4.PanelUseGradient = False
        Me.DraderelPanel4.Size = New System.Drawing.Size(596, 1)
        Me.DraderelPanel4.TabIndex = 1
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(90, 123)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(131, 172)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(319, 32)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "No updates are currently available.  You have the latest version of the [PRODUCT]" & _
            "."
        '
        'frmUpdate
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(596, 433)
        Me.Controls.Add(Me.DraderelPanel2)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.Controls.Add(Me.pnlCollection)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUpdate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "[PRODUCT] Update"
        Me.pnlCollection.ResumeLayout(False)
        Me.pnlDownloadComplete.ResumeLayout(False)
        Me.pnlStep1.ResumeLayout(False)
        Me.pnlUpdatesAvailable.ResumeLayout(False)
        Me.pnlNoUpdates.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlError.ResumeLayout(False)
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDownload.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DraderelPanel2.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
