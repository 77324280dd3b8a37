<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SendEmail
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SendEmail))
        Me.MagnoPanel2 = New MagnoPanel
        Me.lblTitle = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lblStatus = New System.Windows.Forms.Label
        Me.MagnoPanel6 = New MagnoPanel
        Me.MagnoPanel1 = New MagnoPanel
        Me.pnlTip = New System.Windows.Forms.Panel
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.rightSandDock = New TD.SandDock.DockContainer
        Me.tbSettings = New TD.SandDock.DockControl
        Me.CtrlTextSeparator1 = New ctrlTextSeparator
        Me.lblInfo = New System.Windows.Forms.Label
        Me.chkTag = New System.Windows.Forms.CheckBox
        Me.tbSend = New TD.SandDock.DockControl
        Me.lblSent = New System.Windows.Forms.Label
        Me.btnSend = New DraderelButton
        Me.lblTimeStamp = New System.Windows.Forms.Label
        Me.pnlSendMail = New DraderelProgressCool
        Me.Label3 = New System.Windows.Forms.Label
        Me.lstRecipients = New DraderelBoxCollection
        Me.btnBrowseRecipients = New DraderelButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSearch = New System.Windows.Forms.Label
        Me.txtSubject = New System.Windows.Forms.TextBox
        Me.pnlAccounts = New System.Windows.Forms.Panel
        Me.lstAccounts = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.progress = New DraderelProgressCool
        Me.btnRefreshAccounts = New DraderelButton
        Me.txtBody = New RichTextBoxControl
        Me.MagnoRenderer1 = New MagnoRenderer(Me.components)
        Me.MagnoPanel4 = New MagnoPanel
        Me.btnSaveDraft = New DraderelButton
        Me.MagnoPanel5 = New MagnoPanel
        Me.btnClose = New System.Windows.Forms.Button
        Me.MagnoPanel2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel1.SuspendLayout()
        Me.pnlTip.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rightSandDock.SuspendLayout()
        Me.tbSettings.SuspendLayout()
        Me.tbSend.SuspendLayout()
        Me.pnlAccounts.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.lblTitle)
        Me.MagnoPanel2.Controls.Add(Me.PictureBox2)
        Me.MagnoPanel2.Controls.Add(Me.lblStatus)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = TheMagnoPanelColor.None
        Me.MagnoPanel2.PanelEnableGlass = True
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = True
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(667, 55)
        Me.MagnoPanel2.TabIndex = 11
        '
        'lblTitle
        '
        Me.lblTitle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(52, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(602, 15)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Text = "Send Email"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox2.TabIndex = 4
        Me.PictureBox2.TabStop = False
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.AutoEllipsis = True
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 30)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(602, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Send email correspondence"
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(186, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 54)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelBottom = False
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor.Spring
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelEnableGlassFull = False
        Me.MagnoPanel6.PanelEnableShadow = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelTop = Nothing
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(667, 1)
        Me.MagnoPanel6.TabIndex = 0
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.pnlTip)
        Me.MagnoPanel1.Controls.Add(Me.rightSandDock)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 55)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.SoftYellow
        Me.MagnoPanel1.PanelEnableGlass = False
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = False
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(667, 466)
        Me.MagnoPanel1.TabIndex = 12
        '
        'pnlTip
        '
        Me.pnlTip.Controls.Add(Me.Label1)
        Me.pnlTip.Controls.Add(Me.PictureBox1)
        Me.pnlTip.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlTip.Location = New System.Drawing.Point(0, 0)
        Me.pnlTip.Name = "pnlTip"
        Me.pnlTip.Size = New System.Drawing.Size(667, 466)
        Me.pnlTip.TabIndex = 920
        Me.pnlTip.Visible = False
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(223, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(217, 98)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "To use the correspondence feature, the DranoTro Email Receiver Plugin must be in" & _
            "stalled." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "In addition, at least one account must be setup to send email."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(194, 184)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 28)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'rightSandDock
        '
        Me.rightSandDock.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rightSandDock.Controls.Add(Me.tbSettings)
        Me.rightSandDock.Controls.Add(Me.tbSend)
        Me.rightSandDock.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rightSandDock.Guid = New System.Guid("6312d3c3-41c9-4d77-bb48-24038aa8b169")
        Me.rightSandDock.LayoutSystem = New TD.SandDock.SplitLayoutSystem(250, 400, System.Windows.Forms.Orientation.Horizontal, New TD.SandDock.LayoutSystemBase() {New TD.SandDock.ControlLayoutSystem(643, 445, New TD.SandDock.DockControl() {Me.tbSend, Me.tbSettings}, Me.tbSend)})
        Me.rightSandDock.Location = New System.Drawing.Point(12, 6)
        Me.rightSandDock.Manager = Nothing
        Me.rightSandDock.Name = "rightSandDock"
        Me.rightSandDock.Renderer = New MagnoRenderer.CustomRenderer
        Me.rightSandDock.Sizable = False
        Me.rightSandDock.Size = New System.Drawing.Size(643, 445)
        Me.rightSandDock.TabIndex = 919
        '
        'tbSettings
        '
        Me.tbSettings.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbSettings.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbSettings.Closable = False
        Me.tbSettings.Collapsible = False
        Me.tbSettings.Controls.Add(Me.CtrlTextSeparator1)
        Me.tbSettings.Controls.Add(Me.lblInfo)
        Me.tbSettings.Controls.Add(Me.chkTag)
        Me.tbSettings.Guid = New System.Guid("f8b7263f-eccb-458f-bb70-45957f347a55")
        Me.tbSettings.Location = New System.Drawing.Point(0, 25)
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.Size = New System.Drawing.Size(643, 397)
        Me.tbSettings.TabImage = CType(resources.GetObject("tbSettings.TabImage"), System.Drawing.Image)
        Me.tbSettings.TabIndex = 4
        Me.tbSettings.Text = "Settings"
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(12, 17)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Tagging Options"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(418, 16)
        Me.CtrlTextSeparator1.TabIndex = 114
        '
        'lblInfo
        '
        Me.lblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblInfo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblInfo.Location = New System.Drawing.Point(31, 59)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(595, 79)
        Me.lblInfo.TabIndex = 113
        Me.lblInfo.Text = "Enable this option to ensure that when the recipient responds, their reply email " & _
            "will be entered into the correspondence portion of the request."
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkTag
        '
        Me.chkTag.AutoSize = True
        Me.chkTag.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkTag.Location = New System.Drawing.Point(13, 39)
        Me.chkTag.Name = "chkTag"
        Me.chkTag.Size = New System.Drawing.Size(456, 18)
        Me.chkTag.TabIndex = 112
        Me.chkTag.Text = "Tag this email with the request number so that replies are referenced to this work" & _
            " order."
        Me.chkTag.UseVisualStyleBackColor = True
        '
        'tbSend
        '
        Me.tbSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.tbSend.BorderStyle = TD.SandDock.Rendering.BorderStyle.Flat
        Me.tbSend.Closable = False
        Me.tbSend.Collapsible = False
        Me.tbSend.Controls.Add(Me.lblSent)
        Me.tbSend.Controls.Add(Me.btnSend)
        Me.tbSend.Controls.Add(Me.lblTimeStamp)
        Me.tbSend.Controls.Add(Me.pnlSendMail)
        Me.tbSend.Controls.Add(Me.Label3)
        Me.tbSend.Controls.Add(Me.lstRecipients)
        Me.tbSend.Controls.Add(Me.btnBrowseRecipients)
        Me.tbSend.Controls.Add(Me.Label2)
        Me.tbSend.Controls.Add(Me.lblSearch)
        Me.tbSend.Controls.Add(Me.txtSubject)
        Me.tbSend.Controls.Add(Me.pnlAccounts)
        Me.tbSend.Controls.Add(Me.btnRefreshAccounts)
        Me.tbSend.Controls.Add(Me.txtBody)
        Me.tbSend.Guid = New System.Guid("35f4260a-f834-44b0-ab06-6d52f73ffbb3")
        Me.tbSend.Location = New System.Drawing.Point(0, 25)
        Me.tbSend.Name = "tbSend"
        Me.tbSend.Size = New System.Drawing.Size(643, 397)
        Me.tbSend.TabImage = CType(resources.GetObject("tbSend.TabImage"), System.Drawing.Image)
        Me.tbSend.TabIndex = 5
        Me.tbSend.Text = "Send"
        '
        'lblSent
        '
        Me.lblSent.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblSent.AutoSize = True
        Me.lblSent.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSent.Location = New System.Drawing.Point(276, 166)
        Me.lblSent.Name = "lblSent"
        Me.lblSent.Size = New System.Drawing.Size(88, 13)
        Me.lblSent.TabIndex = 1007
        Me.lblSent.Text = "Message sent!"
        Me.lblSent.Visible = False
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.ButtonImage = CType(resources.GetObject("btnSend.ButtonImage"), System.Drawing.Image)
        Me.btnSend.DropDown = False
        Me.btnSend.DropDownContextMenu = Nothing
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSend.Location = New System.Drawing.Point(551, 23)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 54)
        Me.btnSend.TabIndex = 1004
        Me.btnSend.Text = "&Send"
        '
        'lblTimeStamp
        '
        Me.lblTimeStamp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTimeStamp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTimeStamp.Location = New System.Drawing.Point(182, 374)
        Me.lblTimeStamp.Name = "lblTimeStamp"
        Me.lblTimeStamp.Size = New System.Drawing.Size(441, 15)
        Me.lblTimeStamp.TabIndex = 1005
        Me.lblTimeStamp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlSendMail
        '
        Me.pnlSendMail.CurrentlyEnabled = True
        Me.pnlSendMail.CurrentStep = 10
        Me.pnlSendMail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSendMail.Location = New System.Drawing.Point(1, 1)
        Me.pnlSendMail.Name = "pnlSendMail"
        Me.pnlSendMail.Size = New System.Drawing.Size(641, 395)
        Me.pnlSendMail.TabIndex = 1006
        Me.pnlSendMail.UseWaitCursor = True
        Me.pnlSendMail.Visible = False
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(15, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 15)
        Me.Label3.TabIndex = 924
        Me.Label3.Text = "To:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lstRecipients
        '
        Me.lstRecipients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstRecipients.ItemAllowAdd = True
        Me.lstRecipients.ItemAllowEdit = True
        Me.lstRecipients.ItemDelete = True
        Me.lstRecipients.ItemEnableScrolling = True
        Me.lstRecipients.ItemImage = My.Resources.Resources.id_card
        Me.lstRecipients.ItemMaximum = 1024
        Me.lstRecipients.Location = New System.Drawing.Point(97, 23)
        Me.lstRecipients.Name = "lstRecipients"
        Me.lstRecipients.Size = New System.Drawing.Size(410, 21)
        Me.lstRecipients.TabIndex = 1000
        '
        'btnBrowseRecipients
        '
        Me.btnBrowseRecipients.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseRecipients.ButtonImage = My.Resources.Resources.find
        Me.btnBrowseRecipients.DropDown = False
        Me.btnBrowseRecipients.DropDownContextMenu = Nothing
        Me.btnBrowseRecipients.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBrowseRecipients.Location = New System.Drawing.Point(513, 23)
        Me.btnBrowseRecipients.Name = "btnBrowseRecipients"
        Me.btnBrowseRecipients.Size = New System.Drawing.Size(23, 21)
        Me.btnBrowseRecipients.TabIndex = 1001
        Me.btnBrowseRecipients.Text = "..."
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(15, 156)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 15)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Body:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSearch
        '
        Me.lblSearch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSearch.Location = New System.Drawing.Point(15, 59)
        Me.lblSearch.Name = "lblSearch"
        Me.lblSearch.Size = New System.Drawing.Size(67, 15)
        Me.lblSearch.TabIndex = 11
        Me.lblSearch.Text = "Subject:"
        Me.lblSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSubject
        '
        Me.txtSubject.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubject.Location = New System.Drawing.Point(97, 56)
        Me.txtSubject.Name = "txtSubject"
        Me.txtSubject.Size = New System.Drawing.Size(437, 21)
        Me.txtSubject.TabIndex = 1002
        '
        'pnlAccounts
        '
        Me.pnlAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlAccounts.Controls.Add(Me.progress)
        Me.pnlAccounts.Controls.Add(Me.lstAccounts)
        Me.pnlAccounts.Controls.Add(Me.Label5)
        Me.pnlAccounts.Enabled = False
        Me.pnlAccounts.Location = New System.Drawing.Point(4, 90)
        Me.pnlAccounts.Name = "pnlAccounts"
        Me.pnlAccounts.Size = New System.Drawing.Size(503, 38)
        Me.pnlAccounts.TabIndex = 118
        '
        'lstAccounts
        '
        Me.lstAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAccounts.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lstAccounts.FormattingEnabled = True
        Me.lstAccounts.Location = New System.Drawing.Point(93, 6)
        Me.lstAccounts.Name = "lstAccounts"
        Me.lstAccounts.Size = New System.Drawing.Size(407, 21)
        Me.lstAccounts.TabIndex = 117
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(10, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 18)
        Me.Label5.TabIndex = 116
        Me.Label5.Text = "From:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'progress
        '
        Me.progress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progress.CurrentlyEnabled = False
        Me.progress.CurrentStep = 1
        Me.progress.Location = New System.Drawing.Point(93, 0)
        Me.progress.Name = "progress"
        Me.progress.Size = New System.Drawing.Size(410, 35)
        Me.progress.TabIndex = 1003
        Me.progress.Visible = False
        '
        'btnRefreshAccounts
        '
        Me.btnRefreshAccounts.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshAccounts.ButtonImage = My.Resources.Resources.refresh
        Me.btnRefreshAccounts.DropDown = False
        Me.btnRefreshAccounts.DropDownContextMenu = Nothing
        Me.btnRefreshAccounts.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefreshAccounts.Location = New System.Drawing.Point(513, 95)
        Me.btnRefreshAccounts.Name = "btnRefreshAccounts"
        Me.btnRefreshAccounts.Size = New System.Drawing.Size(23, 21)
        Me.btnRefreshAccounts.TabIndex = 1002
        Me.btnRefreshAccounts.Text = "..."
        '
        'txtBody
        '
        Me.txtBody.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBody.BackColor = System.Drawing.Color.Transparent
        Me.txtBody.DefaultFontInfo = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBody.Location = New System.Drawing.Point(97, 130)
        Me.txtBody.Margin = New System.Windows.Forms.Padding(10)
        Me.txtBody.Name = "txtBody"
        Me.txtBody.Padding = New System.Windows.Forms.Padding(4, 24, 2, 2)
        Me.txtBody.Readonly = False
        Me.txtBody.Size = New System.Drawing.Size(526, 240)
        Me.txtBody.SpellCheck = True
        Me.txtBody.TabIndex = 1008
        Me.txtBody.TextIncreaseOutput = False
        Me.txtBody.TextOnly = ""
        Me.txtBody.TextRTF = "{\rtf1\ansi\ansicpg1252\deff0\deflang1033{\fonttbl{\f0\fnil\fcharset0 Tahoma;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MagnoRenderer1
        '
        Me.MagnoRenderer1.CurrentDockContainer = Me.rightSandDock
        Me.MagnoRenderer1.CurrentRenderer = New MagnoRenderer.CustomRenderer
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.btnSaveDraft)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Controls.Add(Me.btnClose)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 521)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelBottom = False
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.SkyBlue
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelEnableGlassFull = False
        Me.MagnoPanel4.PanelEnableShadow = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelTop = Me.MagnoPanel1
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(667, 41)
        Me.MagnoPanel4.TabIndex = 16
        '
        'btnSaveDraft
        '
        Me.btnSaveDraft.ButtonImage = CType(resources.GetObject("btnSaveDraft.ButtonImage"), System.Drawing.Image)
        Me.btnSaveDraft.DropDown = False
        Me.btnSaveDraft.DropDownContextMenu = Nothing
        Me.btnSaveDraft.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveDraft.Location = New System.Drawing.Point(439, 9)
        Me.btnSaveDraft.Name = "btnSaveDraft"
        Me.btnSaveDraft.Size = New System.Drawing.Size(118, 23)
        Me.btnSaveDraft.TabIndex = 1011
        Me.btnSaveDraft.Text = "Save Draft"
        Me.btnSaveDraft.UseVisualStyleBackColor = True
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(184, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.IceWhite
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(667, 1)
        Me.MagnoPanel5.TabIndex = 1010
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(563, 9)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "&Close"
        '
        'SendEmail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 562)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SendEmail"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "Correspondence"
        Me.MagnoPanel2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel1.ResumeLayout(False)
        Me.pnlTip.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rightSandDock.ResumeLayout(False)
        Me.tbSettings.ResumeLayout(False)
        Me.tbSettings.PerformLayout()
        Me.tbSend.ResumeLayout(False)
        Me.tbSend.PerformLayout()
        Me.pnlAccounts.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MagnoPanel2 As MagnoPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel6 As MagnoPanel
    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents rightSandDock As TD.SandDock.DockContainer
    Friend WithEvents tbSettings As TD.SandDock.DockControl
    Friend WithEvents tbSend As TD.SandDock.DockControl
    Friend WithEvents lblSearch As System.Windows.Forms.Label
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As DraderelButton
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstRecipients As DraderelBoxCollection
    Friend WithEvents btnBrowseRecipients As DraderelButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents chkTag As System.Windows.Forms.CheckBox
    Friend WithEvents CtrlTextSeparator1 As ctrlTextSeparator
    Friend WithEvents lstAccounts As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblTimeStamp As System.Windows.Forms.Label
    Friend WithEvents pnlAccounts As System.Windows.Forms.Panel
    Friend WithEvents btnRefreshAccounts As DraderelButton
    Friend WithEvents progress As DraderelProgressCool
    Friend WithEvents pnlTip As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlSendMail As DraderelProgressCool
    Friend WithEvents lblSent As System.Windows.Forms.Label
    Friend WithEvents MagnoRenderer1 As MagnoRenderer
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel5 As MagnoPanel
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnSaveDraft As DraderelButton
    Friend WithEvents txtBody As RichTextBoxControl
End Class
