Imports FendeTix.DranoTro.Components

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReceive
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

    Friend WithEvents DraderelPanel3 As DraderelPanel
    Friend WithEvents DranoTroPanel1 As DranoTroPanel
    Friend WithEvents Panel1 As DraderelPanel
    Friend WithEvents CtrlPanelHeader1 As ctrlPanelHeader
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lstEmailAccounts As MagnoListBox
    Friend WithEvents btnDeleteAccount As ctrlLinkLabel
    Friend WithEvents btnAccountView As ctrlLinkLabel
    Friend WithEvents btnAccountAdd As ctrlLinkLabel
    Friend WithEvents btnSettings As ctrlLinkLabel
    Friend WithEvents DraderelPanel4 As DraderelPanel
    Friend WithEvents DraderelPanel1 As DraderelPanel
    Friend WithEvents DraderelPanel6 As DraderelPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents DraderelPanel2 As DraderelPanel
    Friend WithEvents DranoTroPanel2 As DranoTroPanel
    Friend WithEvents DraderelPanel5 As DraderelPanel
    Friend WithEvents updateTimer As System.Windows.Forms.Timer
    Friend WithEvents DranoTroPanel3 As DranoTroPanel
    Friend WithEvents DraderelPanel7 As DraderelPanel
    Friend WithEvents lblCheckNow As ctrlLinkLabel
    Friend WithEvents CtrlPanelHeader3 As ctrlPanelHeader
    Friend WithEvents CtrlPanelHeader2 As ctrlPanelHeader

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReceive))
        Me.DraderelPanel3 = New DraderelPanel
        Me.lstEmailAccounts = New MagnoListBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.DranoTroPanel1 = New DranoTroPanel
        Me.Panel1 = New DraderelPanel
        Me.btnDeleteAccount = New ctrlLinkLabel
        Me.btnAccountView = New ctrlLinkLabel
        Me.btnAccountAdd = New ctrlLinkLabel
        Me.CtrlPanelHeader1 = New ctrlPanelHeader
        Me.btnSettings = New ctrlLinkLabel
        Me.DraderelPanel4 = New DraderelPanel
        Me.DranoTroPanel2 = New DranoTroPanel
        Me.DraderelPanel5 = New DraderelPanel
        Me.CtrlPanelHeader2 = New ctrlPanelHeader
        Me.DraderelPanel2 = New DraderelPanel
        Me.DraderelPanel1 = New DraderelPanel
        Me.DraderelPanel6 = New DraderelPanel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.updateTimer = New System.Windows.Forms.Timer(Me.components)
        Me.DranoTroPanel3 = New DranoTroPanel
        Me.DraderelPanel7 = New DraderelPanel
        Me.lblCheckNow = New ctrlLinkLabel
        Me.CtrlPanelHeader3 = New ctrlPanelHeader
        Me.DraderelPanel3.SuspendLayout()
        Me.DranoTroPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.DraderelPanel4.SuspendLayout()
        Me.DranoTroPanel2.SuspendLayout()
        Me.DraderelPanel5.SuspendLayout()
        Me.DraderelPanel1.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DranoTroPanel3.SuspendLayout()
        Me.DraderelPanel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'DraderelPanel3
        '
        Me.DraderelPanel3.BackColor = System.Drawing.Color.White
        Me.DraderelPanel3.Controls.Add(Me.lstEmailAccounts)
        Me.DraderelPanel3.Controls.Add(Me.Label2)
        Me.DraderelPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DraderelPanel3.Location = New System.Drawing.Point(208, 52)
        Me.DraderelPanel3.Name = "DraderelPanel3"
        Me.DraderelPanel3.PanelColorMode = TheDraderelPanelColor.White
        Me.DraderelPanel3.Size = New System.Drawing.Size(556, 413)
        Me.DraderelPanel3.TabIndex = 10
        '
        'lstEmailAccounts
        '
        Me.lstEmailAccounts.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstEmailAccounts.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstEmailAccounts.Image = CType(resources.GetObject("lstEmailAccounts.Image"), System.Drawing.Image)
        Me.lstEmailAccounts.ListBoxType = DraderelListBoxType.EmailList
        Me.lstEmailAccounts.Location = New System.Drawing.Point(11, 48)
        Me.lstEmailAccounts.Name = "lstEmailAccounts"
        Me.lstEmailAccounts.Size = New System.Drawing.Size(532, 352)
        Me.lstEmailAccounts.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(11, 11)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(531, 36)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "To begin, click Add Account from the left task panel.  This account will be added" & _
            " to the list of accounts to monitor.  Emails sent to this account will be automa" & _
            "tically converted into work orders."
        '
        'DranoTroPanel1
        '
        Me.DranoTroPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel1.AutoPaintBorder = True
        Me.DranoTroPanel1.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DranoTroPanel1.Controls.Add(Me.Panel1)
        Me.DranoTroPanel1.Controls.Add(Me.CtrlPanelHeader1)
        Me.DranoTroPanel1.Location = New System.Drawing.Point(13, 9)
        Me.DranoTroPanel1.MinimizationMode = TheMinimizationMode.None
        Me.DranoTroPanel1.Name = "DranoTroPanel1"
        Me.DranoTroPanel1.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel1.Size = New System.Drawing.Size(183, 143)
        Me.DranoTroPanel1.TabIndex = 344
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnDeleteAccount)
        Me.Panel1.Controls.Add(Me.btnAccountView)
        Me.Panel1.Controls.Add(Me.btnAccountAdd)
        Me.Panel1.Location = New System.Drawing.Point(1, 32)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.PanelColorMode = TheDraderelPanelColor.White
        Me.Panel1.Size = New System.Drawing.Size(181, 110)
        Me.Panel1.TabIndex = 0
        '
        'btnDeleteAccount
        '
        Me.btnDeleteAccount.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAccount.BackColor = System.Drawing.Color.White
        Me.btnDeleteAccount.Enabled = False
        Me.btnDeleteAccount.LinkImage = CType(resources.GetObject("btnDeleteAccount.LinkImage"), System.Drawing.Image)
        Me.btnDeleteAccount.LinkText = "Delete Account..."
        Me.btnDeleteAccount.Location = New System.Drawing.Point(5, 70)
        Me.btnDeleteAccount.Name = "btnDeleteAccount"
        Me.btnDeleteAccount.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnDeleteAccount.Size = New System.Drawing.Size(174, 28)
        Me.btnDeleteAccount.TabIndex = 242
        '
        'btnAccountView
        '
        Me.btnAccountView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccountView.BackColor = System.Drawing.Color.White
        Me.btnAccountView.Enabled = False
        Me.btnAccountView.LinkImage = CType(resources.GetObject("btnAccountView.LinkImage"), System.Drawing.Image)
        Me.btnAccountView.LinkText = "View Account Properties..."
        Me.btnAccountView.Location = New System.Drawing.Point(5, 39)
        Me.btnAccountView.Name = "btnAccountView"
        Me.btnAccountView.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnAccountView.Size = New System.Drawing.Size(174, 28)
        Me.btnAccountView.TabIndex = 238
        '
        'btnAccountAdd
        '
        Me.btnAccountAdd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAccountAdd.BackColor = System.Drawing.Color.White
        Me.btnAccountAdd.LinkImage = CType(resources.GetObject("btnAccountAdd.LinkImage"), System.Drawing.Image)
        Me.btnAccountAdd.LinkText = "Add Account..."
        Me.btnAccountAdd.Location = New System.Drawing.Point(5, 8)
        Me.btnAccountAdd.Name = "btnAccountAdd"
        Me.btnAccountAdd.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnAccountAdd.Size = New System.Drawing.Size(174, 28)
        Me.btnAccountAdd.TabIndex = 237
        '
        'CtrlPanelHeader1
        '
        Me.CtrlPanelHeader1.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader1.Inverted = False
        Me.CtrlPanelHeader1.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader1.Name = "CtrlPanelHeader1"
        Me.CtrlPanelHeader1.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader1.ShowCloseBox = False
        Me.CtrlPanelHeader1.Size = New System.Drawing.Size(181, 30)
        Me.CtrlPanelHeader1.TabIndex = 1
        Me.CtrlPanelHeader1.Title = "Configuration"
        '
        'btnSettings
        '
        Me.btnSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSettings.BackColor = System.Drawing.Color.White
        Me.btnSettings.LinkImage = CType(resources.GetObject("btnSettings.LinkImage"), System.Drawing.Image)
        Me.btnSettings.LinkText = "Email Receiver Settings"
        Me.btnSettings.Location = New System.Drawing.Point(5, 11)
        Me.btnSettings.Name = "btnSettings"
        Me.btnSettings.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnSettings.Size = New System.Drawing.Size(174, 28)
        Me.btnSettings.TabIndex = 244
        '
        'DraderelPanel4
        '
        Me.DraderelPanel4.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DraderelPanel4.Controls.Add(Me.DranoTroPanel3)
        Me.DraderelPanel4.Controls.Add(Me.DranoTroPanel2)
        Me.DraderelPanel4.Controls.Add(Me.DraderelPanel2)
        Me.DraderelPanel4.Controls.Add(Me.DranoTroPanel1)
        Me.DraderelPanel4.Dock = System.Windows.Forms.DockStyle.Left
        Me.DraderelPanel4.Location = New System.Drawing.Point(0, 52)
        Me.DraderelPanel4.Name = "DraderelPanel4"
        Me.DraderelPanel4.PanelColorMode = TheDraderelPanelColor.Panel1
        Me.DraderelPanel4.Size = New System.Drawing.Size(208, 413)
        Me.DraderelPanel4.TabIndex = 13
        '
        'DranoTroPanel2
        '
        Me.DranoTroPanel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel2.AutoPaintBorder = True
        Me.DranoTroPanel2.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DranoTroPanel2.Controls.Add(Me.DraderelPanel5)
        Me.DranoTroPanel2.Controls.Add(Me.CtrlPanelHeader2)
        Me.DranoTroPanel2.Location = New System.Drawing.Point(13, 165)
        Me.DranoTroPanel2.MinimizationMode = TheMinimizationMode.None
        Me.DranoTroPanel2.Name = "DranoTroPanel2"
        Me.DranoTroPanel2.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel2.Size = New System.Drawing.Size(183, 83)
        Me.DranoTroPanel2.TabIndex = 346
        '
        'DraderelPanel5
        '
        Me.DraderelPanel5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel5.BackColor = System.Drawing.Color.White
        Me.DraderelPanel5.Controls.Add(Me.btnSettings)
        Me.DraderelPanel5.Location = New System.Drawing.Point(1, 32)
        Me.DraderelPanel5.Name = "DraderelPanel5"
        Me.DraderelPanel5.PanelColorMode = TheDraderelPanelColor.White
        Me.DraderelPanel5.Size = New System.Drawing.Size(181, 50)
        Me.DraderelPanel5.TabIndex = 0
        '
        'CtrlPanelHeader2
        '
        Me.CtrlPanelHeader2.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader2.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader2.Inverted = False
        Me.CtrlPanelHeader2.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader2.Name = "CtrlPanelHeader2"
        Me.CtrlPanelHeader2.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader2.ShowCloseBox = False
        Me.CtrlPanelHeader2.Size = New System.Drawing.Size(181, 30)
        Me.CtrlPanelHeader2.TabIndex = 1
        Me.CtrlPanelHeader2.Title = "Tasks"
        '
        'DraderelPanel2
        '
        Me.DraderelPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.DraderelPanel2.Location = New System.Drawing.Point(207, 0)
        Me.DraderelPanel2.Name = "DraderelPanel2"
        Me.DraderelPanel2.PanelColorMode = TheDraderelPanelColor.Panel2
        Me.DraderelPanel2.Size = New System.Drawing.Size(1, 413)
        Me.DraderelPanel2.TabIndex = 345
        '
        'DraderelPanel1
        '
        Me.DraderelPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.DraderelPanel1.Controls.Add(Me.DraderelPanel6)
        Me.DraderelPanel1.Controls.Add(Me.Label1)
        Me.DraderelPanel1.Controls.Add(Me.Label3)
        Me.DraderelPanel1.Controls.Add(Me.PictureBox2)
        Me.DraderelPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DraderelPanel1.Location = New System.Drawing.Point(0, 0)
        Me.DraderelPanel1.Name = "DraderelPanel1"
        Me.DraderelPanel1.PanelColorMode = TheDraderelPanelColor.Panel2
        Me.DraderelPanel1.Size = New System.Drawing.Size(764, 52)
        Me.DraderelPanel1.TabIndex = 14
        '
        'DraderelPanel6
        '
        Me.DraderelPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(106, Byte), Integer), CType(CType(106, Byte), Integer), CType(CType(106, Byte), Integer))
        Me.DraderelPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.DraderelPanel6.Location = New System.Drawing.Point(0, 51)
        Me.DraderelPanel6.Name = "DraderelPanel6"
        Me.DraderelPanel6.PanelColorMode = TheDraderelPanelColor.StickyNoteYellow
        Me.DraderelPanel6.Size = New System.Drawing.Size(764, 1)
        Me.DraderelPanel6.TabIndex = 4
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(52, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(452, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Email Receiver"
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(52, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(550, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Automates the process of converting support emails into work orders."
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
        'updateTimer
        '
        Me.updateTimer.Enabled = True
        Me.updateTimer.Interval = 2000
        '
        'DranoTroPanel3
        '
        Me.DranoTroPanel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DranoTroPanel3.AutoPaintBorder = True
        Me.DranoTroPanel3.BackColor = System.Drawing.SystemColors.HighlightText
        Me.DranoTroPanel3.Controls.Add(Me.DraderelPanel7)
        Me.DranoTroPanel3.Controls.Add(Me.CtrlPanelHeader3)
        Me.DranoTroPanel3.Location = New System.Drawing.Point(13, 261)
        Me.DranoTroPanel3.MinimizationMode = TheMinimizationMode.None
        Me.DranoTroPanel3.Name = "DranoTroPanel3"
        Me.DranoTroPanel3.Padding = New System.Windows.Forms.Padding(1)
        Me.DranoTroPanel3.Size = New System.Drawing.Size(183, 73)
        Me.DranoTroPanel3.TabIndex = 347
        '
        'DraderelPanel7
        '
        Me.DraderelPanel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DraderelPanel7.BackColor = System.Drawing.Color.White
        Me.DraderelPanel7.Controls.Add(Me.lblCheckNow)
        Me.DraderelPanel7.Location = New System.Drawing.Point(1, 32)
        Me.DraderelPanel7.Name = "DraderelPanel7"
        Me.DraderelPanel7.PanelColorMode = TheDraderelPanelColor.White
        Me.DraderelPanel7.Size = New System.Drawing.Size(181, 40)
        Me.DraderelPanel7.TabIndex = 0
        '
        'lblCheckNow
        '
        Me.lblCheckNow.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblCheckNow.BackColor = System.Drawing.Color.White
        Me.lblCheckNow.Enabled = False
        Me.lblCheckNow.LinkImage = CType(resources.GetObject("lblCheckNow.LinkImage"), System.Drawing.Image)
        Me.lblCheckNow.LinkText = "Check Now"
        Me.lblCheckNow.Location = New System.Drawing.Point(6, 7)
        Me.lblCheckNow.Name = "lblCheckNow"
        Me.lblCheckNow.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.lblCheckNow.Size = New System.Drawing.Size(174, 28)
        Me.lblCheckNow.TabIndex = 245
        '
        'CtrlPanelHeader3
        '
        Me.CtrlPanelHeader3.BackColor = System.Drawing.Color.White
        Me.CtrlPanelHeader3.Dock = System.Windows.Forms.DockStyle.Top
        Me.CtrlPanelHeader3.Inverted = False
        Me.CtrlPanelHeader3.Location = New System.Drawing.Point(1, 1)
        Me.CtrlPanelHeader3.Name = "CtrlPanelHeader3"
        Me.CtrlPanelHeader3.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.CtrlPanelHeader3.ShowCloseBox = False
        Me.CtrlPanelHeader3.Size = New System.Drawing.Size(181, 30)
        Me.CtrlPanelHeader3.TabIndex = 1
        Me.CtrlPanelHeader3.Title = "Status"
        '
        'frmReceive
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(764, 465)
        Me.Controls.Add(Me.DraderelPanel3)
        Me.Controls.Add(Me.DraderelPanel4)
        Me.Controls.Add(Me.DraderelPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReceive"
        Me.ShowInTaskbar = False
        Me.Text = "DranoTro Email Receiver"
        Me.DraderelPanel3.ResumeLayout(False)
        Me.DranoTroPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.DraderelPanel4.ResumeLayout(False)
        Me.DranoTroPanel2.ResumeLayout(False)
        Me.DraderelPanel5.ResumeLayout(False)
        Me.DraderelPanel1.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DranoTroPanel3.ResumeLayout(False)
        Me.DraderelPanel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
