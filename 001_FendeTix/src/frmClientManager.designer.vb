<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmClientManager
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents colID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientUserName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colClientName As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnMessage As System.Windows.Forms.Button
    Friend WithEvents btnProperties As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents lstClients As FendeTix.ListViewDoubleBuffered
    Friend WithEvents pnlHide As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlError As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblError As System.Windows.Forms.Label
    Friend WithEvents imgCaution As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents MagnoProgressCool1 As FendeTix.DraderelProgressCool
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmClientManager))
        Me.btnRefresh = New System.Windows.Forms.Button
        Me.btnProperties = New System.Windows.Forms.Button
        Me.btnMessage = New System.Windows.Forms.Button
        Me.lstClients = New FendeTix.ListViewDoubleBuffered
        Me.colID = New System.Windows.Forms.ColumnHeader
        Me.colClientName = New System.Windows.Forms.ColumnHeader
        Me.colClientUserName = New System.Windows.Forms.ColumnHeader
        Me.pnlError = New System.Windows.Forms.Panel
        Me.lblError = New System.Windows.Forms.Label
        Me.imgCaution = New System.Windows.Forms.PictureBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.pnlHide = New System.Windows.Forms.Panel
        Me.MagnoProgressCool1 = New FendeTix.DraderelProgressCool
        Me.Label3 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.MagnoPanel3 = New FendeTix.MagnoPanel
        Me.pnlError.SuspendLayout()
        Me.pnlHide.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRefresh
        '
        Me.btnRefresh.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRefresh.Enabled = False
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(13, 96)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.TabIndex = 5
        Me.btnRefresh.Text = "Refresh"
        '
        'btnProperties
        '
        Me.btnProperties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProperties.Enabled = False
        Me.btnProperties.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProperties.Location = New System.Drawing.Point(13, 41)
        Me.btnProperties.Name = "btnProperties"
        Me.btnProperties.TabIndex = 4
        Me.btnProperties.Text = "&Properties"
        '
        'btnMessage
        '
        Me.btnMessage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMessage.Enabled = False
        Me.btnMessage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMessage.Location = New System.Drawing.Point(13, 10)
        Me.btnMessage.Name = "btnMessage"
        Me.btnMessage.TabIndex = 3
        Me.btnMessage.Text = "&Message"
        '
        'lstClients
        '
        Me.lstClients.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstClients.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colID, Me.colClientName, Me.colClientUserName})
        Me.lstClients.FullRowSelect = True
        Me.lstClients.HideSelection = False
        Me.lstClients.Location = New System.Drawing.Point(13, 57)
        Me.lstClients.MultiSelect = False
        Me.lstClients.Name = "lstClients"
        Me.lstClients.Size = New System.Drawing.Size(576, 276)
        Me.lstClients.TabIndex = 2
        Me.lstClients.View = System.Windows.Forms.View.Details
        '
        'colID
        '
        Me.colID.Text = "Client ID"
        Me.colID.Width = 215
        '
        'colClientName
        '
        Me.colClientName.Text = "Computer Name"
        Me.colClientName.Width = 175
        '
        'colClientUserName
        '
        Me.colClientUserName.Text = "Logged User"
        Me.colClientUserName.Width = 175
        '
        'pnlError
        '
        Me.pnlError.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlError.Controls.Add(Me.lblError)
        Me.pnlError.Controls.Add(Me.imgCaution)
        Me.pnlError.Location = New System.Drawing.Point(10, 7)
        Me.pnlError.Name = "pnlError"
        Me.pnlError.Size = New System.Drawing.Size(581, 336)
        Me.pnlError.TabIndex = 324
        Me.pnlError.Visible = False
        '
        'lblError
        '
        Me.lblError.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblError.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblError.Location = New System.Drawing.Point(185, 146)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(251, 45)
        Me.lblError.TabIndex = 328
        Me.lblError.Text = "An error occurred while attempting to retrieve the list.  An underlying TCP/IP co" & _
            "nnection could not be fully established."
        '
        'imgCaution
        '
        Me.imgCaution.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.imgCaution.Image = CType(resources.GetObject("imgCaution.Image"), System.Drawing.Image)
        Me.imgCaution.Location = New System.Drawing.Point(145, 148)
        Me.imgCaution.Name = "imgCaution"
        Me.imgCaution.Size = New System.Drawing.Size(32, 32)
        Me.imgCaution.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.imgCaution.TabIndex = 329
        Me.imgCaution.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Location = New System.Drawing.Point(13, 316)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "&Close"
        '
        'pnlHide
        '
        Me.pnlHide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlHide.BackColor = System.Drawing.SystemColors.Window
        Me.pnlHide.Controls.Add(Me.MagnoProgressCool1)
        Me.pnlHide.Controls.Add(Me.Label3)
        Me.pnlHide.Location = New System.Drawing.Point(14, 81)
        Me.pnlHide.Name = "pnlHide"
        Me.pnlHide.Size = New System.Drawing.Size(570, 248)
        Me.pnlHide.TabIndex = 321
        Me.pnlHide.Visible = False
        '
        'MagnoProgressCool1
        '
        Me.MagnoProgressCool1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.MagnoProgressCool1.CurrentlyEnabled = True
        Me.MagnoProgressCool1.CurrentStep = 6
        Me.MagnoProgressCool1.Location = New System.Drawing.Point(211, 122)
        Me.MagnoProgressCool1.Name = "MagnoProgressCool1"
        Me.MagnoProgressCool1.Size = New System.Drawing.Size(149, 45)
        Me.MagnoProgressCool1.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(168, 100)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(234, 23)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Retriving information.  Please standby..."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(11, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox1.TabIndex = 325
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(53, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(535, 31)
        Me.Label1.TabIndex = 326
        Me.Label1.Text = "The list below displays the DranoTro Desktop Clients currently connected to the " & _
            "system.  To send a network message to a client, select its name from the list, a" & _
            "nd then click Message."
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.White
        Me.MagnoPanel1.Controls.Add(Me.pnlError)
        Me.MagnoPanel1.Controls.Add(Me.Label1)
        Me.MagnoPanel1.Controls.Add(Me.pnlHide)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox1)
        Me.MagnoPanel1.Controls.Add(Me.lstClients)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.White
        Me.MagnoPanel1.Size = New System.Drawing.Size(603, 352)
        Me.MagnoPanel1.TabIndex = 327
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.Controls.Add(Me.btnRefresh)
        Me.MagnoPanel2.Controls.Add(Me.btnProperties)
        Me.MagnoPanel2.Controls.Add(Me.btnMessage)
        Me.MagnoPanel2.Controls.Add(Me.btnClose)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel2.Location = New System.Drawing.Point(603, 0)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.info
        Me.MagnoPanel2.Size = New System.Drawing.Size(100, 352)
        Me.MagnoPanel2.TabIndex = 328
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(177, Byte), Integer), CType(CType(200, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel3.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.infoLine
        Me.MagnoPanel3.Size = New System.Drawing.Size(1, 352)
        Me.MagnoPanel3.TabIndex = 6
        '
        'frmClientManager
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(703, 352)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmClientManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "View Server Client Connections"
        Me.pnlError.ResumeLayout(False)
        Me.pnlHide.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
