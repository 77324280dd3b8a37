<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportStatisticsWizard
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

    Friend WithEvents MagnoPanel1 As MagnoPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel6 As MagnoPanel
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents MagnoPanel4 As MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel5 As MagnoPanel
    Friend WithEvents pnlStep2 As MagnoPanel
    Friend WithEvents pnlConditionsParent As MagnoPanel
    Friend WithEvents MagnoPanel9 As MagnoPanel
    Friend WithEvents ConditionControlCollection As FendeTix.ConditionControlCollection
    Friend WithEvents lblAddCondition As FendeTix.MagnoWebLabel
    Friend WithEvents btnAddCondition As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkAdditionalCriteria As System.Windows.Forms.CheckBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lstRuleType As System.Windows.Forms.ComboBox
    Friend WithEvents CtrlTextSeparator12 As ctrlTextSeparator
    Friend WithEvents btnGenerate As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportStatisticsWizard))
        Me.MagnoPanel1 = New MagnoPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.MagnoPanel6 = New MagnoPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.MagnoPanel4 = New MagnoPanel
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.MagnoPanel5 = New MagnoPanel
        Me.pnlStep2 = New MagnoPanel
        Me.lstRuleType = New System.Windows.Forms.ComboBox
        Me.pnlConditionsParent = New MagnoPanel
        Me.MagnoPanel9 = New MagnoPanel
        Me.ConditionControlCollection = New FendeTix.ConditionControlCollection
        Me.lblAddCondition = New FendeTix.MagnoWebLabel
        Me.btnAddCondition = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkAdditionalCriteria = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator12 = New ctrlTextSeparator
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MagnoPanel4.SuspendLayout()
        Me.pnlStep2.SuspendLayout()
        Me.pnlConditionsParent.SuspendLayout()
        Me.MagnoPanel9.SuspendLayout()
        CType(Me.btnAddCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(152, 132, 76)
        Me.MagnoPanel1.Controls.Add(Me.lblStatus)
        Me.MagnoPanel1.Controls.Add(Me.lblTitle)
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox3)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = TheMagnoPanelColor.Header
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(725, 52)
        Me.MagnoPanel1.TabIndex = 7
        '
        'lblStatus
        '
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 29)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(438, 15)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Quickly generate work order statistics"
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
        Me.lblTitle.Text = "Statistics"
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(175, 153, 95)
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelColorMode = TheMagnoPanelColor.HeaderSeparator
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(725, 1)
        Me.MagnoPanel6.TabIndex = 0
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        Me.PictureBox3.Location = New System.Drawing.Point(15, 11)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.TabIndex = 5
        Me.PictureBox3.TabStop = False
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.MagnoPanel4.Controls.Add(Me.btnCancel)
        Me.MagnoPanel4.Controls.Add(Me.btnGenerate)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 456)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelColorMode = TheMagnoPanelColor.Background
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(725, 47)
        Me.MagnoPanel4.TabIndex = 9
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(631, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnGenerate
        '
        Me.btnGenerate.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnGenerate.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGenerate.Location = New System.Drawing.Point(550, 12)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(75, 23)
        Me.btnGenerate.TabIndex = 2
        Me.btnGenerate.Text = "&Generate"
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(170, 147, 85)
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelColorMode = TheMagnoPanelColor.Border
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(725, 1)
        Me.MagnoPanel5.TabIndex = 1
        '
        'pnlStep2
        '
        Me.pnlStep2.BackColor = System.Drawing.Color.FromArgb(252, 252, 252)
        Me.pnlStep2.Controls.Add(Me.lstRuleType)
        Me.pnlStep2.Controls.Add(Me.pnlConditionsParent)
        Me.pnlStep2.Controls.Add(Me.Label1)
        Me.pnlStep2.Controls.Add(Me.chkAdditionalCriteria)
        Me.pnlStep2.Controls.Add(Me.Label29)
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator12)
        Me.pnlStep2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep2.Location = New System.Drawing.Point(0, 52)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.PanelColorMode = TheMagnoPanelColor.Background
        Me.pnlStep2.PanelEnableGlass = False
        Me.pnlStep2.PanelRedrawLabels = False
        Me.pnlStep2.PanelUseGradient = False
        Me.pnlStep2.Size = New System.Drawing.Size(725, 404)
        Me.pnlStep2.TabIndex = 16
        '
        'lstRuleType
        '
        Me.lstRuleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRuleType.Enabled = False
        Me.lstRuleType.Items.AddRange(New Object() {"All", "Any"})
        Me.lstRuleType.Location = New System.Drawing.Point(183, 81)
        Me.lstRuleType.Name = "lstRuleType"
        Me.lstRuleType.Size = New System.Drawing.Size(65, 21)
        Me.lstRuleType.TabIndex = 43
        '
        'pnlConditionsParent
        '
        Me.pnlConditionsParent.BackColor = System.Drawing.Color.FromArgb(170, 147, 85)
        Me.pnlConditionsParent.Controls.Add(Me.MagnoPanel9)
        Me.pnlConditionsParent.Enabled = False
        Me.pnlConditionsParent.Location = New System.Drawing.Point(17, 113)
        Me.pnlConditionsParent.Name = "pnlConditionsParent"
        Me.pnlConditionsParent.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlConditionsParent.PanelColorMode = TheMagnoPanelColor.Border
        Me.pnlConditionsParent.PanelEnableGlass = False
        Me.pnlConditionsParent.PanelRedrawLabels = False
        Me.pnlConditionsParent.PanelUseGradient = False
        Me.pnlConditionsParent.Size = New System.Drawing.Size(690, 273)
        Me.pnlConditionsParent.TabIndex = 283
        '
        'MagnoPanel9
        '
        Me.MagnoPanel9.BackColor = System.Drawing.Color.FromArgb(232, 226, 208)
        Me.MagnoPanel9.Controls.Add(Me.ConditionControlCollection)
        Me.MagnoPanel9.Controls.Add(Me.lblAddCondition)
        Me.MagnoPanel9.Controls.Add(Me.btnAddCondition)
        Me.MagnoPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel9.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel9.Name = "MagnoPanel9"
        Me.MagnoPanel9.PanelColorMode = TheMagnoPanelColor.LightFill
        Me.MagnoPanel9.PanelEnableGlass = False
        Me.MagnoPanel9.PanelRedrawLabels = False
        Me.MagnoPanel9.PanelUseGradient = False
        Me.MagnoPanel9.Size = New System.Drawing.Size(688, 271)
        Me.MagnoPanel9.TabIndex = 284
        '
        'ConditionControlCollection
        '
        Me.ConditionControlCollection.AutoScroll = True
        Me.ConditionControlCollection.ConditionObjectType = TheObjectType.WorkOrder
        Me.ConditionControlCollection.Conditions = CType(resources.GetObject("ConditionControlCollection.Conditions"), System.Collections.ArrayList)
        Me.ConditionControlCollection.Dock = System.Windows.Forms.DockStyle.Top
        Me.ConditionControlCollection.Location = New System.Drawing.Point(0, 0)
        Me.ConditionControlCollection.Name = "ConditionControlCollection"
        Me.ConditionControlCollection.Size = New System.Drawing.Size(688, 236)
        Me.ConditionControlCollection.TabIndex = 20
        '
        'lblAddCondition
        '
        Me.lblAddCondition.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.lblAddCondition.BackColor = System.Drawing.Color.FromArgb(232, 226, 208)
        Me.lblAddCondition.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblAddCondition.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddCondition.LinkText = "Add Condition..."
        Me.lblAddCondition.Location = New System.Drawing.Point(595, 237)
        Me.lblAddCondition.Name = "lblAddCondition"
        Me.lblAddCondition.Size = New System.Drawing.Size(90, 25)
        Me.lblAddCondition.TabIndex = 42
        '
        'btnAddCondition
        '
        Me.btnAddCondition.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnAddCondition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddCondition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCondition.Image = CType(resources.GetObject("btnAddCondition.Image"), System.Drawing.Image)
        Me.btnAddCondition.Location = New System.Drawing.Point(576, 243)
        Me.btnAddCondition.Name = "btnAddCondition"
        Me.btnAddCondition.Size = New System.Drawing.Size(16, 16)
        Me.btnAddCondition.TabIndex = 41
        Me.btnAddCondition.TabStop = False
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(17, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(694, 38)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "To generate statistics, specify any criteria you wish below, and then click Generate.  If you do not enter any criteria, statistics will be generated for all work orders in the system."
        '
        'chkAdditionalCriteria
        '
        Me.chkAdditionalCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdditionalCriteria.Location = New System.Drawing.Point(17, 83)
        Me.chkAdditionalCriteria.Name = "chkAdditionalCriteria"
        Me.chkAdditionalCriteria.Size = New System.Drawing.Size(168, 16)
        Me.chkAdditionalCriteria.TabIndex = 45
        Me.chkAdditionalCriteria.Text = "Generate statistics that match"
        '
        'Label29
        '
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label29.Location = New System.Drawing.Point(254, 84)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(289, 15)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "of the conditions below:"
        '
        'CtrlTextSeparator12
        '
        Me.CtrlTextSeparator12.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.CtrlTextSeparator12.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator12.Name = "CtrlTextSeparator12"
        Me.CtrlTextSeparator12.SeparatorText = "General"
        Me.CtrlTextSeparator12.Size = New System.Drawing.Size(693, 16)
        Me.CtrlTextSeparator12.TabIndex = 11
        '
        'ReportStatisticsWizard
        '
        Me.AcceptButton = Me.btnGenerate
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(725, 503)
        Me.Controls.Add(Me.pnlStep2)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "ReportStatisticsWizard"
        Me.Text = "Statistics"
        Me.MagnoPanel1.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MagnoPanel4.ResumeLayout(False)
        Me.pnlStep2.ResumeLayout(False)
        Me.pnlConditionsParent.ResumeLayout(False)
        Me.MagnoPanel9.ResumeLayout(False)
        CType(Me.btnAddCondition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
