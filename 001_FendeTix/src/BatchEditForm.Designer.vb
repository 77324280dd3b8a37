<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BatchEditForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel6 As FendeTix.MagnoPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents pnlStep1 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel4 As FendeTix.MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents pnlConditionsParent As FendeTix.MagnoPanel
    Friend WithEvents btnBatch As System.Windows.Forms.Button
    Friend WithEvents CurrentPolicyRenderer As FendeTix.DraderelPolicyRenderer
    Friend WithEvents pnl As FendeTix.MagnoPanel
    Friend WithEvents pnlFields As FendeTix.MagnoPanel
    Friend WithEvents lblUpgradeStatus As System.Windows.Forms.Label
    Friend WithEvents pnlStatus As FendeTix.MagnoPanel
    Friend WithEvents lblUpdateStatus As System.Windows.Forms.Label
    Friend WithEvents ProgressBar As System.Windows.Forms.ProgressBar

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BatchEditForm))
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.MagnoPanel6 = New FendeTix.MagnoPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.pnlStep1 = New FendeTix.MagnoPanel
        Me.pnlConditionsParent = New FendeTix.MagnoPanel
        Me.pnl = New FendeTix.MagnoPanel
        Me.pnlStatus = New FendeTix.MagnoPanel
        Me.lblUpdateStatus = New System.Windows.Forms.Label
        Me.ProgressBar = New System.Windows.Forms.ProgressBar
        Me.pnlFields = New FendeTix.MagnoPanel
        Me.lblUpgradeStatus = New System.Windows.Forms.Label
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnBatch = New System.Windows.Forms.Button
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.CurrentPolicyRenderer = New FendeTix.DraderelPolicyRenderer
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep1.SuspendLayout()
        Me.pnlConditionsParent.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.pnlStatus.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(105, 55, 45)
        Me.MagnoPanel1.Controls.Add(Me.lblStatus)
        Me.MagnoPanel1.Controls.Add(Me.lblTitle)
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox3)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel1, "")
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Header
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(514, 52)
        Me.MagnoPanel1.TabIndex = 7
        '
        'lblStatus
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblStatus, "")
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 31)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Quickly edit multiple items at a time"
        '
        'lblTitle
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblTitle, "")
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(53, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(389, 15)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Batch-edit Items"
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(125, 66, 53)
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel6, "")
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor.HeaderSeparator
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(514, 1)
        Me.MagnoPanel6.TabIndex = 0
        '
        'PictureBox3
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.PictureBox3, "")
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(15, 11)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'pnlStep1
        '
        Me.pnlStep1.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.pnlStep1.Controls.Add(Me.pnlConditionsParent)
        Me.pnlStep1.Controls.Add(Me.lblUpgradeStatus)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStep1, "")
        Me.pnlStep1.Location = New System.Drawing.Point(0, 52)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.PanelColorMode = TheMagnoPanelColor.Light
        Me.pnlStep1.PanelEnableGlass = False
        Me.pnlStep1.PanelRedrawLabels = False
        Me.pnlStep1.PanelUseGradient = False
        Me.pnlStep1.Size = New System.Drawing.Size(514, 486)
        Me.pnlStep1.TabIndex = 15
        '
        'pnlConditionsParent
        '
        Me.pnlConditionsParent.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConditionsParent.BackColor = System.Drawing.Color.FromArgb(118, 62, 50)
        Me.pnlConditionsParent.Controls.Add(Me.pnl)
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlConditionsParent, "")
        Me.pnlConditionsParent.Location = New System.Drawing.Point(17, 46)
        Me.pnlConditionsParent.Name = "pnlConditionsParent"
        Me.pnlConditionsParent.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlConditionsParent.PanelColorMode = TheMagnoPanelColor.Border
        Me.pnlConditionsParent.PanelEnableGlass = False
        Me.pnlConditionsParent.PanelRedrawLabels = False
        Me.pnlConditionsParent.PanelUseGradient = False
        Me.pnlConditionsParent.Size = New System.Drawing.Size(478, 376)
        Me.pnlConditionsParent.TabIndex = 284
        '
        'pnl
        '
        Me.pnl.AutoScroll = True
        Me.pnl.BackColor = System.Drawing.Color.FromArgb(228, 199, 192)
        Me.pnl.Controls.Add(Me.pnlStatus)
        Me.pnl.Controls.Add(Me.pnlFields)
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnl, "")
        Me.pnl.Location = New System.Drawing.Point(1, 1)
        Me.pnl.Name = "pnl"
        Me.pnl.Padding = New System.Windows.Forms.Padding(0, 5, 5, 5)
        Me.pnl.PanelColorMode = TheMagnoPanelColor.Content
        Me.pnl.PanelEnableGlass = False
        Me.pnl.PanelRedrawLabels = False
        Me.pnl.PanelUseGradient = False
        Me.pnl.Size = New System.Drawing.Size(476, 374)
        Me.pnl.TabIndex = 284
        '
        'pnlStatus
        '
        Me.pnlStatus.AutoScroll = True
        Me.pnlStatus.BackColor = System.Drawing.Color.FromArgb(228, 199, 192)
        Me.pnlStatus.Controls.Add(Me.lblUpdateStatus)
        Me.pnlStatus.Controls.Add(Me.ProgressBar)
        Me.pnlStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlStatus, "")
        Me.pnlStatus.Location = New System.Drawing.Point(0, 5)
        Me.pnlStatus.Name = "pnlStatus"
        Me.pnlStatus.PanelColorMode = TheMagnoPanelColor.Content
        Me.pnlStatus.PanelEnableGlass = False
        Me.pnlStatus.PanelRedrawLabels = False
        Me.pnlStatus.PanelUseGradient = False
        Me.pnlStatus.Size = New System.Drawing.Size(471, 364)
        Me.pnlStatus.TabIndex = 287
        Me.pnlStatus.Visible = False
        '
        'lblUpdateStatus
        '
        Me.lblUpdateStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUpdateStatus, "")
        Me.lblUpdateStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUpdateStatus.Location = New System.Drawing.Point(51, 129)
        Me.lblUpdateStatus.Name = "lblUpdateStatus"
        Me.lblUpdateStatus.Size = New System.Drawing.Size(387, 30)
        Me.lblUpdateStatus.TabIndex = 20
        Me.lblUpdateStatus.Text = "Updating..."
        '
        'ProgressBar
        '
        Me.CurrentPolicyRenderer.SetFieldName(Me.ProgressBar, "")
        Me.ProgressBar.Location = New System.Drawing.Point(51, 165)
        Me.ProgressBar.Name = "ProgressBar"
        Me.ProgressBar.Size = New System.Drawing.Size(389, 15)
        Me.ProgressBar.TabIndex = 1
        '
        'pnlFields
        '
        Me.pnlFields.AutoScroll = True
        Me.pnlFields.BackColor = System.Drawing.Color.FromArgb(228, 199, 192)
        Me.pnlFields.Dock = System.Windows.Forms.DockStyle.Fill
        Me.CurrentPolicyRenderer.SetFieldName(Me.pnlFields, "")
        Me.pnlFields.Location = New System.Drawing.Point(0, 5)
        Me.pnlFields.Name = "pnlFields"
        Me.pnlFields.PanelColorMode = TheMagnoPanelColor.Content
        Me.pnlFields.PanelEnableGlass = False
        Me.pnlFields.PanelRedrawLabels = False
        Me.pnlFields.PanelUseGradient = False
        Me.pnlFields.Size = New System.Drawing.Size(471, 364)
        Me.pnlFields.TabIndex = 285
        '
        'lblUpgradeStatus
        '
        Me.lblUpgradeStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpgradeStatus.BackColor = System.Drawing.Color.FromArgb(250, 250, 250)
        Me.CurrentPolicyRenderer.SetFieldName(Me.lblUpgradeStatus, "")
        Me.lblUpgradeStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUpgradeStatus.Location = New System.Drawing.Point(17, 17)
        Me.lblUpgradeStatus.Name = "lblUpgradeStatus"
        Me.lblUpgradeStatus.Size = New System.Drawing.Size(477, 23)
        Me.lblUpgradeStatus.TabIndex = 19
        Me.lblUpgradeStatus.Text = "Check off the fields you wish to modify on the selected items and then specify a value."
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.MagnoPanel4.Controls.Add(Me.btnCancel)
        Me.MagnoPanel4.Controls.Add(Me.btnBatch)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel4, "")
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 491)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.Light
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(514, 47)
        Me.MagnoPanel4.TabIndex = 16
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnCancel, "")
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(420, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnBatch
        '
        Me.btnBatch.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CurrentPolicyRenderer.SetFieldName(Me.btnBatch, "")
        Me.btnBatch.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBatch.Location = New System.Drawing.Point(276, 12)
        Me.btnBatch.Name = "btnBatch"
        Me.btnBatch.Size = New System.Drawing.Size(135, 23)
        Me.btnBatch.TabIndex = 2
        Me.btnBatch.Text = "&Begin Batch-edit"
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(118, 62, 50)
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.CurrentPolicyRenderer.SetFieldName(Me.MagnoPanel5, "")
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.Border
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(514, 1)
        Me.MagnoPanel5.TabIndex = 1
        '
        'CurrentPolicyRenderer
        '
        Me.CurrentPolicyRenderer.CurrentSecurityPolicy = Nothing
        '
        'BatchEditForm
        '
        Me.AcceptButton = Me.btnBatch
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(514, 538)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Controls.Add(Me.pnlStep1)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.CurrentPolicyRenderer.SetFieldName(Me, "")
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "BatchEditForm"
        Me.Text = "Batch-edit Items"
        Me.MagnoPanel1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep1.ResumeLayout(False)
        Me.pnlConditionsParent.ResumeLayout(False)
        Me.pnl.ResumeLayout(False)
        Me.pnlStatus.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
