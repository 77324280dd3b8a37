<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReportWizard
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private components As System.ComponentModel.IContainer
    Friend WithEvents MagnoPanel1 As FendeTix.MagnoPanel
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents pnlReportSelection As FendeTix.MagnoPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lstReportTypes As System.Windows.Forms.ComboBox
    Friend WithEvents lstReports As FendeTix.MagnoListBox
    Friend WithEvents pnlWorkOrderReportOptions As FendeTix.MagnoPanel
    Friend WithEvents pnlCollection As FendeTix.DraderelCollectionPanel
    Friend WithEvents pnlCompletion As FendeTix.MagnoPanel
    Friend WithEvents CtrlTextSeparator1 As FendeTix.ctrlTextSeparator
    Friend WithEvents CtrlTextSeparator2 As FendeTix.ctrlTextSeparator
    Friend WithEvents MagnoPanel2 As FendeTix.MagnoPanel
    Friend WithEvents MagnoPanel3 As FendeTix.MagnoPanel
    Friend WithEvents imgPrinter As System.Windows.Forms.PictureBox
    Friend WithEvents chkDateCriteria As System.Windows.Forms.CheckBox
    Friend WithEvents chkWorkOrderTaskNote As System.Windows.Forms.RadioButton
    Friend WithEvents chkWorkOrderReport As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDateTimeFrame As FendeTix.MagnoSearchDate
    Friend WithEvents chkDateTimeFrame As System.Windows.Forms.RadioButton
    Friend WithEvents chkOverdue As System.Windows.Forms.RadioButton
    Friend WithEvents pnlDateCriteria As System.Windows.Forms.Panel
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(frmReportWizard))
        Me.MagnoPanel1 = New FendeTix.MagnoPanel()
        Me.MagnoPanel2 = New FendeTix.MagnoPanel()
        Me.MagnoPanel3 = New FendeTix.MagnoPanel()
        Me.imgPrinter = New System.Windows.Forms.PictureBox()
        Me.pnlCollection = New FendeTix.DraderelCollectionPanel()
        Me.pnlWorkOrderReportOptions = New FendeTix.MagnoPanel()
        Me.pnlDateCriteria = New System.Windows.Forms.Panel()
        Me.pnlDateTimeFrame = New FendeTix.MagnoSearchDate()
        Me.chkOverdue = New System.Windows.Forms.RadioButton()
        Me.chkDateTimeFrame = New System.Windows.Forms.RadioButton()
        Me.chkDateCriteria = New System.Windows.Forms.CheckBox()
        Me.chkWorkOrderTaskNote = New System.Windows.Forms.RadioButton()
        Me.chkWorkOrderReport = New System.Windows.Forms.RadioButton()
        Me.CtrlTextSeparator2 = New FendeTix.ctrlTextSeparator()
        Me.pnlReportSelection = New FendeTix.MagnoPanel()
        Me.CtrlTextSeparator1 = New FendeTix.ctrlTextSeparator()
        Me.lstReportTypes = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lstReports = New FendeTix.MagnoListBox()
        Me.pnlCompletion = New FendeTix.MagnoPanel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.MagnoPanel1.SuspendLayout()
        Me.MagnoPanel2.SuspendLayout()
        Me.MagnoPanel3.SuspendLayout()
        Me.pnlCollection.SuspendLayout()
        Me.pnlWorkOrderReportOptions.SuspendLayout()
        Me.pnlDateCriteria.SuspendLayout()
        Me.pnlReportSelection.SuspendLayout()
        Me.SuspendLayout()
        '
        'MagnoPanel1
        '
        Me.MagnoPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.MagnoPanel1.Controls.Add(Me.MagnoPanel2)
        Me.MagnoPanel1.Controls.Add(Me.pnlCollection)
        Me.MagnoPanel1.Controls.Add(Me.btnCancel)
        Me.MagnoPanel1.Controls.Add(Me.btnBack)
        Me.MagnoPanel1.Controls.Add(Me.btnNext)
        Me.MagnoPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.MagnoPanel1.Name = "MagnoPanel1"
        Me.MagnoPanel1.PanelColorMode = FendeTix.TheMagnoPanelColor.Beige
        Me.MagnoPanel1.Size = New System.Drawing.Size(491, 440)
        Me.MagnoPanel1.TabIndex = 0
        '
        'MagnoPanel2
        '
        Me.MagnoPanel2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.MagnoPanel2.Controls.Add(Me.MagnoPanel3)
        Me.MagnoPanel2.DockPadding.All = 1
        Me.MagnoPanel2.Location = New System.Drawing.Point(6, 10)
        Me.MagnoPanel2.Name = "MagnoPanel2"
        Me.MagnoPanel2.PanelColorMode = FendeTix.TheMagnoPanelColor.Gray
        Me.MagnoPanel2.Size = New System.Drawing.Size(87, 383)
        Me.MagnoPanel2.TabIndex = 5
        '
        'MagnoPanel3
        '
        Me.MagnoPanel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(231, Byte), Integer), CType(CType(227, Byte), Integer))
        Me.MagnoPanel3.Controls.Add(Me.imgPrinter)
        Me.MagnoPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MagnoPanel3.Location = New System.Drawing.Point(1, 1)
        Me.MagnoPanel3.Name = "MagnoPanel3"
        Me.MagnoPanel3.PanelColorMode = FendeTix.TheMagnoPanelColor.Grain
        Me.MagnoPanel3.Size = New System.Drawing.Size(85, 381)
        Me.MagnoPanel3.TabIndex = 6
        '
        'imgPrinter
        '
        Me.imgPrinter.Enabled = False
        Me.imgPrinter.Image = CType(resources.GetObject("imgPrinter.Image"), System.Drawing.Image)
        Me.imgPrinter.Location = New System.Drawing.Point(19, 10)
        Me.imgPrinter.Name = "imgPrinter"
        Me.imgPrinter.Size = New System.Drawing.Size(48, 48)
        Me.imgPrinter.TabIndex = 1
        Me.imgPrinter.TabStop = False
        '
        'pnlCollection
        '
        Me.pnlCollection.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.pnlCollection.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlCollection.Controls.Add(Me.pnlWorkOrderReportOptions)
        Me.pnlCollection.Controls.Add(Me.pnlReportSelection)
        Me.pnlCollection.Controls.Add(Me.pnlCompletion)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlWorkOrderReportOptions)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlCompletion)
        Me.pnlCollection.CurrentPanelItems.Add(Me.pnlReportSelection)
        Me.pnlCollection.CurrentSelectedPanel = Me.pnlWorkOrderReportOptions
        Me.pnlCollection.Location = New System.Drawing.Point(95, 1)
        Me.pnlCollection.Name = "pnlCollection"
        Me.pnlCollection.PanelColorMode = FendeTix.TheMagnoPanelColor.Beige
        Me.pnlCollection.Size = New System.Drawing.Size(396, 392)
        Me.pnlCollection.TabIndex = 4
        '
        'pnlWorkOrderReportOptions
        '
        Me.pnlWorkOrderReportOptions.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlWorkOrderReportOptions.Controls.Add(Me.pnlDateCriteria)
        Me.pnlWorkOrderReportOptions.Controls.Add(Me.chkDateCriteria)
        Me.pnlWorkOrderReportOptions.Controls.Add(Me.chkWorkOrderTaskNote)
        Me.pnlWorkOrderReportOptions.Controls.Add(Me.chkWorkOrderReport)
        Me.pnlWorkOrderReportOptions.Controls.Add(Me.CtrlTextSeparator2)
        Me.pnlWorkOrderReportOptions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlWorkOrderReportOptions.Location = New System.Drawing.Point(0, 0)
        Me.pnlWorkOrderReportOptions.Name = "pnlWorkOrderReportOptions"
        Me.pnlWorkOrderReportOptions.PanelColorMode = FendeTix.TheMagnoPanelColor.Beige
        Me.pnlWorkOrderReportOptions.Size = New System.Drawing.Size(396, 392)
        Me.pnlWorkOrderReportOptions.TabIndex = 1
        '
        'pnlDateCriteria
        '
        Me.pnlDateCriteria.Controls.Add(Me.pnlDateTimeFrame)
        Me.pnlDateCriteria.Controls.Add(Me.chkOverdue)
        Me.pnlDateCriteria.Controls.Add(Me.chkDateTimeFrame)
        Me.pnlDateCriteria.Enabled = False
        Me.pnlDateCriteria.Location = New System.Drawing.Point(14, 118)
        Me.pnlDateCriteria.Name = "pnlDateCriteria"
        Me.pnlDateCriteria.Size = New System.Drawing.Size(365, 125)
        Me.pnlDateCriteria.TabIndex = 16
        '
        'pnlDateTimeFrame
        '
        Me.pnlDateTimeFrame.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDateTimeFrame.Enabled = False
        Me.pnlDateTimeFrame.FieldValue = ""
        Me.pnlDateTimeFrame.Location = New System.Drawing.Point(5, 26)
        Me.pnlDateTimeFrame.Name = "pnlDateTimeFrame"
        Me.pnlDateTimeFrame.Size = New System.Drawing.Size(359, 60)
        Me.pnlDateTimeFrame.TabIndex = 12
        '
        'chkOverdue
        '
        Me.chkOverdue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkOverdue.Location = New System.Drawing.Point(5, 91)
        Me.chkOverdue.Name = "chkOverdue"
        Me.chkOverdue.Size = New System.Drawing.Size(190, 24)
        Me.chkOverdue.TabIndex = 15
        Me.chkOverdue.Text = "Overdue work orders"
        '
        'chkDateTimeFrame
        '
        Me.chkDateTimeFrame.Checked = True
        Me.chkDateTimeFrame.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDateTimeFrame.Location = New System.Drawing.Point(5, 5)
        Me.chkDateTimeFrame.Name = "chkDateTimeFrame"
        Me.chkDateTimeFrame.Size = New System.Drawing.Size(190, 24)
        Me.chkDateTimeFrame.TabIndex = 14
        Me.chkDateTimeFrame.TabStop = True
        Me.chkDateTimeFrame.Text = "Date Time Frame"
        '
        'chkDateCriteria
        '
        Me.chkDateCriteria.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkDateCriteria.Location = New System.Drawing.Point(14, 92)
        Me.chkDateCriteria.Name = "chkDateCriteria"
        Me.chkDateCriteria.Size = New System.Drawing.Size(374, 24)
        Me.chkDateCriteria.TabIndex = 13
        Me.chkDateCriteria.Text = "Specify date criteria"
        '
        'chkWorkOrderTaskNote
        '
        Me.chkWorkOrderTaskNote.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderTaskNote.Location = New System.Drawing.Point(13, 54)
        Me.chkWorkOrderTaskNote.Name = "chkWorkOrderTaskNote"
        Me.chkWorkOrderTaskNote.Size = New System.Drawing.Size(368, 24)
        Me.chkWorkOrderTaskNote.TabIndex = 11
        Me.chkWorkOrderTaskNote.Text = "Work Order Task Note Report"
        '
        'chkWorkOrderReport
        '
        Me.chkWorkOrderReport.Checked = True
        Me.chkWorkOrderReport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkWorkOrderReport.Location = New System.Drawing.Point(13, 32)
        Me.chkWorkOrderReport.Name = "chkWorkOrderReport"
        Me.chkWorkOrderReport.Size = New System.Drawing.Size(368, 24)
        Me.chkWorkOrderReport.TabIndex = 10
        Me.chkWorkOrderReport.TabStop = True
        Me.chkWorkOrderReport.Text = "Work Order Report"
        '
        'CtrlTextSeparator2
        '
        Me.CtrlTextSeparator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator2.Location = New System.Drawing.Point(8, 8)
        Me.CtrlTextSeparator2.Name = "CtrlTextSeparator2"
        Me.CtrlTextSeparator2.SeparatorText = "Work Order Report Options"
        Me.CtrlTextSeparator2.Size = New System.Drawing.Size(383, 16)
        Me.CtrlTextSeparator2.TabIndex = 9
        '
        'pnlReportSelection
        '
        Me.pnlReportSelection.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlReportSelection.Controls.Add(Me.CtrlTextSeparator1)
        Me.pnlReportSelection.Controls.Add(Me.lstReportTypes)
        Me.pnlReportSelection.Controls.Add(Me.Label1)
        Me.pnlReportSelection.Controls.Add(Me.lstReports)
        Me.pnlReportSelection.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlReportSelection.Location = New System.Drawing.Point(0, 0)
        Me.pnlReportSelection.Name = "pnlReportSelection"
        Me.pnlReportSelection.PanelColorMode = FendeTix.TheMagnoPanelColor.Beige
        Me.pnlReportSelection.Size = New System.Drawing.Size(396, 392)
        Me.pnlReportSelection.TabIndex = 0
        '
        'CtrlTextSeparator1
        '
        Me.CtrlTextSeparator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CtrlTextSeparator1.Location = New System.Drawing.Point(8, 8)
        Me.CtrlTextSeparator1.Name = "CtrlTextSeparator1"
        Me.CtrlTextSeparator1.SeparatorText = "Select Report Type"
        Me.CtrlTextSeparator1.Size = New System.Drawing.Size(383, 16)
        Me.CtrlTextSeparator1.TabIndex = 8
        '
        'lstReportTypes
        '
        Me.lstReportTypes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstReportTypes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.lstReportTypes.Items.AddRange(New Object() {"Work Orders", "Users", "Companies", "Knowledge Base Articles", "Assets"})
        Me.lstReportTypes.Location = New System.Drawing.Point(75, 32)
        Me.lstReportTypes.Name = "lstReportTypes"
        Me.lstReportTypes.Size = New System.Drawing.Size(314, 21)
        Me.lstReportTypes.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(8, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Reports for:"
        '
        'lstReports
        '
        Me.lstReports.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstReports.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawVariable
        Me.lstReports.EnableAdvancedObject = True
        Me.lstReports.EnableSubText = True
        Me.lstReports.Image = CType(resources.GetObject("lstReports.Image"), System.Drawing.Image)
        Me.lstReports.Location = New System.Drawing.Point(8, 61)
        Me.lstReports.Name = "lstReports"
        Me.lstReports.Size = New System.Drawing.Size(381, 331)
        Me.lstReports.TabIndex = 5
        '
        'pnlCompletion
        '
        Me.pnlCompletion.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.pnlCompletion.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlCompletion.Location = New System.Drawing.Point(0, 0)
        Me.pnlCompletion.Name = "pnlCompletion"
        Me.pnlCompletion.PanelColorMode = FendeTix.TheMagnoPanelColor.Beige
        Me.pnlCompletion.Size = New System.Drawing.Size(396, 392)
        Me.pnlCompletion.TabIndex = 0
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(400, 402)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Enabled = False
        Me.btnBack.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnBack.Location = New System.Drawing.Point(212, 402)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.TabIndex = 2
        Me.btnBack.Text = "&Back"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNext.Location = New System.Drawing.Point(295, 402)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.TabIndex = 0
        Me.btnNext.Text = "&Next"
        '
        'frmReportWizard
        '
        Me.AcceptButton = Me.btnNext
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(491, 440)
        Me.Controls.Add(Me.MagnoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmReportWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Report Wizard"
        Me.MagnoPanel1.ResumeLayout(False)
        Me.MagnoPanel2.ResumeLayout(False)
        Me.MagnoPanel3.ResumeLayout(False)
        Me.pnlCollection.ResumeLayout(False)
        Me.pnlWorkOrderReportOptions.ResumeLayout(False)
        Me.pnlDateCriteria.ResumeLayout(False)
        Me.pnlReportSelection.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
