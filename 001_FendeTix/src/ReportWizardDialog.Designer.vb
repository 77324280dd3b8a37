<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportWizardDialog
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

    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel6 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel4 As FendeTix.MagnoPanel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents MagnoPanel5 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents WizardOutline As FendeTix.WizardOutline
    Friend WithEvents MagnoPanel7 As FendeTix.MagnoPanel
    Friend WithEvents pnlBackground As System.Windows.Forms.Panel
    Friend WithEvents lblUpgradeStatus As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator11 As FendeTix.ctrlTextSeparator
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lstReportTypes As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lstReports As FendeTix.MagnoListBox
    Friend WithEvents pnlStep1 As FendeTix.MagnoPanel
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents btnCustomizeReportColumns As System.Windows.Forms.Button
    Friend WithEvents CtrlTextSeparator12 As FendeTix.ctrlTextSeparator
    Friend WithEvents lblAddCondition As FendeTix.MagnoWebLabel
    Friend WithEvents btnAddCondition As System.Windows.Forms.PictureBox
    Friend WithEvents ConditionControlCollection As FendeTix.ConditionControlCollection
    Friend WithEvents pnlStep2 As FendeTix.MagnoPanel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lstRuleType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MagnoPanel9 As FendeTix.MagnoPanel
    Friend WithEvents chkSpecifyDateCriteria As System.Windows.Forms.CheckBox
    Friend WithEvents chkAdditionalCriteria As System.Windows.Forms.CheckBox
    Friend WithEvents pnlDateCriteriaParent As FendeTix.MagnoPanel
    Friend WithEvents pnlConditionsParent As FendeTix.MagnoPanel
    Friend WithEvents pnlStep3 As FendeTix.MagnoPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnSaveAsCustomReport As System.Windows.Forms.Button
    Friend WithEvents btnGenerateReport As System.Windows.Forms.Button
    Friend WithEvents chkIncludeTaskNoteInformation As System.Windows.Forms.CheckBox
    Friend WithEvents btnDeleteCustomReport As System.Windows.Forms.Button
    Friend WithEvents btnGenerateStatistics As System.Windows.Forms.Button
    Friend WithEvents pnlSearchMiddle3 As FendeTix.ctrlSearchPanel
    Friend WithEvents chkIncludeCallLogInformation As System.Windows.Forms.CheckBox
    Friend WithEvents pnlCallLog As FendeTix.MagnoPanel
    Friend WithEvents pnl As FendeTix.ctrlSearchPanel
    Friend WithEvents lstTechnician As FendeTix.DraderelBoxCollection
    Friend WithEvents btnGetTechnician As FendeTix.DraderelButton
    Friend WithEvents lstUserType As System.Windows.Forms.ComboBox
    Friend WithEvents pnlDateCriteria As FendeTix.MagnoSearchDate

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportWizardDialog))
        Me.pnlBackground = New System.Windows.Forms.Panel
        Me.btnNext = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.pnlStep2 = New FendeTix.MagnoPanel
        Me.pnlCallLog = New FendeTix.MagnoPanel
        Me.pnl = New FendeTix.ctrlSearchPanel
        Me.lstUserType = New System.Windows.Forms.ComboBox
        Me.lstTechnician = New FendeTix.DraderelBoxCollection
        Me.btnGetTechnician = New FendeTix.DraderelButton
        Me.chkIncludeCallLogInformation = New System.Windows.Forms.CheckBox
        Me.chkIncludeTaskNoteInformation = New System.Windows.Forms.CheckBox
        Me.pnlDateCriteriaParent = New FendeTix.MagnoPanel
        Me.pnlSearchMiddle3 = New FendeTix.ctrlSearchPanel
        Me.pnlDateCriteria = New FendeTix.MagnoSearchDate
        Me.pnlConditionsParent = New FendeTix.MagnoPanel
        Me.MagnoPanel9 = New FendeTix.MagnoPanel
        Me.ConditionControlCollection = New FendeTix.ConditionControlCollection
        Me.lblAddCondition = New FendeTix.MagnoWebLabel
        Me.btnAddCondition = New System.Windows.Forms.PictureBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkSpecifyDateCriteria = New System.Windows.Forms.CheckBox
        Me.chkAdditionalCriteria = New System.Windows.Forms.CheckBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.lstRuleType = New System.Windows.Forms.ComboBox
        Me.CtrlTextSeparator12 = New FendeTix.ctrlTextSeparator
        Me.pnlStep1 = New FendeTix.MagnoPanel
        Me.btnCustomizeReportColumns = New System.Windows.Forms.Button
        Me.lstReports = New FendeTix.MagnoListBox
        Me.lstReportTypes = New System.Windows.Forms.ComboBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.lblUpgradeStatus = New System.Windows.Forms.Label
        Me.CtrlTextSeparator11 = New FendeTix.ctrlTextSeparator
        Me.Label28 = New System.Windows.Forms.Label
        Me.pnlStep3 = New FendeTix.MagnoPanel
        Me.btnGenerateStatistics = New System.Windows.Forms.Button
        Me.btnDeleteCustomReport = New System.Windows.Forms.Button
        Me.btnGenerateReport = New System.Windows.Forms.Button
        Me.btnSaveAsCustomReport = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator
        Me.MagnoPanel2 = New FendeTix.MagnoPanel
        Me.WizardOutline = New FendeTix.WizardOutline
        Me.MagnoPanel7 = New FendeTix.MagnoPanel
        Me.MagnoPanel4 = New FendeTix.MagnoPanel
        Me.btnBack = New System.Windows.Forms.Button
        Me.MagnoPanel5 = New FendeTix.MagnoPanel
        Me.MagnoPanel1 = New FendeTix.MagnoPanel
        Me.lblStatus = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.MagnoPanel6 = New FendeTix.MagnoPanel
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.pnlBackground.SuspendLayout()
        Me.pnlStep2.SuspendLayout()
        Me.pnlCallLog.SuspendLayout()
        Me.pnl.SuspendLayout()
        Me.pnlDateCriteriaParent.SuspendLayout()
        Me.pnlSearchMiddle3.SuspendLayout()
        Me.pnlConditionsParent.SuspendLayout()
        Me.MagnoPanel9.SuspendLayout()
        CType(Me.btnAddCondition, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStep1.SuspendLayout()
        Me.pnlStep3.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel4.SuspendLayout()
        Me.MagnoPanel1.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlBackground
        '
        Me.pnlBackground.Controls.Add(Me.pnlStep2)
        Me.pnlBackground.Controls.Add(Me.pnlStep1)
        Me.pnlBackground.Controls.Add(Me.pnlStep3)
        Me.pnlBackground.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBackground.Location = New System.Drawing.Point(166, 52)
        Me.pnlBackground.Name = "pnlBackground"
        Me.pnlBackground.Size = New System.Drawing.Size(598, 477)
        Me.pnlBackground.TabIndex = 10
        '
        'btnNext
        '
        Me.btnNext.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnNext.Enabled = False
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(571, 12)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 2
        Me.btnNext.Text = "&Next"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(670, 12)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'pnlStep2
        '
        Me.pnlStep2.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStep2.Controls.Add(Me.pnlCallLog)
        Me.pnlStep2.Controls.Add(Me.chkIncludeCallLogInformation)
        Me.pnlStep2.Controls.Add(Me.chkIncludeTaskNoteInformation)
        Me.pnlStep2.Controls.Add(Me.pnlDateCriteriaParent)
        Me.pnlStep2.Controls.Add(Me.pnlConditionsParent)
        Me.pnlStep2.Controls.Add(Me.Label1)
        Me.pnlStep2.Controls.Add(Me.chkSpecifyDateCriteria)
        Me.pnlStep2.Controls.Add(Me.chkAdditionalCriteria)
        Me.pnlStep2.Controls.Add(Me.Label29)
        Me.pnlStep2.Controls.Add(Me.lstRuleType)
        Me.pnlStep2.Controls.Add(Me.CtrlTextSeparator12)
        Me.pnlStep2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep2.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep2.Name = "pnlStep2"
        Me.pnlStep2.PanelBottom = False
        Me.pnlStep2.PanelColorMode = FendeTix.TheMagnoPanelColor.LightGray
        Me.pnlStep2.PanelEnableGlass = False
        Me.pnlStep2.PanelEnableGlassFull = False
        Me.pnlStep2.PanelEnableShadow = False
        Me.pnlStep2.PanelRedrawLabels = False
        Me.pnlStep2.PanelTop = Nothing
        Me.pnlStep2.PanelUseGradient = False
        Me.pnlStep2.Size = New System.Drawing.Size(598, 477)
        Me.pnlStep2.TabIndex = 15
        '
        'pnlCallLog
        '
        Me.pnlCallLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlCallLog.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.pnlCallLog.Controls.Add(Me.pnl)
        Me.pnlCallLog.Location = New System.Drawing.Point(33, 62)
        Me.pnlCallLog.Name = "pnlCallLog"
        Me.pnlCallLog.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlCallLog.PanelBottom = False
        Me.pnlCallLog.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkGray
        Me.pnlCallLog.PanelEnableGlass = False
        Me.pnlCallLog.PanelEnableGlassFull = False
        Me.pnlCallLog.PanelEnableShadow = False
        Me.pnlCallLog.PanelRedrawLabels = False
        Me.pnlCallLog.PanelTop = Nothing
        Me.pnlCallLog.PanelUseGradient = False
        Me.pnlCallLog.Size = New System.Drawing.Size(545, 80)
        Me.pnlCallLog.TabIndex = 287
        '
        'pnl
        '
        Me.pnl.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.pnl.Caption = "Call Log Criteria"
        Me.pnl.Controls.Add(Me.lstUserType)
        Me.pnl.Controls.Add(Me.lstTechnician)
        Me.pnl.Controls.Add(Me.btnGetTechnician)
        Me.pnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnl.EnableHeaderClick = False
        Me.pnl.Location = New System.Drawing.Point(1, 1)
        Me.pnl.MaximumHeight = 80
        Me.pnl.Minimized = False
        Me.pnl.Name = "pnl"
        Me.pnl.PanelColorMode = FendeTix.TheMagnoPanelColor.MediumGray
        Me.pnl.Size = New System.Drawing.Size(543, 78)
        Me.pnl.TabIndex = 285
        Me.pnl.Text = "CtrlSearchPanel4"
        '
        'lstUserType
        '
        Me.lstUserType.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstUserType.Items.AddRange(New Object() {"By representative", "By requester"})
        Me.lstUserType.Location = New System.Drawing.Point(13, 38)
        Me.lstUserType.Name = "lstUserType"
        Me.lstUserType.Size = New System.Drawing.Size(174, 21)
        Me.lstUserType.Sorted = True
        Me.lstUserType.TabIndex = 410
        '
        'lstTechnician
        '
        Me.lstTechnician.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstTechnician.ItemAllowAdd = True
        Me.lstTechnician.ItemAllowEdit = True
        Me.lstTechnician.ItemDelete = True
        Me.lstTechnician.ItemEnableScrolling = False
        Me.lstTechnician.ItemImage = CType(resources.GetObject("lstTechnician.ItemImage"), System.Drawing.Image)
        Me.lstTechnician.ItemMaximum = 1
        Me.lstTechnician.Location = New System.Drawing.Point(193, 37)
        Me.lstTechnician.Name = "lstTechnician"
        Me.lstTechnician.Size = New System.Drawing.Size(311, 22)
        Me.lstTechnician.TabIndex = 408
        '
        'btnGetTechnician
        '
        Me.btnGetTechnician.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetTechnician.ButtonImage = CType(resources.GetObject("btnGetTechnician.ButtonImage"), System.Drawing.Image)
        Me.btnGetTechnician.DropDown = False
        Me.btnGetTechnician.DropDownContextMenu = Nothing
        Me.btnGetTechnician.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGetTechnician.Location = New System.Drawing.Point(510, 37)
        Me.btnGetTechnician.Name = "btnGetTechnician"
        Me.btnGetTechnician.Size = New System.Drawing.Size(23, 21)
        Me.btnGetTechnician.TabIndex = 409
        Me.btnGetTechnician.Text = "..."
        '
        'chkIncludeCallLogInformation
        '
        Me.chkIncludeCallLogInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIncludeCallLogInformation.Location = New System.Drawing.Point(17, 66)
        Me.chkIncludeCallLogInformation.Name = "chkIncludeCallLogInformation"
        Me.chkIncludeCallLogInformation.Size = New System.Drawing.Size(332, 16)
        Me.chkIncludeCallLogInformation.TabIndex = 286
        Me.chkIncludeCallLogInformation.Text = "Include call log for each item"
        '
        'chkIncludeTaskNoteInformation
        '
        Me.chkIncludeTaskNoteInformation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkIncludeTaskNoteInformation.Location = New System.Drawing.Point(17, 92)
        Me.chkIncludeTaskNoteInformation.Name = "chkIncludeTaskNoteInformation"
        Me.chkIncludeTaskNoteInformation.Size = New System.Drawing.Size(332, 16)
        Me.chkIncludeTaskNoteInformation.TabIndex = 285
        Me.chkIncludeTaskNoteInformation.Text = "Include task note information within report"
        '
        'pnlDateCriteriaParent
        '
        Me.pnlDateCriteriaParent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDateCriteriaParent.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.pnlDateCriteriaParent.Controls.Add(Me.pnlSearchMiddle3)
        Me.pnlDateCriteriaParent.Enabled = False
        Me.pnlDateCriteriaParent.Location = New System.Drawing.Point(34, 181)
        Me.pnlDateCriteriaParent.Name = "pnlDateCriteriaParent"
        Me.pnlDateCriteriaParent.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlDateCriteriaParent.PanelBottom = False
        Me.pnlDateCriteriaParent.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkGray
        Me.pnlDateCriteriaParent.PanelEnableGlass = False
        Me.pnlDateCriteriaParent.PanelEnableGlassFull = False
        Me.pnlDateCriteriaParent.PanelEnableShadow = False
        Me.pnlDateCriteriaParent.PanelRedrawLabels = False
        Me.pnlDateCriteriaParent.PanelTop = Nothing
        Me.pnlDateCriteriaParent.PanelUseGradient = False
        Me.pnlDateCriteriaParent.Size = New System.Drawing.Size(545, 80)
        Me.pnlDateCriteriaParent.TabIndex = 284
        '
        'pnlSearchMiddle3
        '
        Me.pnlSearchMiddle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.pnlSearchMiddle3.Caption = "Date Criteria"
        Me.pnlSearchMiddle3.Controls.Add(Me.pnlDateCriteria)
        Me.pnlSearchMiddle3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlSearchMiddle3.EnableHeaderClick = False
        Me.pnlSearchMiddle3.Location = New System.Drawing.Point(1, 1)
        Me.pnlSearchMiddle3.MaximumHeight = 80
        Me.pnlSearchMiddle3.Minimized = False
        Me.pnlSearchMiddle3.Name = "pnlSearchMiddle3"
        Me.pnlSearchMiddle3.PanelColorMode = FendeTix.TheMagnoPanelColor.MediumGray
        Me.pnlSearchMiddle3.Size = New System.Drawing.Size(543, 78)
        Me.pnlSearchMiddle3.TabIndex = 285
        Me.pnlSearchMiddle3.Text = "CtrlSearchPanel4"
        '
        'pnlDateCriteria
        '
        Me.pnlDateCriteria.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlDateCriteria.FieldValue = ""
        Me.pnlDateCriteria.Location = New System.Drawing.Point(0, 18)
        Me.pnlDateCriteria.Name = "pnlDateCriteria"
        Me.pnlDateCriteria.Size = New System.Drawing.Size(543, 60)
        Me.pnlDateCriteria.TabIndex = 1
        '
        'pnlConditionsParent
        '
        Me.pnlConditionsParent.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlConditionsParent.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.pnlConditionsParent.Controls.Add(Me.MagnoPanel9)
        Me.pnlConditionsParent.Enabled = False
        Me.pnlConditionsParent.Location = New System.Drawing.Point(34, 307)
        Me.pnlConditionsParent.Name = "pnlConditionsParent"
        Me.pnlConditionsParent.Padding = New System.Windows.Forms.Padding(1)
        Me.pnlConditionsParent.PanelBottom = False
        Me.pnlConditionsParent.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkGray
        Me.pnlConditionsParent.PanelEnableGlass = False
        Me.pnlConditionsParent.PanelEnableGlassFull = False
        Me.pnlConditionsParent.PanelEnableShadow = False
        Me.pnlConditionsParent.PanelRedrawLabels = False
        Me.pnlConditionsParent.PanelTop = Nothing
        Me.pnlConditionsParent.PanelUseGradient = False
        Me.pnlConditionsParent.Size = New System.Drawing.Size(545, 154)
        Me.pnlConditionsParent.TabIndex = 283
        '
        'MagnoPanel9
        '
        Me.MagnoPanel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.MagnoPanel9.Controls.Add(Me.ConditionControlCollection)
        Me.MagnoPanel9.Controls.Add(Me.lblAddCondition)
        Me.MagnoPanel9.Controls.Add(Me.btnAddCondition)
        Me.MagnoPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel9.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel9.Name = "MagnoPanel9"
        Me.MagnoPanel9.PanelBottom = False
        Me.MagnoPanel9.PanelColorMode = FendeTix.TheMagnoPanelColor.MediumGray
        Me.MagnoPanel9.PanelEnableGlass = False
        Me.MagnoPanel9.PanelEnableGlassFull = False
        Me.MagnoPanel9.PanelEnableShadow = False
        Me.MagnoPanel9.PanelRedrawLabels = False
        Me.MagnoPanel9.PanelTop = Nothing
        Me.MagnoPanel9.PanelUseGradient = False
        Me.MagnoPanel9.Size = New System.Drawing.Size(543, 152)
        Me.MagnoPanel9.TabIndex = 284
        '
        'ConditionControlCollection
        '
        Me.ConditionControlCollection.AutoScroll = True
        Me.ConditionControlCollection.ConditionObjectType = FendeTix.TheObjectType.WorkOrder
        Me.ConditionControlCollection.Conditions = CType(resources.GetObject("ConditionControlCollection.Conditions"), System.Collections.ArrayList)
        Me.ConditionControlCollection.Dock = System.Windows.Forms.DockStyle.Top
        Me.ConditionControlCollection.Location = New System.Drawing.Point(0, 0)
        Me.ConditionControlCollection.Name = "ConditionControlCollection"
        Me.ConditionControlCollection.Size = New System.Drawing.Size(543, 87)
        Me.ConditionControlCollection.TabIndex = 20
        '
        'lblAddCondition
        '
        Me.lblAddCondition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAddCondition.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.lblAddCondition.LinkColor = System.Drawing.SystemColors.WindowText
        Me.lblAddCondition.LinkFont = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddCondition.LinkText = "Add Condition..."
        Me.lblAddCondition.Location = New System.Drawing.Point(450, 118)
        Me.lblAddCondition.Name = "lblAddCondition"
        Me.lblAddCondition.Size = New System.Drawing.Size(90, 25)
        Me.lblAddCondition.TabIndex = 42
        '
        'btnAddCondition
        '
        Me.btnAddCondition.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAddCondition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddCondition.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddCondition.Image = CType(resources.GetObject("btnAddCondition.Image"), System.Drawing.Image)
        Me.btnAddCondition.Location = New System.Drawing.Point(431, 124)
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
        Me.Label1.Size = New System.Drawing.Size(526, 25)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "You can customize the results generated by the report by specifying additional d" & _
            "ate and field criteria below."
        '
        'chkSpecifyDateCriteria
        '
        Me.chkSpecifyDateCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkSpecifyDateCriteria.Location = New System.Drawing.Point(17, 155)
        Me.chkSpecifyDateCriteria.Name = "chkSpecifyDateCriteria"
        Me.chkSpecifyDateCriteria.Size = New System.Drawing.Size(168, 16)
        Me.chkSpecifyDateCriteria.TabIndex = 46
        Me.chkSpecifyDateCriteria.Text = "Specify date criteria"
        '
        'chkAdditionalCriteria
        '
        Me.chkAdditionalCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkAdditionalCriteria.Location = New System.Drawing.Point(17, 279)
        Me.chkAdditionalCriteria.Name = "chkAdditionalCriteria"
        Me.chkAdditionalCriteria.Size = New System.Drawing.Size(168, 16)
        Me.chkAdditionalCriteria.TabIndex = 45
        Me.chkAdditionalCriteria.Text = "Generate report that matches"
        '
        'Label29
        '
        Me.Label29.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label29.Location = New System.Drawing.Point(256, 279)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(322, 15)
        Me.Label29.TabIndex = 44
        Me.Label29.Text = "conditions below:"
        '
        'lstRuleType
        '
        Me.lstRuleType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstRuleType.Enabled = False
        Me.lstRuleType.Items.AddRange(New Object() {"All", "Any"})
        Me.lstRuleType.Location = New System.Drawing.Point(185, 276)
        Me.lstRuleType.Name = "lstRuleType"
        Me.lstRuleType.Size = New System.Drawing.Size(65, 21)
        Me.lstRuleType.TabIndex = 43
        '
        'CtrlTextSeparator12
        '
        Me.CtrlTextSeparator12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator12.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator12.Name = "CtrlTextSeparator12"
        Me.CtrlTextSeparator12.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator12.SeparatorText = "Customize your report"
        Me.CtrlTextSeparator12.Size = New System.Drawing.Size(566, 16)
        Me.CtrlTextSeparator12.TabIndex = 11
        '
        'pnlStep1
        '
        Me.pnlStep1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStep1.Controls.Add(Me.btnCustomizeReportColumns)
        Me.pnlStep1.Controls.Add(Me.lstReports)
        Me.pnlStep1.Controls.Add(Me.lstReportTypes)
        Me.pnlStep1.Controls.Add(Me.Label25)
        Me.pnlStep1.Controls.Add(Me.lblUpgradeStatus)
        Me.pnlStep1.Controls.Add(Me.CtrlTextSeparator11)
        Me.pnlStep1.Controls.Add(Me.Label28)
        Me.pnlStep1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep1.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep1.Name = "pnlStep1"
        Me.pnlStep1.PanelBottom = False
        Me.pnlStep1.PanelColorMode = FendeTix.TheMagnoPanelColor.LightGray
        Me.pnlStep1.PanelEnableGlass = False
        Me.pnlStep1.PanelEnableGlassFull = False
        Me.pnlStep1.PanelEnableShadow = False
        Me.pnlStep1.PanelRedrawLabels = False
        Me.pnlStep1.PanelTop = Nothing
        Me.pnlStep1.PanelUseGradient = False
        Me.pnlStep1.Size = New System.Drawing.Size(598, 477)
        Me.pnlStep1.TabIndex = 14
        '
        'btnCustomizeReportColumns
        '
        Me.btnCustomizeReportColumns.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCustomizeReportColumns.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCustomizeReportColumns.Location = New System.Drawing.Point(430, 433)
        Me.btnCustomizeReportColumns.Name = "btnCustomizeReportColumns"
        Me.btnCustomizeReportColumns.Size = New System.Drawing.Size(150, 23)
        Me.btnCustomizeReportColumns.TabIndex = 30
        Me.btnCustomizeReportColumns.Text = "C&ustomize Report Columns"
        '
        'lstReports
        '
        Me.lstReports.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstReports.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstReports.Image = CType(resources.GetObject("lstReports.Image"), System.Drawing.Image)
        Me.lstReports.ListBoxType = FendeTix.MagnoListBoxType.LinkLabelStyle
        Me.lstReports.Location = New System.Drawing.Point(17, 105)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(563, 311)
        Me.lstReports.TabIndex = 29
        Me.lstReports.UseRendering = False
        '
        'lstReportTypes
        '
        Me.lstReportTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstReportTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstReportTypes.Items.AddRange(New Object() {"Work Orders", "Users", "Companies", "Knowledge Base Articles", "Assets"})
        Me.lstReportTypes.Location = New System.Drawing.Point(109, 67)
        Me.lstReportTypes.Name = "lstReportTypes"
        Me.lstReportTypes.Size = New System.Drawing.Size(471, 21)
        Me.lstReportTypes.TabIndex = 28
        '
        'Label25
        '
        Me.Label25.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label25.Location = New System.Drawing.Point(17, 70)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 15)
        Me.Label25.TabIndex = 27
        Me.Label25.Text = "Reports for:"
        '
        'lblUpgradeStatus
        '
        Me.lblUpgradeStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUpgradeStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUpgradeStatus.Location = New System.Drawing.Point(17, 36)
        Me.lblUpgradeStatus.Name = "lblUpgradeStatus"
        Me.lblUpgradeStatus.Size = New System.Drawing.Size(561, 23)
        Me.lblUpgradeStatus.TabIndex = 19
        Me.lblUpgradeStatus.Text = "Specify a report type to generate, and then click Next."
        '
        'CtrlTextSeparator11
        '
        Me.CtrlTextSeparator11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator11.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator11.Name = "CtrlTextSeparator11"
        Me.CtrlTextSeparator11.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator11.SeparatorText = "Specify report type"
        Me.CtrlTextSeparator11.Size = New System.Drawing.Size(566, 16)
        Me.CtrlTextSeparator11.TabIndex = 11
        '
        'Label28
        '
        Me.Label28.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label28.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label28.Location = New System.Drawing.Point(17, 358)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(420, 35)
        Me.Label28.TabIndex = 31
        Me.Label28.Text = "To customize the columns rendered on this report, click Customize Report Columns."
        '
        'pnlStep3
        '
        Me.pnlStep3.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.pnlStep3.Controls.Add(Me.btnGenerateStatistics)
        Me.pnlStep3.Controls.Add(Me.btnDeleteCustomReport)
        Me.pnlStep3.Controls.Add(Me.btnGenerateReport)
        Me.pnlStep3.Controls.Add(Me.btnSaveAsCustomReport)
        Me.pnlStep3.Controls.Add(Me.Label3)
        Me.pnlStep3.Controls.Add(Me.Label2)
        Me.pnlStep3.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlStep3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlStep3.Location = New System.Drawing.Point(0, 0)
        Me.pnlStep3.Name = "pnlStep3"
        Me.pnlStep3.PanelBottom = False
        Me.pnlStep3.PanelColorMode = FendeTix.TheMagnoPanelColor.LightGray
        Me.pnlStep3.PanelEnableGlass = False
        Me.pnlStep3.PanelEnableGlassFull = False
        Me.pnlStep3.PanelEnableShadow = False
        Me.pnlStep3.PanelRedrawLabels = False
        Me.pnlStep3.PanelTop = Nothing
        Me.pnlStep3.PanelUseGradient = False
        Me.pnlStep3.Size = New System.Drawing.Size(598, 477)
        Me.pnlStep3.TabIndex = 16
        '
        'btnGenerateStatistics
        '
        Me.btnGenerateStatistics.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateStatistics.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGenerateStatistics.Location = New System.Drawing.Point(260, 79)
        Me.btnGenerateStatistics.Name = "btnGenerateStatistics"
        Me.btnGenerateStatistics.Size = New System.Drawing.Size(145, 23)
        Me.btnGenerateStatistics.TabIndex = 52
        Me.btnGenerateStatistics.Text = "Generate Statistics"
        '
        'btnDeleteCustomReport
        '
        Me.btnDeleteCustomReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteCustomReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDeleteCustomReport.Location = New System.Drawing.Point(260, 381)
        Me.btnDeleteCustomReport.Name = "btnDeleteCustomReport"
        Me.btnDeleteCustomReport.Size = New System.Drawing.Size(145, 23)
        Me.btnDeleteCustomReport.TabIndex = 51
        Me.btnDeleteCustomReport.Text = "&Delete Custom Report"
        Me.btnDeleteCustomReport.Visible = False
        '
        'btnGenerateReport
        '
        Me.btnGenerateReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGenerateReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGenerateReport.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGenerateReport.Location = New System.Drawing.Point(413, 79)
        Me.btnGenerateReport.Name = "btnGenerateReport"
        Me.btnGenerateReport.Size = New System.Drawing.Size(145, 23)
        Me.btnGenerateReport.TabIndex = 50
        Me.btnGenerateReport.Text = "Generate Report"
        '
        'btnSaveAsCustomReport
        '
        Me.btnSaveAsCustomReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAsCustomReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSaveAsCustomReport.Location = New System.Drawing.Point(413, 381)
        Me.btnSaveAsCustomReport.Name = "btnSaveAsCustomReport"
        Me.btnSaveAsCustomReport.Size = New System.Drawing.Size(145, 23)
        Me.btnSaveAsCustomReport.TabIndex = 48
        Me.btnSaveAsCustomReport.Text = "&Save as Custom Report"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(15, 340)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(543, 33)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "If you regularly generate this report, you can add it to the Custom Reports list " & _
            "for easy access.  To do this, click Save as Custom Report."
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(17, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(558, 25)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "To generate this report, click Generate.  To save this report as a custom report" & _
            ", click Save As Custom Report."
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(17, 13)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.Padding = New System.Windows.Forms.Padding(0, 0, 15, 0)
        Me.CtrlTextSeparator1.SeparatorText = "Finish"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(566, 16)
        Me.CtrlTextSeparator1.TabIndex = 11
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer), CType(CType(212, Byte), Integer))
        Me.MagnoPanel2.Controls.Add(Me.WizardOutline)
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel7)
        Me.MagnoPanel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.MagnoPanel2.Location = New System.Drawing.Point(0, 52)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelBottom = False
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.MediumGray
        Me.MagnoPanel2.PanelEnableGlass = False
        Me.MagnoPanel2.PanelEnableGlassFull = False
        Me.MagnoPanel2.PanelEnableShadow = False
        Me.MagnoPanel2.PanelRedrawLabels = False
        Me.MagnoPanel2.PanelTop = Nothing
        Me.MagnoPanel2.PanelUseGradient = False
        Me.MagnoPanel2.Size = New System.Drawing.Size(166, 477)
        Me.MagnoPanel2.TabIndex = 9
        '
        'WizardOutline
        '
        Me.WizardOutline.CurrentStep = FendeTix.TheCurrentStep.Step1
        Me.WizardOutline.Location = New System.Drawing.Point(16, 12)
        Me.WizardOutline.Name = "WizardOutline"
        Me.WizardOutline.Size = New System.Drawing.Size(145, 204)
        Me.WizardOutline.Step1 = "Specify Report Type"
        Me.WizardOutline.Step2 = "Customize Report"
        Me.WizardOutline.Step3 = "Finish"
        Me.WizardOutline.Step4 = "[Outline]"
        Me.WizardOutline.Step5 = "[Outline]"
        Me.WizardOutline.Step6 = "[Outline]"
        Me.WizardOutline.Step7 = "[Outline]"
        Me.WizardOutline.Step8 = "[Outline]"
        Me.WizardOutline.TabIndex = 3
        '
        'MagnoPanel7
        '
        Me.MagnoPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.MagnoPanel7.Dock = System.Windows.Forms.DockStyle.Right
        Me.MagnoPanel7.Location = New System.Drawing.Point(165, 0)
        Me.MagnoPanel7.Name = "MagnoPanel7"
        Me.MagnoPanel7.PanelBottom = False
        Me.MagnoPanel7.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkGray
        Me.MagnoPanel7.PanelEnableGlass = False
        Me.MagnoPanel7.PanelEnableGlassFull = False
        Me.MagnoPanel7.PanelEnableShadow = False
        Me.MagnoPanel7.PanelRedrawLabels = False
        Me.MagnoPanel7.PanelTop = Nothing
        Me.MagnoPanel7.PanelUseGradient = False
        Me.MagnoPanel7.Size = New System.Drawing.Size(1, 477)
        Me.MagnoPanel7.TabIndex = 2
        '
        'MagnoPanel4
        '
        Me.MagnoPanel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MagnoPanel4.Controls.Add(Me.btnCancel)
        Me.MagnoPanel4.Controls.Add(Me.btnBack)
        Me.MagnoPanel4.Controls.Add(Me.btnNext)
        Me.MagnoPanel4.Controls.Add(Me.MagnoPanel5)
        Me.MagnoPanel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel4.Location = New System.Drawing.Point(0, 529)
        Me.MagnoPanel4.Name = "MagnoPanel4"
        Me.MagnoPanel4.PanelBottom = False
        Me.MagnoPanel4.PanelColorMode = FendeTix.TheMagnoPanelColor.LightGray
        Me.MagnoPanel4.PanelEnableGlass = False
        Me.MagnoPanel4.PanelEnableGlassFull = False
        Me.MagnoPanel4.PanelEnableShadow = False
        Me.MagnoPanel4.PanelRedrawLabels = False
        Me.MagnoPanel4.PanelTop = Nothing
        Me.MagnoPanel4.PanelUseGradient = False
        Me.MagnoPanel4.Size = New System.Drawing.Size(764, 47)
        Me.MagnoPanel4.TabIndex = 8
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(488, 12)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "&Back"
        '
        'MagnoPanel5
        '
        Me.MagnoPanel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer), CType(CType(95, Byte), Integer))
        Me.MagnoPanel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel5.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel5.Name = "MagnoPanel5"
        Me.MagnoPanel5.PanelBottom = False
        Me.MagnoPanel5.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkGray
        Me.MagnoPanel5.PanelEnableGlass = False
        Me.MagnoPanel5.PanelEnableGlassFull = False
        Me.MagnoPanel5.PanelEnableShadow = False
        Me.MagnoPanel5.PanelRedrawLabels = False
        Me.MagnoPanel5.PanelTop = Nothing
        Me.MagnoPanel5.PanelUseGradient = False
        Me.MagnoPanel5.Size = New System.Drawing.Size(764, 1)
        Me.MagnoPanel5.TabIndex = 1
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer), CType(CType(85, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.lblStatus)
        Me.MagnoPanel1.Controls.Add(Me.lblTitle)
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel6)
        Me.MagnoPanel1.Controls.Add(Me.PictureBox3)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelBottom = False
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Dark
        Me.MagnoPanel1.PanelEnableGlass = True
        Me.MagnoPanel1.PanelEnableGlassFull = False
        Me.MagnoPanel1.PanelEnableShadow = False
        Me.MagnoPanel1.PanelRedrawLabels = True
        Me.MagnoPanel1.PanelTop = Nothing
        Me.MagnoPanel1.PanelUseGradient = False
        Me.MagnoPanel1.Size = New System.Drawing.Size(764, 52)
        Me.MagnoPanel1.TabIndex = 6
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblStatus.ForeColor = System.Drawing.Color.White
        Me.lblStatus.Location = New System.Drawing.Point(53, 29)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(144, 13)
        Me.lblStatus.TabIndex = 3
        Me.lblStatus.Text = "Create and customize reports"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTitle.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(53, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(88, 13)
        Me.lblTitle.TabIndex = 2
        Me.lblTitle.Text = "Report Wizard"
        '
        'MagnoPanel6
        '
        Me.MagnoPanel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer), CType(CType(100, Byte), Integer))
        Me.MagnoPanel6.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MagnoPanel6.Location = New System.Drawing.Point(0, 51)
        Me.MagnoPanel6.Name = "MagnoPanel6"
        Me.MagnoPanel6.PanelBottom = False
        Me.MagnoPanel6.PanelColorMode = FendeTix.TheMagnoPanelColor.DarkBorder
        Me.MagnoPanel6.PanelEnableGlass = False
        Me.MagnoPanel6.PanelEnableGlassFull = False
        Me.MagnoPanel6.PanelEnableShadow = False
        Me.MagnoPanel6.PanelRedrawLabels = False
        Me.MagnoPanel6.PanelTop = Nothing
        Me.MagnoPanel6.PanelUseGradient = False
        Me.MagnoPanel6.Size = New System.Drawing.Size(764, 1)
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
        'ReportWizardDialog
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(764, 576)
        Me.Controls.Add(Me.pnlBackground)
        Me.Controls.Add(Me.MagnoPanel2)
        Me.Controls.Add(Me.MagnoPanel4)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ReportWizardDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Report Wizard"
        Me.pnlBackground.ResumeLayout(False)
        Me.pnlStep2.ResumeLayout(False)
        Me.pnlCallLog.ResumeLayout(False)
        Me.pnl.ResumeLayout(False)
        Me.pnlDateCriteriaParent.ResumeLayout(False)
        Me.pnlSearchMiddle3.ResumeLayout(False)
        Me.pnlConditionsParent.ResumeLayout(False)
        Me.MagnoPanel9.ResumeLayout(False)
        CType(Me.btnAddCondition, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStep1.ResumeLayout(False)
        Me.pnlStep3.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel4.ResumeLayout(False)
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel1.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
